''' <summary>
''' Each button click passes ListBox1 to a shared CommonClass list helper; the close handler
''' converts the helper's result to an Integer and keeps it only in a local variable.
''' </summary>
Public Class Buttons
    Private Sub Buttons_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub btn_History_Click(sender As Object, e As EventArgs) Handles btn_History.Click
        CommonClass.ListBuild(ListBox1, "Test", 78)
    End Sub

    Private Sub btn_backup_Click(sender As Object, e As EventArgs) Handles btn_backup.Click
        CommonClass.ListDesc(ListBox1, 0)
    End Sub

    Private Sub btn_close_Click(sender As Object, e As EventArgs) Handles btn_close.Click
        Dim Selected_Index As Integer = CInt(CommonClass.ListItemD(ListBox1, -1))
    End Sub
End Class
