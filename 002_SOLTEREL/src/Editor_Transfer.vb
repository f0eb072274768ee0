' Lets the user move one person from their current family file into another existing family or
' into a newly created family file, and keeps the family's transfer history in a grid. On load it
' reads the person and family from the shared pass1, pass2, passA and passB values, fills the
' family filter, and loads this family's tbl_transferred rows. A transfer rewrites the person's
' surname_id in tbl_people and tbl_people_mirror and adds an out row and an in row to
' tbl_transferred. It also sets transfer_exists in tbl_address for both families. The caller
' learns the outcome from pass1, which is -1 for discard, 2 for an existing family or 3 for a new
' file; pass2, pass3 and pass4 carry the family to open or the new file id. Grid edits are written
' back on closing only while pass1 is still 0 and Edit_change is -1.
Imports System.ComponentModel

Public Class Editor_Transfer
    Dim Update_record As Integer
    Dim Final_date As String
    Dim Edit_change, family_id As Integer
    Dim Transfer_name, From_family_name As String
    Dim Id_of_person_being_transferred As Integer
    Private Sub Editor_Transfer_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Saving runs before Dispose so the grid rows can still be read. save_transfer_records
        ' decides from pass1 and Edit_change whether anything is written.
        save_transfer_records()
        Me.Dispose()
    End Sub
    Private Sub Editor_Transfer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Call LoadHelpKey(e, Me.Tag)
    End Sub

    Public Sub New()
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Editor_Transfer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Change_To_Arial_10_Font(Transfer_list)
            LoadHelp(Me)
            ' The shared pass values are copied into fields here because pass1 to pass3 are
            ' cleared at the end of Load and reused as return values.
            Id_of_person_being_transferred = pass1
            family_id = pass2
            Transfer_name = passA
            From_family_name = passB
            Me.Text = "Move " & Transfer_name & " " & From_family_name
            ' The six fixed filters carry the data values 0 to 5 that load_people maps to queries.
            ' load_people tells them apart from family groups by list position below 6, not by
            ' data value, because group ids may also be small numbers.
            ComboBuild(Group_Filter, "Active Families", 0)
            ComboBuild(Group_Filter, "All Families", 1)
            ComboBuild(Group_Filter, "Privacy Request by Family", 2)
            ComboBuild(Group_Filter, "Active & Privacy Requested", 3)
            ComboBuild(Group_Filter, "Prospect Families", 4)
            ComboBuild(Group_Filter, "Archive Families", 5)
            ' Keeps Secure_Test from showing its message while it checks whether family groups may
            ' be listed. The flag is reset to 0 straight after.
            suppress_security_message = -1
            If Secure_Test(60) = 0 Then
                OpenSV("Qry_family_group_list")
                For i As Integer = 0 To MaxRowSV
                    ' Each family group is added after the six fixed entries, with its
                    ' family_group_id as the item's data value.
                    ComboBuild(Group_Filter, ViewSV("Group1", i), ViewSV("family_group_id", i))
                Next
            End If
            suppress_security_message = 0

            Dim Use_surname_file As Object = False
            ' Setting the index raises SelectedIndexChanged, which fills Available_members through
            ' load_people.
            Group_Filter.SelectedIndex = 0
            OpenSV("SELECT * FROM [tbl_transferred] WHERE [Surname_ID]=" & family_id & ";")

            For i = 0 To MaxRowSV
                ' The grid's five columns are fixed here: date, person, destination family,
                ' comment and the destination family id. save_transfer_records and btn_open read
                ' them back by these indexes, with column 4 as the id.
                Transfer_list.Rows.Add(Date_Short_Time(ViewSV("date1", i)), ViewSV("person_transfered", i), ViewSV("family_transfered_to", i), ViewSV("comment", i), ViewSV("family_to_id", i))
            Next
            ' pass1 at 0 is what later allows save_transfer_records to write. Edit_change at 0
            ' means no save happens until the user changes the grid.
            pass3 = 0
            pass2 = 0
            pass1 = 0
            Edit_change = 0

        Catch ex As Exception
            err("Editor Transfer load", ex, "", 0)
        End Try
    End Sub
    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' pass1 at -1 makes the save in FormClosing do nothing, so grid edits made in this session
        ' are thrown away.
        pass1 = -1
        Me.Close()
    End Sub
    Private Sub Group_Filter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Group_Filter.SelectedIndexChanged
        Dim Search_amount As Integer
        If Search_amount = -1 Then Exit Sub
        Call load_people()

        If Me.Available_members.Items.Count > 0 Then
            Available_members.SelectedIndex = 0
        End If
    End Sub
    ''' <summary>
    ''' Replaces this family's whole tbl_transferred set with the grid contents, in grid order, so
    ''' row moves and deletions are kept. It writes only while pass1 is 0 and Edit_change is -1, and
    ''' clears Edit_change after saving.
    ''' </summary>
    Public Sub save_transfer_records()

        Try
            If 0 = (pass1) Then
                If Edit_change = -1 Then
                    OpenSE("SELECT * FROM [tbl_transferred] WHERE [Surname_ID]=" & family_id & ";")
                    ' All existing rows for the family are deleted before re-adding, so a row
                    ' removed from the grid does not stay in the table.
                    DeleteAllRowsSE()
                    For i = 0 To (Transfer_list.Rows.Count - 1)
                        AddRowSE()
                        RowDataSE("date1", Transfer_list.Rows(i).Cells(0).Value)
                        RowDataSE("person_transfered", Transfer_list.Rows(i).Cells(1).Value)
                        RowDataSE("family_transfered_to", Transfer_list.Rows(i).Cells(2).Value)
                        RowDataSE("comment", Transfer_list.Rows(i).Cells(3).Value)
                        ' surname_id comes from the family being edited, not from a grid cell, so
                        ' every rewritten row stays attached to this family.
                        RowDataSE("surname_id", family_id)
                        RowDataSE("family_to_id", Transfer_list.Rows(i).Cells(4).Value)
                        UpdateRowSE()
                    Next
                    SaveSE()
                    Edit_change = 0
                End If
            End If
        Catch ex As Exception
            err("Editor Transfer save records", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds Available_members as one entry per household. A head with position1 equal to 1 is
    ''' held back for one row so that a following partner from the same family can be joined into a
    ''' single "head &amp; partner" entry.
    ''' </summary>
    Private Sub load_people()
        Dim sqlstr As String
        Dim Search_value As String
        Dim Child As Integer
        Dim Household_id As Long
        Dim Sev_int_5 As Integer
        Dim Household_name As String
        Dim Persons_name As String
        Dim hold_old_family_id As Integer
        Try

            Search_value = ""
            Me.Available_members.Items.Clear()
            ' Indexes 0 to 5 are the fixed filters, chosen by their data value. Any later index is
            ' a family group, whose data value is the group id and which lists only positions 1
            ' and 2.
            If Group_Filter.SelectedIndex < 6 Then
                Select Case ComboItemD(Group_Filter, -1)
                    Case 0
                        sqlstr = "SELECT * FROM [qry_Pastoral_address_book] WHERE [condition] = 0;"
                    Case 1
                        sqlstr = "SELECT * FROM [qry_Pastoral_address_book_include_decease];"
                    Case 2
                        sqlstr = "SELECT * FROM [qry_Pastoral_address_book] WHERE [condition] = 1;"
                    Case 3
                        sqlstr = "SELECT * FROM [qry_Pastoral_address_book] WHERE ([condition] = 1 or [condition] = 0);"
                    Case 4
                        sqlstr = "SELECT * FROM [qry_Pastoral_address_book] WHERE [condition] = 2;"
                    Case 5
                        sqlstr = "SELECT * FROM [qry_Pastoral_address_book] WHERE [condition] = 3;"
                End Select
            Else
                Household_id = ComboItemD(Group_Filter, -1)
                sqlstr = "SELECT * FROM [Qry_group_edit_load_family_group] WHERE [family_group_ID]=" & Trim(Str(Household_id)) & " AND (Position1=1 or Position1=2);"
            End If
            Dim last_household_address As String = ""
            OpenSV(sqlstr)
            Search_value = ""
            Child = 0
            For i = 0 To MaxRowSV
                ' Child set to 1 means a head is pending. The current row decides whether the head
                ' is listed alone, when this row is another head or from a different family, or
                ' joined with this row's name.
                If Child = 1 Then
                    ' Sev_int_5 at -1 marks this row as used in a joined entry, so the non-head
                    ' branch below does not list it a second time.
                    Sev_int_5 = -1
                    ' Example rows: Smith head of family 7, then Smith partner of family 7, then
                    ' Brown head of family 9. The first row is held as pending. The second joins
                    ' it as "Smith … & …" with id 7 and is not listed separately. Brown is held
                    ' and then added by the check after the loop.
                    If ViewSV("position1", i) = 1 Or hold_old_family_id <> ViewSV("surname_id", i) Then
                        Me.Available_members.Items.Add(New Common_ListItem.ItemData(last_household_address, hold_old_family_id))
                        Sev_int_5 = 0
                        Child = 0
                    Else
                        Me.Available_members.Items.Add(New Common_ListItem.ItemData(last_household_address & " & " & ViewSVL("Name", i), hold_old_family_id))
                        Child = 0
                    End If
                End If
                If ViewSV("position1", i) = 1 Then
                    last_household_address = ViewSV("Surname", i) & " " & ViewSVL("Name", i)
                    Household_name = ViewSV("Surname", i) & " " & ViewSV("Name", i)
                    Household_name = ViewSV("Surname", i)
                    Persons_name = ViewSVL("Name", i)
                    hold_old_family_id = ViewSV("Surname_id", i)
                    Child = 1
                Else
                    ' A non-head row that was not joined is listed on its own, with its own
                    ' surname_id.
                    If Sev_int_5 = 0 Then
                        Me.Available_members.Items.Add(New Common_ListItem.ItemData(ViewSV("Surname", i) + " & " & ViewSVL("Name", i), ViewSV("Surname_id", i)))
                    End If
                End If
                ' Cleared so that only the row that was just joined is skipped.
                Sev_int_5 = 0
            Next i
            ' The last head read may still be pending when the rows run out. It is added here so
            ' it is not lost.
            If Child = 1 Then
                Me.Available_members.Items.Add(New Common_ListItem.ItemData(last_household_address, hold_old_family_id))
            End If
        Catch ex As Exception
            Dim MSG As String = ""
            err("Editor Search", ex, MSG, 0)
        End Try

    End Sub

    Private Sub Btn_help_Click(sender As System.Object, e As System.EventArgs) Handles Btn_help.Click
        LoadHelpButton(Me.Tag)
    End Sub

    Private Sub transfer_existing_CheckedChanged(sender As Object, e As EventArgs) Handles transfer_existing.CheckedChanged
        ' Choosing an existing family enables the family picker and filter. Choosing a new file
        ' disables them, because no target family is needed.
        Available_members.Enabled = True
        Group_Filter.Enabled = True
    End Sub

    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles Transfer_New_File.CheckedChanged
        Available_members.Enabled = False
        Group_Filter.Enabled = False
    End Sub

    Private Sub Transfer_list_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Transfer_list.CellContentClick

    End Sub

    Private Sub Transfer_list_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles Transfer_list.CellEndEdit
    End Sub
    Private Sub Transfer_list_CellValidated(sender As Object, e As DataGridViewCellEventArgs) Handles Transfer_list.CellValidated
        ' CellValidating sets Update_record only after a valid date in column 0. This handler then
        ' writes that accepted text into the cell and clears the flag.
        If Update_record = -1 Then
            Transfer_list.Rows.Item(e.RowIndex).Cells(0).Value = Final_date
            Update_record = 0
        End If
    End Sub
    Private Sub Transfer_list_CellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles Transfer_list.CellValidating
        If Transfer_list.CurrentCell.IsInEditMode Then
            If e.ColumnIndex = 0 Then
                Dim WorkDT As String
                ' The editing control's text is read because the cell value has not been committed
                ' yet during validation.
                WorkDT = Transfer_list.EditingControl.Text
                If date_Test(WorkDT, 0) = 0 Then
                    ' date_Test returning 0 is treated as an invalid date. Cancelling keeps the
                    ' cell in edit mode until the text is corrected or the edit is abandoned.
                    e.Cancel = True
                Else
                    Update_record = -1
                    Final_date = WorkDT
                End If
            End If
        End If
    End Sub

    Private Sub Transfer_list_ColumnDataPropertyNameChanged(sender As Object, e As DataGridViewColumnEventArgs) Handles Transfer_list.ColumnDataPropertyNameChanged

    End Sub

    Private Sub Transfer_list_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles Transfer_list.EditingControlShowing
        Dim tb As TextBox = CType(e.Control, TextBox)
        ' The grid reuses one editing TextBox for every cell, so the handler is removed first and
        ' then re-added. Without the removal it would be attached again on
        ' each edit.
        RemoveHandler tb.KeyPress, AddressOf Me.Transfer_text_KeyPress
        If Not e.Control Is Nothing Then
            AddHandler tb.KeyPress, AddressOf Me.Transfer_text_KeyPress
        End If
    End Sub
    Private Sub Transfer_text_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Transfer_text.KeyPress
        ' Any key pressed in a grid cell marks the grid as changed, so save_transfer_records will
        ' rewrite the table on close.
        Edit_change = -1
        If Me.Transfer_list.CurrentCell.ColumnIndex > 0 Then Exit Sub
        ' Only column 0, the date, has its keystrokes filtered by Date_Only. The other columns
        ' accept free text.
        Call Date_Only(0, e)
    End Sub

    Private Sub Transfer_text_TextChanged(sender As Object, e As EventArgs) Handles Transfer_text.TextChanged
    End Sub

    Private Sub Btn_Family_event_new_Click(sender As Object, e As EventArgs) Handles Btn_Family_event_new.Click
        Me.Transfer_list.Rows.Add()
        ' A new blank row does not set Edit_change by itself. Only typing, moving or deleting
        ' does.
        button_state()
    End Sub

    Private Sub Btn_Family_event_up_Click(sender As Object, e As EventArgs) Handles Btn_Family_event_up.Click
        ' Edit_change is set only when GridMoveRowUp returns -1, treated as a move having
        ' happened.
        If GridMoveRowUp(Transfer_list) = -1 Then
            Edit_change = -1
        End If
    End Sub

    Private Sub Btn_Family_event_down_Click(sender As Object, e As EventArgs) Handles Btn_Family_event_down.Click
        If GridMoveRowDown(Transfer_list) = -1 Then
            Edit_change = -1
        End If
    End Sub

    Private Sub Btn_Family_event_delete_Click(sender As Object, e As EventArgs) Handles Btn_Family_event_delete.Click
        ' The current row must also be selected, not just hold the cursor. Shown clears the
        ' initial selection, so the user has to pick a row before deleting.
        If 0 <> Me.Transfer_list.Rows().Item(Me.Transfer_list.CurrentRow.Index).Selected Then
        Else
            MsgBox("Please select a row for deleting first", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        If MsgBox("Do you wish to remove the current selected record?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, Pc) = MsgBoxResult.Yes Then
            Edit_change = -1
            Me.Transfer_list.Rows.RemoveAt(Me.Transfer_list.CurrentRow.Index)
        End If
        Call button_state()
    End Sub

    Private Sub Editor_Transfer_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' pass4 at -1 marks the person as the primary person of the family. Every transfer control
        ' is disabled, but the history grid stays editable.
        If pass4 = -1 Then
            btn_Transfer.Enabled = False
            Group_Filter.Enabled = False
            transfer_existing.Enabled = False
            Transfer_New_File.Enabled = False
            Available_members.Enabled = False
            MsgBox("Unable to transfer " & passA & " to another file as this person is the primary person of this family file." & Carriage_R_D & "If you wish to move " & passA & " then move them down the list and make another person the primary person of this family file", MsgBoxStyle.Information, Pc)
            Btn_Close.Focus()
        Else
            btn_Transfer.Enabled = True
            Group_Filter.Enabled = True
            transfer_existing.Enabled = True
            Transfer_New_File.Enabled = True
            Available_members.Enabled = True
            Btn_Close.Focus()
        End If
        ' Deselects the row the grid selects on display, so the delete button's selection check
        ' needs a deliberate choice.
        If Not Transfer_list.Rows.Count <= 0 AndAlso Transfer_list.CurrentRow.Index > -1 Then
            Transfer_list.Rows(Transfer_list.CurrentRow.Index).Selected = False
        End If
    End Sub

    Private Sub Transfer_list_GotFocus(sender As Object, e As EventArgs) Handles Transfer_list.GotFocus
        Button_state()
    End Sub
    ''' <summary>
    ''' Up and down need at least two rows to be useful. Delete and open need at least one row.
    ''' </summary>
    Public Sub button_state()
        If Me.Transfer_list.Rows.Count > 1 Then
            Me.Btn_Family_event_up.Enabled = True
            Me.Btn_Family_event_down.Enabled = True
        Else
            Me.Btn_Family_event_up.Enabled = False
            Me.Btn_Family_event_down.Enabled = False
        End If
        If Me.Transfer_list.Rows.Count > 0 Then
            Me.Btn_Family_event_delete.Enabled = True
            Me.btn_open.Enabled = True
        Else
            Me.Btn_Family_event_delete.Enabled = False
            Me.btn_open.Enabled = False
        End If

    End Sub

    Private Sub btn_open_Click(sender As Object, e As EventArgs) Handles btn_open.Click
        ' Column 4 holds the destination family id. A value below 1 means the row has no linked
        ' family, for example a row typed in by hand.
        Dim Open_surname As Integer = Me.Transfer_list.Rows().Item(Me.Transfer_list.CurrentRow.Index).Cells(4).Value
        If Open_surname < 1 Then
            MsgBox("Unable to move to this family either because no information has been entered or this record was created manually or by an early version of " & Pc & " rather than by actually transferring a person to another file.", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        ' A confirm_family_exists result of -1 stops the move. Otherwise pass3 at -1 and pass2
        ' tell the caller to open that family after this form closes.
        If confirm_family_exists(Open_surname) <> -1 Then
            pass3 = -1
            pass2 = Open_surname
            Me.Close()
        End If
    End Sub

    Private Sub btn_Transfer_Click(sender As Object, e As EventArgs) Handles btn_Transfer.Click
        Try
            Dim Selected_address_name As String
            Selected_address_name = ""
            Dim Address_to_move_to_id As Integer
            Dim Position_in_transfer_family As Integer
            Dim New_family_id As Integer
            If transfer_existing.Checked = True Then
                If Available_members.SelectedIndex = -1 Then
                    MsgBox("Please choose which family you would like to " & Transfer_name & " first", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If
                Address_to_move_to_id = ListItemD(Available_members, -1)
                Selected_address_name = ListDesc(Available_members, -1)
                pass10 = Address_to_move_to_id
                ' A person cannot be moved into the family they already belong to.
                If Address_to_move_to_id = family_id Then
                    MsgBox(Transfer_name & " is already a part of this family file", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If
                If confirm_family_exists(Address_to_move_to_id) = -1 Then
                    Exit Sub
                End If
                OpenSV("SELECT * FROM [tbl_people] WHERE [Surname_ID]=" & Address_to_move_to_id & ";")
                Dim Two_adults_present As Integer = 0
                Dim Children_present As Integer = 0
                ' position1 values below 3 are counted as adults and all others as children, so
                ' the new person's slot can be placed after the existing members.
                For i = 0 To MaxRowSV
                    If ViewSV("position1", i) < 3 Then
                        Two_adults_present += 1
                    Else
                        Children_present += 1
                    End If
                Next
                ' Example: a target with 2 adults and 1 child gives position 4, marked Child. A
                ' target with 1 adult and no children gives position 2, marked Adult. An empty
                ' family also gives position 2.
                If Two_adults_present = 2 Or Children_present > 0 Then
                    Position_in_transfer_family = Children_present + 3
                    passG = "Child"
                Else
                    Position_in_transfer_family = 2
                    passG = "Adult"
                End If
                Dim MsgBox_Reply As MsgBoxResult
                MsgBox_Reply = MsgBox("Please Confirm you wish to move " & Transfer_name & " to the " & Selected_address_name & " family file", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, Pc)
                If MsgBox_Reply = MsgBoxResult.Cancel Then
                    Exit Sub
                End If
                passE = Transfer_name
                passF = Selected_address_name
                ' pass1 at 2 tells the caller the person went to an existing family. passE and
                ' passF carry the person and family names.
                pass1 = 2
            End If
            If Transfer_New_File.Checked = True Then
                Dim MsgBox_Reply As MsgBoxResult
                MsgBox_Reply = MsgBox("Please Confirm you wish to move " & Transfer_name & " to a new family file", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, Pc)
                If MsgBox_Reply = MsgBoxResult.Cancel Then
                    Exit Sub
                End If
                ' Checked before the new family row is created, so a missing person does not leave
                ' an empty family file behind.
                OpenSV("SELECT * FROM [tbl_people] WHERE [person_ID]=" & Id_of_person_being_transferred & ";")
                If MaxRowSV = -1 Then
                    MsgBox("Unable to transfer this person as they can't be found in the database", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If
                ' Save_new_family replaces this ByRef value with the new surname id only after the
                ' row is saved. If no id is issued or saving fails, 0 is left in
                ' place and the transfer stops.
                New_family_id = 0
                Call Save_new_family(New_family_id)
                If New_family_id = 0 Then
                    MsgBox("Unable to transfer this person as a new family file could not be created", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If
                Address_to_move_to_id = New_family_id
                passE = Transfer_name
                ' The moved person becomes the primary person, position 1, of the new file. pass4
                ' returns the new file's id and pass1 at 3 marks a new-file transfer.
                Position_in_transfer_family = 1
                pass4 = Address_to_move_to_id
                pass1 = 3

            End If

            ' Both the main and mirror rows are opened before anything is written. Only the main
            ' table is checked for a missing person.
            OpenSE("SELECT * FROM [tbl_people] WHERE [person_ID]=" & Id_of_person_being_transferred & ";")
            OpenSE2("SELECT * FROM [tbl_people_mirror] WHERE [person_ID]=" & Id_of_person_being_transferred & ";")
            If MaxRowSE = -1 Then
                MsgBox("Unable to transfer this person as they can't be found in the database", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            EditSE("surname_id", 0, Address_to_move_to_id)
            ' The position is written only to tbl_people. The mirror row gets just the new
            ' surname_id.
            EditSE("position1", 0, Position_in_transfer_family)
            SaveSE()
            EditSE2("surname_id", 0, Address_to_move_to_id)
            SaveSE2()
            save_transfer_records()
            ' The out record goes to the old family. It points to the destination through
            ' family_to_id, which btn_open later uses to jump there.
            OpenSE("SELECT * FROM [tbl_transferred] WHERE [Surname_ID]=" & family_id & ";")
            AddRowSE()
            RowDataSE("date1", Now)
            RowDataSE("person_transfered", Transfer_name)
            RowDataSE("surname_id", family_id)
            RowDataSE("comment", Transfer_name & " Transferred out of this family")
            If transfer_existing.Checked = True Then
                RowDataSE("family_transfered_to", "To " & Selected_address_name & "'s")
            Else
                RowDataSE("family_transfered_to", "To a new family file")
            End If
            RowDataSE("family_to_id", Address_to_move_to_id)
            UpdateRowSE()
            SaveSE()
            '''And do the same original 'in' address now
            OpenSE("SELECT * FROM [tbl_transferred] WHERE [Surname_ID]=" & Address_to_move_to_id & ";")
            AddRowSE()
            RowDataSE("date1", Now)
            RowDataSE("person_transfered", Transfer_name)
            RowDataSE("surname_id", Address_to_move_to_id)
            RowDataSE("comment", Transfer_name & " Transferred into this family")
            RowDataSE("family_transfered_to", "From the " & From_family_name & "'s")
            RowDataSE("family_to_id", family_id)
            UpdateRowSE()
            SaveSE()
            OpenSE("SELECT * FROM [tbl_address] WHERE [surname_id]=" & family_id & ";")
            ' tbl_address may have no row for a family. One is created with only surname_id and
            ' the flag, otherwise the existing row is updated.
            If MaxRowSE = -1 Then
                AddRowSE()
                RowDataSE("surname_id", family_id)
                RowDataSE("transfer_exists", True)
                UpdateRowSE()
            Else
                EditSE("transfer_exists", 0, True)
            End If
            SaveSE()
            ' The same flag is set on the destination family, so both files show that a transfer
            ' exists.
            OpenSE("SELECT * FROM [tbl_address] WHERE [surname_id]=" & Address_to_move_to_id & ";")
            If MaxRowSE = -1 Then
                AddRowSE()
                RowDataSE("surname_id", Address_to_move_to_id)
                RowDataSE("transfer_exists", True)
                UpdateRowSE()
            Else
                EditSE("transfer_exists", 0, True)
            End If
            SaveSE()
            Me.Close()
        Catch ex As Exception
            err("Editor Transfer transfer click", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Creates a tbl_surname row named after the old family, with the moved person as primary name.
    ''' It returns the new id through fl only after SaveSE succeeds.
    ''' </summary>
    Public Sub Save_new_family(ByRef fl As Integer)
        Dim unique_surname As Integer
        Try

            ' If get_unique_id returns 0, no id was issued. fl keeps its value, which btn_Transfer
            ' treats as failure.
            If get_unique_id(unique_surname, 1) = 0 Then Exit Sub
            ' A bare table name is passed instead of a query, because a new row is being added and
            ' no existing row needs to be matched.
            OpenSE("tbl_surname")
            AddRowSE()
            RowDataSE("surname_id", unique_surname)
            RowDataSE("surname", From_family_name)
            RowDataSE("Primary_name", Transfer_name)
            ' The new family is created with Condition 0, the same value the Active Families
            ' filter selects.
            RowDataSE("Condition", 0)
            RowDataSE("Created", Now)
            RowDataSE("Last_edit", Now)
            UpdateRowSE()
            SaveSE()
            fl = unique_surname
        Catch ex As Exception
            Dim MSG As String
            MSG = ""
            err("Editor Transfer save new family", ex, MSG, 0)
        End Try
    End Sub

End Class
