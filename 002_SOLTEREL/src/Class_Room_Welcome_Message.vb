' The Classroom Manager welcome, shown until the Class_Room_Start.Dat marker is written (tick "Do not show again").
Public Class Class_Room_Welcome_Message
    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Btn_Ok_Click(sender As Object, e As EventArgs) Handles Btn_Ok.Click
        If Dont_Show.Checked Then System.IO.File.WriteAllText(local_setting_path + "Class_Room_Start.Dat", "1")
        Me.Close()
    End Sub
End Class
