Imports System.IO

Module Group_Edit_Module

    ''' <summary>
    ''' Fills a listbox with a list of surnames from a person view
    ''' </summary>
    ''' <param name="List_Box">The listbox to fill</param>
    ''' <param name="Table">The named view to fill the listbox from</param>
    ''' <param name="vl">Values to load. -7 = 2 items (text and value)
    ''' Any other value = 3 items (text, id, and surname id)</param>
    Public Sub Sort_Family_Names(ByVal List_Box As ListBox, ByVal Table As String, Optional ByVal vl As Integer = -7)

        ' Each person row (position1 = 1) is held back for one row. If the next row has the same
        ' Surname_id and position1 other than 1, both become one entry; otherwise the held person
        ' is added alone. For example, a person row "Smith John" with Surname_id 5 followed by a
        ' non-person row "Mary" with Surname_id 5 gives one entry "Smith John & Mary" with value
        ' 5. Only adjacent rows are joined, so the view's row order decides the pairing.
        Dim Last_Person_Id As Integer
        Dim Previous_Surname As String

        ' cls is 1 while a person row is held and not yet added.
        Dim cls As Integer
        ' last_one_was_a_gotcha is -1 only while the current row has just been joined to the held
        ' person. That stops the same row being listed a second time on its own. It is reset to 0
        ' at the end of every row.
        Dim last_one_was_a_gotcha As Integer

        Previous_Surname = ""

        DB_Family_View_Single.OpenSV(Table)
        cls = 0

        For dbc = 0 To MaxRowSV
            If cls = 1 Then

                last_one_was_a_gotcha = -1
                ' The held person is added alone when the current row is another person or has a
                ' different Surname_id; the current row is then handled normally below.
                If DB_Family_View_Single.ViewSV("position1", dbc) = 1 Or Last_Person_Id <> DB_Family_View_Single.ViewSV("surname_id", dbc) Then
                    If vl = -7 Then
                        List_Box.Items.Add(New Common_ListItem.ItemData(Previous_Surname, Last_Person_Id))
                    Else
                        List_Box.Items.Add(New Common_ListItem.ItemData5(Previous_Surname, Last_Person_Id, Last_Person_Id))
                    End If

                    last_one_was_a_gotcha = 0
                    cls = 0
                Else

                    ' When the Surname_id matches and the row is not a person, the current row's
                    ' Name is joined to the held entry and that row is not listed on its own.
                    If vl = -7 Then
                        List_Box.Items.Add(New Common_ListItem.ItemData(Previous_Surname & " & " & DB_Family_View_Single.ViewSV("Name", dbc), Last_Person_Id))
                    Else
                        List_Box.Items.Add(New Common_ListItem.ItemData5(Previous_Surname & " & " & DB_Family_View_Single.ViewSV("Name", dbc), Last_Person_Id, Last_Person_Id))
                    End If

                    cls = 0


                End If
            End If

            If DB_Family_View_Single.ViewSV("position1", dbc) = 1 Then    'if an individual person
                Previous_Surname = DB_Family_View_Single.ViewSV("Surname", dbc) & " " & DB_Family_View_Single.ViewSV("Name", dbc)
                Dim Temp_surname As String = DB_Family_View_Single.ViewSV("Surname", dbc)
                Dim Temp_name As String = DB_Family_View_Single.ViewSV("Name", dbc)
                Last_Person_Id = DB_Family_View_Single.ViewSV("Surname_id", dbc)
                cls = 1
            Else  'if a family
                If last_one_was_a_gotcha = 0 Then 'the previous record was not one to add to the list
                    If vl = -7 Then
                        List_Box.Items.Add(New Common_ListItem.ItemData(DB_Family_View_Single.ViewSV("Surname", dbc) & " " & DB_Family_View_Single.ViewSV("Name", dbc), DB_Family_View_Single.ViewSV("Surname_id", dbc)))
                    Else
                        List_Box.Items.Add(New Common_ListItem.ItemData5(DB_Family_View_Single.ViewSV("Surname", dbc) & " " & DB_Family_View_Single.ViewSV("Name", dbc), DB_Family_View_Single.ViewSV("Surname_id", dbc), DB_Family_View_Single.ViewSV("surname_id", dbc)))
                    End If

                End If
            End If
            last_one_was_a_gotcha = 0
        Next
        ' The last row can leave a person held; without this step that person would be missing
        ' from the list.
        If cls = 1 Then
            If vl = -7 Then
                List_Box.Items.Add(New Common_ListItem.ItemData(Previous_Surname, Last_Person_Id))
            Else
                List_Box.Items.Add(New Common_ListItem.ItemData5(Previous_Surname, Last_Person_Id, Last_Person_Id))
            End If

        End If

        Exit Sub
    End Sub
    ''' <summary>
    ''' Fills a checked list box with a list of surnames from a person view
    ''' </summary>
    ''' <param name="List_Box">The listbox to fill</param>
    ''' <param name="Table">The named view to fill the listbox from</param>
    Public Sub Sort_Family_Date_Names(ByVal List_Box As CheckedListBox, ByVal Table As String)

        ' This uses the same pairing as Sort_Family_Names, but each entry is an ItemData2 carrying
        ' Family_date, and it is checked when Family_Date_Tagged is -1. Value2 is always 0 here.
        ' ListSaveFamilyDate adds rows only for items whose Value2 is -1, so loaded entries are
        ' treated as existing rows.
        Dim Last_Person_Id As Integer
        Dim Previous_Surname As String

        Dim cls As Integer
        Dim last_one_was_a_gotcha As Integer

        Previous_Surname = ""

        DB_Family_View_Single.OpenSV(Table)
        cls = 0

        For dbc = 0 To MaxRowSV
            If cls = 1 Then

                last_one_was_a_gotcha = -1
                If DB_Family_View_Single.ViewSV("position1", dbc) = 1 Or Last_Person_Id <> DB_Family_View_Single.ViewSV("surname_id", dbc) Then

                    If DB_Family_View_Single.ViewSV("Family_Date_Tagged", dbc - 1) = -1 Then
                        List_Box.Items.Add(New Common_ListItem.ItemData2(Previous_Surname, Last_Person_Id, 0, DB_Family_View_Single.ViewSV("Family_date", dbc - 1)), True)
                    Else
                        List_Box.Items.Add(New Common_ListItem.ItemData2(Previous_Surname, Last_Person_Id, 0, DB_Family_View_Single.ViewSV("Family_date", dbc - 1)), False)
                    End If

                    last_one_was_a_gotcha = 0
                    cls = 0
                Else

                    If DB_Family_View_Single.ViewSV("Family_Date_Tagged", dbc) = -1 Then
                        List_Box.Items.Add(New Common_ListItem.ItemData2(Previous_Surname & " & " & DB_Family_View_Single.ViewSV("Name", dbc), Last_Person_Id, 0, DB_Family_View_Single.ViewSV("Family_date", dbc)), True)
                    Else
                        List_Box.Items.Add(New Common_ListItem.ItemData2(Previous_Surname & " & " & DB_Family_View_Single.ViewSV("Name", dbc), Last_Person_Id, 0, DB_Family_View_Single.ViewSV("Family_date", dbc)), False)
                    End If

                    cls = 0


                End If
            End If

            If DB_Family_View_Single.ViewSV("position1", dbc) = 1 Then    'if an individual person
                Previous_Surname = DB_Family_View_Single.ViewSV("Surname", dbc) & " " & DB_Family_View_Single.ViewSV("Name", dbc)
                Dim Temp_surname As String = DB_Family_View_Single.ViewSV("Surname", dbc)
                Dim Temp_name As String = DB_Family_View_Single.ViewSV("Name", dbc)
                Last_Person_Id = DB_Family_View_Single.ViewSV("Surname_id", dbc)
                cls = 1
            Else  'if a family
                If last_one_was_a_gotcha = 0 Then 'the previous record was not one to add to the list
                    If DB_Family_View_Single.ViewSV("Family_Date_Tagged", dbc) = -1 Then
                        List_Box.Items.Add(New Common_ListItem.ItemData2(DB_Family_View_Single.ViewSV("Surname", dbc) + " & " & DB_Family_View_Single.ViewSV("Name", dbc), DB_Family_View_Single.ViewSV("Surname_id", dbc), 0, DB_Family_View_Single.ViewSV("Family_date", dbc)), True)
                    Else
                        List_Box.Items.Add(New Common_ListItem.ItemData2(DB_Family_View_Single.ViewSV("Surname", dbc) + " & " & DB_Family_View_Single.ViewSV("Name", dbc), DB_Family_View_Single.ViewSV("Surname_id", dbc), 0, DB_Family_View_Single.ViewSV("Family_date", dbc)), False)
                    End If

                End If
            End If
            last_one_was_a_gotcha = 0
        Next
        If cls = 1 Then
            If DB_Family_View_Single.ViewSV("Family_Date_Tagged", MaxRowSV) = -1 Then
                List_Box.Items.Add(New Common_ListItem.ItemData2(Previous_Surname, Last_Person_Id, 0, DB_Family_View_Single.ViewSV("Family_date", MaxRowSV)), True)
            Else
                List_Box.Items.Add(New Common_ListItem.ItemData2(Previous_Surname, Last_Person_Id, 0, DB_Family_View_Single.ViewSV("Family_date", MaxRowSV)), False)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Saves listbox data to the database where there are multiple groups containing individuals
    ''' </summary>
    ''' <param name="list_box">The listbox to save</param>
    ''' <param name="table">The name of the table to save to (Person_id join)</param>
    ''' <param name="key_table_id">The primary index data field</param>
    ''' <param name="group_id">The group id number</param>
    ''' <param name="Item_data">The data item to save</param>
    ''' <param name="cld">The type of data being saved.
    ''' 0 = normal, -1 = Medical, 24 = Flexi data</param>
    ''' <param name="Cloud_Writer">The byte stream writer for cloud transfer</param>
    Public Sub ListSaveflexi(ByVal list_box As CheckedListBox, ByVal table As String, ByVal key_table_id As String, ByVal group_id As Integer, ByVal Item_data As String, ByVal cld As Integer, ByVal Cloud_Writer As StreamWriter)
        ' This save makes two passes. First, every table row is matched to a list item by
        ' Person_id and is either updated from that item or deleted. Then every item whose Value2
        ' is -1 is added as a new row. Each change is saved at once and, when Cloud_Active is
        ' True, written as one line: op 1 for a delete, op 2 for an add and op 3 for an edit, with
        ' fields separated by ☺.
        Dim present As Integer
        Dim t_p As Integer
        Dim new_entry As Integer

        'Read each of the database rows and from these read each list item and tag it individually
        DB_Family_Edit_Single_NW.OpenSE_NW(table)
delete_add:
        ' A For loop reads MaxRowSE_NW only once, so after a delete the pass restarts from row 0
        ' through delete_add. Rows matched before the deleted one are edited, saved and logged
        ' again on each restart.
        For dbr = 0 To MaxRowSE_NW
            t_p = DB_Family_Edit_Single_NW.ViewSE_NW("Person_id", dbr)    'get the person_id from the rows from the database

            For i = 0 To list_box.Items.Count - 1
                ' present is reset for every item, so it ends as 0 unless the item loop stopped on
                ' a match. With an empty list box, every row of the table is deleted.
                present = 0
                ' An item whose ListItemD3 field 2 is -1 never counts as a match. Its existing row
                ' is therefore deleted here, and a fresh row is added for it in the second pass.
                If CType(list_box.Items(i), Common_ListItem.ItemData2).Value1 = t_p AndAlso Not CommonClass.ListItemD3(list_box, 2, i) = -1 Then
                    DB_Family_Edit_Single_NW.EditSE_NW("Flexi_Field", dbr, CType(list_box.Items(i), Common_ListItem.ItemData2).Value3)

                    If list_box.GetItemChecked(i) = True Then
                        new_entry = -1
                        DB_Family_Edit_Single_NW.EditSE_NW("Flexi_tagged", dbr, -1)
                    Else
                        new_entry = 0
                        DB_Family_Edit_Single_NW.EditSE_NW("Flexi_tagged", dbr, 0)
                    End If

                    DB_Family_Edit_Single_NW.SaveSE_NW()
                    If Cloud_Active = True Then
                        ' The edit line ends with the tag state (-1 checked, 0 not) and Value3.
                        Cloud_Data = cld & "☺3☺" & t_p & "☺" & group_id & "☺" & new_entry & "☺" & CType(list_box.Items(i), Common_ListItem.ItemData2).Value3
                        Cloud_Writer.WriteLine(Cloud_Data)
                    End If
                    present = -1
                    Exit For
                End If
            Next
            If present = 0 Then
                DB_Family_Edit_Single_NW.DeleteRowSE_NW(dbr)
                DB_Family_Edit_Single_NW.SaveSE_NW()

                If Cloud_Active = True Then

                    Cloud_Data = cld & "☺1☺" & t_p & "☺" & group_id
                    Cloud_Writer.WriteLine(Cloud_Data)
                End If

                GoTo delete_add
            End If
        Next

        Dim Post_person_id As Integer
        'Now add any remaining newly tagged items to the database
        For i = 0 To list_box.Items.Count - 1
            ' Only items with Value2 = -1 are inserted.
            If CType(list_box.Items(i), Common_ListItem.ItemData2).Value2 = -1 Then
                DB_Family_Edit_Single_NW.AddRowSE_NW()

                DB_Family_Edit_Single_NW.RowDataSE_NW("Flexi_id", group_id)
                Post_person_id = CType(list_box.Items(i), Common_ListItem.ItemData2).Value1
                DB_Family_Edit_Single_NW.RowDataSE_NW("Person_id", Post_person_id)

                DB_Family_Edit_Single_NW.RowDataSE_NW("Flexi_Field", CType(list_box.Items(i), Common_ListItem.ItemData2).Value3)

                If list_box.GetItemChecked(i) = True Then
                    new_entry = -1
                    ' Flexi_Tagged is written only for checked items, so an unchecked new row
                    ' leaves it unset, while the cloud line still reports 0.
                    DB_Family_Edit_Single_NW.RowDataSE_NW("Flexi_Tagged", -1)
                Else
                    new_entry = 0
                End If


                DB_Family_Edit_Single_NW.UpdateRowSE_NW()
                DB_Family_Edit_Single_NW.SaveSE_NW()

                If Cloud_Active = True Then

                    Cloud_Data = cld & "☺2☺" & Post_person_id & "☺" & group_id & "☺" & new_entry & "☺" & CType(list_box.Items(i), Common_ListItem.ItemData2).Value3
                    Cloud_Writer.WriteLine(Cloud_Data)
                End If
            End If
        Next

        DB_Family_Edit_Single_NW.Close_NW()
        Exit Sub
    End Sub

    ''' <summary>
    ''' Saves listbox data to the database where there are multiple groups containing individuals
    ''' </summary>
    ''' <param name="list_box">The listbox to save</param>
    ''' <param name="table">The name of the table to save to (Person_id join)</param>
    ''' <param name="key_table_id">The primary index data field</param>
    ''' <param name="group_id">The group id number</param>
    ''' <param name="Item_data">The data item to save</param>
    ''' <param name="cld">The type of data being saved.
    ''' 0 = normal, -1 = Medical, 24 = Flexi data</param>
    ''' <param name="Cloud_Writer">The byte stream writer for cloud transfer</param>
    Public Sub ListSaveIndividual(ByVal list_box As CheckedListBox, ByVal table As String, ByVal key_table_id As String, ByVal group_id As Integer, ByVal Item_data As String, ByVal cld As Integer, ByVal Cloud_Writer As StreamWriter)
        ' This is the same two-pass save as ListSaveflexi, writing In_date and In_Date_tagged and
        ' matching by Person_id.
        Dim present As Integer
        Dim t_p As Integer
        Dim new_entry As Integer

        'Read each of the database rows and from these read each list item and tag it individually
        DB_Family_Edit_Single_NW.OpenSE_NW(table)
