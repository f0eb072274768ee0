''' <summary>
''' Shows the text held in the shared PassA in error_report when loaded. The constructor runs
''' InitializeComponent between the two scale-mode calls, and the form disposes itself when closing.
''' </summary>
Public Class Test_Email_Error
    Inherits System.Windows.Forms.Form

    Private Sub Global_Email_Error_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Sub New()
        MyBase.New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Global_Email_Error_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        error_report.Text = PassA
    End Sub

    Private Sub Btn_Close_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

End Class
