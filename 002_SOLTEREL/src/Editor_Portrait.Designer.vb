<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Editor_Portrait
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
        Me.Family_list = New System.Windows.Forms.ListBox()
        Me.Preview_image = New System.Windows.Forms.PictureBox()
        Me.Btn_Image = New System.Windows.Forms.Button()
        Me.btn_delete = New System.Windows.Forms.Button()
        Me.Btn_Close = New System.Windows.Forms.Button()
        CType(Me.Preview_image, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.Family_list.Location = New System.Drawing.Point(12, 12)
        Me.Family_list.Name = "Family_list"
        Me.Family_list.Size = New System.Drawing.Size(260, 368)
        Me.Family_list.TabIndex = 0
        Me.Preview_image.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Preview_image.Location = New System.Drawing.Point(284, 12)
        Me.Preview_image.Name = "Preview_image"
        Me.Preview_image.Size = New System.Drawing.Size(300, 368)
        Me.Preview_image.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Btn_Image.Location = New System.Drawing.Point(242, 392)
        Me.Btn_Image.Name = "Btn_Image"
        Me.Btn_Image.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Image.TabIndex = 1
        Me.Btn_Image.Text = "&Image"
        Me.btn_delete.Location = New System.Drawing.Point(358, 392)
        Me.btn_delete.Name = "btn_delete"
        Me.btn_delete.Size = New System.Drawing.Size(110, 43)
        Me.btn_delete.TabIndex = 2
        Me.btn_delete.Text = "&Delete"
        Me.Btn_Close.Location = New System.Drawing.Point(474, 392)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 3
        Me.Btn_Close.Text = "&Close"
        Me.ClientSize = New System.Drawing.Size(596, 447)
        Me.Controls.Add(Me.Family_list)
        Me.Controls.Add(Me.Preview_image)
        Me.Controls.Add(Me.Btn_Image)
        Me.Controls.Add(Me.btn_delete)
        Me.Controls.Add(Me.Btn_Close)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "Editor_Portrait"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Portraits"
        CType(Me.Preview_image, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents Family_list As System.Windows.Forms.ListBox
    Friend WithEvents Preview_image As System.Windows.Forms.PictureBox
    Friend WithEvents Btn_Image As System.Windows.Forms.Button
    Friend WithEvents btn_delete As System.Windows.Forms.Button
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
End Class
