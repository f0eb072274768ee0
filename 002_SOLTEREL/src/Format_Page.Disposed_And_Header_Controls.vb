' Resets Format_page_on to zero when this form is disposed.
Partial Public Class Format_Page
    Inherits System.Windows.Forms.Form

    Private Sub Format_Page_Disposed(sender As Object, e As System.EventArgs) Handles Me.Disposed
        Format_page_on = 0
    End Sub
End Class
