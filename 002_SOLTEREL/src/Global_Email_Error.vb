Public Class Global_Email_Error

    Private Sub Global_Email_Error_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Sub New()
        ' This call is required by the designer.

        Call Scale_Mode_Auto_Set(Me)
        InitializeComponent()

        Call Scale_Mode_Rescale_Set(Me)

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Global_Email_Error_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        ' PassA is read only at load, so it must already hold the error details when the form is
        ' shown.
        error_report.Text = PassA

    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click

        Me.Close()

    End Sub

End Class
