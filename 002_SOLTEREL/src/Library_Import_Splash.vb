Public Class Library_Import_Splash


    Private Sub Editor_Import_Splash_FormClosing(sender As Object, e As FormClosingEventArgs)

        Dispose()

    End Sub

    Sub New()
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Editor_Import_Splash_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        ' Cancel stores -1 in pass1 and Continue stores 0, so the import routine can tell the
        ' choices apart.
        pass1 = -1
        Close()

    End Sub

    Private Sub btn_continue_Click(sender As Object, e As EventArgs) Handles btn_continue.Click

        ' Set before Close, which ends the dialog.
        pass1 = 0
        Close()

    End Sub
End Class
