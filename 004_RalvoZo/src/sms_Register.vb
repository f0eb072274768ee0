''' <summary>
''' Shows the SMS registration document and lets the user print it or open the provider's signup
''' page. The busy cursor set in Load is only released in Shown, so it covers the whole time the
''' document is loading.
''' </summary>
Public Class sms_Register

    Private Sub sms_Register_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dispose()
    End Sub

    Public Sub New()

        Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Scale_Mode_Rescale_Set(Me)
    End Sub


    Private Sub sms_Register_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CursorBusy()
        Try
            ' If the file is missing, the control simply stays empty and no error is reported.
            If IO.File.Exists(root_path & "SMS\Other\SMS.rtf") = True Then
                TextControl.Load(root_path & "SMS\Other\SMS.rtf", TXTextControl.StreamType.RichTextFormat)
            End If
        Catch ex As Exception
            Error_Control.err("SMS Document", ex, "", 0)
        End Try

    End Sub

    Private Sub btn_close_Click(sender As Object, e As EventArgs) Handles btn_close.Click
        Close()
    End Sub

    Private Sub btn_Account_Click(sender As Object, e As EventArgs) Handles btn_Account.Click
        CursorBusy()
        Try
            CursorBusy()
            Process.Start("https://www.smsglobal.com/en-au/solutions/signup_page.php?affiliate_id=AFFILIATE_ID")
            CursorFree()
        Catch ex As Exception
            Error_Control.err("Smsglobal Account Creation", ex, "Unable to load your Web Browser program, you may not have a web browser installed on your computer if you do then manually run the Browser yourself and enter the SMSGlobal Internet address. (http://www.smsglobal.com)", 0)
        End Try
        ' The cursor is freed here as well, because an exception skips the CursorFree inside the
        ' Try.
        CursorFree()
    End Sub

    Private Sub btn_Print_Click(sender As Object, e As EventArgs) Handles btn_Print.Click
        CursorBusy()
        ' The string passed in is the document name given to the print job.
        TextControl.Print("Communicator Document")
        CursorFree()
    End Sub

    Private Sub sms_Register_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        CursorFree()
    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click

    End Sub
End Class
