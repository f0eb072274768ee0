' Help window whose close button asks whether to show it next time; a No answer records that
' choice as a timestamp file under local_setting_path.
Imports System.IO

Public Class Getting_Help

    Private Sub Getting_Help_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dispose()
    End Sub

    Private Sub Getting_Help_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Dim answer As MsgBoxResult = MsgBox("Display this Window the next time you enter Pastoral Care?", vbQuestion + vbYesNo, Pc)
        If answer = vbNo Then
            Dim sw As StreamWriter
            ' StreamWriter creates or overwrites the file, so it holds only the latest timestamp.
            sw = New StreamWriter(local_setting_path & "Getting_Help.dat")
            sw.WriteLine(Now)
            sw.Close()
            sw.Dispose()
        End If
        Me.Close()
    End Sub
End Class
