''' <summary>
''' Applies a file of asset setup changes to the local category, status and location lists. Each
''' line is split on the ☺ character. Field 0 picks the action (1 edit, 2 delete, 3 add) and field 1
''' picks the list (0 category, 1 status, 2 location). Field 2 is an id that the Get_*_Setup_id
''' lookups turn into a local id, field 3 is the name, field 4 the position, and field 5 a number
''' passed to get_unique_id on add. The chosen list is opened through the shared SE set, the row is
''' matched by that local id, then changed and saved. After the whole file is read, a line naming
''' the user is appended to Process_Records.
''' </summary>
Module Asset_Setup

    Sub Check_Asset_Setup(User_Name As String, File_Name As String)

        Try

            Dim SQL_String As String = ""
            Dim Unique_Id_String As String = ""
            Dim Collumn_Name As String = ""

            Dim Temp_Category_id As Integer

            Dim Temp_process As Integer
            Dim Temp_Type As Integer


            Dim Temp_Unique_id As Integer

            ' The path is Update_Unpack_Folder joined directly to File_Name, so the folder value
            ' must already end with a separator. A missing file drops to the outer handler (1002),
            ' and no Process_Records line is written.
            Dim local_MyFile As New System.IO.StreamReader(Update_Unpack_Folder & File_Name)

            'loop around the file until line is nothing 
            While local_MyFile.Peek <> -1

                ' Each line has its own handler, so a line with too few fields is logged as 1007
                ' and reading carries on with the next line.
                Try

                    New_Data = local_MyFile.ReadLine.Split("☺")

                    ' Val turns text that doesn't start with a number into 0. A blank action field
                    ' therefore selects no action, and a blank type field selects the category
                    ' list.
                    Temp_process = Val(New_Data(0))
                    Temp_Type = Val(New_Data(1))

                    Select Case Temp_Type

                        Case 0

                            SQL_String = "Qry_Asset_Category_list"

                            Unique_Id_String = "Category_id"

                            Collumn_Name = "Category"

                            Temp_Category_id = Get_Asset_Category_Setup_id(Val(New_Data(2)))

                        Case 1

                            SQL_String = "Qry_Asset_Status_List"

                            Unique_Id_String = "Status_id"

                            Collumn_Name = "Status"

                            Temp_Category_id = Get_Asset_Status_Setup_id(Val(New_Data(2)))

                        Case 2

                            SQL_String = "Qry_Asset_Location_list"

                            Unique_Id_String = "Location_id"

                            Collumn_Name = "Location"

                            Temp_Category_id = Get_Asset_Location_Setup_id(Val(New_Data(2)))

                    End Select

                    OpenSE(SQL_String)

                    Select Case Temp_process

                        Case 1

                            ' MaxRowSE is -1 when the query returns no rows, so the scan is
                            ' skipped. Only the first row with the matching id is changed and
                            ' saved before the loop is left.
                            For m = 0 To MaxRowSE

                                ' A failure on one row is logged as 1004, and the scan moves on to
                                ' the next row.
                                Try

                                    If ViewSE(Unique_Id_String, m) = Temp_Category_id Then

                                        EditSE(Collumn_Name, m, New_Data(3))
                                        EditSE("Position1", m, Val(New_Data(4)))
                                        SaveSE()

                                        Exit For
                                    End If

                                Catch ex As Exception

                                    Error_Record(1004, ex)

                                End Try

                            Next

                        Case 2

                            For m = 0 To MaxRowSE

                                Try

                                    If ViewSE(Unique_Id_String, m) = Temp_Category_id Then

                                        ' Only the first matching row is removed, and the change
                                        ' is saved before leaving the loop.
                                        DeleteRowSE(m)
                                        SaveSE()

                                        Exit For
                                    End If

                                Catch ex As Exception

                                    Error_Record(1005, ex)

                                End Try

                            Next

                        Case 3

                            'ok lets do the calculation now for the id number
                            Try

                                ' A new local id is requested from get_unique_id, with field 5 as
                                ' its second argument. The row is added only when the call returns
                                ' -1; otherwise the line changes nothing.
                                If get_unique_id(Temp_Unique_id, Val(New_Data(5))) = -1 Then

                                    AddRowSE()

                                    RowDataSE(Collumn_Name, New_Data(3))
                                    RowDataSE("Position1", Val(New_Data(4)))
                                    RowDataSE(Unique_Id_String, Temp_Unique_id)

                                    UpdateRowSE()

                                    ' The list type decides which Update_*_two_id call receives
                                    ' the new local id together with the id from field 2. SaveSE
                                    ' runs only after that call.
                                    Select Case Temp_Type

                                        Case 0

                                            Update_Asset_Category_two_id(Temp_Unique_id, Val(New_Data(2)))

                                        Case 1

                                            Update_Asset_Status_two_id(Temp_Unique_id, Val(New_Data(2)))

                                        Case 2

                                            Update_Asset_Location_two_id(Temp_Unique_id, Val(New_Data(2)))

                                    End Select

                                    SaveSE()

                                End If

                            Catch ex As Exception

                                Error_Record(1006, ex)

                            End Try

                    End Select


                Catch ex As Exception

                    Error_Record(1007, ex)

                End Try

            End While

            local_MyFile.Close()
            local_MyFile.Dispose()

            ' Appended without checking for an identical existing message, unlike
            ' Check_For_Duplicate_Message. It is reached only when nothing threw to the outer
            ' handler.
            Process_Records(Process_postion) = "Asset Setup - Updated by " & User_Name
            Process_postion = Process_postion + 1

        Catch ex As Exception

            Error_Record(1002, ex)

        End Try

    End Sub

End Module
