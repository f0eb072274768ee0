''' <summary>
''' Modal dialog that downloads the AnyDesk installer over FTP as soon as it is shown, then closes
''' itself. The Shown handler runs download_update once, and the abort button cancels the transfer
''' through m_client and records it in about_ftp. The Shown handler turns about_ftp into pass1 = -1
''' for the caller, and Anydesk_Download_Installation stays -1 while the download runs.
''' </summary>
Public Class Anydesk_Download
    Dim about_ftp As Integer
    Sub download_update()
        ' Any runtime error jumps to label 5, which disconnects without raising and clears
        ' Anydesk_Download_Installation, so the flag never stays -1.
        On Error GoTo 5
        Anydesk_Download_Installation = -1

        Sync_Progress_Bar()
        Progressbar.Value = 0
        Application.DoEvents()

        ' Removing an earlier copy first means the caller's existence check after this dialog
        ' finds only a file written by this run.
        If System.IO.File.Exists(local_setting_path + "AnyDesk.exe") Then System.IO.File.Delete(local_setting_path + "AnyDesk.exe")

        Call Connect(3)

        ChangeCurrentFolder(Anydesk_Download_Folder_On_Net)
        ' Abort becomes available only once connected and in the remote folder.
        btn_abort.Enabled = True
        ChangeLocalFolder(local_setting_path)

        Progressbar.Style = ProgressBarStyle.Blocks
        Application.DoEvents()
        ReceiveFile(Anydesk_Installer_File)
        If FTP_Failed Then flush_file(local_setting_path + "AnyDesk.exe")
        Disconnect()

        speed.Text = ""
        done_s.Text = ""
        Anydesk_Download_Installation = 0
        Exit Sub

5:
        Disconnect_Quietly()
        Anydesk_Download_Installation = 0

    End Sub
    Private Sub Disconnect_Quietly()
        Try
            Disconnect()
        Catch
        End Try
    End Sub
    Private Sub Update_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub
    Public Sub New()
        ' This call is required by the designer.

        Call Scale_Mode_Auto_Set(Me)

        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Call Scale_Mode_Rescale_Set(Me)
    End Sub
    Private Sub btn_abort_Click(sender As Object, e As EventArgs) Handles btn_abort.Click

        Dim saver1 As Integer

        saver1 = MsgBox("Aborting the download will shut down the download program." + vbCr + vbCr _
                                    + "Do you wish to abort the download?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc)
        If saver1 = MsgBoxResult.No Then
        Else
            m_client.Abort()
            about_ftp = -1
        End If

    End Sub
    Dim loaded As Integer
    Private Sub Update_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        Try
            ' Guard so the download starts only once, even if Shown is raised again while Show and
            ' DoEvents pump messages.
            If loaded = 0 Then
                loaded = -1
                Show()
                Application.DoEvents()

                download_update()
                If about_ftp = -1 Then pass1 = -1
                loaded = 0
                Me.Close()
            End If
        Catch ex As Exception
            Call err("Backup Launch", ex, "", 0)
        End Try

    End Sub

    Private Sub done_s_Click(sender As Object, e As EventArgs) Handles done_s.Click

    End Sub
    Private Sub Anydesk_Download_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' once the dialog ends: Mono fails a dialog disposed in Load or Shown
    End Sub
End Class
