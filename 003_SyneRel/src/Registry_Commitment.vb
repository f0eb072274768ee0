''' <summary>
''' Applies commitment registry updates from unpacked update files to the local database through the
''' shared SE record helpers (OpenSE, MaxRowSE, EditSE, AddRowSE, RowDataSE, UpdateRowSE,
''' DeleteAllRowsSE, SaveSE). The delete routine reads one incoming record id per line, maps it to a
''' local id, and clears the matching rows from the commitment, family link and lock tables. The
''' update routine takes the first line as a ☺-separated header and the rest as notes. It then
''' inserts a commitment row under a newly issued id or edits the existing one, and afterwards adds,
''' edits or removes its family link. Both routines append a progress entry to Process_Records at
''' Process_postion and pass failures to Error_Record with their own codes.
''' </summary>
Module Registry_Commitment

    ''' <summary>
    ''' Shared holder for converted dates; every use assigns it from Go_Fix_Date just before reading
    ''' it, so nothing carries over between fields or calls.
    ''' </summary>
    Dim Comm_date As Date

    Public Sub Check_Registry_Commitment_Delete(User_Name As String, File_Name As String)

        Try
            Dim record_id As Integer
            ' No separator is inserted, so Update_Unpack_Folder must already end with one.
            Dim sr = New IO.StreamReader(Update_Unpack_Folder & File_Name)
            Try
                ' Peek returns -1 at end of stream, so each line is handled once until the file is
                ' exhausted.
                Do While sr.Peek <> -1
                    ' Val returns 0 for a blank or non-numeric line, so such a line targets record
                    ' id 0. The id is mapped to the local id with Get_Commitment_Record_Setup_id.
                    record_id = Get_Commitment_Record_Setup_id(CInt(Val(sr.ReadLine)))
                    ' Each table has its own Try, so a failure on one table is logged with its own
                    ' code and the other tables are still cleared for the same id.
                    Try
                        OpenSE("SELECT * FROM [Tbl_Registry_Commitment_Table] WHERE [commitment_Record_id] = " & record_id & ";")
                        ' The delete and save are skipped when MaxRowSE is -1, meaning no rows
                        ' match this id.
                        If MaxRowSE > -1 Then
                            DeleteAllRowsSE()
                            SaveSE()
                        End If
                    Catch ex As Exception
                        Error_Record(240, ex)
                    End Try
                    Try
                        OpenSE("SELECT * FROM [Tbl_Registry_Family_Link] WHERE [Commitment_id] = " & record_id & ";")
                        If MaxRowSE > -1 Then
                            DeleteAllRowsSE()
                            SaveSE()
                        End If
                    Catch ex As Exception
                        Error_Record(241, ex)
                    End Try
                    Try
                        OpenSE("SELECT * FROM [Tbl_Registry_Commitment_Lock] WHERE [Commitment_id] = " & record_id & ";")
                        If MaxRowSE > -1 Then
                            DeleteAllRowsSE()
                            SaveSE()
                        End If
                    Catch ex As Exception
                        Error_Record(242, ex)
                    End Try
                Loop
            Catch ex As Exception
                ' An error here ends the loop early, but the reader is still closed below and the
                ' progress entry is still written.
                Error_Record(243, ex)
            End Try
            sr.Close()
            sr.Dispose()
            ' Written even when individual table deletions failed and were logged.
            Process_Records(Process_postion) = "Registry Commitment Deleted - Updated by " & User_Name
            Process_postion += 1
        Catch ex As Exception
            Error_Record(244, ex)
        End Try
    End Sub

    Public Sub Check_Registry_Commitment(User_Name As String, File_Name As String)

        ' i1 starts at 0 and flips to -1 after the first read, so only the first line becomes the
        ' header.
        Dim i1 As Integer
        Dim header_info As String
        Dim commitment_id As Integer
        Dim Commitment_Location As Integer

        Try
            Dim Notes As String
            Dim string_count As Integer
            Dim An_id_number As Integer
            Dim Saved As Integer

            Notes = ""
            header_info = ""
            Dim sr = New IO.StreamReader(Update_Unpack_Folder & File_Name)
            Do While sr.Peek <> -1
                If i1 = 0 Then
                    i1 = -1
                    header_info = sr.ReadLine
                Else
                    ' Every later line is kept in Notes with Carriage_R appended, including after
                    ' the last line.
                    Notes &= sr.ReadLine & Carriage_R
                End If
            Loop
            sr.Close()
            sr.Dispose()
            ' Fields 0 to 25 fill the commitment row and 26 to 27 the family link. A header with
            ' too few fields throws when a missing index is reached, and the error is logged as
            ' 248, or as 246 inside the link block.
            New_Data = header_info.Split("☺"c)
            ' A first field of -1 forces an insert without any lookup. Otherwise field 1 is mapped
            ' to a local id, and an insert happens only when no row has that id.
            If Val(New_Data(0)) = -1 Then
                OpenSE("Tbl_Registry_Commitment_Table")
                string_count = -1
            Else
                commitment_id = Get_Commitment_Record_Setup_id(CInt(Val(New_Data(1))))
                OpenSE("SELECT * FROM [Tbl_Registry_Commitment_Table] WHERE [commitment_Record_id] = " & commitment_id & ";")
                If MaxRowSE > -1 Then
                    string_count = 0
                Else
                    string_count = -1
                End If
            End If
            ' string_count -1 selects the insert path and 0 selects editing of the first matching
            ' row.
            If string_count = -1 Then
                ' get_unique_id must return -1 for An_id_number to be used. Any other result
                ' throws, and the outer handler logs it as 248, so neither the commitment nor the
                ' link is written.
                If Update_Get_Unique_Id.get_unique_id(An_id_number, 73) = -1 Then
                    commitment_id = An_id_number
                    ' Pairs the newly issued local id with the incoming id from field 1.
                    Update_Commitment_Record_two_id(An_id_number, CInt(Val(New_Data(1))))
                    AddRowSE()
                    RowDataSE("Commitment_Record_id", commitment_id)
                    RowDataSE("Commitment_Type", Get_Commitment_List_Record_Setup_id(CInt(Val(New_Data(2)))))
                    RowDataSE("Surname", New_Data(3))
                    RowDataSE("Given", New_Data(4))
                    RowDataSE("Location_id", Get_Location_Record_Setup_id(CInt(Val(New_Data(5)))))
                    RowDataSE("Officating_id", Get_Officiating_Record_Setup_id(CInt(Val(New_Data(6)))))
                    RowDataSE("Suburb_id", Get_Suburb_Record_Setup_id(CInt(Val(New_Data(7)))))
                    RowDataSE("Sponsor1_id", Get_Sponsor_Record_Setup_id(CInt(Val(New_Data(8)))))
                    RowDataSE("Sponsor2_id", Get_Sponsor_Record_Setup_id(CInt(Val(New_Data(9)))))
                    RowDataSE("Certificate_Number", New_Data(10))
                    RowDataSE("Preffered_Name", New_Data(11))
                    RowDataSE("Middle_Name", New_Data(12))
                    RowDataSE("Title", New_Data(13))
                    ' An empty date field stores an empty string instead of being passed to
                    ' Go_Fix_Date.
                    If Len(New_Data(14)) > 0 Then
                        Comm_date = Go_Fix_Date(New_Data(14))
                        RowDataSE("BirthDate", Comm_date)
                    Else
                        RowDataSE("BirthDate", "")
                    End If
                    RowDataSE("Place_Of_Birth", New_Data(15))
                    RowDataSE("Street1", New_Data(16))
                    RowDataSE("Street2", New_Data(17))
                    RowDataSE("Post_Code", New_Data(18))
                    RowDataSE("State", New_Data(19))
                    RowDataSE("Phone", New_Data(20))
                    RowDataSE("Mobile", New_Data(21))
                    RowDataSE("Email", New_Data(22))
                    If Len(New_Data(23)) > 0 Then
                        Comm_date = Go_Fix_Date(New_Data(23))
                        RowDataSE("Commitment_Date", Comm_date)
                    Else
                        RowDataSE("Commitment_Date", "")
                    End If
                    RowDataSE("Sponsor1", New_Data(24))
                    RowDataSE("Sponsor2", New_Data(25))
                    RowDataSE("Notes", Notes)
                    UpdateRowSE()
                Else
                    Throw New InvalidOperationException("No unique id issued for new commitment record.")
                End If
            Else
                ' Only row 0 is edited, and Commitment_Record_id keeps its value.
                EditSE("Commitment_Type", 0, Get_Commitment_List_Record_Setup_id(CInt(Val(New_Data(2)))))
                EditSE("Surname", 0, New_Data(3))
                EditSE("Given", 0, New_Data(4))
                EditSE("Location_id", 0, Get_Location_Record_Setup_id(CInt(Val(New_Data(5)))))
                EditSE("Officating_id", 0, Get_Officiating_Record_Setup_id(CInt(Val(New_Data(6)))))
                EditSE("Suburb_id", 0, Get_Suburb_Record_Setup_id(CInt(Val(New_Data(7)))))
                EditSE("Sponsor1_id", 0, Get_Sponsor_Record_Setup_id(CInt(Val(New_Data(8)))))
                EditSE("Sponsor2_id", 0, Get_Sponsor_Record_Setup_id(CInt(Val(New_Data(9)))))
                EditSE("Certificate_Number", 0, New_Data(10))
                EditSE("Preffered_Name", 0, New_Data(11))
                EditSE("Middle_Name", 0, New_Data(12))
                EditSE("Title", 0, New_Data(13))
                If Len(New_Data(14)) > 0 Then
                    Comm_date = Go_Fix_Date(New_Data(14))
                    EditSE("BirthDate", 0, Comm_date)
                Else
                    EditSE("BirthDate", 0, "")
                End If
                EditSE("Place_Of_Birth", 0, New_Data(15))
                EditSE("Street1", 0, New_Data(16))
                EditSE("Street2", 0, New_Data(17))
                EditSE("Post_Code", 0, New_Data(18))
                EditSE("State", 0, New_Data(19))
                EditSE("Phone", 0, New_Data(20))
                EditSE("Mobile", 0, New_Data(21))
                EditSE("Email", 0, New_Data(22))
                If Len(New_Data(23)) > 0 Then
                    Comm_date = Go_Fix_Date(New_Data(23))
                    EditSE("Commitment_Date", 0, Comm_date)
                Else
                    EditSE("Commitment_Date", 0, "")
                End If
                EditSE("Sponsor1", 0, New_Data(24))
                EditSE("Sponsor2", 0, New_Data(25))
                EditSE("Notes", 0, Notes)
            End If
            ' A failed save is logged as 245, but processing still goes on to the family link.
            Try
                SaveSE()
            Catch ex As Exception
                Error_Record(245, ex)
            End Try
            Try
                ' commitment_id is the newly issued id on insert or the mapped local id on edit.
                OpenSE("SELECT * FROM [Tbl_Registry_Family_Link] WHERE [Commitment_id] = " & commitment_id & ";")
                ' Only a mapped surname id above 0 keeps or creates a link.
                Commitment_Location = Get_Correct_Surname_id(CInt(Val(New_Data(26))))
                If MaxRowSE > -1 Then
                    If Commitment_Location > 0 Then
                        EditSE("Surname_id", 0, Commitment_Location)
                        EditSE("Commitment_id", 0, commitment_id)
                        EditSE("Commitment_Person_id", 0, Get_Correct_Person_id(CInt(Val(New_Data(27)))))
                        ' Stores the raw value of field 2, not the mapped type. For example, a
                        ' field of "5" gives group 5, while Commitment_Type gets
                        ' Get_Commitment_List_Record_Setup_id(5).
                        EditSE("Commitment_group_id", 0, Val(New_Data(2)))
                        If Len(New_Data(23)) > 0 Then
                            Comm_date = Go_Fix_Date(New_Data(23))
                            EditSE("Record_Date", 0, Comm_date)
                        Else
                            EditSE("Record_Date", 0, "")
                        End If
                    Else
                        ' An existing link whose surname id maps to 0 or less is removed.
                        DeleteAllRowsSE()
                    End If
                    ' Both the edit and the delete paths need saving.
                    Saved = -1
                Else
                    If Commitment_Location > 0 Then
                        AddRowSE()
                        RowDataSE("Surname_id", Commitment_Location)
                        RowDataSE("Commitment_id", commitment_id)
                        RowDataSE("Commitment_Person_id", Get_Correct_Person_id(CInt(Val(New_Data(27)))))
                        RowDataSE("Commitment_group_id", Val(New_Data(2)))
                        If Len(New_Data(23)) > 0 Then
                            Comm_date = Go_Fix_Date(New_Data(23))
                            RowDataSE("Record_Date", Comm_date)
                        Else
                            RowDataSE("Record_Date", "")
                        End If
                        UpdateRowSE()
                        ' A link row is added only when none existed and the surname id is valid,
                        ' so Saved stays 0 otherwise.
                        Saved = -1
                    End If
                End If
            Catch ex As Exception
                Error_Record(246, ex)
            End Try
            ' With no link before or after, there is nothing to save and the second save is
            ' skipped.
            If Saved = -1 Then
                Try
                    SaveSE()
                Catch ex As Exception
                    Error_Record(247, ex)
                End Try
            End If
            ' Recorded even if saves were logged as failed, as long as the outer handler was not
            ' reached.
            Process_Records(Process_postion) = "Registry Commitment - Updated by " & User_Name
            Process_postion += 1
        Catch ex As Exception
            Error_Record(248, ex)
        End Try
    End Sub

End Module
