''' <summary>
''' Collects the address for a test email and hands the result back through shared variables: PassA
''' fills the text box on load and carries back the trimmed address, while pass1 is set to 0 for a
''' valid send request or -1 for cancel.
''' </summary>
Public Class Global_Email_Test

    Private Sub Global_Email_Test_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Sub New()
        ' This call is required by the designer.

        Call Scale_Mode_Auto_Set(Me)
        InitializeComponent()

        Call Scale_Mode_Rescale_Set(Me)

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Global_Email_Test_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        Email_Address.Text = PassA

    End Sub

    Private Sub Btn_cancel_Click(sender As Object, e As EventArgs) Handles Btn_cancel.Click

        ' -1 marks the dialog as cancelled, so PassA keeps its earlier value.
        pass1 = -1
        Me.Close()

    End Sub

    Private Sub btn_Email_Test_Click(sender As Object, e As EventArgs) Handles btn_Email_Test.Click

        If Len(Trim(Email_Address.Text)) = 0 Then
            MsgBox("Please enter the email address to send the test email to.", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If

        ' A result of 0 is treated as a rejected address, so the form stays open and pass1 is left
        ' unchanged.
        If Test_Email_Format(Trim(Email_Address.Text), 0) = 0 Then
            Exit Sub
        End If

        PassA = Trim(Email_Address.Text)

        pass1 = 0

        Me.Close()

    End Sub

    Private Sub Email_Address_KeyDown(sender As Object, e As KeyEventArgs) Handles Email_Address.KeyDown

        If e.KeyCode = Keys.Enter Then
            ' Enter is swallowed so pressing it in the box acts just like clicking the test
            ' button.
            e.SuppressKeyPress = True

            btn_Email_Test_Click(sender, Dummy)

        End If

    End Sub

    Private Sub Email_Address_TextChanged(sender As Object, e As EventArgs) Handles Email_Address.TextChanged

    End Sub
End Class
