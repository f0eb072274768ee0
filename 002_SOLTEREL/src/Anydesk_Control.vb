''' <summary>
''' Lets the user fetch and start the AnyDesk installer: Download shows the Anydesk_Download dialog
''' modally, then launches the file it saved under local_setting_path unless that dialog reported an
''' abort through pass1.
''' </summary>
Public Class Anydesk_Control
    Private Sub DropBox_Control_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()

    End Sub

    Private Sub DropBox_Control_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub Btn_Download_Click(sender As Object, e As EventArgs) Handles Btn_Download.Click
        ' Cleared before the dialog so that only an abort inside Anydesk_Download, which sets
        ' pass1 to -1, skips the launch below.
        pass1 = 0
        Anydesk_Download.ShowDialog()
        If pass1 = 0 Then
            If System.IO.File.Exists(local_setting_path + "AnyDesk.exe") Then

                pass5 = -1
                Dim process_1 As New Process
                process_1.StartInfo.FileName = local_setting_path + "Anydesk.exe"
                process_1.StartInfo.WindowStyle = ProcessWindowStyle.Normal
                process_1.Start()
                Me.Close()
            Else
                MsgBox("Unable to find the Anydesk installation program", MsgBoxStyle.Information, Pc)

            End If

        End If

    End Sub
End Class
