''' <summary>
''' Shows an error's message and stack text, copied from the shared PassA and PassB values when the
''' form loads, and disposes the form as it closes.
''' </summary>
Public Class Error_Detail
    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub Error_Detail_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub Error_Detail_Load(sender As Object, e As EventArgs) Handles Me.Load
        E_message.Text = PassA
        E_Stack.Text = PassB
    End Sub
End Class
