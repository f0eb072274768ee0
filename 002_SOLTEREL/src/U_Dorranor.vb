''' <summary>
''' The evaluation notice of edition mode 4 (Setup_Registration_Edition_Mode). Evaluate closes it;
''' Purchase tells how the program is ordered. It changes no edition or registration setting.
''' </summary>
Public Class U_Dorranor

    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub btn_Evaluate_Click(sender As System.Object, e As System.EventArgs) Handles btn_Evaluate.Click
        Me.Close()
    End Sub

    Private Sub btn_Purchase_Click(sender As System.Object, e As System.EventArgs) Handles btn_Purchase.Click
        MsgBox("Pastoral Care is purchased from Dorranor." & Carriage_R_D & "Please contact Dorranor to order the program; the registration it gives is entered in the Registration area.", MsgBoxStyle.Information, Pc)
    End Sub

    Private Sub U_Dorranor_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Dispose()
    End Sub
End Class
