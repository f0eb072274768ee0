''' <summary>
''' Presents a choice for how SMS phone numbers should be loaded and records it in the shared pass2
''' value: -1 or 0 from the two radio buttons, or 2 when Button2 closes the form. Load resets pass2
''' to -1 and pass3 to 0 each time the form opens.
''' </summary>
Public Class SMS_Output_Format

    Private Sub Output_Format_FormClosing(ByVal sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        MyBase.Dispose()
    End Sub
    Public Sub New()

        Scale_Mode_Auto_Set(Me)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Scale_Mode_Rescale_Set(Me)

    End Sub

    Private Sub Output_Format_Load(sender As Object, e As EventArgs) Handles Me.Load
        Label1.Text = "When loading in the SMS phone numbers load them in as..."
        ' Matches RadioButton1's value, so closing without changing the selection leaves pass2 at
        ' -1.
        pass2 = -1
        pass3 = 0
    End Sub

    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged
        pass2 = -1
    End Sub

    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged
        pass2 = 0
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' The value 2 differs from both radio values, so whatever reads pass2 afterwards can tell
        ' that this button closed the form.
        pass2 = 2
        attach_to_email = ""
        Me.Close()
    End Sub


    Private Sub Btn_Close_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub Report_Name_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)

            ' Backspace (8) and space (32) pass through, as do letters of either case and digits;
            ' any other key is discarded by setting Handled.
            If Asc(e.KeyChar) <> 8 Then
                If Asc(e.KeyChar) <> 32 Then
                    If UCase(e.KeyChar) < "A" Or UCase(e.KeyChar) > "Z" Then
                        If e.KeyChar < "0" Or e.KeyChar > "9" Then e.Handled = True
                    End If
                End If
            End If

    End Sub

    Private Sub Report_Name_TextChanged(ByVal sender As Object, ByVal e As EventArgs)


    End Sub
End Class
