''' <summary>
''' Applies weekly-project changes from an unpacked update file, one per line, splitting fields on ☺
''' into the shared New_Data array. The first field selects the action: 1–3 edit, delete or add a
''' tbl_Weekly_project row, and 4–6 and 7–9 do the same for tbl_weekly_group rows of group_type 1
''' and 2 under a project; other values are skipped. Incoming ids are mapped through
''' Get_Correct_Weekly_Setup_id or Get_Correct_Weekly_Sub_Setup_id. An add runs only when
''' get_unique_id returns -1, then hands the new and incoming ids to an Update_ call. Errors inside
''' an action log its code and the loop continues; others log 632 and stop before the progress
''' entry.
''' </summary>
Module Weekly_Setup

    Public Sub Check_Weekly_Setup(User_Name As String, File_Name As String)
        Dim a As Integer
        Dim Reader As IO.StreamReader = Nothing
        Try
            OpenSE("tbl_Weekly_project")

            Reader = New IO.StreamReader(Update_Unpack_Folder & File_Name)
            Do While Reader.Peek <> -1
                New_Data = Reader.ReadLine.Split(CType("☺", Char()))
                Select Case Val(New_Data(0))
                    Case 1 'weekly edit
                        OpenSE("tbl_Weekly_project")
                        For x = 0 To MaxRowSE
                            Try
                                If ViewSE("Weekly_project_id", x) = Get_Correct_Weekly_Setup_id(Val(New_Data(1))) Then
                                    EditSE("Weekly_project", x, New_Data(2))
                                    EditSE("Position1", x, Val(New_Data(3)))
                                    Exit For
                                End If
                            Catch ex As Exception
                                Error_Record(623, ex)
                            End Try
                        Next
                        SaveSE()
                    Case 2 'weekly delete
                        OpenSE("tbl_Weekly_project")
                        For x = 0 To MaxRowSE
                            Try
                                If ViewSE("Weekly_project_id", x) = Get_Correct_Weekly_Setup_id(Val(New_Data(1))) Then
                                    DeleteRowSE(x)
                                    SaveSE()
                                    Exit For
                                End If
                            Catch ex As Exception
                                Error_Record(624, ex)
                            End Try
                        Next
                    Case 3 ' weekly add
                        OpenSE("tbl_Weekly_project")
                        Try
                            If get_unique_id(a, 17) = -1 Then
                                AddRowSE()
                                RowDataSE("Weekly_project", New_Data(2))
                                RowDataSE("Weekly_project_id", a)
                                RowDataSE("Position1", Val(New_Data(3)))
                                UpdateRowSE()
                                Update_Weekly_Setup_two_id(a, Val(New_Data(1)))
                                SaveSE()
                            End If
                        Catch ex As Exception
                            Error_Record(625, ex)
                        End Try

                    Case 4 'actions/milestones edit
                        Dim project_id As Integer = Get_Correct_Weekly_Setup_id(Val(New_Data(1)))
                        OpenSE("SELECT * FROM [tbl_weekly_group] WHERE [weekly_project_id]=" & project_id & "AND [group_type]=1;")
                        For d = 0 To MaxRowSE
                            Try
                                If ViewSE("group_id", d) = Get_Correct_Weekly_Sub_Setup_id(Val(New_Data(2))) Then
                                    EditSE("group1", d, New_Data(3))
                                    EditSE("Position1", d, Val(New_Data(4)))
                                    Exit For
                                End If
                            Catch ex As Exception
                                Error_Record(626, ex)
                            End Try
                        Next
                        SaveSE()
                    Case 5 'action/milestones delete
                        Dim project_id As Integer = Get_Correct_Weekly_Setup_id(Val(New_Data(1)))
                        OpenSE("SELECT * FROM [tbl_weekly_group] WHERE [weekly_project_id]=" & project_id & "AND [group_type]=1;")
                        For d = 0 To MaxRowSE
                            Try
                                If ViewSE("group_id", d) = Get_Correct_Weekly_Sub_Setup_id(Val(New_Data(2))) Then
                                    DeleteRowSE(d)
                                    SaveSE()
                                    Exit For
                                End If
                            Catch ex As Exception
                                Error_Record(627, ex)
                            End Try
                        Next
                    Case 6 'action/milestones add
                        Dim project_id As Integer = Get_Correct_Weekly_Setup_id(Val(New_Data(1)))
                        OpenSE("SELECT * FROM [tbl_weekly_group] WHERE [weekly_project_id]=" & project_id & "AND [group_type]=1;")
                        Try
                            If get_unique_id(a, 18) = -1 Then
                                AddRowSE()
                                RowDataSE("group1", New_Data(3))
                                RowDataSE("group_id", a)
                                RowDataSE("group_type", 1)
                                RowDataSE("Position1", Val(New_Data(4)))
                                RowDataSE("weekly_project_id", project_id)
                                UpdateRowSE()
                                Update_Weekly_Sub_Setup_two_id(a, Val(New_Data(2)))
                                SaveSE()
                            End If
                        Catch ex As Exception
                            Error_Record(628, ex)
                        End Try
                    Case 7 'new connection edit
                        Dim project_id As Integer = Get_Correct_Weekly_Setup_id(Val(New_Data(1)))
                        OpenSE("SELECT * FROM [tbl_weekly_group] WHERE [weekly_project_id]=" & project_id & "AND [group_type]=2;")
                        For d = 0 To MaxRowSE
                            Try
                                If ViewSE("group_id", d) = Get_Correct_Weekly_Sub_Setup_id(Val(New_Data(2))) Then
                                    EditSE("group1", d, New_Data(3))
                                    EditSE("Position1", d, Val(New_Data(4)))
                                    Exit For
                                End If
                            Catch ex As Exception
                                Error_Record(629, ex)
                            End Try
                        Next
                        SaveSE()
                    Case 8 'new connection delete
                        Dim project_id As Integer = Get_Correct_Weekly_Setup_id(Val(New_Data(1)))
                        OpenSE("SELECT * FROM [tbl_weekly_group] WHERE [weekly_project_id]=" & project_id & "AND [group_type]=2;")
                        For d = 0 To MaxRowSE
                            Try
                                If ViewSE("group_id", d) = Get_Correct_Weekly_Sub_Setup_id(Val(New_Data(2))) Then
                                    DeleteRowSE(d)
                                    SaveSE()
                                    Exit For
                                End If
                            Catch ex As Exception
                                Error_Record(630, ex)
                            End Try
                        Next
                    Case 9 'new connection add
                        Dim project_id As Integer = Get_Correct_Weekly_Setup_id(Val(New_Data(1)))
                        OpenSE("SELECT * FROM [tbl_weekly_group] WHERE [weekly_project_id]=" & project_id & "AND [group_type]=2;")
                        Try
                            If get_unique_id(a, 18) = -1 Then
                                AddRowSE()
                                RowDataSE("group1", New_Data(3))
                                RowDataSE("group_id", a)
                                RowDataSE("group_type", 2)
                                RowDataSE("Position1", Val(New_Data(4)))
                                RowDataSE("weekly_project_id", project_id)
                                UpdateRowSE()
                                Update_Weekly_Sub_Setup_two_id(a, Val(New_Data(2)))
                                SaveSE()
                            End If
                        Catch ex As Exception
                            Error_Record(631, ex)
                        End Try
                End Select
            Loop
            Reader.Close()
            Reader.Dispose()

            Process_Records(Process_postion) = "Weekly Records - Updated by " & User_Name
            Process_postion += 1
        Catch ex As Exception
            Error_Record(632, ex)
            If Reader IsNot Nothing Then Reader.Dispose()
        End Try
    End Sub


End Module
