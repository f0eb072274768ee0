' Sends one composed HTML message over SMTP from the Shown event, either as a single test send or
' as a mail merge over the checked rows of the owning menu's contact and group grids. Shown
' configures the server from shared settings and builds the message from the owner's subject,
' priority and receipt controls and the attachment list. It then walks the recipients, calling
' Send_Email_Now once per person or once per batch of To/Bcc addresses. Send_Email_Now turns every
' failure into text that create_error_report appends to the Error_message control; error code 5
' sets Cancel_Email, which the loops and Delay_Timer poll along with the Cancel button. After the
' loops Create_HistoryRecord_of_Email saves a summary copy as a numbered .eml file, and the form
' closes and disposes itself.
Imports MailBee.SmtpMail
Imports MailBee.Mime
Imports MailBee.Security
Imports MailBee
Public Class Email_Send
    ''' <summary>
    ''' Working HTML body for the current recipient; placeholders are replaced in it, and it is
    ''' reset from Email_Message_Memory after every per-recipient send so the next person starts
    ''' from the untouched tokens.
    ''' </summary>
    Dim message_Variable As String
    ''' <summary>
    ''' Stop flag: -1 means stop sending. It is set by the Cancel button or by error code 5 in
    ''' Send_Email_Now, and polled after each checked row in both recipient loops and on every pass
    ''' of the Delay_Timer wait.
    ''' </summary>
    Dim Cancel_Email As Integer
    ''' <summary>
    ''' Number of checked rows counted before sending starts; used for the "n of m" status text and
    ''' to decide whether a pause is still needed.
    ''' </summary>
    Dim Email_Total_Count As Integer
    ''' <summary>
    ''' Number shown as the current email in OnDataChunkSent; in per-recipient mode it is set one
    ''' ahead after each send so the label is right for the next send.
    ''' </summary>
    Dim email_progress_count As Integer
    ''' <summary>
    ''' Stays 0 until the first failure writes the heading block in create_error_report; reset in
    ''' Load so each opening of the form starts a fresh report.
    ''' </summary>
    Dim email_error_first_time As Integer
    ''' <summary>
    ''' Copy of the HTML body taken before any merge; Create_HistoryRecord_of_Email loads it so the
    ''' saved history keeps the [Given]/[Surname] tokens rather than one recipient's name.
    ''' </summary>
    Dim History_message As String
    ''' <summary>
    ''' Plain-text twin of message_Variable, merged and reset in step with it.
    ''' </summary>
    Dim Message_Variable_Plain_Text As String
    Private Sub Email_Send_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' once the dialog ends: Shown closes it, and ShowDialog fails on a form disposed there
    End Sub
    Sub New()

        '  Replaces the scaling with Autoscale set to font it also sets every form at load to scale mode of "key_Form_Field_Checking" which scales each control with the corresponding control set.
        Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()
        '   Add any initialization after the InitializeComponent() call.
        Scale_Mode_Rescale_Set(Me)
    End Sub
    Private Sub Email_Send_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Clears both failure flags before Shown starts sending, so the report and the final save
        ' of the error text depend only on this run.
        Email_Send_Error.Dispose()
        email_error_first_time = 0
        email_error_occured = 0
    End Sub
    ''' <summary>
    ''' The entire send runs synchronously on the UI thread inside this handler; the repeated
    ''' DoEvents calls are what keep the form painting and let the Cancel button be clicked between
    ''' sends.
    ''' </summary>
    Private Sub Email_Create_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try

            Dim timer_length As Integer
            Dim Error_exit As Integer
            ' timer_length marks the start time against which the closing wait near the end of
            ' this handler is measured.
            timer_length = timer()
            timer_length = timer_length + 0.5
            ' Lets the form paint its labels and progress bar before the blocking work begins.
            Application.DoEvents()
            CursorBusy()
            ' Mailbee Activation Line for Email Licensing
            MailBee.[Global].LicenseKey = Mailbee_license
            ' Build the SMTP server object. Note the authentication options.

            ' Building Header and multipart email Body where even though paths can be imbedded in the message selected attachment are imbedded
            Dim mailer As New MailBee.SmtpMail.Smtp
            ' 
            '***********************************************************

            ' Sending the email.
            ' This call is potentially time consuming, it depends on
            ' the network conditions and connection speed.
            ' This call is synchronous so the application will freeze
            ' until it is finished.

            label_status.Text = "Establishing connection with server"
            Label_progress.Text = ""
            Delay_Time.Text = ""
            Dim MailSmtpServerString As String
            ' The server name is compared as text further down, so a host typed as
            ' "smtp.office365.com" gets different port and SSL handling.
            MailSmtpServerString = Smtp_server_D
            Dim server As SmtpServer
            ' With Server_Authentication_D at 0 the server is built without credentials; any other
            ' value passes the stored user name and password.
            If Server_Authentication_D = 0 Then
                server = New SmtpServer(MailSmtpServerString)
            Else
                Dim mailSMTPUserName As String = Mail_User_Name_D
                Dim mailSMTPPassword As String = Mail_Password_D
                server = New SmtpServer(MailSmtpServerString, mailSMTPUserName, mailSMTPPassword)
            End If
            ' The authentication method is only overridden when mail_Authentication_D is -1;
            ' otherwise the library's own choice stands. Mail_Option_D values outside 0 to 8 also
            ' leave it unchanged, and only case 8 turns authentication off.
            If mail_Authentication_D = -1 Then
                Select Case Mail_Option_D
                    Case 0 ' any
                        server.AuthMethods = CType(4095, AuthenticationMethods)
                    Case 1 ' Auto
                        server.AuthMethods = CType(4095, AuthenticationMethods)
                        server.AuthOptions = CType(4, AuthenticationOptions)
                    Case 2 ' XOauth2
                        server.AuthMethods = CType(128, AuthenticationMethods)
                    Case 3 ' Gssapi
                        server.AuthMethods = CType(32, AuthenticationMethods)
                    Case 4
                        server.AuthMethods = CType(64, AuthenticationMethods)
                    Case 5
                        server.AuthMethods = CType(512, AuthenticationMethods)
                    Case 6 ' Ntlm
                        server.AuthMethods = CType(16, AuthenticationMethods)
                    Case 7 ' Plan Text
                        server.AuthMethods = CType(8, AuthenticationMethods)
                    Case 8 ' Without Authentication
                        server.AuthMethods = AuthenticationMethods.None
                End Select
            End If
            ' if this selected then DO NOT detect from text in Email Automatically it should be ticked when server requires.
            If Auto_Port_SSL_D = 0 Then
                ' When the configured port is used, autodetection is switched off on the library's
                ' process-wide Global setting, so the choice also holds for later sends in the
                ' same process; the office365 host name is exempt.
                If MailSmtpServerString <> "smtp.office365.com" Then MailBee.[Global].AutodetectPortAndSslMode = False
                server.Port = Port_D
                ' SSL_Option_D 4 skips all SSL settings; for the other options STARTTLS is forced
                ' except for the office365 host, and values with no Case keep the default
                ' protocol.
                If SSL_Mode_D = -1 AndAlso SSL_Option_D <> 4 Then
                    If MailSmtpServerString <> "smtp.office365.com" Then server.SslMode = SslStartupMode.UseStartTls
                    Select Case SSL_Option_D
                        Case 0
                            server.SslProtocol = CType(0, SecurityProtocol) ' Automatic
                        Case 1
                            server.SslProtocol = CType(192, SecurityProtocol)
                        Case 2
                            server.SslProtocol = CType(12, SecurityProtocol)
                        Case 3
                            server.SslProtocol = CType(48, SecurityProtocol)
                        Case 5
                            server.SslProtocol = CType(768, SecurityProtocol)
                        Case 6
                            server.SslProtocol = CType(3072, SecurityProtocol)
                    End Select
                End If
            Else
                ' Leaves port and SSL mode to the library's detection; Port_D and the SSL options
                ' are then ignored.
                MailBee.[Global].AutodetectPortAndSslMode = True
            End If
            If Chunking_D = -1 Then
                ' Chunking_D -1 sets an extended SMTP option on this server only; otherwise the
                ' server's options are left as constructed.
                server.SmtpOptions = CType(1, ExtendedSmtpOptions)
            End If
            ' This one Smtp object and server are reused for every send in this handler and later
            ' for building the history record.
            mailer.SmtpServers.Add(server)

            ' prepare message  details

            mailer.Message.From.AsString = Email_Name_D & " <" & Email_Address_D & ">"
            ' Owner must be an Email_Main_Menu; any other owner makes this cast throw, and the
            ' Catch below reports it and closes the form.
            mailer.Message.Subject = Trim(CType(Owner, Email_Main_Menu).Subject.Text)
            History_message = Email_Message_Memory
            ' Error_exit becomes -1 when either merge token appears in the body; both branches
            ' load the HTML and embed files it references, but only the merge branch seeds the
            ' working copies that the loops rewrite per recipient.
            If InStr(Email_Message_Memory, "[Given]") > 0 Then Error_exit = -1
            If InStr(Email_Message_Memory, "[Surname]") > 0 Then Error_exit = -1
            If Error_exit = 0 Then
                mailer.BodyHtmlText = Email_Message_Memory
                mailer.Message.ImportRelatedFiles(CType(1, ImportRelatedFilesOptions))
            Else
                mailer.BodyHtmlText = Email_Message_Memory
                mailer.Message.ImportRelatedFiles(CType(1, ImportRelatedFilesOptions))
                Message_Variable_Plain_Text = Email_Message_Plain_text_Memory
                message_Variable = mailer.BodyHtmlText
                Email_Message_Memory = message_Variable
            End If
            ' Maps the owner's priority list index to an importance value; any index other than 0,
            ' 1 or 2 leaves the library default.
            Select Case CType(Owner, Email_Main_Menu).Email_Priotity.SelectedIndex
                Case 0
                    mailer.Message.Importance = CType(4, MailPriority)
                Case 1
                    mailer.Message.Importance = CType(3, MailPriority)
                Case 2
                    mailer.Message.Importance = CType(1, MailPriority)
            End Select
            ' A ticked read receipt sends both read and receipt confirmations back to the sender's
            ' own address and also requests delivery status notifications.
            If CType(Owner, Email_Main_Menu).ReadReceipt.Checked = True Then
                mailer.Message.ConfirmRead = Email_Name_D & " <" & Email_Address_D & ">"
                mailer.Message.ConfirmReceipt = Email_Name_D & " <" & Email_Address_D & ">"
                mailer.DeliveryNotification.NotifyCondition = CType(7, DsnNotifyCondition)
            End If
            Dim Attachment_Name As String

            ' Attachment paths that no longer exist on disk are skipped without any message; the
            ' history summary applies the same check, so its attachment list matches what was
            ' sent.
            If Email_Attachment.Attachment_list.Items.Count > 0 Then
                For Attdisplay = 0 To Email_Attachment.Attachment_list.Items.Count - 1
                    Attachment_Name = Email_Attachment.Attachment_list.Items(Attdisplay).ToString
                    If IO.File.Exists(Attachment_Name) Then mailer.AddAttachment(Attachment_Name)
                Next
            End If
            ' Hooked before the first Send so the byte-progress labels update during every send,
            ' including the test send.
            AddHandler mailer.MessageDataChunkSent, AddressOf Me.OnDataChunkSent
            ' Test mode sends one message to the PassA address, fills the progress bar, waits
            ' briefly and closes; it never reaches the history record or the saving of the error
            ' report.
            If Test_Email_Sms_Active = -1 Then
                mailer.BodyHtmlText = Email_Message_Memory
                mailer.Message.To.AsString = "Pastoral Care Test Email <" & PassA & ">"
                ProgressBar1.Maximum = 1
                ProgressBar1.Value = 1
                Dim timer_length_1 As Integer = timer()
                timer_length_1 = timer() + 0.05
                ' Waits until timer() passes the target, or until timer() drops more than a second
                ' below it, which happens when the seconds-since-midnight clock wraps, so the loop
                ' cannot hang across midnight.
                Do Until timer_length_1 < timer() Or timer() < timer_length_1 - 1
                    Application.DoEvents()
                Loop
                Send_Email_Now(mailer)
                Application.DoEvents()
                Me.Close()
                Exit Sub
            End If

            Dim Name_Address As String
            Dim FamilyName As String
            Dim GivenName As String
            Dim email_send_count As Integer
            Dim Total_send_count As Integer
            Dim Key_Field As String
            Dim TotalCount As Integer
            ' Below is to establish the number of emails waiting to be sent. next five lines of number of checks
            If CType(Owner, Email_Main_Menu).Include_Contacts.Checked = True Then
                For i = 0 To CType(Owner, Email_Main_Menu).Contact_list.RowCount - 1
                    If CType(Owner, Email_Main_Menu).Contact_list.Item(0, i).Value = True Then
                        TotalCount = TotalCount + 1
                    End If
                Next
            End If
            If CType(Owner, Email_Main_Menu).Include_Lists.Checked = True Then
                For i = 0 To CType(Owner, Email_Main_Menu).Group_List.RowCount - 1
                    If CType(Owner, Email_Main_Menu).Group_List.Item(0, i).Value = True Then
                        TotalCount = TotalCount + 1
                    End If
                Next
            End If
            Email_Total_Count = TotalCount
            email_progress_count = 1
            ' Sized TotalCount + 2, so with 3 checked rows it has slots 0 to 4; slots 3 and 4 stay
            ' empty and are skipped when the history list is written.
            Dim Email_Tracking_Memory(TotalCount + 1) As String
            Dim Email_Tracking_Count As Integer = 0


            ProgressBar1.Maximum = TotalCount
            email_send_count = 0
            ' Contact grid columns used: 1 family name, 2 given name, 3 email address. The row
            ' loop runs even when contacts are not included; the inner test then skips every row.
            For i = 0 To CType(Owner, Email_Main_Menu).Contact_list.RowCount - 1
                ' run Mail Merge Here
                If CType(Owner, Email_Main_Menu).Include_Contacts.Checked = True Then
                    If CType(Owner, Email_Main_Menu).Contact_list.Rows.Count > 0 Then
                        If CType(Owner, Email_Main_Menu).Contact_list.Item(0, i).Value = True Then
                            Key_Field = CType(Owner, Email_Main_Menu).Contact_list.Item(3, i).Value.ToString
                            GivenName = CType(Owner, Email_Main_Menu).Contact_list.Item(2, i).Value.ToString
                            FamilyName = CType(Owner, Email_Main_Menu).Contact_list.Item(1, i).Value.ToString
                            Name_Address = GivenName & " " & FamilyName
                            Email_Tracking_Memory(Email_Tracking_Count) = Name_Address & " (" & Key_Field & ")"
                            Email_Tracking_Count = Email_Tracking_Count + 1
                            ' Send_Method index 0 sends one merged message per recipient; index 1
                            ' collects addresses in To and any other index collects them in Bcc,
                            ' sending in batches.
                            If CType(Owner, Email_Main_Menu).Send_Method.SelectedIndex = 0 Then
                                mailer.To.Clear()
                                ' To is cleared first so each message goes to exactly one person;
                                ' a blank address leaves To empty for that send.
                                If Len(Key_Field) > 0 Then mailer.To.AddFromString(Name_Address & "<" & Key_Field & ">")
                                If Error_exit = -1 Then
                                    ' When FamilyName is empty the [Surname] token is not replaced
                                    ' and stays in that recipient's text.
                                    message_Variable = Replace(message_Variable, "[Given]", GivenName)
                                    Message_Variable_Plain_Text = Replace(Message_Variable_Plain_Text, "[Given]", GivenName)
                                    If Len(FamilyName) > 0 Then
                                        message_Variable = Replace(message_Variable, "[Surname]", FamilyName)
                                        Message_Variable_Plain_Text = Replace(Message_Variable_Plain_Text, "[Surname]", FamilyName)
                                    End If
                                    mailer.BodyHtmlText = message_Variable
                                    mailer.BodyPlainText = Message_Variable_Plain_Text
                                End If
                                Send_Email_Now(mailer)
                                ' Resetting from the unmerged template is what lets the next
                                ' recipient's tokens be found; for example "Dear [Given]" becomes
                                ' "Dear Ann" for one send and goes back to "Dear [Given]" before
                                ' the next.
                                message_Variable = Email_Message_Memory
                                Message_Variable_Plain_Text = Email_Message_Plain_text_Memory
                                email_send_count = email_send_count + 1
                                email_progress_count = email_send_count + 1
                                ProgressBar1.Value = email_send_count
                                Application.DoEvents()
                                ' Pauses between individual sends but not after the last. Here
                                ' the send count is compared with the total, so with 5 recipients no pause
                                ' follows the fifth.
                                If Email_Delay_D = -1 Then
                                    If Email_Total_Count <> email_send_count Then
                                        Delay_Timer()
                                    End If
                                End If
                            Else
                                ' Batch modes only queue the address here; nothing is sent until
                                ' the restriction limit is reached or the loops finish.
                                If Len(Key_Field) > 0 Then
                                    If CType(Owner, Email_Main_Menu).Send_Method.SelectedIndex = 1 Then
                                        mailer.To.AddFromString(Name_Address & "<" & Key_Field & ">")
                                        Total_send_count = Total_send_count + 1
                                    Else
                                        mailer.Bcc.AddFromString(Name_Address & "<" & Key_Field & ">")
                                        Total_send_count = Total_send_count + 1
                                    End If
                                End If
                                ' With a restriction limit of 50 and 120 recipients, batches go
                                ' out at the 50th and 100th address and the remaining 20 are sent
                                ' after both loops.
                                If Email_Restriction_D = -1 Then
                                    If Total_send_count >= Email_Restriction_Amount_D Then
                                        Send_Email_Now(mailer)
                                        Total_send_count = 0
                                        mailer.To.Clear()
                                        mailer.Bcc.Clear()
                                    End If
                                End If
                                ' In batch mode the progress bar counts queued addresses, not
                                ' messages actually sent.
                                email_send_count = email_send_count + 1
                                email_progress_count = email_send_count
                                ProgressBar1.Value = email_send_count
                                Application.DoEvents()
                                If Email_Delay_D = -1 Then
                                    ' This test adds one to the progress count before comparing it
                                    ' with the total, unlike the per-recipient branch above.
                                    If Email_Total_Count <> email_progress_count + 1 Then
                                        Delay_Timer()
                                    End If
                                End If
                            End If
                        End If
                        ' Checked after every checked row; Abort ends the connection and the loop
                        ' stops, while the group loop below tests the same flag and skips all of
                        ' its rows.
                        If Cancel_Email = -1 Then
                            mailer.Abort()
                            Exit For
                        End If
                    End If
                End If
            Next
            For i = 0 To CType(Owner, Email_Main_Menu).Group_List.RowCount - 1
                ' The group grid reads the address from column 4 instead of column 3; the name
                ' columns match the contact grid.
                If CType(Owner, Email_Main_Menu).Include_Lists.Checked = True AndAlso Cancel_Email <> -1 Then
                    If CType(Owner, Email_Main_Menu).Group_List.Rows.Count > 0 Then
                        If CType(Owner, Email_Main_Menu).Group_List.Item(0, i).Value = True Then
                            ' Write Out Emails to everyone belonging to group
                            Key_Field = CType(Owner, Email_Main_Menu).Group_List.Item(4, i).Value.ToString
                            GivenName = CType(Owner, Email_Main_Menu).Group_List.Item(2, i).Value.ToString
                            FamilyName = CType(Owner, Email_Main_Menu).Group_List.Item(1, i).Value.ToString
                            Name_Address = GivenName & " " & FamilyName
                            Email_Tracking_Memory(Email_Tracking_Count) = Name_Address & " (" & Key_Field & ")"
                            Email_Tracking_Count = Email_Tracking_Count + 1
                            If CType(Owner, Email_Main_Menu).Send_Method.SelectedIndex = 0 Then
                                mailer.To.Clear()
                                If Len(Key_Field) > 0 Then mailer.To.AddFromString(Name_Address & "<" & Key_Field & ">")
                                If Error_exit = -1 Then
                                    message_Variable = Replace(message_Variable, "[Given]", GivenName)
                                    Message_Variable_Plain_Text = Replace(Message_Variable_Plain_Text, "[Given]", GivenName)
                                    If Len(FamilyName) > 0 Then
                                        message_Variable = Replace(message_Variable, "[Surname]", FamilyName)
                                        Message_Variable_Plain_Text = Replace(Message_Variable_Plain_Text, "[Surname]", FamilyName)
                                    End If
                                    mailer.BodyHtmlText = message_Variable
                                    mailer.BodyPlainText = Message_Variable_Plain_Text
                                    ' Unlike the contact loop, the group path embeds referenced
                                    ' files again after each merge, so files referenced by the
                                    ' merged HTML are included.
                                    mailer.Message.ImportRelatedFiles(CType(1, ImportRelatedFilesOptions))
                                End If
                                Send_Email_Now(mailer)
                                message_Variable = Email_Message_Memory
                                Message_Variable_Plain_Text = Email_Message_Plain_text_Memory
                                email_send_count = email_send_count + 1
                                email_progress_count = email_send_count + 1
                                ProgressBar1.Value = email_send_count
                                Application.DoEvents()
                            Else
                                If Len(Key_Field) > 0 Then
                                    If CType(Owner, Email_Main_Menu).Send_Method.SelectedIndex = 1 Then
                                        mailer.To.AddFromString(Name_Address & "<" & Key_Field & ">")
                                        Total_send_count = Total_send_count + 1
                                    Else
                                        mailer.Bcc.AddFromString(Name_Address & "<" & Key_Field & ">")
                                        Total_send_count = Total_send_count + 1
                                    End If
                                End If
                                If Email_Restriction_D = -1 Then
                                    If Total_send_count >= Email_Restriction_Amount_D Then
                                        Send_Email_Now(mailer)
                                        Total_send_count = 0
                                        mailer.To.Clear()
                                        mailer.Bcc.Clear()
                                    End If
                                End If
                                email_send_count = email_send_count + 1
                                email_progress_count = email_send_count
                                ProgressBar1.Value = email_send_count
                                Application.DoEvents()
                            End If
                        End If
                        ' In the group loop the pause follows either send method, for checked rows
                        ' only, and is skipped once the send count equals the total.
                        If Email_Delay_D = -1 AndAlso CType(Owner, Email_Main_Menu).Group_List.Item(0, i).Value = True Then
                            If Email_Total_Count <> email_send_count Then
                                Delay_Timer()
                            End If
                        End If

                        If Cancel_Email = -1 Then
                            mailer.Abort()
                            Exit For
                        End If
                    End If
                End If
            Next

            ' Dealing with Restricted Limits
            If CType(Owner, Email_Main_Menu).Send_Method.SelectedIndex > 0 And Total_send_count > 0 And Cancel_Email <> -1 Then
                Send_Email_Now(mailer)
            End If
            ' The history record is written even after a cancel, listing everyone placed in the
            ' tracking array up to that point.
            Create_HistoryRecord_of_Email(mailer, email_send_count, Email_Tracking_Memory)
            ' Only when some send failed is the report text saved into Email_Error_message, in the
            ' stream format given by the type value 4.
            If email_error_occured = -1 Then Error_message.Save(Email_Error_message, CType(4, TXTextControl.StringStreamType))
            ' Holds the form open until the clock passes the start mark, with the same
            ' midnight-wrap exit as the test-mode wait.
            Do Until timer_length < timer() Or timer() < timer_length - 1
                Application.DoEvents()
            Loop
            ' Close raises FormClosed, which queues the form's disposal.
            Me.Close()
            CursorFree()
        Catch ex1 As Exception
            Dim tc As String
            tc = ""
            ' Any error in building or sending outside Send_Email_Now is handed to err with this
            ' location text, and the form is closed without writing a history record.
            err("Email Send Window Shown", ex1, tc, 0)
            Me.Close()
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Every exception from Send is caught here so the recipient loops carry on; each failure
    ''' builds a text block and hands it, with the mailer's current recipients, to
    ''' create_error_report.
    ''' </summary>
    Sub Send_Email_Now(mailer As MailBee.SmtpMail.Smtp)
        Dim message_batch As String
        message_batch = ""
        Try
            mailer.Send()
        Catch mbe As SmtpMail.MailBeeSmtpNegativeResponseException
            message_batch = message_batch & "Exception Error message: " & Carriage_R
            message_batch = message_batch & mbe.Message & Carriage_R
            message_batch = message_batch & "-----------------------------------------------------------------------------------------------" & Carriage_R_D
            create_error_report(mailer, message_batch)
        Catch mbe As MailBeeException
            ' Error codes 52 and 50 add an explanatory paragraph before the library's message;
            ' other codes get only the message.
            If mbe.ErrorCode = 52 Then
                message_batch = message_batch & "This error has been caused by a Timeout issue meaning the most likely cause is that either another workstation or this workstation is using all the bandwidth of your Internet so Pastoral Care is unable to connect to your Internet providers mail server. It is recommended you confirm first to see that this workstation as well as any other workstation on your network is not either downloading or uploading before trying again. " & Carriage_R & Carriage_R
            End If
            If mbe.ErrorCode = 50 Then
                message_batch = message_batch & "This error might have occurred because Internet access is not available or the Email settings for your Internet provider are incorrect. " & Carriage_R & Carriage_R
            End If
            ' Code 5 also sets the stop flag, so the loops abort after this row and no further
            ' sends are attempted.
            If mbe.ErrorCode = 5 Then
                Cancel_Email = -1
            End If
            message_batch = message_batch & "Error Message : " & Carriage_R
            message_batch = message_batch & mbe.Message & Carriage_R
            message_batch = message_batch & "-----------------------------------------------------------------------------------------------" & Carriage_R_D
            create_error_report(mailer, message_batch)
        Catch ex As Exception
            message_batch = message_batch & "Error Message : " & Carriage_R
            message_batch = message_batch & ex.Message & Carriage_R
            message_batch = message_batch & "-----------------------------------------------------------------------------------------------" & Carriage_R_D
            create_error_report(mailer, message_batch)
        End Try

    End Sub
    ''' <summary>
    ''' Appends one failure entry to the Error_message control; the first call also writes a red
    ''' heading and a checklist of likely causes. Every call sets email_error_occured so Shown saves
    ''' the report at the end.
    ''' </summary>
    Sub create_error_report(mailer As MailBee.SmtpMail.Smtp, er As String)
        Dim hold As String, intro_text As String
        ' Guarded by email_error_first_time so the heading appears once per run, however many
        ' sends fail.
        If email_error_first_time = 0 Then
            email_error_first_time = -1
            ' Each block moves the selection, sets its formatting, and then assigns Text, so the
            ' new text is inserted at that point with those settings.
            Error_message.Selection.Start = 0
            Error_message.Selection.FontName = "Arial"
            Error_message.Selection.FontSize = 300
            Error_message.Selection.Bold = True
            Error_message.Selection.ForeColor = Color.Red
            hold = "Email(s) Failed to be sent." & Carriage_R_D
            Error_message.Selection.Text = hold
            hold = "Most problems in sending emails are caused by...." & Carriage_R
            hold = hold & "1. Incorrect email settings for your internet provide in the setup area." & Carriage_R
            hold = hold & "2. A firewall blocking Pastoral Care from sending an email." & Carriage_R
            hold = hold & "3. Internet access is off line to this computer." & Carriage_R
            hold = hold & "4. Incorrect email addresses have been entered." & Carriage_R
            hold = hold & "5. Your internet provider mail server is temporary off line." & Carriage_R_D
            hold = hold & "A test email message can be sent from this program by pressing the 'Test' button in the toolbar." & Carriage_R
            hold = hold & "-----------------------------------------------------------------------------------------------" & Carriage_R_D
            ' Moving the selection to the end of the existing text makes each block append rather
            ' than overwrite.
            Error_message.Selection.Start = Len(Error_message.Text)
            Error_message.Selection.FontName = "Arial"
            Error_message.Selection.FontSize = 220
            Error_message.Selection.Italic = True
            Error_message.Selection.Bold = False
            Error_message.Selection.Underline = CType(20992, TXTextControl.FontUnderlineStyle)
            Error_message.Selection.ForeColor = Color.Black
            Error_message.Selection.Text = hold
        End If

        Error_message.Selection.Start = Len(Error_message.Text)
        Error_message.Selection.FontName = "Arial"
        Error_message.Selection.FontSize = 220
        Error_message.Selection.Italic = False
        Error_message.Selection.Underline = CType(20992, TXTextControl.FontUnderlineStyle)
        Error_message.Selection.ForeColor = Color.RoyalBlue
        Error_message.Selection.Bold = False
        ' The entry names every To and Bcc address on the mailer, so in batch mode a single
        ' failure lists the whole batch.
        intro_text = "Email that Failed :" & mailer.To.ToString & mailer.Bcc.ToString
        Error_message.Selection.Text = intro_text & Carriage_R_D
        Error_message.Selection.ForeColor = Color.Black
        Error_message.Selection.Bold = False
        Error_message.Selection.Start = Len(Error_message.Text)
        Error_message.Selection.Text = er
        email_error_occured = -1
    End Sub
    ''' <summary>
    ''' Counts calls in Email_Delay_Count and only pauses once the count reaches
    ''' Email_Delay_Email_D, then resets it; with that setting at 3, every third call waits
    ''' Email_delay_Time_D seconds, and a setting of 0 or 1 pauses on every call.
    ''' </summary>
    Sub Delay_Timer()
        Email_Delay_Count = Email_Delay_Count + 1
        Dim timer_length As Integer
        If Email_Delay_Count > Val(Email_Delay_Email_D) - 1 Then
            Dim hour As String
            Do
10:             timer_length = timer()
            Loop Until timer_length <> 86410
            ' The end time is the current seconds-since-midnight plus the configured delay in
            ' seconds.
            timer_length = timer_length + Val(Email_delay_Time_D)
            Delay_Time.Visible = True
            Dim Time_Unit As Integer
            ' The wait ends when the end time passes, when the clock falls back by more than the
            ' delay (a midnight wrap), or when Cancel_Email is set inside the loop.
            Do Until timer_length < timer() Or timer() < timer_length - Val(Email_delay_Time_D)
                Application.DoEvents()
                Dim hold_time As Integer
                hold_time = timer()
                ' Remaining seconds are formatted by SetTimeFormat, which also sets Time_Unit to
                ' choose between the minutes and seconds wording; 75 seconds left shows as "1:15"
                ' minutes.
                hour = Trim(Str(timer_length - hold_time))
                hour = SetTimeFormat(hour, Time_Unit)
                Try
                    If Time_Unit = 1 Then
                        Delay_Time.Text = "Email Sending will resume in " & hour & " minutes"
                    Else
                        ' In the seconds branch the "0:ss" text from SetTimeFormat is passed
                        ' through Right1 with a length of 2 before display.
                        hour = Right1(hour, 2)
                        Delay_Time.Text = "Email Sending will resume in " & hour & " seconds"
                    End If
                Catch ex As Exception
                End Try
                If Cancel_Email = -1 Then
                    Exit Do
                End If
            Loop
            ' The countdown label is hidden and the call count reset both after a full wait and
            ' after a cancel.
            Delay_Time.Visible = False
            Email_Delay_Count = 0
            Application.DoEvents()
        End If
    End Sub

    '  Hour Entry display correction
    Function SetTimeFormat(ByVal tm As String, ByRef typ As Integer)
        ' Val turns the text into seconds; minutes come from Fix(tmp / 60) and the remainder is
        ' zero-padded below 10, so "75" gives "1:15" with typ 1, and "7" gives "0:07" with typ 2.
        ' Text with no leading number is read as 0 and gives "0:00". On a runtime error the result
        ' is "0:00" and typ is left unchanged.
        Dim tmp As Double
        Dim hr As Object, nn As Object
        tmp = Val(tm)
        On Error GoTo out1
        hr = Fix(tmp)
        nn = Fix(tmp / 60)
        Dim xw As Object
        xw = tmp - (nn * 60)
        If xw < 10 Then xw = "0" & xw
        SetTimeFormat = nn & ":" & xw
        If nn > 0 Then
            typ = 1
        Else
            typ = 2
        End If
        Exit Function
out1:
        SetTimeFormat = "0:00"
    End Function
    ''' <summary>
    ''' Only sets the stop flag; a send already in progress finishes first, and the loops react at
    ''' their next check. The button is then disabled so the question cannot be asked again.
    ''' </summary>
    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        If MsgBox("Do you wish to cancel sending any more emails?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc) = MsgBoxResult.Yes Then
            Cancel_Email = -1
            btn_Cancel.Enabled = False
        End If
    End Sub

    Private Sub ProgressBar1_Click(sender As Object, e As EventArgs) Handles ProgressBar1.Click

    End Sub

    ''' <summary>
    ''' Raised by the library while Send runs; integer division by 1024 means a message smaller than
    ''' 1 KB shows 0. The Refresh and DoEvents calls keep the labels current while Send blocks the
    ''' UI thread.
    ''' </summary>
    Private Sub OnDataChunkSent(ByVal sender As Object, ByVal e As SmtpMessageDataChunkSentEventArgs)
        label_status.Text = "Email #" & Str(email_progress_count) & " of" & Str(Email_Total_Count)
        Label_progress.Text = e.TotalBytesSent \ 1024 & " Kbytes of " & e.DataTotalLength \ 1024 & " KBytes Sent"
        label_status.Refresh()
        Label_progress.Refresh()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Reuses the mailer to build a summary copy: the unmerged body with a header listing send
    ''' time, attachments and recipients, saved as one of 200 rotating .eml files under
    ''' History_path. The slot number is kept in Email_History_pos.dat and the send time in a
    ''' random-access record at the same slot of Email_History_Date.dat.
    ''' </summary>
    Private Sub Create_HistoryRecord_of_Email(mailer As MailBee.SmtpMail.Smtp, cnt As Integer, Tracking_Name_Memory() As String)
        Try
            Dim Attachment_Name As String
            Dim Email_Memory_History As String
            Dim Email_summary As String
            Dim level_1 As Integer
            ' Attachments are dropped so the saved history copy holds only the summary and the
            ' body.
            mailer.Message.Attachments.Clear()
            Dim message_batch As String
            ' prepare message

            Email_Memory_History = History_message
            message_batch = ""
            ' Loads the pre-merge HTML, so the saved copy shows the tokens rather than any
            ' recipient's name.
            Email_Tracking_Text.Load(Email_Memory_History, CType(4, TXTextControl.StringStreamType))

            ' Placing the selection at position 0 makes the summary text appear above the message
            ' body.
            Email_Tracking_Text.Selection.Start = 0
            Email_Tracking_Text.Selection.FontName = "Arial"
            Email_Tracking_Text.Selection.FontSize = 220
            Email_Tracking_Text.Selection.Italic = False
            Email_Tracking_Text.Selection.Underline = CType(20992, TXTextControl.FontUnderlineStyle)
            Email_Tracking_Text.Selection.Bold = False

            message_batch = message_batch & "Email Sent at: " & Current_Long_Date_Time() & Carriage_R
            message_batch = message_batch & Carriage_R
            level_1 = -1
            If Email_Attachment.Attachment_list.Items.Count > 0 Then

                For Attdisplay = 0 To Email_Attachment.Attachment_list.Items.Count - 1
                    Attachment_Name = Email_Attachment.Attachment_list.Items(Attdisplay).ToString
                    If IO.File.Exists(Attachment_Name) Then
                        If level_1 = -1 Then
                            message_batch = message_batch & "Attachments sent with email-" & Carriage_R
                            level_1 = 0
                        End If
                        message_batch = message_batch & Attachment_Name & Carriage_R
                    End If
                Next
            End If
            If level_1 = 0 Then
                message_batch = message_batch & Carriage_R
            End If
            message_batch = message_batch & "Emails Sent To -" & Carriage_R

            ' Empty slots from the oversized tracking array, and rows never reached after a
            ' cancel, are skipped.
            For num = 0 To UBound(Tracking_Name_Memory)
                If Len(Tracking_Name_Memory(num)) > 0 Then
                    message_batch = message_batch & Tracking_Name_Memory(num) & Carriage_R
                End If
            Next
            message_batch = message_batch & Carriage_R
            Email_Tracking_Text.Selection.Text = message_batch
            '**************************************
            ' Create History File of message
            Dim SR As IO.StreamReader
            Dim pos As Integer
            If IO.File.Exists(History_path & "Email_History_pos.dat") Then
                SR = New IO.StreamReader(History_path & "Email_History_pos.dat")
                ' The slot number is read from the first line of the position file; with no file
                ' it starts at 0, so the first history is slot 1.
                pos = SR.ReadLine()
                SR.Close()
                SR.Dispose()
            Else
                pos = 0
            End If
            pos = pos + 1
            ' Wraps after 200, so slot 200 is followed by slot 1 and the oldest file is replaced;
            ' at most 200 history files exist.
            If pos = 201 Then pos = 1
            ' ***** Kill the file if it exists
            If Dir(History_path & pos & ".eml") <> "" Then
                Kill(History_path & pos & ".eml")
            End If
            If IO.File.Exists(History_path & "Email_History_pos.dat") Then
                Kill(History_path & "Email_History_pos.dat")
            End If
            Dim email_history_record As email_log_Date
            email_history_record.Date_Done = Now
            ' File number 1 is opened for random access with the structure's length as record
            ' size, and FilePut writes the time at record number pos, matching the .eml slot.
            FileOpen(1, History_path & "Email_History_Date.dat", OpenMode.Random, OpenAccess.Write, , Len(email_history_record))
            FilePut(1, email_history_record, pos)

            FileClose(1)
            Dim SW As IO.StreamWriter

            ' The new slot number replaces the deleted position file, so the next run continues
            ' from here.
            SW = New IO.StreamWriter(History_path & "Email_History_pos.dat")
            SW.WriteLine(pos)
            SW.Close()
            SW.Dispose()
            mailer.Subject = CType(Owner, Email_Main_Menu).Subject.Text
            ' The tracking control, now holding summary plus body, is saved into Email_summary and
            ' becomes the HTML body of the history copy.
            Email_Tracking_Text.Save(Email_summary, CType(4, TXTextControl.StringStreamType))
            mailer.BodyHtmlText = Email_summary
            mailer.BodyPlainText = Email_Message_Plain_text_Memory

            '******************************************************************
            mailer.To.Clear()
            mailer.Bcc.Clear()
            mailer.Message.Attachments.Clear()
            mailer.Message.ImportRelatedFiles(CType(1, ImportRelatedFilesOptions))
            If IO.File.Exists(History_path & pos & ".eml") Then
                Kill(History_path & pos & ".eml")
            End If
            Dim tmp_path As String
            tmp_path = History_path & pos & ".eml"
            ' Writes the finished message to the slot's .eml file; any failure here or above goes
            ' to err and leaves the position file as already updated.
            mailer.Message.SaveMessage(tmp_path)
        Catch ex1 As Exception
            Dim tc As String
            tc = ""
            err("Email send create history", ex1, tc, 0)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' The fixed 30-character field gives every record the same length, so record number pos always
    ''' lands at the same offset in Email_History_Date.dat.
    ''' </summary>
    Structure email_log_Date
        <VBFixedString(30)> Public Date_Done As String
    End Structure
End Class
