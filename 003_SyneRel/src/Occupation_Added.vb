''' <summary>
''' Adds occupations from a change file to tbl_occupation_setup, one per line, with field 0 as the
''' name and field 1 as the file's id. Each new local id is linked to that file id through
''' Update_Occupation_Record_two_id.
''' </summary>
Module Occupation_Added
    Public Sub Check_Occupation_Added_new_Item(User_Name As String, File_Name As String)
        Dim Tbl_id As Integer
        Try
            Dim objReader As New System.IO.StreamReader(Update_Unpack_Folder & File_Name)
            Try
                ' The Try surrounds the whole loop, so an exception on any line stops the rest
                ' from being read; the reader is still closed and the log entry written.
                Do While objReader.Peek() <> -1
                    New_Data = objReader.ReadLine.Split("☺")
                    OpenSE("tbl_occupation_setup")
                    ' A row is added only when get_unique_id returns -1, and the Tbl_id passed to
                    ' it becomes occupation_id.
                    If get_unique_id(Tbl_id, 11) = -1 Then
                        AddRowSE()
                        RowDataSE("occupation", New_Data(0))
                        RowDataSE("occupation_id", Tbl_id)
                        RowDataSE("position1", MaxRowSE + 2)
                        UpdateRowSE() : SaveSE()
                        Call Update_Occupation_Record_two_id(Tbl_id, Val(New_Data(1)))
                    End If
                Loop
            Catch ex As Exception
                Error_Record(179, ex)
            End Try
            objReader.Close() : objReader.Dispose()
            Process_Records(Process_postion) = "A New Occupation Added - Updated by " & User_Name : Process_postion += 1
        Catch ex As Exception
            Error_Record(180, ex)
        End Try
    End Sub
End Module
