Public Class Publish_Warning

    Public Sub New()
        ' Auto scale mode is set before InitializeComponent and rescaling after it, so keep the
        ' designer call between them.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Common_Scaling.Scale_Mode_Rescale_Set(Me)

    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub Publish_Warning_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Dispose()
    End Sub

    Private Sub Publish_Warning_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
