''' <summary>
''' A small dialog that collects a destination for a test message: it opens showing the text in
''' PassA, and on Enter or the test button it rejects blank input, writes the trimmed text back to
''' PassA and sets pass1 to 0. Cancel sets pass1 to -1 instead, and each keystroke is passed through
''' SMS_Numbers_Only.
''' </summary>
Public Class Global_SMS_Test
    Private Sub Global_Email_Test_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub Global_Email_Test_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Email_Address.Text = PassA
    End Sub

    Private Sub Btn_cancel_Click(sender As Object, e As EventArgs) Handles Btn_cancel.Click
        ' Closing by the window's own close box sets neither -1 nor 0, so pass1 then keeps
        ' whatever value it held before the dialog opened.
        pass1 = -1

        Me.Close()
    End Sub

    Public Sub New()
        ' Auto scaling is set before the designer controls are built and the rescale runs after
        ' them, so this order must stay around InitializeComponent.
        Common_Scaling.Scale_Mode_Auto_Set(Me)

        InitializeComponent()

        'Add this code at the end of the form constructor
        Common_Scaling.Scale_Mode_Rescale_Set(Me)

    End Sub

    Private Sub btn_Email_Test_Click(sender As Object, e As EventArgs) Handles btn_Email_Test.Click
        If Len(Trim(Email_Address.Text)) = 0 Then
            MsgBox("Please enter the email address to send the test email to.", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        ' PassA is shared state, so the trimmed value is what the caller reads after the dialog
        ' closes.
        PassA = Trim(Email_Address.Text)
        pass1 = 0

        Me.Close()
    End Sub

    Private Sub Email_Address_KeyDown(sender As Object, e As KeyEventArgs) Handles Email_Address.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Suppressing the key press keeps Enter out of the text box and out of the KeyPress
            ' filter before the test button logic runs.
            e.SuppressKeyPress = True
            btn_Email_Test_Click(sender, Dummy)
        End If
    End Sub

    Private Sub Email_Address_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Email_Address.KeyPress
        SMS_Numbers_Only(e)
    End Sub

    Private Sub Email_Address_TextChanged(sender As Object, e As EventArgs) Handles Email_Address.TextChanged

    End Sub
End Class
