''' <summary>
''' The note Global Setup shows on its SMS Configuration page in security mode when a user in Tbl_Security holds
''' SMS details of their own (sms_user and sms_pass): the Sms_Setup_Message window with that note.
''' </summary>
Public Class SMS_Message
    Inherits Sms_Setup_Message

    Public Sub New()
        Label2.Text = "Some users have their own SMS details."
        Label1.Text = "One or more users in the Security area have their own SMS details. While security is active, those users' SMS is sent with their own details, and the settings on this page are used for everyone else."
    End Sub
End Class
