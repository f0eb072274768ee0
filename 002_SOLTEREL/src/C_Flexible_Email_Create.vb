' Turns the message composed elsewhere, held in shared globals, into a batch of .Qml files in the
' outgoing folder, then writes CC copies, tracking copies and an .eml history record. Load picks
' the sender name, sender address and batching limits from the local setup table or the cloud
' values, and a manual entry overrides both. Shown builds one MailBee Smtp object, fills its
' subject, body, priority, receipts and attachments, and walks the checked grid rows. The same
' object then passes to the CC, tracking and history steps, and each step clears and refills the
' parts it changes. Find_file_Name hands out sequential file numbers kept in instance state and
' stored in Email_position.dat, and the Cancel button sets a flag that the main loop checks on
' each row.
Imports MailBee
Imports MailBee.SmtpMail
Imports MailBee.Mime

Imports TXTextControl
Imports Microsoft
Imports Microsoft.VisualBasic

Imports System.Windows
Imports System.IO

Public Class C_Flexible_Email_Create


    ''' <summary>
    ''' This handler runs both after the normal Close at the end of Shown and after the Close in its
    ''' Catch block, so either path queues the same deferred Dispose.
    ''' </summary>
    Private Sub Email_Send_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' once the dialog ends: Mono fails a dialog disposed while it closes
    End Sub
    ''' <summary>
    ''' Scale_Mode_Auto_Set runs before InitializeComponent and Scale_Mode_Rescale_Set runs after
    ''' it, so the designer controls are created between the two calls. Keep any new setup after the
    ''' rescale call.
    ''' </summary>
    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)


        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Custom numeric format for queue file names. The zeros pad to eight digits, so position 42
    ''' gives "00000042". The ".##" part adds nothing for an Integer because no fractional digits
    ''' are shown, so the decimal point is dropped too.
    ''' </summary>
    Dim fmt As String = "00000000.##"
    ''' <summary>
    ''' Stays 0 until Find_file_Name has loaded the starting number, then becomes -1.
    ''' Create_HistoryRecord_of_Email also reuses it as its "attachment heading not yet written"
    ''' flag.
    ''' </summary>
    Dim First_time As Integer
    ''' <summary>
    ''' The last file number handed out. It wraps from 99999999 back to 1 and is written back to
    ''' Email_position.dat at the end of Shown.
    ''' </summary>
    Dim Email_position As Integer
    Dim Email_Address As String
    Dim Email_Name As String
    Dim Email_Delay As Integer
    Dim Email_Delay_Email As String
    Dim Email_delay_Time As Integer
    ''' <summary>
    ''' When this is 1, the grouped modes (Create_Method other than 0) save a file every time
    ''' Email_Restriction_Amount addresses have been collected. With any other value, all addresses
    ''' go into a single file.
    ''' </summary>
    Dim Email_Restriction As Integer
    Dim Email_Restriction_Amount As Integer
    ''' <summary>
    ''' Working copy of the HTML body in which [Given] and [Surname] are replaced for one recipient.
    ''' It is reset from the template after each save so that the next recipient starts clean.
    ''' </summary>
    Dim message_Variable As String
    Dim Message_Variable_Plain_Text As String
    ''' <summary>
    ''' Stays 0 until the first file number is handed out, then becomes -1. It decides whether
    ''' Lower_created_file_number is set and whether the position file is rewritten.
    ''' </summary>
    Dim first_time_created As Integer
    ''' <summary>
    ''' The HTML body exactly as composed, captured before ImportRelatedFiles runs. The CC, tracking
    ''' and history steps each reload their editor text from this copy.
    ''' </summary>
    Dim History_message As String
    ''' <summary>
    ''' Set to -1 by btn_Cancel_Click after the user confirms. It is checked at the top of each main
    ''' grid row.
    ''' </summary>
    Dim Cancel_Email As Integer


    ''' <summary>
    ''' Clears the cancel flag and the shared created-file counters before Shown uses them. The
    ''' sender is chosen in this order: a manual entry wins, then the alternative address or name,
    ''' then the setup table or cloud values.
    ''' </summary>
    Private Sub Email_Send_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Me.Cancel_Email = 0
            Visitation_Email_Sent = -1
            Lower_created_file_number = 0
            Higher_created_file_number = 0

            ' With Cloud_Active 0, the values come from row 0 of Tbl_Email_Setup, unless an
            ' alternative address or name is non-empty.
            If Cloud_Active = 0 Then
                Call OpenGSV("Tbl_Email_Setup")
                If Len(alternative_email_address) > 0 Then
                    Me.Email_Address = alternative_email_address
                Else
                    Me.Email_Address = ViewGSV("Email_Address", 0)
                End If
                If Len(alternative_email_name) > 0 Then
                    Me.Email_Name = alternative_email_name
                Else
                    Me.Email_Name = ViewGSV("Your_Name", 0)
                End If
                Me.Email_Restriction = ViewGSV("Email_Restriction", 0)
                Me.Email_Restriction_Amount = ViewGSV("Email_Restriction_Amount", 0)
            Else
                Me.Email_Address = Cloud_Email_Address
                Me.Email_Name = Cloud_email_Name
                Me.Email_Restriction = Cloud_Email_Restiction
                Me.Email_Restriction_Amount = Cloud_Email_Restiction_amount

            End If
            ' The manual flag is reset at once, so the manual sender applies to this run only.
            If Manual_Email_Sender_Entering = -1 Then
                Manual_Email_Sender_Entering = 0
                Me.Email_Name = Manual_Email_Name
                Me.Email_Address = Manual_Email_Sender
            End If

        Catch ex As Exception
            Call err("C Email Send Window Load", ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' All the work happens here rather than in Load, so the form and its progress bar are on
    ''' screen. The DoEvents calls throughout let the labels repaint and let a Cancel click be
    ''' handled between rows.
    ''' </summary>
    Private Sub Email_Send_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        Try

            Application.DoEvents()
            Call CursorBusy()


            ' The license key is set before the Smtp object is created.
            MailBee.Global.LicenseKey = Mailbee_license

            Dim email As New MailBee.SmtpMail.Smtp

            Dim Extra_Data_Path As String

            ' Drops the last character of the edit path, so a path such as "X\" becomes "X".
            ' Images referenced by the HTML are looked up relative to this folder when
            ' ImportRelatedFiles runs.
            Extra_Data_Path = Left1(Email_Current_Edit_Path, Len(Email_Current_Edit_Path) - 1)
            email.Message.Builder.RelatedFilesFolder = Extra_Data_Path

            message_Variable = ""
            Message_Variable_Plain_Text = ""
            Dim first As String = ""
            Dim family_Name As String = ""
            Dim cnt_new As Integer
            ' VB Timer gives seconds since midnight. Stored in an Integer and then incremented, it
            ' becomes the earliest moment the form may close. For example, a start at 36000.4
            ' becomes 36001.
            cnt_new = timer()


            cnt_new += 1
            Dim cnt As Integer
            ' The progress total counts checked main rows, tracking rows whose first cell is -1,
            ' and every CC row.
            For xxx = 0 To Datagridview_Global.RowCount - 1
                If Datagridview_Global.Item(0, xxx).Value = True Then
                    cnt += 1
                End If
            Next
            For xxx = 0 To Tracking_Datagridview_Global.Rows.Count - 1
                If Tracking_Datagridview_Global.Rows(xxx).Cells(0).Value = -1 Then
                    cnt += 1
                End If
            Next

            cnt += CC_Email_DataTable.Rows.Count
            Dim Personal_Greeting_Yes_No As Integer

            ' If either placeholder appears anywhere in the body, per-recipient substitution is
            ' switched on.
            If InStr(Email_Message_Memory, "[Given]") > 0 Then Personal_Greeting_Yes_No = -1
            If InStr(Email_Message_Memory, "[Surname]") > 0 Then Personal_Greeting_Yes_No = -1
