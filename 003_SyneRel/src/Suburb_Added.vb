''' <summary>
''' Reads an update file line by line, adds one suburb row per line under a newly obtained id, links
''' that id to the line's third field, and then logs a single progress message for the whole file.
''' </summary>
Module Suburb_Added
    Public Sub Check_Suburb_Added_new_Item(User_Name As String, File_Name As String)
        Dim Pointer As Integer
        Try
            Dim SR As New IO.StreamReader(Update_Unpack_Folder & File_Name)
            Try
                While SR.Peek <> -1
                    New_Data = SR.ReadLine.Split("☺")
                    Call OpenSE("tbl_suburb_setup")
                    ' A row is added only when get_unique_id returns -1; that call also sets
                    ' Pointer, which becomes the new suburb_id.
                    If get_unique_id(Pointer, 12) = -1 Then
                        Call AddRowSE()
                        Call RowDataSE("suburb", New_Data(0))
                        Call RowDataSE("suburb_id", Pointer)
                        Call RowDataSE("postcode", New_Data(1))
                        Call RowDataSE("position1", MaxRowSE + 2)
                        Call UpdateRowSE()
                        Call SaveSE()
                        ' Val turns non-numeric text into 0, so a bad third field links to id 0.
                        Update_Suburb_Record_two_id(Pointer, CInt(Val(New_Data(2))))
                    End If
                End While
            Catch ex As Exception
                ' Any failure ends the loop at that line, but execution continues to close the
                ' reader.
                Call Error_Record(181, ex)
            End Try
            SR.Close()
            SR.Dispose()
            ' Logged even after a caught line error, because the inner handler swallows it.
            Process_Records(Process_postion) = "A New Suburb Added - Updated by " & User_Name
            Process_postion += 1
        Catch ex As Exception
            Call Error_Record(182, ex)
        End Try
    End Sub
End Module
