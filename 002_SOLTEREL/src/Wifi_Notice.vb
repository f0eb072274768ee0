' Told on leaving the Classroom Manager setup on a network with the connection test off.
Public Class Wifi_Notice
    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Btn_Ok_Click(sender As Object, e As EventArgs) Handles Btn_Ok.Click
        Me.Close()
    End Sub
End Class