delete_add:
        For dbr = 0 To MaxRowSE_NW
            t_p = DB_Family_Edit_Single_NW.ViewSE_NW("Person_id", dbr)    'get the person_id from the rows from the database

            For i = 0 To list_box.Items.Count - 1
                present = 0
                If CType(list_box.Items(i), Common_ListItem.ItemData2).Value1 = t_p AndAlso Not CommonClass.ListItemD3(list_box, 2, i) = -1 Then
                    DB_Family_Edit_Single_NW.EditSE_NW("In_date", dbr, CType(list_box.Items(i), Common_ListItem.ItemData2).Value3)

                    If list_box.GetItemChecked(i) = True Then
                        new_entry = -1
                        DB_Family_Edit_Single_NW.EditSE_NW("In_Date_tagged", dbr, -1)
                    Else
                        new_entry = 0
                        DB_Family_Edit_Single_NW.EditSE_NW("In_Date_tagged", dbr, 0)
                    End If

                    DB_Family_Edit_Single_NW.SaveSE_NW()
                    If Cloud_Active = True Then
                        Cloud_Data = cld & "☺3☺" & t_p & "☺" & group_id & "☺" & new_entry & "☺" & CType(list_box.Items(i), Common_ListItem.ItemData2).Value3
                        Cloud_Writer.WriteLine(Cloud_Data)
                    End If
                    present = -1
                    Exit For
                End If
            Next
            If present = 0 Then
                DB_Family_Edit_Single_NW.DeleteRowSE_NW(dbr)
                DB_Family_Edit_Single_NW.SaveSE_NW()

                If Cloud_Active = True Then

                    Cloud_Data = cld & "☺1☺" & t_p & "☺" & group_id
                    Cloud_Writer.WriteLine(Cloud_Data)
                End If
                GoTo delete_add
            End If
        Next

        Dim Post_person_id As Integer
        'Now add any remaining newly tagged items to the database
        For i = 0 To list_box.Items.Count - 1
            If CType(list_box.Items(i), Common_ListItem.ItemData2).Value2 = -1 Then
                DB_Family_Edit_Single_NW.AddRowSE_NW()

                DB_Family_Edit_Single_NW.RowDataSE_NW("In_Date_id", group_id)
                Post_person_id = CType(list_box.Items(i), Common_ListItem.ItemData2).Value1
                DB_Family_Edit_Single_NW.RowDataSE_NW("Person_id", Post_person_id)

                DB_Family_Edit_Single_NW.RowDataSE_NW("In_Date", CType(list_box.Items(i), Common_ListItem.ItemData2).Value3)

                If list_box.GetItemChecked(i) = True Then
                    new_entry = -1
                    DB_Family_Edit_Single_NW.RowDataSE_NW("In_Date_Tagged", -1)
                Else
                    new_entry = 0
                End If

                ' In this routine the add line is written before UpdateRowSE_NW and SaveSE_NW
                ' store the row.
                If Cloud_Active = True Then

                    Cloud_Data = cld & "☺2☺" & Post_person_id & "☺" & group_id & "☺" & new_entry & "☺" & CType(list_box.Items(i), Common_ListItem.ItemData2).Value3
                    Cloud_Writer.WriteLine(Cloud_Data)
                End If

                DB_Family_Edit_Single_NW.UpdateRowSE_NW()
                DB_Family_Edit_Single_NW.SaveSE_NW()
            End If
        Next

        DB_Family_Edit_Single_NW.Close_NW()
        Exit Sub
    End Sub

    ''' <summary>
    ''' Saves listbox data to the database where there are multiple groups containing individuals
    ''' </summary>
    ''' <param name="list_box">The listbox to save</param>
    ''' <param name="table">The name of the table to save to (One_Family_Date Join)</param>
    ''' <param name="key_table_id">The primary index data field</param>
    ''' <param name="group_id">The group id number</param>
    ''' <param name="Item_data">The data item to save</param>
    ''' <param name="cld">The type of data being saved.
    ''' 0 = normal, -1 = Medical, 24 = Flexi data</param>
    ''' <param name="Cloud_Writer">The byte stream writer for cloud transfer</param>
    Public Sub ListSaveFamilyDate(ByVal list_box As CheckedListBox, ByVal table As String, ByVal key_table_id As String, ByVal group_id As Integer, ByVal Item_data As String, ByVal cld As Integer, ByVal Cloud_Writer As StreamWriter)
        ' This is the same two-pass save, but keyed by Surname_id instead of Person_id, matching
        ' the Surname_id that Sort_Family_Date_Names stores in Value1. It writes Family_date and
        ' Family_Date_tagged.
        Dim present As Integer
        Dim t_p As Integer
        Dim new_entry As Integer

        'Read each of the database rows and from these read each list item and tag it individually
        DB_Family_Edit_Single_NW.OpenSE_NW(table)
delete_add:
        For dbr = 0 To MaxRowSE_NW
            t_p = DB_Family_Edit_Single_NW.ViewSE_NW("Surname_id", dbr)    'get the surname_id from the rows from the database

            For i = 0 To list_box.Items.Count - 1
                present = 0
                If CType(list_box.Items(i), Common_ListItem.ItemData2).Value1 = t_p AndAlso Not CommonClass.ListItemD3(list_box, 2, i) = -1 Then
                    DB_Family_Edit_Single_NW.EditSE_NW("Family_date", dbr, CType(list_box.Items(i), Common_ListItem.ItemData2).Value3)

                    If list_box.GetItemChecked(i) = True Then
                        new_entry = -1
                        DB_Family_Edit_Single_NW.EditSE_NW("Family_Date_tagged", dbr, -1)
                    Else
                        new_entry = 0
                        DB_Family_Edit_Single_NW.EditSE_NW("Family_Date_tagged", dbr, 0)
                    End If

                    DB_Family_Edit_Single_NW.SaveSE_NW()
                    If Cloud_Active = True Then
                        Cloud_Data = cld & "☺3☺" & t_p & "☺" & group_id & "☺" & new_entry & "☺" & CType(list_box.Items(i), Common_ListItem.ItemData2).Value3
                        Cloud_Writer.WriteLine(Cloud_Data)
                    End If
                    present = -1
                    Exit For
                End If
            Next
            If present = 0 Then
                DB_Family_Edit_Single_NW.DeleteRowSE_NW(dbr)
                DB_Family_Edit_Single_NW.SaveSE_NW()

                If Cloud_Active = True Then

                    Cloud_Data = cld & "☺1☺" & t_p & "☺" & group_id
                    Cloud_Writer.WriteLine(Cloud_Data)
                End If

                GoTo delete_add
            End If
        Next

        Dim Post_surname_id As Integer

        'Now add any remaining newly tagged items to the database
        For i = 0 To list_box.Items.Count - 1
            If CType(list_box.Items(i), Common_ListItem.ItemData2).Value2 = -1 Then
                DB_Family_Edit_Single_NW.AddRowSE_NW()

                DB_Family_Edit_Single_NW.RowDataSE_NW("Family_Date_id", group_id)
                Post_surname_id = CType(list_box.Items(i), Common_ListItem.ItemData2).Value1
                DB_Family_Edit_Single_NW.RowDataSE_NW("Surname_id", Post_surname_id)

                DB_Family_Edit_Single_NW.RowDataSE_NW("Family_Date", CType(list_box.Items(i), Common_ListItem.ItemData2).Value3)

                If list_box.GetItemChecked(i) = True Then
                    new_entry = -1
                    DB_Family_Edit_Single_NW.RowDataSE_NW("Family_Date_Tagged", -1)
                Else
                    new_entry = 0
                End If

                DB_Family_Edit_Single_NW.UpdateRowSE_NW()
                DB_Family_Edit_Single_NW.SaveSE_NW()

                If Cloud_Active = True Then

                    Cloud_Data = cld & "☺2☺" & Post_surname_id & "☺" & group_id & "☺" & new_entry & "☺" & CType(list_box.Items(i), Common_ListItem.ItemData2).Value3
                    Cloud_Writer.WriteLine(Cloud_Data)
                End If

            End If
        Next

        DB_Family_Edit_Single_NW.Close_NW()
        Exit Sub
    End Sub

    ''' <summary>
    ''' Saves listbox data to the database where there are multiple groups containing individuals
    ''' </summary>
    ''' <param name="list_box">The listbox to save</param>
    ''' <param name="table">The name of the table to save to (Medical  Join)</param>
    ''' <param name="key_table_id">The primary index data field</param>
    ''' <param name="group_id">The group id number</param>
    ''' <param name="Item_data">The data item to save</param>
    ''' <param name="cld">The type of data being saved.
    ''' 0 = normal, -1 = Medical, 24 = Flexi data</param>
    ''' <param name="Cloud_Writer">The byte stream writer for cloud transfer</param>
    Public Sub ListSaveMedical(ByVal list_box As ListBox, ByVal table As String, ByVal key_table_id As String, ByVal group_id As Integer, ByVal Item_data As String, ByVal cld As Integer, ByVal Cloud_Writer As StreamWriter)
        ' This is the same delete-or-edit pass on Medical_Notes, matched by Person_id, with no tag
        ' field. The list box is a plain ListBox, but every item is cast to ItemData2, so any
        ' other item type throws InvalidCastException.
        Dim present As Integer
        Dim t_p As Integer

        'Read each of the database rows and from these read each list item and tag it individually
        DB_Family_Edit_Single_NW.OpenSE_NW(table)
