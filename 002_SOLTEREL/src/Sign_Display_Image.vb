Public Class Sign_Display_Image

    Private Sub Main_Menu_portrait_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed

    End Sub
    Private Sub Main_Menu_portrait_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Public Sub New()
        ' InitializeComponent must stay between these calls: one runs before the controls exist,
        ' the other after.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Main_Menu_portrait_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' When the file is missing, the picture box is hidden and only Close shows.
        If IO.File.Exists(PassB) = True Then
            load_portrait(Family_Portrait, PassB)
            Family_Portrait.Visible = True
        Else
            Family_Portrait.Visible = False
        End If
    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub Family_Portrait_Click(sender As Object, e As EventArgs) Handles Family_Portrait.Click

    End Sub
End Class
