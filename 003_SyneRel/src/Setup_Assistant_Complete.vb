''' <summary>
''' Final screen of the setup assistant: the close button closes the form, closing also disposes it,
''' and Btn_Previous sends Label1's text to TextPrint in 12-point Times New Roman for printing.
''' </summary>
Public Class Setup_Assistant_Complete

    Private Sub btn_button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_button.Click
        Me.Close()
    End Sub

    Private Sub Setup_Assistant_Complete_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        MyBase.Dispose()
    End Sub

    Private Sub Setup_Assistant_Complete_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Btn_Previous_Click(sender As Object, e As EventArgs) Handles Btn_Previous.Click
        ' Font is set before Print is called so the setting is in place when printing runs.
        Dim printit As New TextPrint(Label1.Text)
        printit.Font = New System.Drawing.Font("Times New Roman", 12)
        printit.Print()
    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click

    End Sub
End Class
