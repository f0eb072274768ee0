''' <summary>
''' Appends format data for cloud sync to a .FMT file in the guest session folder, named from church
''' position, file id and user id; write failures go to Cloud_Error_Message.
''' </summary>
Module Cloud_Format_Sort_Filters


    Public Sub Create_Cloud_Format(C_Data As String)

        Try

            Dim Suburb_file As String = Cloud_File_Format_File()

            'save 
            Dim objwriter As New System.IO.StreamWriter(Suburb_file, True)
            objwriter.WriteLine(C_Data)
            objwriter.Close()
            objwriter.Dispose()
        Catch ex As Exception
            Cloud_Error_Message()
        End Try

    End Sub


    Public Function Cloud_File_Format_File() As String

        Return (Drop_Box_Guest_Session_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" & Cloud_User_ID & ".FMT")


    End Function

End Module
