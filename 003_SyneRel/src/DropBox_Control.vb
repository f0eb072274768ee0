' Lets the user download and then run the Dropbox installer. The download button shows the
' Dropbox_Download dialog modally and continues only if pass1 is still zero afterwards. It then
' runs the installer from local_setting_path, waits for it to exit, reports completion and closes
' the form.
Imports System.IO

Public Class DropBox_Control
    Private Sub DropBox_Control_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
    Private Sub DropBox_Control_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub Btn_Download_Click(sender As Object, e As EventArgs) Handles Btn_Download.Click

        ' Dropbox_Download sets the shared pass1 to -1 when the transfer was aborted, so it is
        ' reset here to stop an earlier abort from blocking this attempt.
        pass1 = 0

        Dropbox_Download.ShowDialog()

        If pass1 <> 0 Then ' check if you needed to leave early.

            Exit Sub

        End If

        If File.Exists(local_setting_path & "Dropbox_Installer.exe") Then
            Dim myProcess As New Process()
            myProcess.StartInfo.FileName = local_setting_path & "Dropbox_Installer.exe"
            myProcess.StartInfo.WindowStyle = ProcessWindowStyle.Normal
            myProcess.Start()
            myProcess.WaitForExit()
            myProcess.Close()
            MsgBox("The Dropbox download is Complete", MsgBoxStyle.Information, Pc)
            Me.Close()
        Else
            MsgBox("Unable to find the Dropbox installation program", MsgBoxStyle.Information, Pc)
        End If

    End Sub

End Class
