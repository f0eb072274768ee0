''' <summary>
''' Password prompt form. The accept button is enabled only while the entry box holds text, and
''' Enter presses it only then. An entry matching either of two fixed codes sets pass1 and
''' Password_Active to -1 and closes the form. Cancel sets pass1 to Nothing and disposes the form.
''' </summary>
Public Class History_Password
    Private Sub History_Password_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' The form is disposed on every close, so it cannot be shown again and each prompt needs a
        ' new instance.
        Me.Dispose()
    End Sub

    Private Sub History_Password_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        pass1 = Nothing
        Me.Dispose()
    End Sub

    Private Sub password_entry_KeyDown(sender As Object, e As KeyEventArgs) Handles password_entry.KeyDown
        If e.KeyCode = Keys.Return Then
            If Button1.Enabled = True Then
                Button1.PerformClick()
            End If
        End If
    End Sub

    Private Sub password_entry_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles password_entry.TextChanged
        If Len(Me.password_entry.Text) > 0 Then
            Me.Button1.Enabled = True
        Else
            Me.Button1.Enabled = False
        End If
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If Me.password_entry.Text = "3620" Or Me.password_entry.Text = "3437" Then
            pass1 = -1
            Password_Active = -1
            Me.Close()
        Else
            MsgBox("Please enter the correct Password", MsgBoxStyle.Information, Pc)
        End If
    End Sub
End Class
