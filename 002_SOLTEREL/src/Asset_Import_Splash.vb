Public Class Asset_Import_Splash

    Private Sub Editor_Import_Splash_FormClosing(sender As Object, e As FormClosingEventArgs)
        'Free up any resources
        Me.Dispose()
    End Sub
    Public Sub New()
        ' Keep InitializeComponent between these two scaling calls.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub
    Private Sub Editor_Import_Splash_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' -1 tells the caller the import was cancelled; Continue sets 0.
        pass1 = -1
        Me.Close()
    End Sub

    Private Sub btn_continue_Click(sender As Object, e As EventArgs) Handles btn_continue.Click
        pass1 = 0
        Me.Close()
    End Sub


End Class