delete_add:
        For dbr = 0 To MaxRowSE_NW
            t_p = DB_Family_Edit_Single_NW.ViewSE_NW("Person_id", dbr)    'get the person_id from the rows from the database

            For i = 0 To list_box.Items.Count - 1
                present = 0
                If CType(list_box.Items(i), Common_ListItem.ItemData2).Value1 = t_p AndAlso Not CommonClass.ListItemD3(list_box, 2, i) = -1 Then
                    DB_Family_Edit_Single_NW.EditSE_NW("Medical_Notes", dbr, CType(list_box.Items(i), Common_ListItem.ItemData2).Value3)

                    DB_Family_Edit_Single_NW.SaveSE_NW()

                    If Cloud_Active = True Then
                        ' Each vbCrLf in the notes becomes "$@#" so a note of several lines stays
                        ' on the one line written by WriteLine. Only CR LF pairs are replaced; a
                        ' lone CR or LF passes through unchanged.
                        Dim mn = CType(list_box.Items(i), Common_ListItem.ItemData2).Value3.Replace(vbCrLf, "$@#")
                        Cloud_Data = cld & "☺3☺" & t_p & "☺" & group_id & "☺" & mn
                        Cloud_Writer.WriteLine(Cloud_Data)
                    End If
                    present = -1
                    Exit For
                End If
            Next
            If present = 0 Then
                DB_Family_Edit_Single_NW.DeleteRowSE_NW(dbr)
                DB_Family_Edit_Single_NW.SaveSE_NW()

                If Cloud_Active = True Then
                    ' The empty last field keeps the delete line at five fields, the same count as
                    ' the edit and add lines.
                    Dim mn As String = ""
                    Cloud_Data = cld & "☺1☺" & t_p & "☺" & group_id & "☺" & mn
                    Cloud_Writer.WriteLine(Cloud_Data)
                End If

                GoTo delete_add
            End If
        Next

        ' Despite its name, Post_surname_id holds the Person_id here.
        Dim Post_surname_id As Integer

        'Now add any remaining newly tagged items to the database
        For i = 0 To list_box.Items.Count - 1
            If CType(list_box.Items(i), Common_ListItem.ItemData2).Value2 = -1 Then
                DB_Family_Edit_Single_NW.AddRowSE_NW()

                DB_Family_Edit_Single_NW.RowDataSE_NW("Medical_id", group_id)
                Post_surname_id = CType(list_box.Items(i), Common_ListItem.ItemData2).Value1
                DB_Family_Edit_Single_NW.RowDataSE_NW("Person_id", Post_surname_id)

                DB_Family_Edit_Single_NW.RowDataSE_NW("Medical_Notes", CType(list_box.Items(i), Common_ListItem.ItemData2).Value3)

                DB_Family_Edit_Single_NW.UpdateRowSE_NW()
                DB_Family_Edit_Single_NW.SaveSE_NW()

                If Cloud_Active = True Then
                    Dim mn = CType(list_box.Items(i), Common_ListItem.ItemData2).Value3.Replace(vbCrLf, "$@#")
                    Cloud_Data = cld & "☺2☺" & Post_surname_id & "☺" & group_id & "☺" & mn
                    Cloud_Writer.WriteLine(Cloud_Data)
                End If

            End If
        Next

        DB_Family_Edit_Single_NW.Close_NW()
        Exit Sub
    End Sub

    ''' <summary>
    ''' Saves listbox data to the database where there are multiple groups containing individuals
    ''' </summary>
    ''' <param name="list_box">The listbox to save</param>
    ''' <param name="table">The name of the table to save to (Area Join)</param>
    ''' <param name="key_table_id">The primary index data field</param>
    ''' <param name="group_id">The group id number</param>
    ''' <param name="Item_data">The data item to save</param>
    ''' <param name="cld">The type of data being saved.
    ''' 0 = normal, -1 = Medical, 24 = Flexi data</param>
    ''' <param name="Cloud_Writer">The byte stream writer for cloud transfer</param>
    Public Sub ListSave2(ByVal list_box As ListBox, ByVal table As String, ByVal key_table_id As String, ByVal group_id As Integer, ByVal Item_data As String, ByVal ministry_id As Integer, ByVal cld As Integer, ByVal Cloud_Writer As StreamWriter)
        ' Rows are matched only on the id in the Item_data column, and Ministry_type is not
        ' compared. A matched row is left unchanged and no edit line is written. Ministry_type is
        ' written only on new rows, and every cloud line ends with ministry_id.
        Dim present As Integer
        Dim t_p As Integer

        'Read each of the database rows and from these read each list item and tag it individually
        DB_Family_Edit_Single_NW.OpenSE_NW(table)
delete_add:
        For dbr = 0 To MaxRowSE_NW
            t_p = DB_Family_Edit_Single_NW.ViewSE_NW(Item_data, dbr)    'get the item id from the rows from the database

            For i = 0 To list_box.Items.Count - 1
                present = 0
                ' An item whose field 2 is -1 is not a match, so its row is deleted and added
                ' again in the second pass with the current ministry_id.
                If CommonClass.ListItemD2(list_box, 1, i) = t_p AndAlso CommonClass.ListItemD2(list_box, 2, i) <> -1 Then
                    present = -1
                    Exit For
                End If
            Next
            If present = 0 Then
                DB_Family_Edit_Single_NW.DeleteRowSE_NW(dbr)
                DB_Family_Edit_Single_NW.SaveSE_NW()

                If Cloud_Active = True Then

                    Cloud_Data = cld & "☺1☺" & t_p & "☺" & group_id & "☺" & ministry_id
                    Cloud_Writer.WriteLine(Cloud_Data)
                End If

                GoTo delete_add
            End If
        Next

        Dim Post_surname_id As Integer

        'Now add any remaining newly tagged items to the database
        For i = 0 To list_box.Items.Count - 1
            If CommonClass.ListItemD2(list_box, 2, i) = -1 Then
                DB_Family_Edit_Single_NW.AddRowSE_NW()

                ' key_table_id names the column that receives group_id.
                DB_Family_Edit_Single_NW.RowDataSE_NW(key_table_id, group_id)
                DB_Family_Edit_Single_NW.RowDataSE_NW("Ministry_type", ministry_id)
                Post_surname_id = CommonClass.ListItemD2(list_box, 1, i)
                DB_Family_Edit_Single_NW.RowDataSE_NW(Item_data, Post_surname_id)

                DB_Family_Edit_Single_NW.UpdateRowSE_NW()
                DB_Family_Edit_Single_NW.SaveSE_NW()

                If Cloud_Active = True Then
                    Cloud_Data = cld & "☺2☺" & Post_surname_id & "☺" & group_id & "☺" & ministry_id
                    Cloud_Writer.WriteLine(Cloud_Data)
                End If

            End If
        Next

        DB_Family_Edit_Single_NW.Close_NW()
        Exit Sub
    End Sub

    ''' <summary>
    ''' Saves listbox data to the database where there are multiple groups containing individuals
    ''' </summary>
    ''' <param name="list_box">The listbox to save</param>
    ''' <param name="table">The name of the table to save to</param>
    ''' <param name="key_table_id">The primary index data field</param>
    ''' <param name="group_id">The group id number</param>
    ''' <param name="Item_data">The data item to save</param>
    ''' <param name="group_removed_person_id">An array containing a list of persons removed from the group during this session</param>
    ''' <param name="cld">The type of data being saved.
    ''' 0 = normal, -1 = Medical, 24 = Flexi data</param>
    ''' <param name="Cloud_Writer">The byte stream writer for cloud transfer</param>
    Public Sub ListSaveGroup(ByVal list_box As ListBox, ByVal table As String, ByVal key_table_id As String, ByVal group_id As Integer, ByVal Item_data As String, ByVal group_removed_person_id() As Integer, ByVal cld As Integer, ByVal Cloud_Writer As StreamWriter)
        Dim present As Integer
        Dim t_p As Integer
        Dim Post_surname_id As Integer

        'Now delete the history relating to the persons removed from this group from the main body of each list item
        For [rem] As Integer = 0 To 1000
            If group_removed_person_id([rem]) = Nothing Then Exit For
            Remove_History_To_Group(group_id, group_removed_person_id([rem]))
            If Cloud_Active = True Then
                ' Op 3 here stands for a history removal and has only four fields, unlike the edit
                ' lines of the other save routines.
                Cloud_Data = cld & "☺3☺" & group_removed_person_id([rem]) & "☺" & group_id
                Cloud_Writer.WriteLine(Cloud_Data)
            End If
        Next [rem]
        'Read each of the database rows and from these read each list item and tag it individually
        DB_Family_Edit_Single_NW.OpenSE_NW(table)
delete_add:
        For dbr = 0 To MaxRowSE_NW
            t_p = DB_Family_Edit_Single_NW.ViewSE_NW(Item_data, dbr)    'get the item id from the rows from the database

            For i = 0 To list_box.Items.Count - 1
                present = 0
                ' A matching item whose field 2 is -1 leaves present at 0, so its row is deleted
                ' here and added again below.
                If CommonClass.ListItemD2(list_box, 1, i) = t_p Then
                    If CommonClass.ListItemD2(list_box, 2, i) = -1 Then
                        Exit For
                    Else
                        present = -1
                        Exit For
                    End If
                End If
            Next
            ' Deleting a row does not call Remove_History_To_Group. History is removed only for
            ' the ids in group_removed_person_id.
            If present = 0 Then
                DB_Family_Edit_Single_NW.DeleteRowSE_NW(dbr)
                DB_Family_Edit_Single_NW.SaveSE_NW()

                If Cloud_Active = True Then

                    Cloud_Data = cld & "☺1☺" & t_p & "☺" & group_id
                    Cloud_Writer.WriteLine(Cloud_Data)
                End If
                GoTo delete_add
            End If
        Next

        'Now add any remaining newly tagged items to the database
        For i = 0 To list_box.Items.Count - 1
            If CommonClass.ListItemD2(list_box, 2, i) = -1 Then
                DB_Family_Edit_Single_NW.AddRowSE_NW()

                DB_Family_Edit_Single_NW.RowDataSE_NW(key_table_id, group_id)
                Post_surname_id = CommonClass.ListItemD2(list_box, 1, i)
                DB_Family_Edit_Single_NW.RowDataSE_NW(Item_data, Post_surname_id)

                DB_Family_Edit_Single_NW.UpdateRowSE_NW()

                ' Add_History_To_Group runs for every inserted row, including one deleted and
                ' re-added above, before SaveSE_NW is called.
                Add_History_To_Group(group_id, CommonClass.ListItemD2(list_box, 1, i))

                If Cloud_Active = True Then

                    Cloud_Data = cld & "☺2☺" & Post_surname_id & "☺" & group_id
                    Cloud_Writer.WriteLine(Cloud_Data)
                End If
                DB_Family_Edit_Single_NW.SaveSE_NW()

            End If
        Next

        DB_Family_Edit_Single_NW.Close_NW()
        Exit Sub
    End Sub

    ''' <summary>
    ''' Saves listbox data to the database where there are multiple groups containing individuals
    ''' </summary>
    ''' <param name="list_box">The listbox to save</param>
    ''' <param name="table">The name of the table to save to </param>
    ''' <param name="key_table_id">The primary index data field</param>
    ''' <param name="group_id">The group id number</param>
    ''' <param name="Item_data">The data item to save</param>
    ''' <param name="cld">The type of data being saved.
    ''' 0 = normal, -1 = Medical, 24 = Flexi data</param>
    ''' <param name="Cloud_Writer">The byte stream writer for cloud transfer</param>
    Public Sub ListSave(ByVal list_box As ListBox, ByVal table As String, ByVal key_table_id As String, ByVal group_id As Integer, ByVal Item_data As String, ByVal cld As Integer, ByVal Cloud_Writer As StreamWriter)
        ' Rows are matched on the id in the Item_data column. A matched row is left unchanged with
        ' no edit line; unmatched rows are deleted. New rows get group_id in the key_table_id
        ' column.
        Dim present As Integer
        Dim t_p As Integer
        Dim Post_surname_id As Integer

        'Read each of the database rows and from these read each list item and tag it individually
        DB_Family_Edit_Single_NW.OpenSE_NW(table)
