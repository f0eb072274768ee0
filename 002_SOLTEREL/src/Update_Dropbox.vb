' Downloads the Windows Dropbox installer into the local settings folder, runs it and waits until
' it exits before reporting success. CursorBusy and CursorFree bracket the work, and the failure
' path also calls CursorFree so the cursor is reset either way. Pressing Ctrl+Z closes this form
' and opens DropBox_Control as a modal dialog.
Imports System.IO
Imports System.Net
Public Class Update_Dropbox

    Private Sub btn_download_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_download.Click
        Try
            MsgBox("The program will seem to pause for a minute as Pastoral Care downloads the Dropbox installation file", MsgBoxStyle.Information, Pc)
            Call CursorBusy()
            Dim client As New System.Net.WebClient
            ' Any installer left over from an earlier run is deleted first, so the file that runs
            ' is always the one just downloaded.
            If File.Exists(local_setting_path & "DropboxInstaller.exe") = True Then
                File.Delete(local_setting_path & "DropboxInstaller.exe")
            End If
            ' DownloadFile blocks the UI thread until the download ends, which is why the user is
            ' warned that the program will pause.
            client.DownloadFile("https://www.dropbox.com/download?plat=win", local_setting_path & "DropboxInstaller.exe")

            'run the file
            Dim Update_Drop_Box As New System.Diagnostics.Process()
            Update_Drop_Box.StartInfo.FileName = local_setting_path & "DropboxInstaller.exe"
            Update_Drop_Box.StartInfo.WindowStyle = ProcessWindowStyle.Normal
            Update_Drop_Box.Start()
            ' The completion message waits until the installer process has exited.
            Update_Drop_Box.WaitForExit()
            Update_Drop_Box.Close()
            MsgBox("The Dropbox update has now been completed", MsgBoxStyle.Information, Pc)
            Call CursorFree()

        Catch ex As Exception
            ' Any failure in the delete, download or launch skips the CursorFree above, so it is
            ' repeated here.
            Call CursorFree()
            MsgBox("Pastoral Care en-counted a problem obtaining the Dropbox file." & Carriage_R & "It is recommended you access this manually be going to the Dropbox web site, download the installation file and then install it.", MsgBoxStyle.Information, Pc)
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Update_Dropbox_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub Update_Dropbox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' A KeyPress character code of 26 is what Ctrl+Z produces.
        If Asc(e.KeyChar) = 26 Then
            Me.Close()
            DropBox_Control.ShowDialog()
        End If

    End Sub

    Private Sub Update_Dropbox_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub
End Class
