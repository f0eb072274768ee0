''' <summary>
''' Reads a MAC address line and a numeric update ID line from an unpacked update file. It then
''' replaces any Tbl_Cloud_Update rows for that address with a single row holding the pair, doubling
''' quotes in the address for the query. A read failure logs error 597 and stops before the table is
''' touched, and a database failure logs 598.
''' </summary>
Module Update_Watch

    Public Sub Check_Update_Watch(User_Name As String, File_Name As String)
        Dim reader As IO.StreamReader
        Dim Mac As String = ""
        Dim Update_ID As Integer
        Try
            reader = New IO.StreamReader(Update_Unpack_Folder & File_Name)
            Mac = reader.ReadLine
            Update_ID = Val(reader.ReadLine)
            reader.Close()
            reader.Dispose()
        Catch ex As Exception
            Error_Record(597, ex)
            Exit Sub
        End Try
        Try
            OpenSE("SELECT * FROM [Tbl_Cloud_Update] WHERE [Mac_Address] = '" & Replace(Mac, "'", "''") & "';")
            DeleteAllRowsSE()
            AddRowSE()
            RowDataSE("Mac_Address", Mac)
            RowDataSE("Update_ID", Update_ID)
            UpdateRowSE()
            SaveSE()
        Catch ex As Exception
            Error_Record(598, ex)
        End Try
    End Sub

End Module
