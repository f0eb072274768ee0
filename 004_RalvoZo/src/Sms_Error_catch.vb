Public Class Sms_Error_catch
    Private Sub Sms_Error_catch_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' The form is disposed on every close, so each showing needs a new instance.
        Me.Dispose()
    End Sub

    Public Sub New()
        Call Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Call Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Sms_Error_catch_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub

    Private Sub btn_button_Click(sender As Object, e As EventArgs) Handles btn_button.Click
        Me.Close()
    End Sub
End Class
