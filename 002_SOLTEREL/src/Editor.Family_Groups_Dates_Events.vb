' Partial code of the Editor form that handles a person's occupation, PIN allocation and checking,
' the file created and last edit date boxes, the family group and family date lists, and the
' family event, other contact and visitation grids. Date cells in the grids are checked in
' CellValidating, which holds a good date in Final_date and raises Grid_date_pending; the
' CellValidated that follows writes it back into the cell and clears the flag. Values for the
' dialogs go out through pass1, pass2 and PassA, and pass1 and pass2 also come back from the
' occupation dialog. Edits are marked through the form-wide flags Update_record, Refresh_Groups
' and Test_Validating and through Alter_Change with a section number. The Turn_*_off methods
' disable a section's buttons once its list or grid is empty.
Partial Public Class Editor
    Inherits System.Windows.Forms.Form
    ''' <summary>The answer of the last message box, where a handler keeps none of its own.</summary>
    Private strResponse As Integer

#Region " Occupation Codes "


    ''' <summary>
    ''' Opens the add-occupation dialog, reloads the occupation list and then selects the entry
    ''' whose ComboItemD value equals pass2. Example: if pass2 comes back as 7 and the item at index
    ''' 3 reports 7, SelectedIndex becomes 3. If no item matches, the selection is left as it was.
    ''' </summary>
    Private Sub btn_Occupation_build_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Occupation_build.Click
        Try
            ' Both pass values are cleared before the dialog, so a value left over from an earlier
            ' dialog cannot be taken as this dialog's answer.
            pass1 = 0
            pass2 = 0
            Editor_Occupation_Add.ShowDialog()
            ' A pass1 of 1 after the dialog means nothing is reloaded or selected.
            If pass1 = 1 Then Return
            ' The list is reloaded before the search so that an occupation added in the dialog is
            ' there to be found.
            Call load_in_occupation()
            For T1 As Integer = 0 To Occupation.Items.Count - 1
                If ComboItemD(Occupation, T1) = pass2 Then
                    Occupation.SelectedIndex = T1
                    Exit For
                End If
            Next
        Catch ex As Exception
            ' Any exception is reported through err with a label for this action and does not
            ' leave the handler.
            err("Editor Add new occupation", ex, "", 0)
        End Try
    End Sub

#End Region

