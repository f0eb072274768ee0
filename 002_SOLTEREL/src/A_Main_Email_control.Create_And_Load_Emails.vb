' Drives the email screen: it loads recipients into a grid, lets one recipient's address be
' edited, inserts merge tags and images into the message editor, and creates the emails. Loading
' hands the form's grid, checkbox and checklist controls to shared globals, runs progress dialogs
' that fill Global_Table, then binds that table and sizes its columns for the individual or family
' layout chosen by family_group. Create_Emails runs a chain of setup and content checks, each of
' which leaves early with a message. It then copies subject, priority, HTML and plain text bodies,
' signature and attachments into shared variables before showing the Email_Create dialog. Dialogs
' report back through shared pass variables (pass1, pass10, PassA and others), so these are set
' just before, and read just after, each ShowDialog call.
Partial Public Class A_Main_Email_control
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' With typ 1, a successful creation sets Auto_Start_Send and calls launch_Queue; with typ 2 it
    ''' refreshes the queue files and tells the user the emails are waiting with a Ready status. Any
    ''' other typ creates the emails with neither follow-up. Every exception raised inside is passed
    ''' to err under the "Email Create" label.
    ''' </summary>
    Private Sub Create_Emails(ByVal typ As Integer)

        Try

            ' When the prayer exchange option is ticked, at least one of entries 1 to 31 of
            ' Exchange_Extra_Prayer must be non-empty; index 0 is not examined. exchange_check
            ' starts at 0 and becomes -1 at the first non-empty entry, so a 0 after the loop means
            ' all 31 are empty.
            If Exchange_Prayer.Checked = True Then
                Dim exchange_check As Integer
                For i = 1 To 31
                    If Len(Exchange_Extra_Prayer(i)) > 0 Then
                        exchange_check = -1
                        Exit For
                    End If
                Next
                If exchange_check = 0 Then
                    MsgBox("You are yet to add Scripture and other prayer topics to the Prayer Calendar", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If
            End If

            ' Check to see if an SMTP server has been entered for the email
            If Len(Smtp_server) = 0 Then
                ' Cloud_Active picks which setup area each message points the user to: 0 means the
                ' local email configuration, and any other value means the cloud guest settings.
                ' The same split repeats in every check below.
                If Cloud_Active = 0 Then
                    MsgBox("Unable to create any emails as the setup of emails has not been completed." & Carriage_R_D &
                           "Please go to the main menu, select Setup- Global Settings – Email Configuration to complete your email setup.", MsgBoxStyle.Information, Pc)
                Else
                    MsgBox("Currently Pastoral Care is in Cloud mode and the SMTP setting is yet to be configured." & Carriage_R_D &
                           "Cloud email settings are configured by choosing the Setup option at the Main Menu then go into Cloud Guest Configuration" & Carriage_R_D &
                           "Cloud is a remote activation which means it requires its own independent email settings", MsgBoxStyle.Information, Pc)
                End If

                Exit Sub
            End If

            ' Next check to see if the authentication has been turned on and if so check that the important information is there.
            If Server_Authentication = -1 Then
                ' puppy becomes -1 if either the user name or the password is empty, so one
                ' message covers both gaps. These checks run only when Server_Authentication is
                ' -1.
                Dim puppy As Integer
                If Len(Mail_User_Name) = 0 Then
                    puppy = -1
                End If
                If Len(Mail_Password) = 0 Then
                    puppy = -1
                End If
                If puppy = -1 Then
                    If Cloud_Active = 0 Then
                        MsgBox("Unable to create any emails because the 'Username' or 'Password has not been entered in the email setup area." & Carriage_R_D &
                               "The email setup area is located by choosing the 'Setup' button at the main menu then choosing 'Global Settings' then you can activate the Email Configuration option", MsgBoxStyle.Information, Pc)
                    Else
                        MsgBox("Currently Pastoral Care is in Cloud mode and is unable to create any emails because the 'Username' or 'Password has not been entered in the Cloud Guest Configuration setup area for Cloud." & Carriage_R_D &
                               "This setup area is located by choosing the 'Setup' button at the main menu then choosing 'Cloud Guest Configurations'", MsgBoxStyle.Information, Pc)
                    End If

                    Exit Sub
                End If
            End If

            ' A zero Port blocks creation only when Auto_Port_SSL is 0; with automatic port
            ' selection a zero port passes this check.
            If Auto_Port_SSL = 0 Then
                If Port = 0 Then
                    If Cloud_Active = 0 Then
                        MsgBox("Unable to create any emails because the 'Port' number has not been entered in the email setup area." & Carriage_R_D &
                               "The email setup area is located by choosing the 'Setup' button at the main menu then choosing 'Global Settings' then you can activate the Email Configuration option", MsgBoxStyle.Information, Pc)
                    Else
                        MsgBox("Currently Pastoral Care is in Cloud mode and is unable to create any emails because the 'Port' number has not been entered in the Cloud Guest Configuration setup area." & Carriage_R_D &
                               "This setup area is located by choosing the 'Setup' button at the main menu then choosing 'Cloud Guest Configurations'", MsgBoxStyle.Information, Pc)
                    End If

                    Exit Sub
                End If
            End If

            ' Check to see if email address has been entered - this is the return email address
            If Len(Email_Address) = 0 Then

                If Cloud_Active = 0 Then
                    MsgBox("Unable to create any emails because the 'Email Address' has not been entered in the email setup area. This is the return email address people get in the emails sent from Pastoral Care." &
                           Carriage_R_D &
                           "The email setup area is located by choosing the 'Setup' button at the main menu then choosing 'Global Settings' then you can activate the Email Configuration option." & Carriage_R_D &
                           "Alternatively an email address can be setup in the security area of Pastoral Care so that a user who logs in can have their own personal email address attached to each email that leaves Pastoral Care.",
                           MsgBoxStyle.Information, Pc)
                Else
                    MsgBox("Currently Pastoral Care is in Cloud mode and is unable to create any emails because the 'Email Address' has not been entered in the Cloud Guest Configuration setup area. This is the return email address people get in the emails sent from Pastoral Care." &
                           Carriage_R_D &
                           "This setup area is located by choosing the 'Setup' button at the main menu then choosing 'Cloud Guest Configuration'",
                           MsgBoxStyle.Information, Pc)
                End If
                Exit Sub
            End If

            ' Check to see if an email name has been entered
            If Len(Email_Name) = 0 Then

                If Cloud_Active = 0 Then
                    MsgBox("Unable to create any emails because the 'Email Name' has not been entered in the email setup area. This is the name of the person sending a email so the people who receive emails know who it is from." &
                           Carriage_R_D &
                           "The email setup area is located by choosing the 'Setup' button at the main menu then choosing 'Global Settings' then you can activate the Email Configuration option." & Carriage_R_D &
                           "Alternatively a person can setup their own name in the security area of Pastoral Care so that a user who logs in can have their own name attached to each email that leaves Pastoral Care.",
                           MsgBoxStyle.Information, Pc)
                Else
                    MsgBox("Currently Pastoral Care is in Cloud mode and is unable to create any emails because the 'Email Name' has not been entered in the Cloud Guest Configuration setup area. This is the name of the person sending a email so the people who receive emails know who it is from." &
                           Carriage_R_D &
                           "The email setup area is located by choosing the 'Setup' button at the main menu then choosing 'Global Settings' then you can activate the Email Configuration option.",
                           MsgBoxStyle.Information, Pc)
                End If

                Exit Sub
            End If

            ' 'To', 'BCC' or 'TO/BCC' or 'TO/CC'
            Dim answer As Integer
            ' Send_Method index 0 sends individual emails. Any higher index sends one email to
            ' many people, where the [Surname] and [Given] tags cannot be filled per person, so
            ' the user must confirm before going on.
            If Send_Method.SelectedIndex > 0 Then
                If InStr(Email_Text.Text, "[Surname]") > 0 Or InStr(Email_Text.Text, "[Given]") > 0 Then
                    answer = MsgBox("You have chosen to send a single email to all selected people using the 'To' or 'Bcc' fields of the email, in this mode the replacement fields Surname & Given will not work, using these replacement fields only work when sending individual emails." & Carriage_R_D &
                                    "Do you wish to continue?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc)
                    If answer = MsgBoxResult.No Then Exit Sub
                End If
            End If

            ' Next check to see if any names have been selected or not
            If Test_Email_Sms_Active <> -1 Then
                ' This check is skipped in test mode (Test_Email_Sms_Active = -1), because
                ' Email_List2 is used as the grid there. Column 0 is the tick box, and choice
                ' stays 0 unless a ticked row is found.
                Dim choice As Integer
                For i = 0 To Email_List.RowCount - 1
                    If Email_List.Item(0, i).Value = True Then
                        choice = -1
                        Exit For
                    End If
                Next
                If choice = 0 Then
                    MsgBox("Currently nobody has been selected to receive this email.", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If
            End If

            ' Ok the email system passes all the preliminary checks so that now we can check the content. 
100:
            ' Start building the actualy email 


            If Len(Trim(Subject.Text)) = 0 Then
                ' The subject is trimmed first, so a subject made only of spaces is rejected and
                ' focus returns to the subject box.
                MsgBox("Please enter a subject for this email before sending it.", MsgBoxStyle.Information, Pc)
                Subject.Focus()
                Exit Sub
            End If


            ' Test to see if any attachements can't be located
            Dim t_send As String
            ' Each attachment path is tested with IO.File.Exists. The first missing file stops
            ' creation, and its path is shown so the user can fix it.
            If Attachment_list.Items.Count > 0 Then
                For i = 0 To Attachment_list.Items.Count - 1
                    t_send = Attachment_list.Items.Item(i).ToString
                    If Not IO.File.Exists(t_send) Then
                        MsgBox("The attachment '" & t_send & " cannot be found on this computer." & Carriage_R_D &
                               "Please remove this attachment or place back the file into the attachment location before creating this email.", MsgBoxStyle.Information, Pc)
                        Exit Sub
                    End If
                Next
            End If


            If Exchange_Prayer.Checked = True Then
                ' The month name and year text come from the combo descriptions, and the month
                ' number is the zero-based index plus one. For example, index 1 with year text
                ' 2024 gives month 2 and DaysInMonth returns 29. If the year text is not numeric,
                ' Val gives 0, DaysInMonth throws, and the outer Catch reports the error.
                Exchange_Prayer_Month = ComboDesc(Prayer_Month, Prayer_Month.SelectedIndex)
                Exchange_Prayer_Month_Number = Prayer_Month.SelectedIndex + 1
                Exchange_Prayer_Year = ComboDesc(Prayer_Year, Prayer_Year.SelectedIndex)
                ' The family total counts every grid row, whether or not it is ticked.
                Exchange_Prayer_Family_Total = Email_List.RowCount

                Dim yearturned As Integer = Val(Exchange_Prayer_Year)
                Dim monthturned As Integer = Prayer_Month.SelectedIndex + 1
                Exchange_Prayer_Month_Number_of_days = Date.DaysInMonth(yearturned, monthturned)

                ' new for exchange - build an ID list to be able to trace sender
                ReDim Exchange_Prayer_Id(Email_List.RowCount - 1)
                For i = 0 To Email_List.RowCount - 1
                    Exchange_Prayer_Id(i) = Val(Email_List.Item(If(family_group = 0, 5, 4), i).Value.ToString)
                Next

            End If

            ' These shared values, together with the two message buffers below, are all set before
            ' Email_Create is shown.
            Email_Subject = Trim(Subject.Text)
            Email_Read_Receipt = ReadReceipt.Checked
            Email_Priority = Email_Priotity.SelectedIndex
            Create_Method = Send_Method.SelectedIndex

            ' Both buffers are emptied and then filled by TXTextControl's Save, once as HTML and
            ' once as plain text. This keeps an HTML body and a plain text body of the same
            ' content.
            Email_Message_Memory = ""
            Email_Message_Plain_text_Memory = ""
            Email_Text.Save(Email_Message_Memory, TXTextControl.StringStreamType.HTMLFormat)
            Email_Text.Save(Email_Message_Plain_text_Memory, TXTextControl.StringStreamType.PlainText)

            ' Next check to see if default signature has been completed - if so add to memory streams after Create system
            If Len(Default_Signature) > 0 Then
                ' Get_Signature_Documents fills the HTML and plain text signatures through ByRef
                ' arguments. Each is appended after the matching body, so the signature always
                ' ends the message.
                Dim t_sig, t_sig_plain As String
                t_sig = ""
                t_sig_plain = ""
                Get_Signature_Documents(t_sig, t_sig_plain, -1)
                Email_Message_Memory += t_sig
                Email_Message_Plain_text_Memory += t_sig_plain
            End If

            ' Send through Korean check to test
            Korean_Conversion(Email_Message_Memory)

            ' Test mode works on the second grid and a normal run on the main grid.
            ' Datagridview_Global and Global2_listbox hand these controls to the shared creation
            ' code.
            If Test_Email_Sms_Active = -1 Then
                Datagridview_Global = Email_List2
            Else
                Datagridview_Global = Email_List
            End If

            Global2_listbox = Attachment_list

            ' pass13 and pass14 are -1/0 flags for the personal details report and the custom
            ' letter. PassH carries the name of the selected letter.
            If Personal_details.Checked = True Then
                pass13 = -1
            Else
                pass13 = 0
            End If
            If custom_Letter.Checked = True Then
                pass14 = -1
                PassH = ListDesc(Email_Letter, -1)
                ' The letter file is expected at Custom_Letter_Path plus the letter name plus
                ' ".CsL". If it is missing, test mode is reset before leaving, so the next run
                ' works on the main grid again.
                If Not IO.File.Exists(Custom_Letter_Path & ListDesc(Email_Letter, -1) & ".CsL") Then
                    MsgBox("The custom letter chosen no longer exists on the system. Please choose another letter before attempting to create emails", MsgBoxStyle.Information, Pc)
                    Test_Email_Sms_Active = 0
                    Exit Sub
                End If
            Else
                pass14 = 0
            End If

            ' Check to see if a letter needs to be used and if so do we need to senese the printer issue
            If custom_Letter.Checked = True Or Personal_details.Checked = True Then
                ' Printer checks apply only when a report must be attached. With exactly two
                ' printers installed, creation stops if the default printer, which a new
                ' PrintDocument reports, has the XPS writer name; with another default printer it
                ' goes on. With no printers installed, creation always stops.
                If System.Drawing.Printing.PrinterSettings.InstalledPrinters.Count() = 2 Then
                    ' having two printers installed one being the xps is not acceptable for Pastoral Care reporting 
                    Dim PrinterDocument As New System.Drawing.Printing.PrintDocument()
                    If PrinterDocument.PrinterSettings.PrinterName = "Microsoft XPS Document Writer" Then
                        MsgBox("Unable to create this email as the email requires a report to be attached to it that cant be created until a printer driver has been installed on this computer." & Carriage_R_D &
                               "At least one external printer driver needs to be installed on this computer, if this computer does not use a printer then search on the internet for 'CutePDF' (www.cutepdf.com), this is a PDF printer driver that creates PDF files, a free version is available for you to download and install" & Carriage_R_D &
                               "Currently you do have installed Microsoft XPS Document Writer driver, this is not suitable for creating Pastoral Care reports.", MsgBoxStyle.Information, Pc)
                        Exit Sub
                    End If
                End If
                If System.Drawing.Printing.PrinterSettings.InstalledPrinters.Count() = 0 Then
                    MsgBox("Unable to create this email as the email requires a report to be attached to it that cant be created until a printer driver has been installed on this computer." & Carriage_R_D &
                           "At least one printer driver needs to be installed on this computer, if this computer does not use a printer then search on the internet for 'CutePDF' (www.cutepdf.com), this is a PDF printer driver that creates PDF files, a free version is available for you to download and install", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If
            End If

            ' Exchange Server Test
            If Email_Sender_Setup() = True Then
                Exit Sub
            End If

            CursorBusy()

            ' Get email administration ready
            pass10 = 0
            ' pass10 is cleared just before the dialog, and a non-zero value afterward means
            ' creation was cancelled. Any emails made before the cancel remain in the queue, and
            ' Check_for_Queue_files is called on both paths.
            Email_Create.ShowDialog()
            email_Sent = 0
            If pass10 = 0 Then
                If typ = 1 Then
                    Auto_Start_Send = 1
                    launch_Queue()
                End If
                If typ = 2 Then
                    Check_for_Queue_files()
                    ' Network non-zero adds a note that the queued emails exist only on this
                    ' computer.
                    If Network = 0 Then
                        MsgBox("The emails have been created and sent to the email 'Queue' ready to be dispatched, they have been marked with a 'Ready' status." & Carriage_R_D &
                               "To dispatch them press the 'Queue' button.", MsgBoxStyle.Information, Pc)
                    Else
                        MsgBox("The emails have been created and sent to the email 'Queue' ready to be dispatched, they have been marked with a 'Ready' status." & Carriage_R_D &
                               "To dispatch them press the 'Queue' button." & Carriage_R_D &
                               "PLEASE NOTE - The emails created reside on this local computer, not on the network server, to access these emails waiting to be sent they must be accessed from this computer only", MsgBoxStyle.Information, Pc)

                    End If
                End If
            Else
                Check_for_Queue_files()
                MsgBox("Email creation has been canceled." & Carriage_R_D &
                           "The emails created up to the point of cancellation are now sitting in the email 'Queue'", MsgBoxStyle.Information, Pc)

            End If
            ' Test mode is cleared after a finished or cancelled creation. The early exits above
            ' leave it as it was, except the missing custom letter exit.
            Test_Email_Sms_Active = 0
        Catch ex As Exception
            Dim strResume As String = ""
            err("Email Create", ex, strResume, 0)
        End Try
    End Sub
    Private Sub btn_up_Click(sender As Object, e As EventArgs) Handles btn_up.Click
        ' Passes the Order checklist to the shared Move_Up helper; the If has an empty body, so
        ' nothing further happens here whatever the helper returns.
        If Move_Up(Order) = True Then
        End If
    End Sub
    Private Sub btn_down_Click(sender As Object, e As EventArgs) Handles btn_down.Click
        ' Passes the Order checklist to the shared Move_Down helper; as with the up button, the
        ' returned value leads to no further action.
        If Move_Down(Order) = True Then
        End If
    End Sub

    Private Sub Hidden_Email_CheckedChanged(sender As Object, e As EventArgs) Handles Hidden_Email.CheckedChanged

    End Sub

    ''' <summary>
    ''' Hands the grid, checkboxes and Order checklist to Email_Lists through shared globals.
    ''' list_Family_Mode is 1 for family mode (family_group -1) and 2 otherwise, and the dialog's
    ''' choice flows back through the same globals.
    ''' </summary>
    Private Sub btn_List_Click(sender As Object, e As EventArgs) Handles btn_List.Click
        Try

            Datagridview_Global = Email_List
            Global_Email_Hidden_Checkbox = Hidden_Email
            Global_Email_Surname_Checkbox = Other_Surname

            If family_group = -1 Then list_Family_Mode = 1 Else list_Family_Mode = 2

            Global_Checklist = Order

            email_list_hidden = Hidden_Email.Checked
            email_list_other_surname = Other_Surname.Checked

            Email_Lists.ShowDialog()

            ' pass1 = 1 means a list was chosen. Only then are the grid and checkbox references
            ' taken back; the dialog is disposed either way.
            If pass1 = 1 Then
                ' The caption shows the chosen list name from PassA. The form's grid and checkbox
                ' fields are then replaced with whatever references the dialog left in the
                ' globals.
                Text = "Email List Loaded: " + PassA
                Email_List = Datagridview_Global
                Hidden_Email = Global_Email_Hidden_Checkbox
                Other_Surname = Global_Email_Surname_Checkbox

                ' loading_list stays -1 while the mode radio buttons are set and returns to 0
                ' afterward. family_group is brought in line with the mode the list returned.
                loading_list = -1

                If list_Family_Mode = 1 Then
                    family_group = -1
                    Mode_Family.Checked = True
                Else
                    family_group = 0
                    mode_individual.Checked = True
                End If

                loading_list = 0

                ' by_pass_reset -1 makes the load routine skip its Build_Master_Table_Progress
                ' step and caption reset, so the chosen list is reloaded as-is. The flag goes back
                ' to 0 once the load returns.
                by_pass_reset = -1
                ToolStripButton_Load_Click(sender, Dummy)
                by_pass_reset = 0
            End If
            ' Email_Lists is disposed whether or not a list was chosen.
            Email_Lists.Dispose()

        Catch ex As Exception
            Dim strResume As String = ""
            err("Email List Launch", ex, strResume, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Loads recipients: nothing is loaded unless test_order finds a ticked Order item, and in that
    ''' case the cursor is freed before leaving. Errors free the cursor and go to err under "Email
    ''' Load".
    ''' </summary>
    Private Sub ToolStripButton_Load_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton_Load.Click
        Try
            CursorBusy()
            If test_order() = 0 Then CursorFree() : Exit Sub
            ' Clear any existing table - occurs when the load button is pressed again
            Dim columnsData As New DataTable

            If by_pass_reset = 0 Then
                ' On a normal load, Email_Mode 5 and Format_Progress_Run 1 are set and the caption
                ' is restored before the master table progress dialog runs. A reload from a saved
                ' list skips this whole step.
                Email_Mode = 5 ' Email mode -load new data
                Text = Original_caption
                Format_Progress_Run = 1
                Build_Master_Table_Progress.ShowDialog()
            End If

            ' pass1 carries the current family or individual mode into the loading dialogs.
            pass1 = family_group

            ' Column clearing sits in its own Try so a failure here is ignored and the load
            ' carries on. Clear_Table follows, and the globals are refreshed with this form's
            ' controls.
            Try
                Global_Table.Columns.Clear()
            Catch ex As Exception
                ' no columns to clear
            End Try
            Clear_Table()
            Global_Checklist = Order
            Global_Email_Hidden_Checkbox = Hidden_Email
            Global_Email_Surname_Checkbox = Other_Surname
            Reveal_None_Data = No_Email_address.Checked

            ' The duplicate option is handed to the load only for the duration of
            ' Email_Load_Progress and reset to 0 afterward. Reveal_None_Data likewise follows the
            ' no-email-address checkbox.
            Dont_Load_Duplicate_Email = Duplicate_Email.Checked

            Email_Load_Progress.ShowDialog()

            Dont_Load_Duplicate_Email = 0 ' reset base value
            Email_List.DataSource = Global_Table
            ' pass2, left by the load dialog, is shown as the tag amount.
            Tag_Amount.Text = pass2

            If Email_List.RowCount > 0 Then
                ' A non-empty result sets email_Sent to -1, and column 0 gets a checkbox cell
                ' template so rows can be ticked.
                email_Sent = -1
                ' Mark this button as loaded so that the create box can be launched
                Dim Yep As New DataGridViewCheckBoxColumn(False)
                Email_List.Columns(0).CellTemplate = Yep.CellTemplate
                ' False converts to 0 here, so this branch is the individual layout (family_group
                ' 0). It uses ten columns, 0 to 9, and shows only columns 0 to 4. The family
                ' layout uses nine columns, 0 to 8, and shows only columns 0 to 3.
                If family_group = False Then

                    Email_List.Columns(0).Width = 50
                    Email_List.Columns(1).Width = 125
                    Email_List.Columns(2).Width = 175
                    Email_List.Columns(3).Width = 175
                    Email_List.Columns(4).Width = 442
                    Email_List.Columns(5).Width = 200
                    Email_List.Columns(5).Visible = False ' Phone
                    Email_List.Columns(6).Width = 200
                    Email_List.Columns(6).Visible = False ' ID
                    Email_List.Columns(7).Width = 200
                    Email_List.Columns(7).Visible = False ' Family
                    Email_List.Columns(8).Width = 200
                    Email_List.Columns(8).Visible = False ' Parent
                    Email_List.Columns(9).Width = 200
                    Email_List.Columns(9).Visible = False ' Notes
                Else
                    Email_List.Columns(0).Width = 50
                    Email_List.Columns(1).Width = 125
                    Email_List.Columns(2).Width = 250
                    Email_List.Columns(3).Width = 540
                    Email_List.Columns(4).Width = 200
                    Email_List.Columns(4).Visible = False ' ID
                    Email_List.Columns(5).Width = 200
                    Email_List.Columns(5).Visible = False ' Family
                    Email_List.Columns(6).Width = 200
                    Email_List.Columns(6).Visible = False ' Parent
                    Email_List.Columns(7).Width = 200
                    Email_List.Columns(7).Visible = False ' Notes
                    Email_List.Columns(8).Width = 200
                    Email_List.Columns(8).Visible = False ' Other_Surname

                End If
                btn_tag.Enabled = True
                btn_untag.Enabled = True
                btn_edit.Enabled = True
                Email_List.Enabled = True
                turn_records_on()
                Tag_Amount.Enabled = True
                Tag_label.Enabled = True
            Else
                ' With no rows, the change handler for the current mode runs again. The tag, edit
                ' and record controls are then disabled, so nothing can act on an empty grid.
                If family_group = -1 Then Mode_Family_CheckedChanged(sender, Dummy) Else mode_individual_CheckedChanged(sender, Dummy)

                btn_tag.Enabled = False
                btn_untag.Enabled = False
                btn_edit.Enabled = False
                Email_List.Enabled = False
                turn_records_off()
                Tag_Amount.Enabled = False
                Tag_label.Enabled = False
            End If
            CursorFree()
        Catch ex As Exception
            Dim strResume As String = ""
            CursorFree()
            err("Email Load", ex, strResume, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Returns -1 at the first checked Order item. Otherwise, including when the list is empty, it
    ''' shows a message and returns False, which becomes 0, the value the load routine tests for.
    ''' </summary>
    Function test_order() As Integer
        ' Tests to see if at least one of the group of data fields has been enabled
        For x = 0 To Order.Items.Count - 1
            If Order.GetItemChecked(x) = True Then
                test_order = -1
                ' found one so exit
                Exit Function
            End If
        Next
        ' if it has found a value then it would have been skipped - in this case no values at all so exit
        MsgBox("Unable to load in any files until you 'Check' at least one email option to load in", MsgBoxStyle.Information, Pc)
        test_order = False
    End Function
    ''' <summary>
    ''' Reads the current row according to the layout. Individual mode takes the address from column
    ''' 4, a name from columns 3 and 2 joined by a space, and a number from column 5. Family mode
    ''' takes columns 3, 2 and 4. If no row is current, CurrentRow is Nothing and the exception goes
    ''' to err.
    ''' </summary>
    Private Sub btn_edit_Click(sender As Object, e As EventArgs) Handles btn_edit.Click

        Try
            If Email_List.CurrentRow.Index = -1 Then
                MsgBox("Please select which email address that you would like to edit first.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            If family_group = 0 Then
                PassA = Email_List.Item(4, Email_List.CurrentRow.Index).Value
                PassB = Email_List.Item(3, Email_List.CurrentRow.Index).Value & " " & Email_List.Item(2, Email_List.CurrentRow.Index).Value
                pass2 = Val(Email_List.Item(5, Email_List.CurrentRow.Index).Value)
            Else
                PassA = Email_List.Item(3, Email_List.CurrentRow.Index).Value
                PassB = Email_List.Item(2, Email_List.CurrentRow.Index).Value
                pass2 = Val(Email_List.Item(4, Email_List.CurrentRow.Index).Value)
            End If
            ' An empty address is replaced by placeholder text before the edit dialog opens.
            If Len(PassA) = 0 Then
                PassA = "No email address entered yet"
            End If

            ' pass1 is cleared before the dialog, and -1 afterward means the edit was saved.
            ' PassA, PassB, pass2 and pass3 are then written back into the same row.
            pass1 = 0

            Email_Edit_Address.ShowDialog()
            If pass1 = -1 Then
                ' Individual methods need to be passed as per the select 
                If family_group = 0 Then ' Individual

                    ' Individual rows take the extra values in columns 7 and 8, and family rows
                    ' take them in columns 6 and 7. Column 1 receives PassB in both layouts.
                    Email_List.Item(4, Email_List.CurrentRow.Index).Value = PassA
                    Email_List.Item(1, Email_List.CurrentRow.Index).Value = PassB
                    Email_List.Item(7, Email_List.CurrentRow.Index).Value = pass2
                    Email_List.Item(8, Email_List.CurrentRow.Index).Value = pass3
                Else

                    Email_List.Item(3, Email_List.CurrentRow.Index).Value = PassA
                    Email_List.Item(1, Email_List.CurrentRow.Index).Value = PassB
                    Email_List.Item(6, Email_List.CurrentRow.Index).Value = pass2
                    Email_List.Item(7, Email_List.CurrentRow.Index).Value = pass3
                End If
            End If

        Catch ex As Exception
            Dim strResume As String = ""
            err("Edit email button", ex, strResume, 0)
        End Try
    End Sub

    Private Sub ToolStripButton_Given_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Given.Click
        ' Replaces the current selection with the [Given] tag. This is one of the two tags the
        ' multi-recipient warning looks for.
        Email_Text.Selection.Text = "[Given]"
        Email_Text.Focus()
    End Sub

    Private Sub ToolStripButton_Surname_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Surname.Click
        ' Replaces the current selection with the [Surname] tag, the other tag the multi-recipient
        ' warning looks for.
        Email_Text.Selection.Text = "[Surname]"
        Email_Text.Focus()
    End Sub

    Private Sub ToolStripButton3_Image_Click(sender As Object, e As EventArgs) Handles ToolStripButton3_Image.Click
        Email_Image.ShowDialog()
        ' pass1 0 from the image dialog means cancel. Otherwise PassA holds the image file path,
        ' and the image is inserted inline as a character, left aligned.
        If pass1 = 0 Then Exit Sub
        Dim rtf_image_email As New TXTextControl.Image() With {
                .FileName = PassA
                }
        Email_Text.Images.Add(rtf_image_email, TXTextControl.HorizontalAlignment.Left, -1, TXTextControl.ImageInsertionMode.AsCharacter)
    End Sub

    Private Sub TextColourToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TextColourToolStripMenuItem.Click
        ' Set_TextControl_Colour mode 0 sets the text colour; the background handler below uses
        ' mode 1.
        Set_TextControl_Colour(Email_Text, 0)
        Email_Text.Focus()
    End Sub

    Private Sub TextBackgroundColourToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TextBackgroundColourToolStripMenuItem.Click
        Set_TextControl_Colour(Email_Text, 1)
        Email_Text.Focus()
    End Sub

    Private Sub ToolStripButton1_Clear_Click(sender As Object, e As EventArgs) Handles ToolStripButton1_Clear.Click
        ' After confirmation, only the read receipt, report and letter options, subject,
        ' attachments and body are cleared. Priority and send method keep their values.
        If MsgBox("Please confirm that you wish to clear this email", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc) = MsgBoxResult.Yes Then
            ReadReceipt.Checked = False
            Personal_details.Checked = False
            custom_Letter.Checked = False
            Subject.Text = ""
            Attachment_list.Items.Clear()
            btn_Remove.Enabled = False
            Email_Text.Text = ""
            Email_Text.Focus()
        End If

    End Sub


End Class
