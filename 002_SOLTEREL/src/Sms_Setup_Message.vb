''' <summary>
''' A dialog form whose only action is closing: the button closes it, and the FormClosing handler
''' then disposes the form, so an instance is not reused once closed.
''' </summary>
Public Class Sms_Setup_Message
    Private Sub Sms_Setup_Message_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Dispose is called during FormClosing, so any later Show on this instance would fail.
        Dispose()
    End Sub
    Private Sub Sms_Setup_Message_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Sub New()

        ' This call is required by the designer.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Scale_Mode_Rescale_Set(Me)
    End Sub
    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Close()
    End Sub

    Private Sub Sms_Setup_Message_Shown(sender As Object, e As EventArgs) Handles Me.Shown

    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click

    End Sub
End Class
