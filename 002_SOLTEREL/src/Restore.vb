' Restores a church's data from a backup zip chosen from one of four sources, or from a file
' fetched by the download flow. Restore_Backup runs the steps in order: Restore_Path resolves the
' file, Test_Zip checks for the marker entry, the user confirms, an in-use check runs, a global
' lock is taken on a network, and Restore_Files hands the zip to the progress dialog to unpack
' into Compact. Put_Back_files closes the databases, keeps copies of the current files in
' Compact\backup, copies the unpacked files into the live folders, then empties Compact. Shared
' flags such as pass1, PassA and Upload_Backup_File pass results between this form and the dialogs
' it opens, so each is set before a dialog is shown and read after it closes. The chosen source
' and the last browsed file are saved on closing and reloaded on load.
Imports System.IO
Imports System.Windows.Forms.DialogResult
Imports Xceed.FileSystem
Imports Xceed.Zip

Public Class Restore
    ''' <summary>
    ''' Set to -1 only when Restore_Load's write test on the user-configured backup folder succeeds;
    ''' browse mode then starts in that folder instead of the remembered one.
    ''' </summary>
    Private backup_manual_path As Integer
    Private upload_file As String
    ''' <summary>
    ''' Comes from the first line of Backup_Options.dat, or from auto-detection when that line reads
    ''' "Drop Box Active"; an empty value or "NOT SETUP" blocks a Dropbox restore.
    ''' </summary>
    Private Dropbox_Path As String
    ''' <summary>
    ''' Full path of the last file picked in browse mode; it is saved as the first line of
    ''' Restore_Options.dat, and its directory becomes the next browse start folder.
    ''' </summary>
    Private Memory_Browse_folder As String

    Private Sub btn_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_close.Click
        Me.Close()
    End Sub

    Private Sub Restore_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub btn_backup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_backup.Click
        ' A value of -1 means a backup already ran in this session; restore is refused until the
        ' program is restarted.
        If Backup_Database_Complete = -1 Then
            MsgBox("You are unable to Backup and Restore data in the same session" & Carriage_R_D & "If you required to restore a backup then exit Pastoral Care and then restart the program, this will allow you to restore the data", vbInformation, Pc)
            Exit Sub
        End If
        ' Clearing this flag sends Restore_Backup down the interactive branch, where the user
        ' picks and confirms the file; the download flow in Restore_KeyPress sets it to -1
        ' instead.
        Startup_Shutdown.Upload_Backup_File = 0

        Restore_Backup()
    End Sub

    Private Sub Restore_Backup()
        Try
            ' For a downloaded file the path is local_setting_path plus PassD, and none of the
            ' checks in the Else branch run; otherwise Restore_Path fills pth by reference.
            Dim pth As String = ""
            If Upload_Backup_File = -1 Then
                pth = local_setting_path & PassD
            Else
                ' Any check that returns -1, or a No answer, exits before Compact or the databases
                ' are touched.
                If Restore_Path(pth) = -1 Then
                    Exit Sub
                End If
                If Not (File.Exists(pth)) Then
                    MsgBox("The backup file does not exists at " & pth, vbInformation, Pc)
                    Exit Sub
                End If

                If Test_Zip(pth) = -1 Then
                    Exit Sub
                End If

                ' The prompt shows the zip's last-write time in the form full weekday, two-digit
                ' day, full month name, four-digit year and 12-hour time with AM/PM.
                If MsgBox("Please confirm that you wish to remove all the data from this church database and replace it with data which was backed up on " & Microsoft.VisualBasic.Strings.Format(File.GetLastWriteTime(pth), "dddd, dd MMMM yyyy h:mm tt"), MsgBoxStyle.Critical + MsgBoxStyle.YesNo, Pc) = vbNo Then
                    Exit Sub
                End If

                ' A result of 0 is treated as the database being held open. On a network the
                ' restore stops; on a single machine the user may choose to continue.
                If Test_if_active() = 0 Then
                    If Network = -1 Then
                        MsgBox("Pastoral Care suspects another user is using Pastoral Care on the network. All editions of Pastoral Care MUST BE closed down to restore data, if this error is occurring and no other user is using Pastoral Care then reboot this computer to remove any Windows Locks then attempt again to restore your data", vbInformation, Pc)
                        Exit Sub
                    End If
                    If MsgBox("Pastoral Care has found a 'Windows File Lock' on the Pastoral Care database file, if the backup fails to restore then reboot this computer and install the backup again." & Carriage_R_D & "Do you wish to proceed installing this backup file?", vbQuestion + vbYesNo, Pc) = vbNo Then
                        Exit Sub
                    End If
                End If
                ' The global lock is taken only on a network and only on the interactive branch;
                ' Restore_Files' error path calls Remove_Global_Lock.
                If Network = -1 Then
                    Create_Global_Lock()
                End If
            End If
            If Restore_Files(pth) = True Then

            End If
        Catch ex As Exception
            ' On any exception the shared flags are reset before the error is reported.
            Upload_Backup_File = -1
            User_download = 0
            pass1 = 0
            err("Restore", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Every exit point either completes the swap or reports through a message box, backup_failed
    ''' or pass1. The current databases and data folders are copied into Compact\backup before they
    ''' are overwritten with the unpacked files.
    ''' </summary>
    Sub Put_Back_files()
        Dim retrys As Integer
        Dim file_open As Integer
        Dim fail_time As Integer
        Dim scribble_source As String
        Dim error_file As String
        Try
            CursorBusy()

            ' Restore_Ignore_Security is raised only for the duration of End_Program and is
            ' cleared straight after.
            Restore_Ignore_Security = -1
            End_Program()
            Restore_Ignore_Security = 0

            ' Compact\backup is emptied first, so the "copy only if absent" checks below keep the
            ' databases as they were on the first attempt of this restore.
            RemoveFiles(Church_Path & "Compact\backup", "*.*")

            Try
                retrys = 0
                ' file_open becomes -1 only after both database swaps finish. An exception
                ' anywhere in the attempt is swallowed and the attempt is repeated. After five
                ' failures the loop gives up, which takes at least about five seconds because of
                ' the one-second wait in each attempt.
                While file_open <> -1
                    Try
                        Close_Database()
                        Close_Global_Database()
                        ' The one-second pause pumps messages every 20 ms, so the window keeps
                        ' responding while the closed databases release their file handles.
                        Dim wait_timer As Diagnostics.Stopwatch = Diagnostics.Stopwatch.StartNew()
                        While wait_timer.ElapsedMilliseconds < 1000
                            Application.DoEvents()
                            Threading.Thread.Sleep(20)
                        End While

                        If File.Exists(Church_Path & Family_DB) Then
                            Try
                                ' The database found on the first pass is kept as Main_DB_Backup.tmp
                                ' before deletion. A failed copy is ignored so it cannot block the
                                ' restore.
                                If Not File.Exists(Church_Path & "Compact\backup\Main_DB_Backup.tmp") Then
                                    File.Copy(Church_Path & Family_DB, Church_Path & "Compact\backup\Main_DB_Backup.tmp")
                                End If
                            Catch ex As Exception
                            End Try
                            File.Delete(Church_Path & Family_DB)
                        End If
                        ' File.Copy is called without overwrite, so the old database must already
                        ' be deleted; if the delete failed, this copy throws and the attempt is
                        ' retried.
                        File.Copy(Church_Path & "Compact\" & Family_DB, Church_Path & Family_DB)

                        ' The global database is replaced only when the backup contains one;
                        ' otherwise the current one stays in place.
                        If File.Exists(Church_Path & "Compact\" & Global_DB) Then
                            If File.Exists(Global_Path & Global_DB) Then
                                ' Unlike the main database, a failed safety copy here is not
                                ' caught locally, so it fails the whole attempt and triggers a
                                ' retry.
                                If Not File.Exists(Church_Path & "Compact\backup\Global_DB_Backup.tmp") Then
                                    File.Copy(Global_Path & Global_DB, Church_Path & "Compact\backup\Global_DB_Backup.tmp")
                                End If
                                File.Delete(Global_Path & Global_DB)
                            End If
                            File.Copy(Church_Path & "Compact\" & Global_DB, Global_Path & Global_DB)
                        End If
                        file_open = -1
                    Catch ex As Exception

                    End Try
                    retrys = retrys + 1
                    ' At the fifth failed attempt, backup_failed is set and the message chosen
                    ' depends on Network, since only a networked setup can have other users
                    ' holding the files.
                    If retrys = 5 Then
                        backup_failed = -1
                        If Network = -1 Then
                            MsgBox("Due to resources on this computer locking down the database it is necessary to firstly exit Pastoral Care then come back in and install the backup again." & Carriage_R_D & "Please ensure no other user is using Pastoral Care before attempting to restore the backup file and that if you use Cloud Host or Cloud Conflict on this computer please ensure they are both shut down before restoring the backup." & Carriage_R_D & "If that fails then reboot this computer and then install the backup file." & Carriage_R_D & "After rebooting the computer you can then reinstall the backup file." & Carriage_R_D & "If all else fails use the Pastoral Care Doctor program to reset the database in this church position then reinstall your backup.", vbInformation, Pc)
                        Else
                            MsgBox("Due to resources on this computer locking down the database it is necessary to firstly exit Pastoral Care then come back in and install the backup again." & Carriage_R_D & "If you use Cloud Host or Cloud Conflict on this computer please make sure they are both shut down before restoring a backup file." & Carriage_R_D & "If that fails then reboot this computer and then install the backup file." & Carriage_R_D & "After rebooting the computer you can then reinstall the backup file." & Carriage_R_D & "If all else fails use the Pastoral Care Doctor program to reset the database in this church position then reinstall your backup.", vbInformation, Pc)
                        End If
                        Exit Sub
                    End If
                End While
            Catch ex As Exception
                ' This catch covers failures outside the per-attempt handler; it sets the same
                ' backup_failed flag and stops before any data folder is replaced.
                backup_failed = -1
                MsgBox("Due to resources on this computer locking down the database it is necessary to firstly exit Pastoral Care then come back in and install the backup again. If that fails then reboot this computer and then install the backup file." & Carriage_R_D & "After rebooting the computer you can then reinstall the backup file." & Carriage_R_D & "If all else fails use the Pastoral Care Doctor program to reset the database in this church position then reinstall your backup.", vbInformation, Pc)
                Exit Sub
            End Try

            ' The scribble pad is restored to Global_Path, not to the church folder.
            If File.Exists(Church_Path & "Compact\Scribble_Pad.dat") Then
                If File.Exists(Global_Path & "Scribble_Pad.dat") Then
                    File.Delete(Global_Path & "Scribble_Pad.dat")
                End If
                File.Copy(Church_Path & "Compact\Scribble_Pad.dat", Global_Path & "Scribble_Pad.dat")
            End If

            ' Upload_Information.txt is restored only for a file that came through the download
            ' flow, with Upload_Backup_File at -1 and User_download at 0.
            If User_download = 0 Then
                If Upload_Backup_File = -1 Then
                    If File.Exists(Church_Path & "Compact\Upload_Information.txt") Then
                        If File.Exists(Church_Path & "Upload_Information.txt") Then
                            File.Delete(Church_Path & "Upload_Information.txt")
                        End If
                        File.Copy(Church_Path & "Compact\Upload_Information.txt", Church_Path & "Upload_Information.txt")
                    End If
                End If
            End If

            ' Cloud history is replaced only when the backup holds .Clt files. The base folder is
            ' Path with "\Cloud" removed; for example, "C:\PC\Cloud\" gives "C:\PC\" and the
            ' target "C:\PC\Cloud_Host\History". Replace removes every occurrence of "\Cloud", not
            ' only the last one.
            If CountFiles(Church_Path & "Compact", "*.Clt") > 0 Then
                If InStr(Path, "\Cloud") > 0 Then
                    error_file = Path.Replace("\Cloud", "")
                Else
                    error_file = Path
                End If

                RemoveFiles(error_file & "Cloud_Host\History", "*.*")
                CopyFiles(Church_Path & "Compact", error_file & "Cloud_Host\History", "*.Clt")
            End If

            If InStr(Path, "\Cloud") > 0 Then
                error_file = Path.Replace("\Cloud", "")
            Else
                error_file = Path
            End If

            ' The same base folder is derived again, so Error_Record.dat and Cloud_Users.dat land
            ' in the Cloud_Host folder beside Path.
            If File.Exists(Church_Path & "Compact\Error_Record.dat") Then
                If File.Exists(error_file & "Cloud_Host\Error_Record.dat") Then
                    File.Delete(error_file & "Cloud_Host\Error_Record.dat")
                End If
                FileCopy(Church_Path & "Compact\Error_Record.dat", error_file & "Cloud_Host\Error_Record.dat")
            End If

            If InStr(Path, "\Cloud") > 0 Then
                error_file = Path.Replace("\Cloud", "")
            Else
                error_file = Path
            End If

            If File.Exists(Church_Path & "Compact\Cloud_Users.dat") Then
                If File.Exists(error_file & "Cloud_Host\Cloud_Users.dat") Then
                    File.Delete(error_file & "Cloud_Host\Cloud_Users.dat")
                End If
                FileCopy(Church_Path & "Compact\Cloud_Users.dat", error_file & "Cloud_Host\Cloud_Users.dat")
            End If


            ' Windows paths ignore case, so "Visitation.Dat" and "Visitation.dat" name the same
            ' file here.
            If File.Exists(Church_Path & "Compact\Visitation.Dat") Then
                If File.Exists(Church_Path & "Visitation.dat") Then
                    File.Delete(Church_Path & "Visitation.dat")
                End If
                File.Copy(Church_Path & "Compact\Visitation.dat", Church_Path & "Visitation.dat")
            End If

            ' The current contents of these church folders are copied into Compact\backup before
            ' they are wiped, so the pre-restore files survive the swap.
            CopyFiles(Church_Path & "Nbook", Church_Path & "Compact\backup", "*.Fll")
            CopyFiles(Church_Path & "Portrait", Church_Path & "Compact\backup", "*.jpg")
            CopyFiles(Church_Path & "Email_History", Church_Path & "Compact\backup", "*.Eml")
            CopyFiles(Church_Path & "Roster_History", Church_Path & "Compact\backup", "*.Ehs")
            CopyFiles(Church_Path & "Sms_History", Church_Path & "Compact\backup", "*.SMS")

            ' Each folder is wiped and then refilled from the backup, so afterwards it holds only
            ' backed-up files; for example, a portrait added after the backup was taken is no
            ' longer in Portrait.
            RemoveFiles(Church_Path & "Nbook", "*.*")
            CopyFiles(Church_Path & "Compact", Church_Path & "Nbook", "*.Fll")

            RemoveFiles(Church_Path & "Portrait", "*.*")
            CopyFiles(Church_Path & "Compact", Church_Path & "Portrait", "*.jpg")

            RemoveFiles(Church_Path & "Email_History", "*.*")
            RemoveFiles(Church_Path & "Roster_History", "*.*")
            RemoveFiles(Church_Path & "SMS_History", "*.*")

            CopyFiles(Church_Path & "Compact", Church_Path & "Email_History", "*.Eml")
            CopyFiles(Church_Path & "Compact", Church_Path & "Roster_History", "*.Ehs")
            CopyFiles(Church_Path & "Compact", Church_Path & "Sms_History", "*.SMS")

            ' Files shared across churches go under Global_Path and the program Path folders, not
            ' under Church_Path.
            CopyFiles_While_Delete_Old_Ones(Church_Path & "Compact", Global_Path, "*.Glb")

            CopyFiles_While_Delete_Old_Ones(Church_Path & "Compact", Path & "SMS", "*.str")
            CopyFiles_While_Delete_Old_Ones(Church_Path & "Compact", Path & "Email", "*.erc")
            CopyFiles_While_Delete_Old_Ones(Church_Path & "Compact", Path & "Email_Signature", "*.eso")

            CopyFiles_While_Delete_Old_Ones(Church_Path & "Compact", Path & "Letter", "*.CsL")
            CopyFiles_While_Delete_Old_Ones(Church_Path & "Compact", Path & "Custom", "*.CsD")
            CopyFiles_While_Delete_Old_Ones(Church_Path & "Compact", Path & "Custom", "*.CsR")
            CopyFiles_While_Delete_Old_Ones(Church_Path & "Compact", Path & "Custom", "*.CFR")

            CopyFiles_While_Delete_Old_Ones(Church_Path & "Compact", Path & "Logo", "*.plg")
            CopyFiles_While_Delete_Old_Ones(Church_Path & "Compact", Path & "Logo", "*.pwt")

            CopyFiles_While_Delete_Old_Ones(Church_Path & "Compact", Path & "Audio", "*.wav")

            ' Loaded.dat is written only when absent, and its content is the fixed text "DataBase
            ' Loaded".
            scribble_source = Church_Path & "Loaded.dat"
            If Not (File.Exists(scribble_source)) Then
                Dim outFile As New System.IO.StreamWriter(scribble_source)
                outFile.Write("DataBase Loaded")
                outFile.Close()
                outFile.Dispose()
            End If

            ' Compact is emptied at the end, so the next restore starts from an empty unpack
            ' folder.
            RemoveFiles(Church_Path & "Compact", "*.*")

            CursorFree()
        Catch ex As Exception
            Dim Message_Text As String
            Message_Text = "An error occurred while restoring the data files from the backup files, not all files where successfully restored"
            err("Placing Back Files", ex, Message_Text, 0)
            ' pass1 = 1 marks a partial restore for the caller.
            pass1 = 1
        Finally
            CursorFree()
        End Try
    End Sub

    ''' <summary>
    ''' Compact is cleared, and then the shared zipp settings tell Backup_Restore_Progress which zip
    ''' to unpack into Compact and which texts to show. pass1 is reset to 0 before the modal dialog
    ''' and read afterwards; only a value of 1 returns True.
    ''' </summary>
    Public Function Restore_Files(ByVal pth As String)
        Try
            RemoveFiles(Church_Path & "Compact", "*.*")


            zipp.Mode = 2
            zipp.FileName = pth
            zipp.Destination = Church_Path & "Compact"
            zipp.Message = "Success - The backup file has now been restored." & vbCr & vbCr & "Pastoral Care is now going to restart."
            zipp.Caption = "Restoring Files"
            zipp.zip_error = "An error occurred while attempting to restore your files"
            pass1 = 0
            Backup_Restore_Progress.ShowDialog()
            If pass1 = 1 Then
                Return True
            End If
            Return False
        Catch ex As Exception
            Dim Message_Text As String
            ' This releases the global lock that Restore_Backup takes on a network before
            ' unpacking.
            CommonSub.Remove_Global_Lock()
            Message_Text = "An error occurred while unpacking the backup file, something is wrong with the backup file."
            err("Restoring Files", ex, Message_Text, 0)
            Return True
        End Try
    End Function


    ''' <summary>
    ''' Returns 0 with pth set to the chosen zip, or -1 on cancel or a setup problem. Options are
    ''' tested in the order Dropbox, hard drive, flash, browse; if none is checked, the result is
    ''' -1.
    ''' </summary>
    Public Function Restore_Path(ByRef pth As String) As Integer
        If Opt_Dropbox.Checked = True Then
            If Len(Dropbox_Path) = 0 Or Dropbox_Path = "NOT SETUP" Then
                MsgBox("The DropBox path is yet to be setup, this is done in the 'Backup' window", vbInformation, Pc)
                Return -1
            End If

            Make_DropBox_Backup_folders(Dropbox_Path)
            ' Backup_Actual_Path is the Dropbox path plus Dropbox_Backup_Folder, and the restore
            ' dialog is pointed at it through PassA.
            Backup_Actual_Path = Dropbox_Path & Dropbox_Backup_Folder

            Try
                ' Writing and deleting Test.dat in the Backup1 folder proves that the folder
                ' exists and is writable before the dialog opens.
                pth = Backup_Actual_Path & "Backup1\"
                If File.Exists(pth & "Test.dat") Then
                    File.Delete(pth & "Test.dat")
                End If
                Dim objWriter As New System.IO.StreamWriter(pth & "Test.dat")
                objWriter.WriteLine(Now)
                objWriter.Close()
                objWriter.Dispose()
                If File.Exists(pth & "Test.dat") Then
                    File.Delete(pth & "Test.dat")
                End If
            Catch ex As Exception
                MsgBox("The Back up program failed creating a test file in the path.." & Carriage_R_D & pth & Carriage_R_D & "Please confirm that you have the correct Dropbox path setup." & Carriage_R_D & "Dropbox is configured in the 'Backup' window.", vbInformation, Pc)
                Return -1
            End Try

            ' The Dropbox branch primes pass1 with -1, while the hard-drive branch uses 0. For
            ' both, a value of 1 after the dialog means cancel, and PassA then holds the chosen
            ' file.
            pass1 = -1
            PassA = Backup_Actual_Path
            Restore_HardDrive.ShowDialog()
            If pass1 = 1 Then
                Return -1
            End If
            pth = PassA
            Return 0
        End If

        If Opt_HardDrive.Checked = True Then
            pass1 = 0
            Restore_HardDrive.ShowDialog()
            If pass1 = 1 Then
                Return -1
            End If
            pth = PassA
            Return 0
        End If

        If Opt_Flash.Checked = True Then
            pass1 = 0
            ' For the flash dialog a cancel comes back as -1, not 1. The result combines the
            ' folder in PassA with the fixed Backup_file name.
            USB_Backup_Restore.ShowDialog()
            If pass1 = -1 Then
                Return -1
            End If
            pth = PassA & Backup_file
            Return 0
        End If
        If Opt_Browse.Checked = True Then

            Dim fd As OpenFileDialog = New OpenFileDialog()
            ' The start folder is the verified custom backup folder when one exists, else the
            ' directory of the last browsed file, else local_Data_Saving_Folder.
            If backup_manual_path = -1 Then
                fd.InitialDirectory = Backup_Default_Path
            Else
                If Len(Memory_Browse_folder) = 0 Then
                    pth = local_Data_Saving_Folder
                Else
                    pth = IO.Path.GetDirectoryName(Memory_Browse_folder)
                End If
                fd.InitialDirectory = pth
            End If
            fd.Filter = "Zip|*.zip"
            fd.Title = "Restore Pastoral Care Backup File from..."
            fd.FileName = Backup_file
            If fd.ShowDialog = System.Windows.Forms.DialogResult.Cancel Then
                Return -1
            Else
                ' A blank FileName after a non-cancel close is still rejected rather than passed
                ' on.
                If fd.FileName = "" Then
                    MsgBox("Unable to Backup as no filename was selected", vbInformation, Pc)
                    Return -1
                End If
                pth = fd.FileName
                Memory_Browse_folder = pth
            End If
            Return 0
        End If
        Return -1
    End Function

    ''' <summary>
    ''' Returns 0 only when the zip exists and holds an entry matching Backup_Test_File at its root.
    ''' Entries are listed recursively but filtered to *.Zxp, and compared case-insensitively
    ''' against "\" plus the name; for example, "\MARKER.ZXP" matches "Marker.Zxp", but
    ''' "\Data\Marker.Zxp" does not. Any failure, including an unreadable archive, returns -1.
    ''' </summary>
    Function Test_Zip(ByVal zipFilename As String) As Integer

        Try
            ' Retrieve list of files in Zip, the fast way...
            Dim filePattern As String = "*.Zxp"
            Dim zipFile As DiskFile = New DiskFile(zipFilename)
            If zipFile.Exists = False Then
                MsgBox("This is not a " & Pc & " backup file", vbInformation, Pc)
                Return -1
            End If

            Dim archive As ZipArchive = New ZipArchive(zipFile)
            For Each item As AbstractFile In archive.GetFiles(True, filePattern)
                If UCase(item.FullName) = "\" & UCase(Backup_Test_File) Then
                    Return 0
                End If
            Next

            MsgBox("This is not a " & Pc & " backup file", vbInformation, Pc)
            Return -1
        Catch ex As Exception
            err("Testing Zip file", ex, "", 0)
            Return -1
        End Try
    End Function

    Private Sub flashDrive_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Marking every key as handled stops typed characters from reaching the control.
        e.Handled = True
    End Sub

    ''' <summary>
    ''' The selected source is saved as 0 for hard drive, 1 for browse, 2 for flash or 3 for
    ''' Dropbox, with the last browsed file written on the line before it; Restore_Load reads the
    ''' file back in the same order.
    ''' </summary>
    Private Sub Restore_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim option_selected As Integer
        If Opt_HardDrive.Checked = True Then option_selected = 0
        If Opt_Browse.Checked = True Then option_selected = 1
        If Opt_Flash.Checked = True Then option_selected = 2
        If Opt_Dropbox.Checked = True Then option_selected = 3

        If File.Exists(local_setting_path & "Restore_Options.dat") Then File.Delete(local_setting_path & "Restore_Options.dat")
        Dim objWriter2 As New System.IO.StreamWriter(local_setting_path & "Restore_Options.dat")
        objWriter2.WriteLine(Memory_Browse_folder)
        objWriter2.WriteLine(option_selected)
        objWriter2.Close()
        objWriter2.Dispose()
    End Sub

    Private Sub Restore_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
    End Sub

    Private Sub Restore_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Character code 26 opens the download flow; it runs only after Download_PassWord sets
        ' pass1 to 1, while pass2 is held at 1.
        If Asc(e.KeyChar) = 26 Then
            pass1 = 0
            pass2 = 1
            Download_PassWord.ShowDialog()
            pass2 = 0
            If pass1 <> 1 Then
                Exit Sub
            End If
            pass1 = 0
            ' When User_download is 0, Download_Data is used; otherwise Download_Single_File is,
            ' and that path always ends in Restore_Backup.
            If User_download = 0 Then
                Download_Data.ShowDialog()
                If pass1 <> 1 Then
                    Exit Sub
                End If
                ' pass1 is primed with 23 for Backup_Upload_Progress, and any stale copy of the
                ' target file is deleted first so the download is written fresh.
                pass1 = 23
                If File.Exists(local_setting_path & PassD) Then
                    File.Delete(local_setting_path & PassD)
                End If
                ' With Upload_Backup_File at -1, Restore_Backup takes local_setting_path plus
                ' PassD directly and skips the source choice, zip test, confirmation and lock.
                Upload_Backup_File = -1
                Backup_Upload_Progress.ShowDialog()
                pass1 = 0
                If manual_download = 0 Then
                    Restore_Backup()
                Else
                    ' A file whose name contains REPORTONLY and which sits in Church_Path is
                    ' renamed to Upload_Information.txt and shown in a Downloaded_Error_Message
                    ' window instead of being restored.
                    If InStr(UCase(PassD), "REPORTONLY") > 0 And File.Exists(Church_Path & PassD) = True Then
                        If File.Exists(Church_Path & "Upload_Information.txt") Then
                            File.Delete(Church_Path & "Upload_Information.txt")
                        End If
                        Rename(Church_Path & PassD, Church_Path & "Upload_Information.txt")
                        Dim edm As New Downloaded_Error_Message
                        edm.Show()
                    Else
                        MsgBox("The file - " & PassD & " has been downloaded and will be found at " & PassE, vbInformation, Pc)
                    End If
                End If
                manual_download = 0
                manual_download = 0
                pass1 = 0
                pass2 = 0
                ' The shared strings and flags are cleared, so the next dialog does not see this
                ' download's values.
                PassD = ""
                PassA = ""
                PassC = ""
                PassB = ""

                Exit Sub
            End If
            Download_Single_File.ShowDialog()
            If pass1 <> 1 Then
                Exit Sub
            End If
            pass1 = 23
            If File.Exists(local_setting_path & PassD) Then
                File.Delete(local_setting_path & PassD)
            End If
            Upload_Backup_File = -1
            Backup_Upload_Progress.ShowDialog()
            pass1 = 0
            Restore_Backup()
        End If
    End Sub

    Public Sub New()
        ' The scaling calls wrap InitializeComponent, so the controls are created between the two
        ' scale steps.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Restore_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Cloud_Active = -1 Then
            Backup_Path_Option = 0
        End If
        ' The paths and the custom-folder flag are reset on every load, before the saved settings
        ' are read.
        Backup_Actual_Path = Church_Path
        backup_manual_path = 0
        Backup_Default_Path = ""

        Dim Password As String
        Dim option_selected As Integer
        ' Backup_Options.dat holds the Dropbox setting on its first line and the custom backup
        ' folder on its second.
        If File.Exists(local_setting_path & "Backup_Options.dat") Then
            Dim objReader As New StreamReader(local_setting_path & "Backup_Options.dat")
            Password = objReader.ReadLine
            If Password = "Drop Box Active" Then
                Dropbox_Path = Find_Auto_Mode_Drop_Box_Folder()
            Else
                Dropbox_Path = Password
            End If
            Password = objReader.ReadLine
            Backup_Default_Path = Password
            objReader.Close()
            objReader.Dispose()
        End If

        If File.Exists(local_setting_path & "Restore_Options.dat") Then
            Dim objReader As New StreamReader(local_setting_path & "Restore_Options.dat")
            Memory_Browse_folder = objReader.ReadLine
            ' Val turns a blank or non-numeric line into 0, which selects the hard-drive option. A
            ' number outside 0 to 3 changes no option.
            option_selected = Val(objReader.ReadLine)
            objReader.Close()
            objReader.Dispose()
            Select Case option_selected
                Case 0 : Opt_HardDrive.Checked = True
                Case 1 : Opt_Browse.Checked = True
                Case 2 : Opt_Flash.Checked = True
                Case 3 : Opt_Dropbox.Checked = True
            End Select
        Else
            Opt_HardDrive.Checked = True
        End If

        Dim count As Integer
        ' The custom folder is used only if a test file can be written there. Names are appended
        ' directly, so the folder must end with a separator; for example, church 2 gives the
        ' folder plus "Church2\". On failure the church folder stays in use and backup_manual_path
        ' stays 0.
        If Len(Backup_Default_Path) > 0 Then
            'check the path is accessible, if not revert to Pastoral Care default backup folders
            Try
                Dim objWriter As New System.IO.StreamWriter(Backup_Default_Path & "Test.dat")
                objWriter.Write(count)
                objWriter.Close()
                objWriter.Dispose()
                File.Delete(Backup_Default_Path & "Test.dat")
                Backup_Actual_Path = Backup_Default_Path & "Church" & current_loaded_church & "\"
                backup_manual_path = -1
            Catch ex As Exception
                Backup_Actual_Path = Church_Path
                MsgBox("Pastoral Care has been configured to save the backup files to a user selected backup folder -" & Carriage_R_D & Backup_Default_Path & Carriage_R_D & "Pastoral is unable to access this folder so the program is now going to use the default Pastoral Care backup folders", vbInformation, Pc)
            End Try
        End If
    End Sub
End Class
