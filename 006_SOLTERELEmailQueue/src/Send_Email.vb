' Sends every ticked message file listed in Global_DataGridView through one MailBee SMTP client,
' showing progress and sorting each file into sent (deleted) or failed (moved to the error folder
' with an explanatory .Err file). Load only positions the window for auto-start mode. Shown does
' the whole run: it builds the SmtpServer from shared settings, opens a rotating connection log,
' writes a Sending_Emails.Dat marker, walks the grid with optional pauses from Delay_Timer, then
' shows a summary, restores Main_Menu, removes the marker and closes. The cancel button and the
' chunk-sent handler run while Shown is still looping, because the loop pumps messages with
' Application.DoEvents; they share Cancel_Email and email_progress_count with it.
Imports System.IO
Imports MailBee.Security
Imports MailBee.SmtpMail

Public Class Send_Email
    ''' <summary>
    ''' One client is reused for every message. Shown sets its log, server list and chunk handler
    ''' once, and btn_Cancel aborts it mid-send.
    ''' </summary>
    Dim mailer As New MailBee.SmtpMail.Smtp
    ''' <summary>
    ''' Counts the ticked, in-range rows reached so far. It is read by OnDataChunkSent for the
    ''' "Email #n" label and by the delay check for spotting the last message.
    ''' </summary>
    Dim email_progress_count As Integer

    Public Sub New()
        ' One scale helper runs before the designer call and the other after it, so the rescale
        ' step sees the controls that InitializeComponent has created.
        Call Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Call Scale_Mode_Rescale_Set(Me)
    End Sub
    Private Sub Send_Email_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            ' In auto-start mode the main menu is hidden and this form is pinned 10 pixels in from
            ' the top-right corner. For example, a 1920-pixel-wide screen and a 400-pixel form
            ' give Left = 1510.
            If Auto_Start_Send = 1 Then
                Main_Menu.Visible = False

                Me.TopMost = True
                Me.StartPosition = FormStartPosition.Manual
                Dim qWidth = Screen.PrimaryScreen.Bounds.Width
                Dim qHeight = Screen.PrimaryScreen.Bounds.Height

                ' Display in the top right hand corner of the screen
                Me.Top = 10
                Me.Left = qWidth - Me.Width - 10
                '
            End If

            '
        Catch ex As Exception
            Dim err_no As String = ""
            ' Load errors are reported under a label naming this handler and are not rethrown, so
            ' the form still opens.
            Call Error_Control.err("Email Queue Send Email Load", ex, err_no, 0)
        End Try

    End Sub
    Private Sub Send_Email_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        Try

            Me.TopMost = True

            If Auto_Start_Send = 0 Then
                Me.TopMost = True
            End If

            ' Lets the freshly shown form and its labels paint before the blocking send loop
            ' starts.
            Application.DoEvents()

            Dim total_error_count As Integer = 0

            ' The licence key is set process-wide before any message is sent.
            MailBee.Global.LicenseKey = Mailbee_license
            '
            Cancel_Email = 0
            '
            label_status.Text = "Establishing connection with server"
            label_progress.Text = ""
            Delay_Time.Text = ""
            '
            Dim sr As New StreamWriter(Email_Data_Path + "Sending_Emails.Dat")
            sr.Write("Emails in process")
            sr.Close()
            sr.Dispose()
            '
            failed_to_Send = 0
            '
            Dim Path As String
            ' Find_Email_Log_File picks and recreates one of ten rotating log files, and MailBee
            ' then writes this session's SMTP conversation into it.
            Path = Find_Email_Log_File("Email Queue Program")
            mailer.Log.Enabled = True
            mailer.Log.Filename = Path
            '
            Dim Server_Name As String = Smtp_server
            Dim User As String
            Dim password As String
            Dim Smtp_New220 As SmtpServer
            '
            If Server_Authentication = 0 Then 'No Authentication
                Smtp_New220 = New SmtpServer(Server_Name)
            Else 'Authentication
                User = Mail_User_Name
                password = Mail_Password
                Smtp_New220 = New SmtpServer(Server_Name, User, password)
            End If

            ' Mail_Option picks the AuthMethods value when mail_Authentication is 1. Option 1 also
            ' sets AuthOptions. Values outside 0 to 8 leave the library defaults untouched.
            If mail_Authentication = 1 Then
                Select Case Mail_Option
                    Case 0
                        Smtp_New220.AuthMethods = CType(4095, MailBee.AuthenticationMethods)
                    Case 1
                        Smtp_New220.AuthMethods = CType(4095, MailBee.AuthenticationMethods)
                        Smtp_New220.AuthOptions = CType(4, MailBee.AuthenticationOptions)
                    Case 2
                        Smtp_New220.AuthMethods = CType(128, MailBee.AuthenticationMethods)
                    Case 3
                        Smtp_New220.AuthMethods = CType(32, MailBee.AuthenticationMethods)
                    Case 4
                        Smtp_New220.AuthMethods = CType(64, MailBee.AuthenticationMethods)
                    Case 5
                        Smtp_New220.AuthMethods = CType(512, MailBee.AuthenticationMethods)
                    Case 6
                        Smtp_New220.AuthMethods = CType(16, MailBee.AuthenticationMethods)
                    Case 7
                        Smtp_New220.AuthMethods = CType(8, MailBee.AuthenticationMethods)
                    Case 8
                        Smtp_New220.AuthMethods = CType(0, MailBee.AuthenticationMethods)
                End Select
            End If

            ' With Auto_Port_SSL 0 the stored port is used and port/SSL autodetection is switched
            ' off, except for the one host name compared here. MailBee.Global is process-wide, so
            ' either setting carries over to later runs in the same process.
            If Auto_Port_SSL = 0 Then
                '
                If Server_Name <> "smtp.office365.com" Then
                    MailBee.Global.AutodetectPortAndSslMode = False
                End If
                Smtp_New220.Port = Port
                '
                Select Case SSL_Mode
                    Case 0
                    Case 1
                        If Startup_Shutdown.SSL_Option = 4 Then
                        Else
                            If Server_Name <> "smtp.office365.com" Then
                                Smtp_New220.SslMode = CType(1, SslStartupMode)
                            End If
                            '
                            Select Case SSL_Option
                                Case 0
                                    Smtp_New220.SslProtocol = CType(0, SecurityProtocol)
                                Case 1
                                    Smtp_New220.SslProtocol = CType(192, SecurityProtocol)
                                Case 2
                                    Smtp_New220.SslProtocol = CType(12, SecurityProtocol)
                                Case 3
                                    Smtp_New220.SslProtocol = CType(48, SecurityProtocol)
                                Case 5
                                    Smtp_New220.SslProtocol = CType(768, SecurityProtocol)
                                Case 6
                                    Smtp_New220.SslProtocol = CType(3072, SecurityProtocol)
                            End Select

                        End If
                End Select
            Else
                MailBee.Global.AutodetectPortAndSslMode = True
            End If

            If Chunking = 1 Then
                Smtp_New220.SmtpOptions = CType(1, MailBee.SmtpMail.ExtendedSmtpOptions)
            End If

            ' The server is added only here. Shown runs once per form instance, so the client
            ' holds a single server.
            mailer.SmtpServers.Add(Smtp_New220)

            If 1 = Startup_Shutdown.Auto_Start_Send Then
                ' In auto-start mode the total comes from the created-file number range,
                ' inclusive: Lower 12 and Higher 20 give 9. Otherwise Email_Total_Count is
                ' whatever the caller already set.
                Email_Total_Count = (Higher_created_file_number - Lower_created_file_number) + 1
            End If

            ProgressBar1.Maximum = Email_Total_Count

            Dim Count As Integer
            Count = 0
            '
            Email_Delay_Count = 0
            ' Stays 0 until the first eligible message has been reached, so the very first send is
            ' never delayed.
            Dim Email_Delay_Allow_First As Integer = 0
            '
            AddHandler mailer.MessageDataChunkSent, AddressOf OnDataChunkSent
            '
            For Cnt = 0 To Global_DataGridView.RowCount - 1

                Dim size_file_to_check As String
                Dim trim_down_file As Integer
                Dim allow_file_send As Integer
                ' In auto-start mode only files whose number falls in the created range are sent.
                ' The number comes from the file name in column 6 with its last four characters
                ' removed and then passed to Val. For example, a name of 15 plus a four-character
                ' extension gives 15, which is sent when the range is 12 to 20.
                If 1 = Startup_Shutdown.Auto_Start_Send Then
                    size_file_to_check = Global_DataGridView.Item(6, Cnt).Value
                    trim_down_file = Val(Common.Left1(size_file_to_check, Len(size_file_to_check) - 4))
                    If trim_down_file >= Lower_created_file_number And trim_down_file <= Higher_created_file_number Then
                        allow_file_send = 1
                    Else
                        allow_file_send = 0
                    End If
                Else
                    allow_file_send = 1
                End If

                '
                If Global_DataGridView.Item(0, Cnt).Value = True And allow_file_send = 1 Then

                    ' Delay_Timer is skipped before the first message and before the last one.
                    ' With a total of 5, the fifth message arrives with email_progress_count at 4,
                    ' so 5 = 4 + 1 and no pause happens. Delay_Timer itself pauses only on every
                    ' Email_Delay_Email-th call.
                    If Email_Delay = 1 Then
                        If Email_Delay_Allow_First = 1 Then
                            If Email_Total_Count <> email_progress_count + 1 Then
                                Call Delay_Timer()
                            End If
                        Else
                            Email_Delay_Allow_First = 1
                        End If
                    End If

                    '
                    email_progress_count = email_progress_count + 1


                    ' Pumping messages here lets a Cancel click be handled before the flag is
                    ' checked on the next line.
                    Application.DoEvents()


                    If Startup_Shutdown.Cancel_Email = True Then Exit For


                    size_file_to_check = Global_DataGridView.Item(6, Cnt).Value

                    ' A listed file that no longer exists is skipped without an error, but it
                    ' still advances the progress bar.
                    If System.IO.File.Exists(Email_To_Send_Path + size_file_to_check) Then
                        '
                        mailer.Message.LoadMessage(Email_To_Send_Path + size_file_to_check)

                        Dim iserror As Integer = 0

                        Dim error_msg As String = ""
                        Dim error_msg_message As String = ""

                        '

                        Try
                            ' iserror becomes 1 only once Send returns, which marks the message as
                            ' delivered. Its file is then deleted so it is not sent again.
                            mailer.Send()
                            iserror = 1
                            If System.IO.File.Exists(Email_To_Send_Path + size_file_to_check) Then
                                System.IO.File.Delete(Email_To_Send_Path + size_file_to_check)
                            End If
                        Catch ex As MailBee.SmtpMail.MailBeeSmtpNegativeResponseException
                            'Error connecting to the server.
                            error_msg = error_msg + "Exception message: " + Carriage_R
                            ' Two texts are built. error_msg is the detailed record for the
                            ' failed-send log, while error_msg_message is the short text saved
                            ' beside the email in its .Err file.
                            error_msg = error_msg + Carriage_R
                            error_msg += ex.Message + Carriage_R
                            error_msg = error_msg + Carriage_R
                            error_msg = error_msg + "Error code: " + Carriage_R
                            error_msg = error_msg + Carriage_R
                            error_msg += ex.ErrorCode.ToString() + Carriage_R
                            error_msg = error_msg + Carriage_R
                            error_msg = error_msg + "SMTP response code: " + Carriage_R
                            error_msg = error_msg + Carriage_R
                            error_msg += ex.ResponseCode.ToString() + Carriage_R
                            error_msg = error_msg + Carriage_R
                            error_msg = error_msg + "SMTP reply: " + Carriage_R
                            error_msg = error_msg + Carriage_R
                            error_msg += ex.ResponseString + Carriage_R
                            error_msg = error_msg + Carriage_R
                            error_msg = error_msg + "Server IP: " + Carriage_R
                            error_msg = error_msg + Carriage_R
                            error_msg += ex.RemoteEndPoint.Address.ToString() + Carriage_R
                            error_msg = error_msg + Carriage_R

                            error_msg_message = error_msg_message + "Message : " + Carriage_R
                            error_msg_message = error_msg_message + Carriage_R
                            error_msg_message += ex.Message + Carriage_R
                        Catch ex As MailBee.MailBeeException
                            ' An error occured.
                            If ex.ErrorCode = 52 Then
                                error_msg = error_msg + "This error has been caused by a Timeout issue meaning the most likely cause is that either another workstation or this workstation is using all the bandwidth of your Internet so Pastoral Care is unable to connect to your Internet providers mail server. It is recommended you confirm first to see that this workstation as well as any other workstation on your network is not either downloading or uploading before trying again. " + Carriage_R + Carriage_R
                            End If

                            If ex.ErrorCode = 50 Then
                                error_msg = error_msg + "This error might have occurred because internet access is not available or the Email settings for your internet provider are incorrect. " + Carriage_R + Carriage_R
                            End If

                            ' Error code 5 sets Cancel_Email and also sets iserror to 1. The
                            ' failure branch below is therefore skipped, the file stays in the
                            ' send folder, and the loop stops at its next cancel check.
                            If ex.ErrorCode = 5 Then
                                Cancel_Email = True
                                iserror = 1
                            End If

                            ' Every MailBeeException adds its message, stack trace and full text
                            ' after any code-specific advice, so codes 50 and 52 get both.
                            error_msg = error_msg + "Message : " + Carriage_R
                            error_msg = error_msg + Carriage_R
                            error_msg += ex.Message + Carriage_R
                            error_msg = error_msg + Carriage_R
                            error_msg = error_msg + "StackTrace : " + Carriage_R
                            error_msg = error_msg + Carriage_R
                            error_msg += ex.StackTrace + Carriage_R
                            error_msg = error_msg + Carriage_R
                            error_msg = error_msg + "Exception :" + Carriage_R
                            error_msg = error_msg + Carriage_R
                            error_msg += ex.ToString() + Carriage_R
                            error_msg = error_msg + Carriage_R

                            error_msg_message = error_msg_message + "Message : " + Carriage_R
                            error_msg_message = error_msg_message + Carriage_R
                            error_msg_message += ex.Message + Carriage_R
                        End Try

                        ' A failed message is moved into the error folder, failed_to_Send is set,
                        ' both the shared failure log and the per-email .Err file are written, and
                        ' the failure is counted for the summary.
                        If iserror = 0 Then
                            System.IO.File.Move(Email_To_Send_Path + size_file_to_check, Email_Error_Send_Path + size_file_to_check)
                            failed_to_Send = True
                            Call save_error_log(error_msg)
                            Call save_error_message_with_email(error_msg_message, size_file_to_check)
                            total_error_count = total_error_count + 1
                        End If
                    End If
                    '
                    '
                    Count = Count + 1
                    ' Setting Value above Maximum would throw. This guard matters when more rows
                    ' qualify than Email_Total_Count, which can happen when the caller supplies
                    ' the total.
                    If Count <= ProgressBar1.Maximum Then
                        ProgressBar1.Value = Count
                    End If
                End If
            Next

            Me.WindowState = FormWindowState.Normal

            If Main_Menu.Visible = True Then
                Main_Menu.WindowState = FormWindowState.Normal
            End If

            Application.DoEvents()

            Me.TopMost = True

            Dim Success_load_existing_file As Integer

            Success_load_existing_file = 0

            ' A clean run and a cancelled run both set Success_load_existing_file to 1. The cancel
            ' text differs by mode because the user restarts sending in different ways.
            If failed_to_Send = 0 Then 'All Sent
                If Cancel_Email = 0 Then
                    MsgBox("Success - All Emails have been sent", vbInformation, Pc)
                    Success_load_existing_file = 1
                Else
                    If Auto_Start_Send = 0 Then
                        MsgBox("Sending emails has been canceled." + Carriage_R_D + "To send the remanding emails press the 'Send' button.", vbInformation, Pc)
                    Else
                        MsgBox("Sending emails has been canceled." + Carriage_R_D + "To send the remanding emails press the 'Queue' button to activate the program used for sending emails.", vbInformation, Pc)
                    End If
                    Success_load_existing_file = 1
                End If
                '
                '
            Else
                '

                If total_error_count > 1 Then
                    MsgBox(Str(total_error_count) + " Emails failed to be sent." + Carriage_R_D + "These emails have been marked with a status of 'Error'." + Carriage_R_D + "To find out more about the error double click on the email.", vbInformation, Pc)
                Else
                    MsgBox(Str(total_error_count) + " Email failed to be sent." + Carriage_R_D + "This email have been marked with a status of 'Error'." + Carriage_R_D + "To find out more about the error double click on the email.", vbInformation, Pc)
                End If


                ' In auto-start mode the main menu is brought back with the size and position
                ' saved in the window_* globals. Auto_Start_Send is then cleared, so the block
                ' after the marker deletion does not run for a failed run.
                If Auto_Start_Send = 1 Then
                    ''
                    Main_Menu.WindowState = FormWindowState.Normal
                    Main_Menu.Visible = True
                    '
                    Main_Menu.Height = window_height
                    Main_Menu.Width = window_width
                    Main_Menu.Left = window_left
                    Main_Menu.Top = window_top
                    Main_Menu.TopMost = True
                    Main_Menu.WindowState = FormWindowState.Normal
                    ''
                End If
                Auto_Start_Send = 0
                Main_Menu.Visible = True
                Main_Menu.TopMost = True
                ''
            End If

            If System.IO.File.Exists(Email_Data_Path + "Sending_Emails.Dat") = True Then
                System.IO.File.Delete(Email_Data_Path + "Sending_Emails.Dat")
            End If

            If Auto_Start_Send = 1 And Success_load_existing_file = 0 Then
                Main_Menu.WindowState = FormWindowState.Normal
                Main_Menu.Visible = True

                Main_Menu.Height = window_height
                Main_Menu.Width = window_width
                Main_Menu.Left = window_left
                Main_Menu.Top = window_top
                Main_Menu.TopMost = True
                Main_Menu.WindowState = FormWindowState.Normal
            End If
            ' The whole run happens inside Shown, so the dialog closes itself once the summary has
            ' been shown, and is disposed once ShowDialog has returned (Mono's modal loop still uses
            ' the form's handle after closing).
            MyBase.BeginInvoke(New MethodInvoker(AddressOf MyBase.Dispose))
            MyBase.Close()
            '
        Catch ex As Exception
            Dim err_no As String = ""
            Call Error_Control.err("Email Queue Send Email Shown", ex, err_no, 0)
        End Try

    End Sub


    ''' <summary>
    ''' The .Err file is named after the email file with its last four characters replaced, so
    ''' "A1234.eml" gives "A1234.Err". It goes into the error folder beside the moved email.
    ''' StreamWriter with a path overwrites any earlier .Err of the same name. The file holds a
    ''' timestamp, fixed troubleshooting advice and then the short server text.
    ''' </summary>
    Sub save_error_message_with_email(er As String, fl As String)

        Dim error_name As String = Left1(fl, Len(fl) - 4) + ".Err"
        Dim date_str As String
        Dim footer1 As Date = Now
        ' The timestamp is the long date followed by the 12-hour time with AM/PM.
        date_str = footer1.ToLongDateString + " " + footer1.ToString("hh:mm tt")

        Dim sr As New StreamWriter(Email_Error_Send_Path + error_name)
        sr.WriteLine(date_str)
        sr.WriteLine("This email was unable to be sent.")
        sr.WriteLine("")
        sr.WriteLine("Most problems in sending emails are caused by....")
        sr.WriteLine("1. Incorrect email settings for your internet provide in the setup area.")
        sr.WriteLine("2. A firewall blocking Pastoral Care from sending an email. Please note both the Pastoral Care program and the Email Queue program need permission through any firewall program installed.")
        sr.WriteLine("3. Internet access is off line to this computer.")
        sr.WriteLine("4. Incorrect email addresses have been entered.")
        sr.WriteLine("5. Your internet provider mail server is temporary off line.")
        sr.WriteLine("")
        sr.WriteLine("A test email message can be sent from the email setup area within Pastoral Care")
        sr.WriteLine("To do this go to the Sms setup area (Main Menu - Setup tab - Global Database Variables then choose 'Email Configuration')")
        sr.WriteLine("")
        sr.WriteLine("This email can be resubmitted to be sent again by ticking the 'Change Status Error' to 'Ready'")
        sr.WriteLine("")
        sr.WriteLine("The following technical details specific to this email where reported back from the server......")
        sr.WriteLine("")
        sr.WriteLine(er)


        sr.Close()
        sr.Dispose()

    End Sub
    ''' <summary>
    ''' On Error Resume Next means a failure to write this log never interrupts the send loop. The
    ''' file is opened with StreamWriter(path), which replaces its previous contents.
    ''' </summary>
    Private Sub save_error_log(ByVal er As String)
        On Error Resume Next
        '
        Dim fullname As String = Find_Email_Failed_Log_File()
        '
        Dim date_str As String
        Dim footer1 As Date = Now
        date_str = footer1.ToLongDateString + " " + footer1.ToString("hh:mm tt")

        Dim sr As New StreamWriter(fullname)
        sr.WriteLine(date_str)
        sr.WriteLine("Area the Log was taken from = Email Queue Program")
        sr.WriteLine("")
        sr.WriteLine(er)

        sr.Close()
        sr.Dispose()
    End Sub
    ''' <summary>
    ''' Each call counts one message, and the wait happens only when the count reaches
    ''' Email_Delay_Email. For example, with 3 the first two calls return at once and the third
    ''' waits, then resets the count to 0. The wait lasts Email_delay_Time units of Common.timer,
    ''' which are shown to the user as seconds.
    ''' </summary>
    Sub Delay_Timer()
        Email_Delay_Count = Email_Delay_Count + 1
        Dim timer_val As Integer
        Dim timer_val1 As Integer
        Dim time_string As String
        Dim time_type As Integer
        If Email_Delay_Count > Val(Email_Delay_Email) - 1 Then
            Do
