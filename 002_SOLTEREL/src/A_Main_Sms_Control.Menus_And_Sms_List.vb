' Runs the SMS window's toolbar, menus, message editor and recipient grid. Load fills the phone
' options in Order and the tab list, and gives Sms_List a family layout.
' ToolStripButton_Load_Click then fills Global_Table through Sms_Load_Progress and binds it to the
' grid. The tag handlers keep column 0 and the Tag_Amount count in step, and each change of text,
' tags or tracking ends in Work_Out_Txt_Costs. The dialogs exchange values through the shared
' PassA–PassD and pass1–pass3 fields, where a pass1 of -1 ends the retrieve, birthdate and save
' steps but accepts the changes in the edit dialog.
Partial Public Class A_Main_Sms_Control
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Retrieves a stored message chosen in Sms_Retrieve. The file Sms_Path &amp; PassA &amp;
    ''' ".Src" is read for its first line only, so a stored message keeps its line breaks as "!%#"
    ''' markers.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2_retrieve.Click

        Try

            Sms_Retrieve.ShowDialog()

            ' A pass1 of -1 left after the dialog ends the retrieve with the editor unchanged.
            If pass1 = -1 Then Exit Sub

            Dim File1 As String = Sms_Path & PassA & ".Src"

            Using txtFileReader1 As New IO.StreamReader(File1)

            Dim line As String

            ' ReadLine gives Nothing for an empty file, so Replace then throws and the Catch below
            ' reports it through err.
            line = txtFileReader1.ReadLine.Replace("!%#", vbCrLf)

            Sms_Text.Text = line

            txtFileReader1.Close()
            txtFileReader1.Dispose()
            End Using

            ToolStripButton1_save.Enabled = -1

            ' Remembering the name lets Tool_Save_Record write back to this file without asking
            ' for a name again.
            saved_name = PassA

            Work_Out_Txt_Costs()


        Catch ex As Exception

            Dim Err_Message As String = ""
            err("Load SMS", ex, Err_Message, 0)

        End Try

    End Sub


    ''' <summary>
    ''' Loads people by birthday. Sms_Birthdate returns a date range in PassA/PassB and, when pass2
    ''' is -1, an age range in PassC/PassD. The sort window is then set to an anniversary sort over
    ''' that range before the normal load runs.
    ''' </summary>
    Private Sub ToolStripButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click

        ' The old sort window is disposed so the Format_Sort_Load call below starts from fresh
        ' controls.
        Reset_Sort_Window()

        pass1 = 0

        Sms_Birthdate.ShowDialog()

        If pass1 = -1 Then Exit Sub

        SMS_Birthdate_Load = -1

        ' Format_Sort_Load is called directly, so the sort settings are made without the window
        ' being shown.
        Format_Sort.Format_Sort_Load(sender, dummy)

        Format_Sort.Enable_sort_order.Checked = True
        Format_Sort.Individual_Format.Checked = True
        Format_Sort.Sort_list.SelectedIndex = 2
        Format_Sort.Date_anniversary.Checked = True
        Format_Sort.Date_Date_From.Text = PassA
        Format_Sort.Date_Date_To.Text = PassB

        Dim date_from As String = PassA
        Dim date_to As String = PassB

        Correct_Date_Order(date_from, date_to)

        date_from = DB_Date_Format(date_from)
        date_to = DB_Date_Format(date_to)

        ' The month comes from the first two characters and the day from characters four and five
        ' of the formatted date.
        Dim Date_From_Mo As Integer = Val(Left1(date_from, 2))
        Dim Date_To_Mo As Integer = Val(Left1(date_to, 2))
        Dim Date_From_Da As Integer = Val(Mid1(date_from, 4, 2))
        Dim Date_To_Da As Integer = Val(Mid1(date_to, 4, 2))

        ' Each date becomes month*100+day with the year dropped, so anniversaries compare across
        ' years; 15 March to 2 April gives 315 and 402.
        Sort_Date_From = ((Date_From_Mo * 100) + Date_From_Da)
        Sort_Date_To = ((Date_To_Mo * 100) + Date_To_Da)

        If pass2 = -1 Then

            Sort_Age_From = Val(PassC)
            Sort_Age_To = Val(PassD)

            ' Ages are put in rising order, so a From of 60 and a To of 30 become 30 and 60.
            If Sort_Age_From > Sort_Age_To Then
                Swap_Number(Sort_Age_From, Sort_Age_To)
            End If

        Else
            ' Both limits are -1 when no age range was chosen in the dialog.
            Sort_Age_From = -1
            Sort_Age_To = -1
        End If

        sms_birthdate_daylight_saving = Sms_Daylight_Saving

        ' Zero converts to False here, and -1 to True on the next lines, so the birthday load runs
        ' unscheduled and in individual mode.
        Schedule.Checked = 0
        Schedule.Enabled = 0

        mode_individual.Checked = -1

        ToolStripButton_Load_Click(sender, dummy)


    End Sub

    Private Sub Reset_Sort_Window()

        ' Any error raised while disposing the sort window is ignored.
        On Error Resume Next
        Format_Sort.Dispose()

    End Sub

    Private Sub ToolStripButton_Filters_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Filters.Click

        ' The flag is set before the filter dialog opens; the filter and load flags it leaves are
        ' read once it closes.
        Format_Filter_Load_Icon = -1
        Format_Filters.ShowDialog()

        ' The icon shows "active" when any of the three filter flags is non-zero.
        If Format_Filter_Active = 0 And Format_Filter_Tagging_Active = 0 And Format_Filter_More_Active = 0 Then
            ToolStripButton_Filters.Image = My.Resources.Filter_None
        Else
            ToolStripButton_Filters.Image = My.Resources.Filter_Active
        End If

        ' The list is loaded again only when the filter dialog asked for it through
        ' Format_Load_Now.
        If Format_Load_Now <> 0 Then ToolStripButton_Load_Click(sender, dummy)

    End Sub

    Private Sub ToolStripMenuItem_Groups_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Groups.Click
        Group_Activate()
    End Sub


    Private Sub Speller_Switch_Click(sender As Object, e As EventArgs) Handles Speller_Switch.Click
        Spelling_Setup(Sms_Text, Speller_Switch, 1)
    End Sub

    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        Startup_Background.TxSpellChecker1.OptionsDialog()
    End Sub

    Private Sub EditUserDictionaryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EditUserDictionaryToolStripMenuItem.Click
        Spelling_User_Edit.ShowDialog()

        ' The message is checked again once the dictionary dialog closes, so edits to the user
        ' dictionary take effect on the current text.
        Redo_spelling_check(Sms_Text)
    End Sub
    Private Sub ToolStripDropDownButton2_Click(sender As Object, e As EventArgs) Handles ToolStripDropDownButton2.Click

    End Sub
    Private Sub ToolStripMenuItem_Family_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Family.Click
        ToolBox_Family(Me)
    End Sub

    Private Sub ToolStripMenuItem_Navigate_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Navigate.Click
        ToolBox_Navigate(Me, 10)
    End Sub

    Private Sub ToolStripMenuItem_Exit_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Exit.Click
        Toolbox_Close(0)
    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem.Click
        ' Each help entry passes the form's Tag and its own number (1 to 7) to ToolBox_Help.
        ToolBox_Help(Me.Tag, 1)
    End Sub

    Private Sub HelpContentsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpContentsToolStripMenuItem.Click
        ToolBox_Help(Me.Tag, 2)
    End Sub

    Private Sub HelpIndexToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpIndexToolStripMenuItem.Click
        ToolBox_Help(Me.Tag, 3)
    End Sub

    Private Sub FenviVioManualToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FenviVioManualToolStripMenuItem.Click
        ToolBox_Help(Me.Tag, 4)
    End Sub

    Private Sub AboutFenviVioToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutFenviVioToolStripMenuItem.Click
        ToolBox_Help(Me.Tag, 5)
    End Sub

    Private Sub ToolStripMenuItem_Manual_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Manual.Click
        Toolbox_Manual_specific_page(16)
    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub ToolStripMenuItem_Scribble_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Scribble.Click
        ToolBox_Scribble_Pad()
    End Sub

    Private Sub ToolStripMenuItem_QuickDate_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_QuickDate.Click
        Quick_Date_Activate()
    End Sub
    Private Sub Getting_Started_Menu_Click(sender As Object, e As EventArgs) Handles Getting_Started_Menu.Click
        ToolBox_Help(Me.Tag, 6)
    End Sub

    ''' <summary>
    ''' Saves the message. Once a name is known from a retrieve, the message is saved under that
    ''' name with no dialog. Otherwise Sms_Save is asked for a name until one is free or the user
    ''' agrees to overwrite.
    ''' </summary>
    Private Sub Tool_Save_Record_Click(sender As System.Object, e As System.EventArgs) Handles Tool_Save_Record.Click

        ' pass1 is cleared first, so only a -1 set during this save can cancel it.
        pass1 = 0

        Dim Override_to_ack_send_mode_is_ok As Integer = 0

        If Len(saved_name) > 0 Then
            Override_to_ack_send_mode_is_ok = -1
        End If

        If Override_to_ack_send_mode_is_ok = 0 Then

            Do
                Sms_Save.ShowDialog()

                If pass1 = -1 Then
                    GoTo bypass_S_M_S_save
                End If

                If IO.File.Exists(Sms_Path & PassA & ".Src") Then
                    ' Yes loops back for another name; No leaves the loop and save_SMS overwrites
                    ' the existing file under PassA.
                    If (MsgBox("The entered name '" & PassA & "' already exists." & Carriage_R_D & _
                               "Save under a different name?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, Pc) = _
                        MsgBoxResult.Yes) Then
                    Else
                        Exit Do
                    End If
                Else
                    Exit Do
                End If

            Loop

        Else

            PassA = saved_name

        End If

        ' save_SMS runs with PassA holding the chosen or remembered name.
        save_SMS()

bypass_S_M_S_save:

    End Sub

    ''' <summary>
    ''' Save As always asks for a name, even when one is remembered, and uses the same overwrite
    ''' rule as Save.
    ''' </summary>
    Private Sub Tool_Save_As_Click(sender As System.Object, e As System.EventArgs) Handles Tool_Save_As.Click

        Do
            Sms_Save.ShowDialog()

            If pass1 = -1 Then Exit Sub

            If IO.File.Exists(Sms_Path & PassA & ".Src") Then
                If (MsgBox("The entered name '" & PassA & "' already exists." & Carriage_R_D & _
                           "Save under a different name?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, Pc) = _
                    MsgBoxResult.Yes) Then
                Else
                    save_SMS()
                    Exit Sub
                End If
            Else
                save_SMS()
                Exit Sub
            End If

        Loop

    End Sub

    Private Sub ContextMenu_Objects_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ContextMenu_Clipboard.Opening

        ' Cut uses CanCopy, since both need a selection; Paste, Undo and Redo follow the editor's
        ' own state each time the menu opens.
        Context_Cut.Enabled = Sms_Text.CanCopy
        Context_Copy.Enabled = Sms_Text.CanCopy
        Context_Paste.Enabled = Sms_Text.CanPaste
        Context_Undo.Enabled = Sms_Text.CanUndo
        Context_Redo.Enabled = Sms_Text.CanRedo

        If Len(Sms_Text.Text) > 0 Then
            Context_Search.Enabled = -1
        Else
            Context_Search.Enabled = 0
        End If

        ' The menu entries name the action that would be undone or redone.
        Context_Undo.Text = "Undo " + Sms_Text.UndoActionName
        Context_Redo.Text = "Redo " + Sms_Text.RedoActionName

    End Sub

    Private Sub Context_Cut_Click(sender As System.Object, e As System.EventArgs) Handles Context_Cut.Click
        Sms_Text.Cut()
    End Sub

    Private Sub Context_Copy_Click(sender As System.Object, e As System.EventArgs) Handles Context_Copy.Click
        Sms_Text.Copy()
    End Sub

    Private Sub Context_Paste_Click(sender As System.Object, e As System.EventArgs) Handles Context_Paste.Click
        ' Focus moves to the editor first so the paste lands in the message.
        Me.Sms_Text.Focus()
        Sms_Text.Paste()
    End Sub

    Private Sub Context_Undo_Click(sender As System.Object, e As System.EventArgs) Handles Context_Undo.Click
        Sms_Text.Undo()
    End Sub

    Private Sub Context_Redo_Click(sender As System.Object, e As System.EventArgs) Handles Context_Redo.Click
        Sms_Text.Redo()
    End Sub

    Private Sub Context_Search_Click(sender As System.Object, e As System.EventArgs) Handles Context_Search.Click
        Sms_Text.Find()
    End Sub
    Private Sub Sms_List_Sorted(sender As Object, e As System.EventArgs) Handles Sms_List.Sorted

        ' The flag stays -1 while DoEvents processes pending messages, so clicks raised by the
        ' sort are ignored in Sms_List_CellContentClick.
        sorting_list_manually = -1
        System.Windows.Forms.Application.DoEvents()
        sorting_list_manually = 0

    End Sub

    ''' <summary>
    ''' Tags every row whose column 1 is not empty and sets Tag_Amount to the number of rows tagged
    ''' this way; with 10 rows, 7 of them filled, the count is 7.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles btn_tag.Click

        Dim tmp As Integer = 0
        For i = 0 To Sms_List.RowCount - 1

            If Len(Sms_List.Item(1, i).Value) > 0 Then
                Sms_List.Item(0, i).Value = True
                tmp += 1
            End If

        Next
        Tag_Amount.Text = tmp
        Work_Out_Txt_Costs()

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btn_untag.Click

        ' Every row is untagged, so the count is set to zero without recounting.
        For i = 0 To Sms_List.RowCount - 1

            Sms_List.Item(0, i).Value = False

        Next
        Tag_Amount.Text = 0
        Work_Out_Txt_Costs()

    End Sub
    Private Sub ToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem4.Click
        Venue_Booking_Activate()
    End Sub
    Private Sub ToolStripMenuItem6_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem6.Click
        Tutor_Location(0) = 15
        Tutor_Location(1) = 3
        ToolBox_Help(Me.Tag, 7)
    End Sub

    Private Sub ToolStripButton_Close_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Close.Click
        Me.Close()
    End Sub

    Private Sub ToolStripButton_Help_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Help.Click
        LoadHelpButton(CStr(Me.Tag))
    End Sub

    ' Only the message is cleared; the recipient list stays.
    Private Sub ToolStripButton1_Clear_Click(sender As Object, e As EventArgs) Handles ToolStripButton1_Clear.Click
        If MsgBox("Please confirm that you wish to clear this SMS", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc) = MsgBoxResult.Yes Then
            Sms_Text.Text = ""
            Sms_Text.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Every edit of the message recounts its characters, messages and cost; save is offered
    ''' only while the message holds text.
    ''' </summary>
    Private Sub Sms_Text_Changed(sender As Object, e As EventArgs) Handles Sms_Text.Changed
        Work_Out_Txt_Costs()
        ToolStripButton1_save.Enabled = Len(Trim(Sms_Text.Text)) > 0
    End Sub

    ''' <summary>
    ''' Each entry opens its tab (the entry's value, or its position). The list tools work on
    ''' the list tab, the message tools on the compose tab.
    ''' </summary>
    Private Sub Item_list_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Item_list.SelectedIndexChanged
        ' SelectedIndex is -1 when nothing is chosen, for example while the list is being filled.
        If Item_list.SelectedIndex < 0 Then Exit Sub
        Dim value As Integer = Item_list.SelectedIndex
        ' An ItemData entry gives its own tab number; any other entry uses its position.
        If TypeOf Item_list.SelectedItem Is ItemData Then value = DirectCast(Item_list.SelectedItem, ItemData).Value1
        ' A value beyond the last tab leaves the current page but still sets the buttons below,
        ' which stay off for any value other than 0 or 1.
        If value < TabControl.TabCount Then TabControl.SelectedIndex = value
        ToolStripButton_Load.Enabled = (value = 0)
        ToolStripButton_Filters.Enabled = (value = 0)
        If value = 1 Then
            ToolStripButton2_retrieve.Enabled = True
            ToolStripButton1_save.Enabled = Len(Trim(Sms_Text.Text)) > 0
        Else
            ToolStripButton2_retrieve.Enabled = False
            ToolStripButton1_save.Enabled = False
        End If
    End Sub

    ' Tagging works only on rows with a number (column 3 in the family layout, 4 in the
    ' individual one, as Sms_Load_Progress builds them).
    Private Sub Sms_List_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Sms_List.CellContentClick
        ' Clicks raised while the grid sorts itself are skipped; see Sms_List_Sorted.
        If sorting_list_manually = -1 Then Exit Sub
        If Sms_List.CurrentCell Is Nothing OrElse Sms_List.CurrentCell.ColumnIndex <> 0 Then Exit Sub
        If Sms_List.CurrentRow.Index <= -1 Then Exit Sub
        ' family_group 0 means the individual layout, where the number is in column 4; any other
        ' value uses column 3.
        Dim phone_col As Integer = IIf(family_group = 0, 4, 3)
        If phone_col < Sms_List.ColumnCount AndAlso Len(Sms_List.Item(phone_col, Sms_List.CurrentRow.Index).Value) > 0 Then
            If Sms_List.Item(0, Sms_List.CurrentRow.Index).Value = False Then
                Sms_List.Item(0, Sms_List.CurrentRow.Index).Value = True
                ' Tag_Amount is a running count changed by one, so it stays right only while every
                ' tag change goes through these handlers or a full recount.
                Tag_Amount.Text = CStr(Val(Tag_Amount.Text) + 1)
            Else
                Sms_List.Item(0, Sms_List.CurrentRow.Index).Value = False
                Tag_Amount.Text = CStr(Val(Tag_Amount.Text) - 1)
            End If
            Work_Out_Txt_Costs()
        Else
            MsgBox("Unable to Tag this person as a phone number is not available for them.", MsgBoxStyle.Information, Pc)
        End If
    End Sub

    Private Sub Sms_List_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Sms_List.CellDoubleClick
        ' Double-clicking any cell but the Send tick box opens the number editor for that row.
        If Sms_List.CurrentCell IsNot Nothing AndAlso Sms_List.CurrentCell.ColumnIndex > 0 AndAlso Sms_List.CurrentRow.Index > -1 Then
            btn_edit_Click(sender, Dummy)
        End If
    End Sub

    Private Sub btn_up_Click(sender As Object, e As EventArgs) Handles btn_up.Click
        If Move_Up(Order) = True Then
        End If
    End Sub

    Private Sub btn_down_Click(sender As Object, e As EventArgs) Handles btn_down.Click
        If Move_Down(Order) = True Then
        End If
    End Sub

    ''' <summary>
    ''' Edits the number of the highlighted row through Sms_Edit_Address. The columns follow the
    ''' layout Sms_Load_Progress builds: individual (Phone 4, Family ID 5, Forced List 7, Forced
    ''' Person 8) or family (Phone 3, Family ID 4, Forced List 6, Forced Person 7).
    ''' </summary>
    Private Sub btn_edit_Click(sender As Object, e As EventArgs) Handles btn_edit.Click
        Try
            If Sms_List.CurrentRow Is Nothing OrElse Sms_List.CurrentRow.Index = -1 Then
                MsgBox("Please select which phone number that you would like to edit first.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            Dim r As Integer = Sms_List.CurrentRow.Index
            If family_group = 0 Then
                PassA = Sms_List.Item(4, r).Value
                PassB = Sms_List.Item(3, r).Value & " " & Sms_List.Item(2, r).Value
                ' pass2 carries the Family ID into the dialog, and after an accept it carries the
                ' forced list value back out.
                pass2 = Val(Sms_List.Item(5, r).Value)
            Else
                PassA = Sms_List.Item(3, r).Value
                PassB = Sms_List.Item(2, r).Value
                pass2 = Val(Sms_List.Item(4, r).Value)
            End If
            ' An empty number is shown in the dialog as this prompt text.
            If Len(PassA) = 0 Then PassA = "No phone number entered yet"
            pass1 = 0
            Sms_Edit_Address.ShowDialog()
            ' Here -1 means the edits were accepted, and they are written back to the same row.
            If pass1 = -1 Then
                If family_group = 0 Then
                    Sms_List.Item(4, r).Value = PassA
                    Sms_List.Item(1, r).Value = PassB
                    Sms_List.Item(7, r).Value = pass2
                    Sms_List.Item(8, r).Value = pass3
                Else
                    Sms_List.Item(3, r).Value = PassA
                    Sms_List.Item(1, r).Value = PassB
                    Sms_List.Item(6, r).Value = pass2
                    Sms_List.Item(7, r).Value = pass3
                End If
            End If
        Catch ex As Exception
            err("Edit SMS number button", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Returns -1 when at least one phone option in Order is ticked; otherwise it shows a message
    ''' and returns 0.
    ''' </summary>
    Function test_order() As Integer
        For x = 0 To Order.Items.Count - 1
            If Order.GetItemChecked(x) = True Then Return -1
        Next
        MsgBox("Unable to load in any numbers until you 'Check' at least one phone option to load in", MsgBoxStyle.Information, Pc)
        Return 0
    End Function

    ''' <summary>
    ''' Loads the people with the phone options ticked in Order through Sms_Load_Progress (family
    ''' or individual layout by family_group) and shows them for tagging.
    ''' </summary>
    Private Sub ToolStripButton_Load_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Load.Click
        Try
            CursorBusy()
            ' The cursor is freed before leaving, since this exit skips the rest of the Try block.
            If test_order() = 0 Then CursorFree() : Exit Sub
            ' A normal press rebuilds the master table first; a load started from a list does not.
            If by_pass_reset = 0 Then
                Sms_Mode = 5 ' SMS mode - load new data (the master table), as the e-mail window does
                Text = Original_caption
                Format_Progress_Run = 1
                Build_Master_Table_Progress.ShowDialog()
            End If
            ' pass1 carries the layout choice into Sms_Load_Progress.
            pass1 = family_group
            Try
                ' Clearing the columns is allowed to fail without stopping the load.
                Global_Table.Columns.Clear()
            Catch ex As Exception
            End Try
            Clear_Table()
            ' The load dialog reads the option list, the two checkboxes and the no-number choice
            ' through these shared fields.
            Global_Checklist = Order
            Global_Sms_Hidden_Checkbox = Hidden_Sms
            Global_Sms_Surname_Checkbox = Other_Surname
            Reveal_None_Data = No_Phone_number.Checked
            Sms_Load_Progress.ShowDialog()
            Sms_List.DataSource = Global_Table
            ' pass2 comes back from Sms_Load_Progress and is shown as the starting tag count.
            Tag_Amount.Text = pass2
            Dim loaded_rows As Boolean = Sms_List.RowCount > 0
            If loaded_rows Then
                ' Column 0 is given a tick-box template so Send shows as a checkbox.
                Dim Yep As New DataGridViewCheckBoxColumn(False)
                Sms_List.Columns(0).CellTemplate = Yep.CellTemplate
                Sms_List.Columns(0).Width = 50
                Sms_List.Columns(1).Width = 125
                ' Only Send, Type, the name(s) and the number are shown.
                Dim shown As Integer = IIf(family_group = 0, 4, 3)
                For c As Integer = 2 To Sms_List.ColumnCount - 1
                    ' In the family layout columns 2–3 stay visible; in the individual layout
                    ' columns 2–4 do; every later column is hidden.
                    Sms_List.Columns(c).Visible = c <= shown
                Next
            End If
            ' The list tools stay off when the load found no rows.
            btn_tag.Enabled = loaded_rows
            btn_untag.Enabled = loaded_rows
            btn_edit.Enabled = loaded_rows
            Sms_List.Enabled = loaded_rows
            Tag_Amount.Enabled = loaded_rows
            Tag_label.Enabled = loaded_rows
            Work_Out_Txt_Costs()
            CursorFree()
        Catch ex As Exception
            CursorFree()
            err("SMS Load", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the form up: caption, help, the phone options (as Load_List_Order names them), the
    ''' two tabs (load the numbers, compose the SMS), the family layout of the list and the
    ''' speller. Remembered settings are applied when the form is shown.
    ''' </summary>
    Private Sub A_Main_Sms_Control_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Setup_Window_Size(Me)
            Original_caption = Me.Text
            LoadHelp(Me)
            ' The SMS account and its settings (Global Setup's SMS area) that the balance, costs and sending read.
            Load_In_SMS_Details(Sms_Option, Sms_Name, Sms_Password, Sms_Return_Mobile, Sms_International_Area, Sms_Cost, Sms_First_Digits, Sms_Local_Area, Sms_Low_Amount, Sms_Daylight_Saving)
            Sms_Tracking_Control.load_Records() ' the tracking numbers that Tracking lists and the SMS's creation reads, as SMS Reminder loads them
            Check_for_Queue_files()
            Spelling_Setup(Sms_Text, Speller_Switch, -1)
            ' Starts in the family layout, matching the four columns added below.
            family_group = -1
            Order.Items.Clear()
            ListBuild(Order, "Family Mobile", 1)
            ListBuild(Order, "Personal Mobile", 0)
            ' Both options start ticked so the first load passes test_order.
            Order.SetItemChecked(0, True)
            Order.SetItemChecked(1, True)
            Other_Surname.Enabled = False
            Dim tabs() As String = New String() {"Load in Phone Numbers", "Compose SMS"}
            Dim value() As Integer = New Integer() {0, 1}
            Create_List(tabs, value, Item_list)
            Prepare_Tab(TabControl, 0)
            ' Where Mono lays the form out to its larger fonts, the toolbar grows taller and its items keep their widths:
            ' the Load/Compose list keeps to its place in the toolbar (ToolStripLabel1), off Send, and the pages start below.
            Item_list.Width = ToolStrip1.Left + ToolStripLabel1.Bounds.Right - Item_list.Left
            ' Only Y and Height are set, with the height taken from the old Bottom, so the bottom
            ' edge stays put; a Top of 30, Bottom of 500 and toolbar Bottom of 40 give Y 40 and
            ' Height 460.
            If TabControl.Top < ToolStrip1.Bottom Then TabControl.SetBounds(0, ToolStrip1.Bottom, 0, TabControl.Bottom - ToolStrip1.Bottom, BoundsSpecified.Y Or BoundsSpecified.Height)
            Change_To_Arial_10_Font(Sms_List)
            ' These four columns, in the family order, are shown until the first load binds
            ' Global_Table.
            Sms_List.Columns.Clear()
            Sms_List.Columns.Add("send1", "Send")
            Sms_List.Columns.Add("send2", "Type")
            Sms_List.Columns.Add("send3", "Family")
            Sms_List.Columns.Add("send4", "Phone Number")
            Sms_List.Columns(0).Width = 50
            Sms_List.Columns(1).Width = 125
            Sms_List.Columns(2).Width = 250
            Sms_List.Columns(3).Width = 540
            ToolStripButton_Given.Enabled = False
            btn_tag.Enabled = False
            btn_untag.Enabled = False
            btn_edit.Enabled = False
            Tag_Amount.Text = "0"
            ' Choosing entry 0 raises Item_list_SelectedIndexChanged, which opens the load tab and
            ' sets the toolbar buttons for it.
            Item_list.SelectedIndex = 0
        Catch ex As Exception
            err("SMS Load", ex, "", 0)
        End Try
    End Sub

    ' Given and surname place-holders are filled in for each person when the messages are made.
    Private Sub ToolStripButton_Given_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Given.Click
        ' The place-holder replaces the current selection in the editor, or is inserted at the
        ' caret when nothing is selected.
        Sms_Text.Selection.Text = "[Given]"
        Sms_Text.Focus()
    End Sub

    Private Sub ToolStripButton_Surname_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Surname.Click
        Sms_Text.Selection.Text = "[Surname]"
        Sms_Text.Focus()
    End Sub

    Private Sub ToolStripButton_Queue_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Queue.Click
        ' The queue opens without sending at once.
        Auto_Start_Send = 0
        ' The SMS account details read at form load are handed to the queue.
        Activate_Sms_Queue(Auto_Start_Send, Sms_Option, Sms_Name, Sms_Password, Sms_Return_Mobile, Sms_International_Area, Sms_Cost, Sms_First_Digits, Sms_Local_Area, Sms_Low_Amount, Sms_Daylight_Saving)
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Tracked messages ticked in the tracking list are added to the totals, as in the flexible
    ''' SMS forms.
    ''' </summary>
    Private Sub ToolStripButton1_tracking_Click(sender As Object, e As EventArgs) Handles ToolStripButton1_tracking.Click
        Sms_Tracking_Control.ShowDialog()
        ' The total is rebuilt from zero each time, so opening the tracking list again does not
        ' count the same ticks twice.
        tracking_tag_total = 0
        For i As Integer = 0 To Tracking_Datagridview_Global.Rows.Count - 1
            If Tracking_Datagridview_Global.Rows(i).Cells(0).Value = True Then tracking_tag_total = tracking_tag_total + 1
        Next
        Work_Out_Txt_Costs()
    End Sub

End Class