delete_add:
        For dbr = 0 To MaxRowSE_NW
            t_p = DB_Family_Edit_Single_NW.ViewSE_NW(Item_data, dbr)    'get the item id from the rows from the database

            For i = 0 To list_box.Items.Count - 1
                present = 0
                If CommonClass.ListItemD2(list_box, 1, i) = t_p Then
                    If CommonClass.ListItemD2(list_box, 2, i) <> -1 Then
                        present = -1
                        Exit For
                    End If
                End If
            Next
            If present = 0 Then
                DB_Family_Edit_Single_NW.DeleteRowSE_NW(dbr)
                DB_Family_Edit_Single_NW.SaveSE_NW()

                If Cloud_Active = True Then
                    Cloud_Data = cld & "☺1☺" & t_p & "☺" & group_id
                    Cloud_Writer.WriteLine(Cloud_Data)
                End If
                GoTo delete_add
            End If
        Next

        'Now add any remaining newly tagged items to the database
        For i = 0 To list_box.Items.Count - 1
            If CommonClass.ListItemD2(list_box, 2, i) = -1 Then
                DB_Family_Edit_Single_NW.AddRowSE_NW()

                DB_Family_Edit_Single_NW.RowDataSE_NW(key_table_id, group_id)

                Post_surname_id = CommonClass.ListItemD2(list_box, 1, i)
                DB_Family_Edit_Single_NW.RowDataSE_NW(Item_data, Post_surname_id)

                DB_Family_Edit_Single_NW.UpdateRowSE_NW()
                DB_Family_Edit_Single_NW.SaveSE_NW()

                If Cloud_Active = True Then

                    Cloud_Data = cld & "☺2☺" & Post_surname_id & "☺" & group_id
                    Cloud_Writer.WriteLine(Cloud_Data)
                End If
            End If
        Next

        DB_Family_Edit_Single_NW.Close_NW()
        Exit Sub
    End Sub
    ''' <summary>
    ''' Saves listbox data to the database where there are multiple groups containing individuals
    ''' </summary>
    ''' <param name="list_box">The listbox to save</param>
    ''' <param name="table">The name of the table to save to </param>
    ''' <param name="group_id">The group id number</param>
    ''' <param name="cld">The type of data being saved.
    ''' 0 = normal, -1 = Medical, 24 = Flexi data</param>
    ''' <param name="Cloud_Writer">The byte stream writer for cloud transfer</param>
    Public Sub ListSaveRelationship(ByVal list_box As ListBox, ByVal table As String, ByVal group_id As Integer, ByVal cld As Integer, ByVal Cloud_Writer As StreamWriter)
        Dim present As Integer
        Dim t_p As Integer
        Dim Post_surname_id As Integer
        Dim rk As Integer

        'Read each of the database rows and from these read each list item and tag it individually
        DB_Family_Edit_Single_NW.OpenSE_NW(table)
delete_add:
        For dbr = 0 To MaxRowSE_NW
            t_p = DB_Family_Edit_Single_NW.ViewSE_NW("person_id", dbr)    'get the person_id from the rows from the database

            For i = 0 To list_box.Items.Count - 1
                present = 0
                ' Rows are matched by person_id against ListitemD15 field 1; an item whose field 2
                ' is -1 is not a match.
                If CommonClass.ListitemD15(list_box, 1, i) = t_p AndAlso CommonClass.ListitemD15(list_box, 2, i) <> -1 Then
                    present = -1
                    Exit For
                End If
            Next
            If present = 0 Then
                DB_Family_Edit_Single_NW.DeleteRowSE_NW(dbr)
                DB_Family_Edit_Single_NW.SaveSE_NW()

                If Cloud_Active = True Then
                    Cloud_Data = cld & "☺1☺" & t_p & "☺" & group_id
                    Cloud_Writer.WriteLine(Cloud_Data)
                End If
                GoTo delete_add
            End If
        Next

        'Now add any remaining newly tagged items to the database
        For i = 0 To list_box.Items.Count - 1
            If CommonClass.ListitemD15(list_box, 2, i) = -1 Then
                ' Each new row needs a key from get_unique_id. When that call does not return
                ' True, the item is skipped: no row is added and no cloud line is written.
                If DB_Unique_ID.get_unique_id(rk, 62) = True Then
                    DB_Family_Edit_Single_NW.AddRowSE_NW()

                    DB_Family_Edit_Single_NW.RowDataSE_NW("Relationship_Key_id", rk)
                    DB_Family_Edit_Single_NW.RowDataSE_NW("Relationship_id", group_id)
                    Post_surname_id = CommonClass.ListitemD15(list_box, 1, i)
                    DB_Family_Edit_Single_NW.RowDataSE_NW("person_id", Post_surname_id)

                    DB_Family_Edit_Single_NW.UpdateRowSE_NW()
                    DB_Family_Edit_Single_NW.SaveSE_NW()

                    If Cloud_Active = True Then
                        ' The add line ends with rk, the same value written to
                        ' Relationship_Key_id.
                        Cloud_Data = cld & "☺2☺" & Post_surname_id & "☺" & group_id & "☺" & rk
                        Cloud_Writer.WriteLine(Cloud_Data)
                    End If
                End If
            End If
        Next

        DB_Family_Edit_Single_NW.Close_NW()
        Exit Sub
    End Sub

    ''' <summary>
    ''' Updates the ItemData class held in a checked listbox item to include the b' date of birth',
    ''' 'date of death' or any other information required at that point in the edit process
    ''' </summary>
    ''' <param name="list_box">The listbox to check for an item which is currently highlighted</param>
    ''' <param name="dt">The b' date of birth', 'date of death' or any other information required at that point in the edit process
    '''  which has been added to the item in smaller print and for which the ItemData class holding the item name etc., in the listbox 
    ''' must be adjusted. </param>
    Public Sub checkedListReplaceItemData(ByVal list_box As CheckedListBox, ByVal dt As String)
        ' The selected item is rebuilt as a new ItemData2 holding dt as Value3, keeping its text,
        ' Value1, Value2 and check state. Nothing happens when no item is selected.
        Dim y As Integer

        Dim c1 As String
        Dim c3 As Integer
        Dim c2A As Integer
        Dim c2B As Integer

        y = list_box.SelectedIndex
        If y > -1 Then
            ' The text comes from ToString, so whatever the item displays becomes the rebuilt
            ' item's text.
            c1 = list_box.Items(y).ToString
            ' Removing the item loses its check state, so the state is read first. CInt(True) is
            ' -1, so c2A is -1 for a checked item and 0 otherwise.
            c2A = CInt(list_box.GetItemChecked(y))
            c2B = CType(list_box.Items(y), Common_ListItem.ItemData2).Value1
            c3 = CType(list_box.Items(y), Common_ListItem.ItemData2).Value2
            list_box.Items.RemoveAt(y)
            list_box.Items.Add(New Common_ListItem.ItemData2(c1, c2B, c3, dt))
            list_box.SelectedIndex = list_box.Items.Count - 1
            ' The same object is inserted at index y, so for a moment the list holds it twice.
            list_box.Items.Insert(y, list_box.SelectedItem)
            ' The copy at the end goes before the check is set: Mono leaves the selection at its old
            ' index after the insert, and keeps the check with the object, not the index.
            list_box.Items.RemoveAt(list_box.Items.Count - 1)
            ' The check is restored on index y only after the insert, because the rebuilt item
            ' starts unchecked.
            If c2A = -1 Then
                list_box.SetItemChecked(y, True)
            End If
            list_box.SelectedIndex = y
        End If

    End Sub

End Module
