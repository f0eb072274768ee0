''' <summary>
''' The test button of the main menu: sends one test email through the server in the email settings
''' (Email_Setup.dat, read by Load_In_Setups), from and to the address in those settings, and reports
''' either success or the server's error.
''' </summary>
Module Email_Test

    Public Sub Global_Test_Email()
        Dim error1 As String = ""
        Try
            If Len(Trim(Smtp_server)) = 0 Or Len(Trim(Email_Address)) = 0 Then
                MsgBox("The email settings hold no SMTP server or email address. These are set in the email setup area of Pastoral Care.", vbInformation, Pc)
                Exit Sub
            End If
            Call CursorBusy()
            MailBee.Global.LicenseKey = Mailbee_license
            Dim smtp As New MailBee.SmtpMail.Smtp
            Dim server As MailBee.SmtpMail.SmtpServer
            If Server_Authentication = 0 Then
                server = New MailBee.SmtpMail.SmtpServer(Smtp_server)
            Else
                server = New MailBee.SmtpMail.SmtpServer(Smtp_server, Mail_User_Name, Mail_Password)
            End If
            If Auto_Port_SSL = 0 Then
                server.Port = Port
                If SSL_Mode = 1 And SSL_Option <> 4 Then server.SslMode = MailBee.Security.SslStartupMode.UseStartTls
            End If
            smtp.SmtpServers.Add(server)
            smtp.Message.From.AsString = Email_Name & " <" & Email_Address & ">"
            smtp.Message.To.AddFromString(Email_Name & " <" & Email_Address & ">")
            smtp.Message.Subject = "Test Email From " & Pc
            smtp.Message.BodyPlainText = "This is a test email sent from the " & Pc & " Email Queue program."
            Try
                smtp.Send()
            Catch ex As MailBee.MailBeeException
                error1 = ex.Message
            End Try
            Call CursorFree()
            If error1 = "" Then
                MsgBox("The email has successfully been sent", vbInformation, Pc)
            Else
                MsgBox("The test email was unable to be sent." & Carriage_R_D & error1, vbInformation, Pc)
            End If
        Catch ex As Exception
            Call CursorFree()
            Call err("Email Queue Test Email", ex, "", 0)
        End Try
    End Sub

End Module
