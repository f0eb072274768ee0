' On leaving the SMTP server field, a Gmail or Office 365 host locks the email address to the mail
' user name; Gmail also moves focus to authentication and shows a dialog. Other hosts unlock the
' field, and any text edit sets Email_Change to -1.
Partial Public Class Global_setup
    Inherits System.Windows.Forms.Form


    Private Sub smtp_LostFocus(sender As Object, e As EventArgs) Handles smtp.LostFocus

        ' Matching ignores case, and Gmail is tested first, so a host containing both names takes
        ' this branch.
        If InStr(UCase(smtp.Text), "GMAIL") <> 0 Then
            Server_Authentication.Focus()
            Email_Address.Enabled = False
            Email_Address.Text = Mail_User_Name.Text

            Gmail_Issue.ShowDialog()

        ElseIf InStr(UCase(Trim(smtp.Text)), "SMTP.OFFICE365.COM") > 0 Then

            Email_Address.Enabled = False
            Email_Address.Text = Mail_User_Name.Text

        Else
            Email_Address.Enabled = True
        End If

    End Sub



    Private Sub smtp_TextChanged_1(sender As Object, e As EventArgs) Handles smtp.TextChanged
        Email_Change = -1
    End Sub

    Private Sub Default_Bakup_CheckedChanged(sender As Object, e As EventArgs)

    End Sub
End Class
