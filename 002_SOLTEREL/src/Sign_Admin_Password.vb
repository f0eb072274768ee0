''' <summary>
''' Gates the revealing of P.I.N. numbers behind a password. A match sets the shared flag
''' Sign_Pin_Admin_Active and closes the form. On load, the shared value pass1 picks which success
''' message is shown, then pass1 is reset. Pressing Enter runs the same check as the unlock button.
''' When current_loaded_church is 8, the form announces training mode and also accepts the fixed
''' code 1234.
''' </summary>
Public Class Sign_Admin_Password


    Dim report_pin As Integer

    Private Sub Sign_Link_Admin_Password_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Every close path, including Btn_Unlock and Btn_Close, ends here and disposes the form.
        Me.Dispose()

    End Sub

    Private Sub Sign_Link_Admin_Password_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The caller sets pass1 before opening the form, and 987 selects the Classroom Manager
        ' wording. As an Integer, True becomes -1, so report_pin is either -1 or 0.
        If pass1 = 987 Then report_pin = True
        pass1 = 0


    End Sub
    Private Sub Btn_Unlock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Unlock.Click

        Dim trainpass As Integer

        ' In training mode the fixed code is accepted alongside the configured password.
        If current_loaded_church = 8 Then
            If Trim(UCase(Password_enter.Text)) = "1234" Then trainpass = True
        End If

        ' The check ignores case and trims only the typed text.
        If UCase(Current_Sign_Admin_Password) = Trim(UCase(Password_enter.Text)) Or trainpass = True Then

            If report_pin = False Then
                MsgBox("Success!" & Carriage_R_D & "P.I.N. Numbers will now be revealed while in the current session of Pastoral Care." & Carriage_R_D & "If you wish to cancel revealing the P.I.N. then re enter this area.", MsgBoxStyle.Information, Pc)
            Else
                MsgBox("Success!" & Carriage_R_D & "P.I.N. Numbers will now be revealed within the current session of the Classroom Manager.", MsgBoxStyle.Information, Pc)
            End If
            pass1 = 0
            Sign_Pin_Admin_Active = True
            Me.Close()

        Else
            MsgBox("Incorrect Password Entered.", MsgBoxStyle.Information, Pc)
            Password_enter.Text = ""
            Password_enter.Focus()

        End If


    End Sub

    Private Sub Btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Close.Click
        ' Cancelling leaves pass1 at -1, while a successful unlock sets it to 0.
        pass1 = True
        Close()

    End Sub

    Private Sub Password_enter_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Password_enter.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Suppressing the key stops the Enter keystroke from reaching the text box.
            e.SuppressKeyPress = True
            Btn_Unlock.PerformClick()
        End If

    End Sub
    Private Sub Password_enter_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Password_enter.TextChanged
    End Sub

    Private Sub Sign_Admin_Password_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If current_loaded_church = 8 Then
            MsgBox("As you are in training mode this is for demonstration purposes only." & Carriage_R_D & "The training mode password to enter is 1234", MsgBoxStyle.Information, Pc)
        End If
    End Sub

End Class
