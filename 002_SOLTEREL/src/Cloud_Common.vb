Imports System.IO

Module Cloud_Common

    ''' <summary>
    ''' Appends one line, creating the file if it is absent. Write errors go to Cloud_Error_Message
    ''' and are not rethrown.
    ''' </summary>
    Public Sub Create_Cloud_People_Record(Cloud_Data As String)
        Dim FILE_NAME As String

        Try
            FILE_NAME = Cloud_File_Class_People()
            Dim objWriter As New System.IO.StreamWriter(FILE_NAME, True)
            objWriter.WriteLine(Cloud_Data)
            objWriter.Close()
            objWriter.Dispose()
        Catch ex As Exception
            Cloud_Error_Message()
        End Try

    End Sub

    Public Function Cloud_File_Class_People() As String
        Return Startup_Shutdown.Drop_Box_Guest_Session_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" & Startup_Shutdown.Cloud_User_ID & ".CSO"
    End Function

    Public Function Prepare_Comments_For_Cloud(Notes As String) As String
        ' Keeps a note to a single comma-free field, e.g. "a,b" + CRLF + "c" becomes "a$@#b!%#c".
        Prepare_Comments_For_Cloud = Trim(Notes.Replace(vbCrLf, "!%#")).Replace(",", "$@#")
    End Function

    Public Sub Find_Next_File_Number(ByRef id_position As String)

        ' Setting the flag lets Update_Class_Id_Number save the new number; 42 is formatted as
        ' "00042".
        Class_Room_Cloud_Id_Active = -1      ' Mark file in use
        Class_Room_Cloud_Id_number += 1      ' Add one
        id_position = String.Format("{0:00000}", Class_Room_Cloud_Id_number)

    End Sub

    Public Sub Update_Class_Id_Number()

        ' Saves only when a number was taken since the last save, overwriting the previous value.
        If Cloud_Active = -1 Then
            If Class_Room_Cloud_Id_Active = -1 Then
                Class_Room_Cloud_Id_Active = 0
                Dim objWriter As New System.IO.StreamWriter(local_setting_path & "Cloud_Update_Id.Dat")
                objWriter.Write(Class_Room_Cloud_Id_number)
                objWriter.Close()
                objWriter.Dispose()
            End If
        End If

    End Sub

    Public Sub Activate_Class_Id_Number()

        If Cloud_Active = -1 Then
            Class_Room_Cloud_Id_Active = 0
            If File.Exists(local_setting_path & "Cloud_Update_Id.Dat") Then
                Dim objReader As New System.IO.StreamReader(local_setting_path & "Cloud_Update_Id.Dat")
                Dim id_number As Integer
                id_number = objReader.ReadLine
                id_number += 1
                ' Wraps to keep five digits: a saved 99998 becomes 99999, which is over the limit,
                ' so it restarts at 1.
                If id_number > 99998 Then id_number = 1
                Class_Room_Cloud_Id_number = id_number
                objReader.Close()
                objReader.Dispose()
            Else
                Class_Room_Cloud_Id_number = 1
            End If
        End If

    End Sub


    ''' <summary>A date as the cloud records hold it, "Y#M#D#H#Mi#S": 003 reads its first three, five or six
    ''' parts (Go_Fix_Date, Go_Fix_Date_Time, Go_Fix_Date_Time2).</summary>
    Public Function Convert_Date_For_Cloud(ByVal dt1 As Date) As String
        Return dt1.Year & "#" & dt1.Month & "#" & dt1.Day & "#" & dt1.Hour & "#" & dt1.Minute & "#" & dt1.Second
    End Function

    ''' <summary>The time stamp of a record other than the database's own, "Y,M,D,H,Mi,S" as 003's
    ''' Get_Guest_Time_Stamp reads it (its records are split on ChrW(9786), or hold it on a line of its own).</summary>
    Public Function Get_Cloud_Other_Date_Stamp(ByVal dt1 As Date) As String
        Return dt1.Year & "," & dt1.Month & "," & dt1.Day & "," & dt1.Hour & "," & dt1.Minute & "," & dt1.Second
    End Function

    ''' <summary>A stored time stamp as 003's Get_Cloud_Date_Stamp gives it, which 003 compares as text with the
    ''' stamp of a comma-separated family or person change; an empty one stays empty.</summary>
    Public Function Get_Cloud_Date_Stamp(ByVal dt1 As String) As String
        If Len(dt1) = 0 Then Return ""
        Return CDate(dt1).ToString("dd/MM/yyyy HH:mm:ss")
    End Function

    ''' <summary>A value ready for a comma-separated cloud record: its commas as "$@#", which 003's
    ''' Fix_Cloud_Comma turns back into commas when it reads the record.</summary>
    Public Function Fix_Cloud_Comma(ByRef dt As String) As String
        If Len(dt) > 0 Then Return dt.Replace(",", "$@#")
        Return ""
    End Function
End Module
