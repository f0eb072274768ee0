<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Class_Room_Welcome_Message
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
        Me.Dont_Show = New System.Windows.Forms.CheckBox()
        Me.Btn_Ok = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Message_Label
        '
        Me.Message_Label.Location = New System.Drawing.Point(12, 12)
        Me.Message_Label.Name = "Message_Label"
        Me.Message_Label.Size = New System.Drawing.Size(396, 110)
        Me.Message_Label.TabIndex = 0
        Me.Message_Label.Text = "Welcome to the Classroom Manager." & vbCrLf & "" & vbCrLf & "Load a class with the Load button, then sign students in and out, manage their pickup people and teachers, and run the classroom reports from the menus."
        '
        'Dont_Show
        '
        Me.Dont_Show.Location = New System.Drawing.Point(12, 124)
        Me.Dont_Show.Name = "Dont_Show"
        Me.Dont_Show.Size = New System.Drawing.Size(300, 22)
        Me.Dont_Show.TabIndex = 1
        Me.Dont_Show.Text = "Do not show this message again"
        '
        'Btn_Ok
        '
        Me.Btn_Ok.Location = New System.Drawing.Point(323, 150)
        Me.Btn_Ok.Name = "Btn_Ok"
        Me.Btn_Ok.Size = New System.Drawing.Size(85, 28)
        Me.Btn_Ok.TabIndex = 2
        Me.Btn_Ok.Text = "OK"
        '
        'Class_Room_Welcome_Message
        '
        Me.ClientSize = New System.Drawing.Size(420, 190)
        Me.Controls.Add(Me.Message_Label)
        Me.Controls.Add(Me.Dont_Show)
        Me.Controls.Add(Me.Btn_Ok)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Class_Room_Welcome_Message"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Welcome to the Classroom Manager"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Message_Label As System.Windows.Forms.Label
    Friend WithEvents Dont_Show As System.Windows.Forms.CheckBox
    Friend WithEvents Btn_Ok As System.Windows.Forms.Button
End Class
