''' <summary>
''' Asks for the password of an import file that Import could not open. The text entered is left in PassA and
''' pass1 is 0; Cancel or closing the window leaves pass1 at -1, which ends the import.
''' </summary>
Public Class Zip_Password
    Inherits Form
    Friend WithEvents Password_Text As New TextBox With {.UseSystemPasswordChar = True, .Left = 12, .Top = 36, .Width = 260}
    Friend WithEvents Btn_OK As New Button With {.Text = "OK", .Left = 116, .Top = 70, .DialogResult = DialogResult.OK}
    Friend WithEvents Btn_Cancel As New Button With {.Text = "Cancel", .Left = 197, .Top = 70, .DialogResult = DialogResult.Cancel}

    Public Sub New()
        Text = "Import File Password"
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        MaximizeBox = False
        MinimizeBox = False
        ClientSize = New Size(284, 106)
        Controls.Add(New Label With {.Text = "This import file is protected, please enter its password", .Left = 12, .Top = 12, .Width = 260})
        Controls.AddRange(New Control() {Password_Text, Btn_OK, Btn_Cancel})
        AcceptButton = Btn_OK
        CancelButton = Btn_Cancel
    End Sub

    Private Sub Zip_Password_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        pass1 = -1
        Password_Text.Text = ""
    End Sub

    Private Sub Btn_OK_Click(sender As Object, e As EventArgs) Handles Btn_OK.Click
        PassA = Password_Text.Text
        pass1 = 0
    End Sub
End Class
