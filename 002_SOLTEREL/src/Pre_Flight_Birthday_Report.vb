''' <summary>
''' Dialog that returns a date through shared variables: OK stores the picker's value in PassB,
''' Cancel sets pass2 to -1 instead, and either button closes the form.
''' </summary>
Public Class Pre_Flight_Birthday_Report
    Private Sub Btn_ok_Click(sender As Object, e As EventArgs) Handles Btn_ok.Click
        PassB = Todays_Date.Value
        Me.Close()
    End Sub

    Private Sub Pre_Flight_Birthday_Report_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Every close path, OK, Cancel or the window's close box, ends here, so the form is
        ' disposed after closing.
        Me.Dispose()

    End Sub

    Public Sub New()

        ' This call is required by the designer.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Pre_Flight_Birthday_Report_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Btn_Cancel_Click(sender As Object, e As EventArgs) Handles Btn_Cancel.Click
        pass2 = -1
        Me.Close()
    End Sub
End Class
