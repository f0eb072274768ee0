' Builds a roster-reminder mailing in the outgoing queue; it does not send anything itself. When
' the form is shown it first exports a church roster PDF. It then writes one personalised message
' file per checked row of a shared grid, each with a personal roster PDF attached, followed by CC
' copies, tracking emails and a history copy. Load picks the sender before Shown runs the whole
' batch and closes the form. The per-recipient body templates (message_Variable and
' Message_Variable_Plain_Text) and the file counters used by Find_file_Name are shared by every
' step. Shown writes the last file number back to Email_position.dat, so the next run continues
' the numbering from there.
Imports System.IO
Imports System.Drawing.Printing
Imports GrapeCity.ActiveReports.Export.Pdf.Section
Imports GrapeCity.ActiveReports
Imports TXTextControl
Imports MailBee
Imports MailBee.SmtpMail
Imports MailBee.Mime

Public Class Email_Roster_Create
    ''' <summary>
    ''' Custom numeric format that pads the queue file number to eight digits, so position 42
    ''' becomes "00000042".
    ''' </summary>
    Dim fmt As String = "00000000.##"
    ''' <summary>
    ''' Zero until Find_file_Name has loaded the saved position. Create_HistoryRecord_of_Email also
    ''' reuses it as a once-only flag for its attachment heading.
    ''' </summary>
    Dim First_time As Integer
    ''' <summary>
    ''' Last queue file number used. It is read from Email_position.dat on the first call to
    ''' Find_file_Name and written back at the end of Shown.
    ''' </summary>
    Dim Email_position As Integer
    Dim Email_Address As String
    Dim Email_Name As String
    Dim Email_Delay As Integer
    Dim Email_Delay_Email As String
    Dim Email_delay_Time As Integer
    Dim Email_Restriction As Integer
    Dim Email_Restriction_Amount As Integer
    ''' <summary>
    ''' HTML body for the current recipient. Placeholders are replaced in it, and it is reset from
    ''' the template after each message is saved.
    ''' </summary>
    Dim message_Variable As String
    Dim Message_Variable_Plain_Text As String
    ''' <summary>
    ''' Becomes -1 on the first generated file name. Only then is Email_position.dat rewritten, so a
    ''' run that creates nothing leaves the file untouched.
    ''' </summary>
    Dim first_time_created As Integer
    Dim Roster_Name As String
    ''' <summary>
    ''' Set to -1 by the Cancel button and checked at the top of each grid row in Shown. Flags
    ''' throughout the file use -1 for true and 0 for false, matching VB's True.
    ''' </summary>
    Dim Cancel_Email As Integer
    Private Sub Email_Send_FormClosed(sender As System.Object, e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' once the dialog ends: Mono fails a dialog disposed in Load or Shown
    End Sub
    Public Sub New()
        ' The two scaling calls bracket InitializeComponent; keep that order when editing the
        ' constructor.
        Common_Scaling.Scale_Mode_Auto_Set(Me)

        ' This call is required by the designer.
        InitializeComponent()

        Common_Scaling.Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Chooses the sender name and address before Shown builds any message. Local setup values, or
    ''' the alternative overrides, apply when the cloud is inactive; otherwise the cloud values
    ''' apply. A manual entry overrides either.
    ''' </summary>
    Private Sub Email_Send_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            Cancel_Email = 0
            Visitation_Email_Sent = -1
            ' Both file-number bounds start at zero. Find_file_Name fills them with the first and
            ' last queue numbers this window creates.
            Lower_created_file_number = 0
            Higher_created_file_number = 0

            If Cloud_Active = 0 Then
                OpenGSV("Tbl_Email_Setup")
                ' A non-empty alternative address or name takes precedence over the value stored
                ' in the setup table.
                If Len(alternative_email_address) > 0 Then
                    Email_Address = alternative_email_address
                Else
                    Email_Address = ViewGSV("Email_Address", 0)
                End If

                If Len(alternative_email_name) > 0 Then
                    Email_Name = alternative_email_name
                Else
                    Email_Name = ViewGSV("Your_Name", 0)
                End If

                Email_Restriction = ViewGSV("Email_Restriction", 0)
                Email_Restriction_Amount = ViewGSV("Email_Restriction_Amount", 0)

            Else
                Email_Address = Cloud_Email_Address
                Email_Name = Cloud_email_Name
                Email_Restriction = Cloud_Email_Restiction
                Email_Restriction_Amount = Cloud_Email_Restiction_amount
            End If


            ' The manual sender is consumed once: the flag is cleared here, so the next window
            ' falls back to the stored sender.
            If Manual_Email_Sender_Entering = -1 Then
                Manual_Email_Sender_Entering = 0
                Email_Name = Startup_Shutdown.Manual_Email_Name
                Email_Address = Startup_Shutdown.Manual_Email_Sender
            End If

        Catch ex As Exception
            err("Roster Reminder Email Send Window Load", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Runs the whole batch. Test mode saves one message to the test address. Otherwise it saves
    ''' one message per checked grid row, then calls the CC, tracking and history steps, records the
    ''' file position, waits briefly and closes.
    ''' </summary>
    Private Sub Email_Send_Shown(sender As System.Object, e As System.EventArgs) Handles MyBase.Shown
        Try

            Dim Loop1 As Integer
            Dim Path1 As String
            Dim Given_Name As String
            Dim Family_Name As String
            Dim T_Date_str_Tracking As Integer
            Dim convert_name As Integer
            Application.DoEvents()
            CursorBusy()

            ' The church roster PDF must exist before any message is built, because both the test
            ' branch and Create_Email_attachments attach it from disk.
            Create_Church_Roster_First()

            MailBee.Global.LicenseKey = Mailbee_license

            Dim mailer As New Smtp

            OpenSV4("SELECT * FROM [qry_custom_preview] ;")

            ' A path derived from the current edit path becomes the folder MailBee searches for
            ' related files, such as images referenced by the HTML body.
            Path1 = Left1(Startup_Shutdown.Email_Current_Edit_Path, Len(Startup_Shutdown.Email_Current_Edit_Path) - 1)
            mailer.Message.Builder.RelatedFilesFolder = Path1
            message_Variable = ""
            Given_Name = ""
            Family_Name = ""
            ' Timer is seconds since midnight. Storing it in an Integer rounds it, and one is
            ' added: a start at 100.3 gives 101. The wait loop at the end keeps the form open
            ' until Timer passes that value.
            T_Date_str_Tracking = timer
            T_Date_str_Tracking = T_Date_str_Tracking + 1


            ' Loop1 becomes the progress total. In test mode it is one message; otherwise it is
            ' checked grid rows plus tracking rows marked -1 plus every CC row.
            If Test_Email_Sms_Active = -1 Then
                Loop1 = 1
                Create_Method = 0
            Else

                For i = 0 To Datagridview_Global.RowCount - 1
                    If Datagridview_Global.Item(0, i).Value = True Then
                        Loop1 = Loop1 + 1
                    End If
                Next
                For i = 0 To Tracking_Datagridview_Global.Rows.Count - 1
                    If Tracking_Datagridview_Global.Rows(i).Cells(0).Value = -1 Then
                        Loop1 = Loop1 + 1
                    End If
                Next
                Loop1 = Loop1 + Startup_Shutdown.CC_Email_DataTable.Rows.Count
                ' Name substitution is switched on only if the template contains at least one of
                ' the three name placeholders. Every replacement step below depends on this flag.
                If InStr(Email_Message_Memory, "[Given]") > 0 Then convert_name = -1
                If InStr(Email_Message_Memory, "[Given_Names]") > 0 Then convert_name = -1
                If InStr(Email_Message_Memory, "[Surname]") > 0 Then convert_name = -1
            End If

100:
            ' The sender chosen in Load becomes the From header in "Name <address>" form.
            mailer.Message.From.AsString = Email_Name & " <" & Email_Address & ">"

            mailer.Message.Subject = Email_Subject
            ' Both branches import related files into the HTML. The substitution branch also
            ' copies the resulting HTML into message_Variable and back into Email_Message_Memory,
            ' so each recipient's replacements start from the imported version.
            If convert_name = 0 Then
                mailer.BodyHtmlText = Email_Message_Memory
                mailer.Message.ImportRelatedFiles(ImportRelatedFilesOptions.EnableHtmlUrls)
            Else
                mailer.BodyHtmlText = Email_Message_Memory
                mailer.Message.ImportRelatedFiles(ImportRelatedFilesOptions.EnableHtmlUrls)
                Message_Variable_Plain_Text = Email_Message_Plain_text_Memory
                message_Variable = mailer.BodyHtmlText
                Email_Message_Memory = message_Variable
            End If
            mailer.Message.ImportRelatedFiles(ImportRelatedFilesOptions.EnableHtmlUrls)

            mailer.Message.Importance = MailPriority.Normal
            ' With read receipts on, read and delivery confirmations go back to the sender, and
            ' delivery status notification is requested for every condition.
            If Email_Read_Receipt = -1 Then
                mailer.Message.ConfirmRead = Email_Name & " <" & Email_Address & ">"
                mailer.Message.ConfirmReceipt = Email_Name & " <" & Email_Address & ">"
                mailer.DeliveryNotification.NotifyCondition = DsnNotifyCondition.All
            End If

            ' Test mode saves a single message addressed to PassA, with only the church roster
            ' attached. It then clears the test flag so the next run is a normal one.
            If Test_Email_Sms_Active = -1 Then

                If Roster_Email_Add_church_roster = -1 Then
                    Path1 = local_setting_path & "Church_Roster.pdf"
                    mailer.Message.Attachments.Remove("Church_Roster.pdf")
                    If File.Exists(Path1) Then mailer.AddAttachment(Path1)
                End If

                ProgressBar1.Maximum = 1
                mailer.To.AddFromString("Pastoral Care Test<" & PassA & ">")
                Path1 = Find_file_Name()
                mailer.BodyHtmlText = Email_Message_Memory
                mailer.Message.SaveMessage(Path1)
                ProgressBar1.Value = 1
                Application.DoEvents()
                Test_Email_Sms_Active = 0
            Else
                Dim cnt As Integer = 0
                ProgressBar1.Maximum = Loop1
                Dim Printed_count As Integer = 0
                Dim Email_Error_Loop As Integer = 0
                Dim Emails_name_List As String = ""

                Dim value_Friend As String = ""
                Path1 = ""
                ' Sized for every grid row plus every CC row; for example, 3 grid rows and 2 CC
                ' rows give slots 0 to 4. Entries are stored by grid index, so unchecked rows
                ' leave empty gaps that Create_CC_emails later fills.
                Dim Tracking_Name_Memory(Datagridview_Global.RowCount - 1 + Startup_Shutdown.CC_Email_DataTable.Rows.Count) As String

                For i = 0 To Datagridview_Global.RowCount - 1
                    ' Cancellation is seen between rows because Application.DoEvents lets the
                    ' Cancel click run. The jump skips the CC, tracking and history steps but
                    ' still saves the file position.
                    If Cancel_Email = -1 Then
                        pass10 = -1
                        GoTo 200
                    End If

                    If Datagridview_Global(0, i).Value = True Then


                        Printed_count = Printed_count + 1

                        Done_so_Far.Text = Printed_count & " of " & Loop1 & " Emails"
                        Done_so_Far.Refresh()
                        Application.DoEvents()

                        ' Roster_Name, in "family given" order, is read by
                        ' Create_Email_attachments as the name on each personal roster row. It
                        ' must be set before that call.
                        Roster_Name = Datagridview_Global.Item(1, i).Value.ToString & " " & Datagridview_Global.Item(2, i).Value.ToString
                        Path1 = Find_file_Name()

                        ' Only the To list is cleared per row. Create_Email_attachments replaces
                        ' the personal roster attachment.
                        mailer.To.Clear()

                        Dim Fam_ID As Integer = Val(Datagridview_Global.Item(4, i).Value.ToString)
                        Dim Person_ID As Integer = Val(Datagridview_Global.Item(3, i).Value.ToString)

                        Create_Email_attachments(mailer, 1, Fam_ID, Person_ID, i)
                        Dim Email_add As String = Datagridview_Global.Item(6, i).Value.ToString
                        Dim Given_Fam_Name As String = Datagridview_Global.Item(2, i).Value.ToString & " " & Datagridview_Global.Item(1, i).Value.ToString
                        ' A comma in the display name could be read by AddFromString as a
                        ' separator between addresses, so it is replaced with a slash.
                        Given_Fam_Name = Given_Fam_Name.Replace(",", "/")
                        value_Friend = Datagridview_Global.Item(5, i).Value.ToString


                        ' The tracking entry is recorded before column 8 can replace the display
                        ' name, so tracking lists keep the person's own name, address and column 7
                        ' value.
                        Tracking_Name_Memory(i) = Given_Fam_Name & " (" & Email_add & ") (" & Datagridview_Global.Item(7, i).Value.ToString & ")"
                        Emails_name_List = Datagridview_Global.Item(8, i).Value.ToString
                        If Len(Trim(Emails_name_List)) > 0 Then
                            Given_Fam_Name = Emails_name_List
                        End If

                        ' With an empty address, no recipient is added, but the message is still
                        ' saved below.
                        If Len(Email_add) > 0 Then
                            mailer.To.AddFromString(Given_Fam_Name & "<" & Email_add & ">")
                        End If
                        Given_Name = Datagridview_Global.Item(2, i).Value.ToString
                        Family_Name = Datagridview_Global.Item(1, i).Value.ToString

                        ' Each placeholder is replaced only when its value is non-empty; otherwise
                        ' the literal placeholder stays in the text. For example, Given "Ann" and
                        ' family "Lee" turn "Dear [Given] [Surname]" into "Dear Ann Lee".
                        If convert_name = -1 Then
                            If Len(Given_Name) > 0 Then
                                message_Variable = Replace(message_Variable, "[Given]", Given_Name)
                                Message_Variable_Plain_Text = Replace(Message_Variable_Plain_Text, "[Given]", Given_Name)
                            End If
                            If Len(Given_Name) > 0 Then
                                message_Variable = Replace(message_Variable, "[Given_Names]", Given_Name)
                                Message_Variable_Plain_Text = Replace(Message_Variable_Plain_Text, "[Given_Names]", Given_Name)
                            End If
                            If Len(Family_Name) > 0 Then
                                message_Variable = Replace(message_Variable, "[Surname]", Family_Name)
                                Message_Variable_Plain_Text = Replace(Message_Variable_Plain_Text, "[Surname]", Family_Name)
                            End If
                            If Len(value_Friend) > 0 Then
                                message_Variable = Replace(message_Variable, "[Roster_Reminder_Details]", value_Friend)
                                Message_Variable_Plain_Text = Replace(Message_Variable_Plain_Text, "[Roster_Reminder_Details]", value_Friend)

                            End If

                            ' The body is reassigned only when substituting; otherwise the
                            ' template set before the loop is still in place.
                            mailer.BodyHtmlText = message_Variable
                            mailer.BodyPlainText = Message_Variable_Plain_Text
                        End If

                        mailer.Message.SaveMessage(Path1)

                        ' The templates are restored after saving, so the next recipient's
                        ' replacements start from the unreplaced placeholders.
                        message_Variable = Email_Message_Memory
                        Message_Variable_Plain_Text = Email_Message_Plain_text_Memory


                        cnt = cnt + 1
                        ' Errors from setting the progress value are swallowed, so a count above
                        ' the bar's maximum cannot stop the batch.
                        Try
                            ProgressBar1.Value = cnt
                        Catch ex As Exception
                        End Try

                        Application.DoEvents()
                    End If
                Next i

                If Create_Method > 0 And Email_Error_Loop > 0 Then
                    Path1 = Find_file_Name()
                    mailer.Message.SaveMessage(Path1)
                End If

                ' Order matters here. The CC step appends its entries to the shared name array,
                ' which is the same array object in each call, before the tracking and history
                ' steps list its contents.
                Create_CC_emails(mailer, cnt, Tracking_Name_Memory, convert_name)

                Create_tracking_emails(mailer, cnt, Tracking_Name_Memory)

                Create_HistoryRecord_of_Email(mailer, cnt, Tracking_Name_Memory)

                pass10 = 0

            End If
200:
            ' This point is also reached through the cancel jump. The position is saved only if at
            ' least one file name was generated in this run.
            If first_time_created = -1 Then
                Dim chkcomplete_bu As New StreamWriter(Email_Data_Path & "Email_position.dat")
                chkcomplete_bu.Write(Email_position)
                chkcomplete_bu.Close()
                chkcomplete_bu.Dispose()
            End If

            ' Waits until Timer passes the stored value. The second condition ends the wait if
            ' Timer has wrapped at midnight, because the difference then exceeds two.
            Do While T_Date_Str_Tracking >= timer And T_Date_Str_Tracking - timer < 2
                Application.DoEvents()
            Loop
            Me.Close()
            CursorFree()
        Catch ex As Exception
            Dim myFile As String = ""
            err("Roster Reminder Email send window shown", ex, myFile, 0)

            Me.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Writes one copy per CC row, using the attachments listed in Global2_listbox instead of the
    ''' roster PDFs. Any non-blank CC message is inserted at the top of both bodies. Each copy's
    ''' name is appended to the tracking array at the first free slot.
    ''' </summary>
    Sub Create_CC_emails(ByVal mailer As Smtp, ByVal cnt As Integer, ByVal Tracking_Name_Memory() As String, ByVal add_names As Integer)
        Try
            Dim Loop3 As Integer
            Dim Cat_id As String
            Dim Given_name As String
            Dim Email_Address As String
            Dim Email_address2 As String
            Cat_id = ""
            Given_name = ""
            Email_Address = ""
            Dim Attachment_Add As String

            ' With no CC rows, the method returns before touching the mailer's attachments or
            ' body.
            If CC_Email_DataTable.Rows.Count = 0 Then Exit Sub
            mailer.Message.Attachments.Clear()
            Dim value_Friend As String = ""
            Dim Path1 As String
            If Global2_listbox.Items.Count > 0 Then
                For i = 0 To Global2_listbox.Items.Count - 1
                    Attachment_Add = Global2_listbox.Items(i).ToString
                    If File.Exists(Attachment_Add) Then
                        mailer.AddAttachment(Attachment_Add)
                    End If
                Next
            End If

            Dim Saved_message_Variable As String = message_Variable

            mailer.Message.Subject = mailer.Message.Subject
            Email_Tracking_Text.Load(Saved_message_Variable, StringStreamType.InternalUnicodeFormat)

            CommonSub.Korean_Conversion(Saved_message_Variable)

            ' Text inserted at position 0 lands before the existing body. At this point
            ' value_Friend is empty, so only the font settings are applied.
            Email_Tracking_Text.Selection.Start = 0
            Email_Tracking_Text.Selection.FontName = "Arial"
            Email_Tracking_Text.Selection.FontSize = 220
            Email_Tracking_Text.Selection.Bold = True
            Email_Tracking_Text.Selection.Text = value_Friend

            Email_Tracking_Text.Selection.Bold = False
            Email_Tracking_Text.Selection.FontSize = 220
            Dim V_CC_Cnt As Integer
            ' Finds the first empty slot in the tracking array. For example, with rows 0 and 2
            ' checked out of three rows plus one CC row, slot 1 is empty, so V_CC_Cnt becomes 1.
            For Person = 0 To UBound(Tracking_Name_Memory)
                If Len(Tracking_Name_Memory(Person)) = 0 Then
                    V_CC_Cnt = Person
                    Exit For
                End If
            Next
            Dim value_Friend_P2 As String = Email_Message_Plain_text_Memory

            ' Only a non-blank CC message is inserted into the HTML and saved back. It is also
            ' prefixed to the plain-text template.
            If Len(Trim(Email_CC_Control.CC_Message.Text)) > 0 Then
                value_Friend = Trim(Email_CC_Control.CC_Message.Text) & Carriage_R_D
                Email_Tracking_Text.Selection.Text = value_Friend
                Email_Tracking_Text.Save(Saved_message_Variable, StringStreamType.InternalUnicodeFormat)
                value_Friend_P2 = value_Friend & Email_Message_Plain_text_Memory
            End If
            CommonSub.Korean_Conversion(Saved_message_Variable)

            Message_Variable_Plain_Text = value_Friend_P2
            Dim Saved_message_Variable_v2 As String = Saved_message_Variable

            message_Variable = Saved_message_Variable
            ' Related files are imported once, and the resulting HTML becomes the per-row template
            ' held in Saved_message_Variable_v2.
            mailer.BodyHtmlText = message_Variable
            mailer.BodyPlainText = Message_Variable_Plain_Text
            mailer.Message.ImportRelatedFiles(ImportRelatedFilesOptions.EnableHtmlUrls)
            message_Variable = mailer.BodyHtmlText
            Saved_message_Variable_v2 = message_Variable

            For Loop3 = 0 To CC_Email_DataTable.Rows.Count - 1

                Path1 = Find_file_Name()

                mailer.To.Clear()
                mailer.Bcc.Clear()
                mailer.Cc.Clear()
                Email_Address = ""
                Cat_id = CC_Email_DataTable.Rows(Loop3)(2).ToString
                Given_name = CC_Email_DataTable.Rows(Loop3)(1).ToString
                ' The address placed inside the angle brackets comes from column 2 (Cat_id).
                ' Columns 1 and 0 form the display name, and the column 0 value is what replaces
                ' [Surname].
                Email_Address = CC_Email_DataTable.Rows(Loop3)(0).ToString

                Email_address2 = Given_name & " " & Email_Address


                ' The radio selection on the CC control decides which header (Cc, To or Bcc)
                ' receives the address.
                If Email_CC_Control.R_Cc.Checked = True Then mailer.Cc.AddFromString(Email_address2 & "<" & Cat_id & ">")
                If Email_CC_Control.R_To.Checked = True Then mailer.To.AddFromString(Email_address2 & "<" & Cat_id & ">")
                If Email_CC_Control.R_Bcc.Checked = True Then mailer.Bcc.AddFromString(Email_address2 & "<" & Cat_id & ">")


                If add_names = -1 Then
                    If Len(Given_name) > 0 Then
                        message_Variable = Replace(message_Variable, "[Given]", Given_name)
                        Message_Variable_Plain_Text = Replace(Message_Variable_Plain_Text, "[Given]", Given_name)
                    End If

                    If Len(Email_Address) > 0 Then
                        message_Variable = Replace(message_Variable, "[Surname]", Email_Address)
                        Message_Variable_Plain_Text = Replace(Message_Variable_Plain_Text, "[Surname]", Email_Address)
                    End If

                    mailer.BodyHtmlText = message_Variable
                    mailer.BodyPlainText = Message_Variable_Plain_Text

                End If


                mailer.Message.SaveMessage(Path1)

                ' The templates are restored after each save, so every CC row substitutes into
                ' clean placeholders.
                message_Variable = Saved_message_Variable_v2
                Message_Variable_Plain_Text = value_Friend_P2

                ' Skips any filled slots, then stores the CC entry. An index past the end of the
                ' array raises an error, which is swallowed so the message is still counted.
                Try
                    Do While Len(Tracking_Name_Memory(V_CC_Cnt)) > 0
                        V_CC_Cnt = V_CC_Cnt + 1
                    Loop
                    Tracking_Name_Memory(V_CC_Cnt) = Email_address2 & " (" & Cat_id & ") (CC Email)"
                    V_CC_Cnt = V_CC_Cnt + 1
                Catch ex As Exception

                End Try

                ' cnt is a local copy, so progress continues from the caller's count without
                ' changing it.
                cnt = cnt + 1
                ProgressBar1.Value = cnt
                Application.DoEvents()
            Next

        Catch ex As Exception
            Dim myFile As String = ""
            err("Email send create CC emails", ex, myFile, 0)

        End Try

    End Sub

    ''' <summary>
    ''' Saves one identical message to each checked tracking row. The body is the original message
    ''' headed by a timestamp line and the list of everyone emailed. The subject gains " (Tracking
    ''' Email)" and the attachments are dropped.
    ''' </summary>
    Sub Create_tracking_emails(ByVal mailer As Smtp, ByVal cnt As Integer, ByVal Tracking_Name_Memory() As String)
        Try

            Dim Path1 As String
            Dim F_name As String
            Dim t_family As String
            mailer.Message.Attachments.Clear()


            Dim value_Friend As String = ""
            mailer.Message.Subject = mailer.Message.Subject & " (Tracking Email)"
            ' The tracking header is inserted at the start of the original message in the text
            ' control. The edited document is then saved into message_Variable, which becomes the
            ' HTML body.
            Email_Tracking_Text.Load(Email_Message_Memory, StringStreamType.InternalUnicodeFormat)
            CommonSub.Korean_Conversion(Email_Message_Memory)

            Email_Tracking_Text.Selection.Start = 0
            Email_Tracking_Text.Selection.FontName = "Arial"
            Email_Tracking_Text.Selection.FontSize = 220
            Email_Tracking_Text.Selection.Bold = True
            value_Friend = value_Friend & "Tracking Email created and sent to Email Queue at " & Current_Long_Date_Time() & Carriage_R
            value_Friend = value_Friend & Carriage_R
            Email_Tracking_Text.Selection.Text = value_Friend

            Email_Tracking_Text.Selection.Bold = False
            Email_Tracking_Text.Selection.FontSize = 220
            Dim value_Friend_P2 As String = value_Friend
            value_Friend = "Emails Sent To -" & Carriage_R
            For Person = 0 To UBound(Tracking_Name_Memory)
                If Len(Tracking_Name_Memory(Person)) > 0 Then
                    value_Friend = value_Friend & Tracking_Name_Memory(Person) & Carriage_R
                End If
            Next
            value_Friend = value_Friend & Carriage_R

            Email_Tracking_Text.Selection.Text = value_Friend
            Email_Tracking_Text.Save(message_Variable, StringStreamType.InternalUnicodeFormat)
            CommonSub.Korean_Conversion(Email_Message_Memory)
            mailer.BodyHtmlText = message_Variable
            ' The plain-text body repeats the header and recipient list ahead of the original
            ' plain text.
            mailer.BodyPlainText = value_Friend_P2 & value_Friend & Email_Message_Plain_text_Memory

            For i = 0 To Tracking_Datagridview_Global.RowCount - 1

                If Tracking_Datagridview_Global(0, i).Value = True Then

                    Path1 = Find_file_Name()

                    mailer.To.Clear()
                    mailer.Bcc.Clear()
                    mailer.Cc.Clear()

                    ' Cell 3 is used as the tracking recipient's address, and cells 2 and 1 form
                    ' the display name.
                    t_family = Tracking_Datagridview_Global.Rows(i).Cells(3).Value.ToString
                    F_name = Tracking_Datagridview_Global.Rows(i).Cells(2).Value.ToString & " " & Tracking_Datagridview_Global.Rows(i).Cells(1).Value.ToString
                    mailer.To.AddFromString(F_name & "<" & t_family & ">")

                    mailer.Message.SaveMessage(Path1)

                    cnt = cnt + 1
                    If cnt < ProgressBar1.Maximum Then
                        ProgressBar1.Value = cnt
                    Else
                        ProgressBar1.Value = ProgressBar1.Maximum
                    End If
                    ProgressBar1.Value = cnt
                    Application.DoEvents()
                End If
            Next i

        Catch ex As Exception
            Dim myFile As String = ""
            err("Roster Reminder Email send create tracking emails", ex, myFile, 0)

        End Try
    End Sub
    ''' <summary>
    ''' Stores a copy of the message in the email history folder. The copy is headed by the send
    ''' time, the mailer's current attachment names and the recipient list. The method also trims
    ''' the history table and adds a row keyed by a new unique id.
    ''' </summary>
    Private Sub Create_HistoryRecord_of_Email(ByVal mailer As Smtp, ByVal cnt As Integer, ByVal Tracking_Name_Memory() As String)
        Try
            Dim i As Integer
            Dim value_Friend As String = ""

            Dim t_Ema_ID As Integer
            Dim path2 As String

            Email_Tracking_Text.Load(Email_Message_Memory, StringStreamType.InternalUnicodeFormat)


            Email_Tracking_Text.Selection.Start = 0
            Email_Tracking_Text.Selection.FontName = "Arial"

            Email_Tracking_Text.Selection.FontSize = 220
            Email_Tracking_Text.Selection.Italic = False
            Email_Tracking_Text.Selection.Underline = FontUnderlineStyle.DotDash
            Email_Tracking_Text.Selection.Bold = False

            value_Friend = value_Friend & "Email Sent at: " & Current_Long_Date_Time() & Carriage_R
            value_Friend = value_Friend & Carriage_R
            ' First_time is reused here so the attachment heading is written once, and only when
            ' at least one attachment exists. It ends at 0 in that case.
            First_time = -1

            For Each _e As Attachment In mailer.Message.Attachments
                If First_time = -1 Then
                    value_Friend = value_Friend & "Attachments sent with email-" & Carriage_R
                    First_time = 0
                End If

                value_Friend = value_Friend & _e.Filename & Carriage_R
            Next


            If First_time = 0 Then
                value_Friend = value_Friend & Carriage_R
            End If
            value_Friend = value_Friend & "Emails Sent To -" & Carriage_R

            For Person = 0 To UBound(Tracking_Name_Memory)
                If Len(Tracking_Name_Memory(Person)) > 0 Then
                    value_Friend = value_Friend & Tracking_Name_Memory(Person) & Carriage_R
                End If
            Next
            value_Friend = value_Friend & Carriage_R
            Email_Tracking_Text.Selection.Text = value_Friend

            OpenSE("qry_email_history")
            ' When MaxRowSE exceeds 200, rows from index 200 through MaxRowSE are deleted along
            ' with their .eml files.
            If MaxRowSE > 200 Then
                For i = 200 To MaxRowSE

                    t_Ema_ID = ViewSE("history_id", i)
                    path2 = Startup_Shutdown.Email_History_Path & Trim(Str(t_Ema_ID)) & ".eml"
                    If Dir(path2) <> "" Then Kill(path2)
                    DeleteRowSE(i)
                Next
            End If

            Dim Unique_ID As Integer
            ' A row is added only when get_unique_id returns -1; the id also names the saved .eml
            ' file.
            If get_unique_id(Unique_ID, 55) = -1 Then
                AddRowSE()
                RowDataSE("history_id", Unique_ID)
                RowDataSE("record", Now())
                UpdateRowSE()
            End If

            SaveSE()

            ' This restores the plain subject after the tracking step added its suffix.
            mailer.Subject = Email_Subject
            Email_Tracking_Text.Save(message_Variable, StringStreamType.InternalUnicodeFormat)
            CommonSub.Korean_Conversion(message_Variable)
            mailer.BodyHtmlText = message_Variable
            mailer.BodyPlainText = Email_Message_Plain_text_Memory
            ' Recipients and attachments are cleared so the history copy carries only the
            ' annotated body. Related files are then re-imported for its images.
            mailer.To.Clear()
            mailer.Bcc.Clear()
            mailer.Cc.Clear()
            mailer.Message.Attachments.Clear()
            mailer.Message.ImportRelatedFiles(ImportRelatedFilesOptions.EnableHtmlUrls)


            If File.Exists(Email_Path & PassA & ".eml") Then Kill(Email_Path & PassA & ".eml")
            path2 = Startup_Shutdown.Email_History_Path & Trim(Str(Unique_ID)) & ".eml"
            mailer.Message.SaveMessage(path2)

        Catch ex As Exception
            Dim myFile As String = ""
            err("Roster Reminder Email send create history", ex, myFile, 0)

        End Try
    End Sub
    ''' <summary>
    ''' Returns the next unused queue file name, for example 41 in the dat file with 00000042.Qml
    ''' present gives 00000043.Qml. The saved position is loaded on the first call only; the number
    ''' then increments past existing files and wraps from 99999999 to 1.
    ''' </summary>
    Private Function Find_file_Name() As String
        Dim Email_Filename As String
        Dim EmailName As String

        If First_time = 0 Then
            If File.Exists(Email_Data_Path & "Email_position.dat") Then
                Dim chkcomplete_bu As New StreamReader(Email_Data_Path & "Email_position.dat")
                Email_position = chkcomplete_bu.ReadLine
                chkcomplete_bu.Close()
                chkcomplete_bu.Dispose()
            Else
                Email_position = 1
            End If
            First_time = -1
        End If

        Do
            Email_position = Email_position + 1
            If Email_position > 99999999 Then Email_position = 1
            EmailName = Email_To_Send_Path & Email_position.ToString(fmt) & ".Qml"
        Loop While File.Exists(EmailName)

        ' Lower_created_file_number is set on the first name generated in this window, and
        ' Higher_created_file_number on every name, so together they bound the files created.
        If first_time_created = 0 Then
            first_time_created = -1
            Lower_created_file_number = Email_position
        End If

        Higher_created_file_number = Email_position

        Email_Filename = EmailName

        Return Email_Filename

    End Function

    ''' <summary>
    ''' Fills Master_Table with the living persons to print for one grid row: the whole family in
    ''' family mode, or only the person in the other mode. When at least one person is found, it
    ''' exports and attaches a personal roster PDF and re-attaches the church roster.
    ''' </summary>
    Sub Create_Email_attachments(ByVal mailer As Smtp, ByVal typ As Integer, ByVal fam_id As Integer, ByVal Prs_id As Integer, ByVal x As Integer)
        Dim function_surname As String = ""

        ' A Roster_email_format of -1 selects per-person rows; any other value selects the whole
        ' family.
        If Roster_email_format = -1 Then
            Format_Family_Mode = 0
        Else
            Format_Family_Mode = -1
        End If

        Setup_master_table(0)
        Dim t_Family As Integer

        Dim i, person As Integer
        Dim Path1 As String

        If Format_Family_Mode = -1 Then

            ' Family mode selects QRY_1 rows by surname_id. Each living member becomes one table
            ' row carrying Roster_Name, family id, person id and position1.
            For Each drow As DataRow In Dtset_S_V4.Tables("QRY_1").Select("surname_id=" & fam_id)
                person = Mrow(drow, "person_id")
                If InStr(Datagridview_Global.Item(3, x).Value.ToString, function_surname) > 0 Then
                    If Mrow(drow, "decease") = False Then

                        t_Family = Mrow(drow, "Surname_id")
                        i = Mrow(drow, "position1")

                        Master_Table.Rows.Add(Roster_Name, "", t_Family, person, i)
                    End If
                End If
            Next
        Else

            For Each drow As DataRow In Dtset_S_V4.Tables("QRY_1").Select("person_id=" & Prs_id)
                If Mrow(drow, "decease") = False Then

                    t_Family = Mrow(drow, "Surname_id")
                    person = Mrow(drow, "person_id")
                    i = Mrow(drow, "position1")
                    Master_Table.Rows.Add(Roster_Name, "", t_Family, person, i)
                End If
            Next
        End If
        ' The previous recipient's personal roster is removed first, so when no living person
        ' matches, no PDF is exported and none is attached.
        mailer.Message.Attachments.Remove("Personal_Roster.pdf")
        If Master_Table.Rows.Count > 0 Then


            alpha_position_memory = ""
            ReDim Table_Switch(50)

            Dim rpti As New Roster_X_Personal_Report_Master


            Try
                ' The printer name is cleared when no printer is installed. Any error doing this
                ' is ignored so the report still runs.
                If No_printer_installed = -1 Then rpti.Document.Printer.PrinterName = ""
            Catch ex As Exception
            End Try

            Dim pdf As New PdfExport

            rpti.Run()

            Path1 = local_setting_path & "Personal_Roster.pdf"
            ' The old file is deleted before export, so the File.Exists check below reflects only
            ' this export.
            If File.Exists(Path1) Then File.Delete(Path1)
            pdf.Export(rpti.Document, Path1)

            If File.Exists(Path1) Then mailer.AddAttachment(Path1)

            If Roster_Email_Add_church_roster = -1 Then
                Path1 = local_setting_path & "Church_Roster.pdf"
                ' The church roster is removed before it is added, so it is not attached twice
                ' when the same mailer is used for the next row.
                mailer.Message.Attachments.Remove("Church_Roster.pdf")
                If File.Exists(Path1) Then mailer.AddAttachment(Path1)
            End If

            rpti.Document.Dispose()

            rpti.Dispose()
            rpti = Nothing


        End If

        ' Runs for every row, whether or not a report was produced.
        Close_Logo_Images()

    End Sub

    ''' <summary>
    ''' Only sets the flag. The loop in Shown stops at its next row check, and the button is
    ''' disabled to prevent a second prompt.
    ''' </summary>
    Private Sub btn_Cancel_Click(sender As System.Object, e As System.EventArgs) Handles btn_Cancel.Click


        If MsgBox("Do you wish to cancel creating any more emails?", vbQuestion + vbYesNo, Pc) = vbYes Then
            Cancel_Email = -1
            btn_Cancel.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' Exports the full roster to Church_Roster.pdf, replacing any earlier file, and then archives
    ''' the report document. The table switches and alpha position are reset first, as in
    ''' Create_Email_attachments.
    ''' </summary>
    Sub Create_Church_Roster_First()

        alpha_position_memory = ""
        ReDim Table_Switch(50)

        Dim path1 As String
        Dim rpti As New Roster_Report

        Try
            If No_printer_installed = -1 Then rpti.Document.Printer.PrinterName = ""
        Catch ex As Exception
        End Try

        Dim pdf As New PdfExport
        rpti.Run()

        path1 = local_setting_path & "Church_Roster.pdf"
        If File.Exists(path1) Then File.Delete(path1)
        pdf.Export(rpti.Document, path1)

        Save_Email_Roster_history(rpti)


    End Sub
    ''' <summary>
    ''' Keeps the first four rows of the roster history query and deletes the rest with their .ehs
    ''' files; for example, rows 0 to 6 lose rows 4, 5 and 6. It then adds a row for this report and
    ''' saves the document under the new id. On Error Resume Next skips any failing step.
    ''' </summary>
    Sub Save_Email_Roster_history(ByVal rpt As GrapeCity.ActiveReports.SectionReport)
        On Error Resume Next

        Dim email_history_id As Integer
        OpenSE("qry_roster_email_history")
        Dim cnt As Integer = 0
        For i = 0 To MaxRowSE

            cnt = cnt + 1
            If cnt > 4 Then
                email_history_id = ViewSE("email_history_id", i)
                If File.Exists(Roster_History_Path & email_history_id & ".ehs") Then
                    File.Delete(Roster_History_Path & email_history_id & ".ehs")
                End If
                DeleteRowSE(i)
            End If
        Next


        Dim unique_id As Integer
        If get_unique_id(unique_id, 29) = -1 Then
            AddRowSE()

            RowDataSE("email_history_id", unique_id)
            RowDataSE("Record", Now())
            UpdateRowSE()
        End If

        SaveSE()

        Dim path1 As String

        path1 = Roster_History_Path & unique_id & ".ehs"

        If File.Exists(path1) Then File.Delete(path1)
        rpt.Document.Save(path1)
    End Sub

    Private Sub ProgressBar1_Click(sender As System.Object, e As System.EventArgs) Handles ProgressBar1.Click

    End Sub
End Class
