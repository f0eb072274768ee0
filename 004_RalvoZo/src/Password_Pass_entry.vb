Public Class Password_Pass_entry
    Inherits System.Windows.Forms.Form
    Private cnt As Integer
#Region "Pass"
    Private Sub btn_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ok.Click
        If UCase(Password_entry) = UCase(Trim(pass.Text)) Then
            pass1 = -1
            Me.Close()
        Else
            MsgBox("Incorrect Password", MsgBoxStyle.Information, Pc)
            pass.Text = ""
            cnt = cnt + 1
        End If
        If cnt = 4 Then 'In case SOLTEREL gets in a loop where it doesn't exit.. SOLTEREL forces shut down.
            MsgBox("No more password attempts are allowed", MsgBoxStyle.Information, Pc)
            pass1 = 0
            Me.Close()
        End If
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        pass1 = 0
        Me.Close()
    End Sub

    Private Sub pass_KeyPress(sender As Object, e As KeyPressEventArgs) Handles pass.KeyPress
        If e.KeyChar = Chr(13) Then
            btn_ok.PerformClick()
        End If
    End Sub

    Private Sub pass_TextChanged(sender As Object, e As EventArgs) Handles pass.TextChanged

    End Sub
#End Region
    Sub New()

        Scale_Mode_Auto_Set(Me) ' Set up mode to Auto for refreshing form size.
        ' This call is required by the designer.
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me) ' Refresh form size.

    End Sub

    Private Sub Password_Pass_entry_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Top = Me.Top + 20
        Me.Left = Me.Left - 23
    End Sub
    Private Sub Password_Pass_entry_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Dispose()
    End Sub
End Class