100:        email.Message.From.AsString = Email_Name & " <" & Email_Address & ">"
            email.Message.Subject = Email_Subject
            Me.History_message = Email_Message_Memory
            ' Both branches import the related files. The personalising branch also keeps the
            ' imported HTML in message_Variable and writes it back to Email_Message_Memory. The
            ' per-row reset further down therefore restores the imported body rather than the raw
            ' one.
            If Personal_Greeting_Yes_No = 0 Then
                email.BodyHtmlText = Email_Message_Memory
                email.Message.ImportRelatedFiles(MailBee.Mime.ImportRelatedFilesOptions.Delete)
            Else
                email.BodyHtmlText = Email_Message_Memory
                email.Message.ImportRelatedFiles(MailBee.Mime.ImportRelatedFilesOptions.Delete)
                Me.message_Variable = email.BodyHtmlText
                Me.Message_Variable_Plain_Text = Email_Message_Plain_text_Memory
                Email_Message_Memory = Me.message_Variable
            End If

            ' Email_Priority 0 gives High, 1 gives Normal and 2 gives Lowest. Any other value
            ' leaves the message importance unchanged.
            Select Case Email_Priority
                Case 0
                    email.Message.Importance = MailPriority.High
                Case 1
                    email.Message.Importance = MailPriority.Normal
                Case 2
                    email.Message.Importance = MailPriority.Lowest
            End Select


            ' -1 is VB True. It adds read and receipt confirmations addressed to the sender, plus
            ' delivery notifications for success, failure and delay.
            If Email_Read_Receipt = -1 Then
                email.Message.ConfirmRead = Email_Name & " <" & Email_Address & ">"
                email.Message.ConfirmReceipt = Email_Name & " <" & Email_Address & ">"
                email.DeliveryNotification.NotifyCondition = DsnNotifyCondition.Success Or DsnNotifyCondition.Failure Or DsnNotifyCondition.Delay

            End If

            ' Shared attachments come from Global2_listbox. Any path that no longer exists on disk
            ' is skipped without a message.
            If Global2_listbox.Items.Count > 0 Then
                Dim textpath As String
                For w = 0 To Global2_listbox.Items.Count - 1
                    textpath = Global2_listbox.Items.Item(w).ToString
                    If File.Exists(textpath) Then
                        email.AddAttachment(textpath)
                    End If
                Next
            End If

            Dim cnt_atual As Integer
            cnt_atual = 0
            ProgressBar1.Maximum = cnt
            Dim cnt_done As Integer
            cnt_done = 0
            Dim cnt_of_tonumber As Integer
            cnt_of_tonumber = 0
            ' The array is sized for every grid row plus every CC row and is indexed by grid row.
            ' Unchecked rows therefore leave Nothing entries, which Len treats as empty, and the
            ' CC step later fills those gaps.
            Dim Name_Recipients(Datagridview_Global.RowCount - 1 + CC_Email_DataTable.Rows.Count) As String
            For xxx = 0 To Datagridview_Global.RowCount - 1
                ' Cancelling jumps straight to line1. That skips the trailing batch save and the
                ' CC, tracking and history steps, but the position file is still written and the
                ' form still closes.
                If Me.Cancel_Email = -1 Then
                    pass10 = -1
                    GoTo line1

                End If

                If Datagridview_Global.Item(0, xxx).Value = True Then
                    cnt_atual += 1
                    Done_so_Far.Text = (cnt_atual) & " of " & cnt & " Emails"

                    Done_so_Far.Refresh()
                    Application.DoEvents()

                    ' Create_Method 0 makes one personalised file per recipient. Method 1 gathers
                    ' addresses into To, and any other value gathers them into Bcc.
                    If Create_Method = 0 Then
                        Dim current_file As String
                        current_file = Find_file_Name()
                        ' The Smtp object is reused for every row, so To must be cleared or
                        ' earlier recipients would stay on each new file.
                        email.To.Clear()
                        Dim toemail As String
                        Dim gname As String
                        toemail = Datagridview_Global.Item(3, xxx).Value.ToString
                        gname = Datagridview_Global.Item(2, xxx).Value.ToString & " " & Datagridview_Global.Item(1, xxx).Value.ToString
                        Name_Recipients(xxx) = gname & " (" & toemail & ") "

                        If Len(toemail) > 0 Then
                            email.To.AddFromString(gname & "<" & toemail & ">")

                        End If

                        first = Datagridview_Global.Item(2, xxx).Value.ToString
                        family_Name = Datagridview_Global.Item(1, xxx).Value.ToString
                        ' A name that is empty leaves its placeholder in the text. For example,
                        ' "Dear [Given]" with first name "Ann" becomes "Dear Ann", but with an
                        ' empty first name it stays "Dear [Given]".
                        If Personal_Greeting_Yes_No = -1 Then
                            If Len(first) > 0 Then
                                message_Variable = Replace(message_Variable, "[Given]", first)
                                Message_Variable_Plain_Text = Replace(Message_Variable_Plain_Text, "[Given]", first)
                            End If
                            If Len(family_Name) > 0 Then
                                message_Variable = Replace(message_Variable, "[Surname]", family_Name)
                                Message_Variable_Plain_Text = Replace(Message_Variable_Plain_Text, "[Surname]", family_Name)
                            End If
                            email.BodyHtmlText = message_Variable
                            email.BodyPlainText = Message_Variable_Plain_Text
                        End If
                        ' Hook for per-recipient extras, given the grid row index. It runs after
                        ' the body is set and before the file is saved.
                        Create_Email_attachments(email, xxx)
                        email.Message.SaveMessage(current_file)
                        ' Restores the template so the next recipient's substitution starts from
                        ' unreplaced placeholders.
                        message_Variable = Email_Message_Memory
                        Message_Variable_Plain_Text = Email_Message_Plain_text_Memory
                        cnt_done = cnt_done + 1
                        ProgressBar1.Value = cnt_done
                        Application.DoEvents()
                    Else

                        Dim toemail As String
                        Dim gname As String
                        toemail = Datagridview_Global.Item(3, xxx).Value.ToString
                        gname = Datagridview_Global.Item(2, xxx).Value.ToString & " " & Datagridview_Global.Item(1, xxx).Value.ToString
                        Name_Recipients(xxx) = gname & " (" & toemail & ") "

                        If Len(toemail) > 0 Then
                            If Create_Method = 1 Then
                                email.To.AddFromString(gname & "<" & toemail & ">")
                                cnt_of_tonumber = cnt_of_tonumber + 1
                            Else
                                email.Bcc.AddFromString(gname & "<" & toemail & ">")
                                cnt_of_tonumber = cnt_of_tonumber + 1

                            End If

                        End If
                        ' For example, with an amount of 50, a file is saved on the 50th and the
                        ' 100th address, and To and Bcc are emptied after each save.
                        If Me.Email_Restriction = 1 Then
                            If cnt_of_tonumber >= Me.Email_Restriction_Amount Then

                                Dim current_file As String
                                current_file = Find_file_Name()
                                email.Message.SaveMessage(current_file)
                                cnt_of_tonumber = 0
                                email.To.Clear()
                                email.Bcc.Clear()

                            End If
                        End If

                        cnt_done = cnt_done + 1
                        ProgressBar1.Value = cnt_done
                        Application.DoEvents()
                    End If


                End If
            Next
            ' Saves the last partial group. In the example of 120 addresses with an amount of 50,
            ' this writes the final 20 addresses.
            If Create_Method > 0 And cnt_of_tonumber > 0 Then
                Dim current_file As String
                current_file = Find_file_Name()
                email.Message.SaveMessage(current_file)
            End If

            ' The order matters: the CC step adds its entries to Name_Recipients before the
            ' tracking and history steps list every entry. cnt_done is passed in so the progress
            ' bar carries on from where the main loop stopped.
            Create_CC_emails(email, cnt_done, Name_Recipients, Personal_Greeting_Yes_No)
            Create_tracking_emails(email, cnt_done, Name_Recipients)
            Create_HistoryRecord_of_Email(email, cnt_done, Name_Recipients)
            ' pass10 is set to 0 on a completed run and to -1 on a cancelled one.
            pass10 = 0
