''' <summary>
''' Shows the portrait that load_portrait reads using PassB, and adds PassA to the window title.
''' </summary>
Public Class Main_Menu_portrait
    Private Sub Main_Menu_portrait_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed

    End Sub

    Private Sub Main_Menu_portrait_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Main_Menu_portrait_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' PassA is rewritten in place, so the shared variable keeps the added parentheses after
        ' this form loads.
        If Len(PassA) > 0 Then PassA = "(" & PassA & ")"
        Me.Text = Me.Text & " " & PassA
        load_portrait(Family_Portrait, PassB)
    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub
End Class
