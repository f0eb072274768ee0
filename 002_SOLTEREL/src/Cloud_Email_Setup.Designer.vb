<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Cloud_Email_Setup
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Smtp_server = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Port = New System.Windows.Forms.TextBox()
        Me.SSL_Mode = New System.Windows.Forms.CheckBox()
        Me.Server_Authentication = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Mail_User_Name = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Mail_Password = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Email_Address = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Email_Name = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Btn_Save = New System.Windows.Forms.Button()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(20, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(160, 22)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "SMTP Server"
        '
        'Smtp_server
        '
        Me.Smtp_server.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Smtp_server.Location = New System.Drawing.Point(190, 15)
        Me.Smtp_server.Name = "Smtp_server"
        Me.Smtp_server.Size = New System.Drawing.Size(310, 26)
        Me.Smtp_server.TabIndex = 1
        Me.Smtp_server.Text = ""
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(20, 53)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(160, 22)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Port"
        '
        'Port
        '
        Me.Port.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Port.Location = New System.Drawing.Point(190, 50)
        Me.Port.Name = "Port"
        Me.Port.Size = New System.Drawing.Size(80, 26)
        Me.Port.TabIndex = 3
        Me.Port.Text = ""
        '
        'SSL_Mode
        '
        Me.SSL_Mode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSL_Mode.Location = New System.Drawing.Point(290, 52)
        Me.SSL_Mode.Name = "SSL_Mode"
        Me.SSL_Mode.Size = New System.Drawing.Size(210, 24)
        Me.SSL_Mode.TabIndex = 4
        Me.SSL_Mode.Text = "Use SSL"
        '
        'Server_Authentication
        '
        Me.Server_Authentication.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Server_Authentication.Location = New System.Drawing.Point(190, 85)
        Me.Server_Authentication.Name = "Server_Authentication"
        Me.Server_Authentication.Size = New System.Drawing.Size(310, 24)
        Me.Server_Authentication.TabIndex = 5
        Me.Server_Authentication.Text = "Server requires authentication"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(20, 123)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(160, 22)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "User Name"
        '
        'Mail_User_Name
        '
        Me.Mail_User_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mail_User_Name.Location = New System.Drawing.Point(190, 120)
        Me.Mail_User_Name.Name = "Mail_User_Name"
        Me.Mail_User_Name.Size = New System.Drawing.Size(310, 26)
        Me.Mail_User_Name.TabIndex = 7
        Me.Mail_User_Name.Text = ""
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(20, 158)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(160, 22)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Password"
        '
        'Mail_Password
        '
        Me.Mail_Password.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mail_Password.Location = New System.Drawing.Point(190, 155)
        Me.Mail_Password.Name = "Mail_Password"
        Me.Mail_Password.Size = New System.Drawing.Size(310, 26)
        Me.Mail_Password.TabIndex = 9
        Me.Mail_Password.Text = ""
        Me.Mail_Password.UseSystemPasswordChar = True
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(20, 193)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(160, 22)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Email Address"
        '
        'Email_Address
        '
        Me.Email_Address.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Email_Address.Location = New System.Drawing.Point(190, 190)
        Me.Email_Address.Name = "Email_Address"
        Me.Email_Address.Size = New System.Drawing.Size(310, 26)
        Me.Email_Address.TabIndex = 11
        Me.Email_Address.Text = ""
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(20, 228)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(160, 22)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Your Name"
        '
        'Email_Name
        '
        Me.Email_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Email_Name.Location = New System.Drawing.Point(190, 225)
        Me.Email_Name.Name = "Email_Name"
        Me.Email_Name.Size = New System.Drawing.Size(310, 26)
        Me.Email_Name.TabIndex = 13
        Me.Email_Name.Text = ""
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(20, 265)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(480, 50)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "These settings are used to send emails while Pastoral Care is in the Cloud mode on this computer."
        '
        'Btn_Save
        '
        Me.Btn_Save.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Save.Location = New System.Drawing.Point(270, 345)
        Me.Btn_Save.Name = "Btn_Save"
        Me.Btn_Save.Size = New System.Drawing.Size(110, 35)
        Me.Btn_Save.TabIndex = 15
        Me.Btn_Save.Text = "&Save"
        Me.Btn_Save.UseVisualStyleBackColor = True
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Location = New System.Drawing.Point(390, 345)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 35)
        Me.Btn_Close.TabIndex = 16
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'Cloud_Email_Setup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(520, 400)
        Me.Controls.Add(Me.Btn_Close)
        Me.Controls.Add(Me.Btn_Save)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Email_Name)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Email_Address)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Mail_Password)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Mail_User_Name)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Server_Authentication)
        Me.Controls.Add(Me.SSL_Mode)
        Me.Controls.Add(Me.Port)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Smtp_server)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Cloud_Email_Setup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cloud Email Setup"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Smtp_server As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Port As System.Windows.Forms.TextBox
    Friend WithEvents SSL_Mode As System.Windows.Forms.CheckBox
    Friend WithEvents Server_Authentication As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Mail_User_Name As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Mail_Password As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Email_Address As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Email_Name As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Btn_Save As System.Windows.Forms.Button
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
End Class
