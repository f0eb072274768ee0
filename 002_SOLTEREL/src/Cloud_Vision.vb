''' <summary>
''' Appends one line of text per call to a per-user .VSI file in the Dropbox guest session folder.
''' Failures in writing the line and in opening the file are each caught and reported through
''' Cloud_Error_Message. A failed write still reaches the close.
''' </summary>
Module Cloud_Vision
    Public Sub Create_Cloud_Vision(ByVal dat As String)
        Try
            Dim FileName As String = Cloud_Vision_Setup()
            Dim textline As String = dat
            Dim objwriter As New System.IO.StreamWriter(FileName, True)
            Try
                objwriter.WriteLine(textline)
            Catch ex As Exception
                Cloud_Error_Message() 'Display Cloud Network error message 
            End Try
            objwriter.Close()
            objwriter.Dispose()
        Catch ex As Exception
            Cloud_Error_Message() 'Display Cloud Network error message 
        End Try
    End Sub
    Public Function Cloud_Vision_Setup() As String
        Return Drop_Box_Guest_Session_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" & Cloud_User_ID & ".VSI"
    End Function
End Module
