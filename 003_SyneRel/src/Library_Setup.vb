''' <summary>
''' Applies a file of library setup changes to the local library tables, one record per line with
''' fields split on the ☺ character. Check_Library_Setup reads each line, stores its first field in
''' the module-level Current_Function (1 edit, 2 delete, 3 add) and uses its second field to choose
''' the project, resource or category handler. Every handler reads the shared New_Data array rather
''' than taking parameters. Current_Function and New_Data must therefore both be set before any
''' handler is called.
''' </summary>
Module Library_Setup
    ''' <summary>
    ''' Shared by the reader loop and the three handlers. Any value other than 1, 2 or 3 makes a
    ''' handler compute its id and then do nothing.
    ''' </summary>
    Dim Current_Function As Integer
    Public Sub Check_Library_Setup(User_Name As String, File_Name As String)
        Try
            Dim MyFile As New System.IO.StreamReader(Update_Unpack_Folder & File_Name)
            ' Peek returns -1 at end of file, so the loop stops before reading past the last line.
            Do While MyFile.Peek <> -1
                ' Errors are caught for each line, so a bad line is logged and the following lines
                ' are still processed.
                Try
                    New_Data = MyFile.ReadLine.Split("☺")
                    Current_Function = Val(New_Data(0))
                    ' Val turns non-numeric text into 0, so such a line goes to the project
                    ' handler, and values outside 0 to 2 match no case and the line is ignored.
                    ' For example, "3☺2☺..." sets Current_Function to 3 and adds a category.
                    Select Case CInt(Val(New_Data(1)))
                        Case 0
                            Update_Library_Project()
                        Case 1
                            Update_Library_Resource()
                        Case 2
                            Update_Library_Category()
                    End Select
                Catch ex As Exception
                    Error_Record(224, ex)
                End Try
            Loop
            MyFile.Close()
            MyFile.Dispose()
            ' The summary entry is written only when the file was read without an outer error.
            ' Process_postion then advances so the next update writes to the next slot.
            Process_Records(Process_postion) = "Library Setup - Updated by " & User_Name
            Process_postion = Process_postion + 1
        Catch ex As Exception
            Error_Record(225, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Field 2 holds the incoming category id, which Get_Library_Catagory_id turns into the local
    ''' catagory_id before any action is taken.
    ''' </summary>
    Public Sub Update_Library_Category()
        Try
            Dim Library_Category_id As Integer = Get_Library_Catagory_id(Val(New_Data(2)))
            Select Case Current_Function
                Case 1
                    ' For an edit, field 3 is the name, field 4 the position and field 5 the
                    ' incoming library id. Only rows of that library are loaded, and only the
                    ' first row with a matching catagory_id is changed.
                    OpenSE("SELECT * FROM [tbl_library_catagory] WHERE [library_id]=" & Get_Library_Project_id(Val(New_Data(5))) & ";")
                    For RT = 0 To MaxRowSE
                        Try
                            If ViewSE("catagory_id", RT) = Library_Category_id Then
                                EditSE("catagory", RT, New_Data(3))
                                EditSE("Position1", RT, Val(New_Data(4)))
                                SaveSE()
                                Exit For
                            End If
                        Catch ex As Exception
                            Error_Record(226, ex)
                        End Try
                    Next RT
                Case 2
                    ' A delete record carries no name or position, so its library id sits in field
                    ' 3 instead.
                    OpenSE("SELECT * FROM [tbl_library_catagory] WHERE [library_id]=" & Get_Library_Project_id(Val(New_Data(3))) & ";")
                    For RT = 0 To MaxRowSE
                        Try
                            If ViewSE("catagory_id", RT) = Library_Category_id Then
                                DeleteRowSE(RT)
                                SaveSE()
                                Exit For
                            End If
                        Catch ex As Exception
                            Error_Record(227, ex)
                        End Try
                    Next RT
                Case 3
                    Dim Found As Integer
                    Try
                        OpenSE("tbl_library_catagory")
                        ' A row is added only when get_unique_id returns -1. Any other result
                        ' leaves the table unchanged and records no id link.
                        If get_unique_id(Found, 53) = -1 Then
                            AddRowSE()
                            RowDataSE("catagory", New_Data(3))
                            RowDataSE("Position1", Val(New_Data(4)))
                            RowDataSE("catagory_id", Found)
                            RowDataSE("library_id", Get_Library_Project_id(Val(New_Data(5))))
                            UpdateRowSE()
                            SaveSE()
                            ' Links the new local id to the incoming id from field 2.
                            Update_Library_Catagory_two_id(Found, Val(New_Data(2)))
                        End If
                    Catch ex As Exception
                        Error_Record(228, ex)
                    End Try
            End Select
        Catch ex As Exception
            Error_Record(229, ex)
        End Try
    End Sub

    Public Sub Update_Library_Resource()
        Try
            ' Follows the category pattern, with field 2 holding the incoming resource id.
            Dim Library_Resource_id As Integer = Get_Library_Resource_id(Val(New_Data(2)))
            Select Case Current_Function
                Case 1
                    ' Edit records hold the borrowing period in field 5 and the library id in
                    ' field 6. Add records below use field 5 for the library and field 6 for the
                    ' borrowing period.
                    OpenSE("SELECT * FROM [tbl_library_resource] WHERE [library_id]=" & Get_Library_Project_id(Val(New_Data(6))) & ";")
                    For RT = 0 To MaxRowSE
                        Try
                            If ViewSE("resource_id", RT) = Library_Resource_id Then
                                EditSE("resource", RT, New_Data(3))
                                EditSE("Position1", RT, Val(New_Data(4)))
                                EditSE("borrowing_period", RT, Val(New_Data(5)))
                                SaveSE()
                                Exit For
                            End If
                        Catch ex As Exception
                            Error_Record(230, ex)
                        End Try
                    Next RT
                Case 2
                    ' As with categories, a delete record carries its library id in field 3.
                    OpenSE("SELECT * FROM [tbl_library_resource] WHERE [library_id]=" & Get_Library_Project_id(Val(New_Data(3))) & ";")
                    For RT = 0 To MaxRowSE
                        Try
                            If ViewSE("resource_id", RT) = Library_Resource_id Then
                                DeleteRowSE(RT)
                                SaveSE()
                                Exit For
                            End If
                        Catch ex As Exception
                            Error_Record(231, ex)
                        End Try
                    Next RT
                Case 3
                    Dim Found As Integer
                    Try
                        OpenSE("tbl_library_resource")
                        ' The same -1 success test applies here, with 52 passed as the second
                        ' argument instead of 53.
                        If get_unique_id(Found, 52) = -1 Then
                            AddRowSE()
                            RowDataSE("resource", New_Data(3))
                            RowDataSE("Position1", Val(New_Data(4)))
                            RowDataSE("resource_id", Found)
                            RowDataSE("library_id", Get_Library_Project_id(Val(New_Data(5))))
                            RowDataSE("borrowing_period", Val(New_Data(6)))
                            UpdateRowSE()
                            SaveSE()
                            ' Links the new local resource id to the incoming id from field 2.
                            Update_Library_Resource_two_id(Found, Val(New_Data(2)))
                        End If
                    Catch ex As Exception
                        Error_Record(232, ex)
                    End Try
            End Select
        Catch ex As Exception
            Error_Record(233, ex)
        End Try
    End Sub

    Public Sub Update_Library_Project()
        Try
            ' The whole tbl_library_name table is opened once before the action is chosen, whereas
            ' the resource and category handlers load only the rows of one library.
            Dim Library_id As Integer = Get_Library_Project_id(Val(New_Data(2)))
            OpenSE("tbl_library_name")
            Select Case Current_Function
                Case 1
                    For RT = 0 To MaxRowSE
                        Try
                            If ViewSE("library_id", RT) = Library_id Then
                                EditSE("library_name", RT, New_Data(3))
                                EditSE("Position1", RT, Val(New_Data(4)))
                                ' Field 5 is the borrow amount for both edit and add records.
                                EditSE("borrow_amount", RT, Val(New_Data(5)))
                                SaveSE()
                                Exit For
                            End If
                        Catch ex As Exception
                            Error_Record(234, ex)
                        End Try
                    Next RT
                Case 2
                    For RT = 0 To MaxRowSE
                        Try
                            If ViewSE("library_id", RT) = Library_id Then
                                DeleteRowSE(RT)
                                SaveSE()
                                Exit For
                            End If
                        Catch ex As Exception
                            Error_Record(235, ex)
                        End Try
                    Next RT
                Case 3
                    Dim Found As Integer
                    Try
                        ' Unlike the other two handlers, this one does not reopen the table before
                        ' adding; it relies on the table opened above.
                        If get_unique_id(Found, 51) = -1 Then
                            AddRowSE()
                            RowDataSE("library_name", New_Data(3))
                            RowDataSE("Position1", Val(New_Data(4)))
                            RowDataSE("library_id", Found)
                            RowDataSE("borrow_amount", Val(New_Data(5)))
                            UpdateRowSE()
                            SaveSE()
                            ' Links the new local library id to the incoming id from field 2.
                            Update_Library_Project_two_id(Found, Val(New_Data(2)))
                        End If
                    Catch ex As Exception
                        Error_Record(236, ex)
                    End Try
            End Select
        Catch ex As Exception
            Error_Record(237, ex)
        End Try
    End Sub

End Module
