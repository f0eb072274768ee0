''' <summary>
''' Information on a temporary activation waiting for its permanent one, opened from the alerts list (alert kind 3). It changes no edition setting.
''' </summary>
Public Class Alert_Unregistered_Edition

    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Btn_Close_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub Alert_Unregistered_Edition_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Dispose()
    End Sub
End Class
