''' <summary>
''' A small dialog that returns one choice through the shared pass1 value. Pressing OK stores 1 when
''' the active box is checked and 2 when it is not, then closes the form.
''' </summary>
Public Class Editor_Ministry
    Private Sub Editor_Ministry_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dispose()
    End Sub

    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)

    End Sub

    Private Sub Editor_Ministry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub btn_Ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Ok.Click
        If active.Checked Then pass1 = 1 Else pass1 = 2
        Close()

    End Sub
End Class
