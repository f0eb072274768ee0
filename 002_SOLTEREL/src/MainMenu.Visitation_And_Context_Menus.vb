' Handles the main menu's remaining user events: opening a group member's family file, the
' pastoral visitation list and its pre-visit notes, the type-ahead Fast_Find search over
' Address_Book, tab highlighting, switching church database through a restart file, cloud update
' polling, and clipboard context menus for three text editors. Several handlers hand values to
' other forms through shared globals such as pass1, pass2 and PassA, which are set just before the
' dialog or routine is called. The visitation handlers share the visitation_loading flag. It is
' set to -1 while the code itself changes the grid or the note box, so that the resulting change
' events do not mark the note as edited.
Imports System.ComponentModel
Imports System.IO
Imports System.Security
Imports System.Text.RegularExpressions
Imports TXTextControl

Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    Private Sub btn_group_open_Click(sender As Object, e As EventArgs) Handles btn_group_open.Click
        Try
            ' Nothing happens unless a group member is selected. Secure_Test(2) returning above
            ' zero also stops the open.
            If Group_people.SelectedIndex > -1 Then
                If Secure_Test(2) > 0 Then Exit Sub
                CursorBusy()
                clear_all()
                ' The selection is checked again after clear_all, before it is read.
                If Group_people.SelectedIndex > -1 Then
                    ' For Group_Choice entries 11 and 12 the key is the item's own data value. For
                    ' every other group type it comes from ListItemD2 with argument 1.
                    If ComboItemD(Group_Choice, -1) = 12 Or ComboItemD(Group_Choice, -1) = 11 Then
                        pass2 = ListItemD(Group_people, -1)
                    Else
                        pass2 = ListItemD2(Group_people, 1, -1)
                    End If
                    ' The key goes into pass2 and pass1 is set to 2 before
                    ' Open_Family_File_For_Edit is called.
                    pass1 = 2
                    Open_Family_File_For_Edit(Me)
                End If
            End If
        Catch ex As Exception
            err("Main Menu group open click", ex, "", 0)
        End Try
    End Sub

    Private Sub btn_address_edit_Click(sender As Object, e As EventArgs) Handles btn_address_edit.Click
        ' The current size, position and window state are stored in globals before the address
        ' program is activated.
        Win_width = Width : win_height = Height : win_top = Top : win_left = Left : win_State = WindowState
        Main_Menu_Activate_Program(1)
    End Sub
    Private Sub TabPage8_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TabPage8.Click
    End Sub

    ' *************************** toolbar, menu system section tool box toolbar *************************

    Private Sub ToolStripMenuItem_Navigate_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Navigate.Click
        ToolBox_Navigate(Me, -1)
    End Sub
    Private Sub ToolStripMenuItem_Exit_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Exit.Click
        Dim right_but As Integer
        Toolbox_Close(right_but)
    End Sub
    Private Sub HelpContentsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpContentsToolStripMenuItem.Click
        ToolBox_Help(CType(Tag, String), 2)
    End Sub
    Private Sub HelpIndexToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpIndexToolStripMenuItem.Click
        ToolBox_Help(CType(Tag, String), 3)
    End Sub
    Private Sub FenviVioManualToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FenviVioManualToolStripMenuItem.Click
        ToolBox_Help(CType(Tag, String), 4)
    End Sub
    Private Sub AboutFenviVioToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutFenviVioToolStripMenuItem.Click
        ToolBox_Help(CType(Tag, String), 5)
    End Sub
    Private Sub ToolStripMenuItem_Manual_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Manual.Click
        Toolbox_Manual_specific_page(1)
    End Sub
    Private Sub ToolStripButton_Manual_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Manual.Click
        ToolBox_Help(CType(Tag, String), 4)
    End Sub
    Private Sub ToolStripMenuItem_Scribble_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Scribble.Click
        ToolBox_Scribble_Pad()
    End Sub
    Private Sub btn_address_report_Click(sender As Object, e As EventArgs) Handles btn_address_report.Click
        Try
            ' Each guard exits early in turn: the security test, the family selection, then the
            ' network area check and lock, then the visitation setup lock.
            If Secure_Test(47) > 0 Then Exit Sub
            If Address_Book.SelectedIndex = -1 Then MsgBox("Please choose a family first before continuing", vbInformation, Pc) : Exit Sub
            If Network_Check_Lock_area(1) = -1 Then Exit Sub
            If Network_Lock_Area(2) = -1 Then Exit Sub
            If visitation_setup_lock_check() = -1 Then Exit Sub
            ' The dialog receives the family's item data value in pass1 and its display text in
            ' PassA.
            pass1 = ListItemD(Address_Book, -1) : PassA = Address_Book.Items(Address_Book.SelectedIndex).ToString
            Pastoral_Visitation_Request.ShowDialog()
            Top_Window(Me)
        Catch ex As Exception
            err("Main Menu address visitation activate", ex, "", 0)
        End Try
    End Sub
    Private Sub visitation_list_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles visitation_list.CellContentClick

    End Sub
    Private Sub visitation_list_DoubleClick(sender As Object, e As EventArgs) Handles visitation_list.DoubleClick
        ' A double-click completes the visit only when Btn_complete is enabled, so it cannot
        ' bypass the button's own state.
        If Btn_complete.Enabled = True Then Btn_complete.PerformClick()
    End Sub
    Private Sub visitation_list_SelectionChanged(sender As Object, e As EventArgs) Handles visitation_list.SelectionChanged
        ' This runs only when the code is not already loading. While visitation_loading is -1,
        ' filling Pre_Visit_Note raises TextChanged without re-enabling the save button.
        If visitation_loading <> -1 Then
            visitation_loading = -1
            ' Column 4 of the grid holds the pre-visit note text.
            Pre_Visit_Note.Text = CType(visitation_list.Rows(visitation_list.CurrentCell.RowIndex).Cells(4).Value, String)
            ' A freshly loaded note counts as unedited, so Save starts disabled.
            Btn_visit_note_save.Enabled = 0
            visitation_loading = 0
        End If
    End Sub
    Private Sub Pre_Visit_Note_TextChanged(sender As Object, e As EventArgs) Handles Pre_Visit_Note.TextChanged
        ' Only typing by the user enables Save, because programmatic loads set visitation_loading
        ' to -1 first.
        If visitation_loading <> -1 Then Btn_visit_note_save.Enabled = 1
    End Sub
    Private Sub Btn_Delete_Click(sender As Object, e As EventArgs) Handles Btn_Delete.Click
        Try
            ' A selected row is required, and the user must confirm. Deleting keeps no record,
            ' unlike completing the visit.
            If visitation_list.SelectedRows.Count = 0 Then MsgBox("Please choose which visitation record that you wish to remove first", vbInformation, Pc) : Exit Sub
            If MsgBox("Please confirm that you wish to delete this Visitation Request" + Carriage_R_D + "(By deleting this record no records will be kept of this request, if the visitation has been completed then choose the 'Visit Complete' option to save this visitation in the families file)", vbQuestion + vbYesNo, Pc) = vbNo Then Exit Sub
            ' Column 5 holds the record's dummy_key. Every table row with that key is deleted and
            ' saved.
            Dim del_key As Integer = CType(visitation_list.Rows(visitation_list.CurrentCell.RowIndex).Cells(5).Value, Integer)
            DB_Family_Edit_Single.OpenSE("SELECT * FROM tbl_Visitation_Request WHERE dummy_key=" + CStr(del_key) + ";")
            DB_Family_Edit_Single.DeleteAllRowsSE()
            DB_Family_Edit_Single.SaveSE()
            ' The guard keeps the SelectionChanged raised by removing the row from reloading the
            ' note mid-removal.
            visitation_loading = -1
            Dim row As DataGridViewRow = Me.visitation_list.CurrentRow
            visitation_list.Rows.Remove(row)
            visitation_loading = 0
            Me.Pre_Visit_Note.Text = ""
            ' When the last row goes, the list, note and every visitation button are disabled.
            ' Otherwise the note of the row that is now current is shown.
            If Me.visitation_list.Rows.Count = 0 Then
                Me.visitation_list.Enabled = False
                Me.Label11.Enabled = False
                Me.Pre_Visit_Note.Enabled = False
                Me.Btn_visit_note_save.Enabled = False
                Me.Btn_Delete.Enabled = False
                Me.Btn_complete.Enabled = False
            Else
                If Me.visitation_list.SelectedRows.Count > 0 Then Me.Pre_Visit_Note.Text = CType(Me.visitation_list.Rows(Me.visitation_list.CurrentCell.RowIndex).Cells(4).Value, String)
            End If
            MsgBox("The Visitation Request has been removed", vbInformation, Pc)
        Catch ex As Exception
            err("Main Menu remove visitation request", ex, "", 0)
        End Try
    End Sub
    Private Sub Btn_visit_note_save_Click(sender As Object, e As EventArgs) Handles Btn_visit_note_save.Click
        Try
            ' The database row is found by the dummy_key in column 5. It is updated only if the
            ' query returned a row (MaxRowSE > -1), but the grid cells are updated either way.
            Dim del_key As Integer = CType(visitation_list.Rows(visitation_list.CurrentCell.RowIndex).Cells(5).Value, Integer)
            DB_Family_Edit_Single.OpenSE("SELECT * FROM tbl_visitation_request WHERE dummy_key=" + CStr(del_key) + ";")
            If MaxRowSE > -1 Then
                DB_Family_Edit_Single.EditSE("Pre_notes", 0, Trim(Pre_Visit_Note.Text))
                DB_Family_Edit_Single.SaveSE()
            End If
            ' The trimmed note is written to column 4. Column 3 shows "Yes" when the note is
            ' non-empty and is blank otherwise. For example, "  call first " is saved as "call
            ' first" and flagged "Yes".
            visitation_list.Rows(visitation_list.CurrentCell.RowIndex).Cells(4).Value = Trim(Pre_Visit_Note.Text)
            If Len(Trim(Pre_Visit_Note.Text)) > 0 Then
                visitation_list.Rows(visitation_list.CurrentCell.RowIndex).Cells(3).Value = "Yes"
            Else
                visitation_list.Rows(visitation_list.CurrentCell.RowIndex).Cells(3).Value = ""
            End If
            Btn_visit_note_save.Enabled = 0
        Catch ex As Exception
            err("Main Menu save visit note", ex, "", 0)
        End Try
    End Sub

    Private Sub Fast_Find_GotFocus(sender As Object, e As EventArgs) Handles Fast_Find.GotFocus
        ' Re-running the search on focus selects the match for any text already in the box.
        Call Fast_Find_TextChanged(sender, Dummy)
    End Sub
    Private Sub Fast_Find_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Fast_Find.KeyPress
        On Error Resume Next
        ' Enter is swallowed so it does not reach the box. It opens the selected family only when
        ' a family is selected and the box is not empty.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            If Address_Book.SelectedIndex > -1 Then
                If Len(Fast_Find.Text) > 0 Then btn_address_open.PerformClick()
            End If
        End If
    End Sub
    Private Sub Fast_Find_TextChanged(sender As Object, e As EventArgs) Handles Fast_Find.TextChanged
        ' Any error in the search is skipped, leaving the last selection in place.
        On Error Resume Next
        ' Type-ahead search: each typed character narrows the match from the index where the
        ' previous character matched. The candidate's character at that position must equal the
        ' typed one, ignoring case, and its first loop1 characters must also match the typed
        ' prefix through Left1.
        If Len(Trim(Fast_Find.Text)) > 0 Then
            Dim strt As Integer = 0
            For loop1 = 1 To Len(Trim(Fast_Find.Text))
                Dim here As String = UCase(Mid(Fast_Find.Text, loop1, 1)) : Dim found As Integer = 0 : Dim match As Integer
                ' The scan resumes at strt rather than at zero. For example, with items Brown,
                ' Smith and Smythe, typing "S" selects Smith at index 1, and "SM" starts from
                ' index 1 and keeps Smith.
                For loop2 = strt To Address_Book.Items.Count - 1
                    If UCase(Mid(Address_Book.Items(loop2).ToString, loop1, 1)) = here Then
                        If loop1 > 0 Then
                            If UCase(Left1(Trim(Fast_Find.Text), loop1)) = UCase(Left1(Address_Book.Items(loop2).ToString, loop1)) Then
                                match = -1
                            Else
                                match = 0
                            End If
                        Else
                            match = -1
                        End If
                        If match = -1 Then
                            Address_Book.SelectedIndex = loop2
                            strt = loop2
                            Fast_Find.Focus() : found = -1 : Exit For
                        End If
                    End If
                Next
                ' If no item matches the current prefix, the search stops and the previous
                ' character's selection stays.
                If found = 0 Then
                    Fast_Find.Focus()
                    Exit Sub
                End If
            Next
        End If
        Fast_Find.Focus()
    End Sub
    Private Sub Group_Total_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Group_Total.Click
    End Sub
    Private Sub Church_Tab_Click(sender As Object, e As EventArgs) Handles Church_Tab.Click
        ' Each tab selects its Program_Selection page (0 to 3) and paints itself in
        ' Current_Active_Tab_colour, looked up by colour name. The other three tabs are reset to
        ' the default colour. Every tab except Setup also moves focus to its page's menu list.
        Program_Selection.SelectedIndex = 0 : setup_menu_shading()
        Church_Tab.BackColor = Color.FromName(Current_Active_Tab_colour) : Explore_tab.BackColor = Control.DefaultBackColor : Utilities_Tab.BackColor = Control.DefaultBackColor : Setup_tab.BackColor = Control.DefaultBackColor
        menu_List0.Focus()
    End Sub
    Private Sub Explore_tab_Click(sender As Object, e As EventArgs) Handles Explore_tab.Click
        Program_Selection.SelectedIndex = 1 : setup_menu_shading()
        Church_Tab.BackColor = Control.DefaultBackColor : Explore_tab.BackColor = Color.FromName(Current_Active_Tab_colour) : Utilities_Tab.BackColor = Control.DefaultBackColor : Setup_tab.BackColor = Control.DefaultBackColor
        menu_List1.Focus()
    End Sub
    Private Sub Utilities_Tab_Click(sender As Object, e As EventArgs) Handles Utilities_Tab.Click
        Program_Selection.SelectedIndex = 2 : setup_menu_shading()
        Church_Tab.BackColor = Control.DefaultBackColor : Explore_tab.BackColor = Control.DefaultBackColor : Utilities_Tab.BackColor = Color.FromName(Current_Active_Tab_colour) : Setup_tab.BackColor = Control.DefaultBackColor
        menu_List2.Focus()
    End Sub
    Private Sub Setup_tab_Click(sender As Object, e As EventArgs) Handles Setup_tab.Click
        Program_Selection.SelectedIndex = 3 : setup_menu_shading()
        Church_Tab.BackColor = Control.DefaultBackColor : Explore_tab.BackColor = Control.DefaultBackColor : Utilities_Tab.BackColor = Control.DefaultBackColor : Setup_tab.BackColor = Color.FromName(Current_Active_Tab_colour)
    End Sub
    Private Sub DB_Listbox_DoubleClick(sender As Object, e As EventArgs) Handles DB_Listbox.DoubleClick
        If DB_Listbox.SelectedIndex = -1 Then Exit Sub
        ' The cloud warning is informational only. The database change still goes ahead.
        If Cloud_Active = -1 Then MsgBox("Currently Pastoral Care is in Cloud mode, any database that you choose to load, including the training database, will not be on the church Cloud network", vbInformation, Pc)
        ' The list index is passed as typ, so index 1 skips the chooser dialog and goes straight
        ' to database value 8.
        Change_church_DataBase(DB_Listbox.SelectedIndex)
    End Sub
    Sub Change_church_DataBase(ByVal typ As Integer)
        Try
            ' For typ 1, pass1 is set to 8, the same value the chooser gives its "Training Mode"
            ' entry.
            If typ = 1 Then
                pass1 = 8
            Else
                X_DB_To_Load.StartPosition = FormStartPosition.CenterScreen
                ' The seven church names are read from global settings only while Church_Names(0)
                ' is still Nothing. After that the cached array is reused.
                If Church_Names(0) = Nothing Then
                    DB_Global_View_Single.OpenGSV("Church_DB_Names")
                    Church_Names(0) = DB_Global_View_Single.ViewGSV("Church1", 0)
                    Church_Names(1) = DB_Global_View_Single.ViewGSV("Church2", 0)
                    Church_Names(2) = DB_Global_View_Single.ViewGSV("Church3", 0)
                    Church_Names(3) = DB_Global_View_Single.ViewGSV("Church4", 0)
                    Church_Names(4) = DB_Global_View_Single.ViewGSV("Church5", 0)
                    Church_Names(5) = DB_Global_View_Single.ViewGSV("Church6", 0)
                    Church_Names(6) = DB_Global_View_Single.ViewGSV("Church7", 0)
                End If
                X_DB_To_Load.Church_Load.Items.Clear()
                ' The chooser lists the seven churches with values 1 to 7 and Training Mode as 8.
                ' Shadow Database (99) is added only when both Wifi_Active and Shadow_Db are -1.
                For loop1 = 0 To 6 : X_DB_To_Load.Church_Load.Items.Add(New ItemData(Church_Names(loop1), loop1 + 1)) : Next
                X_DB_To_Load.Church_Load.Items.Add(New ItemData("Training Mode", 8))
                If Wifi_Active = -1 Then If Shadow_Db = -1 Then X_DB_To_Load.Church_Load.Items.Add(New ItemData("Shadow Database", 99))
                ' -2 is a sentinel. If pass1 still holds it after the dialog closes, no database
                ' was chosen and nothing restarts.
                pass1 = -2
                X_DB_To_Load.ShowDialog()
                If pass1 = -2 Then Exit Sub
            End If
            Dim udtfile As String
            Dim udtable As Integer
            udtfile = local_setting_path + "Restart.dat"
