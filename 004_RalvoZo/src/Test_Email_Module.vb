''' <summary>
''' Sends one test message using the mail settings typed on the Setup form, so the user can check
''' them. Global_Test_Email first checks the required Setup fields in order, stops at the first
''' blank one and puts focus on it. It then asks for a recipient through the Email_Test dialog using
''' the shared PassA and pass1, builds a MailBee SMTP server from the authentication, port, SSL and
''' chunking choices, and sends. Success shows a message box; a MailBee failure puts a formatted
''' report in PassA for the Test_Email_Error dialog, and any other exception goes to err.
''' </summary>
Module Test_Email_Module
    Public Sub Global_Test_Email()
        Dim pass As Integer
        Dim email_server As String
        Dim mailbee_Smtp_Server As MailBee.SmtpMail.SmtpServer
        Dim mailbee_Smtp As MailBee.SmtpMail.Smtp = Nothing
        Dim smtp As String
        Dim username As String
        Dim password As String
        Dim portnumber As Integer
        Dim error1 As String
        Dim x14 As String
        Dim ssl_selection As Integer

        ' The outer Try covers every step, including both dialogs, so an unexpected exception
        ' anywhere ends in the handler at the bottom, which disposes the mailer and restores the
        ' cursor.
        Try
            If Len(Trim(Setup.SMTP.Text)) = 0 Then
                MsgBox("Please enter the SMTP server address before attempting to send a email. The SMTP address will be provided to you by your internet provider", MsgBoxStyle.Information, Pc)
                Setup.SMTP.Focus()
                Exit Sub
            End If

            ' User name and password are required only when server authentication is ticked; they
            ' are trimmed here and trimmed again when the server object is built.
            If Setup.Server_Authentication.Checked = True Then
                If Len(Trim(Setup.Mail_User_Name.Text)) = 0 Then
                    MsgBox("Please enter the Username needed to access your internet mail server", MsgBoxStyle.Information, Pc)
                    Setup.Mail_User_Name.Focus()
                    Exit Sub
                End If
                If Len(Trim(Setup.Mail_Password.Text)) = 0 Then
                    MsgBox("Please enter the 'Password' needed to access your internet mail server", MsgBoxStyle.Information, Pc)
                    Setup.Mail_Password.Focus()
                    Exit Sub
                End If
            End If

            ' A port is required only when automatic port and SSL detection is off, so the Val
            ' call further down never sees an empty field on that path.
            If Setup.Auto_Port_SSL.Checked = False Then
                If Len(Trim(Setup.Port.Text)) = 0 Then
                    MsgBox("Please enter the 'Port' number used for sending emails through", MsgBoxStyle.Information, Pc)
                    Setup.Port.Focus()
                    Exit Sub
                End If
            End If


            If Len(Trim(Setup.Email_Address.Text)) = 0 Then
                MsgBox("Please enter your email address which goes out with each email sent", MsgBoxStyle.Information, Pc)
                Setup.Email_Address.Focus()
                Exit Sub
            End If

            If Len(Trim(Setup.Email_Name.Text)) = 0 Then
                MsgBox("Please enter your name which goes out with each email sent", MsgBoxStyle.Information, Pc)
                Setup.Email_Name.Focus()
                Exit Sub
            End If

            ' The sender address seeds the dialog's box, and pass1 starts at 0 so that only an
            ' explicit cancel (-1) stops the send; the dialog's trimmed answer comes back in PassA
            ' and becomes the recipient.
            PassA = Trim(Setup.Email_Address.Text)
            pass1 = 0
            Email_Test.ShowDialog()
            If pass1 = -1 Then Exit Sub
            email_server = PassA
            ' From here the busy cursor is shown; the success path, the MailBee-failure path and
            ' the outer catch each call CursorFree.
            Call CursorBusy()

            MailBee.Global.LicenseKey = Mailbee_license
            mailbee_Smtp = New MailBee.SmtpMail.Smtp

            smtp = Trim(Setup.SMTP.Text)
            ' Without authentication only the host is given; otherwise the three-argument
            ' constructor also carries the credentials.
            If Setup.Server_Authentication.Checked = False Then
                mailbee_Smtp_Server = New MailBee.SmtpMail.SmtpServer(smtp)
            Else
                username = Trim(Setup.Mail_User_Name.Text)
                password = Trim(Setup.Mail_Password.Text)
                mailbee_Smtp_Server = New MailBee.SmtpMail.SmtpServer(smtp, username, password)
            End If
            ' Mail_Option's index picks the authentication methods as fixed enum values: options 0
            ' and 1 share the same methods, 1 also sets AuthOptions, and 8 clears the methods. An
            ' index outside 0 to 8, such as -1 when nothing is chosen, leaves the library
            ' defaults.
            If Setup.Mail_Authentication.Checked = True Then
                Select Case Setup.Mail_Option.SelectedIndex
                    Case 0
                        mailbee_Smtp_Server.AuthMethods = CType(4095, MailBee.AuthenticationMethods)
                    Case 1
                        mailbee_Smtp_Server.AuthMethods = CType(4095, MailBee.AuthenticationMethods)
                        mailbee_Smtp_Server.AuthOptions = CType(4, MailBee.AuthenticationOptions)
                    Case 2
                        mailbee_Smtp_Server.AuthMethods = CType(128, MailBee.AuthenticationMethods)
                    Case 3
                        mailbee_Smtp_Server.AuthMethods = CType(32, MailBee.AuthenticationMethods)
                    Case 4
                        mailbee_Smtp_Server.AuthMethods = CType(64, MailBee.AuthenticationMethods)
                    Case 5
                        mailbee_Smtp_Server.AuthMethods = CType(512, MailBee.AuthenticationMethods)
                    Case 6
                        mailbee_Smtp_Server.AuthMethods = CType(16, MailBee.AuthenticationMethods)
                    Case 7
                        mailbee_Smtp_Server.AuthMethods = CType(8, MailBee.AuthenticationMethods)
                    Case 8
                        mailbee_Smtp_Server.AuthMethods = 0
                End Select
            End If

            ' AutodetectPortAndSslMode sits on MailBee.Global, so it applies to the whole process
            ' and outlives this call; the manual path turns it off only for hosts other than the
            ' one hard-coded name, so for that host it keeps whatever an earlier run left.
            If Setup.Auto_Port_SSL.Checked = False Then
                If smtp <> "smtp.office365.com" Then
                    MailBee.Global.AutodetectPortAndSslMode = False
                End If
                ' Val reads leading digits only, so "587abc" gives 587, and text with no leading
                ' number gives 0.
                portnumber = Val(Trim(Setup.Port.Text))
                mailbee_Smtp_Server.Port = portnumber
                ssl_selection = ComboItemD(Setup.SSL_Option, -1)
                ' SSL settings apply only when SSL_Mode is ticked and the selection is not 4;
                ' STARTTLS is set except for the hard-coded host, and a selection with no Case
                ' below, such as -1, keeps the default protocol.
                If Setup.SSL_Mode.Checked = True AndAlso ssl_selection <> 4 Then
                    If smtp <> "smtp.office365.com" Then
                        mailbee_Smtp_Server.SslMode = MailBee.Security.SslStartupMode.UseStartTls
                    End If
                    Select Case ssl_selection
                        Case 0
                            mailbee_Smtp_Server.SslProtocol = CType(0, MailBee.Security.SecurityProtocol)
                        Case 1
                            mailbee_Smtp_Server.SslProtocol = CType(192, MailBee.Security.SecurityProtocol)
                        Case 2
                            mailbee_Smtp_Server.SslProtocol = CType(12, MailBee.Security.SecurityProtocol)
                        Case 3
                            mailbee_Smtp_Server.SslProtocol = CType(48, MailBee.Security.SecurityProtocol)
                        Case 5
                            mailbee_Smtp_Server.SslProtocol = CType(768, MailBee.Security.SecurityProtocol)
                        Case 6
                            mailbee_Smtp_Server.SslProtocol = CType(3072, MailBee.Security.SecurityProtocol)
                    End Select
                End If
            Else
                MailBee.Global.AutodetectPortAndSslMode = True
            End If

            ' The property is assigned a single value, so it replaces any earlier options rather
            ' than adding to them.
            If Setup.Chunking.Checked = True Then
                mailbee_Smtp_Server.SmtpOptions = CType(1, MailBee.SmtpMail.ExtendedSmtpOptions)
            End If


            mailbee_Smtp.SmtpServers.Add(mailbee_Smtp_Server)
            ' The sender is written as "Name <address>" from the two Setup fields, trimmed.
            mailbee_Smtp.Message.From.AsString =
            Trim(Setup.Email_Name.Text) & " <" & Trim(Setup.Email_Address.Text) & ">"
            mailbee_Smtp.Message.To.AddFromString(email_server)
            mailbee_Smtp.Message.Subject = "Test Email From " & "Pastoral Care"
            mailbee_Smtp.Message.BodyPlainText = "This is a test email sent from " & "Pastoral Care."
            ' pass is 0 from its declaration and becomes -1 only if Send returns without throwing,
            ' so it marks success; error1 gathers the report for a failure.
            error1 = ""
            Try
                mailbee_Smtp.Send()
                pass = -1
            Catch e As MailBee.SmtpMail.MailBeeSmtpNegativeResponseException
                error1 = error1 & "Exception message: " & Carriage_R
                error1 = error1 & Carriage_R
                error1 = error1 & e.Message & Carriage_R
                error1 = error1 & Carriage_R
                error1 = error1 & "Error code: " & Carriage_R
                error1 = error1 & Carriage_R
                error1 = error1 & e.ErrorCode.ToString & Carriage_R
                error1 = error1 & Carriage_R
                error1 = error1 & "SMTP response code: " & Carriage_R
                error1 = error1 & Carriage_R
                error1 = error1 & e.ResponseCode.ToString() & Carriage_R
                error1 = error1 & Carriage_R
                error1 = error1 & "SMTP reply: " & Carriage_R
                error1 = error1 & Carriage_R
                error1 = error1 & e.ResponseString & Carriage_R
                error1 = error1 & Carriage_R
                error1 = error1 & "Server IP: " & Carriage_R
                error1 = error1 & Carriage_R
                error1 = error1 & e.RemoteEndPoint.Address.ToString() & Carriage_R
                error1 = error1 & Carriage_R
            Catch e As MailBee.MailBeeException
                ' Codes 52 and 50 put a plain-language hint first; any other code gets only the
                ' message, stack trace and full exception text.
                If e.ErrorCode = 52 Then
                    error1 = error1 & "This error has been caused by a Timeout issue meaning the most likely cause is that either another workstation or this workstation is using all the bandwidth of your Internet so Pastoral Care is unable to connect to your Internet providers mail server. It is recommended you confirm first to see that this workstation as well as any other workstation on your network is not either downloading or uploading before trying again. " & Carriage_R & Carriage_R
                End If
                If e.ErrorCode = 50 Then
                    error1 = error1 & "This error might have occurred because Internet access is not available or the Email settings for your Internet provider are incorrect. " & Carriage_R & Carriage_R
                End If
                error1 = error1 & "Message : " & Carriage_R
                error1 = error1 & Carriage_R
                error1 = error1 & e.Message & Carriage_R
                error1 = error1 & Carriage_R
                error1 = error1 & "StackTrace : " & Carriage_R
                error1 = error1 & Carriage_R
                error1 = error1 & e.StackTrace & Carriage_R
                error1 = error1 & Carriage_R
                error1 = error1 & "Exception :" & Carriage_R
                error1 = error1 & Carriage_R
                error1 = error1 & e.ToString & Carriage_R
                error1 = error1 & Carriage_R
            End Try
            ' Dispose and CursorFree run on both the success path and the MailBee-failure path;
            ' other exception types thrown by Send skip these lines and reach the outer catch,
            ' which does the same cleanup.
            mailbee_Smtp.Dispose()
            Call CursorFree()
            If pass = -1 Then
                MsgBox("The email has successfully been sent", MsgBoxStyle.Information, Pc)
            Else
                ' The report reaches Test_Email_Error through PassA, overwriting the recipient
                ' stored there earlier.
                PassA = error1
                Test_Email_Error.ShowDialog()
            End If
        Catch ex As Exception
            ' mailbee_Smtp is still Nothing when the failure happens before it is created, hence
            ' the check before Dispose.
            If mailbee_Smtp IsNot Nothing Then mailbee_Smtp.Dispose()
            Call CursorFree()
            x14 = ""
            ' x14 is passed as an empty string, together with the caption "Global Email Setup" and
            ' 0.
            Call err("Global Email Setup", ex, x14, 0)
        End Try

    End Sub
End Module
