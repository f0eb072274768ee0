''' <summary>
''' Small modal dialog that collects the address a test message is sent to, trading values with its
''' caller through the shared PassA and pass1. On load the box is filled from PassA. Send puts the
''' trimmed text back into PassA and sets pass1 to 0, while Cancel sets pass1 to -1, so the caller
''' must read both values after the dialog closes.
''' </summary>
Public Class Global_SMS_Test
    Private Sub Global_Email_Test_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub
    Public Sub New()

        ' This call is required by the designer.
        Call Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Call Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Global_Email_Test_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Email_Address.Text = PassA
    End Sub

    Private Sub Btn_cancel_Click(sender As Object, e As EventArgs) Handles Btn_cancel.Click
        ' -1 tells the caller to stop; closing with the window's own close box sets neither value,
        ' so pass1 keeps whatever the caller put there.
        pass1 = -1
        Me.Close()

    End Sub

    Private Sub btn_Email_Test_Click(sender As Object, e As EventArgs) Handles btn_Email_Test.Click
        ' Text made only of spaces counts as empty, so the dialog stays open until a non-blank
        ' address is entered.
        If Len(Trim(Email_Address.Text)) = 0 Then
            MsgBox("Please enter the email address to send the test email to.", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        PassA = Trim(Email_Address.Text)
        pass1 = 0
        Me.Close()

    End Sub

    Private Sub Email_Address_KeyDown(sender As Object, e As KeyEventArgs) Handles Email_Address.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            ' Enter is swallowed so the box makes no sound and does not get a new line; it then
            ' runs the same check-and-close path as the Send button.
            btn_Email_Test_Click(sender, Dummy)
        End If
    End Sub

    Private Sub Email_Address_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Email_Address.KeyPress
        SMS_Numbers_Only(e)
    End Sub

    Private Sub Email_Address_TextChanged(sender As Object, e As EventArgs) Handles Email_Address.TextChanged

    End Sub
End Class
