<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Asset_Preview
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Preview_Image = New System.Windows.Forms.PictureBox()
        Me.Btn_Edit = New System.Windows.Forms.Button()
        Me.Btn_Close = New System.Windows.Forms.Button()
        CType(Me.Preview_Image, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.Preview_Image.Anchor = CType(15, System.Windows.Forms.AnchorStyles)
        Me.Preview_Image.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Preview_Image.Location = New System.Drawing.Point(12, 12)
        Me.Preview_Image.Name = "Preview_Image"
        Me.Preview_Image.Size = New System.Drawing.Size(560, 420)
        Me.Preview_Image.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Btn_Edit.Anchor = CType(10, System.Windows.Forms.AnchorStyles)
        Me.Btn_Edit.Location = New System.Drawing.Point(346, 444)
        Me.Btn_Edit.Name = "Btn_Edit"
        Me.Btn_Edit.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Edit.TabIndex = 0
        Me.Btn_Edit.Text = "&Edit"
        Me.Btn_Close.Anchor = CType(10, System.Windows.Forms.AnchorStyles)
        Me.Btn_Close.Location = New System.Drawing.Point(462, 444)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 1
        Me.Btn_Close.Text = "&Close"
        Me.ClientSize = New System.Drawing.Size(584, 499)
        Me.Controls.Add(Me.Preview_Image)
        Me.Controls.Add(Me.Btn_Edit)
        Me.Controls.Add(Me.Btn_Close)
        Me.Name = "Asset_Preview"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Asset Picture"
        CType(Me.Preview_Image, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents Preview_Image As System.Windows.Forms.PictureBox
    Friend WithEvents Btn_Edit As System.Windows.Forms.Button
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
End Class
