''' <summary>
''' Turns one composed HTML message into a batch of queued email files: one per checked roster row,
''' one per CC contact and one per checked tracking contact, plus an archived history copy. Load
''' picks the sender name and address, and Shown then does all the work, building one MailBee Smtp
''' object and passing it in turn to Create_CC_emails, Create_tracking_emails and
''' Create_HistoryRecord_of_Email. Each of these changes the subject, body, recipients or
''' attachments left by the one before. Every queue file name comes from Find_file_Name, which keeps
''' a running counter that is written to Email_position.dat when the run ends. Placeholders such as
''' [Given] are filled in per recipient and reset to the template after each save.
''' </summary>
Public Class Email_Reminder_Create
    ''' <summary>
    ''' Custom format that zero-pads the counter to eight digits for queue file names; an Integer
    ''' has no fraction, so 42 becomes "00000042".
    ''' </summary>
    Dim fmt As String = "00000000.##"
    ''' <summary>
    ''' Shared flag: Find_file_Name sets it True once the counter has been read from disk, and
    ''' Create_HistoryRecord_of_Email reuses it to mark the first attachment line.
    ''' </summary>
    Dim First_time As Integer
    ''' <summary>
    ''' Running counter behind the queue file names, read from and written back to
    ''' Email_position.dat.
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
    ''' Working HTML body for the current recipient; placeholders are replaced in it, and it is
    ''' reset to the template after each save.
    ''' </summary>
    Dim message_Variable As String
    Dim Message_Variable_Plain_Text As String
    ''' <summary>
    ''' Set by the first Find_file_Name call on this form; Shown uses it to decide whether the
    ''' counter must be written back to disk.
    ''' </summary>
    Dim first_time_created As Integer
    ''' <summary>
    ''' Set by the Cancel button and checked before each roster row is processed.
    ''' </summary>
    Dim Cancel_Email As Integer

    Private Sub Email_Send_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' once the dialog ends: Mono fails a dialog disposed while it closes
    End Sub

    Public Sub New()
        ' The two scaling calls wrap InitializeComponent, so the first runs before any control
        ' exists and the second after they all do.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Email_Send_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Starts each window uncancelled, because the flag is a form field that the Cancel
            ' button sets.
            Cancel_Email = False
            Visitation_Email_Sent = True
            ' The lowest and highest queue file numbers created in this run are recorded here by
            ' Find_file_Name, starting from zero.
            Lower_created_file_number = 0
            Higher_created_file_number = 0
            ' A Cloud_Active of 0 reads the sender from the local Tbl_Email_Setup table; any other
            ' value takes the cloud settings.
            If Cloud_Active = 0 Then
                OpenGSV("Tbl_Email_Setup")
                ' A non-empty alternative name or address overrides the value stored in the setup
                ' table.
                If Len(alternative_email_address) > 0 Then
                    Email_Address = alternative_email_address
                Else
                    Email_Address = ViewGSV("Email_Address", 0) 'Email address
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
            ' A manually entered sender overrides both sources; the flag is cleared at once, so it
            ' applies to this window only.
            If Manual_Email_Sender_Entering = True Then
                Manual_Email_Sender_Entering = False
                Email_Name = Manual_Email_Name
                Email_Address = Manual_Email_Sender

            End If

        Catch ex As Exception
            Dim strerrorinfo As String
            strerrorinfo = ""
            err("Roster Reminder Email Send Window Load", ex, strerrorinfo, 0)
        End Try

    End Sub

    Private Sub Email_Send_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        Dim d As Integer
        Dim Event_first_name, Event_surname, event_email As String
        Dim i As Integer
        Dim att As String
        Dim count As Integer
        Dim text1, Venue_Address1, Error_information As String
        Dim address_add, name_add, email_add, email_date, file_name As String
        Dim Attached_Receipt_Path As String
        Dim blast_mailer As MailBee.SmtpMail.Smtp
        Dim Folder_to_Send As String
        Dim Single_Email_to As String
        Dim Email_Password As String
        Dim line, stData_number1 As String
        Dim cnt3, cnt4, arun2, cnt5, name_adder_count, number_of_booklings, row_count, Add_Number1, Note_number, add_names, Create_emails As Integer
        Dim Row_position As Integer
        Dim tracking_name, tracking_address, email_Name_Man, display_Name, location_Address1 As String
        Dim copy_To As String
        Dim Get_date, Get_Time As String
        Dim Tracking_Name_Memory() As String

        Try
            ' Lets the form paint before the long, mostly blocking work below begins.
            Application.DoEvents()
            CursorBusy()
            MailBee.Global.LicenseKey = Mailbee_license

            blast_mailer = New MailBee.SmtpMail.Smtp
            Folder_to_Send = Left1(Email_Current_Edit_Path, Len(Email_Current_Edit_Path) - 1)
            ' Images referenced by the HTML body are looked up in this folder when
            ' ImportRelatedFiles runs.
            blast_mailer.Message.Builder.RelatedFilesFolder = Folder_to_Send
            message_Variable = ""
            Event_first_name = ""
            Event_surname = ""
            ' Note_number holds the integer timer reading plus one; the wait loop before Close
            ' uses it to keep the window open briefly.
            Note_number = timer()
            Note_number += 1
            ' count is the total for the progress bar: checked roster rows, tracking rows whose
            ' first cell is -1, and every CC row. For example, 5 + 2 + 3 gives a Maximum of 10.
            For i = 0 To Datagridview_Global.RowCount - 1
                If Datagridview_Global.Item(0, i).Value = True Then
                    count += 1
                End If
            Next
            For i = 0 To Tracking_Datagridview_Global.Rows.Count - 1
                If Tracking_Datagridview_Global.Rows.Item(i).Cells(0).Value = -1 Then
                    count += 1
                End If
            Next
            count += CC_Email_DataTable.Rows.Count
            'to add names or do not, that is the question
            If InStr(Email_Message_Memory, "[Given]") > 0 Then
                add_names = True
            End If

            If InStr(Email_Message_Memory, "[Surname]") > 0 Then
                add_names = True
            End If
            If InStr(Email_Message_Memory, "[Roster_Date]") > 0 Then
                add_names = True
            End If
            If InStr(Email_Message_Memory, "[Roster_Event_Duty]") > 0 Then
                add_names = True
            End If

100:        blast_mailer.Message.From.AsString = Email_Name & " <" & Email_Address & ">"
            blast_mailer.Message.Subject = Email_Subject
            ' Both branches set the body and import related files; the second also stores the
            ' imported HTML back as the template, so the per-row reset below always starts from
            ' the same imported version.
            If add_names = False Then
                blast_mailer.BodyHtmlText = Email_Message_Memory
                blast_mailer.Message.ImportRelatedFiles(1)
            Else
                blast_mailer.BodyHtmlText = Email_Message_Memory
                blast_mailer.Message.ImportRelatedFiles(1)
                message_Variable = blast_mailer.BodyHtmlText
                Message_Variable_Plain_Text = Email_Message_Plain_text_Memory
                Email_Message_Memory = message_Variable
            End If
            blast_mailer.Message.ImportRelatedFiles(1)
            blast_mailer.Message.Importance = 3
            If Email_Read_Receipt = True Then
                blast_mailer.Message.ConfirmRead = Email_Name & " <" & Email_Address & ">"
                blast_mailer.Message.ConfirmReceipt = Email_Name & " <" & Email_Address & ">"
                blast_mailer.DeliveryNotification.NotifyCondition = 7

            End If

            ' Listed attachments whose file no longer exists are skipped without notice.
            If Email_Attachments.Attachment_list.Items.Count > 0 Then

                For i = 0 To Email_Attachments.Attachment_list.Items.Count - 1
                    att = Email_Attachments.Attachment_list.Items.Item(i).ToString
                    If System.IO.File.Exists(att) Then
                        blast_mailer.AddAttachment(att)
                    End If
                Next
            End If
            d = 0
            ProgressBar1.Maximum = count
            number_of_booklings = 0
            name_adder_count = 0
            email_Name_Man = ""
            Get_date = ""
            file_name = ""


            ' One slot per roster row plus one per CC row. Roster entries go in at their own row
            ' index, so unchecked rows leave empty slots that Create_CC_emails fills later.
            ReDim Tracking_Name_Memory(Datagridview_Global.RowCount - 1 + CC_Email_DataTable.Rows.Count)

            For row_count = 0 To Datagridview_Global.RowCount - 1

                ' Cancelling jumps past the CC, tracking and history steps and leaves pass10 True;
                ' the counter is still saved at exit_point9.
                If Cancel_Email = True Then

                    pass10 = True

                    GoTo exit_point9
                End If

                If Datagridview_Global.Item(0, row_count).Value = True Then

                    d += 1

                    Done_so_Far.Text = d & " of " & count & " Emails"
                    Done_so_Far.Refresh()
                    Application.DoEvents()
                    ' Each checked row gets its own queue file, and the recipient list is cleared
                    ' so that only this row's address is used.
                    file_name = Find_file_Name()
                    blast_mailer.To.Clear()
                    Row_position = Val(Datagridview_Global.Item(4, row_count).Value.ToString)
                    Add_Number1 = Val(Datagridview_Global.Item(3, row_count).Value.ToString)
                    email_date = Datagridview_Global.Item(6, row_count).Value.ToString
                    ' The display name starts as "given surname" and is replaced by column 8 when
                    ' that column holds more than blanks.
                    tracking_name = Datagridview_Global.Item(2, row_count).Value.ToString & " " & Datagridview_Global.Item(1, row_count).Value.ToString
                    Get_date = Datagridview_Global.Item(5, row_count).Value.ToString
                    Get_Time = Datagridview_Global.Item(9, row_count).Value.ToString
                    ' The tracking entry reads "given surname (address) (column 7 value)", and
                    ' later steps list these in the tracking and history bodies.
                    Tracking_Name_Memory(row_count) = tracking_name & " (" & email_date & ") (" & Datagridview_Global.Item(7, row_count).Value.ToString & ")"
                    email_Name_Man = Datagridview_Global.Item(8, row_count).Value.ToString
                    If Len(Trim(email_Name_Man)) > 0 Then
                        tracking_name = email_Name_Man
                    End If

                    ' A row with an empty address in column 6 is still saved, with no To
                    ' recipient.
                    If Len(email_date) > 0 Then
                        blast_mailer.To.AddFromString(tracking_name & "<" & email_date & ">")

                    End If
                    Event_first_name = Datagridview_Global.Item(2, row_count).Value.ToString
                    Event_surname = Datagridview_Global.Item(1, row_count).Value.ToString
                    ' An empty column leaves its placeholder in the text. For example, "Dear
                    ' [Given] [Surname]" with given "Ann" and no surname becomes "Dear Ann
                    ' [Surname]".
                    If add_names = True Then
                        If Len(Event_first_name) > 0 Then
                            message_Variable = Replace(message_Variable, "[Given]", Event_first_name)
                            Message_Variable_Plain_Text = Replace(Message_Variable_Plain_Text, "[Given]", Event_first_name)
                        End If
                        If Len(Event_surname) > 0 Then
                            message_Variable = Replace(message_Variable, "[Surname]", Event_surname)
                            Message_Variable_Plain_Text = Replace(Message_Variable_Plain_Text, "[Surname]", Event_surname)
                        End If
                        If Len(Get_date) > 0 Then
                            message_Variable = Replace(message_Variable, "[Roster_Date]", Get_date)
                            Message_Variable_Plain_Text = Replace(Message_Variable_Plain_Text, "[Roster_Date]", Get_date)
                        End If

                        If Len(Get_Time) > 0 Then
                            message_Variable = Replace(message_Variable, "[Roster_Event_Duty]", Get_Time)
                            Message_Variable_Plain_Text = Replace(Message_Variable_Plain_Text, "[Roster_Event_Duty]", Get_Time)
                        End If

                        blast_mailer.BodyHtmlText = message_Variable
                        blast_mailer.BodyPlainText = Message_Variable_Plain_Text
                    End If


                    ' Writes the finished message to the queue file; it is not sent from here.
                    blast_mailer.Message.SaveMessage(file_name)

                    ' Restores the template so the next row's replacements start clean.
                    message_Variable = Email_Message_Memory
                    Message_Variable_Plain_Text = Email_Message_Plain_text_Memory


                    '====Update the Progress bar
                    number_of_booklings += 1
                    ProgressBar1.Value = number_of_booklings
                    Application.DoEvents()
                End If

            Next row_count
            If Create_Method > 0 And name_adder_count > 0 Then
                file_name = Find_file_Name()
                blast_mailer.Message.SaveMessage(file_name)
            End If
            ' The order matters because all three steps share blast_mailer. CC replaces the
            ' attachments, tracking adds a subject suffix that history removes, and history lists
            ' whatever attachments are left. cnt is passed ByVal, so tracking starts its progress
            ' from the same number as CC.
            Create_CC_emails(blast_mailer, number_of_booklings, Tracking_Name_Memory, add_names)
            Create_tracking_emails(blast_mailer, number_of_booklings, Tracking_Name_Memory)
            Create_HistoryRecord_of_Email(blast_mailer, number_of_booklings, Tracking_Name_Memory)

            pass10 = False

exit_point9:
200:
            ' Saves the last number used only if this run created a file, so the next run
            ' continues the sequence from it.
            If first_time_created = True Then
                Dim objWriter As New System.IO.StreamWriter(Email_Data_Path & "Email_position.dat")
                objWriter.Write(Email_position)
                objWriter.Close()
                objWriter.Dispose()
            End If
            ' Waits until the timer passes Note_number, or falls more than two below it. For
            ' example, a reading of 100.4 gives 101, so the window stays open until after 101.
            Do Until Note_number < timer() Or timer() < Note_number - 2

                Application.DoEvents()

            Loop
            Close() ' FormClosed disposes it once the dialog ends (Mono fails a dialog disposed in Shown and leaves its owner disabled)

            CursorFree()

        Catch ex As Exception
            Error_Information = ""
            err("Roster Reminder Email send window shown", ex, Error_Information, 0)
            Me.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Builds one queue file per CC contact from the template, with an optional CC note inserted at
    ''' the top and the Global2_listbox files attached. The note is inserted through the
    ''' Email_Tracking_Text control. Each contact is added to the tracking list.
    ''' </summary>
    Public Sub Create_CC_emails(ByVal mailer As MailBee.SmtpMail.Smtp, ByVal cnt As Integer, ByVal Tracking_Name_Memory() As String, ByVal add_names As Integer)

        Dim name_add, email_add, Single_Email_to, Event_first_name, event_email, Attached_Receipt_Path, iResult1 As String
        Dim cnt2, cnt3, cnt4 As Integer
        Dim Event_surname, display_Name, coptTo, Error_information, stData_number, line1, Message_Tracking_Plain_Text As String

        Try
            Event_surname = ""
            event_email = ""
            Event_first_name = ""

            ' With no CC contacts, the mailer is returned untouched, keeping the main attachments
            ' for the steps that follow.
            If CC_Email_DataTable.Rows.Count = 0 Then
                Exit Sub
            End If


            ' Drops the main message's attachments, so CC emails carry only the files listed in
            ' Global2_listbox.
            mailer.Message.Attachments.Clear()
            line1 = ""


            'Add all Booking Attachment to the new message.
            If Global2_listbox.Items.Count > 0 Then
                For cnt2 = 0 To Global2_listbox.Items.Count - 1
                    Attached_Receipt_Path = Global2_listbox.Items.Item(cnt2).ToString
                    If System.IO.File.Exists(Attached_Receipt_Path) Then
                        mailer.AddAttachment(Attached_Receipt_Path)
                    End If
                Next
            End If
            stData_number = Email_Message_Memory
            mailer.Message.Subject = mailer.Message.Subject
            Email_Tracking_Text.Load(stData_number, TXTextControl.StringStreamType.HTMLFormat)
            Korean_Conversion(stData_number)

            ' With the selection at position 0, the text inserted below goes at the top of the
            ' loaded document.
            Email_Tracking_Text.Selection.Start = 0
            Email_Tracking_Text.Selection.FontName = "Arial"
            Email_Tracking_Text.Selection.FontSize = 220
            Email_Tracking_Text.Selection.Bold = True
            Email_Tracking_Text.Selection.Text = line1

            Email_Tracking_Text.Selection.Bold = False
            Email_Tracking_Text.Selection.FontSize = 220

            ' cnt3 becomes the first empty tracking slot. If none is empty it stays 0, and the
            ' scan further down moves past the filled slots.
            For cnt4 = 0 To UBound(Tracking_Name_Memory)
                If Len(Tracking_Name_Memory(cnt4)) = 0 Then
                    cnt3 = cnt4
                    Exit For
                End If
            Next cnt4
            Message_Tracking_Plain_Text = Email_Message_Plain_text_Memory


            If Len(Trim(SOLTEREL.Email_CC_Control.CC_Message.Text)) > 0 Then
                line1 = Trim(SOLTEREL.Email_CC_Control.CC_Message.Text) & Carriage_R_D
                Email_Tracking_Text.Selection.Text = line1
                ' Only when a CC note exists is the control saved back into stData_number;
                ' otherwise stData_number keeps the template HTML.
                Email_Tracking_Text.Save(stData_number, TXTextControl.StringStreamType.HTMLFormat)

                ' The plain-text body gets the same note in front of the template text.
                Message_Tracking_Plain_Text = line1 & Email_Message_Plain_text_Memory
            End If

            Korean_Conversion(stData_number)
            Message_Variable_Plain_Text = Message_Tracking_Plain_Text
            line1 = stData_number
            message_Variable = stData_number
            mailer.BodyHtmlText = message_Variable
            mailer.BodyPlainText = Message_Variable_Plain_Text
            ' The HTML is captured after the import, so line1 keeps the imported body as the reset
            ' point for each contact.
            mailer.Message.ImportRelatedFiles(1)
            message_Variable = mailer.BodyHtmlText
            line1 = message_Variable

            For cnt2 = 0 To CC_Email_DataTable.Rows.Count - 1
                Single_Email_to = Find_file_Name()
                mailer.To.Clear()
                mailer.Bcc.Clear()
                mailer.Cc.Clear()
                Event_first_name = CC_Email_DataTable.Rows(cnt2).Item(1).ToString
                Event_surname = CC_Email_DataTable.Rows(cnt2).Item(0).ToString
                event_email = CC_Email_DataTable.Rows(cnt2).Item(2).ToString
                display_Name = Event_first_name & " " & Event_surname
                ' The three address options are checked one by one, so a contact can be added to
                ' more than one of To, Cc and Bcc.
                If SOLTEREL.Email_CC_Control.R_Cc.Checked = True Then
                    mailer.Cc.AddFromString(display_Name & "<" & event_email & ">")
                End If
                If SOLTEREL.Email_CC_Control.R_To.Checked = True Then
                    mailer.To.AddFromString(display_Name & "<" & event_email & ">")
                End If
                If SOLTEREL.Email_CC_Control.R_Bcc.Checked = True Then
                    mailer.Bcc.AddFromString(display_Name & "<" & event_email & ">")
                End If
                ' Only [Given] and [Surname] are replaced here; the roster date and duty
                ' placeholders stay as written.
                If add_names = True Then
                    If Len(Event_first_name) > 0 Then
                        message_Variable = Replace(message_Variable, "[Given]", Event_first_name)
                        Message_Variable_Plain_Text = Replace(Message_Variable_Plain_Text, "[Given]", Event_first_name)
                    End If
                    If Len(Event_surname) > 0 Then
                        message_Variable = Replace(message_Variable, "[Surname]", Event_surname)
                        Message_Variable_Plain_Text = Replace(Message_Variable_Plain_Text, "[Surname]", Event_surname)
                    End If

                    mailer.BodyHtmlText = message_Variable
                    mailer.BodyPlainText = Message_Variable_Plain_Text
                End If
                mailer.Message.SaveMessage(Single_Email_to)
                message_Variable = line1
                Message_Variable_Plain_Text = Message_Tracking_Plain_Text
                ' Moves to the next free tracking slot; an index past the array's end raises an
                ' error that the empty Catch ignores, so the entry is dropped.
                Try
                    Do While Len(Tracking_Name_Memory(cnt3)) > 0
                        cnt3 += 1
                    Loop
                    Tracking_Name_Memory(cnt3) = display_Name & " (" & event_email & ") (CC Email)"
                    cnt3 += 1
                Catch
                End Try


                '====Update the Progress bar
                cnt += 1
                ProgressBar1.Value = cnt
                Application.DoEvents()
            Next cnt2

            Exit Sub


        Catch ex As Exception
            Error_Information = ""
            err("Email send create CC emails", ex, Error_Information, 0)

        End Try

    End Sub
    ''' <summary>
    ''' Builds one queue file per checked tracking contact. Each file has the same body: a timestamp
    ''' header and the list of everyone emailed so far, placed above the template. No placeholders
    ''' are replaced.
    ''' </summary>
    Public Sub Create_tracking_emails(ByVal mailer As MailBee.SmtpMail.Smtp, ByVal cnt As Integer, ByVal Tracking_Name_Memory() As String)

        Dim line As String
        Dim Single_Email_to, iResult1, Attached_Receipt_Path, Receipt_recpient_address, Receipt_recpient_Name As String
        Dim Event_first_name, Event_surname, display_Name, coptTo, event_email, stData_number, Error_information As String
        Dim Message_Tracking_Plain_Text As String
        Dim cnt2, cnt3, cnt4 As Integer
        Try
            line = ""
            ' The suffix stays on the shared mailer until Create_HistoryRecord_of_Email sets the
            ' subject back.
            mailer.Message.Subject = mailer.Message.Subject & " (Tracking Email)"
            Email_Tracking_Text.Load(Email_Message_Memory, TXTextControl.StringStreamType.HTMLFormat)
            Korean_Conversion(Email_Message_Memory)
            Email_Tracking_Text.Selection.Start = 0
            Email_Tracking_Text.Selection.FontName = "Arial"
            Email_Tracking_Text.Selection.FontSize = 220
            Email_Tracking_Text.Selection.Bold = True
            ' The header is inserted in bold at the top of the loaded template, then the style is
            ' reset for the recipient list.
            line = line & "Tracking Email created and sent to Email Queue at " & Current_Long_Date_Time() & Carriage_R
            line += Carriage_R
            Email_Tracking_Text.Selection.Text = line

            Email_Tracking_Text.Selection.Bold = False
            Email_Tracking_Text.Selection.FontSize = 220

            Message_Tracking_Plain_Text = line

            line = "Emails Sent To -" & Carriage_R
            ' Only filled slots are listed, so the gaps left by unchecked roster rows are skipped.
            For cnt3 = 0 To UBound(Tracking_Name_Memory)
                If Len(Tracking_Name_Memory(cnt3)) > 0 Then
                    line += Tracking_Name_Memory(cnt3) & Carriage_R
                End If
            Next cnt3
            line += Carriage_R
            Email_Tracking_Text.Selection.Text = line
            ' The control's combined HTML goes into message_Variable, replacing whatever the
            ' previous steps left there.
            Email_Tracking_Text.Save(message_Variable, TXTextControl.StringStreamType.HTMLFormat)
            Korean_Conversion(message_Variable)
            mailer.BodyHtmlText = message_Variable
            ' The plain-text body is built to match: header, then recipient list, then template
            ' text.
            mailer.BodyPlainText = Message_Tracking_Plain_Text & line & Email_Message_Plain_text_Memory
            For cnt3 = 0 To Tracking_Datagridview_Global.RowCount - 1
                If Tracking_Datagridview_Global.Item(0, cnt3).Value = True Then
                    Single_Email_to = Find_file_Name()
                    mailer.To.Clear()
                    mailer.Bcc.Clear()
                    mailer.Cc.Clear()
                    coptTo = Tracking_Datagridview_Global.Rows(cnt3).Cells(3).Value.ToString
                    display_Name = Tracking_Datagridview_Global.Rows(cnt3).Cells(2).Value.ToString & " " & Tracking_Datagridview_Global.Rows(cnt3).Cells(1).Value.ToString
                    ' Each tracking contact is set as the only To recipient; the address comes
                    ' from cell 3 and the name from cells 2 and 1.
                    mailer.To.AddFromString(display_Name & "<" & coptTo & ">")

                    mailer.Message.SaveMessage(Single_Email_to)
                    cnt += 1
                    ' Caps the bar at Maximum, because cnt starts from the roster count and was
                    ' not advanced by the CC step.
                    If cnt < ProgressBar1.Maximum Then : ProgressBar1.Value = cnt : Else : ProgressBar1.Value = ProgressBar1.Maximum : End If
                    Application.DoEvents()
                End If
            Next cnt3
        Catch ex As Exception
            Error_Information = ""
            err("Roster Reminder Email send create tracking emails", ex, Error_Information, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Writes an archive copy of the message with a header: send time, attachment names and the
    ''' recipient list. It trims the history table, adds a new row for this copy and saves it as an
    ''' .eml named after the new id.
    ''' </summary>
    Private Sub Create_HistoryRecord_of_Email(ByVal mailer As MailBee.SmtpMail.Smtp, ByVal cnt As Integer, ByVal Tracking_Name_Memory() As String)
        Dim line As String
        Dim hi, new_hi As Integer
        Dim Single_Email_to, idataT, iResult1 As String
        Dim cnt2, cnt3, cnt4 As Integer
        Dim Error_information As String

        Try
            line = ""
            Email_Tracking_Text.Load(Email_Message_Memory, TXTextControl.StringStreamType.HTMLFormat)
            Email_Tracking_Text.Selection.Start = 0
            Email_Tracking_Text.Selection.FontName = "Arial"
            Email_Tracking_Text.Selection.FontSize = 220


            Email_Tracking_Text.Selection.Italic = False
            Email_Tracking_Text.Selection.Underline = CType(20992, TXTextControl.FontUnderlineStyle)

            Email_Tracking_Text.Selection.Bold = False

            line = line & "Email Sent at: " & Current_Long_Date_Time() & Carriage_R
            line += Carriage_R

            'Retrieve all Attachment file names
            First_time = True
            ' Lists the attachments still on the shared mailer, meaning the CC step's files if it
            ' ran, otherwise the main message's.
            For Each Att As MailBee.Mime.Attachment In mailer.Message.Attachments
                If First_time = True Then
                    line += "Attachments sent with email-" & Carriage_R
                    First_time = False
                End If
                line += Att.Filename & Carriage_R
            Next
            ' A blank line follows the attachment block only when at least one attachment was
            ' listed.
            If First_time = False Then line += Carriage_R
            line += "Emails Sent To -" & Carriage_R
            For cnt2 = 0 To UBound(Tracking_Name_Memory)
                If Len(Tracking_Name_Memory(cnt2)) > 0 Then
                    line += Tracking_Name_Memory(cnt2) & Carriage_R
                End If
            Next
            line += Carriage_R
            Email_Tracking_Text.Selection.Text = line

            OpenSE("qry_email_history")

            ' When the query holds more than 200 rows, every row from index 200 to MaxRowSE is
            ' deleted together with its archived .eml file.
            If MaxRowSE > 200 Then
                For cnt2 = 200 To MaxRowSE
                    hi = CInt(ViewSE("history_id", cnt2))
                    ' Trim(Str(hi)) removes the leading space that Str adds, so an id of 57 gives
                    ' "57.eml".
                    If Dir(Email_History_Path & Trim(Str(hi)) & ".eml", 0) <> "" Then Kill(Email_History_Path & Trim(Str(hi)) & ".eml")

                    DeleteRowSE(cnt2)
                Next
            End If

            ' A row is added only if get_unique_id supplies a new id in new_hi; the file saved
            ' below is named after that id.
            If get_unique_id(new_hi, 55) = True Then
                AddRowSE()
                RowDataSE("history_id", new_hi)
                RowDataSE("record", Now)
                UpdateRowSE()

            End If

            SaveSE()
            ' Restores the plain subject, removing the tracking suffix added earlier.
            mailer.Subject = Email_Subject
            Email_Tracking_Text.Save(message_Variable, TXTextControl.StringStreamType.HTMLFormat)
            Korean_Conversion(message_Variable)
            mailer.BodyHtmlText = message_Variable
            mailer.BodyPlainText = Email_Message_Plain_text_Memory
            ' Clears recipients and attachments so the archived copy holds only the body and its
            ' related files.
            mailer.To.Clear()
            mailer.Bcc.Clear()
            mailer.Cc.Clear()
            mailer.Message.Attachments.Clear()
            mailer.Message.ImportRelatedFiles(1)

            ' Removes any existing file at this path before the history copy is saved.
            If System.IO.File.Exists(Email_Path & PassA & ".eml") Then
                Kill(Email_Path & PassA & ".eml")
            End If
            idataT = Email_History_Path & Trim(Str(new_hi)) & ".eml"
            mailer.Message.SaveMessage(idataT)

        Catch ex As Exception
            Error_Information = ""
            err("Roster Reminder Email send create history", ex, Error_Information, 0)

        End Try
    End Sub
    ''' <summary>
    ''' Returns the next unused queue file path. On the first call it loads the counter from
    ''' Email_position.dat, or starts it at 1 if the file is missing. For example, a stored 41 with
    ''' 00000042.Qml already present returns 00000043.Qml.
    ''' </summary>
    Private Function Find_file_Name() As String

        Dim file_name As String
        Dim Email_number As String

        If First_time = False Then

            If System.IO.File.Exists(Email_Data_Path & "Email_position.dat") Then
                Dim myFile2 As New System.IO.StreamReader(Email_Data_Path & "Email_position.dat")
                Email_position = myFile2.ReadLine
                myFile2.Close()
                myFile2.Dispose()
            Else
                Email_position = 1
            End If
            First_time = True
        End If

        Do
            ' The counter is increased before the first check, so the number read from disk is
            ' never reused.
            Email_position += 1
            ' After 99999999 the counter wraps to 1, keeping names at eight digits.
            If Email_position > 99999999 Then
                Email_position = 1
            End If
            file_name = Email_To_Send_Path & Email_position.ToString(fmt) & ".Qml"
        Loop While System.IO.File.Exists(file_name)

        ' The first number created in this form becomes the lower bound; every call updates the
        ' higher bound.
        If first_time_created = False Then
            first_time_created = True
            Lower_created_file_number = Email_position
        End If
        Higher_created_file_number = Email_position
        Return file_name

    End Function

    ''' <summary>
    ''' Asks for confirmation, then sets the flag the roster loop checks. The DoEvents calls in that
    ''' loop let this click run during the work. Only the roster loop stops; the button is disabled
    ''' so the question cannot be asked twice.
    ''' </summary>
    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        If MsgBox("Do you wish to cancel creating any more emails?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc) = MsgBoxResult.Yes Then
            Cancel_Email = True
            btn_Cancel.Enabled = False
        End If
    End Sub

    Private Sub ProgressBar1_Click(sender As Object, e As EventArgs) Handles ProgressBar1.Click

    End Sub
End Class