10:
                timer_val = Common.timer()
            Loop Until timer_val <> 86410
            timer_val = timer_val + Val(Email_delay_Time)
            Me.Delay_Time.Visible = True
            ' The wait runs while Common.timer stays between the start and the deadline. With a
            ' start of 1000 and a delay of 30, it runs while 1000 <= t <= 1030. The lower bound
            ' also ends the wait if the timer drops below its starting value.
            Do While timer_val >= Common.timer() AndAlso Common.timer() >= timer_val - Val(Email_delay_Time)
                Application.DoEvents()
                timer_val1 = Common.timer()
                time_string = Trim(Str(timer_val - timer_val1))
                ' SetTimeFormat returns m:ss and reports through time_type whether at least a
                ' minute is left. For example, 75 gives "1:15 minutes", while 9 gives "0:09",
                ' which is cut to its last two characters for "09 seconds".
                time_string = SetTimeFormat(time_string, time_type)
                Try
                    If time_type = 1 Then
                        Delay_Time.Text = "Email Sending will resume in " + time_string + " minutes"
                    Else
                        time_string = Right1(time_string, 2)
                        Delay_Time.Text = "Email Sending will resume in " + time_string + " seconds"
                    End If
                Catch ex As Exception
                End Try
                ' A Cancel click, processed by the DoEvents above, ends the pause early.
                If Cancel_Email = True Then Exit Do
            Loop
            Me.Delay_Time.Visible = False
            Email_Delay_Count = 0
            Application.DoEvents()
        End If
    End Sub

    ''' <summary>
    ''' Converts a count of seconds into m:ss, padding the seconds below 10 with a leading zero: 125
    ''' gives mm 2 and a remainder of 5, so "2:05". typ is ByRef and returns 1 when mm is above 0,
    ''' otherwise 2. Any runtime error yields "0:00".
    ''' </summary>
    Function SetTimeFormat(tm As String, ByRef typ As Integer)

        Dim tTm As Double
        tTm = Val(tm)

        On Error GoTo err

        Dim hr As Object
        Dim mm As Object
        hr = Fix(tTm)
        mm = Fix(tTm / 60)
        Dim mms As Object
        mms = tTm - (mm * 60)
        If mms < 10 Then mms = "0" & mms
        SetTimeFormat = mm & ":" & mms

        If mm > 0 Then
            typ = 1
        Else
            typ = 2
        End If
        '
        Exit Function
err:
        SetTimeFormat = "0:00"

    End Function


    ''' <summary>
    ''' Uses up to ten rotating files named Connection_Log_1 to Connection_Log_10. The first missing
    ''' number is taken straight away, so with 1 to 3 present the result is Connection_Log_4.txt.
    ''' When all ten exist, the one with the oldest last-write time is chosen, and a tie goes to the
    ''' lowest number because the comparison is strict. The chosen file is deleted, recreated with a
    ''' header and its path returned. On Error Resume Next means the path is returned even if
    ''' writing fails.
    ''' </summary>
    Public Function Find_Email_Log_File(area As String) As String
        On Error Resume Next
        '
        Dim fullname As String
        ' Index 0 is never filled, and slots 1 to 10 line up with the file numbers.
        Dim full_name_to_check(0 To 10) As Date
        Dim last_time As Integer

        For count = 1 To 10
            fullname = Email_Connection_Log_Path + "Connection_Log_" & Trim(Str(count)) & ".txt"
            If System.IO.File.Exists(fullname) Then
                full_name_to_check(count) = System.IO.File.GetLastWriteTime(fullname)
            Else
                GoTo 60
            End If
        Next
        '
        last_time = 1
        For count = 1 To 10
            If full_name_to_check(count) < full_name_to_check(last_time) Then
                last_time = count
            End If
        Next
        fullname = Email_Connection_Log_Path + "Connection_Log_" & Trim(Str(last_time)) & ".txt"
60:
        If System.IO.File.Exists(fullname) Then System.IO.File.Delete(fullname)
        Dim date_str As String
        Dim footer1 As Date = Now
        date_str = footer1.ToLongDateString + " " + footer1.ToString("hh:mm tt")

        Dim sr As New StreamWriter(fullname)
        sr.WriteLine(date_str)
        sr.WriteLine("Area the Log was taken from = " + area)
        sr.WriteLine("")

        sr.Close()
        sr.Dispose()
        Find_Email_Log_File = fullname
    End Function

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        Me.TopMost = True
        ' Confirming sets Cancel_Email, which the send loop and Delay_Timer poll, and disables the
        ' button so cancel cannot be requested twice. Abort interrupts the send that is currently
        ' in progress on the shared client.
        If MsgBox("Do you wish to cancel sending any more emails?", vbQuestion + vbYesNo, Pc) = MsgBoxResult.Yes Then
            Cancel_Email = True
            btn_Cancel.Enabled = False
            mailer.Abort()
        End If
    End Sub

    ''' <summary>
    ''' Raised while mailer.Send runs inside Shown's loop. It shows which message is being sent and
    ''' the kilobytes sent so far, using integer division, so 5000 bytes shows as 4. The refreshes
    ''' and DoEvents keep the form repainting and let a Cancel click through during a long upload.
    ''' </summary>
    Private Sub OnDataChunkSent(ByVal sender As Object, ByVal e As SmtpMessageDataChunkSentEventArgs)

        label_status.Text = "Email #" + Str(email_progress_count) + " of" + Str(Email_Total_Count)

        label_progress.Text = e.TotalBytesSent \ 1024 & " Kbytes of " & e.DataTotalLength \ 1024 & " KBytes Sent"

        label_status.Refresh()
        label_progress.Refresh()
        Application.DoEvents()
    End Sub

    Private Sub btn_min_Click(sender As Object, e As EventArgs) Handles btn_min.Click
        ' Minimises this form and, if it is showing, the main menu, so both leave the screen
        ' together during a send.
        Me.WindowState = FormWindowState.Minimized
        If Main_Menu.Visible = True Then
            Main_Menu.WindowState = FormWindowState.Minimized
        End If
    End Sub
End Class
