''' <summary>
''' Collects a serial number and checks it; on success it stores the number in Serial_Number, sets
''' pass1 to 1 and closes, while Return sets pass1 to 3 instead. Pressing Enter in the text box runs
''' the same continue handler, so both paths share one attempt counter, which is reset each time the
''' form loads.
''' </summary>
Public Class D_Registration_Serial
    ''' <summary>
    ''' Counts continue attempts for this showing of the form, including empty or rejected entries.
    ''' </summary>
    Private register_count As Integer

    Private Sub Registration_Serial_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose() ' Free resources etc.
    End Sub

    Private Sub btn_Return_Click(sender As Object, e As EventArgs) Handles btn_Return.Click
        pass1 = 3
        MyBase.Close() ' Free resources etc.
    End Sub

    Private Sub btn_continue_Click(sender As Object, e As EventArgs) Handles btn_continue.Click
        Try
            ' restricts the number of attempts
            register_count += 1
            ' The count rises before any check, so the fourth press ends the whole program through
            ' End, even if that entry would have been valid.
            If register_count > 3 Then
                MsgBox("Only three attempts are allowed in entering a serial number, this is the fourth attempt, Pastoral Care is now going to shut down", MsgBoxStyle.Information, Pc)
                End
            End If

            Dim entered_serial As String = Trim(serial.Text)
            If Len(entered_serial) = 0 Then
                MsgBox("Please enter the serial number which was provided to you via email after purchasing the program.", MsgBoxStyle.Information, Pc)
                serial.Focus()
                Exit Sub
            End If

            ' A True result from Test_Serial_Key rejects the entry and leaves the form open for
            ' another try.
            If Test_Serial_Key(entered_serial) = True Then
                MsgBox("This is not a correct Pastoral Care serial number, Please enter the serial number provided to you via email after purchasing the program.", MsgBoxStyle.Information, Pc)
                serial.Focus()
                Exit Sub
            End If

            Serial_Number = Trim(serial.Text)
            ' Only the first character is tested, and case is ignored, so " a123 " trims to "a123"
            ' and sets the edition flag.
            If UCase(Left1(Serial_Number, 1)) = "A" Then Salvation_Army_Edition = True ' checks if special edition

            ' closes and begins processing
            pass1 = 1
            MyBase.Close() ' Free resources etc.

        Catch ex As Exception
            ' Any exception is reported through Err, and the form still closes.
            Err("Registration Serial", ex, "", 0)
            MyBase.Close() ' Free resources etc.
        End Try
    End Sub

    Public Sub New()
        ' This call is required by the designer.
        Call Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Call Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub D_Registration_Serial_Load(sender As Object, e As EventArgs) Handles Me.Load
        register_count = 0

        If Edition_Mode = 3 Then Label1.Text = "A serial number will be sent to you via email to activate this program."

    End Sub

    Private Sub serial_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles serial.KeyPress

        If (e.KeyChar = Convert.ToChar(13)) Then

            ' Character 13 is the Enter key; it calls the continue handler directly with Dummy as
            ' the event arguments.
            btn_continue_Click(sender, Dummy)
        End If
    End Sub

    Private Sub serial_ReadOnlyChanged(sender As Object, e As System.EventArgs) Handles serial.ReadOnlyChanged

    End Sub

    Private Sub serial_TextChanged(sender As Object, e As EventArgs) Handles serial.TextChanged

    End Sub
End Class
