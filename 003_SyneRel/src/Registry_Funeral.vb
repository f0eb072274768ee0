' Applies funeral registry updates from unpacked files to the local database. One routine inserts
' or edits a funeral row and its family link from a ☺-separated first line. The other deletes the
' funeral rows, family links and locks for ids listed one per line. Both read from
' Update_Unpack_Folder and work through the shared SE helpers: OpenSE selects the working rows,
' MaxRowSE above -1 is taken as rows found, and SaveSE is called after each set of changes. Each
' routine writes a line naming the user into Process_Records at Process_postion and advances it,
' but only when no outer exception occurs; errors go to Error_Record with a distinct number.
Imports System.IO
Module Registry_Funeral


    ' A / Registry Funeral

    ' A / 1
    Sub Check_Registry_Funeral_Commitment(ByVal User_Name As String, ByVal File_Name As String)
        ' Reads a file whose first line holds ☺-separated fields and whose remaining lines are the
        ' notes. It then adds a new funeral row or edits the first row that matches the mapped id,
        ' saves, and brings the family link row for that funeral into line with field 28. Field 0
        ' equal to -1 forces a new row.
        Try
            ' Dummy marks the first line: it starts at 0 and becomes -1 once that line has been
            ' taken.
            Dim Dummy As Integer
            Dim Load_String As String
            Dim First_Line_Load_String As String

            Dim Found_Entry As Boolean

            Dim Funeral_Record_Setup_id As Integer
            Dim Love_Another_id As Integer
            Dim Unique_id As Integer

            Dim Obj_Dummy As Object

            ' Save_id becomes -1 only when the link table was changed, so the second SaveSE runs
            ' only then.
            Dim Save_id As Integer

            ' Load the File

            Load_String = ""
            First_Line_Load_String = ""

            Dim STR As StreamReader = New StreamReader(Update_Unpack_Folder & File_Name)
            ' Every line after the first is followed by Carriage_R, so three note lines give three
            ' Carriage_R; a one-line file leaves Load_String empty and Notes blank.
            Do While STR.Peek <> -1
                If Dummy = 0 Then
                    Dummy = -1
                    First_Line_Load_String = STR.ReadLine
                Else
                    Load_String = Load_String & STR.ReadLine & Carriage_R
                End If
            Loop
            STR.Close()
            STR.Dispose()

            ' New_Data is read up to index 29 below, so a first line with fewer fields runs out of
            ' range, the outer Catch logs 250, and no Process_Records line is written.
            New_Data = First_Line_Load_String.Split("☺")

            ' Open the Database Table

            If Val(New_Data(0)) = -1 Then
                OpenSE("Tbl_Registry_Funeral_Table")
                Found_Entry = True
            Else
                ' Field 1 carries the incoming funeral id, and Get_Funeral_Record_Setup_id turns
                ' it into the local Funeral_Record_id used in the query.
                Funeral_Record_Setup_id = Get_Funeral_Record_Setup_id(Val(New_Data(1)))
                OpenSE("SELECT * FROM [Tbl_Registry_Funeral_Table] WHERE [Funeral_Record_id] = " & Funeral_Record_Setup_id & ";")

                If MaxRowSE > -1 Then
                    Found_Entry = False
                Else
                    Found_Entry = True
                End If
            End If

            If Found_Entry = True Then
                ' Create a new entry
                ' Get a new unique id

                If get_unique_id(Unique_id, 75) = -1 Then
                    Funeral_Record_Setup_id = Unique_id
                    Update_Funeral_Record_two_id(Unique_id, Val(New_Data(1)))

                    AddRowSE()
                    RowDataSE("Funeral_Record_id", Funeral_Record_Setup_id)
                    RowDataSE("Surname", New_Data(2))
                    RowDataSE("Given", New_Data(3))
                    ' Each foreign key arrives as an incoming id and is mapped to a local id
                    ' through its own Get_..._Setup_id helper before it is stored.
                    RowDataSE("Location_id", Get_Location_Record_Setup_id(Val(New_Data(4))))
                    RowDataSE("Officating_id", Get_Officiating_Record_Setup_id(Val(New_Data(5))))
                    RowDataSE("Funeral_Directors_Id", Get_Director_Record_Setup_id(Val(New_Data(6))))
                    RowDataSE("Suburb_id", Get_Suburb_Record_Setup_id(Val(New_Data(7))))
                    RowDataSE("Certificate_Number", New_Data(8))
                    RowDataSE("Preffered_Name", New_Data(9))
                    RowDataSE("Middle_Name", New_Data(10))
                    RowDataSE("Title", New_Data(11))

                    ' A blank date is stored as an empty string and is not passed to Go_Fix_Date;
                    ' the same holds for fields 13 and 14.
                    If Len(New_Data(12)) > 0 Then
                        Obj_Dummy = Go_Fix_Date(New_Data(12))
                        RowDataSE("BirthDate", Obj_Dummy)
                    Else
                        RowDataSE("BirthDate", "")
                    End If

                    If Len(New_Data(13)) > 0 Then
                        Obj_Dummy = Go_Fix_Date(New_Data(13))
                        RowDataSE("Passed_Away", Obj_Dummy)
                    Else
                        RowDataSE("Passed_Away", "")
                    End If

                    If Len(New_Data(14)) > 0 Then
                        Obj_Dummy = Go_Fix_Date(New_Data(14))
                        RowDataSE("Funeral_Date", Obj_Dummy)
                    Else
                        RowDataSE("Funeral_Date", "")
                    End If

                    ' Val turns field 15 into a number, so a blank or text value stores 0.
                    RowDataSE("Burial_Cremated", Val(New_Data(15)))
                    RowDataSE("Interment_id", Get_Interment_Record_Setup_id(Val(New_Data(16))))

                    RowDataSE("Relationship", New_Data(17))
                    RowDataSE("Rel_Surname", New_Data(18))
                    RowDataSE("Rel_Given", New_Data(19))
                    RowDataSE("Rel_Title", New_Data(20))

                    RowDataSE("Street1", New_Data(21))
                    RowDataSE("Street2", New_Data(22))
                    RowDataSE("Post_Code", New_Data(23))
                    RowDataSE("State", New_Data(24))

                    RowDataSE("Phone", New_Data(25))
                    RowDataSE("Mobile", New_Data(26))
                    RowDataSE("Email", New_Data(27))

                    ' Notes take the whole remainder of the file, not a field of the first line.
                    RowDataSE("Notes", Load_String)

                    UpdateRowSE()
                End If
            Else
                ' Edit exist entry

                EditSE("Surname", 0, New_Data(2))
                EditSE("Given", 0, New_Data(3))
                EditSE("Location_id", 0, Get_Location_Record_Setup_id(Val(New_Data(4))))
                EditSE("Officating_id", 0, Get_Officiating_Record_Setup_id(Val(New_Data(5))))
                EditSE("Funeral_Directors_Id", 0, Get_Director_Record_Setup_id(Val(New_Data(6))))
                EditSE("Suburb_id", 0, Get_Suburb_Record_Setup_id(Val(New_Data(7))))

                EditSE("Certificate_Number", 0, New_Data(8))
                EditSE("Preffered_Name", 0, New_Data(9))
                EditSE("Middle_Name", 0, New_Data(10))
                EditSE("Title", 0, New_Data(11))

                If Len(New_Data(12)) > 0 Then
                    Obj_Dummy = Go_Fix_Date(New_Data(12))
                    EditSE("BirthDate", 0, Obj_Dummy)
                Else
                    EditSE("BirthDate", 0, "")
                End If

                If Len(New_Data(13)) > 0 Then
                    Obj_Dummy = Go_Fix_Date(New_Data(13))
                    EditSE("Passed_Away", 0, Obj_Dummy)
                Else
                    EditSE("Passed_Away", 0, "")
                End If

                If Len(New_Data(14)) > 0 Then
                    Obj_Dummy = Go_Fix_Date(New_Data(14))
                    EditSE("Funeral_Date", 0, Obj_Dummy)
                Else
                    EditSE("Funeral_Date", 0, "")
                End If

                EditSE("Burial_Cremated", 0, Val(New_Data(15)))
                EditSE("Interment_id", 0, Get_Interment_Record_Setup_id(Val(New_Data(16))))

                EditSE("Relationship", 0, New_Data(17))
                EditSE("Rel_Surname", 0, New_Data(18))
                EditSE("Rel_Given", 0, New_Data(19))
                EditSE("Rel_Title", 0, New_Data(20))

                EditSE("Street1", 0, New_Data(21))
                EditSE("Street2", 0, New_Data(22))
                EditSE("Post_Code", 0, New_Data(23))
                EditSE("State", 0, New_Data(24))

                EditSE("Phone", 0, New_Data(25))
                EditSE("Mobile", 0, New_Data(26))
                EditSE("Email", 0, New_Data(27))

                EditSE("Notes", 0, Load_String)
            End If

            ' One SaveSE covers both the add path and the edit path.
            SaveSE()

            ' Do Table Links

            Try
                ' This step has its own Try, so a failure here is logged as 249, the funeral row
                ' saved above stays, and the Process_Records line is still written.
                OpenSE("SELECT * FROM [Tbl_Registry_Family_Link] WHERE [funeral_id] = " & Funeral_Record_Setup_id & ";")

                ' A mapped surname id of 0 or less means no link: an existing link is deleted, and
                ' no link is added.
                Love_Another_id = Get_Correct_Surname_id(Val(New_Data(28)))

                ' There are four cases. A link exists and the id is positive: edit row 0. A link
                ' exists and the id is not positive: delete all links for the funeral. No link
                ' exists and the id is positive: add one. No link exists and the id is not
                ' positive: nothing changes and SaveSE is skipped.
                If MaxRowSE > -1 Then
                    If Love_Another_id > 0 Then
                        ' Edit the Record
                        EditSE("Surname_id", 0, Love_Another_id)
                        EditSE("Funeral_id", 0, Funeral_Record_Setup_id)
                        EditSE("Funeral_Person_id", 0, Get_Correct_Person_id(Val(New_Data(29))))

                        ' The link's Record_Date follows the funeral date in field 14.
                        If Len(New_Data(14)) > 0 Then
                            Obj_Dummy = Go_Fix_Date(New_Data(14))
                            EditSE("Record_Date", 0, Obj_Dummy)
                        Else
                            EditSE("Record_Date", 0, "")
                        End If
                    Else
                        DeleteAllRowsSE()
                    End If
                    Save_id = -1
                Else
                    ' Add a record or do nothing
                    If Love_Another_id > 0 Then
                        AddRowSE()
                        RowDataSE("Surname_id", Love_Another_id)
                        RowDataSE("Funeral_id", Funeral_Record_Setup_id)
                        RowDataSE("Funeral_Person_id", Get_Correct_Person_id(Val(New_Data(29))))

                        If Len(New_Data(14)) > 0 Then
                            Obj_Dummy = Go_Fix_Date(New_Data(14))
                            RowDataSE("Record_Date", Obj_Dummy)
                        Else
                            RowDataSE("Record_Date", "")
                        End If

                        UpdateRowSE()
                        Save_id = -1
                    End If
                End If

                If Save_id = -1 Then
                    SaveSE()
                End If
            Catch ex As Exception
                Error_Record(249, ex)
            End Try

            ' Processing Completed

            Process_Records(Process_postion) = "Registry Funeral - Updated by " & User_Name
            ' Advancing Process_postion leaves the next slot for the next routine that reports.
            Process_postion += 1
        Catch ex As Exception
            Error_Record(250, ex)
        End Try
    End Sub

    ' A / 2
    Sub Check_Registry_Funeral_Delete(ByVal User_Name As String, ByVal File_Name As String)
        ' Each line of the file is one Funeral_Record_id. The funeral row, its family links and
        ' its locks are deleted for that id. Each id is mapped to the local id with
        ' Get_Funeral_Record_Setup_id.
        Try
            Dim Funeral_Record_Id As Integer

            ' The reader is opened outside the inner Try, so a missing file goes straight to the
            ' outer Catch as 255 and no Process_Records line is written.
            Dim STR As StreamReader = New StreamReader(Update_Unpack_Folder & File_Name)
            ' An error while reading or mapping a line ends the whole loop as 254, but the reader
            ' is still closed below and the Process_Records line is still written.
            Try
                Do While STR.Peek <> -1
                    ' A blank or non-numeric line gives Val 0, and that id is mapped and queried.
                    Funeral_Record_Id = Get_Funeral_Record_Setup_id(Val(STR.ReadLine))

                    ' Delete the actual record
                    '           [Tbl_Registry_Funeral_Table]

                    Try
                        ' Each table delete has its own Try, so a failure on one table is logged
                        ' with its own number (251, 252 or 253) and the other tables are still
                        ' tried for the same id.
                        OpenSE("SELECT * FROM [Tbl_Registry_Funeral_Table] WHERE [Funeral_Record_id] = " & Funeral_Record_Id & ";")

                        ' SaveSE is called only when rows were found, so an id with nothing stored
                        ' makes no change.
                        If MaxRowSE > -1 Then
                            DeleteAllRowsSE()
                            SaveSE()
                        End If
                    Catch ex As Exception
                        Error_Record(251, ex)
                    End Try

                    ' Delete the associated record if any
                    '           Tbl_Registry_Family_Link
                    '           Tbl_Registry_Funeral_Lock

                    Try
                        OpenSE("SELECT * FROM [Tbl_Registry_Family_Link] WHERE [Funeral_id] = " & Funeral_Record_Id & ";")

                        If MaxRowSE > -1 Then
                            DeleteAllRowsSE()
                            SaveSE()
                        End If
                    Catch ex As Exception
                        Error_Record(252, ex)
                    End Try

                    Try
                        OpenSE("SELECT * FROM [Tbl_Registry_Funeral_Lock] WHERE [Funeral_id] = " & Funeral_Record_Id & ";")

                        If MaxRowSE > -1 Then
                            DeleteAllRowsSE()
                            SaveSE()
                        End If
                    Catch ex As Exception
                        Error_Record(253, ex)
                    End Try

                Loop
            Catch ex As Exception
                Error_Record(254, ex)
            End Try
            STR.Close()
            STR.Dispose()

            ' Processing Completed

            Process_Records(Process_postion) = "Registry Funeral Deleted - Updated by " & User_Name
            ' Reached even after a loop error caught as 254, because that Catch sits inside the
            ' outer Try.
            Process_postion += 1
        Catch ex As Exception
            Error_Record(255, ex)
        End Try
    End Sub

End Module
