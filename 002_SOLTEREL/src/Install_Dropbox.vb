' Downloads the Dropbox Windows installer into the local settings folder, runs it and waits for it
' to exit, then reports completion. Any exception during download or launch restores the cursor
' and advises installing manually.
Imports System.Net


Public Class Install_Dropbox

    Private Sub btn_download_Click(sender As Object, e As EventArgs) Handles btn_download.Click
        Try
            MsgBox("The program will seem to pause for a minute as Pastoral Care downloads the Dropbox installation file", MsgBoxStyle.Information, Pc)
            Call CursorBusy()


            Dim wbClient As New WebClient
            'Get the file.
            If System.IO.File.Exists(local_setting_path & "DropboxInstaller.exe") Then System.IO.File.Delete(local_setting_path & "DropboxInstaller.exe")
            ' DownloadFile is synchronous, so the form freezes until the file arrives, as the
            ' earlier message warns.
            wbClient.DownloadFile("https://www.dropbox.com/download?plat=win", local_setting_path & "DropboxInstaller.exe")


            Dim Abc As New System.Diagnostics.Process()
            Abc.StartInfo.FileName = local_setting_path & "DropboxInstaller.exe"
            Abc.StartInfo.WindowStyle = System.Diagnostics.ProcessWindowStyle.Normal
            Abc.Start()
            ' Blocks this handler until the installer closes, so the completion message follows
            ' the real install.
            Abc.WaitForExit()
            Abc.Close()

            MsgBox("The Dropbox installation has now been completed", MsgBoxStyle.Information, Pc)

            Call CursorFree()
        Catch ex As Exception
            ' Restored here too, because the try block's restore is skipped once an exception is
            ' thrown.
            Call CursorFree()
            MsgBox("Pastoral Care uncounted a problem obtaining the Dropbox file." & Carriage_R & "It is recommended you access this manually be going to the Dropbox web site, download the installation file and then install it.", MsgBoxStyle.Information, Pc)
        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Close()
    End Sub

    Private Sub Update_Dropbox_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dispose()
    End Sub

    Private Sub Update_Dropbox_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
