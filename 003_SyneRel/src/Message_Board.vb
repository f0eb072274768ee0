''' <summary>
''' Sets the Message_Board startup flag from the first line of an update file. It then makes sure
''' the Cloud_Change.dat marker file exists and logs who made the change.
''' </summary>
Module Message_Board
    Public Sub Check_Message_Board_Active_Update(User_Name As String, File_Name As String)
        Dim Switch As Integer
        Try
            Dim MyFile As New System.IO.StreamReader(Update_Unpack_Folder & File_Name)
            Switch = Val(MyFile.ReadLine())
            MyFile.Close()
            MyFile.Dispose()
            OpenGSE("tbl_Startup")
            ' Only the value 1 turns the flag on; 0, any other number or non-numeric text turns it
            ' off.
            If Switch = 1 Then
                EditGSE("Message_Board", 0, True)
            Else
                EditGSE("Message_Board", 0, False)
            End If
            SaveGSE()
            ' An existing marker is left as it is, so the time stored in it stays the time it was
            ' created.
            If System.IO.File.Exists(Global_path & "Cloud_Change.dat") = False Then
                Dim sw2 As New System.IO.StreamWriter(Global_path & "Cloud_Change.dat")
                sw2.WriteLine(Now())
                sw2.Close()
                sw2.Dispose()
            End If
            Process_Records(Process_postion) = "Main Menu Message Board Startup Switch - Updated by " & User_Name
            Process_postion = Process_postion + 1
        Catch ex As Exception
            Error_Record(557, ex)
        End Try
    End Sub
End Module
