''' <summary>
''' Packs the local cloud edit and session folders into password-protected zip archives in the
''' Dropbox folders, and unpacks them again. Prepare_Cloud_File_Saving empties the edit folder and
''' sets Update_Cloud_File. Check_Saving_Cloud_File acts only while that flag is set: it names an
''' archive from the church, file, user and family ids plus a counter kept in Cloud_Update_Id.Dat,
''' zips the edit folder into the session folder, empties the edit folder and records the name on
''' the family's surname row. Packup_Cload_Sessions ends a session by discarding or uploading the
''' session folder. Folder copies share m_zipEvents, whose progress handler keeps the UI responsive.
''' </summary>
Module Cloud_Zip


    ''' <summary>
    ''' Passed to Zip_up_folder and Unzip_folder_files, so every byte-progress event pumps the
    ''' message queue during long copies.
    ''' </summary>
    Private WithEvents m_zipEvents As New Xceed.Zip.ZipEvents

    Private Sub m_zipEvents_ByteProgression(sender As Object, e As Xceed.FileSystem.ByteProgressionEventArgs) Handles m_zipEvents.ByteProgression
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Runs only when Cloud_Active and Update_Cloud_File are both true. Update_Cloud_File is
    ''' cleared afterwards even when the edit folder was empty or zipping failed, so nothing is
    ''' saved again until Prepare_Cloud_File_Saving sets it.
    ''' </summary>
    Public Sub Check_Saving_Cloud_File()
        Dim A As String

        If Cloud_Active = True Then
            If Update_Cloud_File = True Then
                'save the data base
                If CountFiles(Drop_Box_Guest_Edit_File_Folder, "*.*") > 0 Then
                    If Cloud_File_Save_Mode = 0 Then A = ".CLU" 'save me , my family of families
                    If Cloud_File_Save_Mode = 1 Then A = ".CLN" 'save just my family and those I manage
                    If Cloud_File_Save_Mode = 2 Then A = ".CLP" 'save just my family and those I manage and Public Families
                    If Cloud_File_Save_Mode = 4 Then A = ".MMG" 'save as Member Management Grid
                    Dim colour As Integer
                    Dim fileurl As String
                    Dim save_colour As String
                    Dim save_url As String
                    Dim zipped As Boolean = False
                    ' The counter is the stored value plus one, wrapping to 1 once it passes
                    ' 99998, and a missing file starts it at 1. For example, 41 becomes 42,
                    ' formatted as "00042". 99998 becomes 99999, which exceeds the limit and
                    ' resets to 1.
                    If System.IO.File.Exists(local_setting_path & "Cloud_Update_Id.Dat") Then
                        Dim oReader As New System.IO.StreamReader(local_setting_path & "Cloud_Update_Id.Dat")
                        colour = oReader.ReadLine
                        colour += 1
                        If colour > 99998 Then colour = 1
                        oReader.Close()
                        oReader.Dispose()
                    Else
                        colour = 1
                    End If
                    save_colour = String.Format("{0:00000}", colour)
                    ' The new counter is written back before zipping, so the number is used up
                    ' even if the archive cannot be created.
                    Dim writer As New System.IO.StreamWriter(local_setting_path & "Cloud_Update_Id.Dat")
                    writer.Write(colour)
                    writer.Close()
                    writer.Dispose()
                    ' For example, church position 3, file id 7, user 12, counter 42, family 55
                    ' and mode 1 give "3_7_12_00042_55.CLN". Mode 4 leaves out the family part.
                    If Cloud_File_Save_Mode < 4 Then
                        save_url = Cloud_church_pos & "_" & Cloud_File_Id & "_" & Cloud_User_ID & "_" & save_colour & "_" & Cloud_Family_ID & A
                    Else
                        save_url = Cloud_church_pos & "_" & Cloud_File_Id & "_" & Cloud_User_ID & "_" & save_colour & A
                    End If

                    fileurl = Drop_Box_Guest_Session_Folder & save_url

                    ' Zips only when Test_folder_For_Zero_Byte_Files returns 0; otherwise nothing
                    ' is uploaded and the edit files are kept.
                    If Test_folder_For_Zero_Byte_Files(Drop_Box_Guest_Edit_File_Folder) = 0 Then
                        ' Zip_up_folder returns -1 or 0, and 0 compares equal to False, so this
                        ' branch catches every failure.
                        If Zip_up_folder(Drop_Box_Guest_Edit_File_Folder, fileurl) = False Then
                            MsgBox("Pastoral Care was unable to upload the new file to the Dropbox folder. Please make sure Dropbox is installed and working correctly", MsgBoxStyle.Information, Pc)
                        Else
                            zipped = True
                        End If
                    End If
                    ' The edit folder is emptied once the archive is written, so the next save starts
                    ' from an empty folder.
                    If zipped Then RemoveFiles(Drop_Box_Guest_Edit_File_Folder, "*.*")
                    ' Mode 4 files belong to no family, so no surname row is updated; any database
                    ' error here is reported and the archive stays without its name recorded.
                    If zipped And Cloud_File_Save_Mode < 4 Then
                        Try
                            OpenSE4("SELECT * FROM [Tbl_Surname] WHERE [Surname_id] =" & Cloud_Family_ID & ";")
                            ' The row is edited and saved only when the query found a match, that
                            ' is, when MaxRowSE4 is above -1.
                            If MaxRowSE4 > -1 Then
                                EditSE4("Cloud_Edit_File_Name", 0, save_url)
                                SaveSE4()
                            End If
                        Catch ex As Exception
                            MsgBox("Pastoral Care uploaded the new file but was unable to record it against the family. " & ex.Message, MsgBoxStyle.Information, Pc)
                        End Try
                    End If
                End If
                Update_Cloud_File = False
            End If
        End If

    End Sub
    ''' <summary>
    ''' Acts only while the cloud is active and the session folder holds files. If either
    ''' out-of-sync flag is set, the session files are deleted unsent and the user is offered sync
    ''' help. Otherwise the first line of the church's update record becomes Cloud_Local_DB, or ""
    ''' if there is none. Then the upload dialog runs modally before the latest data is received.
    ''' </summary>
    Public Sub Packup_Cload_Sessions()
        Dim a As String
        If Cloud_Active = True Then
            If CountFiles(Drop_Box_Guest_Session_Folder, "*.*") > 0 Then
                If Dont_Save_Cloud_Data_DB_Out_OF_Sync = True Or Need_to_Sync_because_Gone_off_line = True Then
                    'do not allow save but leaving without saving

                    RemoveFiles(Drop_Box_Guest_Session_Folder, "*.*")
                    a = "Please note currently your database is out of sync with the church office database. Changes made in this " &
                   "session of Pastoral Care will NOT be saved at the church office." & Carriage_R_D & "Do you wish to learn how to sync the databases?"
                    If MsgBox(a, MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc) = MsgBoxResult.Yes Then Message_How_To_Sync.ShowDialog()
                Else
                    'read the update record data
                    If System.IO.File.Exists(Drop_Box_Guest_Folder & Cloud_church_pos & "_Update_Record.dat") Then
                        Dim oReader As New System.IO.StreamReader(Drop_Box_Guest_Folder & Cloud_church_pos & "_Update_Record.dat")
                        Cloud_Local_DB = oReader.ReadLine
                        oReader.Close()
                        oReader.Dispose()
                    Else
                        Cloud_Local_DB = ""
                    End If
                    'send any last bits or pieces
                    Cloud_Upload_Sync.ShowDialog()
                    Mangering_Cloud_DB.Receive_Latest_data_on_Exit()

                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Creates the output file if needed and opens it as an unspanned archive, then adds every file
    ''' in fl_source. The Boolean results convert to Integer, so success returns -1 and any
    ''' exception during the copy returns 0.
    ''' </summary>
    Public Function Zip_up_folder(ByVal fl_source As String, ByVal fl_output As String) As Integer

        Application.DoEvents()
        Dim arZipArchive As String
        Dim diskZipSplit As Object
        Dim FolderToZip As Xceed.FileSystem.AbstractFolder
        Dim diskZipFile As New Xceed.FileSystem.DiskFile(fl_output)

        If diskZipFile.Exists = False Then
            diskZipFile.Create()
        End If
        Dim zip As Xceed.Zip.ZipArchive = New Xceed.Zip.ZipArchive(diskZipFile)
        zip.AllowSpanning = False   'dropbox does not allow a split file

        ' Set the default encryption password.
        zip.DefaultEncryptionPassword = "<zip-password>"

        Dim m_diskTop As Xceed.FileSystem.DiskFolder
        m_diskTop = New Xceed.FileSystem.DiskFolder(fl_source)
        arZipArchive = "*.*"
        diskZipSplit = False
        FolderToZip = zip
        Try
            ' diskZipSplit (False) fills the recurse argument, so only files directly inside
            ' fl_source are added. True replaces entries of the same name.
            m_diskTop.CopyFilesTo(m_zipEvents, "Zipping", FolderToZip, diskZipSplit, True, arZipArchive)

        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' The edit folder is cleared only while the cloud is active, but the save flag is set either
    ''' way.
    ''' </summary>
    Public Sub Prepare_Cloud_File_Saving()
        If Cloud_Active = True Then
            RemoveFiles(Drop_Box_Guest_Edit_File_Folder, "*.*")
        End If
        Update_Cloud_File = True

    End Sub
    Public Sub Clean_Cloud_Edit()
        If Cloud_Active = True Then
            RemoveFiles(Drop_Box_Guest_Edit_File_Folder, "*.*")
        End If
    End Sub
    ''' <summary>
    ''' Success is an Integer, so assigning True stores -1, and that is what is returned.
    ''' </summary>
    Public Function Test_Cloud_Ability_To_Save() As Integer
        Dim Success%

        Success = True
        Return Success

    End Function
    ''' <summary>
    ''' fl_output is a file name inside the session folder. The single file fl_source is added to
    ''' it, replacing an entry of the same name, with the same -1 or 0 result as Zip_up_folder.
    ''' </summary>
    Public Function Zip_Up_file_Custom(ByVal fl_source As String, ByVal fl_output As String) As Integer

        Application.DoEvents()
        Dim m_fileSource As Xceed.FileSystem.DiskFile
        Dim FolderToZip As Xceed.FileSystem.AbstractFolder
        Dim diskZipFile As New Xceed.FileSystem.DiskFile(Drop_Box_Guest_Session_Folder & fl_output)

        If diskZipFile.Exists = False Then
            diskZipFile.Create()
        End If
        Dim zip As Xceed.Zip.ZipArchive = New Xceed.Zip.ZipArchive(diskZipFile)
        zip.AllowSpanning = False   'dropbox does not allow a split file

        ' Set the default encryption password.
        zip.DefaultEncryptionPassword = "<zip-password>"

        Dim diskZipSplit As Boolean = False

        m_fileSource = New Xceed.FileSystem.DiskFile(fl_source)
        FolderToZip = zip
        Try
            m_fileSource.CopyTo(FolderToZip, True)
        Catch ex As Exception
            Return False
        End Try

        Application.DoEvents()
        Return True
    End Function
    ''' <summary>
    ''' Copies global_path's Message_board.Glb into an archive of the same name in the session
    ''' folder, returning -1 on success or 0 if the copy throws.
    ''' </summary>
    Public Function Zip_Up_Main_Menu_Note() As Integer

        Application.DoEvents()
        Dim m_fileSource As Xceed.FileSystem.DiskFile
        Dim FolderToZip As Xceed.FileSystem.AbstractFolder
        Dim diskZipFile As New Xceed.FileSystem.DiskFile(Drop_Box_Guest_Session_Folder & "Message_board.Glb")

        If diskZipFile.Exists = False Then
            diskZipFile.Create()
        End If
        Dim zip As Xceed.Zip.ZipArchive = New Xceed.Zip.ZipArchive(diskZipFile)
        zip.AllowSpanning = False   'dropbox does not allow a split file

        ' Set the default encryption password.
        zip.DefaultEncryptionPassword = "<zip-password>"

        Dim diskZipSplit As Boolean = False

        m_fileSource = New Xceed.FileSystem.DiskFile(global_path & "Message_board.Glb")
        FolderToZip = zip
        Try
            m_fileSource.CopyTo(FolderToZip, True)
        Catch ex As Exception
            Return False
        End Try

        Application.DoEvents()
        Return True
    End Function


    ''' <summary>
    ''' Opens Zip_file and, using the decryption password, extracts every entry, including those in
    ''' subfolders, into Zip_Destination, overwriting existing files. It returns -1 on success or 0
    ''' if extraction throws.
    ''' </summary>
    Public Function Unzip_folder_files(ByVal Zip_file As String, ByVal Zip_Destination As String) As Integer

        Dim arZipArchive As String
        Dim diskZipFile As New Xceed.FileSystem.DiskFile(Zip_file)

        Dim zip As Xceed.Zip.ZipArchive = New Xceed.Zip.ZipArchive(diskZipFile)

        ' Set the default encryption password.
        zip.DefaultDecryptionPassword = "<zip-password>"

        Dim m_diskTop As Xceed.FileSystem.DiskFolder
        m_diskTop = New Xceed.FileSystem.DiskFolder(Zip_Destination)
        arZipArchive = "*.*"
        Try

            zip.CopyFilesTo(m_zipEvents, "Extracting", m_diskTop, True, True, arZipArchive)
        Catch ex As Exception
            Return False
        End Try
        Return True

    End Function


End Module
