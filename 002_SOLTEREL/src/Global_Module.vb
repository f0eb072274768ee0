' Holds helpers shared across forms: a key filter for number boxes, a pair of functions that store
' a number with one decimal place as an Integer and read it back, a WAV import that copies the
' file and records it in a table, and an SMTP test send driven by the fields of Global_setup.
' Label_Numbers_Only limits typed input to one decimal digit, and Place_Decimal_Value and
' Get_Decimal_Value rely on that to round-trip. Import_Audio_file and Global_Test_Email both pass
' data to and from their dialogs through the shared pass1 and PassA, setting pass1 to 0 before
' opening a dialog and treating -1 afterwards as a cancel.
Imports System.IO
Imports MailBee
Imports MailBee.SmtpMail
Imports MailBee.Security

Module Global_Module

    ''' <summary>
    ''' Meant to be called from a KeyPress handler, with e bound late and needing KeyChar and
    ''' Handled, txt being the text before the key and carrott_position the caret index starting at
    ''' 0. Setting Handled to True rejects the key. Backspace (8) is always let through.
    ''' </summary>
    Public Sub Label_Numbers_Only(e As Object, txt As String, carrott_position As Integer)
        On Error Resume Next
        Dim pos As Integer
        If InStr(txt, ".") > 0 Then ' there is already a decimal point
            If Asc(e.KeyChar) = 8 Then Exit Sub
            If Asc(e.KeyChar) = 46 Then e.Handled = True : Exit Sub                                      ' don't allow another decimal point
            pos = InStr(txt, ".")
            ' pos counts from 1 and the caret from 0, so the caret is after the point when it is
            ' at least pos. If there is already one character after the point (for "2.5", pos is 2
            ' and Len is 3), the key is rejected, which keeps input to one decimal digit.
            If carrott_position >= pos Then
                If pos + 1 = Len(txt) Then
                    e.Handled = True : Exit Sub
                End If
            End If
        End If
        If Asc(e.KeyChar) = 46 Then Exit Sub                                                            ' allow decimal
        If Asc(e.KeyChar) = 8 Then Exit Sub
        ' The comma is marked as handled but falls through. Because 44 is below 48, the next check
        ' rejects it anyway.
        If Asc(e.KeyChar) = 44 Then e.Handled = True
        If Asc(e.KeyChar) < 48 Then  ' allow numbers
            e.Handled = True
            Exit Sub
        End If
        If Asc(e.KeyChar) > 57 Then
            e.Handled = True
        End If
        If Len(txt) > 2 And InStr(txt, ".") = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Reverses Place_Decimal_Value. If an error is raised, On Error Resume Next skips the failing
    ''' statement and the function can return 0.
    ''' </summary>
    Public Function Get_Decimal_Value(ByVal vl As Integer) As Single
        On Error Resume Next
        Dim row As String = Trim(Str(vl))
        ' Values of 10000 and above carry one implied decimal digit. For example, 10125 gives "125",
        ' which becomes "12.5"; 10005 gives "5", which becomes ".5" (0.5). A stored value below
        ' 10000 is returned as a whole number.
        If vl >= 10000 Then
            vl -= 10000
            row = Trim(Str(vl))
            ' Left with a length of 0 is empty, so a single remaining digit becomes ".d", and Val
            ' reads that as 0.d.
            Dim ro As String = Left(row, Len(row) - 1) & "." & Right(row, 1)
            Get_Decimal_Value = Val(ro)
        Else
            Get_Decimal_Value = Val(row)
        End If
    End Function

    ''' <summary>
    ''' Encodes a typed number as an Integer. A value with a decimal point becomes 10000 plus its
    ''' digits with the point removed, and a value without one stays a plain whole number. This
    ''' round-trips through Get_Decimal_Value only when there is exactly one digit after the point.
    ''' </summary>
    Public Function Place_Decimal_Value(ByVal vl2 As String) As Integer
        On Error Resume Next
        Dim vl As String = Trim(vl2)
        If Len(vl) = 0 Then
            Return 0
        End If
        If InStr(vl, ".") = 0 Then
            Return CInt(Val(vl))
        End If
        ' A trailing point means there is no decimal digit. "12." is stored as 12, and "." alone
        ' is stored as 0.
        If Right(vl, 1) = "." Then
            If Len(vl) = 1 Then
                Return 0
            Else
                Return CInt(Val(vl))
            End If
        End If
        ' For "12.5", one is "12" and two is "5", so ha is "125" and the result is 10125. For
        ' ".5", one is empty and the result is 10005.
        Dim pos As Integer = InStr(vl, ".")
        Dim two As String = Right(vl, Len(vl) - pos)
        Dim one As String = Left(vl, pos - 1)
        Dim ha As String = one & two
        Dim value As Integer = CInt(10000 + Val(ha))
        Return value
    End Function
    ''' <summary>
    ''' The function is typed Integer, so True is returned as -1 and False as 0. Any exception is
    ''' reported through err and gives False.
    ''' </summary>
    Public Function Import_Audio_file() As Integer
        Try
            Dim op As New OpenFileDialog With {.Filter = "All Files (*.wav)|*wav"}
            ' Cancelling the file picker exits before anything is copied or written.
            If op.ShowDialog = Windows.Forms.DialogResult.Cancel Then Return False
            Dim s As String
            If op.FileName IsNot Nothing Then
                s = op.FileName
                Dim ext As String = UCase(CommonFunction.Right1(s, 3))
            Else
                Return False
            End If
            If Len(s) = 0 Then Return False
            ' pass1 is cleared before the import dialog opens, and -1 afterwards means the user
            ' cancelled. PassA holds the description that the dialog leaves behind.
            pass1 = 0
            Editor_Audio_import.ShowDialog()
            If pass1 = -1 Then Return False
            Dim s1 As String = ""
            Dim s2 As String = ""
            ' Picks the lowest n from 1 to 10000 that has no matching .wav in Audio_Path, so a
            ' file named "3.wav" is used when 1 and 2 exist. If every number is taken, s2 stays
            ' empty, File.Copy throws and the Catch returns False.
            For n = 1 To 10000
                If File.Exists(Audio_Path & n & ".wav") = False Then
                    s2 = Audio_Path & n & ".wav"
                    s1 = (n) & ".wav"
                    Exit For
                End If
            Next
            File.Copy(s, s2)
            ' The row is written by calling OpenGSE, AddRowGSE, RowDataGSE, UpdateRowGSE and
            ' SaveGSE in that order. It stores only the new file name, not the full path, together
            ' with the trimmed description.
            OpenGSE("tbl_audio_note")
            AddRowGSE()
            RowDataGSE("File_Name", s1)
            RowDataGSE("Description", Trim(PassA))
            UpdateRowGSE()
            SaveGSE()
            Return True
        Catch ex As Exception
            err("Audio Import", ex, "", 0)
            Return False
        End Try
    End Function

    Public Sub Global_Test_Email()
        Dim mailer As Smtp = Nothing
        Try
            ' Each required field is checked in turn. The first empty one shows a message, gets
            ' focus and ends the method before anything is sent. User name and password are
            ' required only with server authentication, and the port only when auto port/SSL is
            ' off.
            If Len(Trim(Global_setup.smtp.Text)) = 0 Then
                MsgBox("Please enter the SMTP server address before attempting to send a email. The SMTP address will be provided to you by your internet provider", MsgBoxStyle.Information, Pc)
                Global_setup.smtp.Focus() : Exit Sub
            End If

            Dim Password As String
            Dim Port As Integer
            Dim User As String
            If Global_setup.Server_Authentication.Checked Then
                If Len(Trim(Global_setup.Mail_User_Name.Text)) = 0 Then
                    MsgBox("Please enter the Username needed to access your internet mail server", MsgBoxStyle.Information, Pc)
                    Global_setup.Mail_User_Name.Focus() : Exit Sub
                End If
                If Len(Trim(Global_setup.Mail_Password.Text)) = 0 Then
                    MsgBox("Please enter the 'Password' needed to access your internet mail server", MsgBoxStyle.Information, Pc)
                    Global_setup.Mail_Password.Focus() : Exit Sub
                End If
            End If
            If Global_setup.Auto_Port_SSL.Checked = False Then
                If Len(Trim(Global_setup.Port.Text)) = 0 Then
                    MsgBox("Please enter the 'Port' number used for sending emails through", MsgBoxStyle.Information, Pc)
                    Global_setup.Port.Focus() : Exit Sub
                End If
            End If
            If Len(Trim(Global_setup.Email_Address.Text)) = 0 Then
                MsgBox("Please enter your email address which goes out with each email sent", MsgBoxStyle.Information, Pc)
                Global_setup.Email_Address.Focus() : Exit Sub
            End If
            If Len(Trim(Global_setup.Email_Name.Text)) = 0 Then
                MsgBox("Please enter your name which goes out with each email sent", MsgBoxStyle.Information, Pc)
                Global_setup.Email_Name.Focus() : Exit Sub
            End If
            ' The setup address is placed in PassA as the default recipient. After the test dialog
            ' closes, PassA is read back as the address to send to, and a pass1 of -1 cancels.
            PassA = Trim(Global_setup.Email_Address.Text)
            pass1 = 0
            Global_Email_Test.ShowDialog()
            If pass1 = -1 Then Exit Sub
            Dim _ToTextBox As String = PassA
            Dim Test As Integer
            ' Test is never assigned, so success starts at 0. Only a completed Send changes it to
            ' -1.
            Dim success As Integer = Test
            CursorBusy()
            ' The license key is set before the Smtp object is created. Logging writes this
            ' session to the file from Find_Email_Log_File, and that path is shown to the user if
            ' sending fails.
            MailBee.Global.LicenseKey = Mailbee_license
            mailer = New Smtp()
            Dim LogFileName = Find_Email_Log_File("Global Setup")
            mailer.Log.Enabled = True
            mailer.Log.Filename = LogFileName
            Dim _ServerTextBox As String = Trim(Global_setup.smtp.Text)
            Dim UserName As String
            Dim mailServer As SmtpServer
            If Global_setup.Server_Authentication.Checked = False Then
                mailServer = New SmtpServer(_ServerTextBox)
            Else
                UserName = Trim(Global_setup.Mail_User_Name.Text)
                Password = Trim(Global_setup.Mail_Password.Text)
                mailServer = New SmtpServer(_ServerTextBox, UserName, Password)
            End If
            ' Each Mail_Option index maps to a fixed AuthenticationMethods value, and index 1 also
            ' sets AuthOptions. Any other index leaves the server's defaults in place.
            If Global_setup.Mail_Authentication.Checked = True Then
                Select Case Global_setup.Mail_Option.SelectedIndex
                    Case 0
                        mailServer.AuthMethods = CType(4095, AuthenticationMethods)
                    Case 1
                        mailServer.AuthMethods = CType(4095, AuthenticationMethods)
                        mailServer.AuthOptions = CType(4, AuthenticationOptions)
                    Case 2
                        mailServer.AuthMethods = CType(128, AuthenticationMethods)
                    Case 3
                        mailServer.AuthMethods = CType(32, AuthenticationMethods)
                    Case 4
                        mailServer.AuthMethods = CType(64, AuthenticationMethods)
                    Case 5
                        mailServer.AuthMethods = CType(512, AuthenticationMethods)
                    Case 6
                        mailServer.AuthMethods = CType(16, AuthenticationMethods)
                    Case 7
                        mailServer.AuthMethods = CType(8, AuthenticationMethods)
                    Case 8
                        mailServer.AuthMethods = CType(0, AuthenticationMethods)
                End Select
            End If
            ' AutodetectPortAndSslMode is set on MailBee.Global rather than on this server, so the
            ' value stays in effect after this method. With auto-detect off, it is switched off
            ' unless the server is that one host name, and the port comes from Val, so text that
            ' is not a number gives 0.
            If Global_setup.Auto_Port_SSL.Checked = False Then
                If _ServerTextBox = "smtp.office365.com" = False Then
                    MailBee.Global.AutodetectPortAndSslMode = False
                End If
                mailServer.Port = Val(Trim(Global_setup.Port.Text))

                ' ComboItemD is given the SSL_Option combo with -1. No SSL settings are applied
                ' when SSL_Mode is unchecked or the type is 4, and types outside 0–3, 5 and 6
                ' leave SslProtocol unchanged. For the named host, SslMode is not forced.
                Dim SSLType As Integer = ComboItemD(Global_setup.SSL_Option, -1)

                If Global_setup.SSL_Mode.Checked = True And SSLType <> 4 Then
                    If _ServerTextBox = "smtp.office365.com" = False Then
                        mailServer.SslMode = CType(1, MailBee.Security.SslStartupMode)
                    End If
                    Select Case SSLType
                        Case 0
                            mailServer.SslProtocol = CType(0, MailBee.Security.SecurityProtocol)
                        Case 1
                            mailServer.SslProtocol = CType(192, MailBee.Security.SecurityProtocol)
                        Case 2
                            mailServer.SslProtocol = CType(12, MailBee.Security.SecurityProtocol)
                        Case 3
                            mailServer.SslProtocol = CType(48, MailBee.Security.SecurityProtocol)
                        Case 5
                            mailServer.SslProtocol = CType(768, MailBee.Security.SecurityProtocol)
                        Case 6
                            mailServer.SslProtocol = CType(3072, MailBee.Security.SecurityProtocol)
                    End Select
                End If
            Else
                MailBee.Global.AutodetectPortAndSslMode = True

            End If
            If Global_setup.Chunking.Checked Then
                mailServer.SmtpOptions = CType(1, ExtendedSmtpOptions)
            End If
            mailer.SmtpServers.Add(mailServer)

            ' The sender is built in the form "Name <address>" from the setup fields.
            mailer.Message.From.AsString = Trim(Global_setup.Email_Name.Text) & " <" & Trim(Global_setup.Email_Address.Text) & ">"
            mailer.Message.To.AddFromString(_ToTextBox)

            mailer.Message.Subject = "Test Email From Pastoral Care"
            mailer.Message.BodyPlainText = "This is a test email sent from Pastoral Care at " & Now()
            Dim smtp_error_message = ""
            ' Only these two exception types are turned into a message. Any other type goes to the
            ' outer Catch.
            Try
                mailer.Send()
                success = -1
            Catch e1 As MailBee.SmtpMail.MailBeeSmtpNegativeResponseException
                ' Gathers the server's error code, response code, reply text and remote address
                ' into a single text, which is then used for the hints below and for the failure
                ' log.
                smtp_error_message &= "Exception message: " & Carriage_R & Carriage_R
                smtp_error_message &= e1.Message & Carriage_R & Carriage_R
                smtp_error_message &= "Error code: " & Carriage_R & Carriage_R
                smtp_error_message &= e1.ErrorCode.ToString() & Carriage_R & Carriage_R
                smtp_error_message &= "SMTP response code: " & Carriage_R & Carriage_R
                smtp_error_message &= e1.ResponseCode.ToString() & Carriage_R & Carriage_R
                smtp_error_message &= "SMTP reply: " & Carriage_R & Carriage_R
                smtp_error_message &= e1.ResponseString & Carriage_R & Carriage_R
                smtp_error_message &= "Server IP: " & Carriage_R & Carriage_R
                smtp_error_message &= e1.RemoteEndPoint.Address.ToString() & Carriage_R & Carriage_R
            Catch e1 As MailBee.MailBeeException
                ' Codes 52 and 50 add a plain-language explanation in front of the raw exception
                ' details.
                If e1.ErrorCode = 52 Then 'listening socket timeout error
                    smtp_error_message &= "This error has been caused by a Timeout issue meaning the most likely cause is that either another workstation or this workstation is using all the bandwidth of your Internet so Pastoral Care is unable to connect to your Internet providers mail server. It is recommended you confirm first to see that this workstation as well as any other workstation on your network is not either downloading or uploading before trying again. " & Carriage_R & Carriage_R
                End If
                If e1.ErrorCode = 50 Then 'connection to server failed
                    smtp_error_message &= "This error might have occurred because Internet access is not available or the Email settings for your internet provider are incorrect. " & Carriage_R & Carriage_R
                End If
                smtp_error_message &= "Message : " & Carriage_R & Carriage_R
                smtp_error_message &= e1.Message & Carriage_R & Carriage_R
                smtp_error_message &= "StackTrace : " & Carriage_R & Carriage_R
                smtp_error_message &= e1.StackTrace & Carriage_R & Carriage_R
                smtp_error_message &= "Exception :" & Carriage_R & Carriage_R
                smtp_error_message &= e1.ToString() & Carriage_R & Carriage_R
            End Try

            ' Runs after both a success and a handled send failure. The cursor is freed before any
            ' message box appears.
            mailer.Dispose()
            CursorFree()


            If success = -1 Then
                MsgBox("The email has successfully been sent", MsgBoxStyle.Information, Pc)
            Else
                ' Each check looks for a substring anywhere in the collected text, stack trace
                ' included, and more than one hint can appear. "501" can therefore match inside
                ' any number or address in that text.
                If InStr(smtp_error_message, "The requested name is valid, but no data of the requested type was found") > 0 Then
                    MsgBox("The error message received for this email was most likely caused by this computer not being able to access the internet." & Carriage_R_D & "Please confirm that an active internet connection is available.", MsgBoxStyle.Information, Pc)
                End If
                If InStr(smtp_error_message, "No such host is known") > 0 Then
                    MsgBox("The error message received for this email was most likely caused by..." & Carriage_R_D & "1) The internet connection is not active on this computer" & Carriage_R_D & "2) The SMTP Server name in the email setup area is incorrect", MsgBoxStyle.Information, Pc)
                End If
                If InStr(smtp_error_message, "The requested name is valid and was found in the database, but it does not have") > 0 Then
                    MsgBox("The error message received for this email was most likely caused by..." & Carriage_R_D & "1) The internet connection is not active on this computer" & Carriage_R_D & "2) The SMTP Server name in the email setup area is incorrect", MsgBoxStyle.Information, Pc)
                End If

                If InStr(smtp_error_message, "501") > 0 Then
                    MsgBox("This error could have been caused because you have a firewall program not allowing Pastoral Care through", MsgBoxStyle.Information, Pc)
                End If

                ' After the hints, the failure text is saved to the failed-send log, passed
                ' through PassA to Global_Email_Error for display, and followed by the path of the
                ' session log.
                save_error_log(smtp_error_message)
                PassA = smtp_error_message
                Global_Email_Error.ShowDialog()
                MsgBox("Please note if you are unable to resolve the issue by placing the correct email settings and need support the log file for this failed attempt will be found at..." & Carriage_R_D & LogFileName, MsgBoxStyle.Information, Pc)
            End If


        Catch ex As Exception
            ' mailer is Nothing when the failure happens before the Smtp object is created.
            ' CursorFree runs even if CursorBusy was never called.
            If mailer IsNot Nothing Then mailer.Dispose()
            CursorFree()
            Dim area As String = ""
            err("Global Email Setup", ex, area, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Creating StreamWriter with only a path replaces any existing file, so the log holds only the
    ''' latest failure. With On Error Resume Next, a failing write is skipped without any message.
    ''' </summary>
    Private Sub save_error_log(ByVal er As String)
        On Error Resume Next
        Dim LogFileName = Find_Email_Failed_Log_File()
        Dim log_Date As String
        Dim ti As Date
        ti = Now
        ' The time uses a 12-hour clock with AM/PM, for example "02:15 PM", after the long date.
        log_Date = ti.ToLongDateString & " " & ti.ToString("hh:mm tt")
        Dim sw1 As New System.IO.StreamWriter(LogFileName)
        sw1.WriteLine(log_Date)
        sw1.WriteLine("Area the Log was taken from = Global Setup")
        sw1.WriteLine("")
        sw1.WriteLine(er)
        sw1.Close()
        sw1.Dispose()
    End Sub

End Module
