' Runs the Medical, Relationship, Individual Date and Flexi Field tabs of the editor, moving
' groups from each "available" list into the family member's own list or grid and enabling the
' tab's buttons according to which list holds focus. Notes and related persons are stored on the
' list items themselves, so after an edit the selected item is rebuilt while a repositioning flag
' holds off the SelectedIndexChanged reload. Relationship_focus records whether the group list (1)
' or the persons list (2) was focused last, and the up, down and delete buttons act on that list.
' Every change raises Refresh_Groups or calls Alter_Change with the tab's number: 6 for
' relationships, 7 for dates, 8 for flexi fields. The file also jumps to a related person's family
' file and copies the whole family into another church database.
Imports System.ComponentModel
Imports System.IO
Imports System.Drawing.Drawing2D
Imports System.Security.Cryptography.X509Certificates

Partial Public Class Editor
    Inherits Form

    ''' <summary>
    ''' Focusing the assigned list clears the available selection so there is nothing to add, and
    ''' enables the move, delete and notes controls only when the list has items, so notes can't be
    ''' typed against an empty list.
    ''' </summary>
    Private Sub Medical_list_GotFocus(sender As Object, e As EventArgs) Handles Medical_list.GotFocus
        Available_Medical.SelectedIndex = -1    ' deselect the entry in the available list
        Btn_medical_add.Enabled = False         ' turn ADD Medical off
        btn_medical_members.Enabled = False
        If Medical_list.Items.Count > 0 Then
            Btn_medical_up.Enabled = True
            Btn_medical_down.Enabled = True
            Btn_medical_delete.Enabled = True
            Medical_Notes.Enabled = True
            medical_label.Enabled = True
            btn_medical_members.Enabled = True
        Else
            Btn_medical_up.Enabled = False
            Btn_medical_down.Enabled = False
            Btn_medical_delete.Enabled = False
            Medical_Notes.Enabled = False
            medical_label.Enabled = False
            btn_medical_members.Enabled = False

        End If
    End Sub

    Private Sub Medical_list_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Medical_list.SelectedIndexChanged
        ' repositioning_medical_list is -1 while ReplaceMedicalItemData rebuilds the list, so the
        ' selection jumps it makes do not reload the notes box.
        If repositioning_medical_list <> -1 Then
            If Medical_list.SelectedIndex > -1 Then
                ' loading_medical_test is -1 only for the span of the programmatic text assignment
                ' and goes back to 0 after it.
                loading_medical_test = -1
                Medical_Notes.Enabled = True
                Medical_Notes.BackColor = Color.White
                medical_label.Enabled = True
                Medical_Notes.Text = CommonClass.ListItemD10(Medical_list, 2, -1)
                loading_medical_test = 0
            End If
        End If
    End Sub

    Private Sub Medical_Notes_Validating(sender As Object, e As CancelEventArgs) Handles Medical_Notes.Validating
        Dim dt1 As String
        ' Notes are stored trimmed, so leading or trailing spaces typed into the box are dropped.
        dt1 = Trim(Medical_Notes.Text)
        ' The flag is raised around the rebuild so the temporary selection changes inside it skip
        ' the notes reload.
        repositioning_medical_list = -1
        ReplaceMedicalItemData(Medical_list, dt1)
        repositioning_medical_list = 0
    End Sub

    ''' <summary>
    ''' Gives the selected medical item new notes (Dt) while keeping its display text and Value1; it
    ''' does nothing when no item is selected.
    ''' </summary>
    Public Sub ReplaceMedicalItemData(list_box As ListBox, ByVal Dt As String)
        ' Replace the selected item with its duplicate.
        Dim selected_index As Integer = list_box.SelectedIndex
        ' Worked case with four items and index 1 selected: removing it leaves 3, the new item is
        ' added at index 3 and selected, it is inserted again at 1 (5 items), the copy at 4 is
        ' removed, and index 1 is selected again.
        If selected_index > -1 Then
            Dim txt As String = list_box.Items(selected_index).ToString
            ' Every item in the list must be an ItemData10, or DirectCast throws here.
            Dim value1 As Integer = DirectCast(list_box.Items(selected_index), Common_ListItem.ItemData10).Value1

            ' The new item is added at the end and selected, a second reference to it is inserted
            ' at the old index, and the tail copy, now last, is removed.
            list_box.Items.RemoveAt(selected_index)
            list_box.Items.Add(New Common_ListItem.ItemData10(txt, value1, Dt))
            list_box.SelectedIndex = list_box.Items.Count - 1
            list_box.Items.Insert(selected_index, list_box.SelectedItem)
            list_box.Items.RemoveAt(list_box.Items.Count - 1)
            list_box.SelectedIndex = selected_index
        End If
    End Sub
    ''' <summary>
    ''' Same rebuild as ReplaceMedicalItemData, but the new ItemData11 is built from the current
    ''' contents of To_listbox, so the persons shown for the group become the ones stored on it.
    ''' </summary>
    Public Sub ReplaceRelationshipItemData(list_box As ListBox, To_listbox As ListBox)
        ' Replace the selected item with its duplicate.
        Dim selected_index As Integer = list_box.SelectedIndex
        If selected_index > -1 Then
            Dim txt As String = list_box.Items(selected_index).ToString
            ' Every item in the group list must be an ItemData11, or DirectCast throws here.
            Dim value1 As Integer = DirectCast(list_box.Items(selected_index), Common_ListItem.ItemData11).Value1

            list_box.Items.RemoveAt(selected_index)
            ' To_listbox must already hold the final persons when this runs, which is why callers
            ' remove or reorder first and call this afterwards.
            list_box.Items.Add(New Common_ListItem.ItemData11(txt, value1, To_listbox))
            list_box.SelectedIndex = list_box.Items.Count - 1
            list_box.Items.Insert(selected_index, list_box.SelectedItem)
            list_box.Items.RemoveAt(list_box.Items.Count - 1)
            list_box.SelectedIndex = selected_index
        End If
    End Sub

    Private Sub Available_Relationship_DoubleClick(sender As Object, e As EventArgs) Handles Available_Relationship.DoubleClick
        ' A double-click goes through the add button, so it gets the same selection and duplicate
        ' checks.
        Btn_Relationship_add.PerformClick()
    End Sub

    ''' <summary>
    ''' Focusing the available list switches the tab to adding: the assigned selection is cleared
    ''' and the persons box is emptied and greyed, since it only shows the persons of a selected
    ''' group.
    ''' </summary>
    Private Sub Available_Relationship_GotFocus(sender As Object, e As EventArgs) Handles Available_Relationship.GotFocus
        Relationship_list.SelectedIndex = -1
        Btn_Relationship_add.Enabled = True  ' turn ADD Relationship on
        btn_relationship_members.Enabled = True
        Btn_Relationship_up.Enabled = False
        Btn_Relationship_down.Enabled = False
        Btn_Relationship_delete.Enabled = False
        Relationship_To.Enabled = False
        Btn_Add_relationship.Enabled = False
        Relationship_To.Items.Clear()
        Relationship_To.Enabled = False
        Relationship_To.BackColor = Color.LightGray
        relationship_label.Enabled = False
        btn_relationship_jump.Enabled = False
    End Sub


    Private Sub Relationship_list_DoubleClick(sender As Object, e As EventArgs) Handles Relationship_list.DoubleClick
        ' A double-click on an assigned group goes through the delete button, which still asks for
        ' confirmation.
        Btn_Relationship_delete.PerformClick()
    End Sub

    Private Sub Relationship_list_GotFocus(sender As Object, e As EventArgs) Handles Relationship_list.GotFocus
        ' 1 marks the group list as the last focused one for the up, down and delete buttons;
        ' Relationship_To sets 2.
        Relationship_focus = 1
        Available_Relationship.SelectedIndex = -1 ' deselect the entry in the available list
        Btn_Relationship_add.Enabled = False ' turn ADD Relationship off
        If Relationship_list.Items.Count > 0 Then
            Btn_Relationship_up.Enabled = True
            Btn_Relationship_down.Enabled = True
            Btn_Relationship_delete.Enabled = True
            Btn_Add_relationship.Enabled = True
            relationship_label.Enabled = True
            Relationship_To.Enabled = True
            Relationship_To.BackColor = Color.White
            btn_relationship_members.Enabled = True
        Else
            Btn_Relationship_up.Enabled = False
            Btn_Relationship_down.Enabled = False
            Btn_Relationship_delete.Enabled = False
            btn_relationship_jump.Enabled = False
            Btn_Add_relationship.Enabled = False
            relationship_label.Enabled = False
            Relationship_To.Enabled = False
            Relationship_To.BackColor = Color.LightGray
            btn_relationship_members.Enabled = False
        End If
    End Sub

    Private Sub Relationship_To_GotFocus(sender As Object, e As EventArgs) Handles Relationship_To.GotFocus
        Relationship_focus = 2
        ' The jump button is enabled only once the persons box has focus, since a jump needs a
        ' selected person in it.
        btn_relationship_jump.Enabled = True
    End Sub

    Private Sub Relationship_list_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Relationship_list.SelectedIndexChanged
        ' Skipped while ReplaceRelationshipItemData is rebuilding the list, so the persons box is
        ' not refilled from the item mid-rebuild.
        If repositioning_relationship_list <> -1 Then
            If Relationship_list.SelectedIndex > -1 Then
                Relationship_To.Enabled = True
                Btn_Add_relationship.Enabled = True
                Relationship_To.BackColor = Color.White
                relationship_label.Enabled = True
                Dim list As New ListBox
                ' The persons box is refilled from the list stored on the selected group item, so
                ' each group shows only its own persons.
                list = DirectCast(Relationship_list.Items(Relationship_list.SelectedIndex), Common_ListItem.ItemData11).list1
                Relationship_To.Items.Clear()
                For x As Integer = 0 To list.Items.Count - 1
                    Relationship_To.Items.Add(list.Items(x))
                Next
            End If
        End If
    End Sub


    Private Sub Btn_Relationship_add_Click(sender As Object, e As EventArgs) Handles Btn_Relationship_add.Click
        ' With nothing selected in the available list there is no group to add.
        If Available_Relationship.SelectedIndex = -1 Then
            MsgBox("Please choose a relationship group to add first", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        ' Groups are matched by their stored item ID rather than their position, because the
        ' available and assigned lists are ordered differently.
        Dim available_list_index As Integer = CommonClass.ListItemD(Available_Relationship, Available_Relationship.SelectedIndex) ' tag the actual item ID not the index
        ' Each assigned group's ID is compared with the chosen one, so a group can appear at most
        ' once.
        For x = 0 To Relationship_list.Items.Count - 1
            If available_list_index = CommonClass.ListItemD11(Relationship_list, 1, x) Then
                MsgBox("This relationship group has already been added", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
        Next
        Refresh_Groups = -1
        Dim List_one As New ListBox
        ' The new group starts with an empty ListBox, so it has no related persons until some are
        ' added through Btn_Add_relationship.
        CommonClass.ListBuild11(Relationship_list, CommonClass.ListDesc(Available_Relationship, -1), CommonClass.ListItemD(Available_Relationship, -1), List_one)

        Alter_Change(6)
    End Sub

    Private Sub Relationship_To_DoubleClick(sender As Object, e As EventArgs) Handles Relationship_To.DoubleClick
        If Relationship_To.SelectedIndex > -1 Then
            ' The confirmation names the selected person; answering No leaves the current family
            ' open.
            Dim text_line As String = "Please confirm that you wish to do a file jump to " & Relationship_To.Items(Relationship_To.SelectedIndex).ToString & " family file"
            If MsgBox(text_line, MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc) = MsgBoxResult.No Then
                Exit Sub
            End If
            btn_relationship_jump.PerformClick()
        End If
    End Sub

    Private Sub Relationship_To_Validating(sender As Object, e As CancelEventArgs) Handles Relationship_To.Validating
        ' Leaving the persons box writes its current contents back into the selected group item,
        ' with the flag holding off the reload.
        repositioning_relationship_list = -1
        ReplaceRelationshipItemData(Relationship_list, Relationship_To)
        repositioning_relationship_list = 0
    End Sub
    Private Sub Btn_Relationship_up_Click(sender As Object, e As EventArgs) Handles Btn_Relationship_up.Click
        ' Moves the group when the group list was focused last; otherwise it moves the person and
        ' rebuilds the group item so the new order is kept.
        If Relationship_focus = 1 Then
            Editor_up_position(Relationship_list, 6)
        Else
            Editor_up_position(Relationship_To, 6)
            repositioning_relationship_list = -1
            ReplaceRelationshipItemData(Relationship_list, Relationship_To)
            repositioning_relationship_list = 0
        End If
    End Sub


    Private Sub Btn_Relationship_down_Click(sender As Object, e As EventArgs) Handles Btn_Relationship_down.Click
        ' Mirrors the up button: a moved person is written back into the selected group item.
        If Relationship_focus = 1 Then
            Editor_Down_Position(Relationship_list, 6)
        Else
            Editor_Down_Position(Relationship_To, 6)
            repositioning_relationship_list = -1
            ReplaceRelationshipItemData(Relationship_list, Relationship_To)
            repositioning_relationship_list = 0
        End If

    End Sub

    Private Sub Btn_Relationship_delete_Click(sender As Object, e As EventArgs) Handles Btn_Relationship_delete.Click
        ' When the group list was focused last, the whole group goes; otherwise only the selected
        ' person in the persons box goes.
        If Relationship_focus = 1 Then
            If Relationship_list.Items.Count = 0 Then
                Exit Sub
            End If

            If Relationship_list.SelectedIndex = -1 Then
                MsgBox("Please select which Relationship Group you would like to remove first", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            If MsgBox("Please confirm that you wish to remove the '" & Relationship_list.SelectedItem.ToString & "' Relationship Group",
                      MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.Critical, Pc) = MsgBoxResult.No Then
                Exit Sub
            End If
            Refresh_Groups = -1
            ' Removing a group also empties the persons box, and Turn_Relationship_off greys the
            ' tab only when no groups remain.
            Relationship_list.Items.RemoveAt(Relationship_list.SelectedIndex)
            Relationship_To.Items.Clear()
            Turn_Relationship_off()
        Else

            If Relationship_To.Items.Count = 0 Then
                Exit Sub
            End If

            If Relationship_To.SelectedIndex = -1 Then
                MsgBox("Please select which Relationship To you would like to remove first", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            If MsgBox("Please confirm that you wish to remove the '" & Relationship_To.SelectedItem.ToString & "' Relationship To",
                      MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.Critical, Pc) = MsgBoxResult.No Then
                Exit Sub
            End If
            Refresh_Groups = -1
            ' The person is removed from the box first, and only then is the group item rebuilt,
            ' so the stored list no longer holds that person.
            Relationship_To.Items.RemoveAt(Relationship_To.SelectedIndex)
            repositioning_relationship_list = -1
            ReplaceRelationshipItemData(Relationship_list, Relationship_To)
            repositioning_relationship_list = 0
        End If
        ' Reached only after a confirmed deletion, because every other path exits earlier.
        Alter_Change(6)
    End Sub

    Private Sub btn_relationship_jump_Click(sender As Object, e As EventArgs) Handles btn_relationship_jump.Click
        ' Reads the selected person's surname_id from tbl_people and, when it differs from the
        ' open family, saves if asked, unlocks the current file and loads the other family.
        Try
            If Relationship_To.SelectedIndex = -1 Then
                MsgBox("Please choose which person you would like to access their family file first before continuing", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            Dim new_id As Integer = CommonClass.ListItemD(Relationship_To, -1)
            ' new_id is an Integer, so the text added to the query holds only its digits.
            DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_people] WHERE [person_id] =" & new_id & ";")     'Retrieve data
            Dim x As Integer = DB_Family_Edit_Single.ViewSE("surname_id", 0)
            ' A person of the open family needs no jump, so nothing is saved or unlocked.
            If Surname_Id = x Then        ' are we already in the record the person wants to jump to?
                MsgBox("You are already in the file of the person you wish to Jump to", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            ' A -1 from the save check ends the jump with the current family still loaded and
            ' locked.
            If Check_For_Saving_File(7) = -1 Then
                Exit Sub
            End If
            ' The current family is unlocked before Surname_Id is switched to the target family.
            Unlock_Family_File(lock_memory)
            Surname_Id = x
            ' When the target family will not load (-1), a new family file is set up instead.
            If Load_family_file() = -1 Then
                Setup_New_Family_File(-1)
            End If
            ' The menu grid's selection handler is called directly, with Dummy as its event
            ' arguments, so the editor refreshes for the newly loaded family.
            Grid_Master_Menu_SelectionChanged(sender, Dummy)

        Catch ex As Exception
            err("Editor file jump", ex)
        End Try


    End Sub

    Private Sub User_Family_Members_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles User_Family_Members.CellContentClick


    End Sub

    Private Sub User_Family_Members_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles User_Family_Members.CellFormatting
        ' Column 0 holds "A" or "C"; the tooltip spells these out as Adult or Child, and other
        ' values get no tooltip.
        If e.ColumnIndex = 0 Then
            If User_Family_Members.Rows(e.RowIndex).Cells(0).Value = "A" Then
                User_Family_Members.Rows(e.RowIndex).Cells(0).ToolTipText = "Adult"
            End If
            If User_Family_Members.Rows(e.RowIndex).Cells(0).Value = "C" Then
                User_Family_Members.Rows(e.RowIndex).Cells(0).ToolTipText = "Child"
            End If

        End If

    End Sub

    Private Sub User_Family_Members_Click(sender As Object, e As EventArgs) Handles User_Family_Members.Click
    End Sub

    Private Sub User_Family_Members_SelectionChanged(sender As Object, e As EventArgs) Handles User_Family_Members.SelectionChanged
        Try

            ' Each of the three flags at -1 marks a grid change made by code, which must not be
            ' copied back to Family_Members.
            If automatic_family_list_change = -1 Then      ' this is for automatic changes and not to be called
                Exit Sub
            End If
            If moving_list = -1 Then
                Exit Sub
            End If
            If rebuilding_Editor_user_list = -1 Then
                Exit Sub
            End If
            ' An empty grid has no current row to match.
            If User_Family_Members.Rows.Count > 0 Then
                If Not User_Family_Members.CurrentRow.Index > -1 Then
                    Exit Sub
                End If
            Else
                Exit Sub
            End If
            If Family_Members.SelectedIndex <> User_Family_Members.CurrentRow.Index Then
                ' The index is copied only when the grid has no more rows than the list has items:
                ' with 5 rows and 4 items nothing is selected, so no index past the list's end is
                ' set.
                If User_Family_Members.Rows.Count <= Family_Members.Items.Count Then
                    Family_Members.SelectedIndex = User_Family_Members.CurrentRow.Index
                End If
            End If

        Catch ex As Exception
            err("Editor user family members selection change", ex)
        End Try
    End Sub

    Private Sub Btn_Transfer_Click(sender As Object, e As EventArgs) Handles Btn_Transfer.Click
        Try
            ' Cloud mode blocks transfers outright, before any save or dialog.
            If Cloud_Active = -1 Then
                MsgBox("While in Cloud mode you are unable to transfer this family to another database, this authority is only given to the Church Office which is responsible for all databases.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            ' A 0 from Read_only_test ends the transfer.
            If Read_only_test() = 0 Then
                Exit Sub
            End If

            If Check_For_Saving_File(1) = -1 Then
                Exit Sub
            End If
            ' pass1 is reset before the dialog, so a -1 afterwards can only have come from the
            ' dialog.
            pass1 = 0
            Editor_Transfer_to_other_DB.ShowDialog()
            If pass1 = -1 Then
                Exit Sub
            End If
            ' With pass2 at 0 the user confirms the target by name; pass2 at -1 skips this prompt
            ' and instead offers deletion after the copy.
            If pass2 = 0 Then
                Dim txtline As String = "Please confirm that you wish to transfer the " & Surname.Text & " family to the " & PassB & " database"
                If MsgBox(txtline, MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc) = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If
            ' pass1 is tested again after the confirmation and before the copy starts.
            If pass1 = -1 Then
                Exit Sub
            End If
            Dim Abort As Integer
            ' Abort comes back -1 when nothing was copied, and the source family is then kept.
            Transfer_Family_DB(Abort)
            If Abort = -1 Then
                Exit Sub
            End If
            If pass2 = -1 Then
                If MsgBox("You have requested this file to be deleted after the transfer has taken place, do you wish to delete this file from this database now?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc) = MsgBoxResult.No Then
                    Exit Sub
                End If
                ' The delete runs through the toolbar's delete handler with Dummy as its event
                ' arguments.
                Tool_Delete_Click(sender, Dummy)
            End If
            ' Also reached when pass2 is 0 and no deletion was offered.
            MsgBox("Transfer has now been completed", MsgBoxStyle.Information, Pc)

        Catch ex As Exception
            err("Editor Transfer Family", ex)
        End Try
    End Sub

    Public Sub Turn_Relationship_off()
        ' Disables nothing while any group remains, so callers can run it after every removal.
        If Relationship_list.Items.Count = 0 Then
            Btn_Relationship_add.Enabled = False
            Btn_Relationship_up.Enabled = False
            Btn_Relationship_down.Enabled = False
            Btn_Relationship_delete.Enabled = False
            btn_relationship_jump.Enabled = False
            Btn_Add_relationship.Enabled = False
            relationship_label.Enabled = False
            Relationship_To.Enabled = False
            Relationship_To.BackColor = Color.LightGray

        End If
    End Sub

    Private Sub Btn_Add_relationship_Click(sender As Object, e As EventArgs) Handles Btn_Add_relationship.Click
        ' Persons can only be edited for a selected group.
        If Relationship_list.SelectedIndex = -1 Then
            Exit Sub
        End If

        Dim add_line As String = ""

        ' The persons are copied into Global_listbox, which the dialog edits, so cancelling leaves
        ' the persons box untouched.
        Global_listbox.Items.Clear()
        For a = 0 To Relationship_To.Items.Count - 1
            Global_listbox.Items.Add(Relationship_To.Items(a))
        Next
        If Adult_list.SelectedIndex > -1 Then
            add_line = Adult_list.SelectedItem.ToString
        End If
        ' When both an adult and a child are selected, the child's name wins because it is
        ' assigned last.
        If Child_list.SelectedIndex > -1 Then
            add_line = Child_list.SelectedItem.ToString
        End If
        ' A selected person "A" and a group "Friends" give "A's Friends Relationship"; with no
        ' person selected the text starts with "'s".
        PassA = add_line & "'s " & Relationship_list.SelectedItem.ToString & " Relationship"  ' Set the name of the Family person we are working with
        Editor_Relationship_Add_Delete.ShowDialog()
        ' Only when the dialog leaves pass1 at -1 are the edited persons copied back and the
        ' change recorded.
        If pass1 = -1 Then
            Relationship_To.Items.Clear()
            For a = 0 To Global_listbox.Items.Count - 1
                Relationship_To.Items.Add(Global_listbox.Items(a))
            Next
            ' Focus goes to the persons box, so its Validating handler stores the new persons in
            ' the group item when focus leaves it.
            Relationship_To.Focus()
            Alter_Change(6)
        End If
    End Sub

    Private Sub Available_in_date_list_DoubleClick(sender As Object, e As EventArgs) Handles Available_in_date_list.DoubleClick
        Btn_in_date_add.PerformClick()
    End Sub

    Private Sub Available_in_date_list_GotFocus(sender As Object, e As EventArgs) Handles Available_in_date_list.GotFocus
        ' The current row's highlight is cleared, so the delete button needs a fresh row selection
        ' after the focus comes back.
        If In_date_list.Rows.Count > 0 Then
            If In_date_list.CurrentRow.Index > -1 Then
                In_date_list.Rows(In_date_list.CurrentRow.Index).Selected = False    ' make sure grid dosnt have any highlights
            End If
        End If
        Btn_in_date_add.Enabled = True
        btn_in_date_members.Enabled = True
        Btn_in_date_delete.Enabled = False
        ' Delete and the date label stay off while the available list has focus; only adding
        ' applies there.
        date_label.Enabled = False
    End Sub

    Private Sub In_date_list_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles In_date_list.CellEndEdit

    End Sub

    Private Sub In_date_list_CellStyleContentChanged(sender As Object, e As DataGridViewCellStyleContentChangedEventArgs) Handles In_date_list.CellStyleContentChanged
    End Sub

    Private Sub In_date_list_CellValidated(sender As Object, e As DataGridViewCellEventArgs) Handles In_date_list.CellValidated
        ' A date that passed CellValidating is written into column 2 here, once the cell has
        ' finished validating.
        If Grid_date_pending Then
            In_date_list.Rows(e.RowIndex).Cells(2).Value = Final_date
            Grid_date_pending = False
        End If

    End Sub

    Private Sub In_date_list_CellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles In_date_list.CellValidating
        ' Only typed edits to the date column (2) are checked; other columns and values set by
        ' code pass.
        If In_date_list.CurrentCell.IsInEditMode Then ' if we are editing the record
            If e.ColumnIndex = 2 Then ' and we are changing the record date box
                Dim newValue As String = In_date_list.EditingControl.Text
                ' A failed check cancels, which keeps the editor open on the cell, and sets
                ' Test_Validating to -1.
                If date_Test(newValue, 0) = 0 Then
                    e.Cancel = True
                    Test_Validating = -1
                Else
                    Update_record = -1
                    ' Final_date holds the text as it stands after date_Test, and
                    ' Grid_date_pending has CellValidated copy it into the cell.
                    Final_date = newValue
                    Grid_date_pending = True
                End If
            End If
        End If
    End Sub

    Private Sub In_date_list_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles In_date_list.EditingControlShowing
        Dim Tb As TextBox = e.Control
        ' The handler is removed before it is added, so a reused editing TextBox never carries it
        ' twice and cells outside the date column get no date key filter.
        RemoveHandler Tb.KeyPress, AddressOf In_Date_Filter_KeyPress
        If In_date_list.CurrentCell.ColumnIndex = 2 And Not (e.Control Is Nothing) Then
            AddHandler Tb.KeyPress, AddressOf In_Date_Filter_KeyPress
        End If

    End Sub

    Private Sub In_date_list_GotFocus(sender As Object, e As EventArgs) Handles In_date_list.GotFocus
        ' Focusing the grid clears the available selection and turns adding off; delete works only
        ' when the grid has rows.
        Available_in_date_list.SelectedIndex = -1    ' deselect the entry in the available list
        Btn_in_date_add.Enabled = False
        btn_in_date_members.Enabled = False
        If In_date_list.Rows.Count > 0 Then
            Btn_in_date_delete.Enabled = True
            date_label.Enabled = True
        Else
            Btn_in_date_add.Enabled = False
            Btn_in_date_delete.Enabled = False
            date_label.Enabled = False
        End If
    End Sub

    Private Sub Btn_in_date_add_Click(sender As Object, e As EventArgs) Handles Btn_in_date_add.Click
        If Available_in_date_list.SelectedIndex = -1 Then
            MsgBox("Please choose a Individual Date group to add first", MsgBoxStyle.Information, Pc)
            Exit Sub
        Else
        End If
        ' The group is matched by its item ID; in the grid, column 0 holds its description, column
        ' 2 the date and column 3 the ID.
        Dim available_list_index As Integer = CommonClass.ListItemD(Available_in_date_list, Available_in_date_list.SelectedIndex)

        ' Any row whose column 3 matches the ID means the date group is already added.
        For x = 0 To In_date_list.Rows.Count - 1
            If available_list_index = In_date_list.Rows(x).Cells(3).Value Then
                MsgBox("This Individual Date has already been added", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
        Next
        Refresh_Groups = -1

        Dim d As Integer
        ' Rows.Add returns the new row's index, and the cells are filled through it.
        d = In_date_list.Rows.Add
        In_date_list.Rows(d).Cells(0).Value = CommonClass.ListDesc(Available_in_date_list, -1)
        In_date_list.Rows(d).Cells(3).Value = available_list_index
        ' The highlight is cleared so the new row isn't taken as selected for a delete.
        If In_date_list.Rows.Count > 0 Then
            If In_date_list.CurrentRow.Index > -1 Then
                In_date_list.Rows(In_date_list.CurrentRow.Index).Selected = False    ' make sure grid dosnt have any highlights
            End If
        End If
        date_label.Enabled = True
        Alter_Change(7)
    End Sub
    Private Sub In_Date_Filter_KeyPress(sender As Object, e As KeyPressEventArgs) Handles In_Date_Filter.KeyPress
        ' Date_Only filters the key through e, and every key press, accepted or not, counts as a
        ' change to this tab.
        Common_Dates.Date_Only(1, e)
        Alter_Change(7)
        If e.Handled Then
            Exit Sub
        End If
    End Sub

    Private Sub In_Date_Filter_Validating(sender As Object, e As CancelEventArgs) Handles In_Date_Filter.Validating
        Dim dt1 As String
        dt1 = In_Date_Filter.Text
        ' A failed check cancels validation, so focus stays in the filter box until the date
        ' passes.
        Dim found As Integer = date_Test(dt1, 0)
        ' The text is written back after the check, whatever date_Test did to dt1.
        In_Date_Filter.Text = dt1
        If found = 0 Then
            e.Cancel = True
            Exit Sub
        End If
    End Sub
    Private Sub Button3_Click(sender As Object, e As EventArgs)
        Me.Dispose()
    End Sub

    Private Sub Btn_in_date_delete_Click(sender As Object, e As EventArgs) Handles Btn_in_date_delete.Click
        If In_date_list.Rows.Count = 0 Then
            Exit Sub
        End If

        ' The current row must still be highlighted; focus moves clear the highlight, so a delete
        ' needs a fresh selection.
        If Not In_date_list.Rows(In_date_list.CurrentRow.Index).Selected Then
            MsgBox("Please select a row for deleting first", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If

        If MsgBox("Do you wish to remove the current selected record?",
                  MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc) = MsgBoxResult.No Then
        Else
            ' The change is recorded before the row goes; answering No removes nothing.
            Refresh_Groups = -1
            Alter_Change(7)
            In_date_list.Rows.RemoveAt(In_date_list.CurrentRow.Index)
        End If
        ' Runs whatever the answer was, so an emptied grid greys its buttons.
        Turn_in_date_off()
    End Sub

    Public Sub Turn_in_date_off()
        ' Disables the date controls only when no dates remain.
        If In_date_list.Rows.Count = 0 Then
            Btn_in_date_add.Enabled = False
            Btn_in_date_delete.Enabled = False
            date_label.Enabled = False
        End If
    End Sub

    Private Sub Available_in_date_list_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Available_in_date_list.SelectedIndexChanged
    End Sub

    Private Sub Available_Flexi_list_DoubleClick(sender As Object, e As EventArgs) Handles Available_Flexi_list.DoubleClick
        Btn_flexi_add.PerformClick()
    End Sub

    Private Sub Available_Flexi_list_GotFocus(sender As Object, e As EventArgs) Handles Available_Flexi_list.GotFocus
        ' As on the date tab, the grid highlight is cleared so delete needs a fresh selection, and
        ' the predefined-value controls are greyed while adding.
        If Flexi_List.Rows.Count > 0 Then
            If Flexi_List.CurrentRow.Index > -1 Then
                Flexi_List.Rows(Flexi_List.CurrentRow.Index).Selected = False    ' make sure grid dosnt have any highlights
            End If
        End If
        Btn_flexi_add.Enabled = True
        btn_flexi_members.Enabled = True
        Btn_flexi_Delete.Enabled = False
        flexi_label.Enabled = False
        Flexi_Predefined.Enabled = False
        Predefined_label.Enabled = False
        btn_add_predefined.Enabled = False


    End Sub

    Private Sub Flexi_List_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles Flexi_List.CellEndEdit

    End Sub

    Private Sub Flexi_List_DoubleClick(sender As Object, e As EventArgs) Handles Flexi_List.DoubleClick
        Btn_flexi_Delete.PerformClick()
    End Sub

    Private Sub Flexi_List_GotFocus(sender As Object, e As EventArgs) Handles Flexi_List.GotFocus
        ' The predefined controls are enabled only when Flexi_Predefined has entries to pick from.
        Available_Flexi_list.SelectedIndex = -1    ' deselect the entry in the available list
        Btn_flexi_add.Enabled = False
        btn_flexi_members.Enabled = False
        Btn_flexi_Delete.Enabled = True
        flexi_label.Enabled = True
        If Flexi_Predefined.Items.Count > 0 Then
            Flexi_Predefined.Enabled = True
            Predefined_label.Enabled = True
            btn_add_predefined.Enabled = True
            Flexi_Predefined.Enabled = True
            btn_add_predefined.Enabled = True
        Else
            Flexi_Predefined.Enabled = False
            Predefined_label.Enabled = False
            btn_add_predefined.Enabled = False
            Flexi_Predefined.Enabled = False
            btn_add_predefined.Enabled = False
        End If
    End Sub

    Private Sub Btn_flexi_add_Click(sender As Object, e As EventArgs) Handles Btn_flexi_add.Click
        If Available_Flexi_list.SelectedIndex = -1 Then
            MsgBox("Please choose a Flexi Field group to add first", MsgBoxStyle.Information, Pc)
            Exit Sub
        Else
        End If
        ' Matched by item ID in column 3 of the grid, like the date tab, so a flexi field can be
        ' added once.
        Dim available_list_index As Integer = CommonClass.ListItemD(Available_Flexi_list, Available_Flexi_list.SelectedIndex)

        For x = 0 To Flexi_List.Rows.Count - 1
            If available_list_index = Flexi_List.Rows(x).Cells(3).Value Then
                MsgBox("This Flexi Field has already been added", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
        Next
        Refresh_Groups = -1

        Dim d As Integer
        ' Rows.Add returns the new row's index; column 0 gets the description and column 3 the ID.
        d = Flexi_List.Rows.Add
        Flexi_List.Rows(d).Cells(0).Value = CommonClass.ListDesc(Available_Flexi_list, -1)
        Flexi_List.Rows(d).Cells(3).Value = available_list_index
        ' The highlight is cleared so the new row isn't taken as selected for a delete.
        If Flexi_List.Rows.Count > 0 Then
            If Flexi_List.CurrentRow.Index > -1 Then
                Flexi_List.Rows(Flexi_List.CurrentRow.Index).Selected = False    ' make sure grid dosnt have any highlights
            End If
        End If
        flexi_label.Enabled = True
        Alter_Change(8)
    End Sub

    Private Sub Btn_flexi_Delete_Click(sender As Object, e As EventArgs) Handles Btn_flexi_Delete.Click
        If Flexi_List.Rows.Count = 0 Then
            Exit Sub
        End If

        ' A highlighted current row is required; focus moves clear it.
        If Not Flexi_List.Rows(Flexi_List.CurrentRow.Index).Selected Then
            MsgBox("Please select a row for deleting first", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If

        If MsgBox("Do you wish to remove the current selected record?",
                  MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc) = MsgBoxResult.No Then

        Else
            ' The change is recorded before the row is removed; answering No removes nothing.
            Refresh_Groups = -1
            Alter_Change(8)
            Flexi_List.Rows.RemoveAt(Flexi_List.CurrentRow.Index)
        End If

        ' An emptied grid also greys Label27 and the predefined controls, which Turn_flexi_off
        ' then clears.
        If Flexi_List.Rows.Count = 0 Then
            Btn_flexi_Delete.Enabled = False
            Flexi_Predefined.Enabled = False
            btn_add_predefined.Enabled = False
            Predefined_label.Enabled = False
            flexi_label.Enabled = False
            Label27.Enabled = False
        End If
        Turn_flexi_off()

    End Sub

    Public Sub Turn_flexi_off()
        ' Besides disabling the controls, an empty grid also empties the predefined list.
        If Flexi_List.Rows.Count = 0 Then
            Btn_flexi_add.Enabled = False
            Btn_flexi_Delete.Enabled = False
            Predefined_label.Enabled = False
            btn_add_predefined.Enabled = False
            Flexi_Predefined.Enabled = False
            Flexi_Predefined.Items.Clear()
            flexi_label.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Copies this family into the church database chosen in Editor_Transfer_to_other_DB (pass1, its
    ''' position): the family and person rows of the family tables, with a new surname id and new person
    ''' ids handed out by that database, and the family's notebook files under the new ids. Abort comes
    ''' back -1 when nothing was copied.
    ''' </summary>
    Public Sub Transfer_Family_DB(ByRef Abort As Integer)
        ' Tables with neither a surname_id nor a person_id column give no rows, since no row can
        ' be matched to the family; the rows are written in this table order.
        Dim family_tables() As String = {"tbl_surname", "tbl_address", "tbl_suburb", "tbl_events", "tbl_family_date", "tbl_family_group", "tbl_file_memo", "tbl_other_contact", "tbl_visitation",
                                         "tbl_people", "tbl_personal_details", "tbl_group", "tbl_status", "tbl_ministry", "tbl_medical", "tbl_flexi", "tbl_individual_date", "tbl_occupation"}
        ' With pass1 at 3 the target is the "Church3\" folder under Path, holding its own copy of
        ' Family_DB.
        Dim target_folder As String = Path & "Church" & pass1 & "\"
        ' Abort stays -1 through every early exit and any exception; it turns 0 only after all
        ' tables and notebook files are copied.
        Abort = -1
        If pass1 = current_loaded_church Then MsgBox("This family is already in the " & PassB & " database.", MsgBoxStyle.Information, Pc) : Exit Sub
        If System.IO.File.Exists(target_folder & Family_DB) = False Then MsgBox("The " & PassB & " database has not been set up.", MsgBoxStyle.Information, Pc) : Exit Sub
        ' Called before Id_Used is read below for the family's person ids.
        Get_People_Personal_Id()
        Dim source As New DataSet
        ' Whole tables are read from the program's own database before the connection is switched,
        ' then filtered to this family row by row.
        For Each table As String In family_tables
            Dim adapter As New OleDb.OleDbDataAdapter("SELECT * FROM [" & table & "];", adoconnection)
            adapter.Fill(source, table)
        Next
        ' adoconnection is shared, so pointing it at the target makes get_unique_id and the SE
        ' helpers work there; Finally puts the original back.
        Dim own_connection As OleDb.OleDbConnection = adoconnection
        Dim target As New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Persist Security Info=False;Jet OLEDB:Database Password=" & Db_password & ";Data Source=" & target_folder & Family_DB)
        Try
            CursorBusy()
            ' The target opens as the program's own database does (its header bytes set as
            ' Decrypt_Database sets them, and put back after, as Crypt_Database does).
            FileOpen(1, target_folder & Family_DB, OpenMode.Binary, OpenAccess.Write) : FilePut(1, Chr(0), 66) : FilePut(1, Chr(96), 82) : FileClose(1)
            ' The header bytes written just before are written again in Finally, whether or not
            ' the copy succeeds.
            target.Open()
            adoconnection = target
            Dim new_surname_id As Integer
            ' A failed id request throws, so nothing further is written and Abort stays -1.
            If get_unique_id(new_surname_id, 1) = False Then Throw New Exception("No new family id could be had in the " & PassB & " database")
            Dim new_person As New Dictionary(Of Integer, Integer)
            ' Ids of 0 or less get no new id, so their rows are copied only through a matching
            ' surname_id.
            For Each person_id As Integer In Id_Used
                Dim new_id As Integer
                If person_id > 0 AndAlso get_unique_id(new_id, 2) = False Then Throw New Exception("No new person id could be had in the " & PassB & " database")
                If person_id > 0 Then new_person(person_id) = new_id
            Next
            For Each table As String In family_tables
                Dim columns As DataColumnCollection = source.Tables(table).Columns
                Dim has_surname As Boolean = columns.Contains("surname_id")
                Dim has_person As Boolean = columns.Contains("person_id")
                OpenSE(table)
                For Each row As DataRow In source.Tables(table).Rows
                    ' A row belongs to the family when its surname_id is the open family's or its
                    ' person_id is mapped; a row of person 57, mapped to 1203, is copied even in a
                    ' table with no surname_id column.
                    Dim mine As Boolean = (has_surname AndAlso Val(MNS(row("surname_id"))) = Surname_Id) OrElse (has_person AndAlso new_person.ContainsKey(CInt(Val(MNS(row("person_id"))))))
                    If mine = False Then Continue For
                    AddRowSE()
                    For Each column As DataColumn In columns
                        ' The DUMMY_KEY column is left out of the copied row.
                        If UCase(column.ColumnName) = "DUMMY_KEY" Then Continue For
                        Dim value As Object = row(column)
                        ' Every surname_id becomes the new family id; a person_id is replaced only
                        ' when mapped, so 57 becomes 1203 and an unmapped id is kept as it was.
                        If UCase(column.ColumnName) = "SURNAME_ID" Then value = new_surname_id
                        If UCase(column.ColumnName) = "PERSON_ID" AndAlso new_person.ContainsKey(CInt(Val(MNS(value)))) Then value = new_person(CInt(Val(MNS(value))))
                        RowDataSE(column.ColumnName, value)
                    Next
                    UpdateRowSE()
                Next
                ' Each table's added rows are saved once, after all its rows are copied.
                SaveSE()
            Next
            ' The notebook files follow the new ids (G and V for the family, the person id for each member).
            If System.IO.Directory.Exists(target_folder & "NBook\") = False Then System.IO.Directory.CreateDirectory(target_folder & "NBook\")
            For Each prefix As String In New String() {"G", "V"}
                ' Existing notebook files in the target are overwritten, and a missing source file
                ' is skipped.
                If System.IO.File.Exists(Nbpath & prefix & Surname_Id & ".fll") Then System.IO.File.Copy(Nbpath & prefix & Surname_Id & ".fll", target_folder & "NBook\" & prefix & new_surname_id & ".fll", True)
            Next
            For Each pair As KeyValuePair(Of Integer, Integer) In new_person
                If System.IO.File.Exists(Nbpath & pair.Key & ".fll") Then System.IO.File.Copy(Nbpath & pair.Key & ".fll", target_folder & "NBook\" & pair.Value & ".fll", True)
            Next
            Abort = 0
        Catch ex As Exception
            err("Editor Transfer Family to " & PassB, ex)
        Finally
            ' The connection is restored before the target closes, so the program is never left on
            ' the closed target database.
            adoconnection = own_connection
            target.Close()
            ' These header bytes are written back even when the copy failed, so the target file is
            ' left as it is outside a transfer.
            FileOpen(1, target_folder & Family_DB, OpenMode.Binary, OpenAccess.Write) : FilePut(1, "M", 66) : FilePut(1, "'", 82) : FileClose(1)
            CursorFree()
        End Try
    End Sub

End Class
