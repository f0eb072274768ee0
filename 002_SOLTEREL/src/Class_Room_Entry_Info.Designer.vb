<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Class_Room_Entry_Info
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
        Me.Message_Label = New System.Windows.Forms.Label()
        Me.Btn_Ok = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Message_Label
        '
        Me.Message_Label.Location = New System.Drawing.Point(12, 12)
        Me.Message_Label.Name = "Message_Label"
        Me.Message_Label.Size = New System.Drawing.Size(396, 120)
        Me.Message_Label.TabIndex = 0
        Me.Message_Label.Text = "No departments have been entered yet." & vbCrLf & "" & vbCrLf & "Start by entering a department (for example Sunday School), then add the classes of that department. Students, teachers and pickup people are then linked to those classes."
        '
        'Btn_Ok
        '
        Me.Btn_Ok.Location = New System.Drawing.Point(323, 150)
        Me.Btn_Ok.Name = "Btn_Ok"
        Me.Btn_Ok.Size = New System.Drawing.Size(85, 28)
        Me.Btn_Ok.TabIndex = 1
        Me.Btn_Ok.Text = "OK"
        '
        'Class_Room_Entry_Info
        '
        Me.ClientSize = New System.Drawing.Size(420, 190)
        Me.Controls.Add(Me.Message_Label)
        Me.Controls.Add(Me.Btn_Ok)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Class_Room_Entry_Info"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Classroom Manager Setup"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Message_Label As System.Windows.Forms.Label
    Friend WithEvents Btn_Ok As System.Windows.Forms.Button
End Class
