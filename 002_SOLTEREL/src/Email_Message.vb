''' <summary>
''' The note Global Setup shows on its Email Configuration page in security mode when a user in Tbl_Security holds
''' email details of their own (sms_key): the Sms_Setup_Message window with that note.
''' </summary>
Public Class Email_Message
    Inherits Sms_Setup_Message

    Public Sub New()
        Label2.Text = "Some users have their own email details."
        Label1.Text = "One or more users in the Security area have their own email details. While security is active, those users' email is sent with their own details, and the settings on this page are used for everyone else."
    End Sub
End Class