line1:
200:
            ' The file is written only if at least one number was handed out. It stores the last
            ' number used, so the next run starts after it.
            If Me.first_time_created = -1 Then
                Dim SW3 As New StreamWriter(Email_Data_Path & "Email_position.dat")
                SW3.Write(Email_position)
                SW3.Close()
                SW3.Dispose()
            End If

            ' Waits until the moment set at the start has passed. The second test ends the wait if
            ' Timer wraps at midnight, since Timer is then far below the target.
            Do Until cnt_new < timer() Or timer() < cnt_new - 2
                Application.DoEvents()
            Loop

            Close() ' FormClosed disposes it once the dialog ends (Mono fails a dialog disposed in Shown)
            Call CursorFree()
        Catch ex As Exception
            Call err("C Email send window shown", ex, "")
            Close() ' FormClosed disposes it once the dialog ends (Mono fails a dialog disposed in Shown)


        End Try

    End Sub
    ''' <summary>
    ''' Adds what is made for one recipient (row x of Datagridview_Global) before the recipient's email is saved: nothing
    ''' here; Email_Create adds the letter and the personal details report that its callers ask for.
    ''' </summary>
    Protected Overridable Sub Create_Email_attachments(ByVal mailer As MailBee.SmtpMail.Smtp, ByVal x As Integer)
    End Sub
    ''' <summary>
    ''' Returns at once when there are no CC rows. Otherwise it takes the composed HTML, optionally
    ''' puts the CC intro text at its start, and saves one file per CC row, placing the address in
    ''' Cc, To or Bcc as the radio buttons choose. Each CC recipient is added to
    ''' Tracking_Name_Memory with a "(CC Email)" mark. The array reference is shared with the
    ''' caller, so the later steps see these entries.
    ''' </summary>
    Sub Create_CC_emails(ByVal mailer As MailBee.SmtpMail.Smtp, ByVal cnt As Integer, ByVal Tracking_Name_Memory() As String, ByVal add_names As Integer)
        Try
            Dim email As String
            Dim first_name As String
            Dim surname As String
            email = ""
            first_name = ""
            surname = ""
            If CC_Email_DataTable.Rows.Count = 0 Then Exit Sub
            ' Clearing the attachments drops anything the per-recipient hook added. Only the
            ' shared list is added back.
            mailer.Message.Attachments.Clear()

            Dim gname As String
            gname = ""


            If Global2_listbox.Items.Count > 0 Then
                Dim textpath As String
                For x = 0 To Global2_listbox.Items.Count - 1
                    textpath = Global2_listbox.Items.Item(x).ToString
                    If File.Exists(textpath) Then
                        mailer.AddAttachment(textpath)
                    End If
                Next
            End If
            Dim message As String

            message = Me.History_message

            mailer.Message.Subject = mailer.Message.Subject

            Email_Tracking_Text.Load(message, StringStreamType.HTMLFormat)
            Call Korean_Conversion(message)
            Email_Tracking_Text.Selection.Start = 0
            Email_Tracking_Text.Selection.FontName = "Arial"
            Email_Tracking_Text.Selection.FontSize = 220

            Email_Tracking_Text.Selection.Bold = True

            ' gname is still empty here, so no text is inserted. The bold setting applies at the
            ' caret only.
            Email_Tracking_Text.Selection.Text = gname
            Email_Tracking_Text.Selection.Bold = False
            Email_Tracking_Text.Selection.FontSize = 220
            Dim position As Integer
            ' Finds the first empty slot in the recipient list. If there is none, position stays 0
            ' and the loop further down walks past the filled entries.
            For kl = 0 To UBound(Tracking_Name_Memory)
                If Len(Tracking_Name_Memory(kl)) = 0 Then
                    position = kl
                    Exit For
                End If
            Next
            Dim message_text_History As String
            message_text_History = Email_Message_Plain_text_Memory


            ' The CC intro goes into both the HTML, through the editor, and the plain text.
            ' Without an intro, the message stays as History_message because the editor is not
            ' saved back.
            If Len(Trim(Email_CC_Control.CC_Message.Text)) > 0 Then
                gname = Trim(Email_CC_Control.CC_Message.Text) & Carriage_R_D

                Email_Tracking_Text.Selection.Text = gname

                Email_Tracking_Text.Save(message, StringStreamType.HTMLFormat)
                message_text_History = gname & Email_Message_Plain_text_Memory
            End If
            Call Korean_Conversion(message)

            Me.Message_Variable_Plain_Text = message_text_History
            Dim put_this_back As String
            put_this_back = message
            Me.message_Variable = message



            mailer.BodyHtmlText = Me.message_Variable
            mailer.BodyPlainText = Me.Message_Variable_Plain_Text
            ' The HTML is read back after the import so that put_this_back holds the imported
            ' body, which restores message_Variable after each CC file.
            mailer.Message.ImportRelatedFiles(MailBee.Mime.ImportRelatedFilesOptions.Delete)
            Me.message_Variable = mailer.BodyHtmlText
            put_this_back = Me.message_Variable
            For z = 0 To CC_Email_DataTable.Rows.Count - 1
                Dim Filenam_ As String
                Filenam_ = Find_file_Name()
                mailer.To.Clear()
                mailer.Bcc.Clear()
                mailer.Cc.Clear()
                first_name = CC_Email_DataTable.Rows(z).Item(1).ToString
                surname = CC_Email_DataTable.Rows(z).Item(0).ToString
                email = CC_Email_DataTable.Rows(z).Item(2).ToString
                Dim combined_name As String
                combined_name = first_name & " " & surname

                ' Each radio button is tested on its own, and the one that is checked decides the
                ' address field.
                If Email_CC_Control.R_Cc.Checked = True Then mailer.Cc.AddFromString(combined_name & "<" & email & ">")
                If Email_CC_Control.R_To.Checked = True Then mailer.To.AddFromString(combined_name & "<" & email & ">")
                If Email_CC_Control.R_Bcc.Checked = True Then mailer.Bcc.AddFromString(combined_name & "<" & email & ">")
                If add_names = -1 Then
                    If Len(first_name) > 0 Then
                        message_Variable = Replace(message_Variable, "[Given]", first_name)
                        Message_Variable_Plain_Text = Replace(Message_Variable_Plain_Text, "[Given]", first_name)
                    End If
                    If Len(surname) > 0 Then
                        message_Variable = Replace(message_Variable, "[Surname]", surname)
                        Message_Variable_Plain_Text = Replace(Message_Variable_Plain_Text, "[Surname]", surname)
                    End If

                    mailer.BodyHtmlText = message_Variable
                    mailer.BodyPlainText = Message_Variable_Plain_Text
                End If


                mailer.Message.SaveMessage(Filenam_)

                message_Variable = put_this_back
                Message_Variable_Plain_Text = message_text_History
                ' If the array has no free slot left, the index goes past its end. The empty Catch
                ' then drops that name from the list, and the CC file is still saved.
                Try
                    Do While Len(Tracking_Name_Memory(position)) > 0
                        position += 1
                    Loop
                    Tracking_Name_Memory(position) = combined_name & " (" & email & ") (CC Email)"
                    position += 1
                Catch ex As Exception
                End Try

                cnt = cnt + 1
                ProgressBar1.Value = cnt
                Application.DoEvents()
            Next
        Catch ex As Exception
            Dim Extra As String = ""
            Call err("Email send create CC emails", ex, Extra)
        End Try
    End Sub

    ''' <summary>
    ''' Builds one body: a bold heading with the creation time, a list of every recipient, and then
    ''' the composed message. It appends " (Tracking Email)" to the subject and saves one file per
    ''' checked tracking row.
    ''' </summary>
    Sub Create_tracking_emails(ByVal mailer As MailBee.SmtpMail.Smtp, ByVal cnt As Integer, ByVal Tracking_Name_Memory() As String)
        Try
            mailer.Message.Attachments.Clear()
            Dim gname As String
            gname = ""


            If Global2_listbox.Items.Count > 0 Then
                Dim textpath As String
                For w = 0 To Global2_listbox.Items.Count - 1
                    textpath = Global2_listbox.Items.Item(w).ToString
                    If File.Exists(textpath) Then
                        mailer.AddAttachment(textpath)
                    End If
                Next
            End If

            Dim message As String

            message = Me.History_message


            ' The suffix is added to whatever subject the Smtp object already holds. The history
            ' step sets the subject back to Email_Subject.
            mailer.Message.Subject = mailer.Message.Subject & " (Tracking Email)"
            Email_Tracking_Text.Load(message, StringStreamType.HTMLFormat)
            Call Korean_Conversion(message)
            Email_Tracking_Text.Selection.Start = 0
            Email_Tracking_Text.Selection.FontName = "Arial"
            Email_Tracking_Text.Selection.FontSize = 220

            Email_Tracking_Text.Selection.Bold = True
            gname = gname & "Tracking Email created and sent to Email Queue at " & Current_Long_Date_Time() & Carriage_R
            gname = gname & Carriage_R
            Email_Tracking_Text.Selection.Text = gname
            Email_Tracking_Text.Selection.Bold = False
            Email_Tracking_Text.Selection.FontSize = 220

            Dim message_text_insert As String

            message_text_insert = gname
            gname = "Emails Sent To -" & Carriage_R
            Dim fos As String

            For kij = 0 To UBound(Tracking_Name_Memory)
                If Len(Tracking_Name_Memory(kij)) > 0 Then
                    ' Replace works in a single pass, so "J.. Smith" becomes "J. Smith", while
                    ' three dots in a row shrink only to two.
                    If InStr(Tracking_Name_Memory(kij), "..") > 0 Then
                        fos = Replace(Tracking_Name_Memory(kij), "..", ".")
                    Else
                        fos = Tracking_Name_Memory(kij)
                    End If
                    gname = gname & fos & Carriage_R
                End If

            Next



            gname = gname & Carriage_R
            Email_Tracking_Text.Selection.Text = gname

            Email_Tracking_Text.Save(message, StringStreamType.HTMLFormat)
            Call Korean_Conversion(message)

            mailer.BodyHtmlText = message
            ' The plain text gets the same heading and recipient list as the HTML, placed before
            ' the composed plain text.
            mailer.BodyPlainText = (message_text_insert) & (gname) & Email_Message_Plain_text_Memory
            mailer.Message.ImportRelatedFiles(MailBee.Mime.ImportRelatedFilesOptions.Delete)
            For x = 0 To Tracking_Datagridview_Global.RowCount - 1
                If Tracking_Datagridview_Global.Item(0, x).Value = True Then
                    Dim current_file As String
                    current_file = Find_file_Name()
                    mailer.To.Clear()
                    mailer.Bcc.Clear()
                    mailer.Cc.Clear()
                    Dim toemail As String
                    Dim tgname As String
                    toemail = Tracking_Datagridview_Global.Rows(x).Cells(3).Value.ToString
                    tgname = Tracking_Datagridview_Global.Rows(x).Cells(2).Value.ToString & " " & Tracking_Datagridview_Global.Rows(x).Cells(1).Value.ToString

                    mailer.To.AddFromString(tgname & "<" & toemail & ">")

                    mailer.Message.SaveMessage(current_file)

                    cnt = cnt + 1

                    ' Clamped because setting a ProgressBar Value above its Maximum throws.
                    If cnt < ProgressBar1.Maximum Then
                        ProgressBar1.Value = cnt
                    Else
                        ProgressBar1.Value = ProgressBar1.Maximum
                    End If
                    Application.DoEvents()

                End If
            Next

        Catch ex As Exception
            Dim Extra As String = ""
            Call err("C Email send create tracking emails", ex, Extra)
        End Try
    End Sub
    ''' <summary>
    ''' Writes one .eml record made of the sending time, the attachments that existed, the full
    ''' recipient list and the composed message. It then trims the history table, adds a row with a
    ''' new id and time, and saves the record to Email_History_Path under that id.
    ''' </summary>
    Private Sub Create_HistoryRecord_of_Email(ByVal mailer As MailBee.SmtpMail.Smtp, ByVal cnt As Integer, ByVal Tracking_Name_Memory() As String)
        Try
            mailer.Message.Attachments.Clear()
            Dim message As String

            message = Me.History_message
            Dim gname As String
            gname = ""

            Email_Tracking_Text.Load(message, StringStreamType.HTMLFormat)
            Email_Tracking_Text.Selection.Start = 0
            Email_Tracking_Text.Selection.FontName = "Arial"
            Email_Tracking_Text.Selection.FontSize = 220
            Email_Tracking_Text.Selection.Italic = False

            Email_Tracking_Text.Selection.Underline = FontUnderlineStyle.WordsOnly
            Email_Tracking_Text.Selection.Bold = False
            gname = gname & "Email Sent at: " & Current_Long_Date_Time() & Carriage_R & Carriage_R

            ' Reused here as a flag: -1 means the attachment heading has not been written yet. It
            ' turns to 0 once a path exists, which also adds a blank line after the list.
            First_time = -1
            If Global2_listbox.Items.Count > 0 Then
                Dim textpath As String
                For w = 0 To Global2_listbox.Items.Count - 1
                    textpath = Global2_listbox.Items.Item(w).ToString
                    If File.Exists(textpath) Then
                        If First_time = -1 Then
                            gname = gname & "Attachments sent with email-" & Carriage_R
                            First_time = 0
                        End If
                        gname = gname & textpath & Carriage_R
                    End If
                Next
            End If
            If First_time = 0 Then gname = gname & Carriage_R


            gname = gname & "Emails Sent To -" & Carriage_R
            For kl = 0 To UBound(Tracking_Name_Memory)
                If Len(Tracking_Name_Memory(kl)) > 0 Then
                    gname = gname & Tracking_Name_Memory(kl) & Carriage_R
                End If
            Next

            gname = gname & Carriage_R


            Email_Tracking_Text.Selection.Text = gname
            Call OpenSE("qry_email_history")
            ' For every row index from 200 to MaxRowSE, the matching .eml file is deleted and the
            ' row is removed. This happens before the new row is added.
            If MaxRowSE > 200 Then
                For x = 200 To MaxRowSE
                    Dim histid As Integer
                    histid = ViewSE("history_id", x)
                    If Dir$(Email_History_Path & Trim(Str(histid)) & ".eml") <> "" Then
                        Kill(Email_History_Path & Trim(Str(histid)) & ".eml")
                    End If
                    DeleteRowSE(x)
                Next
            End If
            Dim hist_id_new As Integer
            ' A history row is added only when get_unique_id returns True. The .eml is then named
            ' from hist_id_new.
            If get_unique_id(hist_id_new, 55) = True Then
                AddRowSE()
                RowDataSE("history_id", hist_id_new)
                RowDataSE("record", Now)
                UpdateRowSE()
            End If

            Call SaveSE()
            ' Resets the subject, which drops the tracking suffix added by the previous step.
            mailer.Subject = Email_Subject
            Email_Tracking_Text.Save(message, StringStreamType.HTMLFormat)
            Call Korean_Conversion(message)
            mailer.BodyHtmlText = message
            mailer.BodyPlainText = Email_Message_Plain_text_Memory

            mailer.To.Clear()
            mailer.Bcc.Clear()
            mailer.Cc.Clear()
            mailer.Message.Attachments.Clear()
            ' Recipients and attachments are cleared, so the history file holds only the record
            ' body and its imported related files.
            mailer.Message.ImportRelatedFiles(MailBee.Mime.ImportRelatedFilesOptions.Delete)

            If File.Exists(Email_Path & PassA & ".eml") Then Kill(Email_Path & PassA & ".eml")
            Dim current_file As String
            current_file = Email_History_Path & Trim(Str(hist_id_new)) & ".eml"

            mailer.Message.SaveMessage(current_file)

        Catch ex As Exception
            Dim Extra As String = ""
            Call err("C Email send create history", ex, Extra)
        End Try
    End Sub
    ''' <summary>
    ''' On the first call it reads the last number from Email_position.dat, or starts at 1 if the
    ''' file is absent. Each call then adds 1 and skips any number whose .Qml file already exists.
    ''' For example, a stored 41 gives "00000042.Qml", or "00000043.Qml" if 42 is taken. Without the
    ''' file, the first name is "00000002.Qml".
    ''' </summary>
    Private Function Find_file_Name() As String
        Dim emailname As String

        If Me.First_time = 0 Then
            If File.Exists(Email_Data_Path & "Email_position.dat") Then
                Dim sr2 As New StreamReader(Email_Data_Path & "Email_position.dat")

                ' The text line is converted to Integer by VB's implicit conversion.
                Me.Email_position = sr2.ReadLine
                sr2.Close()
                sr2.Dispose()
                Me.First_time = -1
            Else
                Me.Email_position = 1
                Me.First_time = -1
            End If
        End If
line1:
        Me.Email_position = Me.Email_position + 1
        If Me.Email_position > 99999999 Then
            Me.Email_position = 1
        End If
        emailname = Email_To_Send_Path & Me.Email_position.ToString(fmt) & ".Qml"
        If File.Exists(emailname) Then
            GoTo line1
        End If
        If Me.first_time_created = 0 Then
            Me.first_time_created = -1
            ' Lower_created_file_number is set once per form, from the first name handed out.
            ' Higher_created_file_number follows every call.
            Lower_created_file_number = Me.Email_position

        End If
        Higher_created_file_number = Me.Email_position
        Find_file_Name = emailname

    End Function

    ''' <summary>
    ''' Disabling the button prevents a second prompt. The main loop notices the flag at its next
    ''' row, and any file already saved stays in the queue.
    ''' </summary>
    Private Sub btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click
        If MsgBox("Do you wish to cancel creating any more emails?", vbQuestion + vbYesNo, Pc) = vbYes Then Me.Cancel_Email = -1 : btn_Cancel.Enabled = False

    End Sub

    Private Sub ProgressBar1_Click(sender As System.Object, e As System.EventArgs) Handles ProgressBar1.Click

    End Sub


End Class
