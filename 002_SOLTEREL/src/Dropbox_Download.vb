Imports Microsoft.VisualBasic
Imports System.ComponentModel
Imports System.Security.Permissions

Public Class Dropbox_Download
    Dim about_ftp As Integer
    Public Sub download_update()

        On Error GoTo 5
        DropBox_Download_Installation = -1
        Sync_Progress_Bar()
        Progressbar.Value = 0
        Application.DoEvents()
        If IO.File.Exists(local_setting_path & "Dropbox_Installer.exe") Then
            flush_file(local_setting_path & "Dropbox_Installer.exe")
        End If
        Connect(3)
        ChangeCurrentFolder(Dropbox_Download_Folder_On_Net)
        btn_abort.Enabled = True

        ChangeLocalFolder(local_setting_path)
        Progressbar.Style = ProgressBarStyle.Blocks
        Application.DoEvents()

        ReceiveFile(Dropbox_Installer_File)
        If FTP_Failed Then flush_file(local_setting_path & "Dropbox_Installer.exe")
        Disconnect()
        speed.Text = ""
        done_s.Text = ""
        DropBox_Download_Installation = 0

        Exit Sub
5:      On Error GoTo -1
        On Error Resume Next
        Disconnect()
        DropBox_Download_Installation = 0

    End Sub

    Private Sub Update_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Public Sub New()

        Common_Scaling.Scale_Mode_Auto_Set(Me)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub btn_abort_Click(sender As Object, e As EventArgs) Handles btn_abort.Click
        If MsgBox("Aborting the download will shut down the download program." + vbCr + vbCr + "Do you wish to abort the download?", vbQuestion + vbYesNo, Pc) = vbNo Then Exit Sub
        m_client.Abort()
        about_ftp = -1

    End Sub
    Dim loaded As Integer
    Private Sub Update_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Try

            If loaded <> 0 Then Exit Sub
            loaded = -1
            Me.Show()
            Application.DoEvents()
            download_update()
            If about_ftp = -1 Then
                pass1 = -1
            End If
            Me.Close()
            Exit Sub
        Catch ex As Exception
            err("Backup Launch", ex, "", 0)
        End Try
    End Sub

    Private Sub done_s_Click(sender As Object, e As EventArgs) Handles done_s.Click

    End Sub
    Private Sub Dropbox_Download_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' once the dialog ends: Mono fails a dialog disposed in Load or Shown
    End Sub
End Class
