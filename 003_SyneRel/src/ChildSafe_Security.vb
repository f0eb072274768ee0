''' <summary>
''' Replays a ☺-separated change file from the unpack folder into the archive table through the SE
''' helpers. A code 1 line gets a new id, adds an archive row with the name and time, and links that
''' id to the line's index. A code 2 line finds the archived row through that index and sets its
''' exit time. Each line is handled in its own error handler, so a bad line is logged and the rest
''' still run.
''' </summary>
Module ChildSafe_Security
    Public Sub Check_CarePlus_Security(ByVal User_Name As String,
                                       ByVal File_Name As String)

        Dim s As New IO.StreamReader(Update_Unpack_Folder & File_Name)
        Dim change_id As Integer
        Dim change_desc As String
        Dim change_index As Integer
        Dim change_time As Date
        Dim unique_id As Integer
        While s.Peek <> -1
            Try
                New_Data = s.ReadLine.Split("☺"c)
                ' Val gives 0 for non-numeric text, which matches no Case, so the line is ignored.
                change_id = Val(New_Data(0))
                change_desc = New_Data(1)
                change_index = Val(New_Data(2))
                Try
                    ' A bad date is logged and the line is skipped.
                    change_time = CDate(New_Data(3))
                Catch ex As Exception
                    Error_Record(128, ex)
                    Continue While
                End Try
                Select Case change_id
                    'Item Added
                    Case 1
                        ' If no id comes back, the reader is closed and the update stops without
                        ' writing a process record.
                        If get_unique_id(unique_id, 49) = 0 Then
                            s.Close()
                            s.Dispose()
                            Exit Sub
                        End If
                        OpenSE("tbl_careplus_security_archive")
                        AddRowSE()
                        RowDataSE("user_name", change_desc)
                        RowDataSE("entered", change_time)
                        RowDataSE("security_id", unique_id)
                        UpdateRowSE()
                        SaveSE()
                        Update_Careplus_Security_Setup_two_id(unique_id, change_index)
                    Case 2
                        OpenSE("SELECT * FROM [tbl_careplus_security_archive] WHERE [security_id] = " & Get_Correct_Careplus_Security_Setup_id(change_index) & ";")
                        ' The exit time is only written when the query returned a row.
                        If MaxRowSE > -1 Then
                            EditSE("Exit", 0, change_time)
                            SaveSE()
                        End If
                End Select
            Catch ex As Exception
                ' Catches other per-line failures, such as a line with too few fields.
                Error_Record(129, ex)
            End Try
        End While
        s.Close()
        s.Dispose()
        Process_Records(Process_postion) = "Child Safe Security for Accessing Child Safe Updated - Updated by " & User_Name
        ' Advancing the position makes the next process message use the next slot.
        Process_postion += 1

    End Sub

End Module
