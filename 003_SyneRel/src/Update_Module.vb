''' <summary>
''' Prepares an update package by placing its contents in Update_Unpack_Folder. Unpack_Updates
''' clears that folder, then either extracts the package with Unzip_Update_files or copies it
''' unchanged under the name fl, depending on Test_If_Other_Areas. Both functions return -1 on
''' success and 0 on failure.
''' </summary>
Module Update_Module
    Public Function Unpack_Updates(Update_File As String, fl As String) As Integer
        Try
            Family_File_Deleted = 0
            ' Emptying the folder first keeps files from an earlier unpack from mixing with this
            ' one, and lets the copy below create its file.
            RemoveFiles(Update_Unpack_Folder, "*.*")

            If Test_If_Other_Areas(Update_File) = 0 Then
                If Unzip_Update_files(Update_File, Update_Unpack_Folder) = 0 Then Return 0
            Else
                System.IO.File.Copy(Update_File, Update_Unpack_Folder & fl)
            End If

            ' Recorded only after the extraction or copy has succeeded.
            Current_Unpacked_file = Update_File
            Return -1
        Catch ex As Exception
            Error_Record(30, ex)
            Return 0
        End Try
    End Function

    Private WithEvents m_zipEvents As New Xceed.Zip.ZipEvents


    Private Sub m_zipEvents_ByteProgression(ByVal sender As Object, ByVal e As Xceed.FileSystem.ByteProgressionEventArgs) Handles m_zipEvents.ByteProgression
        ' Lets the window keep handling messages while large archives extract.
        Application.DoEvents()
    End Sub

    Public Function Unzip_Update_files(ByVal Zip_file As String, ByVal Zip_Destination As String) As Integer
        Dim zipDisk As Xceed.FileSystem.DiskFile = New Xceed.FileSystem.DiskFile(Zip_file)
        Dim archive As Xceed.Zip.ZipArchive = New Xceed.Zip.ZipArchive(zipDisk)
        archive.DefaultDecryptionPassword = "ZIP_PASSWORD_PLACEHOLDER"

        ' Copy all the files from inside the Zip file to the destination directory.
        Dim destination As Xceed.FileSystem.DiskFolder = New Xceed.FileSystem.DiskFolder(Zip_Destination)
        Dim fltr As Object = "*.*"
        Try
            ' Any exception during extraction is reported to the caller only as a 0 result.
            archive.CopyFilesTo(m_zipEvents, "Extracting", destination, True, True, fltr)
        Catch
            Return 0
        End Try
        Return -1
    End Function
End Module
