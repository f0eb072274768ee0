''' <summary>
''' Asks for a name under which to save either filters or a sort setup, chosen by the shared value
''' pass1 (2 means sort, 1 filters). Save stores the trimmed name in PassA and sets pass1 to 0,
''' while Cancel sets pass1 to -1, so pass1 after closing tells which button ended the dialog.
''' </summary>
Public Class Format_Save

    Private Sub btn_Cancel_Click(sender As System.Object, e As System.EventArgs) Handles btn_Cancel.Click
        pass1 = -1
        Me.Close()
    End Sub

    Private Sub btn_Save_Click(sender As System.Object, e As System.EventArgs) Handles btn_Save.Click
        ' A blank or spaces-only name keeps the dialog open and changes nothing, with a prompt
        ' only when pass1 is 1 or 2.
        If Len(Trim(save_name.Text)) = 0 Then
            If pass1 = 1 Then
                MsgBox("Please enter the name that you wish to save the filters under first", vbInformation, Pc)
            End If
            If pass1 = 2 Then
                MsgBox("Please enter the name that you wish to save the sort under first", vbInformation, Pc)
            End If
        Else
            pass1 = 0
            PassA = Trim(save_name.Text)
            Me.Close()
        End If

    End Sub

    Private Sub Format_Filters_Save_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        MyBase.Dispose()
    End Sub

    Sub New()
        Call Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()
        Call Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Format_Filters_Save_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Any other pass1 keeps the designer's title and label.
        If pass1 = 2 Then
            Me.Text = "Save Sort Setup"
            Label1.Text = "Save the sort setup as..."
        End If
    End Sub

    Private Sub save_name_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles save_name.KeyDown
        If e.KeyCode = Keys.Return Then
            ' Enter follows the Save path, passing Dummy because that handler never reads its
            ' event arguments.
            Call btn_Save_Click(sender, Dummy)
        End If
    End Sub

    Private Sub save_name_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles save_name.KeyPress
    End Sub

    Private Sub save_name_TextChanged(sender As System.Object, e As System.EventArgs) Handles save_name.TextChanged

    End Sub

End Class
