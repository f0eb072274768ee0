' Shown on the first opening of the Classroom Manager setup while no department exists.
Public Class Class_Room_Entry_Info
    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Btn_Ok_Click(sender As Object, e As EventArgs) Handles Btn_Ok.Click
        Me.Close()
    End Sub
End Class
