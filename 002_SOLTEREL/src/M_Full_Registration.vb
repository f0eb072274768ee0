''' <summary>
''' Shows a form whose Enter button tells the user to restart, sets the shared pass1 flag to 1 and
''' closes. Closing the form disposes it.
''' </summary>
Public Class M_Full_Registration

    Private Sub M_Full_Registration_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Dispose()
    End Sub

    Private Sub M_Full_Registration_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Public Sub New()
        ' Scale_Mode_Auto_Set runs before InitializeComponent and Scale_Mode_Rescale_Set after it,
        ' so the two calls bracket the designer layout.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub btn_Enter_Click(sender As Object, e As EventArgs) Handles btn_Enter.Click
        MsgBox("To complete the Registration Process you will need to exit the program and then restart Pastoral Care.", MsgBoxStyle.Information, Pc)
        pass1 = 1
        Close()
    End Sub
End Class
