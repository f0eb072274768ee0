<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Group_History_Manager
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
        Me.Group_List = New System.Windows.Forms.ListBox()
        Me.Btn_History = New System.Windows.Forms.Button()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.Group_List.Anchor = CType(15, System.Windows.Forms.AnchorStyles)
        Me.Group_List.Location = New System.Drawing.Point(12, 12)
        Me.Group_List.Name = "Group_List"
        Me.Group_List.Size = New System.Drawing.Size(460, 380)
        Me.Group_List.TabIndex = 0
        Me.Btn_History.Anchor = CType(10, System.Windows.Forms.AnchorStyles)
        Me.Btn_History.Location = New System.Drawing.Point(246, 404)
        Me.Btn_History.Name = "Btn_History"
        Me.Btn_History.Size = New System.Drawing.Size(110, 43)
        Me.Btn_History.TabIndex = 1
        Me.Btn_History.Text = "&History"
        Me.Btn_Close.Anchor = CType(10, System.Windows.Forms.AnchorStyles)
        Me.Btn_Close.Location = New System.Drawing.Point(362, 404)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 2
        Me.Btn_Close.Text = "&Close"
        Me.ClientSize = New System.Drawing.Size(484, 459)
        Me.Controls.Add(Me.Group_List)
        Me.Controls.Add(Me.Btn_History)
        Me.Controls.Add(Me.Btn_Close)
        Me.KeyPreview = True
        Me.Name = "Group_History_Manager"
        Me.Tag = "13"
        Me.Text = "Group History Manager"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents Group_List As System.Windows.Forms.ListBox
    Friend WithEvents Btn_History As System.Windows.Forms.Button
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
End Class
