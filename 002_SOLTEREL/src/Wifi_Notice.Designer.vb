<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Wifi_Notice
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
        Me.Message_Label.Text = "This computer uses the Classroom Manager over a network and the network connection test is switched off." & vbCrLf & "" & vbCrLf & "On a Wi-Fi network switch the connection test on in the Global Settings, so that a dropped connection is found before records are saved."
        '
        'Btn_Ok
        '
        Me.Btn_Ok.Location = New System.Drawing.Point(323, 150)
        Me.Btn_Ok.Name = "Btn_Ok"
        Me.Btn_Ok.Size = New System.Drawing.Size(85, 28)
        Me.Btn_Ok.TabIndex = 1
        Me.Btn_Ok.Text = "OK"
        '
        'Wifi_Notice
        '
        Me.ClientSize = New System.Drawing.Size(420, 190)
        Me.Controls.Add(Me.Message_Label)
        Me.Controls.Add(Me.Btn_Ok)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Wifi_Notice"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Network Connection Test"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Message_Label As System.Windows.Forms.Label
    Friend WithEvents Btn_Ok As System.Windows.Forms.Button
End Class
