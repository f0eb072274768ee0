' Email and SMS work on the main menu, split across the group, address, quick email and SMS tabs.
' Each button handler checks the current selection and a Secure_Test or lock result first. It then
' passes its inputs to a modal dialog through shared globals (pass1, pass2, PassA, Email_Mode,
' Sms_Mode) and calls Top_Window(Me) once the dialog closes. Quick email loads the SMTP settings,
' builds the recipient table, saves the message body and starts the email queue with those same
' settings. The SMS tab keeps the character and message counts current as text changes, and it
' blocks keys and placeholders the message cannot hold.
Imports System.Data.OleDb
Imports System.Runtime.InteropServices
Imports System.Security.Principal
Imports System.IO
Imports System.Drawing.Printing
Imports System.Text.RegularExpressions
Imports System.Math
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms.DataVisualization.Charting
Imports TXTextControl
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Export.Pdf
Imports GrapeCity.ActiveReports.Export.Pdf.Section
Imports GrapeCity.ActiveReports.Document

Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

#Region "Begin"

#End Region
#Region "Group Tab"

    ''' <summary>
    ''' Runs whenever the filter selection changes: it blanks the portrait images, reloads the
    ''' address book and then saves the chosen index to a file in local_setting_path. Errors are
    ''' skipped only when Developer_Edition is 0; otherwise they surface.
    ''' </summary>
    Private Sub Address_Book_Filter_KeyPress(sender As Object, e As EventArgs) Handles Address_book_Filter1.SelectedIndexChanged
        If Developer_Edition = 0 Then On Error Resume Next

        Call Address_book_Blank_Photos(Me.family_portrait, Me.Portrait_background)


        Call load_address_book()

        ' The file holds only the index, so each write overwrites the previous value rather than
        ' appending to it.
        Dim writer_Family = New StreamWriter(local_setting_path & "Main_Menu_Family.Dat")
        writer_Family.Write(Me.Address_book_Filter1.SelectedIndex)
        writer_Family.Close()
        writer_Family.Dispose()


        ' Address_Book_Position is set only after the file write, so with errors skipped it is
        ' still updated even if the write failed.
        Address_Book_Position = Me.Address_book_Filter1.SelectedIndex

    End Sub

    Private Sub btn_group_edit_Click(sender As Object, e As EventArgs) Handles btn_group_edit.Click
        Try
            ' Editing needs at least one group in the list, so an empty Group_List stops before
            ' any lock is taken.
            If Group_List.Items.Count = 0 Then
                MsgBox("Unable to edit any groups until you first create a group by choosing the 'Setup' area then 'Family File'", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            ' A return of -1 from confirm_area_not_locked stops the edit before any group state is
            ' captured.
            If confirm_area_not_locked(2, 1) = -1 Then Exit Sub

            ' The description and IDs are put into globals before the dialog opens, so Group_Edit
            ' reads the selection as it stood when the button was clicked.
            Group_List_Description = ListDesc(Group_List, -1)
            Group_choice_ID = CInt(ComboItemD(Group_Choice, -1))
            Group_List_id = CInt(ListItemD(Group_List, -1))
            ' pass1 is reset to 0 so that only a -1 set during this dialog session triggers the
            ' reload below.
            pass1 = 0
            Dim edit_group_unlock_setting As Integer
            ' Group_Edit_Lock and Group_Edit_UNLock share edit_group_unlock_setting and bracket
            ' the modal dialog, so the unlock runs once the dialog has closed.
            Group_Edit_Lock(edit_group_unlock_setting)
            Group_Edit.ShowDialog()
            Call Top_Window(Me)
            Call Group_Edit_UNLock(edit_group_unlock_setting)
            'after the group edit has been closed the people_group_listbox must be updated with any changes
            If pass1 = -1 Then
                ' last_selection is set to -2 before load_group_people receives it, so the reload
                ' does not start from the earlier selection value.
                last_selection = -2
                Dim group_selection As Integer = ComboItemD(Group_Choice, -1)
                load_group_people(Group_Total, address2, group_selection, Group_people, Group_List, btn_group_edit, last_selection)
            End If
        Catch ex As Exception
            err("Main Menu group edit click", ex, "", 0)
        End Try
    End Sub


#End Region
#Region "Address Tab"

    Private Sub btn_address_email_Click(sender As Object, e As EventArgs) Handles btn_address_email.Click
        Try
            If Address_Book.SelectedIndex = -1 Then
                MsgBox("Please select the family you wish to send an email to.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            ' Secure_Test(30) is the gate for all the email buttons here; any positive result ends
            ' the click silently.
            If Secure_Test(30) > 0 Then Exit Sub

            pass1 = 0
            ' Email_Mode 3 together with the family's display text in PassA and its ID in pass2
            ' gives the email dialog one family as the target. The group email path uses mode 1
            ' and sets no ID.
            Email_Mode = 3
            PassA = Address_Book.SelectedItem.ToString
            pass2 = CInt(ListItemD(Address_Book, -1))
            B_Flexible_Email_Control.ShowDialog()

        Catch ex As Exception
            err("Main Menu btn address email click", ex, "", 0)
        End Try
    End Sub

    Private Sub btn_address_open_Click(sender As Object, e As EventArgs) Handles btn_address_open.Click
        Try
            If Address_Book.SelectedIndex > -1 Then
                ' The file is opened only when Family_File_security returns -1; any other value
                ' does nothing and shows no message.
                If Family_File_security() = -1 Then
                    CursorBusy()

                    Call clear_all()
                    ' pass1 = 2 and the family ID in pass2 must be set before
                    ' Open_Family_File_For_Edit, which is handed only the form. clear_all runs
                    ' first so that fields from any earlier family are emptied.
                    pass1 = 2
                    pass2 = CInt(ListItemD(Address_Book, -1))

                    Open_Family_File_For_Edit(Me)


                End If
            End If
        Catch ex As Exception
            err("Main Menu address open", ex, "", 0)
        End Try
    End Sub

#End Region
#Region "Group Email Tab"

    Private Sub btn_group_email_Click(sender As Object, e As EventArgs) Handles btn_group_email.Click
        Try
            ' The security test runs before the selection checks here, the reverse of the
            ' single-family email button, so a blocked user sees no selection prompt.
            If Secure_Test(30) > 0 Then Exit Sub
            If Group_List.SelectedIndex = -1 Then
                MsgBox("Please select which group you would like to send email to first.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            If Group_people.Items.Count = 0 Then
                MsgBox("No people exist in this group for sending an email to.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            ' Group_Choice values 11 and 12 set pass1 to -1 and all others set it to 0. The SMS
            ' and map buttons branch on the same two values.
            If ComboItemD(Group_Choice, -1) = 12 Or ComboItemD(Group_Choice, -1) = 11 Then
                pass1 = -1
            Else
                pass1 = 0
            End If
            Email_Mode = 1
            PassA = Group_List.SelectedItem.ToString
            B_Flexible_Email_Control.ShowDialog()
            Call Top_Window(Me)
        Catch ex As Exception
            err("Main Menu group email click", ex, "", 0)
        End Try
    End Sub

#End Region
#Region "Address Tab"

    Private Sub btn_group_map_Click(sender As Object, e As EventArgs) Handles btn_group_map.Click
        Try
            If Group_people.SelectedIndex = -1 Then
                MsgBox("Please select the person you wish to view mapping with.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            If Group_people.SelectedIndex > -1 Then
                ' For Group_Choice 11 or 12 the person ID comes from the item's main data; for
                ' other choices it is read from column 1 of the item through ListItemD2.
                If ComboItemD(Group_Choice, -1) = 12 Or ComboItemD(Group_Choice, -1) = 11 Then
                    pass2 = ListItemD(Group_people, -1)
                Else
                    pass2 = ListItemD2(Group_people, 1, -1)
                End If
            End If

            Mapping_Control.ShowDialog()
            Call Top_Window(Me)
        Catch ex As Exception
            err("Main Menu group map click", ex, "", 0)
        End Try
    End Sub

#End Region
#Region "Stat Tab"

    Private Sub List_Name_DoubleClick(sender As Object, e As EventArgs) Handles Email_List_Name.DoubleClick
        If Me.Email_List_Name.SelectedIndex = -1 Then
            MsgBox("Please select a list to display first", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If

        Email_Main_Menu_List_display.ShowDialog()
        Call Top_Window(Me)
    End Sub

    Private Sub List_Name_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Email_List_Name.SelectedIndexChanged

    End Sub

    Private Sub btn_send_Click(sender As Object, e As EventArgs) Handles btn_send.Click
        Try
            If Secure_Test(30) > 0 Then Exit Sub

            Dim Server As String = ""

            Dim Port As Integer
            Dim Username As String = ""
            Dim password As String = ""
            Dim SSL, Active, Receipt_Method, Pop_Port, Pop_SSL, Pop_Inbox_Timer_Interval, Timer_c, Pop_Email_Checkbox, Pop_Delete_Limit As Integer
            Dim retry_count As Integer
            Dim Sender_Mixed As String = ""
            Dim Pop_Username As String = ""
            Dim Pop_Password As String = ""
            Dim sender_Name As String = ""

            ' Every setting is returned through ByRef arguments. The same set of values is passed
            ' again unchanged to Activate_Email_Queue at the end, so the queue uses the settings
            ' checked here.
            Call Load_In_Server_Details(Server, Port, Username, password, SSL, Active, Receipt_Method, Pop_Port, Pop_SSL, Pop_Inbox_Timer_Interval, Timer_c, Sender_Mixed, Pop_Username, Pop_Email_Checkbox, Pop_Password, sender_Name, Pop_Delete_Limit, retry_count)

            ' An empty server name means email is not set up. The message shown depends on
            ' Cloud_Active, since cloud mode keeps its own SMTP settings.
            If Len(Server) = 0 Then
                If Cloud_Active = 0 Then
                    MsgBox("Unable to create any emails as the setup of emails has not been completed." & Carriage_R_D & "Please go to the main menu, select Setup- Global Settings – Email Configuration to complete your email setup.", MsgBoxStyle.Information, Pc)
                Else
                    MsgBox("Currently Pastoral Care is in Cloud mode and the SMTP setting is yet to be configured." & Carriage_R_D & "Cloud email settings are configured by choosing the Setup option at the Main Menu then go into Cloud Guest Configuration" & Carriage_R_D & "Cloud is a remote activation which means it requires its own independent email settings", MsgBoxStyle.Information, Pc)
                End If
                Exit Sub
            End If

            If Me.Email_List_Name.SelectedIndex = -1 Then
                MsgBox("Please select which List of people you wish to send an email to", MsgBoxStyle.Information, Pc)
                Me.Email_List_Name.Focus()
                Exit Sub
            End If

            If Len(Trim(Me.Subject.Text)) = 0 Then
                MsgBox("Please enter the Subject title to go out with the email", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            ' Both global checkboxes point to Dummy_checkbox because quick email has no hidden or
            ' surname options of its own on this tab.
            Global_Email_Hidden_Checkbox = Dummy_checkbox
            Global_Email_Surname_Checkbox = Dummy_checkbox
            Global2_listbox.Items.Clear()

            ' load_Email_List returns -1 to abort. The ID comes from the list's item data at the
            ' selected index, which the check above guarantees is not -1.
            If load_Email_List(CInt(ListItemD(Me.Email_List_Name, Me.Email_List_Name.SelectedIndex))) = -1 Then
                Exit Sub
            End If
            ' list_Family_Mode 1 sets pass1 to -1 and any other value sets 0, the same flag form
            ' that the group email button uses.
            If list_Family_Mode = 1 Then
                pass1 = -1
            Else
                pass1 = 0
            End If
            Email_Mode = 4
            Email_Load_Progress.ShowDialog()
            Call Top_Window(Me)
            ' Global_Table is bound to the grid only after the progress dialog has closed, and
            ' Datagridview_Global then points at that grid.
            Me.Email_List.DataSource = Global_Table
            Datagridview_Global = Me.Email_List
            Email_Subject = Trim(Me.Subject.Text)
            Email_Read_Receipt = 0
            Email_Priority = 1
            Create_Method = 0
            Email_Message_Memory = ""
            Email_Message_Plain_text_Memory = ""

            ' The editor content is saved twice, as HTML and as plain text. Korean_Conversion is
            ' then applied only to the HTML copy.
            Me.Email_Text.Save(Email_Message_Memory, TXTextControl.StringStreamType.HTMLFormat)

            Me.Email_Text.Save(Email_Message_Plain_text_Memory, TXTextControl.StringStreamType.PlainText)

            Call Korean_Conversion(Email_Message_Memory)
            ' Tracking records are loaded before Email_Create opens and the control is disposed
            ' after it closes, so the tracking control stays live only while the create dialog is
            ' open.
            email_Tracking_Control.load_Records()

            ' A quick email attaches no letter or personal details report (Email_Create makes them for pass14 and pass13).
            pass13 = 0 : pass14 = 0
            Email_Create.ShowDialog()

            Call Top_Window(Me)

            ' The grid is unbound before the queue starts, so Global_Table is no longer shown once
            ' sending begins.
            Call Clear_Table()                      'remove bound table from display
            email_Tracking_Control.Dispose()


            Email_Module.Activate_Email_Queue(1, Server, Port, Username, password, SSL, Active, Receipt_Method, Pop_Port, Pop_SSL, Pop_Inbox_Timer_Interval, Timer_c, Sender_Mixed, Pop_Username, Pop_Email_Checkbox, Pop_Password, sender_Name, Pop_Delete_Limit, retry_count)


        Catch ex As Exception
            Dim locationx = ""
            err("Quick Emails", ex, locationx, 0)
        End Try
    End Sub
    Sub Clear_Table()

        ' Errors are skipped so that each unbinding step still runs even if an earlier one fails.
        On Error Resume Next

        Me.Email_List.Columns.Clear()
        Me.Email_List.DataBindings.Clear()
        Me.Email_List.DataSource = Nothing
        Me.Email_List.DataMember = Nothing
    End Sub

    Private Sub ToolStripButton_Given_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Given.Click

        ' Inserts the placeholder at the caret, replacing any selected text, and returns focus so
        ' typing can continue.
        Email_Text.Selection.Text = "[Given]"
        Email_Text.Focus()
    End Sub

    Private Sub ToolStrip3_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ToolStrip3.ItemClicked

    End Sub

    Private Sub ToolStripButton_Surname_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Surname.Click

        Email_Text.Selection.Text = "[Surname]"
        Email_Text.Focus()
    End Sub

    Private Sub menu_List1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles menu_List1.SelectedIndexChanged

    End Sub

    Private Sub ToolStripMenuItem_Groups_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Groups.Click

        Group_Activate()

    End Sub

    Private Sub TextControl_Click(sender As Object, e As EventArgs) Handles TextControl.Click

    End Sub

    Private Sub btn_address_map_Click(sender As Object, e As EventArgs) Handles btn_address_map.Click
        Try
            If Address_Book.SelectedIndex = -1 Then
                MsgBox("Please select the family you wish to view mapping with.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            PassA = Address_Book.SelectedItem.ToString
            pass2 = CInt(ListItemD(Address_Book, -1))

            Mapping_Control.ShowDialog()
            Call Top_Window(Me)
        Catch ex As Exception
            err("Main Menu address map click", ex, "", 0)
        End Try
    End Sub

#End Region
#Region "SMS Tab"

    Private Sub btn_address_sms_Click(sender As Object, e As EventArgs) Handles btn_address_sms.Click
        Try
            If Address_Book.SelectedIndex = -1 Then
                MsgBox("Please select the family you wish to send a SMS message to.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            If Secure_Test(45) > 0 Then Exit Sub
            pass1 = 0
            Sms_Mode = 3
            PassA = Address_Book.SelectedItem.ToString
            pass2 = CInt(ListItemD(Address_Book, -1))
            B_Flexible_Sms_Control.ShowDialog()
            Call Top_Window(Me)
        Catch ex As Exception
            err("Main Menu address book sms click", ex, "", 0)
        End Try
    End Sub

    Private Sub btn_group_sms_Click(sender As Object, e As EventArgs) Handles btn_group_sms.Click
        Try
            If Secure_Test(45) > 0 Then Exit Sub
            If Group_List.SelectedIndex = -1 Then
                MsgBox("Please select which group you would like to send an SMS message to first.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            If Group_people.Items.Count = 0 Then
                MsgBox("No people exist in this group for sending a SMS message to.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            If ComboItemD(Group_Choice, -1) = 12 Or ComboItemD(Group_Choice, -1) = 11 Then
                pass1 = -1
            Else
                pass1 = 0
            End If
            Sms_Mode = 1
            PassA = Group_List.SelectedItem.ToString
            B_Flexible_Sms_Control.ShowDialog()
            Call Top_Window(Me)
        Catch ex As Exception
            err("Main Menu group SMS click", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Every text change recounts characters and messages, so the labels always follow the current
    ''' text.
    ''' </summary>
    Private Sub Sms_Text_Changed(sender As Object, e As EventArgs) Handles Sms_Text.Changed
        Call Work_Out_Txt_Costs()
    End Sub

    Private Sub Sms_Text_Click(sender As Object, e As EventArgs) Handles Sms_Text.Click

    End Sub

    ''' <summary>
    ''' Each time an image is created, every image in the SMS editor is removed, which keeps the
    ''' message text only. Any failure during removal is ignored.
    ''' </summary>
    Private Sub Sms_Text_ImageCreated(sender As Object, e As ImageEventArgs) Handles Sms_Text.ImageCreated
        Try
            Dim imageEnu = Me.Sms_Text.Images.GetEnumerator()
            Dim i As Integer

            For i = 0 To Me.Sms_Text.Images.Count - 1
                imageEnu.MoveNext()

                Dim txtImage As TXTextControl.Image
                txtImage = CType(imageEnu.Current, TXTextControl.Image)
                Me.Sms_Text.Images.Remove(txtImage)
            Next
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Sms_Text_KeyDown(sender As Object, e As KeyEventArgs) Handles Sms_Text.KeyDown
        ' Enter is suppressed at KeyDown, and the KeyPress handler below also turns carriage
        ' return into a null character, so line breaks cannot enter the message either way.
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
        End If
    End Sub
    Private Sub Sms_Text_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Sms_Text.KeyPress
        If e.KeyChar = Chr(13) Then e.KeyChar = Chr(0)
        If e.KeyChar = Chr(9) Then e.KeyChar = Chr(0)
        ' Plus, square brackets and backslash are dropped as they are typed. The [Given] and
        ' [Surname] placeholders can therefore only come in through the toolbar buttons, which set
        ' the selection text directly.
        If e.KeyChar = "+"c Then e.KeyChar = Chr(0)
        If e.KeyChar = "["c Then e.KeyChar = Chr(0)
        If e.KeyChar = "\"c Then e.KeyChar = Chr(0)
        If e.KeyChar = "]"c Then e.KeyChar = Chr(0)
        ' The length is checked before the typed key lands, so text of 765 trimmed characters
        ' still accepts one more key, reaching 766, and every key after that is blocked. Backspace
        ' (Chr(8)) always passes so the message can be shortened.
        If Len(Trim(Me.Sms_Text.Text)) > 765 Then
            MsgBox("You have reached the maximum amount of characters that you can send at once in a SMS", vbOKOnly + vbInformation, Pc)
            If e.KeyChar <> Chr(8) Then e.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub TabPage6_Click(sender As Object, e As EventArgs) Handles TabPage6.Click

    End Sub

    Public Sub Work_Out_Txt_Costs()
        Try
            Dim Sms_message As String
            Dim GSM_Num As Integer
            Sms_message = Trim(Me.Sms_Text.Text)

            ' The label's own text serves as the state. It switches to the estimate wording when
            ' any of the four placeholders is present, and back only when all four are gone.
            If Label_Label_Characters.Text = "Characters :" Then
                If InStr(Sms_message, "[Given]") > 0 Or InStr(Sms_message, "[Surname]") > 0 Or InStr(Sms_message, "<Family Name>") > 0 Or InStr(Sms_message, "<Roster>") > 0 Then
                    Label_Label_Characters.Text = "Est. Characters:"
                    label_label_Txt.Text = "Est. Txt Messages :"
                End If
            Else
                If InStr(Sms_message, "[Given]") = 0 And InStr(Sms_message, "[Surname]") = 0 And InStr(Sms_message, "<Family Name>") = 0 And InStr(Sms_message, "<Roster>") = 0 Then
                    Label_Label_Characters.Text = "Characters :"
                    label_label_Txt.Text = "Txt Messages :"
                End If
            End If

            ' Length is taken after Trim, so leading and trailing spaces are not counted. For
            ' example, 160 characters give 1 message, 161 give 2, 306 give 2 and 307 give 3. Each
            ' band after the first holds 153 characters, so 765 (5 × 153) is the most that still
            ' counts as 5. Above 765 the same 153 characters per extra text continues.
            GSM_Num = (Len(Sms_message))
            ' Empty text shows 0 for both counts.
            If GSM_Num = 0 Then
                Me.label_Txt.Text = 0
                Me.Label_Characters.Text = 0
            ElseIf GSM_Num < 161 Then
                Me.label_Txt.Text = 1
                Me.Label_Characters.Text = (GSM_Num)
            ElseIf GSM_Num > 153 And GSM_Num < 307 Then
                Me.label_Txt.Text = 2
                Me.Label_Characters.Text = (GSM_Num)
            ElseIf GSM_Num > 306 And GSM_Num < 460 Then
                Me.label_Txt.Text = 3
                Me.Label_Characters.Text = (GSM_Num)
            ElseIf GSM_Num > 459 And GSM_Num < 613 Then
                Me.label_Txt.Text = 4
                Me.Label_Characters.Text = (GSM_Num)
            ElseIf GSM_Num > 612 And GSM_Num < 766 Then
                Me.label_Txt.Text = 5
                Me.Label_Characters.Text = (GSM_Num)
            Else
                ' For example, 800 characters give Ceiling(800 / 153) = Ceiling(5.23) = 6
                ' messages.
                Me.label_Txt.Text = Math.Ceiling(GSM_Num / 153)
                Me.Label_Characters.Text = (GSM_Num)
            End If
60:
        Catch ex As Exception
            Dim locationx = ""
            err("Main Menu work out sms costs", ex, locationx, 0)
        End Try
    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Sms_Text.Selection.Text = "[Given]"
        Sms_Text.Focus()

    End Sub

    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        Sms_Text.Selection.Text = "[Surname]"
        Sms_Text.Focus()
    End Sub

    Private Sub ToolStripButton1_Clear_Click(sender As Object, e As EventArgs) Handles ToolStripButton1_Clear.Click
        ' The text is cleared only on an explicit Yes; any other answer leaves it unchanged.
        If MsgBox("Please confirm that you wish to clear this SMS message", vbQuestion + vbYesNo, Pc) <> vbYes Then Exit Sub
        Me.Sms_Text.Text = ""
        Me.Sms_Text.Focus()
    End Sub

    Private Sub Schedule_CheckedChanged(sender As Object, e As EventArgs) Handles Schedule.CheckedChanged
        ' The date and time pickers can be used only while Schedule is checked.
        If Schedule.Checked = True Then
            Schedule_Pick_Time.Enabled = True
            Schedule_Pick_Date.Enabled = True
        Else
            Schedule_Pick_Time.Enabled = False
            Schedule_Pick_Date.Enabled = False
        End If
    End Sub

    Private Sub Sms_List_Name_DoubleClick(sender As Object, e As EventArgs) Handles Sms_List_Name.DoubleClick
        If Me.Sms_List_Name.SelectedIndex = -1 Then
            MsgBox("Please select a list to display first", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If

        Sms_Main_Menu_List_display.ShowDialog()
        Call Top_Window(Me)
    End Sub

    Private Sub Sms_List_Name_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Sms_List_Name.SelectedIndexChanged
        ' A list whose list_Send value is 1 disables the [Given] button. Btn_Send_Sms_Click later
        ' reads that disabled state to refuse messages containing [Given].
        If Sms_List_Name.SelectedIndex > -1 Then

            Dim selected_list As Integer = CInt(ListItemD(Sms_List_Name, Sms_List_Name.SelectedIndex))
            ' The query string is built with Str, which puts a leading space before non-negative
            ' numbers, so the SQL reads "[list_id] = 5".
            OpenSV("SELECT * FROM [tbl_list_name] WHERE [list_id] =" & Str(selected_list) & ";")
            Dim list_sms_send As Integer
            If CInt(ViewSV("list_Send", list_sms_send)) = 1 Then
                ToolStripButton1.Enabled = False
            Else
                ToolStripButton1.Enabled = True
            End If
        End If

    End Sub

    Private Sub Email_Button_Bar_Click(sender As Object, e As EventArgs) Handles Email_Button_Bar.Click

    End Sub

    ''' <summary>
    ''' This handler and Speller_Switch_Click both call Spelling_Setup_Main_menu(1), so both
    ''' switches behave the same way.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles speller_switch2.Click
        Call Spelling_Setup_Main_menu(1)
    End Sub

    Private Sub speller_switch2_Click(sender As Object, e As EventArgs) Handles spell_options.Click
        Startup_Background.TxSpellChecker1.OptionsDialog()
    End Sub

    Private Sub ToolStripDropDownButton2_Click(sender As Object, e As EventArgs) Handles ToolStripDropDownButton2.Click

    End Sub

    Private Sub Speller_Switch_Click(sender As Object, e As EventArgs) Handles Speller_Switch.Click
        Call Spelling_Setup_Main_menu(1)
    End Sub

    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        Startup_Background.TxSpellChecker1.OptionsDialog()
    End Sub

    Private Sub EditUserDictionaryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EditUserDictionaryToolStripMenuItem.Click

        ' Once the dictionary editor closes, the spelling check is run again on the SMS editor so
        ' that words just added are no longer flagged. The email version below does the same for
        ' Email_Text.
        Spelling_User_Edit.ShowDialog()
        Call Top_Window(Me)
        Call Redo_spelling_check(Sms_Text)
    End Sub

    Private Sub EditUserDictionaryToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles EditUserDictionaryToolStripMenuItem1.Click

        Spelling_User_Edit.ShowDialog()
        Call Top_Window(Me)
        Call Redo_spelling_check(Email_Text)
    End Sub

    Private Sub Btn_Send_Sms_Click(sender As Object, e As EventArgs) Handles Btn_Send_Sms.Click
        Try
            If Sms_List_Name.SelectedIndex = -1 Then
                MsgBox("Please select which list you would like to send a SMS message to", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            If Len(Trim(Me.Sms_Text.Text)) = 0 Then
                MsgBox("Please enter the message that you wish to send the people on the selected list", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            ' The disabled [Given] button marks a family mode list here, so [Given] typed in any
            ' way is rejected before sending.
            If ToolStripButton1.Enabled = False Then
                If InStr(Me.Sms_Text.Text, "[Given]") > 0 Then
                    MsgBox("Please Note: The chosen list was made in 'Family' mode which means you are unable to use the [Given] replacement object in the text of the message. Please remove this object from from your message.", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If
            End If
            ' Sms_Quick opens modeless with Show, unlike the other dialogs here, so no Top_Window
            ' call follows and the main menu stays usable.
            Sms_Quick.Show()

        Catch ex As Exception
            err("Main Menu sms send", ex, "", 0)
        End Try
    End Sub

#End Region

    Private Sub ToolStripMenuItem_Family_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Family.Click
        ' Passes this form to ToolBox_Family.
        ToolBox_Family(Me)
    End Sub


End Class
