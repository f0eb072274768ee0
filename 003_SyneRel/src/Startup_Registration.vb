Imports System.IO
''' <summary>
''' The contact details of the church asked for at the first start in reseller mode. They are kept
''' in Cloud_Contact.dat (contact, email, church, denomination, one a line); the start asks again
''' until that file exists.
''' </summary>
Public Class Startup_Registration
    Inherits Form
    Friend WithEvents contact As New TextBox
    Friend WithEvents email As New TextBox
    Friend WithEvents confirm As New TextBox
    Friend WithEvents church_name As New TextBox
    Friend WithEvents denomination As New TextBox
    Friend WithEvents btn_save As New Button

    Public Sub New()
        Text = Pc & " - Registration"
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterScreen
        ClientSize = New Size(420, 230)
        Dim y As Integer = 12
        For Each pair In {("Contact name", contact), ("Email", email), ("Confirm email", confirm), ("Church name", church_name), ("Denomination", denomination)}
            Controls.Add(New Label With {.Text = pair.Item1, .Location = New Point(12, y + 3), .AutoSize = True})
            pair.Item2.SetBounds(130, y, 278, 24)
            Controls.Add(pair.Item2)
            y += 32
        Next
        btn_save.SetBounds(318, y + 6, 90, 28)
        btn_save.Text = "Save"
        Controls.Add(btn_save)
        AcceptButton = btn_save
    End Sub

    Private Sub btn_save_Click(sender As Object, e As EventArgs) Handles btn_save.Click
        For Each box In {contact, email, confirm, church_name, denomination}
            If Len(Trim$(box.Text)) = 0 Then
                MsgBox("Please fill in every field before continuing", vbInformation, Pc)
                box.Focus()
                Exit Sub
            End If
        Next
        If Trim$(email.Text) <> Trim$(confirm.Text) Then
            MsgBox("The email address does not match the confirmation email address, please re enter them", vbInformation, Pc)
            Exit Sub
        End If
        File.WriteAllLines(PC_local_Settings_path & "\Cloud_Contact.dat",
                           {Trim$(contact.Text), Trim$(email.Text), Trim$(church_name.Text), Trim$(denomination.Text)})
        Close()
    End Sub
End Class
