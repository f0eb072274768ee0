' Backs up or restores a document folder as a zip archive with the Xceed Zip library, showing
' overall byte progress in a bar. The direction comes from the shared pass1: 1 means backup, any
' other value restore. Load sets the title and Shown starts the work, so the form is visible
' before the copy runs. PassA holds the zip file path and CarePlus_Path the folder, and each path
' through the work ends by closing the form.
Imports Xceed.Zip
Imports Xceed.FileSystem
Imports Xceed.Ftp
Public Class ChildSafe_Documents_Zip
    ''' <summary>
    ''' WithEvents lets ByteProgression fire on this form while CopyFilesTo runs, because this same
    ''' object is passed to each copy.
    ''' </summary>
    Private WithEvents m_zipEvents As New ZipEvents

    Private Sub m_zipEvents_ByteProgression(ByVal sender As Object, ByVal e As Xceed.FileSystem.ByteProgressionEventArgs) Handles m_zipEvents.ByteProgression

        ' Sets the bar to the percentage of bytes done across all files. Increment(1) then adds
        ' one, which the ProgressBar clamps at its Maximum.
        If TotalBytesProgressBar.Value < 101 Then
            TotalBytesProgressBar.Value = e.AllFilesBytes.Percent
            TotalBytesProgressBar.Increment(1)
        End If

    End Sub

    Private Sub CarePlus_Documents_Zip_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' once the dialog ends: Mono fails a dialog disposed in Load or Shown
    End Sub

    Public Sub New()
        ' This call is required by the designer.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub CarePlus_Documents_Zip_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        If pass1 = 1 Then
            Me.Text = "Child Safe Backup"
        Else
            Me.Text = "Child Safe Restore"
        End If

    End Sub

    Private Sub CarePlus_Documents_Zip_Shown(sender As System.Object, e As System.EventArgs) Handles MyBase.Shown

        If pass1 = 1 Then
            Backup_files()

        Else
            Restore_files()

        End If

    End Sub
    Public Sub Backup_files()

        Try
            Dim DestinationPath As New DiskFile(PassA)

            ' The archive file is created when absent so ZipArchive has a file to write into.
            If DestinationPath.Exists = False Then DestinationPath.Create()

            Dim archive As New ZipArchive(DestinationPath)
            ' Spanning off keeps the whole backup in a single zip file.
            archive.AllowSpanning = False

            Dim Destinationfolder As New DiskFolder(CarePlus_Path)

            ' CopyFilesTo takes the events object, user data ("Zipping"), destination, recursive
            ' flag (pass), replace-existing flag and filters, so "*.*" with recursion zips every
            ' file in the folder tree.
            Dim args, pass As Object
            args = "*.*"
            pass = True
            ' The inner handler shows the copy error to the user and exits, while the outer Catch
            ' reports earlier failures through err with an empty user message.
            Try
                Destinationfolder.CopyFilesTo(m_zipEvents, "Zipping", archive, pass, True, args)
            Catch ex As Exception
                CursorFree()
                MsgBox("The program was unable to make the zip file" & Carriage_R_D & "The following is the error message received" & Carriage_R_D & ex.Message, MsgBoxStyle.Information, Pc)
                Close()
                Exit Sub
            End Try

            ' Filling the bar and pumping messages paints it complete before the modal MsgBox
            ' blocks the form.
            TotalBytesProgressBar.Value = 100
            TotalBytesProgressBar.Refresh()
            Application.DoEvents()

            MsgBox("Child Safe Documents Backup Completed", MsgBoxStyle.Information, Pc)
            Close()

        Catch ex As Exception
            Dim User_message As String = ""
            err("Child Safe Backup Documents", ex, User_message, 0)        'Disk Full, Network Down, CD_Dvd read only so do not process any error message.
            Close()
        End Try

    End Sub
    Public Sub Restore_files()
        Try

            Dim DestinationPath As New DiskFile(PassA)
            Dim archive As New ZipArchive(DestinationPath)
            Dim Destinationfolder As New DiskFolder(CarePlus_Path)

            Dim args As Object
            args = "*.*"


            Try
                ' Extracts every entry into CarePlus_Path recursively, replacing files that
                ' already exist there.
                archive.CopyFilesTo(m_zipEvents, "Extracting", Destinationfolder, True, True, args)
            Catch ex As Exception
                CursorFree()
                MsgBox("The program was unable to open the zip file" & Carriage_R_D & "The following is the error message received" & Carriage_R_D & ex.Message, MsgBoxStyle.Information, Pc)
                Close()
                Exit Sub
            End Try

            TotalBytesProgressBar.Value = 100
            TotalBytesProgressBar.Refresh()
            Application.DoEvents()

            MsgBox("Child Safe Documents Restore Completed", MsgBoxStyle.Information, Pc)
            Close()


        Catch ex As Exception
            Dim User_message As String = ""
            err("Child Safe Restore Documents", ex, User_message, 0)       'Disk Full, Network Down.
            Close()
        End Try


    End Sub
End Class
