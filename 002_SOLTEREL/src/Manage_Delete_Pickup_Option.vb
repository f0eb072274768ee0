' Asks how a pickup person is removed: pass1 1 = their student links only, 2 = all their pickup
' data, -1 = cancelled.
Public Class Manage_Delete_Pickup_Option
    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Manage_Delete_Pickup_Option_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        pass1 = -1
    End Sub

    Private Sub Btn_Ok_Click(sender As Object, e As EventArgs) Handles Btn_Ok.Click
        If Opt_Links.Checked Then pass1 = 1 Else pass1 = 2
        Me.Close()
    End Sub

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        pass1 = -1
        Me.Close()
    End Sub
End Class
