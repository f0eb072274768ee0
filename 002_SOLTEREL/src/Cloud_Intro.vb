''' <summary>
''' Shown at the first Cloud start of this computer (MainMenu shows it while Cloud_Startup.dat is
''' missing). The box creates Cloud_Startup.dat, so the message is not shown again.
''' </summary>
Public Class Cloud_Intro

    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Btn_Close_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub Cloud_Intro_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Dispose()
    End Sub

    Private Sub startup_up_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles startup_up.CheckedChanged
        If startup_up.Checked = True Then
            If System.IO.File.Exists(local_setting_path & "Cloud_Startup.dat") = False Then
                Dim SW As New System.IO.StreamWriter(local_setting_path & "Cloud_Startup.dat")
                SW.WriteLine(Now)
                SW.Close()
                SW.Dispose()
            End If
        ElseIf System.IO.File.Exists(local_setting_path & "Cloud_Startup.dat") = True Then
            System.IO.File.Delete(local_setting_path & "Cloud_Startup.dat")
        End If
    End Sub
End Class
