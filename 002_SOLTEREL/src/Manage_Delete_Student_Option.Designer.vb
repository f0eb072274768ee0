<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Manage_Delete_Student_Option
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Opt_Links = New System.Windows.Forms.RadioButton()
        Me.Opt_All = New System.Windows.Forms.RadioButton()
        Me.Btn_Ok = New System.Windows.Forms.Button()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(370, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "What would you like to remove?"
        '
        'Opt_Links
        '
        Me.Opt_Links.Location = New System.Drawing.Point(24, 40)
        Me.Opt_Links.Name = "Opt_Links"
        Me.Opt_Links.Size = New System.Drawing.Size(350, 22)
        Me.Opt_Links.TabIndex = 1
        Me.Opt_Links.Text = ""
        Me.Opt_Links.Checked = True
        '
        'Opt_All
        '
        Me.Opt_All.Location = New System.Drawing.Point(24, 66)
        Me.Opt_All.Name = "Opt_All"
        Me.Opt_All.Size = New System.Drawing.Size(350, 22)
        Me.Opt_All.TabIndex = 2
        Me.Opt_All.Text = "The student and all their classroom data"
        '
        'Btn_Ok
        '
        Me.Btn_Ok.Location = New System.Drawing.Point(206, 120)
        Me.Btn_Ok.Name = "Btn_Ok"
        Me.Btn_Ok.Size = New System.Drawing.Size(85, 28)
        Me.Btn_Ok.TabIndex = 3
        Me.Btn_Ok.Text = "OK"
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Location = New System.Drawing.Point(300, 120)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(85, 28)
        Me.btn_Cancel.TabIndex = 4
        Me.btn_Cancel.Text = "Cancel"
        '
        'Manage_Delete_Student_Option
        '
        Me.ClientSize = New System.Drawing.Size(400, 170)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Opt_Links)
        Me.Controls.Add(Me.Opt_All)
        Me.Controls.Add(Me.Btn_Ok)
        Me.Controls.Add(Me.btn_Cancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Manage_Delete_Student_Option"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Remove Student"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Opt_Links As System.Windows.Forms.RadioButton
    Friend WithEvents Opt_All As System.Windows.Forms.RadioButton
    Friend WithEvents Btn_Ok As System.Windows.Forms.Button
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
End Class
