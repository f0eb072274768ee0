' Lets the user switch on a daily monitor email, choose up to four recipient addresses, a time of
' day and a message, and send a test email through MailBee.NET. On load the form fills itself from
' shared monitor values held outside this class. On closing it either writes them to two files
' under local_setting_path and copies them back, or, when monitoring is unchecked, clears them and
' deletes those files. Reset_Monitor_Time and loaded work together so that only a first setup or a
' time changed by the user removes the last-monitor-time file. The test button calls
' Send_Test_Email once per filled address; that method reads the SMTP setup, builds a server from
' it and reports any failure in a message box.
Imports System.IO
Imports MailBee
Imports MailBee.SmtpMail

Public Class Monitor
   Public Sub New()
      ' The two scaling calls bracket InitializeComponent: one runs before the designer controls
      ' exist and one after, so their order must stay as it is.
      Common_Scaling.Scale_Mode_Auto_Set(Me)
      InitializeComponent()
      Common_Scaling.Scale_Mode_Rescale_Set(Me)
   End Sub

   ''' <summary>
   ''' Closing is where settings are saved, so every way out of the form ends here, including
   ''' Btn_Close after its checks.
   ''' </summary>
   Private Sub Monitor_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
      If Monitor_Enabled.Checked = True Then

         ' Reset_Monitor_Time is -1 only after a first setup with no saved addresses, or after the
         ' user moved the time once the form was shown.
         If Reset_Monitor_Time = -1 Then
            If File.Exists(local_setting_path & "Last_Monitor_Time.dat") Then
               File.Delete(local_setting_path & "Last_Monitor_Time.dat")
               ' This runs only when the file existed, and it moves the recorded last update 50
               ' days back.
               Last_Monitor_Update = Now.AddDays(-50)
            End If
         End If

         ' Host_Monitor.dat holds five lines in a fixed order: addresses one to four, trimmed,
         ' then the picker's Date written in its default string form. Empty boxes still write a
         ' blank line, so the line positions never shift.
         Dim objWriter As New System.IO.StreamWriter(local_setting_path & "Host_Monitor.dat")
         objWriter.WriteLine(Trim(Email_address_Sendto1.Text))
         objWriter.WriteLine(Trim(Email_address_Sendto2.Text))
         objWriter.WriteLine(Trim(Email_address_Sendto3.Text))
         objWriter.WriteLine(Trim(Email_address_Sendto4.Text))
         objWriter.WriteLine(Booking_Time.Value)
         objWriter.Close()
         objWriter.Dispose()

         ' These shared values are set to match what was just written, so the rest of the program
         ' sees the new settings without reading the file again.
         Monitor_Time = Booking_Time.Value
         Monitor_Email_Address1 = Trim(Email_address_Sendto1.Text)
         Monitor_Email_Address2 = Trim(Email_address_Sendto2.Text)
         Monitor_Email_Address3 = Trim(Email_address_Sendto3.Text)
         Monitor_Email_Address4 = Trim(Email_address_Sendto4.Text)



         ' The message goes in its own file as a single WriteLine, and any line breaks typed into
         ' the box are kept inside it.
         Dim objWriter1 As New System.IO.StreamWriter(local_setting_path & "Host_Monitor_message.dat")
         objWriter1.WriteLine(Trim(Email_message.Text))
         objWriter1.Close()
         objWriter1.Dispose()

         Monitor_Email_message = Trim(Email_message.Text)

      Else
         ' Blank addresses are what Monitor_Load checks when it next opens, so clearing all four
         ' makes the form start unchecked with the 12:00 default.
         Monitor_Email_Address1 = ""
         Monitor_Email_Address2 = ""
         Monitor_Email_Address3 = ""
         Monitor_Email_Address4 = ""
         Monitor_Email_message = ""
         If File.Exists(local_setting_path & "Host_Monitor.dat") Then
            File.Delete(local_setting_path & "Host_Monitor.dat")
         End If
         If File.Exists(local_setting_path & "Host_Monitor_message.dat") Then
            File.Delete(local_setting_path & "Host_Monitor_message.dat")
         End If
      End If
      MyBase.Dispose()
   End Sub

   ''' <summary>
   ''' Any non-empty saved address counts as monitoring being on; the message is restored on its
   ''' own, whichever way that test goes.
   ''' </summary>
   Private Sub Monitor_Load(sender As Object, e As EventArgs) Handles MyBase.Load

      Dim Default_time As String
      If Len(Monitor_Email_Address1) > 0 Or Len(Monitor_Email_Address2) > 0 Or Len(Monitor_Email_Address3) > 0 Or Len(Monitor_Email_Address4) > 0 Then
         ' Setting Checked here raises Append_CheckedChanged, which enables the panel and the test
         ' button.
         Monitor_Enabled.Checked = True
         ' This change of Value runs before Monitor_Shown sets loaded, so
         ' Booking_Time_ValueChanged does not mark the time for reset.
         Booking_Time.Value = Monitor_Time
         Email_address_Sendto1.Text = Monitor_Email_Address1
         Email_address_Sendto2.Text = Monitor_Email_Address2
         Email_address_Sendto3.Text = Monitor_Email_Address3
         Email_address_Sendto4.Text = Monitor_Email_Address4
      Else
         ' With no saved addresses, the picker defaults to 12:00 today and the reset flag is
         ' raised, so a first save clears any old last-monitor-time file.
         Default_time = "12:00"
         Setup_Time(Booking_Time, Default_time)
         Reset_Monitor_Time = -1
      End If

      If Len(Monitor_Email_message) > 0 Then
         Email_message.Text = Monitor_Email_message
      End If

   End Sub
   ''' <summary>
   ''' Reset_Monitor_Time is -1 when the last-monitor-time file should be deleted on a save;
   ''' otherwise it stays at its default of 0.
   ''' </summary>
   Dim Reset_Monitor_Time As Integer
   ''' <summary>
   ''' Stays 0 until the form is shown, which tells programmatic time changes during load apart from
   ''' the user's own.
   ''' </summary>
   Dim loaded As Integer

   ''' <summary>
   ''' Parses vl with Convert.ToDateTime and keeps only its hour and minute. For example, "12:00"
   ''' gives "12" and "00", so the picker becomes today at 12:00:00.
   ''' </summary>
   Sub Setup_Time(ByRef datepicker As DateTimePicker, vl As String)
      Dim Hour As String
      Dim Mins As String

      Dim translated As Date = Convert.ToDateTime(vl)
      Hour = translated.ToString("HH")
      Mins = translated.ToString("mm")

      ' Hour and Mins are strings here and are converted to integers implicitly when the Date is
      ' built.
      datepicker.Value = New Date(Now.Year, Now.Month, Now.Day, Hour, Mins, 0) ' Year,Month,Day,Hour,Min,Sec
   End Sub

   ''' <summary>
   ''' The panel with the address, time and message fields and the test button are usable only while
   ''' monitoring is ticked.
   ''' </summary>
   Private Sub Append_CheckedChanged(sender As Object, e As EventArgs) Handles Monitor_Enabled.CheckedChanged
      If Monitor_Enabled.Checked = True Then
         Panel1.Enabled = True
         btn_Email_Test.Enabled = True
      Else
         Panel1.Enabled = False
         btn_Email_Test.Enabled = False
      End If
   End Sub

   Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
      If Monitor_Enabled.Checked = True Then
         ' Only the first address box is required; boxes two to four may stay empty.
         If Len(Trim(Email_address_Sendto1.Text)) = 0 Then
            MsgBox("Please enter a Email Address before exiting or disable Cloud Monitoring.", vbInformation + vbOKOnly, Pc)
            Exit Sub
         Else
            MsgBox("A Monitor Email will now be sent when the program is in Run mode " &
                   "when the selected time has been reached for each 24 hour period", vbInformation + vbOKOnly, Pc)
         End If
      End If
      ' Me.Close raises FormClosing, which does the saving.
      Me.Close()
   End Sub

   Private Sub Email_address_Sendto_TextChanged(sender As Object, e As EventArgs) Handles Email_address_Sendto1.TextChanged

   End Sub

   ''' <summary>
   ''' Setting e.Cancel keeps focus in the box until Test_Email_Format returns non-zero. The length
   ''' test uses the untrimmed text, so a box holding only spaces passes the check a trimmed empty
   ''' string.
   ''' </summary>
   Private Sub Email_address_Sendto_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Email_address_Sendto1.Validating
      Dim email_okay As Integer
      If Len(Email_address_Sendto1.Text) > 0 Then
         email_okay = Test_Email_Format(Trim(Email_address_Sendto1.Text))
         If email_okay = 0 Then
            e.Cancel = True
         End If
      End If
   End Sub

   ''' <summary>
   ''' loaded is 0 during Monitor_Load and is set by Monitor_Shown, so only edits made after the
   ''' form appears raise the reset flag.
   ''' </summary>
   Private Sub Booking_Time_ValueChanged(sender As Object, e As EventArgs) Handles Booking_Time.ValueChanged
      If loaded Then
         Reset_Monitor_Time = -1
      End If
   End Sub

   Private Sub Monitor_Shown(sender As Object, e As EventArgs) Handles Me.Shown
      loaded = True
   End Sub

   Private Sub btn_Email_Test_Click(sender As Object, e As EventArgs) Handles btn_Email_Test.Click

      Dim failed_return As Integer
      Dim success_send As Integer

      ' The shared message is updated from the box at test time, before the form is closed.
      Monitor_Email_message = Trim(Email_message.Text)

      ' Addresses are tried in order one to four, and empty boxes are skipped.
      If Len(Trim(Email_address_Sendto1.Text)) > 0 Then
         Send_Test_Email(Trim(Email_address_Sendto1.Text), failed_return, success_send)
         ' failed_return is set only by Send_Test_Email's setup checks, so a missing setting stops
         ' the loop. A send error for one address shows its message, and the loop then goes on to
         ' the next address.
         If failed_return = True Then Exit Sub
      End If

      If Len(Trim(Email_address_Sendto2.Text)) > 0 Then
         Send_Test_Email(Trim(Email_address_Sendto2.Text), failed_return, success_send)
         If failed_return = True Then Exit Sub
      End If

      If Len(Trim(Email_address_Sendto3.Text)) > 0 Then
         Send_Test_Email(Trim(Email_address_Sendto3.Text), failed_return, success_send)
         If failed_return = True Then Exit Sub
      End If

      If Len(Trim(Email_address_Sendto4.Text)) > 0 Then
         Send_Test_Email(Trim(Email_address_Sendto4.Text), failed_return, success_send)
         If failed_return = True Then Exit Sub
      End If

      ' success_send is never reset between calls, so one good send is enough. For example, if
      ' address one gets an SMTP error and address two succeeds, this message still appears after
      ' the error box.
      If success_send = True Then
         MsgBox("The email(s) have successfully been sent", vbInformation + vbOKOnly, Pc)
      End If

   End Sub


   ''' <summary>
   ''' The failed flag is reset on each call, but success is only ever set, so it keeps its value
   ''' from earlier calls. Both are Integers; True stored in them becomes -1, and comparing with
   ''' True matches that value.
   ''' </summary>
   Sub Send_Test_Email(email_Address_To_Send As String, ByRef failed As Integer, ByRef success As Integer)
      Dim error_message As String

      failed = 0

      Dim SMTP_Server_Name As String = ""
      Dim Use_SMTP_Server_Name As Integer
      Dim username As String = ""
      Dim password As String = ""
      Dim use_outlook_password As Integer
      Dim Smtp_Setup_Authentication_Code As Integer
      Dim Use_SMTP_Server_Defaults As Integer
      Dim tls_available As Integer
      Dim Smtp_Setup_Protocol_Code As Integer
      Dim Smtp_Port_Code As Integer
      Dim ssl_hash As Integer
      Dim from_email As String = ""
      Dim smtp_email_signature As String = ""
      Dim start_tls As Integer
      Dim smtp_client_id As String = ""
      Dim smtp_service_account_Email As String = ""
      Dim Email_Priority As Integer
      Dim Email_Send_Read_Receipt As Integer


      Try
         Dim failure As Integer
         Dim success_so_far As Integer
         Dim smtp_server As String


         Dim smtp_custom_header As String = email_Address_To_Send

         ' Load_In_Server_Details fills every setting above through its ByRef arguments; the
         ' checks that follow rely on those values alone.
         Call Load_In_Server_Details(SMTP_Server_Name, Use_SMTP_Server_Name, username, password, use_outlook_password, Smtp_Setup_Authentication_Code, Use_SMTP_Server_Defaults,
                                     tls_available, Smtp_Setup_Protocol_Code, Smtp_Port_Code, ssl_hash, from_email, smtp_email_signature, start_tls,
                                     smtp_client_id, smtp_service_account_Email, Email_Priority, Email_Send_Read_Receipt)
         ' Each setup check exits before CursorBusy, so none of these early exits need CursorFree.
         If Len(SMTP_Server_Name) = 0 Then
            MsgBox("Unable to create any emails as the setup of emails has not been completed." & Carriage_R_D &
                   "Please setup the email program correctly within Pastoral Care before attempting to sending an email from the Pastoral Care Host program.", vbInformation + vbOKOnly, Pc)
            failed = True
            Exit Sub
         End If

         ' When Use_SMTP_Server_Name is set, both a username and a password are needed, because
         ' the server is later built with both.
         If Use_SMTP_Server_Name = True Then
            If Len(username) = 0 Then failure = True
            If Len(password) = 0 Then failure = True

            If failure = True Then
               MsgBox("Unable to create any emails because the 'Username' or 'Password has not been entered in the email setup area." & Carriage_R_D &
                      "Please setup the email program correctly within Pastoral Care before attempting to sending an email from the Pastoral Care Host program.", vbInformation + vbOKOnly, Pc)
               failed = True
               Exit Sub
            End If
         End If

         ' A port of 0 is rejected only when the server defaults are not used, since only then is
         ' server.Port assigned from it.
         If Use_SMTP_Server_Defaults = False And Smtp_Port_Code = 0 Then
            MsgBox("Unable to create any emails because the 'Port' number has not been entered in the email setup area." & Carriage_R_D &
                   "Please setup the email program correctly within Pastoral Care before attempting to sending an email from the Pastoral Care Host program.", vbInformation + vbOKOnly, Pc)
            failed = True
            Exit Sub
         End If

         ' This checks the first address box, whichever address is being sent in this call.
         If Len(Trim(Email_address_Sendto1.Text)) = 0 Then
            MsgBox("Unable to create a email because the 'Email Address' has not been entered yet", vbInformation + vbOKOnly, Pc)
            failed = True
            Exit Sub
         End If

         CursorBusy()

         ' Set your license key. If a license key is not specified MailBee.NET will automatically work
         ' in the evaluation mode.
         MailBee.[Global].LicenseKey = Mailbee_license


         Dim smtp As New MailBee.SmtpMail.Smtp()
         Dim server As MailBee.SmtpMail.SmtpServer
         smtp_server = SMTP_Server_Name
         ' Without the flag the server object carries no credentials at all.
         If Use_SMTP_Server_Name = False Then
            server = New MailBee.SmtpMail.SmtpServer(smtp_server)
         Else

            server = New MailBee.SmtpMail.SmtpServer(smtp_server, username, password)
         End If

         ' In certain settings specify proper authentication type, if required.

         If use_outlook_password = 1 Then
            ' The authentication type is chosen only when use_outlook_password is 1. A code
            ' outside 0 to 8 sets nothing, and the library's own setting is kept.
            Select Case Smtp_Setup_Authentication_Code
               Case 0
                  ' Use_Outlook_Credentials
                  server.AuthMethods = CType(4095, MailBee.AuthenticationMethods)
               Case 1
                  server.AuthMethods = CType(4095, MailBee.AuthenticationMethods)
                  server.AuthOptions = CType(4, MailBee.AuthenticationOptions)
               Case 2 '   Authentication_CRAM_MD5
                  server.AuthMethods = CType(128, MailBee.AuthenticationMethods)
               Case 3 '  Basic_Authentication
                  server.AuthMethods = CType(32, MailBee.AuthenticationMethods)
               Case 4 ' "Digest_Authentication"
                  server.AuthMethods = CType(64, MailBee.AuthenticationMethods)
               Case 5 ' NTLM_Authentication
                  server.AuthMethods = CType(512, MailBee.AuthenticationMethods)
               Case 6  '  Authentication_Plain
                  server.AuthMethods = CType(16, MailBee.AuthenticationMethods)
               Case 7 '  Authentication_XOauth2
                  server.AuthMethods = CType(8, MailBee.AuthenticationMethods)
               Case 8
                  ' Not_Required
                  server.AuthMethods = CType(0, MailBee.AuthenticationMethods)
            End Select
         End If

         ' Specify other properties if required.
         If Use_SMTP_Server_Defaults = 0 Then

            ' AutodetectPortAndSslMode is set on MailBee.Global, so it stays in force for later
            ' sends until changed again. For smtp.office365.com it keeps whatever an earlier send
            ' left.
            If smtp_server <> "smtp.office365.com" Then
               MailBee.[Global].AutodetectPortAndSslMode = False
            End If

            ' The stored port is used as it is, with no range check.
            server.Port = Smtp_Port_Code

            If tls_available = 1 Then
               ' Protocol code 4 leaves both the SSL mode and the protocol untouched.
               If Smtp_Setup_Protocol_Code = 4 Then
               Else
                  If smtp_server <> "smtp.office365.com" Then
                     server.SslMode = CType(1, MailBee.Security.SslStartupMode)
                  End If
                  ' Codes 7 and 8 set the SSL mode above but leave the protocol as it was.
                  Select Case Smtp_Setup_Protocol_Code
                     Case 0
                        ' "SSL_and_TLS"
                        server.SslProtocol = CType(0, MailBee.Security.SecurityProtocol)
                     Case 1
                        ' "SSL_3_or_TLS_1_2"
                        server.SslProtocol = CType(192, MailBee.Security.SecurityProtocol)
                     Case 2
                        ' "SSL_3_or_TLS_1_0"
                        server.SslProtocol = CType(12, MailBee.Security.SecurityProtocol)
                     Case 3
                        ' "TLS_1_1_or_TLS_1_2"
                        server.SslProtocol = CType(48, MailBee.Security.SecurityProtocol)
                     Case 5
                        ' "TLS_1_2"
                        server.SslProtocol = CType(768, MailBee.Security.SecurityProtocol)
                     Case 6
                        ' "TLS_1_3"
                        server.SslProtocol = CType(3072, MailBee.Security.SecurityProtocol)
                     Case 7
                        'SSL_hash_SHA2_0 
                     Case 8
                        '"SSL_hash_SHA2_1
                  End Select
               End If
            End If
         Else
            ' With the defaults chosen, neither port nor SSL is set here; detecting them is left
            ' to the library.
            MailBee.[Global].AutodetectPortAndSslMode = True
         End If

         ' Only add SMTP command HELO if Elho only has been selected.
         If ssl_hash = True Then
            server.SmtpOptions = CType(1, MailBee.SmtpMail.ExtendedSmtpOptions)
         End If

         ' Add this server (or another server with other settings) to SMTP relay collection.
         smtp.SmtpServers.Add(server)

         ' Set your email message and smtp angles
         smtp.Message.From.AsString = "Pastoral Care Host <" & from_email & ">"
         ' The test goes only to the address passed in, one message per call.
         smtp.Message.To.AddFromString(email_Address_To_Send)

         smtp.Message.Subject = "Test Email form the Pastoral Care Host Program"
         smtp.Message.BodyPlainText = "This is a test email sent from Pastoral Care Cloud Host at " & Now & Carriage_R_D &
                                      "This test is to confirm that the email configuration is set correctly for sending emails."

         ' Actually send the message

         error_message = ""

         ' Only MailBee exceptions are caught here. error_message is searched for the phrases
         ' below, and an error matching none of them is shown as a whole for this address.
         Try
            smtp.Send()

            ' success_so_far is set only when Send returns without throwing; any caught error
            ' leaves it 0.
            success_so_far = True

         Catch ex As MailBeeSmtpNegativeResponseException
            ' Process SMTP-specific errors, for example, errors returned by the recipient SMTP server.

            error_message = error_message & "Exception message: " & Carriage_R
            error_message = error_message & Carriage_R
            error_message = error_message & ex.Message & Carriage_R
            error_message = error_message & Carriage_R

            error_message = error_message & "Error code: " & Carriage_R
            error_message = error_message & Carriage_R
            error_message = error_message & ex.ErrorCode.ToString & Carriage_R
            error_message = error_message & Carriage_R

            error_message = error_message & "SMTP response code: " & Carriage_R
            error_message = error_message & Carriage_R
            error_message = error_message & ex.ResponseCode.ToString & Carriage_R
            error_message = error_message & Carriage_R

            error_message = error_message & "SMTP reply: " & Carriage_R
            error_message = error_message & Carriage_R
            error_message = error_message & ex.ResponseString & Carriage_R
            error_message = error_message & Carriage_R

            error_message = error_message & "Server IP: " & Carriage_R
            error_message = error_message & Carriage_R
            error_message = error_message & ex.RemoteEndPoint.Address.ToString & Carriage_R
            error_message = error_message & Carriage_R

         Catch ex As MailBeeException
            ' Process all other email errors - DNS resolution error, network error, Ssl error etc.
            If ex.ErrorCode = 52 Then
               error_message = error_message & "This error has been caused by a Timeout issue meaning the most likely cause is that any workstation is using all the bandwidth of your Internet so Pastoral Care is unable to connect to your Internet providers mail server. It is recommended you confirm first to see that nobody else is either downloading or uploading before trying again. " & Carriage_R & Carriage_R
            End If

            ' Error codes 52 and 50 only add a hint ahead of the full details, which are still
            ' added below in the same way.
            If ex.ErrorCode = 50 Then
               error_message = error_message & "This error might have occurred because internet access is not available or the Email settings for your internet provider are incorrect. " & Carriage_R & Carriage_R
            End If

            error_message = error_message & "Message : " & Carriage_R
            error_message = error_message & Carriage_R
            error_message = error_message & ex.Message & Carriage_R
            error_message = error_message & Carriage_R

            error_message = error_message & "StackTrace : " & Carriage_R
            error_message = error_message & Carriage_R
            error_message = error_message & ex.StackTrace & Carriage_R
            error_message = error_message & Carriage_R

            error_message = error_message & "Exception :" & Carriage_R
            error_message = error_message & Carriage_R
            error_message = error_message & ex.ToString & Carriage_R
            error_message = error_message & Carriage_R

         End Try

         ' Dispose the object.
         smtp.Dispose()

         CursorFree()
         ' The sub-checks below are independent, so more than one hint box can appear for a single
         ' failure.
         If success_so_far = True Then
            success = True
         Else
            If InStr(error_message, "The requested name is valid, but no data of the requested type was found") > 0 Then
               MsgBox("The error message received for this email was most likely caused by this computer not being able to access the internet." & Carriage_R_D &
                      "Please confirm that an active internet connection is available.", vbInformation + vbOKOnly, Pc)
            End If
            If InStr(error_message, "No such host is known") > 0 Then
               MsgBox("The error message received for this email was most likely caused by..." & Carriage_R_D &
                      "1) The internet connection is not active on this computer" & Carriage_R_D &
                      "2) The SMTP Server name in the email setup area is incorrect", vbInformation + vbOKOnly, Pc)
            End If

            If InStr(error_message, "The requested name is valid and was found in the database, but it does not have") > 0 Then
               MsgBox("The error message received for this email was most likely caused by..." & Carriage_R_D &
                      "1) The internet connection is not active on this computer" & Carriage_R_D &
                      "2) The SMTP Server name in the email setup area is incorrect", vbInformation + vbOKOnly, Pc)
            End If

            ' "501" is searched for anywhere in the text. For example, an SMTP response code of
            ' 501 in the negative-response details shows the firewall hint, and because of the
            ' final check the full details are then not shown.
            If InStr(error_message, "501") > 0 Then
               MsgBox("This error could have been caused because you have a firewall program not allowing Pastoral Care through", vbInformation + vbOKOnly, Pc)
            End If

            ' The full error text is shown only when none of the four phrases matched.
            If InStr(error_message, "The requested name is valid, but no data of the requested type was found") = 0 And InStr(error_message, "No such host is known") = 0 And
               InStr(error_message, "The requested name is valid and was found in the database, but it does not have") = 0 And InStr(error_message, "501") = 0 Then
               MsgBox("Unable to send the test email to " & email_Address_To_Send & "." & Carriage_R_D & error_message, vbInformation + vbOKOnly, Pc)
            End If

         End If

      Catch generic_exception As Exception
         ' Errors that are not MailBee exceptions come here, skipping the smtp.Dispose call. The
         ' message gives no details, and failed is left unset, so the caller goes on to the next
         ' address.
         CursorFree()
         MsgBox("An error occurred while attempting to send a test email", vbInformation + vbOKOnly, Pc)
      End Try

   End Sub

   Private Sub Email_address_Sendto2_TextChanged(sender As Object, e As EventArgs) Handles Email_address_Sendto2.TextChanged

   End Sub

   ''' <summary>
   ''' This works the same as the first box's handler; an empty box is never checked.
   ''' </summary>
   Private Sub Email_address_Sendto2_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Email_address_Sendto2.Validating
      Dim email_okay As Integer
      If Len(Email_address_Sendto2.Text) > 0 Then
         email_okay = Test_Email_Format(Trim(Email_address_Sendto2.Text))
         If email_okay = 0 Then
            e.Cancel = True
         End If
      End If
   End Sub

   Private Sub Email_address_Sendto3_TextChanged(sender As Object, e As EventArgs) Handles Email_address_Sendto3.TextChanged

   End Sub
   Private Sub Email_address_Sendto3_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Email_address_Sendto3.Validating
      Dim email_okay As Integer
      If Len(Email_address_Sendto3.Text) > 0 Then
         email_okay = Test_Email_Format(Trim(Email_address_Sendto3.Text))
         If email_okay = 0 Then
            e.Cancel = True
         End If
      End If
   End Sub

   Private Sub Email_address_Sendto4_TextChanged(sender As Object, e As EventArgs) Handles Email_address_Sendto4.TextChanged

   End Sub
   Private Sub Email_address_Sendto4_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Email_address_Sendto4.Validating
      Dim email_okay As Integer
      If Len(Email_address_Sendto4.Text) > 0 Then
         email_okay = Test_Email_Format(Trim(Email_address_Sendto4.Text))
         If email_okay = 0 Then
            e.Cancel = True
         End If
      End If
   End Sub
End Class
