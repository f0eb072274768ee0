' Builds a batch of outgoing e-mail messages and saves each one as a numbered .Qml file in the
' send folder, while a progress bar and counter label show how far it has got. Load picks the
' sender name and address, and Shown does all the work. Shown builds one message per checked row
' of the main grid, then calls the CC, tracking and history steps in that order. All steps reuse
' one MailBee Smtp object, so the subject, body and attachments left by one step carry into the
' next unless that step resets them. Find_file_Name hands out the file numbers, and Shown saves
' the last number used to Email_position.dat so the next run carries on from it. The Cancel button
' sets a flag that the main loop checks before each row.
Imports TXTextControl
Imports MailBee
Imports MailBee.Mime
Imports MailBee.SmtpMail

Public Class Pickup_Plus_Bulk_Email_Create

    Private Sub Email_Send_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' once the dialog ends: Mono fails a dialog disposed in Load or Shown
    End Sub

    ''' <summary>
    ''' Format for the queue file number: 42 becomes "00000042", and the optional decimals add
    ''' nothing to a whole number.
    ''' </summary>
    Dim fmt As String = "00000000.##"
    ''' <summary>
    ''' Shared by two steps: Find_file_Name treats 0 as "position not yet read from disk", and the
    ''' history step reuses it as a first-attachment flag.
    ''' </summary>
    Dim First_time As Integer
    ''' <summary>
    ''' Last queue number handed out; it is read from Email_position.dat on first use and written
    ''' back when the form finishes.
    ''' </summary>
    Dim Email_position As Integer
    Dim Email_Address As String
    Dim Email_Name As String
    Dim Email_Delay As Integer
    Dim Email_Delay_Email As String
    Dim Email_delay_Time As Integer
    Dim Email_Restriction As Integer
    Dim Email_Restriction_Amount As Integer
    Dim message_Variable As String
    Dim Message_Variable_Plain_Text As String
    ''' <summary>
    ''' Becomes -1 once the first file name is chosen, so the lowest number is recorded only once
    ''' and the position file is only rewritten when something was created.
    ''' </summary>
    Dim first_time_created As Integer
    ''' <summary>
    ''' Set to -1 by the Cancel button and checked at the start of each main-grid row.
    ''' </summary>
    Dim Cancel_Email As Integer

    Public Sub New()

        ' This call scales the Form to the screen resolution and Windows font scaling.
        Call Scale_Mode_Auto_Set(Me)
        ' ***** Code in here will run BEFORE the UI widgets are initialized with their design-time values *****
        InitializeComponent()
        ' ***** Code in here will run AFTER the UI widgets are initialized with their design-time values *****
        Call Scale_Mode_Rescale_Set(Me)
    End Sub

    ''' <summary>
    ''' Resets the run counters and picks the sender. The setup table or cloud settings are used
    ''' first, then any alternative address or name, then a one-off manual sender, which overrides
    ''' both.
    ''' </summary>
    Private Sub Email_Send_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Cancel_Email = 0
            Visitation_Email_Sent = -1
            Lower_created_file_number = 0
            Higher_created_file_number = 0
            ' With cloud off, a non-empty alternative address or name takes precedence over the
            ' stored setup values, and each of the two is chosen on its own.
            If Cloud_Active = 0 Then
                Call OpenGSV("Tbl_Email_Setup")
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

            ' The manual flag is cleared straight away, so the manual sender applies to this
            ' window only.
            If Manual_Email_Sender_Entering = -1 Then
                Manual_Email_Sender_Entering = 0
                Email_Name = Manual_Email_Name
                Email_Address = Manual_Email_Sender
            End If

        Catch ex As Exception
            Call err("Roster Reminder Email Send Window Load", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Does the whole batch as soon as the form appears, then closes it. Any exception is reported
    ''' through err, and the form is closed as well.
    ''' </summary>
    Private Sub Email_Send_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            ' Lets the form paint before the long, busy-cursor work starts.
            Application.DoEvents()

            Call CursorBusy()

            MailBee.Global.LicenseKey = Mailbee_license
            Dim smtp As New SmtpMail.Smtp
            Dim Mail_Data_File_Path As String = Left1(Email_Current_Edit_Path, Len(Email_Current_Edit_Path) - 1)
            ' ImportRelatedFiles resolves images referenced in the HTML body against this folder,
            ' so they are embedded in each saved message.
            smtp.Message.Builder.RelatedFilesFolder = Mail_Data_File_Path

            message_Variable = ""
            Dim saveFile As String = ""

            ' Start value for the wait at the end. The form stays open until the timer moves past
            ' this value, or falls below the start value.
            Dim cnt As Integer = CommonFunction.timer()
            cnt = cnt + 1


            Dim To_Attachment() As String
            Dim Attachedname As String
            Dim Name_from_list As String
            Dim Results_table As Integer
            Dim b As String

            'Loop to display number of emails
            Dim Number_of_emails As Integer
            ' The total is checked main-grid rows, plus tracking rows whose first cell is -1, plus
            ' every CC row. It becomes the progress bar maximum.
            For x As Integer = 0 To Datagridview_Global.RowCount - 1
                If Datagridview_Global.Item(0, x).Value = True Then
                    Number_of_emails += 1
                End If
            Next
            'Add the tracking emails
            For x As Integer = 0 To Tracking_Datagridview_Global.Rows.Count - 1
                If Tracking_Datagridview_Global.Rows(x).Cells(0).Value = -1 Then
                    Number_of_emails += 1
                End If
            Next
            Number_of_emails += CC_Email_DataTable.Rows.Count


100:
            ' From, subject and body are set once and shared by every main-grid message; only the
            ' recipient changes per row.
            smtp.Message.From.AsString = Email_Name & " <" & Email_Address & ">"
            smtp.Message.Subject = Email_Subject

            smtp.BodyHtmlText = Email_Message_Memory
            smtp.Message.ImportRelatedFiles(ImportRelatedFilesOptions.SkipExistingFiles)
            smtp.Message.ImportRelatedFiles(ImportRelatedFilesOptions.SkipExistingFiles)
            smtp.Message.Importance = MailPriority.Normal
            ' A value of -1 asks for read and receipt confirmations sent back to the sender, plus
            ' delivery notices on failure, success and delay.
            If Email_Read_Receipt = -1 Then
                smtp.Message.ConfirmRead = Email_Name & " <" & Email_Address & ">"
                smtp.Message.ConfirmReceipt = Email_Name & " <" & Email_Address & ">"
                smtp.DeliveryNotification.NotifyCondition = DsnNotifyCondition.Failure Or DsnNotifyCondition.Success Or DsnNotifyCondition.Delay
            End If

            ' Attachment paths that no longer exist are skipped without warning, so messages are
            ' still created without them.
            If Email_Attachments.Attachment_list.Items.Count > 0 Then
                For Count As Integer = 0 To Email_Attachments.Attachment_list.Items.Count - 1
                    Attachedname = Email_Attachments.Attachment_list.Items.Item(Count).ToString
                    If IO.File.Exists(Attachedname) Then
                        smtp.AddAttachment(Attachedname)
                    End If
                Next
            End If


            Dim CounterA As Integer = 0
            ProgressBar1.Maximum = Number_of_emails
            Dim CounterB As Integer = 0
            Dim Total_count As Integer = 0
            Dim FA_lastname As String = ""
            Dim address As String = ""
            Dim to_name As String = ""
            Dim saveFile_created As String = ""

            ' Holds one "name (address)" line per recipient for the tracking and history text. It
            ' is indexed by grid row, so unchecked rows leave empty slots that the CC step fills
            ' later.
            ReDim To_Attachment(0 To (Datagridview_Global.RowCount - 1) + CC_Email_DataTable.Rows.Count)
            For Results_table = 0 To Datagridview_Global.RowCount - 1
                ' Cancelling jumps past the CC, tracking and history steps but still saves the
                ' queue position. pass10 is set to -1 to show the run was cut short.
                If Cancel_Email = -1 Then
                    pass10 = -1
                    GoTo 200
                End If
                If Datagridview_Global.Item(0, Results_table).Value = True Then
                    CounterA = CounterA + 1
                    Done_so_Far.Text = CounterA & " of " & Number_of_emails & " Emails"
                    Done_so_Far.Refresh()
                    Application.DoEvents()


                    saveFile_created = Find_file_Name()

                    smtp.To.Clear()
                    ' The send option decides which grid columns hold the address and names.
                    ' Options 0 and 1 read the address from column 3 and option 2 from column 2,
                    ' and the first name always sits two columns after the last name or one before
                    ' it.
                    Select Case Pickup_Adult_Send_option
                        Case 0
                            address = Datagridview_Global.Item(3, Results_table).Value.ToString
                            FA_lastname = Datagridview_Global.Item(2, Results_table).Value.ToString
                            to_name = Datagridview_Global.Item(1, Results_table).Value.ToString & " " & FA_lastname
                        Case 1
                            address = Datagridview_Global.Item(3, Results_table).Value.ToString
                            FA_lastname = Datagridview_Global.Item(4, Results_table).Value.ToString
                            to_name = Datagridview_Global.Item(5, Results_table).Value.ToString & " " & FA_lastname

                        Case 2
                            address = Datagridview_Global.Item(2, Results_table).Value.ToString
                            FA_lastname = Datagridview_Global.Item(3, Results_table).Value.ToString
                            to_name = Datagridview_Global.Item(4, Results_table).Value.ToString & " " & FA_lastname
                    End Select
                    To_Attachment(Results_table) = to_name & " (" & address & ")"
                    ' A row with an empty address still produces a saved message, only with no To
                    ' recipient.
                    If Len(address) > 0 Then
                        smtp.To.AddFromString(to_name & "<" & address & ">")
                    End If
                    ' Each message goes to its own file, named by Find_file_Name, in the send
                    ' folder.
                    smtp.Message.SaveMessage(saveFile_created)
                    CounterB = CounterB + 1
                    ProgressBar1.Value = CounterB
                    Application.DoEvents()
                End If
            Next

            ' Cycle loops to create Tracking email and CC emails
            If Create_Method > 0 And Total_count > 0 Then
                saveFile_created = Find_file_Name()
                smtp.Message.SaveMessage(saveFile_created)
            End If

            ' CounterB is passed by value, so the CC and tracking steps each count on from the
            ' main-grid total. Their own increments don't carry back or across.
            Call Create_CC_emails(smtp, CounterB, To_Attachment)
            Call Create_tracking_emails(smtp, CounterB, To_Attachment)
            Call Create_HistoryRecord_of_Email(smtp, CounterB, To_Attachment)

            pass10 = 0

200:
            'Saving Email_position.dat in current /data directory.

            If first_time_created = -1 Then
                ' Only written when at least one file was created. The next run then starts
                ' numbering after the last number used here.
                Dim objWriter As New System.IO.StreamWriter(Email_Data_Path & "Email_position.dat")
                objWriter.Write(Email_position)
                objWriter.Close()
                objWriter.Dispose()
            End If


            ' Keeps the window visible until the timer has moved past the value taken at the
            ' start.
            Do Until cnt < CommonFunction.timer() Or CommonFunction.timer() < cnt - 1
                Application.DoEvents()
            Loop
            Me.Close()
            CursorFree()
        Catch ex As Exception
            Dim fin As String = ""
            Call err("Pickup Email Email send window shown", ex, fin, 0)
            Me.Close()
        End Try
    End Sub



    ''' <summary>
    ''' Makes one message per CC row. Each uses the CC attachment list and the original body, with
    ''' the optional CC note placed at the top, and the recipient goes into To, Cc and/or Bcc as the
    ''' radio buttons say. It returns at once when there are no CC rows.
    ''' </summary>
    Public Sub Create_CC_emails(mailer As SmtpMail.Smtp, cnt As Integer, Tracking_Name_Memory() As String)
        Try
            Dim First_Name As String
            First_Name = ""
            Dim To_address As String = ""
            'Insert CC email loop after end loop

            If CC_Email_DataTable.Rows.Count = 0 Then GoTo End_all_CC

            ' Drops the attachments left from the main messages, so CC messages carry only the
            ' files in the CC list.
            mailer.Message.Attachments.Clear()

            Dim CC_message As String = ""

            Dim CC_Name As String

            If Global2_listbox.Items.Count > 0 Then
                For Count As Integer = 0 To Global2_listbox.Items.Count - 1
                    CC_Name = Global2_listbox.Items.Item(Count).ToString
                    If IO.File.Exists(CC_Name) Then
                        mailer.AddAttachment(CC_Name)
                    End If
                Next
            End If

            Dim CC_Message_RTF As String = Email_Message_Memory
            Dim LastName As String
            Dim Name_String As String
            Dim Saving_File_Name As String

            mailer.Message.Subject = mailer.Message.Subject

            ' The HTML body goes into the text control so text can be put at its start, with the
            ' selection at position 0.
            Email_Tracking_Text.Load(CC_Message_RTF, StringStreamType.HTMLFormat)

            Call Korean_Conversion(CC_Message_RTF)

            Email_Tracking_Text.Selection.Start = 0
            Email_Tracking_Text.Selection.FontName = "Arial"
            Email_Tracking_Text.Selection.FontSize = 220
            Email_Tracking_Text.Selection.Bold = True

            Email_Tracking_Text.Selection.Text = CC_message
            Email_Tracking_Text.Selection.Bold = False
            Email_Tracking_Text.Selection.FontSize = 220
            Dim Position_of_Tracking As Integer
            ' Finds the first empty slot in the recipient array. With slots 0 and 2 filled and
            ' slot 1 empty, CC names go into 1, then 3, because the loop below steps over filled
            ' slots.
            For counterA = 0 To UBound(Tracking_Name_Memory)
                If Len(Tracking_Name_Memory(counterA)) = 0 Then
                    Position_of_Tracking = counterA
                    Exit For
                End If
            Next

            Dim Plain_Text_Message As String = Email_Message_Plain_text_Memory

            ' A non-empty CC note is put at the start of the HTML body and also before the
            ' plain-text body, followed by a line break.
            If Len(Trim(Email_CC_Control.CC_Message.Text)) > 0 Then
                CC_message = Trim(Email_CC_Control.CC_Message.Text) & Carriage_R_D
                Email_Tracking_Text.Selection.Text = CC_message
                Email_Tracking_Text.Save(CC_Message_RTF, StringStreamType.HTMLFormat)
                Plain_Text_Message = CC_message & Email_Message_Plain_text_Memory
            End If

            Call Korean_Conversion(CC_Message_RTF)

            Message_Variable_Plain_Text = Plain_Text_Message
            message_Variable = CC_Message_RTF
            mailer.BodyHtmlText = message_Variable
            mailer.BodyPlainText = Message_Variable_Plain_Text
            mailer.Message.ImportRelatedFiles(ImportRelatedFilesOptions.SkipExistingFiles)

            ' Every message shares the body set above; only the recipients and the file name
            ' change.
            For x_created = 0 To CC_Email_DataTable.Rows.Count - 1

                ' This code is responible for creating an email message.
                Saving_File_Name = Find_file_Name()
                mailer.To.Clear()
                mailer.Bcc.Clear()
                mailer.Cc.Clear()

                LastName = CC_Email_DataTable.Rows(x_created).Item(1).ToString


                First_Name = CC_Email_DataTable.Rows(x_created).Item(0).ToString


                To_address = CC_Email_DataTable.Rows(x_created).Item(2).ToString

                Name_String = LastName & " " & First_Name

                ' The radio buttons decide whether the recipient goes into Cc, To or Bcc.
                If Email_CC_Control.R_Cc.Checked = True Then
                    mailer.Cc.AddFromString(Name_String & "<" & To_address & ">")
                End If

                If Email_CC_Control.R_To.Checked = True Then
                    mailer.To.AddFromString(Name_String & "<" & To_address & ">")
                End If

                If Email_CC_Control.R_Bcc.Checked = True Then
                    mailer.Bcc.AddFromString(Name_String & "<" & To_address & ">")
                End If

                mailer.Message.SaveMessage(Saving_File_Name)

                ' Running past the end of the array is caught and ignored, so the message has
                ' already been saved even when its name can't be recorded.
                Try
                    Do While Len(Tracking_Name_Memory(Position_of_Tracking)) > 0
                        Position_of_Tracking = Position_of_Tracking + 1
                    Loop
                    Tracking_Name_Memory(Position_of_Tracking) = Name_String & " (" & To_address & ") (CC Email)"
                    Position_of_Tracking = Position_of_Tracking + 1
                Catch ex As Exception

                End Try


                cnt = cnt + 1
                ProgressBar1.Value = cnt
                Application.DoEvents()
            Next
End_all_CC:
        Catch ex As Exception
            Dim fin As String = ""
            err("Email send create CC emails", ex, fin, 0)
        End Try



    End Sub

    ''' <summary>
    ''' Makes one message per checked tracking row. The body is the original message with a bold
    ''' header giving the time and a list of every recipient. Attachments are not reset here, so
    ''' these messages carry the CC attachments if CC messages were made, otherwise the main ones.
    ''' </summary>
    Public Sub Create_tracking_emails(mailer As SmtpMail.Smtp, cnt As Integer, Tracking_Name_Memory() As String)

        Try
            Dim M_name_of_text As String = ""
            ' The suffix stays on the shared mailer until the history step sets the subject back
            ' to Email_Subject.
            mailer.Message.Subject = mailer.Message.Subject & " (Tracking Email)"
            Email_Tracking_Text.Load(Email_Message_Memory, StringStreamType.HTMLFormat)
            Call Korean_Conversion(Email_Message_Memory)
            Email_Tracking_Text.Selection.Start = 0
            Email_Tracking_Text.Selection.FontName = "Arial"
            Email_Tracking_Text.Selection.FontSize = 220
            Email_Tracking_Text.Selection.Bold = True

            M_name_of_text = M_name_of_text & "Tracking Email created and sent to Email Queue at " & Current_Long_Date_Time() & Carriage_R
            M_name_of_text = M_name_of_text & Carriage_R
            Email_Tracking_Text.Selection.Text = M_name_of_text
            Email_Tracking_Text.Selection.Bold = False
            Email_Tracking_Text.Selection.FontSize = 220
            Dim message_Plain_Text As String = M_name_of_text
            M_name_of_text = "Emails Sent To -" & Carriage_R
            ' Empty slots left by unchecked rows are skipped, so the list holds only real
            ' recipients.
            For counterA = 0 To UBound(Tracking_Name_Memory)
                If Len(Tracking_Name_Memory(counterA)) > 0 Then
                    M_name_of_text = M_name_of_text & Tracking_Name_Memory(counterA) & Carriage_R
                End If
            Next
            M_name_of_text = M_name_of_text & Carriage_R
            Email_Tracking_Text.Selection.Text = M_name_of_text
            Email_Tracking_Text.Save(message_Variable, StringStreamType.HTMLFormat)
            Call Korean_Conversion(message_Variable)

            mailer.BodyHtmlText = message_Variable
            mailer.BodyPlainText = message_Plain_Text & M_name_of_text & Email_Message_Plain_text_Memory
            Dim Saving_File_Name As String
            Dim address As String
            Dim Name_String As String

            ' Rows build the name as column 2, then column 1, and take the address from column 3.
            For x_created = 0 To Tracking_Datagridview_Global.RowCount - 1
                If Tracking_Datagridview_Global.Item(0, x_created).Value = True Then

                    ' This code is responible for creating an email message.
                    Saving_File_Name = Find_file_Name()
                    mailer.To.Clear()
                    mailer.Bcc.Clear()
                    mailer.Cc.Clear()

                    address = Tracking_Datagridview_Global.Rows(x_created).Cells(3).Value.ToString
                    Name_String = Tracking_Datagridview_Global.Rows(x_created).Cells(2).Value.ToString & " " & Tracking_Datagridview_Global.Rows(x_created).Cells(1).Value.ToString
                    mailer.To.AddFromString(Name_String & "<" & address & ">")
                    mailer.Message.SaveMessage(Saving_File_Name)
                    cnt = cnt + 1
                    ' The value is capped at Maximum, because a ProgressBar throws when Value goes
                    ' past it.
                    If cnt < ProgressBar1.Maximum Then
                        ProgressBar1.Value = cnt
                    Else
                        ProgressBar1.Value = ProgressBar1.Maximum
                    End If
                    Application.DoEvents()
                End If
            Next

        Catch ex As Exception
            Dim fin As String = ""
            err("Pickup Email send create tracking emails", ex, fin, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Saves an archive copy of the e-mail to the history folder. It holds a summary (send time,
    ''' the attachments still on the mailer, and the recipient list) followed by the original body.
    ''' It also trims old history rows and their .eml files and adds a database row for this send.
    ''' </summary>
    Private Sub Create_HistoryRecord_of_Email(mailer As SmtpMail.Smtp, cnt As Integer, Tracking_Name_Memory() As String)
        Try
            Dim M_name_of_text As String = ""
            Email_Tracking_Text.Load(Email_Message_Memory, StringStreamType.HTMLFormat)

            Email_Tracking_Text.Selection.Start = 0
            Email_Tracking_Text.Selection.FontName = "Arial"
            Email_Tracking_Text.Selection.FontSize = 220
            Email_Tracking_Text.Selection.Italic = False
            Email_Tracking_Text.Selection.Underline = FontUnderlineStyle.NoUnderline
            Email_Tracking_Text.Selection.Bold = False


            M_name_of_text = M_name_of_text & "Email Sent at: " & Current_Long_Date_Time() & Carriage_R
            M_name_of_text = M_name_of_text & Carriage_R
            Dim attachment As MailBee.Mime.Attachment
            ' Set to -1 so the "Attachments sent" heading is written only before the first
            ' attachment. It becomes 0 once any attachment has been listed, which adds a blank
            ' line after the list.
            First_time = -1
            For Each attachment In mailer.Message.Attachments
                If First_time = -1 Then
                    M_name_of_text = M_name_of_text & "Attachments sent with email-" & Carriage_R
                    First_time = 0
                End If

                M_name_of_text = M_name_of_text + attachment.Filename + Carriage_R
            Next
            If First_time = 0 Then
                M_name_of_text = M_name_of_text & Carriage_R
            End If
            M_name_of_text = M_name_of_text & "Emails Sent To -" & Carriage_R
            For counterA = 0 To UBound(Tracking_Name_Memory)
                If Len(Tracking_Name_Memory(counterA)) > 0 Then
                    M_name_of_text = M_name_of_text & Tracking_Name_Memory(counterA) & Carriage_R
                End If
            Next
            M_name_of_text = M_name_of_text & Carriage_R
            Email_Tracking_Text.Selection.Text = M_name_of_text

            'Delete old history
            Dim Row_Count As Integer
            Dim history_data As Integer
            Call OpenSE("qry_email_history")
            ' Keeps the history bounded: when the count is over 200, rows from index 200 up to
            ' MaxRowSE (for example 200 to 205) lose their .eml files and are deleted.
            If MaxRowSE > 200 Then
                For x = 200 To MaxRowSE
                    history_data = CInt(ViewSE("history_id", x))
                    If Dir(Email_History_Path & Trim(Str(history_data)) & ".eml", FileAttribute.Normal) <> "" Then
                        Kill(Email_History_Path & Trim(Str(history_data)) & ".eml")
                    End If
                    DeleteRowSE(x)

                Next
            End If
            ' A row is added only when get_unique_id returns -1. Row_Count then supplies both the
            ' history_id and the .eml file name, and a failing SaveSE is ignored.
            If get_unique_id(Row_Count, 55) = -1 Then
                AddRowSE()
                RowDataSE("history_id", (Row_Count))
                RowDataSE("record", Now())
                UpdateRowSE()
            End If
            Try
                SaveSE()
            Catch ex As Exception
            End Try

            ' Puts back the plain subject, which the tracking step had given a suffix, and clears
            ' recipients and attachments so the archive copy has neither.
            mailer.Subject = Email_Subject

            Email_Tracking_Text.Save(message_Variable, StringStreamType.HTMLFormat)
            Call Korean_Conversion(message_Variable)
            mailer.BodyHtmlText = message_Variable
            mailer.BodyPlainText = Email_Message_Plain_text_Memory
            mailer.To.Clear()
            mailer.Bcc.Clear()
            mailer.Cc.Clear()
            mailer.Message.Attachments.Clear()
            mailer.Message.ImportRelatedFiles(ImportRelatedFilesOptions.SkipExistingFiles)

            If System.IO.File.Exists(Email_Path & PassA & ".eml") Then
                Kill(Email_Path & PassA & ".eml")
            End If

            ' Str puts a leading space before a positive number and Trim removes it, so 57 gives
            ' "57.eml".
            Dim saveFile As String = Email_History_Path & Trim(Str(Row_Count)) & ".eml"

            mailer.Message.SaveMessage(saveFile)
        Catch ex As Exception
            Dim fin As String = ""
            err("Pickup Email send create history", ex, fin, 0)
        End Try


    End Sub
    ''' <summary>
    ''' Returns the next free file path in the send folder. On its first call it reads the stored
    ''' position, or starts at 1 if there is no file. Each call moves one past the last number,
    ''' wraps above 99999999 back to 1, and steps over numbers whose .Qml file already exists.
    ''' </summary>
    Private Function Find_file_Name() As String
        Dim Mine As String
        Dim saveFile As String
        If First_time = 0 Then
            ' Reading happens once per form, because First_time is then set to -1.
            If IO.File.Exists(Email_Data_Path & "Email_position.dat") Then
                Dim objreader As New System.IO.StreamReader(Email_Data_Path & "Email_position.dat")
                Email_position = objreader.ReadLine
                objreader.Close()
                objreader.Dispose()
            Else
                Email_position = 1
            End If
            First_time = -1

        End If
NewPositionFound:
        ' With 41 stored, the first name tried is "00000042.Qml"; if that file exists, 43 is tried
        ' next, and so on.
        Email_position = Email_position + 1
        If Email_position > 99999999 Then
            Email_position = 1
        End If

        Mine = Email_To_Send_Path & Email_position.ToString(fmt) & ".Qml"
        If IO.File.Exists(Mine) Then GoTo NewPositionFound
        ' The lowest number is recorded once per run, and the highest is updated on every call.
        ' Together they mark the range of files this run created.
        If first_time_created = 0 Then
            first_time_created = -1
            Lower_created_file_number = Email_position
        End If

        Higher_created_file_number = Email_position
        saveFile = Mine
        Return saveFile
    End Function

    ''' <summary>
    ''' After a Yes, the button is disabled so the question can't be asked again. The DoEvents calls
    ''' in the loops let this click be handled while messages are still being built.
    ''' </summary>
    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        If MsgBox("Do you wish to cancel creating any more emails?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc) = MsgBoxResult.Yes Then
            Cancel_Email = -1
            btn_Cancel.Enabled = False
        End If
    End Sub

    Private Sub ProgressBar1_Click(sender As Object, e As EventArgs) Handles ProgressBar1.Click

    End Sub
End Class
