''' <summary>
''' Shown at start when the main program's settings (Cloud_Version.dat, Initial.Rec) are not on this
''' computer; the caller ends the program after it closes.
''' </summary>
Public Class PC_Not_Installed
    Inherits Form
    Friend WithEvents Message As New Label
    Friend WithEvents btn_close As New Button

    Public Sub New()
        Text = Pc
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterScreen
        ClientSize = New Size(420, 150)
        Message.SetBounds(12, 12, 396, 90)
        Message.Text = "Pastoral Care must be installed on this computer before the Cloud Host can run." &
            Carriage_R_D & "Install Pastoral Care, start it once, and then start the Cloud Host again."
        btn_close.SetBounds(318, 110, 90, 28)
        btn_close.Text = "Close"
        Controls.Add(Message)
        Controls.Add(btn_close)
        AcceptButton = btn_close
    End Sub

    Private Sub btn_close_Click(sender As Object, e As EventArgs) Handles btn_close.Click
        Close()
    End Sub
End Class
