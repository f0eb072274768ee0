''' <summary>
''' Reads the first line of an unpacked update file as a vision statement and writes it into the
''' first row of tbl_format_default, but only if that table has a row. The progress entry is still
''' added when the table is empty. Database errors log 599, and file errors log 600.
''' </summary>
Module Vision_Statment

    Public Sub Check_Vision_Setup(User_Name As String, File_Name As String)
        Try


            Dim reader As IO.StreamReader
            Dim vision As String = ""
            reader = New IO.StreamReader(Update_Unpack_Folder & File_Name)
            vision = reader.ReadLine
            reader.Close()
            reader.Dispose()
            Try
                OpenSE("tbl_format_default")
                If MaxRowSE > -1 Then
                    EditSE("vision", 0, vision)
                    SaveSE()
                End If
                Process_Records(Process_postion) = "Vision Statement Added - Updated by " & User_Name
                Process_postion += 1
            Catch ex As Exception
                Error_Record(599, ex)
            End Try
        Catch ex As Exception
            Error_Record(600, ex)
        End Try
    End Sub

End Module
