''' <summary>
''' Picks how this computer is known to the Cloud Host when it asks to join: pass1 1 for the
''' network card's address, 2 for a random identity (Cloud_Setup, Cloud_Setup_Assistant).
''' </summary>
Public Class Cloud_Unique_Id

    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Btn_OK_Click(sender As System.Object, e As System.EventArgs) Handles Btn_OK.Click
        Me.Close()
    End Sub

    Private Sub Cloud_Unique_Id_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If Opt_Mac.Checked = True Then pass1 = 1 Else pass1 = 2
        Me.Dispose()
    End Sub
End Class
