' Keyboard and mouse shortcuts on the Roll form are linked to the per-project setup tables. The
' code also runs an incremental name search over the with_none list and guards the visitor grid
' while it is being edited. The mouse, F-key and barcode setup buttons each open a modal dialog,
' handing it values through pass1 to pass3. Afterwards they either save the form's
' button_attendance and button_type state to Tbl_roll_setup or reload it, and btn_keys_Click
' rebuilds the f_setup table from Tbl_roll_pre_programmed_buttons. manualy_enter_Key_attendance
' reads f_setup to decide which attendance items a pressed F2-F12 or 0-9 key ticks for the
' selected person. Shared flags such as visitation_active, manual_key_mode, resetting_attendance
' and mouse_adding use -1 for on and 0 for off, and are raised around the steps they mark.
Partial Public Class Roll
    Inherits System.Windows.Forms.Form

    'Check Tick box
    '--------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub btn_Mouse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Mouse.Click
        Try
            ' Test_Events returning -1 stops the handler before any dialog opens or anything is
            ' saved.
            If Test_Events() = -1 Then Exit Sub
            ' The current individual/group mode goes to the dialog through pass1 and is read back
            ' from pass1 once the modal dialog closes.
            pass1 = button_type
            Roll_Mouse_Setup.ShowDialog(Me)
            button_type = pass1
            '--------------------------------
            If Project.SelectedIndex > -1 Then
                ' The setup row is keyed by the project id held as item data of the selected
                ' Project entry, and every field below is written to row 0 of that result.
                OpenSE("SELECT * FROM [Tbl_roll_setup] WHERE [roll_project_id]=" & CInt(ComboItemD(Project, Project.SelectedIndex)) & ";")
                ' Slots 0-6 of button_attendance go to the seven service columns and slots 7-10 go
                ' to the four absent columns; btn_Barcode_Click reads them back in the same order.
                EditSE("mouse_service1", 0, button_attendance(0))
                EditSE("mouse_service2", 0, button_attendance(1))
                EditSE("mouse_service3", 0, button_attendance(2))
                EditSE("mouse_service4", 0, button_attendance(3))
                EditSE("mouse_service5", 0, button_attendance(4))
                EditSE("mouse_service6", 0, button_attendance(5))
                EditSE("mouse_service7", 0, button_attendance(6))
                EditSE("mouse_absent1", 0, button_attendance(7))
                EditSE("mouse_absent2", 0, button_attendance(8))
                EditSE("mouse_absent3", 0, button_attendance(9))
                EditSE("mouse_absent4", 0, button_attendance(10))
                EditSE("individual", 0, button_type)
                ' SaveSE commits all twelve edits together; nothing is saved when no project is
                ' selected.
                SaveSE()
            End If
        Catch ex As Exception
            ' err is given an empty extra-info string and the 'Roll Mouse Setup Activated' label,
            ' so the failure is reported rather than thrown to the caller.
            Dim oth As String = ""
            err("Roll Mouse Setup Activated", ex, oth, 0)
        End Try
    End Sub
    Private Sub Speed_find_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Speed_find.KeyDown
        ' Only Enter is handled; other keys reach Speed_find normally and trigger the incremental
        ' search through TextChanged.
        If e.KeyCode = Keys.Enter Then
            Try
                If with_none.SelectedIndex > -1 Then
                    ' Enter acts like double-clicking the highlighted with_none entry, passing the
                    ' Dummy args in place of real event args.
                    with_none_DoubleClick(sender, Dummy)
                    with_none.Focus()
                    ' The search is rerun after the double-click so the item matching the typed
                    ' text is highlighted again in the list as it now stands.
                    Speed_find_TextChanged(sender, Dummy)
                End If
                ' Enter is swallowed so that it never reaches the text box itself.
                e.SuppressKeyPress = True
            Catch ex As Exception
                Dim oth As String = ""
                err("Roll Speed Entry", ex, oth, 0)
            End Try
        End If
    End Sub
    Private Sub Speed_find_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Speed_find.TextChanged
        ' Empty or all-blank text skips the search and only returns focus to the box.
        If Len(Trim(Speed_find.Text)) > 0 Then
            ' b is where the scan for the next character starts, so each longer prefix only
            ' searches from the item the shorter prefix matched onward.
            Dim b As Integer = 0
            Dim found As Integer
            Dim Match As Integer
            Dim find_char As String
            ' Each pass extends the prefix by one character. For example, typing 'SM' against
            ' Adams, Smith, Smyth first selects Smith (index 1) for 'S', then rescans from index 1
            ' and keeps Smith for 'SM'.
            For x As Integer = 1 To Len(Trim(Speed_find.Text))
                find_char = UCase(Mid(Speed_find.Text, x, 1))
                found = 0
                For a As Integer = b To with_none.Items.Count - 1
                    ' A candidate must have the typed character at the same position x, and then
                    ' its first x characters must equal the first x typed characters, ignoring
                    ' case.
                    If (UCase(Mid(with_none.Items(a).ToString, x, 1))) = find_char Then
                        If x > 0 Then
                            If UCase(Left1(Trim(Speed_find.Text), x)) = UCase(Left1(with_none.Items(a).ToString, x)) Then
                                Match = -1
                            Else
                                Match = 0
                            End If
                        Else
                            Match = -1
                        End If
                        If Match = -1 Then
                            ' The first item that passes becomes the selection, and later
                            ' characters of the typed text continue from it.
                            with_none.SelectedIndex = a
                            b = a
                            Speed_find.Focus()
                            found = -1
                            Exit For
                        End If
                    End If
                Next
                ' When a character has no matching item, the selection stays on the last good
                ' match and the remaining characters are not tried.
                If found = 0 Then        ' nothing found
                    Speed_find.Focus()
                    Exit Sub
                End If
            Next
        End If
        Speed_find.Focus()
    End Sub

    Private Sub Visitors_grid_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles Visitors_grid.CellBeginEdit
        ' While a grid cell is in edit, visitation_active is -1, which makes
        ' manualy_enter_Key_attendance ignore keys; visitors_change records that the grid was
        ' edited.
        visitation_active = -1
        visitors_change = -1
    End Sub

    Private Sub Visitors_grid_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Visitors_grid.CellContentClick

    End Sub
    Private Sub Visitors_grid_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Visitors_grid.CellEndEdit
        '------------------------------------------------------------
        visitation_active = 0
    End Sub
    Private Sub Visitors_grid_EditingControlShowing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles Visitors_grid.EditingControlShowing
        ' DirectCast throws if the editing control is not a TextBox, and that exception is not
        ' caught here.
        Dim tb As TextBox = DirectCast(e.Control, TextBox)
        ' DataGridView reuses its editing control, so the handler is removed first; without this,
        ' each edit would attach one more copy of the key filter.
        RemoveHandler tb.KeyPress, AddressOf Visitor_Filter_KeyPress
        If Visitors_grid.CurrentCell.ColumnIndex = 1 And Not e.Control Is Nothing Then
            ' Only column 1 gets the key filter, so other columns accept any keys.
            AddHandler tb.KeyPress, AddressOf Visitor_Filter_KeyPress
        End If
    End Sub

    Private Sub Visitor_Filter_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Visitor_Filter.KeyPress
        ' Visitor_Filter and the column-1 grid editor share this handler, so both run Numbers_Only
        ' with mode 0.
        Numbers_Only(e, 0)
    End Sub
    Private Sub btn_keys_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_keys.Click
        Dim f_key_select As Integer
        Dim msg1 As String

        Try
            If Test_Events() = -1 Then Exit Sub
            ' The project id goes to the F-key dialog through pass1, and the modal dialog must
            ' close before f_setup is reloaded below.
            pass1 = ComboItemD(Project, Project.SelectedIndex)
            Roll_F_Key_Setup.ShowDialog(Me)
            OpenSV("SELECT * FROM [Tbl_roll_pre_programmed_buttons] WHERE [roll_project_id]=" & CInt(ComboItemD(Project, Project.SelectedIndex)) & ";")
            ' MaxRowSV is the last row index, so an empty result (-1) runs no iterations and
            ' leaves f_setup unchanged.
            For b = 0 To MaxRowSV
                f_key_select = ViewSV("f_key_no", b)
                ' Rows with f_key_no of 21 or more are skipped, so only key slots 0-20 are filled;
                ' these are the values manualy_enter_Key_attendance derives from the pressed key.
                If f_key_select < 21 Then
                    ' Columns 1-7 hold the service settings and columns 8-11 hold the absent
                    ' settings. Key entry looks these columns up by each attendance item's data
                    ' value and treats 1 as assigned.
                    f_setup(f_key_select, 1) = ViewSV("service_1", b)
                    f_setup(f_key_select, 2) = ViewSV("service_2", b)
                    f_setup(f_key_select, 3) = ViewSV("service_3", b)
                    f_setup(f_key_select, 4) = ViewSV("service_4", b)
                    f_setup(f_key_select, 5) = ViewSV("service_5", b)
                    f_setup(f_key_select, 6) = ViewSV("service_6", b)
                    f_setup(f_key_select, 7) = ViewSV("service_7", b)
                    '--------------------------------------------------------------
                    f_setup(f_key_select, 8) = ViewSV("absent_1", b)
                    f_setup(f_key_select, 9) = ViewSV("absent_2", b)
                    f_setup(f_key_select, 10) = ViewSV("absent_3", b)
                    f_setup(f_key_select, 11) = ViewSV("absent_4", b)
                End If
            Next
        Catch ex As Exception
            msg1 = ""
            err("Roll Keys Setup Activated", ex, msg1, 0)
        End Try
    End Sub
    '-------------------------------------------------------------------------
    Public Sub manualy_enter_Key_attendance(ByVal sender As System.Object, ByRef e As System.Windows.Forms.KeyEventArgs)
        Dim shift As Integer         ' Converted to at integer to save memory
        Dim save_atendance As Integer
        Dim F_Key_choice As Integer
        Dim list_select As Integer
        Dim list_place As Integer
        Dim saved As Integer
        Dim MSG1 As String
        Dim Answer1 As Integer
        Try
            Dim label As String = ""
            ' Only F2-F12 (key codes 113-123) and the top-row digits 0-9 (48-57) are handled; F1
            ' and every other key are ignored.
            If (e.KeyCode > 112 And e.KeyCode < 124) Or (e.KeyCode > 47 And e.KeyCode < 58) Then
                ' Keys are ignored while a visitor grid cell is being edited, while with_none is
                ' disabled, or when no person is selected in either list.
                If visitation_active = 0 And with_none.Enabled Then
                    If with_none.SelectedIndex > -1 Or with_att.SelectedIndex > -1 Then
                        '--------------------------------------------------------------  Is this an F Key Press
                        without_total.Text = with_none.Items.Count
                        ' Holding Ctrl (not Shift, despite the variable name) switches to the
                        ' mass-append branch below.
                        If e.Control = True Then shift = -1
                        ' F2-F12 map to slots 0-10 and digits 0-9 map to slots 11-20. For example,
                        ' F5 (116) gives slot 3 and the digit 7 (55) gives slot 18.
                        If e.KeyCode = 113 Then save_atendance = 0
                        If e.KeyCode = 114 Then save_atendance = 1
                        If e.KeyCode = 115 Then save_atendance = 2
                        If e.KeyCode = 116 Then save_atendance = 3
                        If e.KeyCode = 117 Then save_atendance = 4
                        If e.KeyCode = 118 Then save_atendance = 5
                        If e.KeyCode = 119 Then save_atendance = 6
                        If e.KeyCode = 120 Then save_atendance = 7
                        If e.KeyCode = 121 Then save_atendance = 8
                        If e.KeyCode = 122 Then save_atendance = 9
                        If e.KeyCode = 123 Then save_atendance = 10
                        If e.KeyCode = 48 Then save_atendance = 11
                        If e.KeyCode = 49 Then save_atendance = 12
                        If e.KeyCode = 50 Then save_atendance = 13
                        If e.KeyCode = 51 Then save_atendance = 14
                        If e.KeyCode = 52 Then save_atendance = 15
                        If e.KeyCode = 53 Then save_atendance = 16
                        If e.KeyCode = 54 Then save_atendance = 17
                        If e.KeyCode = 55 Then save_atendance = 18
                        If e.KeyCode = 56 Then save_atendance = 19
                        If e.KeyCode = 57 Then save_atendance = 20
                        '-------------------------------------- checking that at least 1 attendance has been picked
                        For g = 0 To attendance.Items.Count - 1
                            F_Key_choice = ListItemD(attendance, g)
                            If f_setup(save_atendance, F_Key_choice) = 1 Then
                                saved = -1
                                Exit For
                            End If
                        Next
                        ' An unconfigured key shows a message naming it and leaves without
                        ' changing ticks or manual_key_mode.
                        If saved = 0 Then
                            If e.KeyCode = 113 Then label = "F Key 2"
                            If e.KeyCode = 114 Then label = "F Key 3"
                            If e.KeyCode = 115 Then label = "F Key 4"
                            If e.KeyCode = 116 Then label = "F Key 5"
                            If e.KeyCode = 117 Then label = "F Key 6"
                            If e.KeyCode = 118 Then label = "F Key 7"
                            If e.KeyCode = 119 Then label = "F Key 8"
                            If e.KeyCode = 120 Then label = "F Key 9"
                            If e.KeyCode = 121 Then label = "F Key 10"
                            If e.KeyCode = 122 Then label = "F Key 11"
                            If e.KeyCode = 123 Then label = "F Key 12"
                            If e.KeyCode = 48 Then label = "Number Key 0"
                            If e.KeyCode = 49 Then label = "Number Key 1"
                            If e.KeyCode = 50 Then label = "Number Key 2"
                            If e.KeyCode = 51 Then label = "Number Key 3"
                            If e.KeyCode = 52 Then label = "Number Key 4"
                            If e.KeyCode = 53 Then label = "Number Key 5"
                            If e.KeyCode = 54 Then label = "Number Key 6"
                            If e.KeyCode = 55 Then label = "Number Key 7"
                            If e.KeyCode = 56 Then label = "Number Key 8"
                            If e.KeyCode = 57 Then label = "Number Key 9"
                            Answer1 = MsgBox(label & " is yet to be setup with attendance's", vbInformation, Pc)
                            Exit Sub
                        End If
                        ' manual_key_mode stays -1 while the ticks and saves below run, and is
                        ' cleared again at the end of the method.
                        manual_key_mode = -1
                        '------------------------------------------   normal ley pressing
                        If shift = 0 Then
                            '---------------------------------- getting which list box is selected
                            If with_none.SelectedIndex > -1 Then
                                list_select = 1
                                list_place = with_none.SelectedIndex
                            End If
                            '                   ---   list box with attendance
                            If with_att.SelectedIndex > -1 Then
                                list_select = 2
                                list_place = with_att.SelectedIndex
                            End If
                            If list_place = -1 Then Exit Sub
                            '--------------------------------------resetting attendence tick box
                            Dim tick_placed As Integer = -1
                            ' resetting_attendance is held at -1 only while the ticks are changed
                            ' in code, and is lowered straight after the loop.
                            resetting_attendance = -1
                            For x As Integer = 0 To attendance.Items.Count - 1
                                F_Key_choice = ListItemD(attendance, x)
                                If f_setup(save_atendance, F_Key_choice) = 1 Then
                                    attendance.SetItemChecked(x, True)
                                    attendance.SelectedIndex = x
                                    tick_placed = x
                                Else
                                    ' When Append_records is ticked, items not assigned to this
                                    ' key keep their current tick; otherwise they are unticked.
                                    If Append_records.Checked = 0 Then
                                        attendance.SetItemChecked(x, 0)
                                        attendance.SelectedIndex = x
                                    End If
                                End If
                            Next
                            resetting_attendance = 0
                            '-----------------------------------------
                            If tick_placed > -1 Then
                                New_mauanal_postion = tick_placed
                                attendance_ItemCheck(sender, Dummy)
                                New_mauanal_postion = -1
                            End If
                            attendance.SelectedIndex = -1
                            If list_select = 2 Then
                                with_none.SelectedIndex = -1
                                ' DoEvents lets pending list updates finish before the previous
                                ' position is looked up again, because the item count may have
                                ' changed.
                                Application.DoEvents()
                                ' The same position is reselected if it still exists, else the one
                                ' before it. For example, list_place 5 in a list now holding 5
                                ' items (0-4) selects 4, and an empty list selects nothing.
                                If with_att.Items.Count - 1 >= list_place Then
                                    with_att.SelectedIndex = list_place
                                ElseIf with_att.Items.Count > 0 Then
                                    If with_att.Items.Count - 1 >= list_place - 1 Then
                                        with_att.SelectedIndex = list_place - 1
                                    End If
                                End If
                                with_att.Focus()
                            End If
                            ' The with_none branch mirrors the with_att one above, so the keyboard
                            ' can move on from the same spot in whichever list was in use.
                            If list_select = 1 Then
                                with_att.SelectedIndex = -1
                                Application.DoEvents()
                                If with_none.Items.Count - 1 >= list_place Then
                                    with_none.SelectedIndex = list_place
                                ElseIf with_none.Items.Count > 0 Then
                                    If with_none.Items.Count - 1 >= list_place - 1 Then
                                        with_none.SelectedIndex = list_place - 1
                                    End If
                                End If
                                with_none.Focus()
                            End If
                        End If
                        '-------------------------------------------------------end of normal key presses   F 
                        '------------------------------------------------------------Start of shift + keys
                        If shift = -1 Then      'Mass Append
                            '---------------------------------- getting which list box is selected
                            If with_none.SelectedIndex > -1 Then
                                list_select = 1
                                list_place = with_none.SelectedIndex
                            End If
                            '                   ---   list box with attendance
                            If with_att.SelectedIndex > -1 Then
                                list_select = 2
                                list_place = with_att.SelectedIndex
                            End If
                            If list_place = -1 Then Exit Sub
                            '--------------------------------------resetting attendence tick box
                            Dim tick_placed As Integer = -1
                            resetting_attendance = -1
                            For x As Integer = 0 To attendance.Items.Count - 1
                                F_Key_choice = ListItemD(attendance, x)
                                ' Unlike the plain key branch, Ctrl+key always overwrites every
                                ' tick whatever Append_records says, and does not move the
                                ' attendance selection while ticking.
                                If f_setup(save_atendance, F_Key_choice) = 1 Then
                                    attendance.SetItemChecked(x, True)
                                    tick_placed = x
                                Else
                                    attendance.SetItemChecked(x, 0)
                                End If
                            Next
                            resetting_attendance = 0
                            '-----------------------------------------
                            If tick_placed > -1 Then
                                ' Add_family(0) runs with mouse_adding raised to -1, and only when
                                ' the key ticked at least one item.
                                mouse_adding = -1
                                Add_family(0)
                                mouse_adding = 0
                            End If
                            attendance.SelectedIndex = -1
                            ' Selection is restored in the same way as in the plain key branch.
                            If list_select = 2 Then
                                with_none.SelectedIndex = -1
                                Application.DoEvents()
                                If with_att.Items.Count - 1 >= list_place Then
                                    with_att.SelectedIndex = list_place
                                ElseIf with_att.Items.Count > 0 Then
                                    If with_att.Items.Count - 1 >= list_place - 1 Then
                                        with_att.SelectedIndex = list_place - 1
                                    End If
                                End If
                                with_att.Focus()
                            End If
                            If list_select = 1 Then
                                with_att.SelectedIndex = -1
                                Application.DoEvents()
                                If with_none.Items.Count - 1 >= list_place Then
                                    with_none.SelectedIndex = list_place
                                ElseIf with_none.Items.Count > 0 Then
                                    If with_none.Items.Count - 1 >= list_place - 1 Then
                                        with_none.SelectedIndex = list_place - 1
                                    End If
                                End If
                                with_none.Focus()
                            End If
                            '-------------------------------------------------------------End shift + keys
                        End If
                    End If
                End If
            End If
            ' Reached on every path that does not exit early, and manual_key_mode is reset even
            ' when no key was handled.
            manual_key_mode = 0
        Catch ex As Exception
            MSG1 = ""
            err("Roll Manually enter keys attendance", ex, MSG1, 0)
        End Try
    End Sub
    '-----------------------------------------------------------------------------------
    Private Sub ToolStripDropDownButton_Toolbox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDropDownButton_Toolbox.Click
        Exit_focus.Focus()
    End Sub
    Private Sub Btn_Date_Notes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Date_Notes.Click
        ' The notes dialog gets mode 3, the current date id and the project id through pass1 to
        ' pass3, and Test_Notes_Active runs only after the modal dialog closes.
        pass1 = 3
        pass2 = Current_Date_id
        pass3 = ComboItemD(Project, Project.SelectedIndex)
        Common_Edit_Notes.ShowDialog()
        Test_Notes_Active()
    End Sub
    Private Sub btn_Barcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Barcode.Click
        Try
            If Test_Events() = -1 Then Exit Sub
            ' roll_barcode_entry is -1 only while the barcode dialog is open.
            roll_barcode_entry = -1
            pass1 = ComboItemD(Project, Project.SelectedIndex)
            Roll_Barcode.ShowDialog(Me)
            roll_barcode_entry = 0
            OpenSV("SELECT * FROM [Tbl_roll_setup] WHERE [roll_project_id]=" & CInt(ComboItemD(Project, Project.SelectedIndex)) & ";")
            ' Nothing is reloaded when the project has no setup row.
            If MaxRowSV > -1 Then
                Dim temp1 As Integer
                temp1 = ViewSV("mouse_service1", 0)
                ' For an Integer, Nothing is 0, so each test keeps a nonzero stored value and
                ' otherwise writes 0. The slots are read back in the same order btn_Mouse_Click
                ' writes them.
                If temp1 <> Nothing Then button_attendance(0) = temp1 Else button_attendance(0) = 0
                temp1 = ViewSV("mouse_service2", 0)
                If temp1 <> Nothing Then button_attendance(1) = temp1 Else button_attendance(1) = 0
                temp1 = ViewSV("mouse_service3", 0)
                If temp1 <> Nothing Then button_attendance(2) = temp1 Else button_attendance(2) = 0
                temp1 = ViewSV("mouse_service4", 0)
                If temp1 <> Nothing Then button_attendance(3) = temp1 Else button_attendance(3) = 0
                temp1 = ViewSV("mouse_service5", 0)
                If temp1 <> Nothing Then button_attendance(4) = temp1 Else button_attendance(4) = 0
                temp1 = ViewSV("mouse_service6", 0)
                If temp1 <> Nothing Then button_attendance(5) = temp1 Else button_attendance(5) = 0
                temp1 = ViewSV("mouse_service7", 0)
                If temp1 <> Nothing Then button_attendance(6) = temp1 Else button_attendance(6) = 0
                temp1 = ViewSV("mouse_absent1", 0)
                If temp1 <> Nothing Then button_attendance(7) = temp1 Else button_attendance(7) = 0
                temp1 = ViewSV("mouse_absent2", 0)
                If temp1 <> Nothing Then button_attendance(8) = temp1 Else button_attendance(8) = 0
                temp1 = ViewSV("mouse_absent3", 0)
                If temp1 <> Nothing Then button_attendance(9) = temp1 Else button_attendance(9) = 0
                temp1 = ViewSV("mouse_absent4", 0)
                If temp1 <> Nothing Then button_attendance(10) = temp1 Else button_attendance(10) = 0
                temp1 = ViewSV("individual", 0)
                ' The individual flag restores button_type, which btn_Mouse_Click saves alongside
                ' the eleven slots.
                If temp1 <> Nothing Then button_type = temp1 Else button_type = 0
            End If
        Catch ex As Exception
            Dim oth As String = ""
            err("Roll BarCode Setup Activated", ex, oth, 0)
        End Try
    End Sub
    '-------------------------------------------------------------------------------------------------------------
    Private Sub ToolStripButton1_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1_save.Click
        Exit_focus.Focus()
        ' Save and Update differ only in Save_Roll's first argument: 0 here and -1 for Update.
        Save_Roll(0, 0)
    End Sub
    Private Sub ToolStripButton1_Update_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1_Update.Click
        Exit_focus.Focus()
        Save_Roll(-1, 0)
    End Sub
End Class
