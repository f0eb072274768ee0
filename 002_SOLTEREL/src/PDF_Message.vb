' Message window whose checkbox keeps PDF_Message.Dat under local_setting_path in step with its
' state: checking creates the file with the current time, unchecking deletes it.
Imports System.IO

Public Class PDF_Message

    Private Sub Btn_Close_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub PDF_Message_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dispose()
    End Sub

    Private Sub PDF_Message_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub


    Private Sub CheckBox1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = True Then
            ' Skipping an existing file keeps its earlier timestamp when the box is checked again.
            If File.Exists(local_setting_path & "PDF_Message.Dat") = False Then
                Dim sw As StreamWriter
                sw = New StreamWriter(local_setting_path & "PDF_Message.Dat")
                ' Write, unlike WriteLine, leaves no trailing newline after the timestamp.
                sw.Write(Now)
                sw.Close()
                sw.Dispose()
            End If
        Else
            If File.Exists(local_setting_path & "PDF_Message.Dat") = True Then
                File.Delete(local_setting_path & "PDF_Message.Dat")
            End If
        End If
    End Sub
End Class
