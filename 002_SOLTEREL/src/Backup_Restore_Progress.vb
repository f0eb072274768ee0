''' <summary>
''' One-shot progress window. zipp.Mode 1 stages files with prepare_backup and then zips them; any
''' other mode extracts and restores. The form closes itself on every path (Mono's ShowDialog fails on a
''' form disposed inside its own Shown) and FormClosed disposes it once the dialog ends, so the next showing
''' is a new form whose Shown runs (Mono raises no second Shown on a form closed in its Shown).
''' </summary>
Public Class Backup_Restore_Progress
    ''' <summary>
    ''' Guard flag for Shown: 0 means the backup or restore has not started, -1 means it has.
    ''' FormClosing puts it back to 0.
    ''' </summary>
    Dim loaded As Integer
    ''' <summary>
    ''' One event source shared by both directions. It is passed into every CopyFilesTo call so
    ''' ByteProgression fires while files are zipped or extracted.
    ''' </summary>
    Private WithEvents m_zipEvents As New Xceed.Zip.ZipEvents
    Private Sub m_zipEvents_ByteProgression( _
    ByVal sender As Object, ByVal e As Xceed.FileSystem.ByteProgressionEventArgs) Handles m_zipEvents.ByteProgression

        ' The bar is set to the archive-wide percentage and then nudged one step. For example,
        ' Percent 40 shows 41, and Increment stops at the bar's Maximum.
        If TotalBytesProgressBar.Value < 101 Then
            TotalBytesProgressBar.Value = CInt(e.AllFilesBytes.Percent)
            TotalBytesProgressBar.Increment(1)
        End If
    End Sub


    Private Sub Zip_Progress_Activated(sender As Object, e As EventArgs) Handles Me.Activated

    End Sub

    ''' <summary>
    ''' Every close, whether after success, failure or an early exit, clears the remote-upload flag
    ''' and re-arms the Shown guard.
    ''' </summary>
    Private Sub Backup_Restore_Progress_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Remote_Upload_Active = 0
        loaded = 0
    End Sub

    Private Sub Zip_Progress_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = zipp.Caption
    End Sub
    Public Sub New()
        MyBase.New()
        Call Scale_Mode_Auto_Set(Me)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Call Scale_Mode_Rescale_Set(Me)

    End Sub
    ''' <summary>
    ''' Copies every entry of the zip at zipp.FileName into zipp.Destination, recursing and
    ''' replacing existing files, then lets Restore.Put_Back_files move them into place. A copy
    ''' failure sets pass1 = 1 and returns straight away, before Put_Back_files and
    ''' emergancy_recover.
    ''' </summary>
    Private Sub extract_file()
        Dim MySource As Object
        Dim FromFolder As New Xceed.FileSystem.DiskFile(zipp.FileName)
        Dim zipfil As New Xceed.Zip.ZipArchive(FromFolder)
        Dim ToFolder As New Xceed.FileSystem.DiskFolder(zipp.Destination)

        MySource = "*.*"
        Try
            zipfil.CopyFilesTo(m_zipEvents, "Extracting", ToFolder, True, True, MySource)

        Catch ex As Exception
            CursorFree()
            MsgBox("The program was unable to open the zip file" & Carriage_R_D & "The following is the error message received" & Carriage_R_D & ex.Message, vbInformation, Pc)
            pass1 = 1
            Exit Sub
        End Try
        TotalBytesProgressBar.Value = 100
        TotalBytesProgressBar.Refresh()
        Application.DoEvents()
        Restore.Put_Back_files()
        ' For a downloaded upload restore, the downloaded file is removed and the program restarts
        ' without showing zipp.Message.
        If Upload_Backup_File = -1 Then
            If System.IO.File.Exists(local_setting_path & downloaded_file) Then System.IO.File.Delete(local_setting_path & downloaded_file)
            CommonSub.Remove_Global_Lock()
            CommonSub.reboot_program(current_loaded_church)
            CursorFree()
            Exit Sub
        End If
        CommonSub.CursorFree()
        If pass1 = 0 Then
            If backup_failed = 0 Then
                MsgBox(zipp.Message, vbInformation, Pc)
            End If
            backup_failed = 0
            Call CommonSub.Remove_Global_Lock()
            CommonSub.reboot_program(current_loaded_church)
            Exit Sub
        End If
        ' Reached only when Upload_Backup_File is not -1 and pass1 is non-zero after
        ' Put_Back_files.
        emergancy_recover() 'this will only happen if the backup failed - pass1 = 1
        Call CommonSub.Remove_Global_Lock()

    End Sub
    ''' <summary>
    ''' Rebuilds live data from the .tmp and extension-filtered copies in Compact\backup. Outside
    ''' the developer edition each failing step is skipped and the next one runs, so a partial
    ''' recovery still reaches the reboot.
    ''' </summary>
    Public Sub emergancy_recover()
        If Developer_Edition = 0 Then On Error Resume Next
        ' The live databases are deleted first because File.Copy without overwrite throws when the
        ' destination already exists.
        If System.IO.File.Exists(Church_Path & Family_DB) Then
            System.IO.File.Delete(Church_Path & Family_DB)
        End If
        If System.IO.File.Exists(Global_Path & Global_DB) Then
            System.IO.File.Delete(Global_Path & Global_DB)
        End If
        System.IO.File.Copy(Church_Path & "Compact\backup\Main_DB_Backup.tmp", Church_Path & Family_DB)
        System.IO.File.Copy(Church_Path & "Compact\backup\Global_DB_Backup.tmp", Global_Path & Global_DB)
        ' Each target folder is emptied before being refilled, so files added after the backup
        ' copy was taken do not survive the recovery.
        RemoveFiles(Church_Path & "Nbook", "*.*")
        RemoveFiles(Church_Path & "Portrait", "*.*")
        CopyFiles(Church_Path & "Compact\backup", Church_Path & "Nbook", "*.Fll")
        CopyFiles(Church_Path & "Compact\backup", Church_Path & "Portrait", "*.jpg")
        RemoveFiles(Church_Path & "Email_History", "*.*")
        RemoveFiles(Church_Path & "Roster_History", "*.*")
        RemoveFiles(Church_Path & "SMS_History", "*.*")
        CopyFiles(Church_Path & "Compact\backup", Church_Path & "Email_History", "*.Eml")
        CopyFiles(Church_Path & "Compact\backup", Church_Path & "Roster_History", "*.Ehs")
        CopyFiles(Church_Path & "Compact\backup", Church_Path & "Roster_History", "*.Phs")
        CopyFiles(Church_Path & "Compact\backup", Church_Path & "Sms_History", "*.SMS")
        reboot_program(current_loaded_church)
    End Sub
    ''' <summary>
    ''' Zips the whole zipp.Source tree into the file zipp.FileName. The staging folder is then
    ''' emptied, and for ordinary backups the result is logged and a message is shown.
    ''' </summary>
    Private Sub compress_file()
        Dim MySource As Object
        Dim ToFolder As New Xceed.FileSystem.DiskFile(zipp.FileName)

        ' The disk file must exist before ZipArchive wraps it.
        If Not ToFolder.Exists Then
            ToFolder.Create()
        End If
        Dim zipfil As New Xceed.Zip.ZipArchive(ToFolder)

        zipfil.AllowSpanning = False
        Dim FromFolder As New Xceed.FileSystem.DiskFolder(zipp.Source)

        Dim recurse As Object
        MySource = "*.*"
        recurse = True
        Try
            ' Recursive copy replaces matching entries in the archive. On failure pass1 = 1 and
            ' Compact is left as staged.
            FromFolder.CopyFilesTo(m_zipEvents, "Zipping", zipfil, recurse, True, MySource)
        Catch ex As Exception
            CursorFree()
            MsgBox("The program was unable to make the zip file" & Carriage_R_D & "The following is the error message received" & Carriage_R_D & ex.Message, vbInformation, Pc)
            pass1 = 1
            Exit Sub
        End Try

        TotalBytesProgressBar.Value = 100
        TotalBytesProgressBar.Refresh()
        Application.DoEvents()

        RemoveFiles(Church_Path & "Compact", "*.*")
        Application.DoEvents()
        ' Uploads (Upload_Backup_File non-zero) skip the log and every message box.
        If Upload_Backup_File = 0 Then
            OpenSE("Tbl_backup_archive")
            ' When the log holds more than 300 rows, DeleteRowSE is called for x = 0 through 100,
            ' which is 101 calls, before the new row is added.
            If MaxRowSE > 300 Then 'just keep the last 300 backups
                For x = 0 To 100
                    DeleteRowSE(x)
                Next
            End If
            ' The stored path is cut to its first 200 characters, so a 250-character path is
            ' logged as only its first 200.
            If Len(zipp.FileName) > 200 Then zipp.FileName = Left1(zipp.FileName, 200)
            AddRowSE()
            RowDataSE("backup_date", Now)
            RowDataSE(("backup_where"), zipp.FileName)
            UpdateRowSE()
            SaveSE()
            CursorFree()
            Dim backedup_done As Integer = 0
            ' Hard drive and Dropbox each show their own message. zipp.Message is shown only when
            ' neither option is checked.
            If Backup.Opt_HardDrive.Checked Then
                backedup_done = -1
                MsgBox("Success - The Pastoral Care data has been saved to the hard drive on this computer." & Carriage_R_D & "It is good practice to regularly backup your data to a removable drive so that if anything happens to this computer you can use a backup not connected to this computer.", vbInformation, Pc)
            End If
            If Backup.Opt_Dropbox.Checked = True Then
                MsgBox("Success - The Pastoral Care data has been saved to Drop-box", vbInformation, Pc)
                backedup_done = -1
            End If
            If backedup_done = 0 Then
                MsgBox(zipp.Message, vbInformation, Pc)
            End If
        End If
    End Sub
    Private Sub TotalBytesProgressBar_Click(sender As Object, e As EventArgs) Handles TotalBytesProgressBar.Click

    End Sub

    Private Sub Backup_Restore_Progress_Resize(sender As Object, e As EventArgs) Handles Me.Resize

    End Sub

    ''' <summary>
    ''' Runs the whole job on the UI thread. The Mode 1 branch stages with prepare_backup then zips,
    ''' and every other mode extracts. Each exit path ends in Close.
    ''' </summary>
    Private Sub Backup_Restore_Progress_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            If loaded = 0 Then
                CursorBusy()
                loaded = -1
                TotalBytesProgressBar.Refresh()
                If zipp.Mode = 1 Then
                    ' A failed staging (-1) closes the form without creating or touching the zip.
                    If prepare_backup() = -1 Then
                        Me.Close()
                        Exit Sub
                    End If
                    compress_file()
                Else
                    extract_file()
                End If
                CursorFree()
                Me.Close()
            End If
        Catch ex As Exception
            ' Any exception escaping the steps is reported through err, and the form still closes.
            err("Backup/Restore", ex, "", 0)
            Me.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Stages everything to be backed up into Church_Path\Compact, which compress_file then zips
    ''' when zipp.Source points there. It returns 0 when staging succeeds and -1 after reporting any
    ''' exception.
    ''' </summary>
    Public Function prepare_backup() As Integer
        Try
            CursorBusy()
            ' Compact and Compact\backup are cleared first so that files from an earlier run
            ' cannot enter this archive.
            RemoveFiles(Church_Path & "Compact", "*.*")
            RemoveFiles(Church_Path & "Compact\backup", "*.*")
            Dim wr As IO.StreamWriter
            ' A marker file with fixed text goes into every archive.
            wr = New IO.StreamWriter(Church_Path & "Compact\" & Backup_Test_File)
            wr.Write("Pastoral Care Backup file")
            wr.Close()
            wr.Dispose()
            If Upload_Backup_File = -1 Then
                If System.IO.File.Exists(Church_Path & "Upload_Information.txt") Then
                    System.IO.File.Copy(Church_Path & "Upload_Information.txt", Church_Path & "Compact\Upload_Information.txt")
                End If
            End If
            ' The family database copy has no existence check, so a missing file ends staging with
            ' -1.
            System.IO.File.Copy(Church_Path & Family_DB, Church_Path & "Compact\" & Family_DB)
            If System.IO.File.Exists(Church_Path & "Visitation.Dat") Then
                System.IO.File.Copy(Church_Path & "Visitation.dat", Church_Path & "Compact\Visitation.dat")
            End If

            If Remote_Upload_Active = -1 Then
                Dim store_path As String
                ' "\Cloud" is removed from Path to find the Cloud_Host folder. For example,
                ' D:\Data\Cloud\ gives D:\Data\Cloud_Host\History.
                If InStr(Path, "\Cloud", CompareMethod.Binary) > 0 Then
                    store_path = Path.Replace("\Cloud", "")
                Else
                    store_path = Path
                End If
                CopyFiles(store_path & "Cloud_Host\History", Church_Path & "Compact", "*.Clt") 'Cloud user health check data
                If System.IO.File.Exists(store_path & "Cloud_Host\Error_Record.dat") Then
                    FileCopy(store_path & "Cloud_Host\Error_Record.dat", Church_Path & "Compact\Error_Record.dat") 'Cloud user health check data
                End If
                If System.IO.File.Exists(store_path & "Cloud_Host\Cloud_Users.dat") Then
                    FileCopy(store_path & "Cloud_Host\Cloud_Users.dat", Church_Path & "Compact\Cloud_Users.dat") 'Cloud user health check data
                End If
            End If
            ' Each checkbox on the Backup form adds its own group of files by extension. The
            ' global database copy inside this block is unchecked and fails staging if the file is
            ' absent.
            If Backup.Chk_GlobalDB.Checked Then
                CopyFiles(Path & "SMS", Church_Path & "Compact", "*.str") 'sms templates
                CopyFiles(Path & "Email", Church_Path & "Compact", "*.erc") 'email templates
                CopyFiles(Path & "Email_Signature", Church_Path & "Compact", "*.eso") 'email signatures
                CopyFiles(Path & "Letter", Church_Path & "Compact", "*.CsL") 'letter templates
                CopyFiles(Path & "Logo", Church_Path & "Compact", "*.plg") 'logo pictures
                CopyFiles(Path & "Logo", Church_Path & "Compact", "*.pwt") 'logo pictures
                CopyFiles(Global_Path, Church_Path & "Compact", "*.Glb") 'variables files
                System.IO.File.Copy(Global_Path & Global_DB, Church_Path & "Compact\" & Global_DB)
                If System.IO.File.Exists(Global_Path & "Scribble_Pad.dat") Then
                    System.IO.File.Copy(Global_Path & "Scribble_Pad.dat", Church_Path & "Compact\Scribble_Pad.dat")
                End If
                CopyFiles(Path & "Custom", Church_Path & "Compact", "*.CsD") 'custom data templates
                CopyFiles(Path & "Custom", Church_Path & "Compact", "*.CsR") 'custom data templates
                CopyFiles(Path & "Custom", Church_Path & "Compact", "*.CFR") 'custom data templates
            End If

            If Backup.chk_Audio.Checked = True Then
                CopyFiles(Path & "Audio", Church_Path & "Compact", "*.wav")
            End If
            If Backup.Chk_History.Checked Then
                CopyFiles(Church_Path & "Email_History", Church_Path & "Compact", "*.Eml") 'email History
                CopyFiles(Church_Path & "Roster_History", Church_Path & "Compact", "*.Ehs") 'email History
                CopyFiles(Church_Path & "Roster_History", Church_Path & "Compact", "*.phs") 'Roster history
                CopyFiles(Church_Path & "Sms_History", Church_Path & "Compact", "*.SMS") 'Sms history
            End If
            If Backup.Chk_Notes.Checked Then
                CopyFiles(Church_Path & "Nbook", Church_Path & "Compact", "*.Fll") 'Notes
            End If
            If Backup.Chk_Portraits.Checked Then
                CopyFiles(Church_Path & "Portrait", Church_Path & "Compact", "*.Jpg") 'Portraits files
            End If

            Call CursorFree()
            ' Switching to Blocks lets the percentages written by ByteProgression draw as a
            ' filling bar during zipping.
            TotalBytesProgressBar.Style = ProgressBarStyle.Blocks
            prepare_backup = 0
        Catch ex As Exception
            err("Backup Preparation", ex, "Pastoral Care was unable to prepare your files for backup, backup was not successful", 0)
            prepare_backup = -1
        End Try
    End Function
    Private Sub Backup_Restore_Progress_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' once the dialog ends: Mono fails a dialog disposed in Load or Shown
    End Sub
End Class
