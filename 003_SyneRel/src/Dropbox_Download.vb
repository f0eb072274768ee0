Imports System.IO

Public Class Dropbox_Download
    Private about_ftp As Integer
    Private loaded As Integer
    Sub download_update()
        On Error GoTo lbl_gg

        DropBox_Download_Installation = -1
        Sync_Progress_Bar()
        Progressbar.Value = 0
        Application.DoEvents()
        If File.Exists(local_setting_path & "Dropbox_Installer.exe") Then File.Delete(local_setting_path & "Dropbox_Installer.exe")

        Connect(3)
        ChangeCurrentFolder(Dropbox_Download_Folder_On_Net)
        btn_abort.Enabled = True
        ChangeLocalFolder(local_setting_path)

        Progressbar.Style = 0 'change progress bar back to normal mode

        Application.DoEvents() 'sometimes required to play catch up

        ReceiveFile(Dropbox_Installer_File)

lbl_1:
        Disconnect()

        speed.Text = ""
        done_s.Text = ""
        DropBox_Download_Installation = 0
        Exit Sub

lbl_gg:

        err("Dropbox Download", Information.Err.GetException()) '<----------------Very Important - records all General Errors    

        GoTo lbl_1

    End Sub

    Private Sub Update_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub

    Public Sub New()

        Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub


    Private Sub btn_abort_Click(sender As Object, e As EventArgs) Handles btn_abort.Click

        If MsgBox("Aborting the download will shut down the download program." & vbCr & vbCr & "Do you wish to abort the download?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc) = vbNo Then Exit Sub

        m_client.Abort()

        about_ftp = -1

    End Sub

    Private Sub Update_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        Try

            If loaded Then Exit Sub
            loaded = True

            Me.Show()

            Application.DoEvents()

            download_update()

            If about_ftp Then
                pass1 = -1
            End If

            Me.Close()

        Catch ex As Exception

            err("Backup Launch", ex, "", 0) '<----------------Very Important - records all General Errors    

        End Try

    End Sub

    Private Sub done_s_Click(sender As Object, e As EventArgs) Handles done_s.Click

    End Sub
    Private Sub Dropbox_Download_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' once the dialog ends: Mono fails a dialog disposed in Load or Shown
    End Sub
End Class
