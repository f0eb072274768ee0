Public Class Common_Progress_Load

    ''' <summary>
    ''' Same scaling order as the notes dialog: auto set, build controls, then rescale.
    ''' </summary>
    Sub New()

        ' This call is required by the designer.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Common_Scaling.Scale_Mode_Rescale_Set(Me)

    End Sub

    Private Sub Common_Progress_Load_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub
End Class
