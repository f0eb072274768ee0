' Keeps venue setups and their room, event and administrator lists in list boxes, and writes them
' back to tables. Each venue entry is a Venue_Setup_ItemData that holds its own three lists.
' Venue_Project_Load_List copies one of those lists into a visible list box, and
' Venue_project_Load_id reads the id of a selected entry. The four save routines share one
' pattern: open the table, update or delete every existing row against the list box, add rows for
' items whose id is 0, then call SaveSE. When Cloud_Active is True, each change is also written to
' Cloud_Writer as one line of ☺-joined fields, starting with 1 for an update, 2 for a delete and 3
' for an add.
Imports SOLTEREL.EE_Create_New_Venue_Setting
Imports SOLTEREL.MainFrame
Module Venue_Module


    ''' <summary>
    ''' Venue entry stored in a list box. ToString returns Description, so the box displays the
    ''' venue name.
    ''' </summary>
    Public Class Venue_Setup_ItemData
        ''' <summary>
        ''' Id of the venue row. A value of 0 marks an entry that is not yet saved, which
        ''' Save_Venue_Project then adds as a new row.
        ''' </summary>
        Public Venue_Id As Integer
        ''' <summary>
        ''' list1, list2 and list3 take the room, event and administrator boxes in the constructor's
        ''' parameter order. Venue_Project_Load_List reads them back with itm 1, 2 and 3.
        ''' </summary>
        Public list1 As New ListBox
        Public list2 As New ListBox
        Public list3 As New ListBox
        Public Description As String

        ''' <summary>
        ''' Copies each item of the three passed boxes into lists this object owns, so clearing or
        ''' refilling the passed boxes afterwards leaves the stored entries in place.
        ''' </summary>
        Public Sub New(ByVal NewItem As String, ByVal w_id As Integer, ByVal V_Room As ListBox, ByVal V_Event As ListBox, V_Administrator As ListBox)
            Venue_Id = w_id
            For i = 0 To V_Room.Items.Count - 1
                list1.Items.Add(V_Room.Items(i))
            Next
            For i = 0 To V_Event.Items.Count - 1
                list2.Items.Add(V_Event.Items(i))
            Next
            For i = 0 To V_Administrator.Items.Count - 1
                list3.Items.Add(V_Administrator.Items(i))
            Next
            Description = NewItem
        End Sub

        Public Overrides Function ToString() As String
            Return Description
        End Function
    End Class



    ''' <summary>
    ''' Writes the Venue_Id of the item at pos into project_id. That item must be a
    ''' Venue_Setup_ItemData and pos a valid index, or the cast or the index throws.
    ''' </summary>
    Public Sub Venue_project_Load_id(ByRef Venue_Names As ListBox, ByRef project_id As Integer, ByRef pos As Integer)
        Dim Selecteditem As Venue_Setup_ItemData
        Selecteditem = CType(Venue_Names.Items(pos), Venue_Setup_ItemData)
        project_id = Selecteditem.Venue_Id
    End Sub
    Public Sub Venue_Project_Load_List(ByRef Venue_Project As ListBox, Users_List As ListBox, ByRef pos As Integer, ByRef itm As Integer)
        Dim Temp_list As New ListBox
        ' Any itm other than 1, 2 or 3 leaves Temp_list as the new empty box, so Users_List just
        ' ends up cleared.
        Select Case itm
            Case 1
                Temp_list = CType(Venue_Project.Items(pos), Venue_Setup_ItemData).list1
            Case 2
                Temp_list = CType(Venue_Project.Items(pos), Venue_Setup_ItemData).list2
            Case 3
                Temp_list = CType(Venue_Project.Items(pos), Venue_Setup_ItemData).list3
        End Select
        ' Clearing first means Users_List shows only the chosen entry's list, not what a previous
        ' selection left behind.
        Users_List.Items.Clear()
        For i = 0 To Temp_list.Items.Count - 1
            Users_List.Items.Add(Temp_list.Items(i))
        Next
    End Sub


    ''' <summary>
    ''' Column names are passed in, so one routine serves any table with id, description and
    ''' position columns. Unique_id is handed to get_unique_id when a new id is needed.
    ''' </summary>
    Public Sub Save_Venue_Project(list_box As ListBox, Table_To_Open As String, Item_ID As String, Item_Description As String, Item_Position As String, Unique_id As Integer, Cloud_Writer As System.IO.StreamWriter)

        OpenSE(Table_To_Open)

        ' First pass matches each table row to a list item by id. A matched row gets a new
        ' description and position; a row with no matching item is deleted.
        For i = 0 To MaxRowSE
            Dim found = 0
            Dim List_Idx As Venue_Setup_ItemData
            For j = 0 To list_box.Items.Count - 1
                ' Items with empty text are skipped here and in the second pass, so they never
                ' match a row and are never added.
                If Len(list_box.Items(j).ToString) > 0 Then
                    List_Idx = list_box.Items(j)
                    If List_Idx.Venue_Id = ViewSE(Item_ID, i) Then

                        Dim Description = list_box.Items(j).ToString
                        EditSE(Item_Description, i, Description)
                        ' Positions are one-based, so the item at index 2 is stored with position
                        ' 3.
                        EditSE(Item_Position, i, j + 1)

                        'We are writing to a cloud table - so write it to the file

                        If Cloud_Active = True Then
                            ' Update record with table code 0. Row id 12, description Hall and
                            ' index 2 give 1☺0☺12☺Hall☺3.
                            Cloud_Data = "1☺0☺" & ViewSE(Item_ID, i) & "☺" & Description & "☺" & (j + 1)
                            Cloud_Writer.WriteLine(Cloud_Data)
                        End If


                        ' -1 marks the row as matched so the check below keeps it.
                        found = -1
                        Exit For
                    End If
                End If
            Next
            If found = 0 Then


                If Cloud_Active = True Then
                    ' The delete record carries only the id and is written before DeleteRowSE,
                    ' while the row's id can still be read.
                    Cloud_Data = "2☺0☺" & (ViewSE(Item_ID, i))
                    Cloud_Writer.WriteLine(Cloud_Data)
                End If

                DeleteRowSE(i)
            End If
        Next

        ' Second pass: each item with Venue_Id 0 gets a fresh id and a new row.
        For i = 0 To list_box.Items.Count - 1
            If Len(list_box.Items(i).ToString) > 0 Then
                Dim List_Idx As Venue_Setup_ItemData
                List_Idx = list_box.Items(i)
                If List_Idx.Venue_Id = 0 Then

                    Dim W_unique As Integer

                    ' If get_unique_id returns False, the item is skipped and no row or cloud line
                    ' is written for it.
                    If get_unique_id(W_unique, Unique_id) = True Then

                        AddRowSE()

                        Dim Description = list_box.Items(i).ToString
                        RowDataSE(Item_Description, Description)
                        RowDataSE(Item_Position, (i + 1))
                        ' W_unique goes only into the row. List_Idx.Venue_Id is not changed here,
                        ' so the list item still reads 0.
                        RowDataSE(Item_ID, W_unique)
                        UpdateRowSE()

                        'We are writing to a cloud table - so write it to the file
                        If Cloud_Active = True Then
                            Cloud_Data = "3☺0☺" & W_unique & "☺" & Description & "☺" & (i + 1)
                            Cloud_Writer.WriteLine(Cloud_Data)
                        End If

                    End If
                End If
            End If
        Next


        ' SaveSE is called once, after both passes, rather than once per row.
        SaveSE()

    End Sub

    ''' <summary>
    ''' Same two-pass save as Save_Venue_Project, for rooms, with fixed columns Room_Id, Room_Name
    ''' and position1. Items are Common_ListItem.ItemData matched on Value1, and cloud lines use
    ''' table code 1 and end with project_id.
    ''' </summary>
    Public Sub Save_Venue_Setup1(list_box As ListBox, Table_To_Open As String, ByRef typ As Integer, project_id As Integer, Unique_id As Integer, Cloud_Writer As System.IO.StreamWriter)

        OpenSE(Table_To_Open)

        For i = 0 To MaxRowSE
            Dim found = 0
            Dim List_Idx As Common_ListItem.ItemData
            ' Unlike Save_Venue_Project, there is no empty-text check, so every item takes part in
            ' matching.
            For j = 0 To list_box.Items.Count - 1

                List_Idx = list_box.Items(j)
                If List_Idx.Value1 = ViewSE("Room_Id", i) Then

                    Dim Description = list_box.Items(j).ToString
                    EditSE("Room_Name", i, Description)
                    EditSE("position1", i, (j + 1))

                    'We are writing to a cloud table - so write it to the file
                    If Cloud_Active = True Then
                        ' Row id 5, name Stage at index 0 and project 7 give 1☺1☺5☺Stage☺1☺7.
                        Cloud_Data = "1☺1☺" & ViewSE("Room_Id", i) & "☺" & Description & "☺" & (j + 1) & "☺" & project_id
                        Cloud_Writer.WriteLine(Cloud_Data)
                    End If

                    found = -1
                    Exit For

                End If
            Next
            If found = 0 Then

                'We are writing to a cloud table - so write it to the file
                If Cloud_Active = True Then
                    ' Room delete lines add project_id after the id, unlike the venue delete line.
                    Cloud_Data = "2☺1☺" & (ViewSE("Room_Id", i)) & "☺" & project_id
                    Cloud_Writer.WriteLine(Cloud_Data)
                End If

                DeleteRowSE(i)
            End If
        Next

        For i = 0 To list_box.Items.Count - 1
            Dim List_Idx As Common_ListItem.ItemData
            List_Idx = list_box.Items(i)
            ' Value1 of 0 marks a room that has not been saved yet.
            If List_Idx.Value1 = 0 Then
                Dim W_unique As Integer

                If get_unique_id(W_unique, Unique_id) = True Then

                    AddRowSE()

                    Dim Description = list_box.Items(i).ToString
                    RowDataSE("Room_Name", Description)
                    RowDataSE("position1", (i + 1))
                    RowDataSE("Room_Id", W_unique)
                    ' New rows are tied to the venue through Venue_Project_Id. The first pass
                    ' never writes this column, so updated rows keep the value they already had.
                    RowDataSE("Venue_Project_Id", project_id)
                    UpdateRowSE()

                    If Cloud_Active = True Then
                        Cloud_Data = "3☺1☺" & W_unique & "☺" & Description & "☺" & (i + 1) & "☺" & project_id
                        Cloud_Writer.WriteLine(Cloud_Data)
                    End If
                End If
            End If
        Next


        SaveSE()

    End Sub
    ''' <summary>
    ''' Same save for events, using Event_Id, Event_Name and position1, with table code 2 in every
    ''' cloud line.
    ''' </summary>
    Public Sub Save_Venue_Setup2(list_box As ListBox, Table_To_Open As String, ByRef typ As Integer, project_id As Integer, Unique_id As Integer, Cloud_Writer As System.IO.StreamWriter)

        OpenSE(Table_To_Open)

        For i = 0 To MaxRowSE
            Dim found = 0
            Dim List_Idx As Common_ListItem.ItemData
            For j = 0 To list_box.Items.Count - 1

                List_Idx = list_box.Items(j)
                ' The comparison is on Value1 alone, so if two items share an id, only the first
                ' is used for the row's name and position.
                If List_Idx.Value1 = ViewSE("Event_Id", i) Then

                    Dim Description = list_box.Items(j).ToString
                    EditSE("Event_Name", i, Description)
                    EditSE("position1", i, (j + 1))

                    'We are writing to a cloud table - so write it to the file
                    If Cloud_Active = True Then
                        Cloud_Data = "1☺2☺" & ViewSE("Event_Id", i) & "☺" & Description & "☺" & (j + 1) & "☺" & project_id
                        Cloud_Writer.WriteLine(Cloud_Data)
                    End If
                    found = -1
                    Exit For
                End If
            Next
            If found = 0 Then

                'We are writing to a cloud table - so write it to the file
                If Cloud_Active = True Then
                    ' The delete line ends with project_id, as in the room routine.
                    Cloud_Data = "2☺2☺" & (ViewSE("Event_Id", i)) & "☺" & project_id
                    Cloud_Writer.WriteLine(Cloud_Data)
                End If

                DeleteRowSE(i)
            End If
        Next

        For i = 0 To list_box.Items.Count - 1
            Dim List_Idx As Common_ListItem.ItemData
            List_Idx = list_box.Items(i)
            If List_Idx.Value1 = 0 Then
                Dim W_unique As Integer

                If get_unique_id(W_unique, Unique_id) = True Then

                    AddRowSE()

                    Dim Description = list_box.Items(i).ToString
                    RowDataSE("Event_Name", Description)
                    RowDataSE("position1", (i + 1))
                    RowDataSE("Event_Id", W_unique)
                    ' Without this, a new event row would not be linked to the venue being saved.
                    RowDataSE("Venue_Project_Id", project_id)
                    UpdateRowSE()

                    If Cloud_Active = True Then
                        Cloud_Data = "3☺2☺" & W_unique & "☺" & Description & "☺" & (i + 1) & "☺" & project_id
                        Cloud_Writer.WriteLine(Cloud_Data)
                    End If
                End If
            End If
        Next


        SaveSE()

    End Sub
    ''' <summary>
    ''' Same save for administrators, using Administrator_Id, Administrator_Name and position1, with
    ''' table code 3 in every cloud line.
    ''' </summary>
    Public Sub Save_Venue_Setup3(list_box As ListBox, Table_To_Open As String, ByRef typ As Integer, project_id As Integer, Unique_id As Integer, Cloud_Writer As System.IO.StreamWriter)

        OpenSE(Table_To_Open)

        For i = 0 To MaxRowSE
            Dim found = 0
            Dim List_Idx As Common_ListItem.ItemData
            For j = 0 To list_box.Items.Count - 1

                List_Idx = list_box.Items(j)
                If List_Idx.Value1 = ViewSE("Administrator_Id", i) Then

                    Dim Description = list_box.Items(j).ToString
                    EditSE("Administrator_Name", i, Description)
                    ' Saving the position again after a reorder keeps the table order the same as
                    ' the list box order.
                    EditSE("position1", i, (j + 1))

                    'We are writing to a cloud table - so write it to the file
                    If Cloud_Active = True Then
                        Cloud_Data = "1☺3☺" & ViewSE("Administrator_Id", i) & "☺" & Description & "☺" & (j + 1) & "☺" & project_id
                        Cloud_Writer.WriteLine(Cloud_Data)
                    End If

                    found = -1
                    Exit For
                End If
            Next
            If found = 0 Then

                'We are writing to a cloud table - so write it to the file
                If Cloud_Active = True Then
                    Cloud_Data = "2☺3☺" & (ViewSE("Administrator_Id", i)) & "☺" & project_id
                    Cloud_Writer.WriteLine(Cloud_Data)
                End If

                DeleteRowSE(i)
            End If
        Next

        For i = 0 To list_box.Items.Count - 1
            Dim List_Idx As Common_ListItem.ItemData
            List_Idx = list_box.Items(i)
            ' Value1 of 0 marks an administrator that has not been saved yet.
            If List_Idx.Value1 = 0 Then
                Dim W_unique As Integer

                If get_unique_id(W_unique, Unique_id) = True Then

                    AddRowSE()

                    Dim Description = list_box.Items(i).ToString
                    RowDataSE("Administrator_Name", Description)
                    RowDataSE("position1", (i + 1))
                    RowDataSE("Administrator_Id", W_unique)
                    RowDataSE("Venue_Project_Id", project_id)
                    UpdateRowSE()

                    If Cloud_Active = True Then
                        ' The add record carries W_unique, the same id that later update and
                        ' delete lines for this row will hold.
                        Cloud_Data = "3☺3☺" & W_unique & "☺" & Description & "☺" & (i + 1) & "☺" & project_id
                        Cloud_Writer.WriteLine(Cloud_Data)
                    End If
                End If
            End If
        Next


        ' Called after both passes so that edits, deletions and additions are saved together.
        SaveSE()

    End Sub

End Module
