''' <summary>
''' Warns that the SMS balance is low. On load it shows the PassD threshold as currency and the
''' PassA balance text left by the balance check. It offers a button that opens the provider's web
''' page, and it disposes itself when closing.
''' </summary>
Public Class Sms_Low_Amt

    Private Sub Sms_Low_Amount_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Dispose()
    End Sub

    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Sms_Low_Amount_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' TriState.True forces a leading zero and puts negative amounts in parentheses.
        Label_Notify.Text = FormatCurrency(PassD, , , TriState.True, TriState.True)
        label_Balance.Text = PassA
    End Sub

    Private Sub btn_account_Click(sender As Object, e As EventArgs) Handles btn_account.Click

        Try
            CursorBusy()
            ' Starting a web address this way hands it to the default browser.
            Process.Start("https://www.smsglobal.com/?aff=AFFILIATE_ID")
            CursorFree()
        Catch ex As Exception
            Error_Control.err("Smsglobal Account Creation", ex, "Unable to load your Web Browser program, you may not have a web browser installed on your computer if you do then manually run the Browser yourself and enter the SMSGlobal Internet address. (http://www.smsglobal.com)", 0)
        End Try

    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Close()
    End Sub
End Class
