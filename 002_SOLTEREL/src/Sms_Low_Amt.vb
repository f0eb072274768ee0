' Shows a low-balance notice from two shared values, PassD formatted as currency and PassA as
' plain text, with a button that opens a web page in the default browser and one that closes the
' form.
#Region "Imports"

#End Region

Public Class Sms_Low_Amt

#Region "Form Closing"
    ''' <summary>
    ''' The form disposes itself on closing, so a closed instance cannot be shown again and a new
    ''' one must be created.
    ''' </summary>
    Private Sub Sms_Low_Amount_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub
#End Region

#Region "Sms_Low_Amount_Load"
    ''' <summary>
    ''' Scaling is set before InitializeComponent and rescaled after it, so the designer-created
    ''' controls are also rescaled.
    ''' </summary>
    Public Sub New()
        Common_Scaling.Scale_Mode_Auto_Set(Me)

        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub
    Private Sub Sms_Low_Amount_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' With -1 decimal digits, parentheses for negatives and digit grouping, -1234.5 displays
        ' as ($1,234.50) under en-US settings.
        Label_Notify.Text = FormatCurrency(PassD, -1, TriState.UseDefault, TriState.True, TriState.True)
        label_Balance.Text = PassA

    End Sub
#End Region

#Region "btn_account_Click"
    Private Sub btn_account_Click(sender As Object, e As EventArgs) Handles btn_account.Click

        Try
            CursorBusy()
            Process.Start("https://www.smsglobal.com/?aff=YOUR_AFFILIATE_ID")

            CursorFree()

        Catch ex As Exception

            Dim errRet As String = "Unable to load your Web Browser program, you may not have a web browser installed on your computer if you do then manually run the Browser yourself and enter the SMSGlobal Internet address. (https://www.smsglobal.com)"
            ' A failure to start the browser is passed to err with a message asking the user to
            ' open the site by hand.
            Call err("Smsglobal Account Creation", ex, errRet, 0)
        End Try

    End Sub
#End Region

#Region "Btn_Close_Click"
    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub
#End Region

End Class
