' Keeps a marker file in the local settings folder in step with the auto_Start check box: checking
' creates it and unchecking deletes it, so the file's presence alone records the choice.
Imports System.IO

Partial Public Class Venue_Month_Display
    Inherits System.Windows.Forms.Form

    Private Sub auto_Start_CheckedChanged(sender As Object, e As EventArgs) Handles auto_Start.CheckedChanged

        ' Changes are ignored while loaded is 0, so the file is only touched once loaded is
        ' nonzero.
        If loaded = 0 Then Exit Sub

        If auto_Start.Checked = True Then

            ' An existing file is left alone, so the time written when it was first created is
            ' kept.
            If File.Exists(Startup_Shutdown.local_setting_path & "Monthly_Startup_Display.Dat") = False Then

                Dim sr As New StreamWriter(Startup_Shutdown.local_setting_path & "Monthly_Startup_Display.Dat")

                sr.Write(Now)
                sr.Close()
                sr.Dispose()

            End If
        Else
            If File.Exists(Startup_Shutdown.local_setting_path & "Monthly_Startup_Display.Dat") = True Then

                File.Delete(Startup_Shutdown.local_setting_path & "Monthly_Startup_Display.Dat")

            End If

        End If

    End Sub

    Private Sub Data11_Click(sender As Object, e As EventArgs) Handles Data11.Click

    End Sub

End Class
