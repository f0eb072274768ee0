' Backs up the child safe documents folder to a zip file, and restores the folder from such a zip.
' Backup writes a marker file, Pc_Documents.dat, into CarePlus_Path. It then sets PassA to the
' chosen zip name and pass1 to 1 before opening ChildSafe_Documents_Zip. Restore asks for
' confirmation and checks the chosen zip with Test_Zip. Only then does it empty CarePlus_Path, set
' PassA and pass1 to 2, and open the same zip form.
Imports System.Math
Public Class ChildSafe_Document_Backup
    Private Sub btn_Backup_Click(sender As Object, e As EventArgs) Handles btn_Backup.Click
        Dim Dialog As New SaveFileDialog
        ' Len returns 0 for both an empty string and Nothing, so either falls back to the local
        ' data folder.
        If Len(Backup_Default_Path) = 0 Then
            Dialog.InitialDirectory = local_Data_Saving_Folder
        Else
            Dialog.InitialDirectory = Backup_Default_Path
        End If
        Dialog.Filter = "Zip|*.zip"
        Dialog.Title = "Backup Pastoral Care Child Safe Documents to..."
        Dialog.FileName = CarePlus_Backup
        If Dialog.ShowDialog() = DialogResult.Cancel Then
            Exit Sub
        End If
        If Dialog.FileName = "" Then
            MsgBox("Unable to Backup as no filename was selected", vbInformation, Pc)
            Exit Sub
        End If
        PassA = Dialog.FileName ' Saves the name of the backup file.
        ' The marker is recreated on every backup so the archive carries it; Test_Zip accepts a
        ' zip for restore only when this file sits at the archive root.
        If System.IO.File.Exists(CarePlus_Path & "Pc_Documents.dat") Then System.IO.File.Delete(CarePlus_Path & "Pc_Documents.dat")
        Dim file As System.IO.StreamWriter
        file = New System.IO.StreamWriter(CarePlus_Path & "Pc_Documents.dat")
        file.Write("Child Safe Documents")
        file.Close()
        file.Dispose()
        ' PassA and pass1 must both be set before the zip form opens; 1 here marks a backup, while
        ' Btn_Restore_Click uses 2.
        pass1 = 1
        ChildSafe_Documents_Zip.ShowDialog()
    End Sub

    Private Sub Btn_Restore_Click(sender As Object, e As EventArgs) Handles Btn_Restore.Click
        Dim response As Integer
        ' Answering No stops before any dialog is shown or any file is touched.
        If MsgBox("The process of restoring files from a backup requires all the Documents in your Child Safe Document folder to be deleted first" & Carriage_R_D & "Do you wish to continue?", vbQuestion + vbYesNo, Pc) = vbNo Then Exit Sub
        Dim Dialog As New OpenFileDialog
        If response = -1 Then
            If Len(Backup_Default_Path) = 0 Then
                Dialog.InitialDirectory = local_Data_Saving_Folder
            Else
                Dialog.InitialDirectory = Backup_Default_Path
            End If
        Else
            If Len(Backup_Default_Path) = 0 Then
                Dialog.InitialDirectory = local_Data_Saving_Folder
            Else
                Dialog.InitialDirectory = Backup_Default_Path
            End If
        End If
        Dialog.Filter = "Zip|*.zip"
        Dialog.Title = "Restore Pastoral Care Child Safe Documents from..."
        Dialog.FileName = CarePlus_Backup
        If Dialog.ShowDialog() = DialogResult.Cancel Then
            Exit Sub
        End If
        If Dialog.FileName = "" Then
            MsgBox("Unable to Backup as no filename was selected", vbInformation, Pc)
            Exit Sub
        End If
        PassA = Dialog.FileName ' Saves the name of the backup file.
        ' The archive is validated before the folder is emptied, so choosing a wrong zip leaves
        ' the existing documents in place.
        If Test_Zip(PassA) = -1 Then Exit Sub
        Try
            ' If any delete throws, the restore stops here and the zip form is never opened,
            ' though files already removed stay removed.
            RemoveFiles(CarePlus_Path, "*.*")
        Catch ex As Exception
            MsgBox("Unable to delete all the Documents in the folder " & CarePlus_Path & Carriage_R & "This could have happened if another user had a document open. Restoring files has been stopped", vbInformation, Pc)
            Exit Sub
        End Try
        pass1 = 2
        ChildSafe_Documents_Zip.ShowDialog()
    End Sub

    Private Sub CarePlus_Document_Backup_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub
    Public Sub New()

        ' This call is required by the designer.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)

    End Sub
    Private Sub CarePlus_Document_Backup_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub

    ''' <summary>
    ''' Returns 0 when the zip holds Pc_Documents.dat at its root, and -1 otherwise. A missing file
    ''' or any exception also gives -1, after a message or an err report, and callers treat -1 as
    ''' stop.
    ''' </summary>
    Public Function Test_Zip(ByVal zipFilename As String) As Integer

        Try

            Dim Ft As Xceed.FileSystem.DiskFile
            Dim zip As Xceed.Zip.ZipArchive
            Dim files As Xceed.FileSystem.AbstractFile()
            Dim f As Xceed.FileSystem.AbstractFile
            Dim filespec As String
            filespec = "*.Dat"
            ' Create an instance of the zip archive
            Ft = New Xceed.FileSystem.DiskFile(zipFilename)
            If Not Ft.Exists Then
                MsgBox("This is not a " & Pc & " CarePlusbackup file", vbInformation, Pc)
                Return -1
            End If
            zip = New Xceed.Zip.ZipArchive(Ft)
            ' Get the files matching the filespec
            files = zip.GetFiles(True, filespec)
            For Each f In files
                ' Both sides are upper-cased, so case does not matter. The path must equal
                ' "\PC_DOCUMENTS.DAT" exactly, so a copy in a subfolder such as
                ' "\old\Pc_Documents.dat" is rejected.
                If UCase(f.FullName) = "\" & UCase("Pc_Documents.dat") Then
                    Return 0
                End If
            Next
            MsgBox("This is not a " & Pc & " Child Safe backup file", vbInformation, Pc)
            Return -1
        Catch ex As Exception
            err("Testing Child Safe Zip file", ex, "", 0)
            Return -1
        End Try

    End Function
    Private Sub btn_close_Click(sender As Object, e As EventArgs) Handles btn_close.Click
        Me.Close()
    End Sub

End Class
