''' <summary>
''' Appends records to per-user cloud files in the Dropbox guest session folder, each named from
''' church position, file id and user id with an extension for its purpose. Create_Cloud_Library
''' writes a text record to the .LBR file, and Create_Cloud_Library_Delete writes an asset id to the
''' .LBD file. Each call adds one line in append mode, so earlier lines remain. Any exception while
''' opening or writing is caught and reported through Cloud_Error_Message rather than passed to the
''' caller.
''' </summary>
Module Cloud_Library
    Public Sub Create_Cloud_Library_Delete(ByVal asset_id As Integer)
        Try
            Dim FileName As String = Cloud_File_Library_Delete()
            Dim objwriter As New System.IO.StreamWriter(FileName, True)
            objwriter.WriteLine(asset_id)
            objwriter.Close()
            objwriter.Dispose()
        Catch ex As Exception
            Cloud_Error_Message() 'Display Cloud Network error message 
        End Try
    End Sub

    Public Function Cloud_File_Library_Delete() As String
        Return Drop_Box_Guest_Session_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" & Cloud_User_ID & ".LBD"
    End Function
    Public Sub Create_Cloud_Library(ByVal C_Data As String)
        Try
            Dim FileName As String = Cloud_File_library_File()
            Dim textline As String = C_Data
            Dim objwriter As New System.IO.StreamWriter(FileName, True)
            objwriter.WriteLine(textline)
            objwriter.Close()
            objwriter.Dispose()
        Catch ex As Exception
            Cloud_Error_Message() 'Display Cloud Network error message 
        End Try
    End Sub

    Public Function Cloud_File_library_File() As String
        Return Drop_Box_Guest_Session_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" & Cloud_User_ID & ".LBR"
    End Function

    Public Function Cloud_File_Library_Setup() As String
        Return Drop_Box_Guest_Session_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" & Cloud_User_ID & ".LBS"
    End Function


End Module