#Region " Groups Pin Code "

    '   line up all PINS to new one 

    Private Sub btn_Select_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Select.Click

        ' Finds the lowest number, from pin_auto_number upward, that no adult or child in the
        ' group and no row of tbl_pin holds. Each hit raises the candidate by one and restarts all
        ' three scans from the first adult, so the final number has passed every scan in one
        ' unbroken run. Example: adults hold 100 and 101 and the counter is 100; the first scan
        ' raises it to 101 and restarts, the second raises it to 102 and restarts, and the third
        ' finds no hit.
        Try
            ' This local shadows the form-level strResponse, so other handlers do not see the
            ' answer given here.
            Dim strResponse As Integer
            Dim Max_len As Integer
            If Len(Trim(Pin.Text)) > 0 Then
                strResponse = MsgBox("A P.I.N. Number already exists for this person, do you wish to continue in searching for a new one?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc)
                ' 7 is the value of a No answer, so declining leaves the PIN box as it is.
                If strResponse = 7 Then Return
            End If
            CursorBusy()
            Dim PinNum As String = Trim(Pin.Text)

LOOP1:
20:
            For T1 As Integer = 0 To Adult_list.Items.Count - 1
                ' Detail_Temp is resized to the bounds of Detail_Data for every row, so
                ' Family_Editor_Load_String_Array always gets an array of the full record size.
                Max_len = UBound(Detail_Data)
                ReDim Detail_Temp(Max_len)
                Call Family_Editor_Load_String_Array(Adult_list, Detail_Temp, T1)
                ' Index 13 of the loaded record is read as the PIN. Val turns blank text into 0,
                ' so a person with no PIN is compared as 0.
                If Val(Detail_Temp(13)) = pin_auto_number Then
                    pin_auto_number += 1
                    GoTo LOOP1
                End If
            Next

' The children are scanned next, starting from whatever candidate the adult scan left; a match
' restarts the scan from the first adult.
LOOP2:

25:
            For T1 As Integer = 0 To Child_list.Items.Count - 1
                Max_len = UBound(Detail_Data)
                ReDim Detail_Temp(Max_len)
                Call Family_Editor_Load_String_Array(Child_list, Detail_Temp, T1)
                If Val(Detail_Temp(13)) = pin_auto_number Then
                    pin_auto_number += 1
                    GoTo LOOP1
                End If
            Next

            ' The table is loaded again each time control passes here after a restart, and ViewSV
            ' and MaxRowSV are then read to scan its rows.
            Call OpenSV("tbl_pin")
' A final scan runs over every stored PIN row, from 0 to MaxRowSV, so numbers held by people
' outside this group are skipped too; a match restarts the scan from the first adult.
LOOP3:

56:

            For T1 As Integer = 0 To MaxRowSV
                If ViewSV("personal_pin", T1) = pin_auto_number Then 'Searching PIN File
                    pin_auto_number += 1
                    GoTo LOOP1
                End If
            Next

            ' The candidate shown here has passed all three scans.
            Pin.Text = pin_auto_number
            ' The counter moves past the number just given out, so the next request starts above
            ' it.
            pin_auto_number += 1

            ' The advanced counter is written into row 0 of tbl_startup and saved, so the next
            ' session starts from it rather than from the old value.
            Call OpenSE("tbl_startup")
            Call EditSE("pin_auto_number_start", 0, pin_auto_number)
            Call SaveSE()
            CursorFree()
            Exit Sub
        Catch ex As Exception
            err("Editor Autp Pin selection", ex, "", 0)
        End Try
    End Sub

   
    ''' <summary>
    ''' Reports whether the PIN typed in the box is held by anyone else. The cheaper in-memory group
    ''' lists are checked first and the database last. Any hit shows the caution and stops the
    ''' check.
    ''' </summary>
    Private Sub Btn_test_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_test.Click
        Try

            Dim strResponse As Integer
            Dim Max_len As Integer
            ' With an empty box there is nothing to compare, so the handler only explains and
            ' returns.
            If Len(Trim(Pin.Text)) = 0 Then
                strResponse = MsgBox("Before using this option, enter a persons P.I.N. number to see if anyone else has the same P.I.N. number.", MsgBoxStyle.Information, Pc)
                Return
            End If
            Dim PinNum As String = Trim(Pin.Text)

            '  to save time we are going to test the currently viewed group members first then through the rest of the database

            ' In the current group now
            For T1 As Integer = 0 To Adult_list.Items.Count - 1
                ' The selected row is skipped because it is taken as the person being edited, who
                ' may already hold this PIN.
                If Adult_list.SelectedIndex <> T1 Then
                    Max_len = UBound(Detail_Data)
                    ReDim Detail_Temp(Max_len)
                    Call Family_Editor_Load_String_Array(Adult_list, Detail_Temp, T1)
                    ' This is a plain string comparison with no Val, so "0100" in the box does not
                    ' match "100" stored on another person.
                    If Detail_Temp(13) = PinNum Then
                        strResponse = MsgBox("Caution: This P.I.N. is in use by another person and cannot be used.", MsgBoxStyle.Critical, Pc)
                        Return
                    End If
                End If
            Next
            For T1 As Integer = 0 To Child_list.Items.Count - 1
                If Child_list.SelectedIndex <> T1 Then
                    Max_len = UBound(Detail_Data)
                    ReDim Detail_Temp(Max_len)
                    Call Family_Editor_Load_String_Array(Child_list, Detail_Temp, T1)
                    If Detail_Temp(13) = PinNum Then
                        strResponse = MsgBox("Caution: This P.I.N. is in use by another person and cannot be used.", MsgBoxStyle.Critical, Pc)
                        Return
                    End If
                End If
            Next
            ' The pattern matches any text that holds at least one non-digit, for example "12a4",
            ' so only all-digit text reaches the query below.
            If PinNum Like "*[!0-9]*" Then
                strResponse = MsgBox("A P.I.N. number may only contain digits.", MsgBoxStyle.Information, Pc)
                Return
            End If
            ' The query leaves out this person's own row. MaxRowSV above -1 means at least one
            ' other row holds the number.
            Call OpenSV("SELECT * FROM [tbl_pin] WHERE [personal_pin] = " & PinNum & " AND NOT [person_id] = " & Person_id & ";")
            If MaxRowSV > -1 Then
                strResponse = MsgBox("Caution: This P.I.N. is in use by another person and cannot be used.", MsgBoxStyle.Critical, Pc)
                Return
            Else
                strResponse = MsgBox("This P.I.N. is NOT in use by any other person and is safe to be used on this person.", MsgBoxStyle.Information, Pc)
                Return
            End If
            Exit Sub
        Catch ex As Exception
            err("Editor test pin", ex, "", 0)
        End Try
    End Sub


    Private Sub Btn_View_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_View.Click
        Try

            ' Checks run only when security_mode is -1. A security_level(4) of -1 refuses with a
            ' message, and a Secure_Test(5) result above 0 returns with no message.
            If security_mode = -1 Then
                If security_level(4) = -1 Then
                    strResponse = MsgBox("Your security level does not allow you to view the names of people behind their P.I.N. numbers", MsgBoxStyle.Information, Pc)
                    Return
                End If
                If Secure_Test(5) > 0 Then Return
            End If
            Editor_PIN_View.ShowDialog()
        Catch ex As Exception
            err("Editor pin view", ex, "", 0)
        End Try
    End Sub

#End Region
#Region " Boxes "


    Private Sub File_Last_edit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles File_Last_edit.KeyDown

    End Sub


    ''' <summary>
    ''' The trimmed text must pass date_Test with mode 0. A result of 0 cancels the focus change and
    ''' raises Test_Validating, so the user stays in the box. Otherwise the record is marked for
    ''' update and the trimmed text replaces what was typed.
    ''' </summary>
    Private Sub File_Last_edit_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles File_Last_edit.Validating
        Dim tmpDate As String = Trim(File_Last_edit.Text)
        If date_Test(tmpDate, 0) = 0 Then
            e.Cancel = True
            Test_Validating = -1
        Else
            Update_record = -1
            File_Last_edit.Text = tmpDate
        End If
    End Sub

    Private Sub File_created_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles File_created.KeyPress
        ' Every keystroke is first passed to Date_Only with mode 0, which may mark it as handled.
        ' The grid date filters use mode 1.
        Call Date_Only(0, e)
    End Sub

    Private Sub File_created_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles File_created.TextChanged
        ' Each text change reports section 18 to Alter_Change. The last edit box reports 23.
        Call Alter_Change(18)
    End Sub

    ''' <summary>
    ''' The status strip mirrors the created date once it has validated, and it is blanked when the
    ''' box is empty.
    ''' </summary>
    Private Sub File_created_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles File_created.Validated
        If Len(File_created.Text) > 0 Then
            ToolStrip_created_date.Text = "File Created: " & File_created.Text
        Else
            ToolStrip_created_date.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Works the same as the last edit validation: a failed date_Test cancels and raises
    ''' Test_Validating, and a good date marks the record and stores the trimmed text.
    ''' </summary>
    Private Sub File_created_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles File_created.Validating
        Dim tmpDate As String = Trim(File_created.Text)
        If date_Test(tmpDate, 0) = 0 Then
            e.Cancel = True
            Test_Validating = -1
        Else
            Update_record = -1
            File_created.Text = tmpDate
        End If
    End Sub

    Private Sub File_Last_edit_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles File_Last_edit.TextChanged
        Call Alter_Change(23)
    End Sub

    Private Sub File_Last_edit_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles File_Last_edit.KeyPress
        Call Date_Only(0, e)
    End Sub

#End Region

#Region " Groups Control "


    '   FAMILY GROUPS TAB


    ' If the user double clicks on a group in avalible it gets added
    Private Sub Available_Family_group_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Available_Family_group.DoubleClick
        ' A double-click does exactly what the Add button does, so both paths share one set of
        ' checks.
        btn_family_group_add.PerformClick()
    End Sub

    Private Sub Available_Family_group_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Available_Family_group.GotFocus

        Family_group_list.SelectedIndex = -1  ' As to not confuse the UP / DOWN BUTTONS
        ' While the available list has focus, only adding and viewing members make sense. Moving
        ' and deleting apply to the chosen list, so those buttons are off.
        btn_family_group_add.Enabled = True
        btn_family_group_members.Enabled = True
        btn_family_group_up.Enabled = False
        btn_family_group_down.Enabled = False
        btn_family_group_delete.Enabled = False

    End Sub


    Private Sub Family_group_list_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Family_group_list.DoubleClick
        btn_family_group_delete.PerformClick()
    End Sub

    Private Sub Family_group_list_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Family_group_list.GotFocus

        Available_Family_group.SelectedIndex = -1  ' As to not confuse the UP / DOWN BUTTONS
        btn_family_group_add.Enabled = False
        ' Up, down, delete and members are enabled only when the chosen list has an entry to act
        ' on.
        If Family_group_list.Items.Count > 0 Then
            btn_family_group_up.Enabled = True
            btn_family_group_down.Enabled = True
            btn_family_group_delete.Enabled = True
            btn_family_group_members.Enabled = True
        Else
            btn_family_group_up.Enabled = False
            btn_family_group_down.Enabled = False
            btn_family_group_delete.Enabled = False
            btn_family_group_members.Enabled = False
        End If

    End Sub


    Private Sub btn_family_group_add_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_family_group_add.Click
        ' Refresh_Groups is raised before the list changes, and the same 12 is passed to every
        ' list helper that acts on this group list.
        Refresh_Groups = -1
        Call Editor_add_list_item(Available_Family_group, Family_group_list, "Family Group", 12)
    End Sub

    Private Sub btn_family_group_up_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_family_group_up.Click
        Call Editor_up_position(Family_group_list, 12)
    End Sub

    Private Sub btn_family_group_down_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_family_group_down.Click
        Call Editor_Down_Position(Family_group_list, 12)
    End Sub

    Private Sub btn_family_group_delete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_family_group_delete.Click
        ' With no entries there is nothing to delete, so Refresh_Groups is left unraised.
        If Family_group_list.Items.Count = 0 Then Exit Sub
        Refresh_Groups = -1
        Call Editor_delete_list_item(Family_group_list, "Family Group", 12)
        ' After the last entry is removed, even Add is switched off, until the available list gets
        ' focus again and turns it back on.
        Call Turn_Family_group_off()
    End Sub

    Public Sub Turn_Family_group_off()
        If Family_group_list.Items.Count = 0 Then
            btn_family_group_add.Enabled = False
            btn_family_group_up.Enabled = False
            btn_family_group_down.Enabled = False
            btn_family_group_delete.Enabled = False
        End If
    End Sub

    Private Sub btn_family_group_members_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_family_group_members.Click
        ' Both selections must be -1 for this message, so a selection in either list is enough to
        ' go on.
        If Available_Family_group.SelectedIndex = -1 And Family_group_list.SelectedIndex = -1 Then
            strResponse = MsgBox("Please select which Family Group that you wish to view the members", MsgBoxStyle.Information, Pc)
            Return
        End If


        ' The available list is checked first and returns, so it wins if both lists somehow hold a
        ' selection. The item value goes out in pass1, its text in PassA, and pass2 of 11 marks a
        ' family group lookup.
        If Available_Family_group.SelectedIndex > -1 Then
            pass1 = ListItemD(Available_Family_group, -1)
            PassA = ListDesc(Available_Family_group, -1)

            pass2 = 11
            Editor_Members.ShowDialog()
            Return
        End If


        If Family_group_list.SelectedIndex > -1 Then
            pass1 = ListItemD(Family_group_list, -1)
            PassA = ListDesc(Family_group_list, -1)

            ' Same hand-off as above, for the group already attached to this person.
            pass2 = 11
            Editor_Members.ShowDialog()
        End If

    End Sub


    ' FAMILY DATE TAB


    ' If the user double clicks on an available date in family date it gets added
    Private Sub Available_family_date_list_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Available_family_date_list.DoubleClick
        Btn_family_date_add.PerformClick()
    End Sub

    Private Sub Available_family_date_list_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Available_family_date_list.GotFocus

        ' The current row is deselected, so the delete button, which needs a selected current row,
        ' cannot act on it while the available list has focus.
        If (Family_date_list.Rows.Count > 0) Then
            If (Family_date_list.CurrentRow.Index > -1) Then
                Family_date_list.Rows(Family_date_list.CurrentRow.Index).Selected = False 'Deselect any rows in current family event
            End If
        End If

        Btn_family_date_add.Enabled = True
        btn_family_date_members.Enabled = True
        Btn_family_date_delete.Enabled = False
        family_date_label.Enabled = False
    End Sub

    Private Sub Family_date_list_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Family_date_list.CellClick

    End Sub

    Private Sub Family_date_list_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Family_date_list.CellEndEdit

    End Sub

    ''' <summary>
    ''' Both the family date grid and the family event grid use this flag. It is raised only by a
    ''' date that passes CellValidating and is cleared by the CellValidated that writes Final_date
    ''' into the cell.
    ''' </summary>
    Private Grid_date_pending As Boolean = False

    Private Sub Family_date_list_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Family_date_list.CellValidated
        If (Grid_date_pending) Then
            Family_date_list.Rows(e.RowIndex).Cells(2).Value = Final_date
            Grid_date_pending = False
        End If
    End Sub

    ''' <summary>
    ''' This runs before CellValidated. A good date is held in Final_date and flagged with
    ''' Grid_date_pending, and CellValidated then writes it into column 2 and clears the flag. Only
    ''' column 2 is checked, and only while in edit mode.
    ''' </summary>
    Private Sub Family_date_list_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles Family_date_list.CellValidating
        If (Family_date_list.CurrentCell.IsInEditMode) Then

            If (e.ColumnIndex = 2) Then
                ' The text is read from the editing control because during validation the cell's
                ' Value does not yet hold what was typed.
                Dim tmpDate As String = Family_date_list.EditingControl.Text
                If (date_Test(tmpDate, 0) = 0) Then
                    ' Cancelling keeps the cell in edit mode, so a bad date cannot be committed or
                    ' left behind.
                    e.Cancel = True
                    Test_Validating = -1
                Else
                    Update_record = -1
                    Final_date = tmpDate
                    Grid_date_pending = True
                End If
            End If
        End If
    End Sub

    Private Sub Family_date_list_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Family_date_list.DoubleClick
        Btn_family_date_delete.PerformClick()
    End Sub

    Private Sub Family_date_list_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles Family_date_list.EditingControlShowing

        ' The grid reuses one editing box across cells, so the filter is always removed first and
        ' added back only for column 2. This keeps it from stacking up or acting on other columns.
        Dim tb As TextBox = DirectCast(e.Control, TextBox)
        RemoveHandler tb.KeyPress, New KeyPressEventHandler(AddressOf Family_Date_Filter_KeyPress)
        If (Family_date_list.CurrentCell.ColumnIndex = 2 And Not e.Control Is Nothing) Then
            AddHandler tb.KeyPress, New KeyPressEventHandler(AddressOf Family_Date_Filter_KeyPress)
        End If

    End Sub

    Private Sub Family_date_list_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Family_date_list.GotFocus

        Available_family_date_list.SelectedIndex = -1 ' As the UP / DOWN BUTTONS
        Btn_family_date_add.Enabled = False
        btn_family_date_members.Enabled = False
        ' Delete and the label are enabled only when there is a row. Add stays off in both cases
        ' because it belongs to the available list.
        If Not (Family_date_list.Rows.Count = 0) Then
            Btn_family_date_delete.Enabled = True
            family_date_label.Enabled = True
        Else
            Btn_family_date_add.Enabled = False
            Btn_family_date_delete.Enabled = False
            family_date_label.Enabled = False
        End If

    End Sub


    ''' <summary>
    ''' Serves both the filter box and the grid's date editing box. Every keystroke goes through
    ''' Date_Only with mode 1, and section 13 is marked changed even when the key is rejected.
    ''' </summary>
    Private Sub Family_Date_Filter_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Family_Date_Filter.KeyPress
        Call Date_Only(1, e)
        Alter_Change(13)
        If e.Handled = True Then Return
    End Sub

    ''' <summary>
    ''' A failed date keeps focus here. This handler does not raise Test_Validating.
    ''' </summary>
    Private Sub Family_Date_Filter_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Family_Date_Filter.Validating
        If date_Test(Family_Date_Filter.Text, 0) = 0 Then
            e.Cancel = True
        End If
    End Sub

    Private Sub Btn_family_date_add_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_family_date_add.Click
        If Available_family_date_list.SelectedIndex = -1 Then
            strResponse = MsgBox("Please choose a Family Date group to add first", MsgBoxStyle.Information, Pc)
            Return
        End If
        ' The item value of the chosen entry is the key that the duplicate check compares.
        Dim T_Item As Integer = ListItemD(Available_family_date_list, Available_family_date_list.SelectedIndex)

        ' Column 3 of each row holds the item value of an added date group. Example: if the chosen
        ' item is 5 and any row has 5 in column 3, the user is told and nothing is added.
        For T1 As Integer = 0 To Family_date_list.Rows.Count - 1
            If T_Item = Family_date_list.Rows(T1).Cells(3).Value Then
                strResponse = MsgBox("This Family Date has already been added", MsgBoxStyle.Information, Pc)
                Return
            End If
        Next

        Refresh_Groups = -1
        ' The new row gets the description in column 0 and the item value in column 3. Column 2,
        ' the date, is left for the user to edit.
        Dim MyRow As Integer = Family_date_list.Rows.Add
        Family_date_list.Rows(MyRow).Cells(0).Value = ListDesc(Available_family_date_list, -1)
        Family_date_list.Rows(MyRow).Cells(3).Value = T_Item
        ' The current row is deselected right after the add, so a following delete asks for a row
        ' to be chosen first.
        If (Family_date_list.Rows.Count > 0) Then
            If (Family_date_list.CurrentRow.Index > -1) Then
                Family_date_list.Rows(Family_date_list.CurrentRow.Index).Selected = False 'Deselect any rows in current family event
            End If
        End If

        family_date_label.Enabled = True
        Call Alter_Change(13)

    End Sub

    Private Sub btn_family_date_members_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_family_date_members.Click
        If Available_family_date_list.SelectedIndex = -1 Then
            strResponse = MsgBox("Please select which Family date group that you wish to view the members", MsgBoxStyle.Information, Pc)
            Return
        End If

        ' Same hand-off to the members dialog as for family groups, but pass2 is 12 to mark a
        ' family date lookup.
        pass1 = ListItemD(Available_family_date_list, -1)
        PassA = ListDesc(Available_family_date_list, -1)

        pass2 = 12
        Editor_Members.ShowDialog()
    End Sub

    Private Sub Btn_family_date_delete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_family_date_delete.Click
        If (Family_date_list.Rows.Count = 0) Then Return
        ' Delete acts only on the current row, and only when it is also selected. Otherwise the
        ' user is asked to pick one.
        If (Family_date_list.Rows(Family_date_list.CurrentRow.Index).Selected = False) Then
            strResponse = MsgBox("Please select a row for deleting first", MsgBoxStyle.Information, Pc)
            Return
        End If
        strResponse = MsgBox("Do you wish to remove the current selected record?", MsgBoxStyle.Question + vbYesNo, Pc)
        If (strResponse = vbYes) Then
            Refresh_Groups = -1

            ' The section is marked changed before the row goes, and only when the user answers
            ' Yes.
            Call Alter_Change(13)

            Family_date_list.Rows.RemoveAt(Family_date_list.CurrentRow.Index)
        End If
        ' Runs whatever the answer was, so the buttons turn off once the grid has no rows left.
        Call Turn_Family_date_off()
    End Sub

    Public Sub Turn_Family_date_off()
        If Family_date_list.Rows.Count = 0 Then
            Btn_family_date_add.Enabled = False
            Btn_family_date_delete.Enabled = False
            family_date_label.Enabled = False
        End If
    End Sub


    '   FAMILY EVENTS TAB
    Private Sub Btn_Family_event_new_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        family_event.Rows.Add()
    End Sub
    Private Sub family_event_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

        Call Alter_Change(14)

    End Sub

    Private Sub family_event_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        If (Update_record = -1) Then
            family_event.Rows(e.RowIndex).Cells(0).Value = Final_date
            Update_record = 0
        End If
    End Sub

    Private Sub family_event_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs)
        If (family_event.CurrentCell.IsInEditMode) Then

            If (e.ColumnIndex = 0) Then
                Dim tmpDate As String = family_event.EditingControl.Text
                If (date_Test(tmpDate, 0) = 0) Then
                    e.Cancel = True
                    Test_Validating = -1
                Else
                    Update_record = -1
                    Final_date = tmpDate
                End If
            End If
        End If
    End Sub
    Private Sub Btn_Family_event_up_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_Family_event_up.Click

        ' GridMoveRowUp returns -1 only when a row was moved, so section 14 is marked changed only
        ' then.
        If (GridMoveRowUp(family_event) = -1) Then
            Call Alter_Change(14)
        End If

    End Sub

    Private Sub Btn_Family_event_down_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_Family_event_down.Click
        ' As for moving up: only a real move of the row marks section 14 changed.
        If (GridMoveRowDown(family_event) = -1) Then
            Call Alter_Change(14)
        End If

    End Sub

    Private Sub Btn_Family_event_delete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_Family_event_delete.Click

        ' The same rules apply as for family dates: the current row must be selected, the user
        ' must confirm, and the change is marked before the removal.
        If (family_event.Rows.Count = 0) Then Return ' None to delete
        If (family_event.Rows(family_event.CurrentRow.Index).Selected = False) Then
            strResponse = MsgBox("Please select a row for deleting first", MsgBoxStyle.Information, Pc)
            Return
        End If
        strResponse = MsgBox("Do you wish to remove the current selected record?", MsgBoxStyle.Question + vbYesNo, Pc)
        If (strResponse = vbYes) Then
            Call Alter_Change(14)

            family_event.Rows.RemoveAt(family_event.CurrentRow.Index)
        End If
        ' Runs after any answer, so the up, down and delete buttons and the label turn off once no
        ' events remain.
        Call Turn_family_event_off()

    End Sub
    Public Sub Turn_family_event_off()
        If family_event.Rows.Count = 0 Then
            Btn_Family_event_up.Enabled = False
            Btn_Family_event_down.Enabled = False
            Btn_Family_event_delete.Enabled = False
            event_label.Enabled = False ' No event on screen to hide
        End If
    End Sub


    Private Sub Btn_Family_event_new_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_Family_event_new.Click
        ' The new row opens straight into editing its column 0 date. BeginEdit(True) selects the
        ' cell's text so typing replaces it.
        Dim MyRow As Integer = family_event.Rows.Add()
        family_event.CurrentCell = family_event(0, MyRow)
        family_event.BeginEdit(True)
        event_label.Enabled = True ' As to see where the event is going to appear on the form
    End Sub


    Private Sub family_event_Filter_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles family_event_Filter.KeyPress
        ' Only column 0, the date column, is filtered. Keys in other columns pass through and are
        ' not marked as a change.
        If family_event.CurrentCell.ColumnIndex > 0 Then Return
        Call Date_Only(1, e)
        Call Alter_Change(14)
        If e.Handled = True Then Return
    End Sub

    Private Sub family_event_Filter_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles family_event_Filter.Validating
        If date_Test(family_event_Filter.Text, 0) = 0 Then
            e.Cancel = True
        End If
    End Sub

    ' FAMILY OTHER CONTACT TAB

    Private Sub btn_other_contact_new_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_other_contact_new.Click
        ' A new contact row opens for editing in column 0, and the grid and its label are enabled
        ' so the row can be worked on at once.
        Dim MyRow As Integer = Other_Contacts.Rows.Add()
        Other_Contacts.CurrentCell = Other_Contacts(0, MyRow)
        Other_Contacts.BeginEdit(True)
        Other_Contacts.Enabled = True
        Other_contacts_label.Enabled = True
    End Sub

    Private Sub btn_other_contact_up_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_other_contact_up.Click
        ' GridMoveRowUp returns -1 only when a row was moved, so section 15 is marked changed only
        ' then.
        If GridMoveRowUp(Other_Contacts) = -1 Then
            Call Alter_Change(15)
        End If
    End Sub

    Private Sub Other_Contacts_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Other_Contacts.CellEndEdit

    End Sub

    Private Sub btn_other_contact_down_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_other_contact_down.Click
        If GridMoveRowDown(Other_Contacts) = -1 Then
            Call Alter_Change(15)
        End If
    End Sub

    Private Sub btn_other_contact_delete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_other_contact_delete.Click

        ' A current row is also required here, because the next line reads its index.
        If Other_Contacts.Rows.Count = 0 OrElse Other_Contacts.CurrentRow Is Nothing Then Return
        If Other_Contacts.Rows(Other_Contacts.CurrentRow.Index).Selected = False Then
            strResponse = MsgBox("Please select a row for deleting first", MsgBoxStyle.Information, Pc)
            Return
        End If
        strResponse = MsgBox("Do you wish to remove the current selected record?", MsgBoxStyle.Question + vbYesNo, Pc)
        If (strResponse = vbYes) Then
            ' Section 15 is marked changed before the row is removed, and only on a Yes answer.
            Call Alter_Change(15)

            Other_Contacts.Rows.RemoveAt(Other_Contacts.CurrentRow.Index)
        End If
        Call Turn_contact_off()
    End Sub

    Public Sub Turn_contact_off()
        If Other_Contacts.Rows.Count = 0 Then
            btn_other_contact_up.Enabled = False
            btn_other_contact_down.Enabled = False
            btn_other_contact_delete.Enabled = False
            Other_contacts_label.Enabled = False
        End If
    End Sub

    Private Sub Other_Contacts_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Other_Contacts.GotFocus
        ' Moving and deleting are offered only while the grid holds a row.
        If Not Other_Contacts.Rows.Count = 0 Then
            btn_other_contact_up.Enabled = True
            btn_other_contact_down.Enabled = True
            btn_other_contact_delete.Enabled = True
        Else
            btn_other_contact_up.Enabled = False
            btn_other_contact_down.Enabled = False
            btn_other_contact_delete.Enabled = False
        End If
    End Sub

    Private Sub family_event_CellEndEdit1(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles family_event.CellEndEdit

    End Sub

    ''' <summary>
    ''' This is the wired handler for the event grid. It writes the held date into column 0, which
    ''' is the date column here, rather than column 2.
    ''' </summary>
    Private Sub family_event_CellValidated1(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles family_event.CellValidated
        If (Grid_date_pending) Then
            family_event.Rows(e.RowIndex).Cells(0).Value = Final_date
            Grid_date_pending = False
        End If
    End Sub

    Private Sub family_event_CellValidating1(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles family_event.CellValidating
        If (family_event.CurrentCell.IsInEditMode) Then

            ' Only column 0 is checked, and only while in edit mode. A failed date cancels the
            ' edit, and a good one is held in Final_date for the CellValidated that follows.
            If (e.ColumnIndex = 0) Then
                Dim tmpDate As String = family_event.EditingControl.Text
                If (date_Test(tmpDate, 0) = 0) Then
                    e.Cancel = True
                    Test_Validating = -1
                Else
                    Update_record = -1
                    Final_date = tmpDate
                    Grid_date_pending = True
                End If
            End If
        End If
    End Sub

    Private Sub family_event_EditingControlShowing1(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles family_event.EditingControlShowing


        ' As for the date grid, the reused editing box loses the filter first and gets it back
        ' only when column 0 is being edited.
        Dim tb As TextBox = DirectCast(e.Control, TextBox)
        RemoveHandler tb.KeyPress, New KeyPressEventHandler(AddressOf family_event_Filter_KeyPress)
        If (family_event.CurrentCell.ColumnIndex = 0 And Not e.Control Is Nothing) Then
            AddHandler tb.KeyPress, New KeyPressEventHandler(AddressOf family_event_Filter_KeyPress)
        End If


    End Sub

    Private Sub family_event_GotFocus1(ByVal sender As Object, ByVal e As System.EventArgs) Handles family_event.GotFocus

    End Sub

    Private Sub family_event_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles family_event.CellEnter
        ' Entering any cell sets the buttons from the row count, so they come back on after the
        ' grid has been emptied and refilled.
        If Not family_event.Rows.Count = 0 Then
            Btn_Family_event_up.Enabled = True
            Btn_Family_event_down.Enabled = True
            Btn_Family_event_delete.Enabled = True
        Else
            Btn_Family_event_up.Enabled = False
            Btn_Family_event_down.Enabled = False
            Btn_Family_event_delete.Enabled = False
        End If
    End Sub

    Private Sub Other_Contacts_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Other_Contacts.CellEnter
        ' Same rule as for events: the buttons follow the row count each time a cell is entered.
        If Not Other_Contacts.Rows.Count = 0 Then
            btn_other_contact_up.Enabled = True
            btn_other_contact_down.Enabled = True
            btn_other_contact_delete.Enabled = True
        Else
            btn_other_contact_up.Enabled = False
            btn_other_contact_down.Enabled = False
            btn_other_contact_delete.Enabled = False
        End If
    End Sub


    '  visitation tab
    Private Sub btn_visitation_new_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_visitation_new.Click

        ' Adding a visit switches on the grid, its sort options and both note boxes with their
        ' labels.
        visitation_list.Enabled = True
        visitation_label.Enabled = True

        Visit_Decending.Enabled = True
        Visit_Ascending.Enabled = True
        Pre_Visit_Note.Enabled = True
        Post_Visit_Note.Enabled = True
        Label72.Enabled = True
        Label53.Enabled = True

        ' The flag stays at -1 while the notes are cleared and the row is added, and it goes back
        ' to 0 only after pending window messages have been processed.
        dont_update_visitation_change = -1
        Post_Visit_Note.Text = ""
        Pre_Visit_Note.Text = ""
        System.Windows.Forms.Application.DoEvents()

        ' The new visit is stamped with Todays_Date in column 0 and editing starts in column 1, so
        ' the user begins past the date.
        Dim MyRow As Integer = visitation_list.Rows.Add()
        visitation_list.CurrentCell = visitation_list(1, MyRow)
        visitation_list.Rows(visitation_list.Rows.Count - 1).Cells(0).Value = Todays_Date()
        visitation_list.BeginEdit(True)
        System.Windows.Forms.Application.DoEvents()
        dont_update_visitation_change = 0

    End Sub


#End Region


End Class
