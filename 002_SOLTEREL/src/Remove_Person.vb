''' <summary>
''' Records person removals by appending each removed id to a per-user .PDL file in the
''' guest-session folder.
''' </summary>
Module Remove_Person
    ''' <summary>
    ''' Append mode keeps ids already in the file, so repeated removals build up in call order; any
    ''' failure is reported through Cloud_Error_Message.
    ''' </summary>
    Public Sub Cloud_Remove_Person_From_File(ByVal Id As Integer)

        Try

            Dim File_To_Save As String = Cloud_File_CarePlus_Update()

            Dim writer As New System.IO.StreamWriter(File_To_Save, True)

            writer.WriteLine(Id)

            writer.Close()
            writer.Dispose()

        Catch ex As Exception
            Cloud_Error_Message()
        End Try


    End Sub
    Public Function Cloud_File_CarePlus_Update() As String
        Return Drop_Box_Guest_Session_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" + Cloud_User_ID + ".PDL"
    End Function
End Module
