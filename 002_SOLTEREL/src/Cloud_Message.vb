''' <summary>
''' Records which button closed the dialog in the shared pass1 flag: True only for Button2, False
''' for Btn_Close or any other close, since loading resets it to False.
''' </summary>
Public Class Cloud_Message

    Private Sub Btn_Close_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Close.Click
        pass1 = False
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        pass1 = True
        Me.Close()
    End Sub

    Private Sub Cloud_Message_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        pass1 = False
    End Sub
End Class
