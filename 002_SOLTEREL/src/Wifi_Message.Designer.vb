<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Wifi_Message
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
        Me.Btn_Exit = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Message_Label
        '
        Me.Message_Label.Location = New System.Drawing.Point(12, 12)
        Me.Message_Label.Name = "Message_Label"
        Me.Message_Label.Size = New System.Drawing.Size(396, 120)
        Me.Message_Label.TabIndex = 0
        Me.Message_Label.Text = "Pastoral Care is unable to reach the global database on the network." & vbCrLf & "" & vbCrLf & "Check that this computer is connected to the Wi-Fi network, then press Retry. Exit closes Pastoral Care."
        '
        'Btn_Ok
        '
        Me.Btn_Ok.Location = New System.Drawing.Point(229, 150)
        Me.Btn_Ok.Name = "Btn_Ok"
        Me.Btn_Ok.Size = New System.Drawing.Size(85, 28)
        Me.Btn_Ok.TabIndex = 1
        Me.Btn_Ok.Text = "Retry"
        '
        'Btn_Exit
        '
        Me.Btn_Exit.Location = New System.Drawing.Point(323, 150)
        Me.Btn_Exit.Name = "Btn_Exit"
        Me.Btn_Exit.Size = New System.Drawing.Size(85, 28)
        Me.Btn_Exit.TabIndex = 2
        Me.Btn_Exit.Text = "Exit"
        '
        'Wifi_Message
        '
        Me.ClientSize = New System.Drawing.Size(420, 190)
        Me.Controls.Add(Me.Message_Label)
        Me.Controls.Add(Me.Btn_Ok)
        Me.Controls.Add(Me.Btn_Exit)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Wifi_Message"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Network Connection Lost"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Message_Label As System.Windows.Forms.Label
    Friend WithEvents Btn_Ok As System.Windows.Forms.Button
    Friend WithEvents Btn_Exit As System.Windows.Forms.Button
End Class
