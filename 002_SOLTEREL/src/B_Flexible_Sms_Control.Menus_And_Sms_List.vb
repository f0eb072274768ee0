' Lets the user load people's mobile numbers into a grid, tag the rows that should receive a
' message, and compose, save and retrieve message drafts kept as .Src files under Sms_Path. The
' modal dialogs (Sms_Save, Sms_Retrieve, Sms_Edit_Address, Sms_Load_Progress) exchange values with
' this form through the shared fields PassA, PassB, pass1, pass2 and pass3, so each caller sets or
' reads them right around ShowDialog. family_group picks one of two grid layouts that move the
' phone column. It is set when the form loads and is restored from mem_family_group before each
' list load unless by_pass_reset is non-zero. The tag buttons, tag clicks and text edits all call
' Work_Out_Txt_Costs, so the cost figures follow the tag count and the message.
Imports System.ComponentModel
Imports System.IO

Partial Public Class B_Flexible_Sms_Control
    Inherits System.Windows.Forms.Form

    Private Sub btn_account_Click(sender As Object, e As EventArgs) Handles btn_account.Click
        Try
            CursorBusy()
            ' Process.Start with a web address hands it to the shell's default browser; any
            ' failure to launch drops to the catch, which shows the manual-address message.
            Process.Start("https://www.smsglobal.com/?aff=YOUR_AFFILIATE_ID")
            CursorFree()

        Catch ex As Exception
            Dim msg As String
            msg = "Unable to load your Web Browser program, you may not have a web browser installed on your computer if you do then manually run the Browser yourself and enter the SMSGlobal Internet address. (https://www.smsglobal.com)"
            Call err("Smsglobal Account Creation", ex, msg, 0)

        End Try
    End Sub
    Private Sub ToolStripButton1_achive_Click(sender As Object, e As EventArgs) Handles ToolStripButton1_achive.Click
        If Sms_List.CurrentRow IsNot Nothing AndAlso Sms_List.CurrentRow.Index > -1 Then
            ' family_group -1 is the family layout, with the number in column 3; the person layout
            ' has it in column 4. PassB carries the number to SMS_Archive.
            If (family_group = -1) Then
                PassB = Sms_List.Item(3, Sms_List.CurrentRow.Index).Value 'Cell No
            Else
                PassB = Sms_List.Item(4, Sms_List.CurrentRow.Index).Value 'Cell No
            End If

            ' Len also returns 0 for Nothing, so an unset cell gets the same message as an empty
            ' number.
            If Len(PassB) = 0 Then
                MsgBox("Currently no phone number exists for this person to find records on", 64, Pc)
            Else
                SMS_Archive.ShowDialog()
            End If
        Else
            MsgBox("Please choose which person who you would like to view the archive of messages sent", 64, Pc)
        End If
    End Sub
    Private Sub B_Flexible_Sms_Control_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
    End Sub

    ''' <summary>
    ''' Each tick polls the account balance. A change in the balance text is taken as the account
    ''' having been updated since the last send. timer_count is only incremented here, so the
    ''' 30-tick limit counts from whatever value it held when Timer2 was enabled.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        Dim balance_available As Integer
        Dim balance_text As String
        Dim amount_exists As Single
        Dim msg As String

        Try
            timer_count += 1
            balance_available = 0
            balance_text = ""
            ' The first three arguments are read after the call as its results, which is why they
            ' are reset to 0 and "" before it.
            Call SMS_Find_Balance(balance_available, balance_text, amount_exists, Sms_Name, Sms_Password, Sms_International_Area, Sms_Cost)
            ' The comparison is on text, not on the amount, so any difference in the returned
            ' string counts as a change. For example, a label showing "10.00" against a returned
            ' "9.80" triggers the update.
            If balance_text <> Label_Available_Credit.Text Then
                Sms_Credit_Available = amount_exists
                Label_Available_Credit.Text = balance_text
                Label_Txt_available.Text = balance_available

                ' A Windows Forms timer keeps ticking while a MsgBox is open, so the timer is
                ' stopped before the box is shown; otherwise a new box could pile up on each tick.
                Timer2.Enabled = False
                MsgBox("The SMS account has just been updated with a new account balance of " & balance_text & " since sending the last messages", 64, Pc)
            End If

            If timer_count = 30 Then
                Timer2.Enabled = False
            End If

        Catch ex As Exception
            msg = ""
            Call err("SMS Timer 2 getting new balance", ex, msg, 0)

        End Try
    End Sub

    Private Sub ToolStrip1_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked

    End Sub

    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2_retrieve.Click
        Try
            Sms_Retrieve.ShowDialog()
            If pass1 = -1 Then Exit Sub
            ' The path is built the same way save_SMS builds it, from Sms_Path, the chosen name
            ' and ".Src", so a saved draft is found under the name it was given.
            Dim file_name As String = Sms_Path & PassA & ".Src"
            Using reader As New StreamReader(file_name)
            Dim text As String
            'This is the source text
            text = reader.ReadLine()
            text = text.Replace("!%#", vbCrLf) 'Retrieve the text from the harddrive with carriage returns
            Sms_Text.Text = text 'Display text from hard drive with carriage returns
            ' Only the first line is read, because save_SMS stores the whole message on one line
            ' with its line breaks replaced by "!%#".
            reader.Close()
            reader.Dispose()
            End Using

            ToolStripButton1_save.Enabled = True
            ' Setting saved_name lets Tool_Save_Record overwrite this draft later without asking
            ' for a name again.
            saved_name = PassA

            Call Work_Out_Txt_Costs()

        Catch ex As Exception
            Dim msg As String
            msg = ""
            Call err("Load SMS", ex, msg, 0)
        End Try
    End Sub

    Private Sub Speller_Switch_Click(sender As Object, e As EventArgs) Handles Speller_Switch.Click
        Call Spelling_Setup(Sms_Text, Speller_Switch, 1)
    End Sub

    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        Startup_Background.TxSpellChecker1.OptionsDialog()
    End Sub

    Private Sub EditUserDictionaryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EditUserDictionaryToolStripMenuItem.Click
        Spelling_User_Edit.ShowDialog()
        ' The message is checked again after the dictionary dialog closes, so its marks reflect
        ' the words just added or removed.
        Call Redo_spelling_check(Sms_Text)
    End Sub

    Private Sub TabControl_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl.SelectedIndexChanged
    End Sub

    Private Sub Tool_Save_Record_Click(sender As Object, e As EventArgs) Handles Tool_Save_Record.Click
        ' pass1 is cleared first so that a -1 left behind by another dialog cannot end this save
        ' before Sms_Save has run.
        pass1 = 0
        Dim name_doesnt_exist As Integer

        name_doesnt_exist = 0
        ' name_doesnt_exist is -1 when a name is already known. For example, with saved_name
        ' "Reminder", PassA becomes "Reminder" and Reminder.Src is overwritten without any prompt.
        If Len(saved_name) > 0 Then
            name_doesnt_exist = -1
        End If

        If name_doesnt_exist = 0 Then
            ' AndAlso makes the overwrite question appear only when the file exists. Answering Yes
            ' asks for another name, while No leaves the loop with PassA still on the existing
            ' name, which save_SMS then overwrites.
            Do
                Sms_Save.ShowDialog()
                If pass1 = -1 Then Exit Sub
            Loop While File.Exists(Sms_Path & PassA & ".Src") AndAlso MsgBox("The entered name '" & PassA & "' already exists." & Carriage_R_D & "Save under a different name?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc) = MsgBoxResult.Yes
        Else
            PassA = saved_name
        End If

        Call save_SMS()
    End Sub


    ''' <summary>
    ''' Always asks for a name. The loop repeats only when the chosen name exists and the user asks
    ''' to pick a different one; answering No overwrites the existing file.
    ''' </summary>
    Private Sub Tool_Save_As_Click(sender As Object, e As EventArgs) Handles Tool_Save_As.Click
        Dim file_name As String
        Dim name_doesnt_exist As Integer
        Do
            Sms_Save.ShowDialog()
            ' A pass1 of -1 after Sms_Save ends Save As without writing anything.
            If pass1 = -1 Then Exit Sub
            name_doesnt_exist = 0
            file_name = Sms_Path & PassA
            If File.Exists(file_name & ".Src") Then
                If MsgBox("The entered name '" & PassA & "' already exists." & Carriage_R_D & "Save under a different name?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc) = MsgBoxResult.No Then
                    Call save_SMS()
                Else
                    name_doesnt_exist = -1
                End If
            Else
                Call save_SMS()
            End If


        Loop While name_doesnt_exist = -1
    End Sub
    Private Sub save_SMS()
        Dim text_output As String
        Dim file_name As String
        Dim writer As StreamWriter

        Try
            Call Cloud_SMS_Template_Change_Update()
            ' The existing draft is deleted before the new text is written under the same name.
            If File.Exists(Sms_Path & PassA & ".Src") Then Kill(Sms_Path & PassA & ".Src")

            file_name = Sms_Path & PassA & ".Src"
            writer = New StreamWriter(file_name)
            ' Trailing and leading blanks are trimmed, and each CR-LF becomes "!%#", which the
            ' retrieve handler reverses. For example, "Hi" CR-LF "Bye " is stored as "Hi!%#Bye".
            ' Write adds no line ending, so the file holds a single line.
            text_output = Trim(Sms_Text.Text).Replace(vbCrLf, "!%#")
            writer.Write(text_output)
            writer.Close()
            writer.Dispose()

            ' saved_name is updated only after the file has been written; if an exception occurs,
            ' the previous name is kept.
            saved_name = PassA


        Catch ex As Exception
            Dim msg As String
            msg = ""
            Call err("Save SMS", ex, msg, 0)

        End Try
    End Sub
    Private Sub ContextMenu_Objects_Opening(sender As Object, e As CancelEventArgs) Handles ContextMenu_Clipboard.Opening
        ' These states are recomputed each time the menu opens, so they match the editor's
        ' selection, clipboard and undo history at that moment. Cut uses CanCopy, the same test as
        ' Copy.
        Context_Cut.Enabled = Sms_Text.CanCopy
        Context_Copy.Enabled = Sms_Text.CanCopy
        Context_Paste.Enabled = Sms_Text.CanPaste
        Context_Undo.Enabled = Sms_Text.CanUndo
        Context_Redo.Enabled = Sms_Text.CanRedo
        If Len(Sms_Text.Text) > 0 Then
            Context_Search.Enabled = True
        Else
            Context_Search.Enabled = False
        End If
        ' The Undo and Redo captions take the editor's name for the pending action.
        Context_Undo.Text = "Undo " & Sms_Text.UndoActionName
        Context_Redo.Text = "Redo " & Sms_Text.RedoActionName
    End Sub

    Private Sub Context_Cut_Click(sender As Object, e As EventArgs) Handles Context_Cut.Click
        Sms_Text.Cut()
    End Sub

    Private Sub Context_Copy_Click(sender As Object, e As EventArgs) Handles Context_Copy.Click
        Sms_Text.Copy()
    End Sub

    Private Sub Context_Paste_Click(sender As Object, e As EventArgs) Handles Context_Paste.Click
        ' Focus returns the caret to the editor before the paste is inserted.
        Sms_Text.Focus()
        Sms_Text.Paste()
    End Sub

    Private Sub Context_Undo_Click(sender As Object, e As EventArgs) Handles Context_Undo.Click
        Sms_Text.Undo()
    End Sub

    Private Sub Context_Redo_Click(sender As Object, e As EventArgs) Handles Context_Redo.Click
        Sms_Text.Redo()
    End Sub

    Private Sub Context_Search_Click(sender As Object, e As EventArgs) Handles Context_Search.Click
        Sms_Text.Find()
    End Sub

    Private Sub Sms_List_Sorted(sender As Object, e As EventArgs) Handles Sms_List.Sorted
        ' While the flag is -1, Sms_List_CellContentClick returns at once. DoEvents runs any
        ' events queued by the sort under that guard, so they cannot toggle tags; the flag is then
        ' cleared.
        sorting_list_manually = -1
        Application.DoEvents()
        sorting_list_manually = 0
    End Sub

    Private Sub btn_Duty_tag_Click(sender As Object, e As EventArgs) Handles btn_tag.Click
        Dim amount_tagged As Integer

        ' The count starts at 0, so Tag_Amount shows every row tagged in this pass, including rows
        ' that were already tagged.
        amount_tagged = 0
        For i As Integer = 0 To Sms_List.RowCount - 1
            ' This test reads column 1.
            If Len(Sms_List.Item(1, i).Value) > 0 Then 'If phone number exists then tag.
                Sms_List.Item(0, i).Value = True
                amount_tagged += 1
            End If
        Next
        Tag_Amount.Text = amount_tagged
        Call Work_Out_Txt_Costs()
    End Sub

    Private Sub btn_duty_Untag_Click(sender As Object, e As EventArgs) Handles btn_untag.Click
        Dim amount_tagged As Integer

        ' Every row is untagged, so the count shown is always 0.
        amount_tagged = 0
        For i As Integer = 0 To Sms_List.RowCount - 1
            Sms_List.Item(0, i).Value = False
        Next

        Tag_Amount.Text = amount_tagged
        Call Work_Out_Txt_Costs()
    End Sub


    Private Sub ToolStripButton_Close_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Close.Click
        Me.Close()
    End Sub

    Private Sub ToolStripButton_Help_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Help.Click
        ' The help topic is chosen from the form's Tag, converted to a string.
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
        If Item_list.SelectedIndex < 0 Then Exit Sub
        Dim value As Integer = Item_list.SelectedIndex
        ' ItemData entries use their Value1 as the tab index, and other items use their position.
        ' Load builds the two entries with values 0 and 1.
        If TypeOf Item_list.SelectedItem Is ItemData Then value = DirectCast(Item_list.SelectedItem, ItemData).Value1
        ' A value at or beyond the tab count leaves the current tab unchanged, but the buttons
        ' below are still set from it.
        If value < TabControl.TabCount Then TabControl.SelectedIndex = value
        ToolStripButton_Load.Enabled = (value = 0)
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
        ' This skips clicks raised while Sms_List_Sorted has the flag set.
        If sorting_list_manually = -1 Then Exit Sub
        ' Only clicks in column 0, the Send column, toggle a tag.
        If Sms_List.CurrentCell Is Nothing OrElse Sms_List.CurrentCell.ColumnIndex <> 0 Then Exit Sub
        If Sms_List.CurrentRow.Index <= -1 Then Exit Sub
        ' family_group 0 maps to column 4, and any other value to column 3.
        Dim phone_col As Integer = IIf(family_group = 0, 4, 3)
        If phone_col < Sms_List.ColumnCount AndAlso Len(Sms_List.Item(phone_col, Sms_List.CurrentRow.Index).Value) > 0 Then
            If Sms_List.Item(0, Sms_List.CurrentRow.Index).Value = False Then
                Sms_List.Item(0, Sms_List.CurrentRow.Index).Value = True
                ' Tag_Amount is moved up or down by one through Val of its own text, for example
                ' from "3" to "4", so it stays in step with the count that btn_tag sets.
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
        ' Double-clicking any column except Send opens the same editor as the Edit button, passing
        ' Dummy as its event arguments.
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
                ' In the person layout PassB is built from column 3, a space and column 2; in the
                ' family layout it is column 2 alone.
                PassB = Sms_List.Item(3, r).Value & " " & Sms_List.Item(2, r).Value
                pass2 = Val(Sms_List.Item(5, r).Value)
            Else
                PassA = Sms_List.Item(3, r).Value
                PassB = Sms_List.Item(2, r).Value
                pass2 = Val(Sms_List.Item(4, r).Value)
            End If
            ' An empty number is shown to the dialog as placeholder text rather than a blank.
            If Len(PassA) = 0 Then PassA = "No phone number entered yet"
            ' pass1 is cleared so that only the dialog setting it to -1 counts as an accepted
            ' edit. The dialog's PassB is then written to column 1 in both layouts.
            pass1 = 0
            Sms_Edit_Address.ShowDialog()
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
    ''' Returns -1 as soon as any phone option in Order is ticked. When none is ticked, it warns the
    ''' user and returns 0.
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
            ' The cursor is freed before leaving, because the early exit skips the CursorFree at
            ' the end.
            If test_order() = 0 Then CursorFree() : Exit Sub
            ' With by_pass_reset 0, the layout, mode and caption go back to the values saved in
            ' the Load handler, undoing changes such as the caption set by load_in_family_sms.
            If by_pass_reset = 0 Then
                family_group = mem_family_group
                Sms_Mode = mem_sms_mode
                Text = Original_caption
            End If
            ' pass1 carries the layout to Sms_Load_Progress. After that dialog closes,
            ' Global_Table holds the rows and pass2 holds the count shown as tagged.
            pass1 = family_group
            ' This clear sits in its own Try so that a failure here does not stop the load;
            ' Clear_Table then clears again under its own error handling.
            Try
                Global_Table.Columns.Clear()
            Catch ex As Exception
            End Try
            Clear_Table()
            ' The Global_ fields hand this form's option controls to Sms_Load_Progress.
            Global_Checklist = Order
            Global_Sms_Hidden_Checkbox = Hidden_Sms
            Global_Sms_Surname_Checkbox = Other_Surname
            Reveal_None_Data = No_Phone_number.Checked
            Sms_Load_Progress.ShowDialog()
            Sms_List.DataSource = Global_Table
            Tag_Amount.Text = pass2
            Dim loaded_rows As Boolean = Sms_List.RowCount > 0
            If loaded_rows Then
                ' The bound column 0 gets a two-state check box template, so the Send cells show
                ' as tick boxes.
                Dim Yep As New DataGridViewCheckBoxColumn(False)
                Sms_List.Columns(0).CellTemplate = Yep.CellTemplate
                Sms_List.Columns(0).Width = 50
                Sms_List.Columns(1).Width = 125
                ' Only Send, Type, the name(s) and the number are shown.
                Dim shown As Integer = IIf(family_group = 0, 4, 3)
                For c As Integer = 2 To Sms_List.ColumnCount - 1
                    Sms_List.Columns(c).Visible = c <= shown
                Next
            End If
            ' With no rows loaded, the tag, edit and count controls stay disabled.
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
    Private Sub B_Flexible_Sms_Control_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Setup_Window_Size(Me)
            Original_caption = Me.Text
            LoadHelp(Me)
            ' The SMS account and its settings (Global Setup's SMS area) that the balance, costs and sending read.
            Load_In_SMS_Details(Sms_Option, Sms_Name, Sms_Password, Sms_Return_Mobile, Sms_International_Area, Sms_Cost, Sms_First_Digits, Sms_Local_Area, Sms_Low_Amount, Sms_Daylight_Saving)
            Check_for_Queue_files()
            Sms_Tracking_Control.load_Records() ' the tracking numbers that Tracking lists and the SMS's creation reads, as SMS Reminder loads them
            Spelling_Setup(Sms_Text, Speller_Switch, -1)
            ' pass1 from the caller selects the layout: -1 gives the family layout, and any other
            ' value gives the person layout (0).
            family_group = If(pass1 = -1, -1, 0) ' the caller's layout, as the email window takes it: -1 a family a line, 0 a person a line
            mem_family_group = family_group
            mem_sms_mode = Sms_Mode
            Order.Items.Clear()
            ListBuild(Order, "Family Mobile", 1)
            ListBuild(Order, "Personal Mobile", 0)
            ' Both options start ticked, so test_order passes on a first load.
            Order.SetItemChecked(0, True)
            Order.SetItemChecked(1, True)
            Other_Surname.Enabled = False
            Dim tabs() As String = New String() {"Load in Phone Numbers", "Compose SMS"}
            Dim value() As Integer = New Integer() {0, 1}
            Create_List(tabs, value, Item_list)
            Prepare_Tab(TabControl, 0)
            Change_To_Arial_10_Font(Sms_List)
            ' These four columns only fill the empty grid until a load replaces them.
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
            ' In mode 3 the list is filled straight from the family record, and the Load button is
            ' hidden.
            If Sms_Mode = 3 Then load_in_family_sms()
            ' Selecting entry 0 runs Item_list_SelectedIndexChanged, which opens the load tab and
            ' sets the toolbar buttons.
            Item_list.SelectedIndex = 0
        Catch ex As Exception
            err("SMS Load", ex, "", 0)
        End Try
    End Sub


    ''' <summary>
    ''' Empties the list and its binding before a new load, as the e-mail forms do.
    ''' </summary>
    Sub Clear_Table()
        ' On Error Resume Next lets each later step run even when an earlier one fails, for
        ' example when Global_Table has not been set.
        On Error Resume Next
        Sms_List.Columns.Clear()
        Sms_List.DataBindings.Clear()
        Sms_List.DataSource = Nothing
        Sms_List.DataMember = Nothing
        Global_Table.Columns.Clear()
    End Sub

    ''' <summary>
    ''' Sms_Mode 3, a family file (pass2 the Surname_ID, PassA its name), as the e-mail window's
    ''' load_in_family_email: the family's Family Mobile and each person's Personal Mobile, in the
    ''' person layout of Sms_Load_Progress (15 columns, the number in column 4) that Sms_Create reads.
    ''' Individual_SMS_ID above 0 keeps only that person's row.
    ''' </summary>
    Private Sub load_in_family_sms()
        ToolStripButton_Load.Visible = False
        Text = If(Individual_SMS_ID = 0, "SMS for the '" & PassA & "' family", PassA)
        If Individual_SMS_ID > 0 Then Sms_Text.Text = Individual_SMS_Message
        Sms_List.Columns.Clear()
        Sms_List.Columns.Add(New DataGridViewCheckBoxColumn(False) With {.HeaderText = "Send", .Width = 50})
        For Each column As String In New String() {"Type", "Surname", "Given", "Phone Number", "Family ID", "Person ID", "Forced List", "Forced Person", "Birth Date", "Age", "ScheduleDateTime", "ScheduleDate", "ScheduleTime", "Scheduledate_time_display"}
            ' A column stays visible while the count after adding it is 5 or less. "Type" gives a
            ' count of 2 and stays visible, "Phone Number" gives 5 and stays visible, and "Family
            ' ID" gives 6 and is hidden, as is every column after it.
            Sms_List.Columns(Sms_List.Columns.Add(column, column)).Visible = Sms_List.ColumnCount <= 5
        Next
        ' OleDb binds parameters by position to the ? markers, so the name given in AddWithValue
        ' does not affect matching.
        Dim command As New OleDb.OleDbCommand("SELECT * FROM [qry_sms_main_menu_group] WHERE [Surname_ID]=?;", adoconnection)
        command.Parameters.AddWithValue("@Surname_ID", pass2)
        Dtset_S_V = New DataSet ' read back through ViewSV, as OpenSV fills it
        ' Fill returns the number of rows read. Subtracting 1 gives the last row index, or -1 when
        ' the family has no rows, in which case the loop below does not run.
        MaxRowSV = New OleDb.OleDbDataAdapter(command).Fill(Dtset_S_V, "QRY_1") - 1
        ' The family row is added only when the whole family is loaded and row 0 has a
        ' family_Mobile. It takes its values from row 0 and leaves the Given cell blank.
        If MaxRowSV > -1 AndAlso Individual_SMS_ID = 0 AndAlso Len(ViewSV("family_Mobile", 0)) > 0 Then Sms_List.Rows.Add(False, "Family Mobile", ViewSV("Surname", 0) & " Family", "", ViewSV("family_Mobile", 0), pass2, ViewSV("Person_ID", 0))
        For x = 0 To MaxRowSV
            ' With Individual_SMS_ID at 0 or below, every person with a mobile is added; otherwise
            ' only the matching Person_ID is added. Rows.Add fills the first seven columns and
            ' leaves the rest empty.
            If (Individual_SMS_ID <= 0 Or ViewSV("Person_ID", x) = Individual_SMS_ID) AndAlso Len(ViewSV("Mobile_Phone", x)) > 0 Then Sms_List.Rows.Add(False, "Personal Mobile", ViewSV("Surname", x), ViewSV("Name", x), ViewSV("Mobile_Phone", x), pass2, ViewSV("Person_ID", x))
        Next
        Sms_List.Enabled = Sms_List.RowCount > 0
        btn_tag.Enabled = Sms_List.Enabled
        btn_untag.Enabled = Sms_List.Enabled
    End Sub

End Class