110:        CursorBusy()
            Application.DoEvents()
            ' The chosen value is written to Restart.dat under local_setting_path, replacing any
            ' existing file, and then the program restarts. Trim removes the leading space that
            ' Str adds to positive numbers, so 8 is written as "8".
            done_save_on_exit = -1
            If File.Exists(udtfile) Then File.Delete(udtfile)
            udtable = pass1
            Dim fs As New StreamWriter(udtfile)
            fs.Write(Trim(Str(udtable)))
            fs.Close()
            fs.Dispose()
            Restart_PC()
        Catch ex As Exception
            err("Loading in a new DB", ex, "", 0)
        End Try
    End Sub
    Private Sub DB_Listbox_GotFocus(sender As Object, e As EventArgs) Handles DB_Listbox.GotFocus
        ' Focusing the database list clears the selection in menu_List0.
        menu_List0.SelectedIndex = -1
    End Sub
    Private Sub family_portrait_Click(sender As Object, e As EventArgs) Handles family_portrait.Click
        ' An empty path or a missing file stops with an explanation. Otherwise the family
        ' description and portrait path are handed over in PassA and PassB.
        If Len(Main_menu_portrait_file) = 0 Or File.Exists(Main_menu_portrait_file) = False Then
            MsgBox("Unable to display the full size portrait as a portrait is yet to be added to this family." +
            Carriage_R_D + "If portraits are not used within your church then this portrait displayed at the Main Menu can be disabled by entering the Global Settings setup area, choosing General Options and then un ticking the Disable portraits at Main Menu, Roll & Finance option.", vbInformation, Pc) : Exit Sub
        End If
        PassA = ListDesc(Address_Book, Address_Book.SelectedIndex)
        PassB = Main_menu_portrait_file
        Main_Menu_portrait.ShowDialog() : Top_Window(Me)
    End Sub
    Private Sub menu_List0_LocationChanged(sender As Object, e As EventArgs) Handles menu_List0.LocationChanged

    End Sub
    Private Sub menu_List0_RegionChanged(sender As Object, e As EventArgs) Handles menu_List0.RegionChanged
    End Sub
    Private Sub menu_List0_SelectedIndexChanged(sender As Object, e As EventArgs) Handles menu_List0.SelectedIndexChanged

    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs)
    End Sub
    Private Sub btn_group_report_Click(sender As Object, e As EventArgs) Handles btn_group_report.Click
        Try
            Dim kin As Integer
            ' Group_Choice entries 11 and 12 build the master table with kin 2, and all others
            ' with kin 1. A True result from Make_Master_Table stops before the tree dialog opens.
            If ComboItemD(Group_Choice, -1) = 12 Or ComboItemD(Group_Choice, -1) = 11 Then kin = 2 Else kin = 1
            If Make_Master_Table(Group_people, kin) = True Then Exit Sub
            Floating_Tree_Control.ShowDialog() : Top_Window(Me)
        Catch ex As Exception
            err("Launching floating tree from Main Menu", ex, "", 0)
        End Try
    End Sub

    Private Sub ToolStripMenuItem_QuickDate_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_QuickDate.Click
        Quick_Date_Activate()
    End Sub

    Private Sub email_panel_Paint(sender As Object, e As PaintEventArgs) Handles email_panel.Paint

    End Sub

    Private Sub Alpha_colour_SelectedIndexChanged(sender As Object, e As EventArgs)
    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        Close()
    End Sub

    Private Sub Alert_timer_Tick(sender As Object, e As EventArgs) Handles Alert_timer.Tick
        ' Each tick swaps the alert button between Cornsilk and the open button's colour, and the
        ' alert text between light grey and black, making both flash.
        If Btn_Alerts.BackColor = btn_address_open.BackColor Then
            Btn_Alerts.BackColor = Color.Cornsilk : Alerts_List.ForeColor = Color.LightGray
        Else
            Btn_Alerts.BackColor = btn_address_open.BackColor : Alerts_List.ForeColor = Color.Black
        End If
    End Sub

    Private Sub MainMenu_Validated(sender As Object, e As EventArgs) Handles Me.Validated
    End Sub

    Private Sub Getting_Started_Menu_Click(sender As Object, e As EventArgs) Handles Getting_Started_Menu.Click
        ToolBox_Help(CType(Tag, String), 6)
    End Sub
    Private Sub Cloud_DB_Click(sender As Object, e As EventArgs) Handles Cloud_DB.Click
        ' Cload_Item_awaiting runs only after the sync dialog has been closed.
        Cloud_Sync_Info.ShowDialog() : Cload_Item_awaiting()
    End Sub

    Private Sub Cloud_Timer_Tick(sender As Object, e As EventArgs) Handles Cloud_Timer.Tick
        Try
            ' The update file is polled only when no update is pending, cloud mode is on, no
            ' message is already showing and Cloud_Notification is 1.
            If Cloud_Waiting_For_Update <> -1 Then
                If Cloud_Active = -1 Then
                    Church_Online_Status()
                    If Cloud_message_Active = 0 Then
                        If Cloud_Notification = 1 Then
                            If File.Exists(Drop_Box_folder + "Last_Update.dat") Then
                                Dim now As String = CStr(File.GetLastWriteTime(Drop_Box_folder + "Last_Update.dat"))
                                ' The file's last-write time, as text, is compared with the last
                                ' one seen. A change shows the message once, and
                                ' Cloud_message_Active = -1 blocks further messages on later
                                ' ticks.
                                If now <> Cloud_Last_Update Then Cloud_message_Active = -1 : MsgBox("The church office has just updated the Cloud records" + Carriage_R_D + "To get the latest Cloud records exit Pastoral Care then re enter the program again.", vbInformation, Pc) : Cloud_Last_Update = now
                            End If
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ContextMenu_Clipboard1_Opening(sender As Object, e As CancelEventArgs) Handles ContextMenu_Clipboard1.Opening
        ' Menu items are enabled from the editor's current state each time the menu opens. Cut
        ' follows CanCopy, because both need a selection.
        Context_Cut1.Enabled = Sms_Text.CanCopy() : Context_Copy1.Enabled = Sms_Text.CanCopy
        Context_Paste1.Enabled = Sms_Text.CanPaste() : Context_Undo1.Enabled = Sms_Text.CanUndo
        Context_Redo1.Enabled = Sms_Text.CanRedo()
        If Len(Sms_Text.Text) > 0 Then Context_Search1.Enabled = True Else Context_Search1.Enabled = False
        ' The undo and redo captions name the action they will reverse or repeat.
        Context_Undo1.Text = "Undo " + Sms_Text.UndoActionName
        Context_Redo1.Text = "Redo " + Sms_Text.RedoActionName
    End Sub
    Private Sub Context_Cut_Click1(sender As Object, e As EventArgs) Handles Context_Cut1.Click
        Sms_Text.Cut()
    End Sub
    Private Sub Context_Copy_Click1(sender As Object, e As EventArgs) Handles Context_Copy1.Click
        Sms_Text.Copy()
    End Sub
    Private Sub Context_Paste_Click1(sender As Object, e As EventArgs) Handles Context_Paste1.Click
        ' The editor takes focus before pasting so the paste goes into it.
        Sms_Text.Focus()
        Sms_Text.Paste()
    End Sub
    Private Sub Context_Undo_Click1(sender As Object, e As EventArgs) Handles Context_Undo1.Click
        Sms_Text.Undo()
    End Sub
    Private Sub Context_Redo_Click1(sender As Object, e As EventArgs) Handles Context_Redo1.Click
        Sms_Text.Redo()
    End Sub
    Private Sub Context_Search_Click1(sender As Object, e As EventArgs) Handles Context_Search1.Click
        Sms_Text.Find()
    End Sub


    Private Sub ContextMenu_Clipboard2_Opening(sender As Object, e As CancelEventArgs) Handles ContextMenu_Clipboard2.Opening
        ' The same Opening logic as the SMS menu is applied to Email_Text.
        Context_Cut2.Enabled = Email_Text.CanCopy() : Context_Copy2.Enabled = Email_Text.CanCopy
        Context_Paste2.Enabled = Email_Text.CanPaste() : Context_Undo2.Enabled = Email_Text.CanUndo
        Context_Redo2.Enabled = Email_Text.CanRedo()
        If Len(Email_Text.Text) > 0 Then Context_Search2.Enabled = True Else Context_Search2.Enabled = False
        Context_Undo2.Text = "Undo " + Email_Text.UndoActionName
        Context_Redo2.Text = "Redo " + Email_Text.RedoActionName
    End Sub
    Private Sub Context_Cut2_Click(sender As Object, e As EventArgs) Handles Context_Cut2.Click
        Email_Text.Cut()
    End Sub
    Private Sub Context_Copy2_Click(sender As Object, e As EventArgs) Handles Context_Copy2.Click
        Email_Text.Copy()
    End Sub
    Private Sub Context_Paste2_Click(sender As Object, e As EventArgs) Handles Context_Paste2.Click
        Email_Text.Focus()
        Email_Text.Paste()
    End Sub
    Private Sub Context_Undo2_Click(sender As Object, e As EventArgs) Handles Context_Undo2.Click
        Email_Text.Undo()
    End Sub
    Private Sub Context_Redo2_Click(sender As Object, e As EventArgs) Handles Context_Redo2.Click
        Email_Text.Redo()
    End Sub
    Private Sub Context_Search2_Click(sender As Object, e As EventArgs) Handles Context_Search2.Click
        Email_Text.Find()
    End Sub
    Private Sub Context_Colour2_Click(sender As Object, e As EventArgs) Handles Context_Colour2.Click
        ' Set_TextControl_Colour gets 0 from the Colour item and 1 from the Background item. Focus
        ' then returns to the editor.
        Set_TextControl_Colour(Email_Text, 0) : Email_Text.Focus()
    End Sub
    Private Sub Context_Background2_Click(sender As Object, e As EventArgs) Handles Context_Background2.Click
        Set_TextControl_Colour(Email_Text, 1) : Email_Text.Focus()
    End Sub

    Private Sub ContextMenu_Clipboard3_Opening(sender As Object, e As CancelEventArgs) Handles ContextMenu_Clipboard3.Opening
        ' The same Opening logic is applied to the TextControl editor.
        Context_Cut3.Enabled = TextControl.CanCopy() : Context_Copy3.Enabled = TextControl.CanCopy
        Context_Paste3.Enabled = TextControl.CanPaste() : Context_Undo3.Enabled = TextControl.CanUndo
        Context_Redo3.Enabled = TextControl.CanRedo()
        If Len(TextControl.Text) > 0 Then Context_Search3.Enabled = True Else Context_Search3.Enabled = False
        Context_Undo3.Text = "Undo " + TextControl.UndoActionName
        Context_Redo3.Text = "Redo " + TextControl.RedoActionName
    End Sub
    Private Sub Context_Cut3_Click(sender As Object, e As EventArgs) Handles Context_Cut3.Click
        TextControl.Cut()
    End Sub
    Private Sub Context_Copy3_Click(sender As Object, e As EventArgs) Handles Context_Copy3.Click
        TextControl.Copy()
    End Sub
    Private Sub Context_Paste3_Click(sender As Object, e As EventArgs) Handles Context_Paste3.Click
        TextControl.Focus()
        TextControl.Paste()
    End Sub
    Private Sub Context_Undo3_Click(sender As Object, e As EventArgs) Handles Context_Undo3.Click
        TextControl.Undo()
    End Sub
    Private Sub Context_Redo3_Click(sender As Object, e As EventArgs) Handles Context_Redo3.Click
        TextControl.Redo()
    End Sub
    Private Sub Context_Search3_Click(sender As Object, e As EventArgs) Handles Context_Search3.Click
        TextControl.Find()
    End Sub
    Private Sub Context_Colour3_Click(sender As Object, e As EventArgs) Handles Context_Colour3.Click
        ' Focus returns to the editor after the colour is set, as it does for Email_Text.
        Set_TextControl_Colour(TextControl, 0) : TextControl.Focus()
    End Sub
    Private Sub Context_Background3_Click(sender As Object, e As EventArgs) Handles Context_Background3.Click
        Set_TextControl_Colour(TextControl, 1) : TextControl.Focus()
    End Sub
End Class
