''' <summary>
''' Keeps an editor's list of family entries, whose items the code builds as Family_ItemData
''' snapshots holding a name, two lists of items, a two-column grid and a string and an integer
''' array. The add, update and edit routines build an entry from the detail controls passed in. The
''' Family_Editor_Get_* helpers copy a stored entry back into those controls and hand its arrays to
''' the caller. An entry is replaced at the same index by removing it, appending the new one,
''' reinserting the selected copy and dropping the tail. The remaining routines reorder grid rows by
''' swapping cell values and move people between a child list box and an adult list box, reporting
''' refusals through message boxes.
''' </summary>
Module Editor_Data_Control

    ''' <summary>
    ''' Reallocates both arrays at their current upper bound without Preserve, so each keeps its
    ''' length but every element goes back to Nothing or 0. Because the arrays are ByRef, the
    ''' caller's variables receive the new arrays. Example: a 4-element string array comes back as 4
    ''' Nothing entries.
    ''' </summary>
    Public Sub Reset_Family_Arrays(ByRef String_Data() As String, ByRef Integer_Data() As Integer)
        Dim X As Integer
        X = UBound(String_Data)
        ReDim String_Data(X)
        X = UBound(Integer_Data)
        ReDim Integer_Data(X)

    End Sub

    ''' <summary>
    ''' Puts the selected entry's name, which is its ToString text, into the text box for editing
    ''' and places the caret after the last character; with nothing selected it does nothing.
    ''' </summary>
    Public Sub Edit_Given_Name(ByVal list_Box As ListBox, ByVal Text_Box As TextBox)
        If list_Box.SelectedIndex > -1 Then
            Text_Box.Text = list_Box.Items.Item(list_Box.SelectedIndex).ToString
            Text_Box.Focus()
            Text_Box.SelectionStart = Len(Text_Box.Text)
        End If
    End Sub

    ''' <summary>
    ''' Clears the three detail controls first, so the new entry starts with empty status and group
    ''' lists and a cleared grid.
    ''' </summary>
    Public Sub Add_New_Given_Name(ByVal list_box As ListBox, ByVal text_box As TextBox, ByVal B_Status As ListBox, ByVal B_Group As ListBox, ByVal b_Flexi As DataGridView, ByVal String_Data() As String, ByVal Integer_Data() As Integer)
        B_Status.Items.Clear()
        B_Group.Items.Clear()
        b_Flexi.Rows.Clear()
        ' String_Data and Integer_Data are ByVal here, so the reset arrays replace only these
        ' parameters; the new entry gets blank arrays of the same length while the caller's arrays
        ' keep their values.
        Reset_Family_Arrays(String_Data, Integer_Data)
        list_box.Items.Add(New Family_ItemData(Trim(text_box.Text),
                                                   B_Status,
                                                   B_Group,
                                        b_Flexi, String_Data, Integer_Data))
        text_box.Text = ""
    End Sub

    ''' <summary>
    ''' Replaces an existing entry with a fresh snapshot of the detail controls and arrays, keeping
    ''' its position in the list. A value above -1 in Startup_Shutdown.memr overrides the list
    ''' selection as the target index.
    ''' </summary>
    Public Sub Update_Persons_Details(ByVal list_box As ListBox, ByVal text_box As TextBox, ByVal Status_list As ListBox, ByVal Group_list As ListBox, ByVal flexi_list As DataGridView, ByVal String_Data() As String, ByVal Integer_Data() As Integer)
        Dim index As Integer
        Dim str As String

        If Startup_Shutdown.memr > -1 Then
            index = Startup_Shutdown.memr
        Else
            index = list_box.SelectedIndex
        End If

        If index > -1 Then
            ' A blank or all-space text box keeps the entry's current name, so only the details
            ' change.
            If Len(Trim(text_box.Text)) > 0 Then
                str = Trim(text_box.Text)
            Else
                str = list_box.Items.Item(index).ToString
            End If

            ' Rebuilds the entry in place. The original is removed, the new item is appended and
            ' selected, that item is inserted at the old index, and the tail copy, now last, is
            ' removed. Example: with 3 items and index 1, removing leaves 2 and the append makes
            ' 3. The insert makes 4, and removing 3 leaves the new item at index 1.
            list_box.Items.RemoveAt(index)
            list_box.Items.Add _
            (New Family_ItemData(str, Status_list,
            Group_list, flexi_list, String_Data, Integer_Data))
            list_box.SelectedIndex = list_box.Items.Count - 1
            list_box.Items.Insert(index, list_box.SelectedItem)
            list_box.Items.RemoveAt(list_box.Items.Count - 1)
            text_box.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Loads the selected entry's stored lists, grid and arrays into the editing controls, then
    ''' rebuilds the entry under the trimmed text box text at the same index. The name is not
    ''' checked, so an empty text box leaves the entry with an empty name.
    ''' </summary>
    Public Sub Edit_Persons_Name(ByVal list_box As ListBox,
                                 ByVal text_box As TextBox, ByVal B_Status As ListBox,
                                 ByVal B_Group As ListBox, ByVal b_Flexi As DataGridView, ByVal String_Data() As String, ByVal Integer_Data() As Integer)

        Dim index As Integer

        index = list_box.SelectedIndex
        If index > -1 Then
            B_Status.Items.Clear()
            Family_Editor_Get_List(list_box, B_Status, index, 1)

            B_Group.Items.Clear()
            Family_Editor_Get_List(list_box, B_Group, index, 2)

            b_Flexi.Rows.Clear()
            Family_Editor_Get_Grid(list_box, b_Flexi, index, 3)

            ReDim String_Data(UBound(String_Data) + 1)
            ' Replaces the parameter with the entry's own stored array, so the rebuilt entry below
            ' holds that same array object rather than a copy; the integer array is handled the
            ' same way.
            Family_Editor_Get_String_Array(list_box, String_Data, index)

            ReDim Integer_Data(UBound(Integer_Data) + 1)
            Family_Editor_Get_Integer_Array(list_box, Integer_Data, index)

            ' The same remove, append, reinsert and drop-tail sequence as in
            ' Update_Persons_Details puts the rebuilt entry back at its original index.
            list_box.Items.RemoveAt(list_box.SelectedIndex)
            list_box.Items.Add _
            (New Family_ItemData(Trim(text_box.Text), B_Status,
            B_Group, b_Flexi, String_Data, Integer_Data))
            list_box.SelectedIndex = list_box.Items.Count - 1
            list_box.Items.Insert(index, list_box.SelectedItem)
            list_box.Items.RemoveAt(list_box.Items.Count - 1)
            ' Ends with nothing selected in the list.
            list_box.SelectedIndex = index
            list_box.SelectedIndex = -1
            text_box.Text = ""
        End If

    End Sub

    '####################################################
    Public Sub Family_Grid_Create(ByVal grid As DataGridView, ByVal cnt As Integer)
        ' Adds cnt + 1 text columns, since the loop runs from 0 to cnt inclusive; cnt = 1 gives
        ' two columns, the same count each Family_ItemData grid holds.
        Dim count As Integer
        For count = 0 To cnt
            grid.Columns.Add(New DataGridViewTextBoxColumn)
        Next
    End Sub

    ''' <summary>
    ''' Copies stored list itm (1 for list1, 2 for list2) of the entry at pos into Users_List,
    ''' replacing its items. Any other itm leaves Option_List as the fresh empty ListBox, so
    ''' Users_List ends empty. The item objects are shared, not cloned, and pos must index a
    ''' Family_ItemData or the DirectCast fails.
    ''' </summary>
    Public Sub Family_Editor_Get_List(ByRef family_Names As ListBox,
                      ByVal Users_List As ListBox, ByRef pos As Integer, ByRef itm As Integer)
        Dim Option_List As New ListBox
        Select Case itm
            Case 1
                Option_List = DirectCast(family_Names.Items.Item(pos), Family_ItemData).list1
            Case 2
                Option_List = DirectCast(family_Names.Items.Item(pos), Family_ItemData).list2
        End Select

        Users_List.Items.Clear()
        For counter As Integer = 0 To Option_List.Items.Count - 1
            Users_List.Items.Add(Option_List.Items(counter))
        Next

    End Sub

    ''' <summary>
    ''' Only itm = 3 is handled; any other value leaves Option_List as Nothing and reading RowCount
    ''' throws. Users_List must already have at least as many columns as the stored grid.
    ''' </summary>
    Public Sub Family_Editor_Get_Grid(ByRef family_names As ListBox,
                                ByVal Users_List As DataGridView, ByRef pos As Integer, ByRef itm As Integer)

        Dim Option_List As DataGridView = Nothing
        Select Case itm
            Case 3
                Option_List = DirectCast(family_names.Items.Item(pos), Family_ItemData).list3
        End Select

        Users_List.Rows.Clear()
        ' Copies every stored row except the last two: a stored grid with 5 rows yields rows 0 to
        ' 2.
        For a As Integer = 0 To Option_List.RowCount - 3
            Dim Rw As Integer = Users_List.Rows.Add
            For C As Integer = 0 To Option_List.ColumnCount - 1
                Users_List.Rows(Rw).Cells(C).Value = Option_List.Rows(a).Cells(C).Value
            Next
        Next

    End Sub

    ''' <summary>
    ''' Because the parameter is ByRef, the caller's variable ends up pointing at the entry's stored
    ''' array, so edits through it change the entry too.
    ''' </summary>
    Public Sub Family_Editor_Get_String_Array(ByRef family_Names As ListBox, ByRef string_Data() As String, pos As Integer)
        string_Data = DirectCast(family_Names.Items.Item(pos), Family_ItemData).list4
    End Sub
    Public Sub Family_Editor_Get_Integer_Array(ByRef family_Names As ListBox, ByRef integer_Data() As Integer, pos As Integer)
        integer_Data = DirectCast(family_Names.Items.Item(pos), Family_ItemData).list5
    End Sub

    ''' <summary>
    ''' Snapshot of one family entry. The constructor copies the items of both list boxes and the
    ''' grid's cell values into controls the object owns, so clearing the source controls afterwards
    ''' leaves the entry intact.
    ''' </summary>
    Public Class Family_ItemData
        Public list1 As New ListBox
        Public list2 As New ListBox
        Public list3 As New DataGridView
        Public list4() As String
        Public list5() As Integer
        Public Description As String
        Public Sub New _
            (ByVal NewItem As String, ByVal First_list As ListBox,
            ByVal Second_list As ListBox, ByVal third_list As DataGridView, ByVal fourth_list() As String, ByVal fifth_list() As Integer)
            ' Here we load the first list into the class.
            For counter As Integer = 0 To First_list.Items.Count - 1
                list1.Items.Add(First_list.Items(counter))
            Next

            For counter As Integer = 0 To Second_list.Items.Count - 1
                list2.Items.Add(Second_list.Items(counter))
            Next

            ' The stored grid always has exactly two columns, so the copy below needs third_list
            ' to have no more than two, or the cell index goes out of range.
            list3.Columns.Add(New DataGridViewTextBoxColumn)
            list3.Columns.Add(New DataGridViewTextBoxColumn)
            ' Copies every source row, from 0 to RowCount - 1.
            For a As Integer = 0 To third_list.RowCount - 1
                Dim Rw As Integer = list3.Rows.Add
                For C As Integer = 0 To third_list.ColumnCount - 1
                    list3.Rows.Item(Rw).Cells(C).Value = third_list.Rows(a).Cells(C).Value
                Next
            Next

            ' Arrays are stored by reference, not copied, so the entry and whoever holds the
            ' passed arrays share the same elements.
            list4 = fourth_list
            list5 = fifth_list

            Description = NewItem
        End Sub

        ''' <summary>
        ''' The ListBox shows this text, so the entry's name is what appears in the list and what
        ''' Edit_Given_Name and Update_Persons_Details read back.
        ''' </summary>
        Public Overrides Function ToString() As String
            Return Description
        End Function

    End Class
    ''' <summary>
    ''' Moves the current row one place toward the end of the grid (index + 1) by swapping cell
    ''' values column by column; the row objects stay in place. After a message it returns False
    ''' when the grid is empty, no cell is current, or the current row is already last, and it
    ''' returns True after a move. With no As clause the result is typed Object.
    ''' </summary>
    Public Function Grid_Move_Up(ByRef DataGrid As DataGridView)

        If DataGrid.Rows.Count = 0 Then
            MsgBox("No Rows of data exist for moving", MsgBoxStyle.Information, Pc)
            Return False
        End If

        ' CurrentCell, not the Selected flag, decides which row moves; -1 marks no current cell.
        Dim oldindex As Integer = If(DataGrid.CurrentCell Is Nothing, -1, DataGrid.CurrentCell.RowIndex)
        Dim Rows As Integer = DataGrid.Rows.Count
        ' Nothing was select for moving
        If oldindex = -1 Then
            MsgBox("Please select an item for moving down", MsgBoxStyle.Information, Pc)
            Return False
        End If

        ' Or the last row is selected
        If oldindex + 1 >= Rows Then
            MsgBox("This is the lowest position the item can be placed", MsgBoxStyle.Information, Pc)
            Return False
        End If

        ' carry out the move

        ' swap the values in the cells for each column
        Dim temp As Object
        Dim temp_next As Object
        For i As Integer = 0 To DataGrid.Columns.Count - 1
            temp = DataGrid.Rows(oldindex).Cells(i).Value
            temp_next = DataGrid.Rows(oldindex + 1).Cells(i).Value
            DataGrid.Rows(oldindex).Cells(i).Value = temp_next
            DataGrid.Rows(oldindex + 1).Cells(i).Value = temp
        Next
        ' Moves the selection highlight and the current cell with the data, so repeated calls keep
        ' moving the same values: row 2 of 5 becomes row 3, then 4, until the last-row check stops
        ' it.
        DataGrid.Rows(oldindex).Selected = False
        DataGrid.Rows(oldindex + 1).Selected = True
        DataGrid.CurrentCell = DataGrid.Rows(oldindex + 1).Cells(0)
        Return True
    End Function
    ''' <summary>
    ''' Mirror of Grid_Move_Up that swaps the current row with the one above (index - 1); at row 0
    ''' it shows a message and returns False.
    ''' </summary>
    Public Function Grid_Move_Down(ByRef DataGrid As DataGridView)

        If DataGrid.Rows.Count = 0 Then
            MsgBox("No Rows of data exist for moving", MsgBoxStyle.Information, Pc)
            Return False
        End If

        Dim oldindex As Integer = If(DataGrid.CurrentCell Is Nothing, -1, DataGrid.CurrentCell.RowIndex)
        Dim Rows As Integer = DataGrid.Rows.Count
        If oldindex = -1 Then
            MsgBox("Please select an item for moving up", MsgBoxStyle.Information, Pc)
            Return False
        End If

        ' Or the first row is selected
        If oldindex = 0 Then
            MsgBox("This is the Highest position the item can be placed", MsgBoxStyle.Information, Pc)
            Return False
        End If

        ' carry out the move

        ' swap the values in the cells for each column
        Dim temp As Object
        Dim temp_next As Object
        For i As Integer = 0 To DataGrid.Columns.Count - 1
            temp = DataGrid.Rows(oldindex).Cells(i).Value
            temp_next = DataGrid.Rows(oldindex - 1).Cells(i).Value
            DataGrid.Rows(oldindex).Cells(i).Value = temp_next
            DataGrid.Rows(oldindex - 1).Cells(i).Value = temp
        Next
        DataGrid.Rows(oldindex).Selected = False
        DataGrid.Rows(oldindex - 1).Selected = True
        DataGrid.CurrentCell = DataGrid.Rows(oldindex - 1).Cells(0)
        Return True
    End Function
    ''' <summary>
    ''' Swaps the values of two rows cell by cell, skipping any column whose cell in firstRow is
    ''' read-only; nextRow's read-only flags are not checked. nextRow needs at least as many cells
    ''' as firstRow.
    ''' </summary>
    Public Sub MoveUp1(ByRef firstRow As DataGridViewRow, ByRef nextRow As DataGridViewRow)
        Dim c As Integer
        Dim temp As Object
        Dim temp_next As Object
        For c = 0 To firstRow.Cells.Count - 1
            If firstRow.Cells(c).ReadOnly = False Then
                temp = firstRow.Cells(c).Value
                temp_next = nextRow.Cells(c).Value
                firstRow.Cells(c).Value = temp_next
                nextRow.Cells(c).Value = temp
            End If
        Next
    End Sub

    ''' <summary>
    ''' Moves the selected person one step up, with the child list treated as sitting below the
    ''' adult list: within a list the person moves up one place, and the first child crosses into
    ''' the adult list. Returns -1 when something moved and 0 when a message was shown instead.
    ''' primary_name_Ch becomes -1 when an adult already in the list moves up into index 0.
    ''' </summary>
    Public Function Family_Move_Up(ByRef child_list As ListBox, ByRef adult_list As ListBox, ByRef primary_name_Ch As Integer) As Integer
        Dim index As Integer
        Dim cont_Chk As Integer

        If child_list.SelectedIndex > -1 Then
            If child_list.SelectedIndex = 0 Then 'just move the first row 
                ' With fewer than two adults the first child is appended as the last adult.
                ' Example: adults A and children C, D with C selected gives adults A, C, children
                ' D, and adult index 1 selected; with no adults C becomes adult 0.
                If adult_list.Items.Count < 2 Then
                    index = child_list.SelectedIndex
                    adult_list.Items.Add _
                     (child_list.SelectedItem)
                    child_list.Items.RemoveAt(child_list.SelectedIndex)
                    child_list.SelectedIndex = -1
                    If adult_list.Items.Count = 1 Then
                        adult_list.SelectedIndex = 0
                    Else
                        adult_list.SelectedIndex = 1
                    End If
                    cont_Chk = -1
                Else
                    ' With two or more adults the child trades places with the second adult.
                    ' Example: adults A, B, X and children C, D with C selected: C is inserted at
                    ' 2, then B moves to the top of the children, leaving adults A, C, X, children
                    ' B, D, and C selected.
                    adult_list.Items.Insert(2, (child_list.SelectedItem))
                    child_list.Items.RemoveAt(child_list.SelectedIndex)
                    adult_list.SelectedIndex = 1
                    child_list.Items.Insert(0, (adult_list.SelectedItem))
                    adult_list.Items.RemoveAt(adult_list.SelectedIndex)
                    child_list.SelectedIndex = -1
                    adult_list.SelectedIndex = 1
                    cont_Chk = -1
                End If
            Else
                ' Inserts a copy one place higher, then removes the original, pushed to index + 2.
                ' C, D, E with E selected gives C, E, D.
                index = child_list.SelectedIndex - 1
                child_list.Items.Insert(index, (child_list.SelectedItem))
                child_list.Items.RemoveAt(index + 2)
                child_list.SelectedIndex = index
                cont_Chk = -1
            End If
        ElseIf adult_list.SelectedIndex > 0 Then
            ' The same copy-insert and remove-original move inside the adult list: A, B with B
            ' selected gives B, A.
            index = adult_list.SelectedIndex - 1
            adult_list.Items.Insert(index, (adult_list.SelectedItem))
            adult_list.Items.RemoveAt(index + 2)
            adult_list.SelectedIndex = index
            cont_Chk = -1
            If adult_list.SelectedIndex = 0 Then
                primary_name_Ch = -1
            End If
        Else
            ' Reached when nothing is selected, or when only the first adult is selected and it is
            ' already in the highest place.
            If child_list.SelectedIndex = -1 And adult_list.SelectedIndex = -1 Then
                MsgBox("A person needs to be selected before attempting to move them", MsgBoxStyle.Information, Pc)
            Else
                MsgBox("Unable to move this person any higher within the family file", MsgBoxStyle.Information, Pc)
            End If
        End If

        If cont_Chk = -1 Then
            Return -1
        Else
            Return 0
        End If
    End Function


    ''' <summary>
    ''' Moves the selected person one step down: within a list the person moves down one place, and
    ''' an adult leaving the adult list goes to the top of the child list. Returns -1 on a move and
    ''' 0 otherwise. It sets primary_name_Ch to -1 whenever the first adult was selected, even when
    ''' the move is refused.
    ''' </summary>
    Public Function Family_Move_down(ByRef child_list As ListBox, ByRef adult_list As ListBox, ByRef primary_name_Ch As Integer) As Integer
        Dim index As Integer
        Dim cont_Chk As Integer
        If adult_list.SelectedIndex > -1 Then
            If adult_list.SelectedIndex = 0 Then
                primary_name_Ch = -1
                ' A sole adult can only swap with the first child, so the adult list never becomes
                ' empty. Example: adults A and children C, D gives adults C, children A, D with
                ' child 0 selected.
                If adult_list.Items.Count = 1 Then
                    If child_list.Items.Count = 0 Then
                        MsgBox("Unable to move this person, as you must always have at least one person as the primary adult in the family.", MsgBoxStyle.Information, Pc)
                        Return 0 'nobody left to move them too - so do not move them!
                    Else
                        child_list.SelectedIndex = 0
                        adult_list.Items.Insert(0, (child_list.SelectedItem))
                        child_list.Items.RemoveAt(child_list.SelectedIndex)
                        adult_list.SelectedIndex = 1
                        child_list.Items.Insert(0, (adult_list.SelectedItem))
                        adult_list.Items.RemoveAt(adult_list.SelectedIndex)
                        child_list.SelectedIndex = 0
                        adult_list.SelectedIndex = -1
                        cont_Chk = -1
                        primary_name_Ch = -1
                    End If
                Else '------- only one / first thing when more than one in list
                    If adult_list.SelectedIndex = 1 Then
                        'One above child's child goto top of the child list
                        child_list.SelectedIndex = 0
                        adult_list.Items.Insert(1, (child_list.SelectedItem))
                        child_list.Items.RemoveAt(child_list.SelectedIndex)
                        adult_list.SelectedIndex = 1
                        child_list.Items.Insert(0, (adult_list.SelectedItem))
                        adult_list.Items.RemoveAt(adult_list.SelectedIndex)
                        child_list.SelectedIndex = 0
                        adult_list.SelectedIndex = -1
                        cont_Chk = -1
                    Else
                        If adult_list.SelectedIndex = 0 Then
                            primary_name_Ch = -1
                        End If
                        ' Inserting a copy two places down and removing the original moves the
                        ' adult down one: A, B, C with A selected gives B, A, C and index 1
                        ' selected.
                        index = adult_list.SelectedIndex + 2
                        adult_list.Items.Insert(index, (adult_list.SelectedItem))
                        adult_list.Items.RemoveAt(adult_list.SelectedIndex)
                        adult_list.SelectedIndex = index - 1
                        cont_Chk = -1

                    End If
                End If
            Else

                ' Moves the adult at index 1 to the top of the child list, selects it there and
                ' clears the adult selection.
                adult_list.SelectedIndex = 1
                child_list.Items.Insert(0, (adult_list.SelectedItem))
                adult_list.Items.RemoveAt(adult_list.SelectedIndex)
                child_list.SelectedIndex = 0
                adult_list.SelectedIndex = -1
                cont_Chk = -1
            End If

        ElseIf child_list.SelectedIndex < child_list.Items.Count - 1 Then
            If child_list.SelectedIndex = -1 Then
                MsgBox("A person needs to be selected before attempting to move them", MsgBoxStyle.Information, Pc)
                Return 0 'Exit function as it has no person to move
            End If
            ' Example: C, D, E with C selected: C is inserted at 2 and the original at 0 is
            ' removed, giving D, C, E with index 1 selected.
            index = child_list.SelectedIndex + 2
            child_list.Items.Insert(index, (child_list.SelectedItem))
            child_list.Items.RemoveAt(child_list.SelectedIndex)
            child_list.SelectedIndex = index - 1
            cont_Chk = -1
        Else
            ' Reached when the last child is selected, or when the child list is empty and nothing
            ' is selected, since -1 is not below Count - 1 = -1.
            MsgBox("Unable to move this person any lower in the family file", MsgBoxStyle.Information, Pc)
        End If
        If cont_Chk = -1 Then
            Return -1
        Else
            Return 0
        End If
    End Function


End Module
