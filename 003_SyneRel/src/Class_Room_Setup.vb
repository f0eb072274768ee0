''' <summary>
''' Applies a file of department and class changes to Tbl_Sign_Department and tbl_Sign_Class. Each
''' line is split on ☺, and field 0 chooses the action: 1 to 3 edit, delete or add a department, and
''' 4 to 6 do the same for a class within a department. Incoming ids in fields 1 and 2 are
''' translated to local ids through Get_Department_Record_Setup_id and Get_Class_Record_Setup_id
''' before rows are matched. Newly added rows have their new id paired with the incoming id. When
''' the file finishes, a status line naming the user is added to Process_Records unless the same
''' line is already there.
''' </summary>
Module Class_Room_Setup

    Sub Check_Class_Setup(User_Name As String, File_Name As String)

        Try

            Dim Temp_Department_id As Integer

            Dim Temp_unique_id As Integer

            ' Each case reopens the table or query it needs, so this opening is replaced before
            ' any row is read.
            OpenSE("Tbl_Sign_Department")

            Using local_MyFile As New System.IO.StreamReader(Update_Unpack_Folder & File_Name)

            'loop around the file until line is nothing 
            While local_MyFile.Peek <> -1

                ' There is no handler per line here. A failure outside the inner Try blocks, such
                ' as a short line reaching the lookups in cases 4 to 6, ends the whole file at
                ' 1017 and skips the status line.
                New_Data = local_MyFile.ReadLine.Split("☺")

                ' A blank line splits into one empty field, which Val reads as 0. It matches no
                ' case and is ignored.
                Select Case Val(New_Data(0))

                    Case 1

                        OpenSE("Tbl_Sign_Department")

                        For rows = 0 To MaxRowSE

                            Try

                                ' Department fields are 1 the incoming id, 2 the name, 3 the
                                ' position and 4 the admin password. The id lookup is evaluated
                                ' again for every row scanned.
                                If ViewSE("Department_id", rows) = Get_Department_Record_Setup_id(Val(New_Data(1))) Then

                                    EditSE("Department", rows, New_Data(2))
                                    EditSE("Admin_password", rows, New_Data(4))
                                    EditSE("Position1", rows, Val(New_Data(3)))

                                    Exit For

                                End If

                            Catch ex As Exception

                                Error_Record(1011, ex)

                            End Try

                        Next

                        ' Saved once after the scan, whether or not a row matched.
                        SaveSE()

                    Case 2


                        OpenSE("Tbl_Sign_Department")

                        For rows = 0 To MaxRowSE

                            Try

                                If ViewSE("Department_id", rows) = Get_Department_Record_Setup_id(Val(New_Data(1))) Then

                                    DeleteRowSE(rows)
                                    SaveSE()

                                    Exit For

                                End If

                            Catch ex As Exception

                                Error_Record(1012, ex)

                            End Try

                        Next

                    Case 3

                        OpenSE("Tbl_Sign_Department")

                        Try

                            ' get_unique_id with 86 supplies the new department id. When it
                            ' doesn't return -1, nothing is added for this line.
                            If get_unique_id(Temp_unique_id, 86) = -1 Then

                                AddRowSE()
                                RowDataSE("Department", New_Data(2))
                                RowDataSE("Department_id", Temp_unique_id)
                                RowDataSE("Admin_password", New_Data(4))
                                RowDataSE("Position1", Val(New_Data(3)))
                                UpdateRowSE()

                                ' Pairs the new local id with the incoming id in field 1 before
                                ' the table is saved.
                                Update_Department_Setup_two_id(Temp_unique_id, Val(New_Data(1)))

                                'save the read-me table
                                SaveSE()

                            End If

                        Catch ex As Exception

                            Error_Record(1013, ex)

                        End Try

                    Case 4


                        ' Class fields are 1 the incoming department id, 2 the incoming class id,
                        ' 3 the class name and 4 the position. The query is limited to classes of
                        ' that department, so a class filed under another department is never
                        ' matched.
                        Temp_Department_id = Get_Department_Record_Setup_id(Val(New_Data(1)))

                        OpenSE("SELECT * FROM [tbl_Sign_Class] " &
                               "WHERE [Department_id]=" & Temp_Department_id & ";")

                        For rows = 0 To MaxRowSE

                            Try

                                If ViewSE("Class_id", rows) = Get_Class_Record_Setup_id(Val(New_Data(2))) Then

                                    EditSE("Class_G", rows, New_Data(3))
                                    EditSE("Position1", rows, Val(New_Data(4)))

                                    Exit For

                                End If

                            Catch ex As Exception

                                Error_Record(1014, ex)

                            End Try

                        Next

                        ' As in case 1, saved once after the scan even when no class matched.
                        SaveSE()

                    Case 5

                        Temp_Department_id = Get_Department_Record_Setup_id(Val(New_Data(1)))

                        OpenSE("SELECT * FROM [tbl_Sign_Class] " &
                               "WHERE [Department_id]=" & Temp_Department_id & ";")

                        For rows = 0 To MaxRowSE

                            Try

                                If ViewSE("Class_id", rows) = Get_Class_Record_Setup_id(Val(New_Data(2))) Then

                                    DeleteRowSE(rows)
                                    SaveSE()

                                    Exit For

                                End If

                            Catch ex As Exception

                                Error_Record(1015, ex)

                            End Try

                        Next

                    Case 6

                        Temp_Department_id = Get_Department_Record_Setup_id(Val(New_Data(1)))

                        OpenSE("SELECT * FROM [tbl_Sign_Class] " &
                               "WHERE [Department_id]=" & Temp_Department_id & ";")

                        Try

                            ' get_unique_id with 87 supplies the class id. The row stores the
                            ' local department id from the lookup above, not the incoming one.
                            If get_unique_id(Temp_unique_id, 87) = -1 Then

                                AddRowSE()
                                RowDataSE("Class_G", New_Data(3))
                                RowDataSE("Class_id", Temp_unique_id)
                                RowDataSE("Position1", Val(New_Data(4)))
                                RowDataSE("Department_id", Temp_Department_id)
                                UpdateRowSE()

                                Update_Class_Setup_two_id(Temp_unique_id, Val(New_Data(2)))

                                'save the read-me table
                                SaveSE()

                            End If

                        Catch ex As Exception

                            Error_Record(1016, ex)

                        End Try

                End Select


            End While

            ' The Using block would also dispose the reader when it ends. These calls close it
            ' before the status message is recorded.
            local_MyFile.Close()
            local_MyFile.Dispose()

            End Using

            ' Skipped if any earlier step threw to the outer handler, and the same message is
            ' never stored twice.
            Check_For_Duplicate_Message("Class Management Setup - Updated by " & User_Name)

        Catch ex As Exception

            Error_Record(1017, ex)

        End Try

    End Sub

End Module
