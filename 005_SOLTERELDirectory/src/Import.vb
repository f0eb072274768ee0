' Imports a zipped directory archive. When the form is first shown, it extracts the archive named
' by PassA into upload_path, checks that both detail files arrived, then clears Data_path and
' copies the data, images and optional menu, notice and format files into place. Extraction
' reports through ZipEvents: byte progress drives the progress bar, and an item that fails on a
' bad password opens Zip_Password, whose result comes back through the shared pass1 and PassA.
' aborted_import, set by the exception handler, tells the Shown handler to close without
' installing. Every outcome ends by closing the form.
Imports Xceed.FileSystem.Progression
Imports Xceed.FileSystem
Imports Xceed.Zip

Public Class Import
    ''' <summary>
    ''' aborted_import becomes -1 when the password prompt is abandoned or retries run out. dn_once
    ''' keeps the incorrect-password message to one showing for this form.
    ''' </summary>
    Private aborted_import, dn_once As Integer
    Private WithEvents m_zipEvents As New ZipEvents

    Private Sub Import_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub
    Private Sub m_zipEvents_ByteProgression(ByVal sender As Object, ByVal e As ByteProgressionEventArgs) Handles m_zipEvents.ByteProgression
        ' After an abort, progress is no longer shown. DoEvents lets the form repaint while the
        ' CopyFilesTo call runs synchronously.
        If aborted_import <> -1 Then
            If ProgressBar.Value < 101 Then
                ProgressBar.Value = CInt(e.AllFilesBytes.Percent)
            End If
            System.Windows.Forms.Application.DoEvents()
        End If
    End Sub
    Public Sub m_zipevents_ItemException(ByVal sender As Object, ByVal e As ItemExceptionEventArgs) Handles m_zipEvents.ItemException


        ' Prompt the user only for zip files that could not be extracted because of a bad password.
        If ((TypeOf e.CurrentItem Is Xceed.Zip.ZippedFile) AndAlso (TypeOf e.Exception Is Xceed.Zip.InvalidDecryptionPasswordException)) Then


            ' The shared m_RetryCounter allows three prompts. Each retry sets the uppercased PassA
            ' as the archive's default password and asks the library to try the item again.
            If m_RetryCounter < 3 Then
                Zip_Password_active = -1
                Zip_Password.ShowDialog()
                ' If the dialog leaves pass1 at -1, the attempt ends. The counter is forced to 3
                ' so that later failing items take the Else branch, and this item is skipped.
                If pass1 = -1 Then
                    aborted_import = -1
                    m_RetryCounter = 3
                    e.Action = ItemExceptionAction.Ignore


                    Exit Sub
                End If

                ' The password is set on the whole archive, so the retried item and any later
                ' items use it.
                CType(e.CurrentItem.RootFolder, ZipArchive).DefaultDecryptionPassword = UCase(PassA)


                ' Set the Action property of the event object to Retry so that the user
                ' has the chance to retry the item again.
                e.Action = ItemExceptionAction.Retry

                m_RetryCounter += 1
            Else
                If dn_once = 0 Then
                    dn_once = -1
                    MsgBox("Incorrect Password", MsgBoxStyle.Information, Pc)

                End If
                aborted_import = -1
                e.Action = ItemExceptionAction.Ignore
            End If
        End If

    End Sub

    Private Sub Import_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' The window is disposed once its dialog loop runs: disposed within Shown, ShowDialog fails under Mono.
        ProgressBar.Maximum = 100

        ' pass1 starts at 0 and is set to -1 here only after a completed install. Old upload files
        ' are removed first so the checks below see only this archive's contents.
        pass1 = 0
        cleanup_old_files()

        Dim m_extractFrom As String
        Dim f As Integer
        Dim myArchive As ZipArchive
        Dim extractTo As DiskFolder
        Dim mask As [String]
        m_extractFrom = PassA


        Dim file As New DiskFile(m_extractFrom)
        myArchive = New ZipArchive(file)
        ' Extraction starts with an empty password. Encrypted items then raise ItemException,
        ' which handles the prompting.
        myArchive.DefaultDecryptionPassword = ""

        extractTo = New DiskFolder(upload_path)

        ' Take action on all files
        mask = "*.*"

        ' Copy all files to the OUTPUT directory.
        Try
            myArchive.CopyFilesTo(m_zipEvents, "Extracting", extractTo, True, True, mask)

            ' An abandoned password entry closes the form before anything in Data_path is touched.
            If aborted_import = -1 Then
                Close()
                Exit Sub
            End If



            ' After a password prompt, an empty upload folder means nothing was decrypted, and
            ' this is treated as a wrong password.
            If Zip_Password_active <> 0 Then
                If CountFiles(upload_path, "*.*") = 0 Then
                    MsgBox("Incorrect Password has been entered", MsgBoxStyle.Information, Pc)
                    Close()
                    Exit Sub
                End If
            End If


            If IO.File.Exists(upload_path & Import_Test_File) Then IO.File.Delete(upload_path & Import_Test_File)
            f = 0
            ' f counts the two detail files. For example, an archive holding only
            ' Family_Details.dat gives f = 1 and is rejected.
            If IO.File.Exists(upload_path & "Family_Details.dat") Then f = 1
            If IO.File.Exists(upload_path & "Personal_Details.dat") Then f += 1
            ' Anything other than both detail files means an incomplete archive. Both must come
            ' together.
            If f <> 2 Then
                MsgBox("The data imported was an incomplete Directory import file, please obtain a new import file to load into the program", MsgBoxStyle.Information, Pc)
                Close()
                Exit Sub
            End If


            ' Existing data is removed only after the archive has passed the checks above.
            RemoveFiles(Data_path, "*.*")

            If IO.File.Exists(Data_path & "Family_Details.dat") Then IO.File.Delete(Data_path & "Family_Details.dat")
            If IO.File.Exists(Data_path & "Personal_Details.dat") Then IO.File.Delete(Data_path & "Personal_Details.dat")
            ' Format.dat lives in path, not Data_path. format_address ends at -1 when the archive
            ' supplies the file, and at 0 when only an old copy was removed.
            If IO.File.Exists(path & "Format.dat") Then
                IO.File.Delete(path & "Format.dat")
                format_address = 0
            End If
            If IO.File.Exists(upload_path & "Format.dat") Then
                IO.File.Copy(upload_path & "Format.dat", path & "Format.dat")
                format_address = -1
            End If

            ' The explicit deletes above make sure these targets are absent, because two-argument
            ' File.Copy throws when the destination exists.
            IO.File.Copy(upload_path & "Family_Details.dat", Data_path & "Family_Details.dat")
            IO.File.Copy(upload_path & "Personal_Details.dat", Data_path & "Personal_Details.dat")

            CopyFiles(upload_path, Data_path, "*.jpg")
            CopyFiles(upload_path, Data_path, "*.rdf")

            ' The menu and notice files are optional and are copied only when present.
            If IO.File.Exists(upload_path & "Directory_Main_Menu.dat") Then
                IO.File.Copy(upload_path & "Directory_Main_Menu.dat", Data_path & "Directory_Main_Menu.dat")
            End If
            If IO.File.Exists(upload_path & "Main_Menu.dat") Then
                IO.File.Copy(upload_path & "Main_Menu.dat", Data_path & "Main_Menu.dat")
            End If

            If IO.File.Exists(upload_path & "Notice.dat") Then
                IO.File.Copy(upload_path & "Notice.dat", Data_path & "Notice.dat")
            End If

            pass1 = -1
            MsgBox("The new Directory data has been installed", MsgBoxStyle.Information, Pc)
            Close()
        Catch ex As Exception

            ' Any failure during extraction or copying closes the form with the exception message.
            ' Files already copied into Data_path stay where they are.
            MsgBox("The program was unable to open the import file" & Carriage_R_D & "The following is the error message received" & Carriage_R_D & ex.Message, MsgBoxStyle.Information, Pc)
            Close()
        End Try

    End Sub
    Private Sub cleanup_old_files()

        ' On Error Resume Next lets a failed delete pass without stopping the import.
        On Error Resume Next
        RemoveFiles(upload_path, "*.*")

    End Sub

    Private Sub Import_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' once the dialog ends: Mono fails a dialog disposed in Load or Shown
    End Sub
End Class
