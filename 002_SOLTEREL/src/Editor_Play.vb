''' <summary>
''' A family editor: people are kept as entries in Adult_list and Child_list, and one person's
''' details at a time are shown in Status_list, Group_list, flexi_list, String_Data and
''' Integer_Data. When a new person is selected, the person shown before (mm1 for the index,
''' list_type for the list) is first passed to Update_Persons_Details with memr set to that index.
''' The new person's data is then loaded through Family_Editor_Load_Individual_Data. Setting
''' moving_list or updating_list to -1 makes both SelectedIndexChanged handlers ignore selection
''' changes made by the code itself. New names typed into Enter_Name are added with
''' Add_New_Given_Name, built from the hidden B_Status, B_Group and B_Flexi controls, and Button2
''' seeds Child_list the same way with Family_ItemData.
''' </summary>
Public Class Editor_Play
    ''' <summary>
    ''' These three controls are never placed on the form; they are refilled before each
    ''' Family_ItemData or Add_New_Given_Name call and passed in as that entry's lists and grid.
    ''' </summary>
    Dim B_Status As New ListBox
    Dim B_Group As New ListBox
    Dim B_Flexi As New DataGridView
    ''' <summary>
    ''' Both arrays are shared working buffers, refilled for whichever person is loaded and passed
    ''' to every update and add call.
    ''' </summary>
    Dim String_Data() As String
    Dim Integer_Data() As Integer
    ''' <summary>
    ''' Set to -1 whenever a list or grid move reports success.
    ''' </summary>
    Dim change As Integer
    ''' <summary>
    ''' Held at -1 while Button3 or Button4 moves an entry, so the moves' own selection changes
    ''' don't trigger a save or a load.
    ''' </summary>
    Dim moving_list As Integer
    Dim primary_name_Ch As Integer
    ''' <summary>
    ''' mm1 is the index of the person currently shown, or -1 for none; list_type says which list it
    ''' is in (1 for Adult_list, 2 for Child_list).
    ''' </summary>
    Dim mm1 As Integer
    Dim mm2 As Integer
    ''' <summary>
    ''' Held at -1 while a handler changes selections itself, so re-raised SelectedIndexChanged
    ''' events do nothing.
    ''' </summary>
    Dim updating_list As Integer
    Dim list_type As Integer
    Private Sub Editor_Load(sender As Object, e As EventArgs) Handles Me.Load
        Family_Grid_Create(B_Flexi, 1)
        ' ReDim with 10 gives 11 elements, indexes 0 to 10, and the seed code writes to index 1.
        ReDim String_Data(10)
        ReDim Integer_Data(10)
        ' Starting at -1 means the first selection has no earlier person to pass to
        ' Update_Persons_Details.
        mm1 = -1

    End Sub

    ''' <summary>
    ''' Adds three sample children. Each one is built from the same B_* controls and arrays, which
    ''' are cleared and refilled between the Family_ItemData calls.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        B_Status.Items.Clear()
        ListBuild(B_Status, "Deacon", 1)
        ListBuild(B_Status, "Elder", 2)


        B_Group.Items.Clear()
        ListBuild(B_Group, "Bible 1", 1)
        ListBuild(B_Group, "Bible 2", 2)

        B_Flexi.Rows.Clear()

        Dim i As Integer
        Dim row As Integer
        ' The range 0 To -1 runs no iterations, so Stephen's entry gets an empty grid.
        For i = 0 To -1
            row = B_Flexi.Rows.Add
            GridBuild(B_Flexi, row, 0, "Test1", i)
            GridBuild(B_Flexi, row, 1, "Test2", i)
        Next
        Reset_Family_Arrays(String_Data, Integer_Data)
        String_Data(1) = "hello"
        Integer_Data(1) = 23
        Child_list.Items.Add(New Family_ItemData("Stephen", B_Status, B_Group, B_Flexi, String_Data, Integer_Data))

        B_Status.Items.Clear()
        ListBuild(B_Status, "Golf", 3)
        ListBuild(B_Status, "chat", 4)


        B_Group.Items.Clear()
        ListBuild(B_Group, "Bible 3", 1)
        ListBuild(B_Group, "Bible 4", 2)

        B_Flexi.Rows.Clear()
        row = 0
        Dim ii As Integer
        ' 0 To 0 runs once, giving Cathy a single grid row with loop index 0.
        For ii = 0 To 0
            row = B_Flexi.Rows.Add
            GridBuild(B_Flexi, row, 0, "Test3", ii)
            GridBuild(B_Flexi, row, 1, "Test4", ii)
        Next
        Reset_Family_Arrays(String_Data, Integer_Data)
        Integer_Data(1) = 44
        String_Data(1) = "hello again"
        Child_list.Items.Add(New Family_ItemData("Cathy", B_Status, B_Group, B_Flexi, String_Data, Integer_Data))

        B_Status.Items.Clear()
        ListBuild(B_Status, "Golf1111", 3)
        ListBuild(B_Status, "chat2222", 4)


        B_Group.Items.Clear()
        ListBuild(B_Group, "Bible 3222", 1)
        ListBuild(B_Group, "Bible 42222", 2)

        B_Flexi.Rows.Clear()
        row = 0
        Dim iii As Integer
        ' 0 To 10 adds 11 rows for Jessica, and each row gets its loop index as the last GridBuild
        ' argument.
        For iii = 0 To 10
            row = B_Flexi.Rows.Add
            GridBuild(B_Flexi, row, 0, "Test3222", iii)
            GridBuild(B_Flexi, row, 1, "Test4222", iii)
        Next
        Reset_Family_Arrays(String_Data, Integer_Data)
        Integer_Data(1) = 99
        String_Data(1) = "hello again again"
        Child_list.Items.Add(New Family_ItemData("Jessica", B_Status, B_Group, B_Flexi, String_Data, Integer_Data))



    End Sub

    Private Sub Child_list_DoubleClick(sender As Object, e As EventArgs) Handles Child_list.DoubleClick
        Edit_Given_Name(Child_list, Enter_Name)

    End Sub

    Private Sub Child_list_GotFocus(sender As Object, e As EventArgs) Handles Child_list.GotFocus
        ' Giving focus to a list that has a selection clears the other list, so at most one person
        ' is selected across both lists.
        If Child_list.SelectedIndex > -1 Then
            Adult_list.SelectedIndex = -1
        End If
    End Sub

    Private Sub Child_list_MouseCaptureChanged(sender As Object, e As EventArgs) Handles Child_list.MouseCaptureChanged

    End Sub

    Private Sub child_list_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Child_list.SelectedIndexChanged
        ' The guard skips the handler when the selection was cleared or while a move or update is
        ' in progress. The plain And evaluates all three tests.
        If Not (Child_list.SelectedIndex = -1) And Not (moving_list = -1) And Not (updating_list = -1) Then
            Dim ch As Integer
            If Child_list.SelectedIndex > -1 Then
                Adult_list.SelectedIndex = -1

            End If
            updating_list = -1

            ' ch is kept so the clicked index can be set back after Update_Persons_Details, which
            ' is handed the list boxes.
            ch = Child_list.SelectedIndex

            ' Details go to the person shown before, in the list given by list_type. For example,
            ' with adult 0 shown (mm1=0, list_type=1) and child 2 clicked, Adult_list is passed
            ' with memr=0, and afterwards list_type=2 and mm1=2.
            If mm1 > -1 Then
                memr = mm1
                updating_list = -1

                If list_type = 1 Then
                    Update_Persons_Details(Adult_list, Enter_Name, Status_list, Group_list, flexi_list, String_Data, Integer_Data)
                Else
                    Update_Persons_Details(Child_list, Enter_Name, Status_list, Group_list, flexi_list, String_Data, Integer_Data)
                End If

            End If

            list_type = 2
            mm1 = Child_list.SelectedIndex
            memr = -1

            Child_list.SelectedIndex = ch

            Family_Editor_Load_Individual_Data(Child_list)

            ' updating_list is cleared last so that later clicks by the user are handled again.
            updating_list = 0
        End If
    End Sub

    ''' <summary>
    ''' Moves the selected entry up. mm1 and list_type are then synced to wherever the selection
    ''' ended up, and the Child_list test comes second, so it wins if both lists have a selection.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        moving_list = -1
        Dim moved As Integer
        moved = Family_Move_Up(Child_list, Adult_list, primary_name_Ch)
        If moved = -1 Then
            change = -1
        End If

        If Adult_list.SelectedIndex > -1 Then
            mm1 = Adult_list.SelectedIndex
            list_type = 1
        End If
        If Child_list.SelectedIndex > -1 Then
            mm1 = Child_list.SelectedIndex
            list_type = 2
        End If
        moving_list = 0
    End Sub

    ''' <summary>
    ''' Same as Button3, but it calls Family_Move_down.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        moving_list = -1
        Dim moved As Integer
        moved = Family_Move_down(Child_list, Adult_list, primary_name_Ch)
        If moved = -1 Then
            change = -1
        End If
        If Adult_list.SelectedIndex > -1 Then
            mm1 = Adult_list.SelectedIndex
            list_type = 1
        End If
        If Child_list.SelectedIndex > -1 Then
            mm1 = Child_list.SelectedIndex
            list_type = 2
        End If
        moving_list = 0
    End Sub

    ''' <summary>
    ''' Fills the detail controls and both arrays from the entry at the list's selected index. With
    ''' no selection it returns and changes nothing, including the arrays.
    ''' </summary>
    Sub Family_Editor_Load_Individual_Data(List_box As ListBox)
        Dim L_find As Integer
        L_find = List_box.SelectedIndex


        If List_box.SelectedIndex = -1 Then
            Exit Sub
        End If

        Family_Editor_Get_List(List_box, Status_list, L_find, 1)

        Family_Editor_Get_List(List_box, Group_list, L_find, 2)
        Family_Editor_Get_Grid(List_box, flexi_list, L_find, 3)


        ' The arrays are reset before they are refilled from the entry.
        Reset_Family_Arrays(String_Data, Integer_Data)

        Family_Editor_Get_String_Array(List_box, String_Data, L_find)
        Family_Editor_Get_Integer_Array(List_box, Integer_Data, L_find)


    End Sub


    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        ' answer is an Object, and the move counts as done only when it compares equal to True.
        Dim answer As Object
        answer = Grid_Move_Up(flexi_list)
        If answer = True Then
            change = -1
        End If
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Dim answer As Object
        answer = Grid_Move_Down(flexi_list)
        If answer = True Then
            change = -1
        End If
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click

        ' Needs a current cell in flexi_list, and the value in column 1 of that row must convert
        ' with CInt.
        Dim row_value As Integer = CInt(GridItemD(flexi_list, flexi_list.CurrentCell.RowIndex, 1))

    End Sub

    Private Sub Adult_list_DoubleClick(sender As Object, e As EventArgs) Handles Adult_list.DoubleClick
        Edit_Given_Name(Adult_list, Enter_Name)
    End Sub

    Private Sub Adult_list_GotFocus(sender As Object, e As EventArgs) Handles Adult_list.GotFocus
        If Adult_list.SelectedIndex > -1 Then
            Child_list.SelectedIndex = -1

        End If

    End Sub

    ''' <summary>
    ''' Mirrors the Child_list handler, except that mm1 is read back from Adult_list after the
    ''' clicked index is restored.
    ''' </summary>
    Private Sub Adult_list_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Adult_list.SelectedIndexChanged
        If Not (Adult_list.SelectedIndex = -1) And Not (moving_list = -1) And Not (updating_list = -1) Then
            Dim ch As Integer
            If Adult_list.SelectedIndex > -1 Then
                Child_list.SelectedIndex = -1

            End If
            ch = Adult_list.SelectedIndex
            updating_list = -1
            If mm1 > -1 Then
                memr = mm1
                updating_list = -1
                If list_type = 1 Then
                    Update_Persons_Details(Adult_list, Enter_Name, Status_list, Group_list, flexi_list, String_Data, Integer_Data)
                Else
                    Update_Persons_Details(Child_list, Enter_Name, Status_list, Group_list, flexi_list, String_Data, Integer_Data)
                End If
            End If
            memr = -1
            list_type = 1
            Adult_list.SelectedIndex = ch
            mm1 = Adult_list.SelectedIndex

            Family_Editor_Load_Individual_Data(Adult_list)

            updating_list = 0
        End If

    End Sub

    Private Sub Editor_Mode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Editor_Mode.SelectedIndexChanged
        ' Index 0 shows the family image; any other index shows the individual image.
        If Editor_Mode.SelectedIndex = 0 Then
            Family_Image.Visible = True
            Individual_Image.Visible = False
        Else
            Family_Image.Visible = False
            Individual_Image.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' When the name box is empty, the shown person is handed to Update_Persons_Details, mm1 is
    ''' cleared and both lists are deselected, so a name typed next is added as a new person instead
    ''' of updating someone.
    ''' </summary>
    Private Sub Enter_Name_GotFocus(sender As Object, e As EventArgs) Handles Enter_Name.GotFocus
        If Len(Trim(Enter_Name.Text)) = 0 Then
            If mm1 > -1 Then
                memr = mm1
                updating_list = -1
                If list_type = 1 Then
                    Update_Persons_Details(Adult_list, Enter_Name, Status_list, Group_list, flexi_list, String_Data, Integer_Data)
                Else
                    Update_Persons_Details(Child_list, Enter_Name, Status_list, Group_list, flexi_list, String_Data, Integer_Data)
                End If
                updating_list = 0
                mm1 = -1
                Status_list.Items.Clear()
            End If
            memr = -1
            Adult_list.SelectedIndex = -1
            Child_list.SelectedIndex = -1

        End If
    End Sub

    Private Sub Enter_Name_HideSelectionChanged(sender As Object, e As EventArgs) Handles Enter_Name.HideSelectionChanged

    End Sub

    Private Sub Enter_Name_KeyDown(sender As Object, e As KeyEventArgs) Handles Enter_Name.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' SuppressKeyPress keeps the Enter key from reaching the TextBox itself.
            e.SuppressKeyPress = True
            ' Pressing Enter on a blank box moves to the first adult, if there is one.
            If Len(Trim(Enter_Name.Text)) = 0 Then
                If Adult_list.Items.Count > 0 Then
                    Adult_list.SelectedIndex = 0
                    Adult_list.Focus()
                End If
            Else
                If Len(Trim(Enter_Name.Text)) > 0 Then
                    ' primary_name_Ch becomes -1 while there are no adults yet.
                    If Adult_list.Items.Count = 0 Then primary_name_Ch = -1
                    ' If a person is selected, Enter saves the box into that person rather than
                    ' adding a new one.
                    If Adult_list.SelectedIndex > -1 Then
                        If mm1 > -1 Then memr = mm1
                        updating_list = -1
                        Update_Persons_Details(Adult_list, Enter_Name, Status_list, Group_list, flexi_list, String_Data, Integer_Data)
                        Status_list.Items.Clear()
                        mm1 = -1
                        updating_list = 0
                    ElseIf Child_list.SelectedIndex > -1 Then
                        If mm1 > -1 Then memr = mm1
                        updating_list = -1
                        Update_Persons_Details(Child_list, Enter_Name, Status_list, Group_list, flexi_list, String_Data, Integer_Data)
                        Status_list.Items.Clear()
                        mm1 = -1
                        updating_list = 0
                    Else
                        If Len(Trim(Enter_Name.Text)) = 0 Then

                            MsgBox("Please enter the given name you wish to add to the family before pressing the enter key", vbOKOnly + vbInformation, Pc)

                            Exit Sub
                        End If

                        ' And binds tighter than Or, so this reads as "no adults, or (no children
                        ' and fewer than 2 adults)". With 0 adults the name becomes an adult
                        ' without a prompt, because AndAlso skips the MsgBox. With 1 adult and 0
                        ' children the user is asked. With 2 adults, or with 1 adult and any
                        ' children, it becomes a child.
                        If Adult_list.Items.Count = 0 Or Child_list.Items.Count = 0 And Adult_list.Items.Count < 2 Then
                            ' Answering No runs the empty Then branch and falls through to adding
                            ' the name as a child.
                            If Adult_list.Items.Count = 1 AndAlso MsgBox("Do you wish to add " + Trim(Enter_Name.Text) + " as an Adult", vbYesNo + vbQuestion, Pc) = MsgBoxResult.No Then

                            Else
                                Add_New_Given_Name(Adult_list, Enter_Name, B_Status, B_Group, B_Flexi, String_Data, Integer_Data)
                                ' Exit Sub stops the same name from also being added to
                                ' Child_list.
                                Exit Sub
                            End If
                        End If
                        Add_New_Given_Name(Child_list, Enter_Name, B_Status, B_Group, B_Flexi, String_Data, Integer_Data)
                    End If
                End If
            End If

        End If

    End Sub

    Private Sub Enter_Name_TextChanged(sender As Object, e As EventArgs) Handles Enter_Name.TextChanged
        ' Cap_Toggle runs on every change to the text, including changes made by the code.
        Cap_Toggle(Enter_Name)
    End Sub

    ''' <summary>
    ''' Appends two test entries to Status_list and passes the selected adult's list, or else
    ''' Child_list, to Update_Persons_Details without setting memr, so memr keeps its current value.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        ListBuild(Status_list, "Deaconssssssssss", 1)
        ListBuild(Status_list, "Eldersssssssssssss", 2)

        If Adult_list.SelectedIndex > -1 Then
            Update_Persons_Details(Adult_list, Enter_Name, Status_list, Group_list, flexi_list, String_Data, Integer_Data)
        Else
            Update_Persons_Details(Child_list, Enter_Name, Status_list, Group_list, flexi_list, String_Data, Integer_Data)
        End If
    End Sub

    Private Sub Status_list_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Status_list.SelectedIndexChanged

    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        Status_list.Items.Add("sdfgfdsgdfgdf")

    End Sub
End Class
