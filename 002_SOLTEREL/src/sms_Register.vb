''' <summary>
''' Shows an SMS information document, loaded as rich text from the SMS\PC folder under root_path,
''' and lets the user print it or open an account signup page in the default browser. The busy
''' cursor set while loading stays on until the form is first shown. Closing the form raises
''' FormClosed, which disposes it.
''' </summary>
Public Class sms_Register
    Private Sub sms_Register_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Disposing the closed form also disposes its controls, including the text control and the
        ' document it holds.
        Dispose()
    End Sub

    Sub New()
        ' Auto scaling is set before InitializeComponent builds the controls, and rescaling is
        ' applied after it, so keep this order.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub sms_Register_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Nothing here frees the busy cursor; the Shown handler does that.
        CursorBusy()
        Try
            ' If the file is missing, the control stays empty and no error is raised.
            If IO.File.Exists(root_path & "SMS\PC\SMS.rtf") Then TextControl.Load(root_path & "SMS\PC\SMS.rtf", TXTextControl.StreamType.RichTextFormat)
        Catch ex As Exception
            Dim description As String
            description = ""
            err("SMS Document", ex, description, 0)
        End Try
    End Sub

    Private Sub btn_close_Click(sender As Object, e As EventArgs) Handles btn_close.Click
        Close()
    End Sub

    Private Sub btn_Account_Click(sender As Object, e As EventArgs) Handles btn_Account.Click
        CursorBusy()
        Try
            CursorBusy()
            ' The shell opens this address with the default browser; if that throws, the final
            ' CursorFree still runs.
            Process.Start("https://www.smsglobal.com/en-au/solutions/signup_page.php?affiliate_id=pastoral")
            CursorFree()
        Catch ex As Exception
            Dim description As String
            description = "Unable to load your Web Browser program, you may not have a web browser installed on your computer if you do then manually run the Browser yourself and enter the SMSGlobal Internet address. (https://www.smsglobal.com)"
            err("Smsglobal Account Creation", ex, description, 0)
        End Try


        CursorFree()
    End Sub

    Private Sub btn_Print_Click(sender As Object, e As EventArgs) Handles btn_Print.Click
        CursorBusy()
        TextControl.Print("Pastoral Care Document")
        CursorFree()

    End Sub

    Private Sub sms_Register_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        CursorFree()
    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click

    End Sub
End Class
