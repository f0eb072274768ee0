''' <summary>
''' Applies a change file of setup-list edits to the local setup tables. Each line is split on "☺":
''' field 0 names the action and field 1 the table. For tables 0 to 11 the code picks a table, an id
''' column and a text column, and maps the file's id in field 2 to a local id; the action then
''' edits, deletes or adds the matching row. Tables 12 and 13 instead load the module-level state,
''' country and flexi-description lists, split on "æ", which actions 4 to 6 write out by replacing a
''' whole table or flexi set. One log entry is appended when the file has been read.
''' </summary>
Module Family_File_Setup_Values
    ''' <summary>
    ''' Kept at module level so a list outlives the line that loaded it; table 12 lines fill the
    ''' state and country lists, and actions 4 and 5 read them.
    ''' </summary>
    Private state_data() As String = {} : Private Country_data() As String = {}
    Private Flexi_Description() As String = {}
    Public Sub Check_Family_File_Setup(User_Name As String, File_Name As String)

        ' Emptied on every call, so a list loaded from an earlier file is never written out by
        ' this one.
        state_data = {} : Country_data = {} : Flexi_Description = {}
        ' Declared outside the loop, so on a line whose table number matches no case the table, id
        ' column and text column keep the previous line's values.
        Dim Table_name As String = "" : Dim Table_Id As String = ""
        Dim Table_Description As String = ""
        Dim row As Integer

        Try
            Dim objReader As New System.IO.StreamReader(Update_Unpack_Folder & File_Name)
            Do While objReader.Peek() <> -1
                ' Each line has its own Try, so a short or malformed line is logged under 174 and
                ' reading carries on with the next line.
                Try
                    New_Data = Objreader.ReadLine.Split("☺")
                    ' Val turns a blank or non-numeric field into 0. Field 0 selects the action (1
                    ' edit, 2 delete, 3 add, 4 to 6 replace lists) and field 1 the table.
                    Dim Table_Type_ID As Integer = Val(New_Data(0))
                    Dim table_ID_value As Integer = Val(New_Data(1))
                    Dim item_id As Integer

                    ' For tables 0 to 11, each case maps the file's id in field 2 to a local id
                    ' through its Get_..._Setup_id function; the edit and delete scans look for
                    ' that local id.
                    Select Case table_ID_value
                        Case 0
                            Table_name = "Tbl_status_setup"
                            Table_Id = "Status_id"
                            Table_Description = "Status"
                            item_id = Get_Status_Record_Setup_id(Val(New_Data(2)))
                        Case 1
                            Table_name = "Tbl_group_setup"
                            Table_Id = "group_id"
                            Table_Description = "group1"
                            item_id = Get_Groups_Record_Setup_id(Val(New_Data(2)))
                        Case 2
                            Table_name = "Tbl_ministry_setup"
                            Table_Id = "ministry_id"
                            Table_Description = "ministry"
                            item_id = Get_Ministry_Setup_id(Val(New_Data(2)))
                        Case 3
                            Table_name = "Tbl_individual_date_setup"
                            Table_Id = "in_date_id"
                            Table_Description = "date_description"
                            item_id = Get_In_date_Setup_id(Val(New_Data(2)))

                        Case 4
                            Table_name = "Tbl_flexi_setup"
                            Table_Id = "flexi_id"
                            Table_Description = "Flexi"
                            item_id = Get_Flexi_Setup_id(Val(New_Data(2)))
                        Case 5
                            Table_name = "Tbl_family_group_setup"
                            Table_Id = "family_group_id"
                            Table_Description = "group1"
                            item_id = Get_Family_Group_Setup_id(Val(New_Data(2)))

                        Case 6
                            Table_name = "Tbl_family_date_setup"
                            Table_Id = "fam_date_id"
                            Table_Description = "date_description"
                            item_id = Get_Family_Date_Setup_id(Val(New_Data(2)))
                        Case 7
                            Table_name = "Tbl_title"
                            Table_Id = "title_id"
                            Table_Description = "title"
                            ' Titles are matched on the file's id directly, with no mapping. For
                            ' this reason the add branch stores the file's id and no link for them.
                            item_id = Val(New_Data(2))
                        Case 8
                            Table_name = "Tbl_occupation_setup"
                            Table_Id = "occupation_id"
                            Table_Description = "occupation"
                            item_id = Get_Occupation_Record_Setup_id(Val(New_Data(2)))
                        Case 9
                            Table_name = "Tbl_suburb_setup"
                            Table_Id = "suburb_id"
                            Table_Description = "suburb"
                            item_id = Get_Suburb_Record_Setup_id(Val(New_Data(2)))
                        Case 10
                            Table_name = "Tbl_Medical_setup"
                            Table_Id = "Medical_id"
                            Table_Description = "Medical"
                            item_id = Get_Medical_Setup_id(Val(New_Data(2)))
                        Case 11
                            Table_name = "Tbl_Relationship_setup"
                            Table_Id = "Relationship_id"
                            Table_Description = "Relationship"
                            item_id = Get_Relationship_Setup_id(Val(New_Data(2)))

                        Case 12
                            ' A table 12 line carries a whole list in field 2. Action 4 loads the
                            ' states and action 5 the countries, and the same line then writes
                            ' them out in the action branch below.
                            If Table_Type_ID = 4 Then
                                state_data = New_Data(2).Split("æ")
                            End If
                            If Table_Type_ID = 5 Then
                                Country_data = New_Data(2).Split("æ")
                            End If
                        Case 13
                            ' The descriptions come from field 3, which leaves field 2 free for
                            ' the flexi id that action 6 filters and writes on.
                            Flexi_Description = New_Data(3).Split("æ")

                    End Select
                    ' Tables 12 and 13 open nothing here, because actions 4 to 6 open their own
                    ' table.
                    If table_ID_value < 12 Then OpenSE(Table_name)
                    Select Case Table_Type_ID
                        Case 1
                            ' Edit: scans rows 0 to MaxRowSE for the row whose id column equals
                            ' the mapped id, rewrites its text from field 3 and Position1 from
                            ' field 4, then saves and stops at that first match. Groups also take
                            ' not_active, and suburbs take postcode, from field 5; e.g.
                            ' "1☺9☺42☺Northside☺3☺4000" sets the suburb mapped from 42 to
                            ' Northside, position 3, postcode 4000.
                            For RowSE = 0 To MaxRowSE
                                Try
                                    If ViewSE(Table_Id, RowSE) = item_id Then
                                        EditSE(Table_Description, RowSE, New_Data(3))
                                        EditSE("Position1", RowSE, Val(New_Data(4)))
                                        If table_ID_value = 1 Then EditSE("not_active", RowSE, Val(New_Data(5)))
                                        If table_ID_value = 9 Then EditSE("postcode", RowSE, New_Data(5))
                                        SaveSE()
                                        Exit For
                                    End If

                                Catch ex As Exception
                                    ' A failure on one row is logged, and the scan moves on to the
                                    ' next row without leaving the loop.
                                    Error_Record(168, ex)
                                End Try
                            Next
                        Case 2
                            ' Delete: removes only the first row whose id column matches the
                            ' mapped id. If no row matches, nothing is removed or saved.
                            For RowSE = 0 To MaxRowSE
                                Try
                                    If ViewSE(Table_Id, RowSE) = item_id Then
                                        DeleteRowSE(RowSE)
                                        SaveSE()
                                        Exit For
                                    End If

                                Catch ex As Exception
                                    Error_Record(169, ex)
                                End Try
                            Next
                        
                        Case 3
                            Dim Tbl_id As Integer
                            Try
                                ' Add: runs only when get_unique_id returns -1, and the Tbl_id
                                ' passed to it becomes the new row's id. Field 5 is that call's
                                ' argument, so not_active for groups and postcode for suburbs move
                                ' to field 6 here, one place later than in the edit branch.
                                If get_unique_id(Tbl_id, Val(New_Data(5))) = -1 Then
                                    AddRowSE()
                                    RowDataSE(Table_Description, New_Data(3))
                                    RowDataSE("Position1", Val(New_Data(4)))
                                    RowDataSE(Table_Id, If(table_ID_value = 7, Val(New_Data(2)), Tbl_id))
                                    If table_ID_value = 1 Then RowDataSE("not_active", Val(New_Data(6)))
                                    If table_ID_value = 9 Then RowDataSE("postcode", New_Data(6))
                                    UpdateRowSE()
                                    ' Pairs the new local id with the file's id through the
                                    ' table's Update_..._Record_two_id call. Titles and table 12
                                    ' get no such call.
                                    Select Case table_ID_value
                                        Case 0
                                            Call Update_Status_Record_two_id(Tbl_id, Val(New_Data(2)))
                                        Case 1
                                            Call Update_Groups_Record_two_id(Tbl_id, Val(New_Data(2)))
                                        Case 2
                                            Call Update_Ministry_Record_two_id(Tbl_id, Val(New_Data(2)))
                                        Case 3
                                            Call Update_In_date_Record_two_id(Tbl_id, Val(New_Data(2)))
                                        Case 4
                                            Call Update_Flexi_Record_two_id(Tbl_Id, Val(New_Data(2)))
                                        Case 5
                                            Call Update_Family_Group_Record_two_id(Tbl_Id, Val(New_Data(2)))
                                        Case 6
                                            Call Update_Family_Date_Record_two_id(Tbl_Id, Val(New_Data(2)))
                                        Case 8
                                            Call Update_Occupation_Record_two_id(Tbl_Id, Val(New_Data(2)))
                                        Case 9
                                            Call Update_Suburb_Record_two_id(Tbl_Id, Val(New_Data(2)))
                                        Case 10
                                            Call Update_Medical_Record_two_id(Tbl_Id, Val(New_Data(2)))
                                        Case 11
                                            Call Update_Relationship_Record_two_id(Tbl_Id, Val(New_Data(2)))
                                        Case 12
                                            'Do Nothing
                                    End Select
                                    SaveSE()
                                End If
                                
                            Catch ex As Exception
                                Error_Record(170, ex)
                            End Try
                        Case 4
                            Try
                                ' Replace states: the table is cleared first, then refilled only
                                ' if the first entry is non-empty. After that, every entry becomes
                                ' a row, empty or not. With no list loaded, reading the first
                                ' entry throws and the error is logged under 171 before SaveSE is
                                ' reached.
                                OpenSE("tbl_state")
                                DeleteAllRowsSE()
                                row = 0
                                If Len(state_data(row)) > 0 Then
                                    Dim max As Integer = UBound(state_data)
                                    For row = 0 To max
                                        AddRowSE()
                                        RowDataSE("state", state_data(row))
                                        UpdateRowSE()
                                    Next
                                End If
                                SaveSE()
                            Catch ex As Exception
                                Error_Record(171, ex)
                            End Try
                        Case 5
                            Try
                                ' Replace countries: unlike states, each entry is checked on its
                                ' own, so empty entries are skipped wherever they fall.
                                OpenSE("tbl_country")
                                DeleteAllRowsSE()
                                Dim max As Integer = UBound(Country_data)
                                For row = 0 To max
                                    If Len(Country_data(row)) > 0 Then
                                        AddRowSE()
                                        RowDataSE("country", Country_data(row))
                                        UpdateRowSE()
                                    End If
                                Next
                                SaveSE()
                            Catch ex As Exception
                                Error_Record(172, ex)
                            End Try
                        Case 6
                            Try
                                ' Replace one flexi's descriptions: the query limits the cleared
                                ' rows to the flexi id in field 2, and that same id is written to
                                ' every new row.
                                OpenSE("SELECT * FROM tbl_flexi_description WHERE [flexi_id]=" & Val(New_Data(2)) & ";")
                                DeleteAllRowsSE()
                                Dim max As Integer = UBound(Flexi_Description)
                                For flexi_row As Integer = 0 To max
                                    If Len(Flexi_Description(flexi_row)) > 0 Then
                                        AddRowSE()
                                        RowDataSE("Flexi_Description", Flexi_Description(flexi_row))
                                        RowDataSE("Flexi_ID", Val(New_Data(2)))
                                        ' Position follows the entry's index, not the number of
                                        ' rows added, so entries "A", "", "B" get positions 1 and
                                        ' 3.
                                        RowDataSE("position1", flexi_row + 1)
                                        UpdateRowSE()
                                    End If
                                Next
                                SaveSE()
                            Catch ex As Exception
                                Error_Record(173, ex)
                            End Try
                    End Select
                Catch ex As Exception
                    Error_Record(174, ex)

                End Try
100:
            Loop
            objReader.Close() : objReader.Dispose()
            ' Writes one log entry at Process_postion and advances that index. It is reached even
            ' when some lines failed, but not when the file could not be opened.
            Process_Records(Process_postion) = "Family File Setup - Updated by " & User_Name : Process_postion += 1
        Catch ex As Exception
            Error_Record(175, ex)

        End Try
    End Sub
End Module
