''' <summary>
''' Information to be provided regarding how to setup an appropriate password
''' to enable SSL communication with the SOLTEREL...
''' </summary>
''' <remarks></remarks>
Public Class Gmail_Issue


    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub Gmail_Issue_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub Gmail_Issue_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
