''' <summary>
''' Collects a new pickup P.I.N. in two passes: the first entry is rejected if it already exists in
''' the online or offline parent table, and the second entry must match it. Process_PIN runs from
''' the Enter key or the process button and branches on mode. Results are exchanged through shared
''' values. At load, PassA supplies the current P.I.N. and is then cleared, with pass1 reset to 0. A
''' confirmed P.I.N. is written back to PassA, with pass1 set to -1, before the form closes.
''' Sign_Pin_Admin_Active decides whether the current P.I.N. is shown and whether typing is masked.
''' </summary>
Public Class Sign_PIN_Setup

    ''' <summary>
    ''' 0 while waiting for the first entry, 1 while waiting for the confirming entry.
    ''' </summary>
    Dim mode As Integer

    ''' <summary>
    ''' Holds the trimmed, uppercased first entry once it has passed the table checks.
    ''' </summary>
    Dim New_PIN As String

    ''' <summary>
    ''' Failed confirmations in the current round, only ever 0 or 1.
    ''' </summary>
    Dim attempts As Integer

    ''' <summary>
    ''' Copy of PassA taken at load, used only for the admin display.
    ''' </summary>
    Dim Current_pin As String

    Private Sub Sign_Link_PIN_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub
    Private Sub Sign_Link_PIN_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
    End Sub
    Private Sub Sign_Link_PIN_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' PassA must be copied before it is cleared below. pass1 is set to -1 only after a
        ' successful confirmation, so any other close leaves it 0.
        Me.Current_pin = PassA
        Call Set_current_pin()
        PassA = ""
        pass1 = 0
    End Sub
    Public Sub Set_current_pin()

        ' The current P.I.N. is hidden unless admin mode is active.
        If Sign_Pin_Admin_Active = 0 Then
            Me.Current_p.Visible = False
            GoTo Exit_Handler
        End If

        If Len(Me.Current_pin) > 0 Then
            Me.Current_p.Visible = True
            Me.Current_p.Text = "Current P.I.N. = " & Me.Current_pin
        Else
            Me.Current_p.Visible = True
            Me.Current_p.Text = "Currently No P.I.N. has been entered"
        End If
Exit_Handler:
        Exit Sub

    End Sub
    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click

        ' Length is tested without trimming, so spaces alone also trigger the question.
        If Len(Me.Pin_Text.Text) > 0 Then
            If MsgBox("You have entered a P.I.N. without pressing the Enter key." & Carriage_R_D & "Do you wish to Exit without completing the P.I.N. process?", vbQuestion + vbYesNo, Pc) = vbNo Then
                GoTo Exit_handler
            End If
        End If

        Me.Close()

Exit_handler:
        Exit Sub
    End Sub
    Private Sub Btn_Close_GotFocus(sender As Object, e As EventArgs) Handles Btn_Close.GotFocus

        ' Focus is sent back to the text box so keystrokes keep landing in the P.I.N. field.
        Me.Pin_Text.Focus()

    End Sub
    Public Sub Process_PIN()
        Try
            Dim Param1 As String
            If mode = 0 Then

                ' Trimming and uppercasing make the comparison case-insensitive, e.g. " ab12 " and
                ' "AB12" both become "AB12".
                Param1 = UCase(Trim(Me.Pin_Text.Text))

                If Len(Param1) = 0 Then
                    Call MsgBox("Nothing has been entered yet." & Carriage_R_D & "Please request the Pickup Person to enter their P.I.N. for collection the Student(s).", MsgBoxStyle.Information, Pc)
                    Me.Pin_Text.Focus()
                    GoTo Exit_handler
                End If
                Dim temp1 As Integer
                temp1 = 0

                ' The P.I.N. is wrapped in double quotes with embedded quotes doubled, e.g. AB"1
                ' becomes "AB""1". MaxRowSV above -1 means at least one row matched, so temp1 = -1
                ' marks the P.I.N. as taken.
                OpenSV("SELECT * FROM [Tbl_Sign_Parent_Online] Where [PIN] =" & ChrW(34) & Replace(Param1, ChrW(34), ChrW(34) & ChrW(34)) & ChrW(34) & ";")
                If MaxRowSV > -1 Then temp1 = -1

                If temp1 = 0 Then
                    ' The offline table is searched only when the online table had no match.
                    OpenSV("SELECT * FROM [Tbl_Sign_Parent_Offline] Where [PIN] =" & ChrW(34) & Replace(Param1, ChrW(34), ChrW(34) & ChrW(34)) & ChrW(34) & ";")
                    If MaxRowSV > -1 Then temp1 = -1
                End If

                If temp1 = -1 Then
                    Call MsgBox("The Current P.I.N. is not available." & Carriage_R_D & "Please request the Pickup Person to enter another P.I.N.", MsgBoxStyle.Critical, Pc)
                    Me.Pin_Text.Text = ""
                    Me.Pin_Text.Focus()
                    GoTo exit_handler
                End If

                Call MsgBox("The Entered P.I.N. is acceptable." & Carriage_R_D & "Please request the Pickup Person to re enter the P.I.N. for confirmation", MsgBoxStyle.Information, Pc)

                Me.Label1.Text = ""
                Me.Label2.Text = ""
                Me.Label3.Text = "Request Pickup Person to Re Enter the P.I.N."
                Me.Label4.Text = "for Conformation and then press the Enter key. "
                Me.Pin_Text.Text = ""
                Me.Pin_Text.Focus()

                ' The P.I.N. is stored and the mode advanced only after both lookups found
                ' nothing.
                New_PIN = Param1

                Me.mode = 1

            Else

                Param1 = UCase(Trim(Me.Pin_Text.Text))

                If Len(Param1) = 0 Then
                    Call MsgBox("Nothing has been entered yet." & Carriage_R_D & "Please request the Pickup Person to enter their P.I.N. again for confirmation.", MsgBoxStyle.Information, Pc)
                    Me.Pin_Text.Focus()
                    GoTo Exit_handler
                End If

                ' The confirming entry is normalised the same way before this comparison.
                If New_PIN = Param1 Then
                    Call MsgBox("P.I.N. has been Confirmed." & Carriage_R_D & "Inform the Pickup Person this P.I.N. will be used when they pick up the Student(s)", MsgBoxStyle.Information, Pc)
                    PassA = New_PIN
                    pass1 = -1
                    Me.Close()

                    GoTo Exit_handler
                End If

                ' The first mismatch allows one retry without losing New_PIN.
                If attempts = 0 Then
                    Call MsgBox("Incorrect P.I.N. has been entered." & Carriage_R_D & "Please request the Pickup Person to try again to confirm the P.I.N. entered", MsgBoxStyle.Critical, Pc)
                    Me.Pin_Text.Text = ""
                    Me.Pin_Text.Focus()
                    attempts = 1
                    GoTo Exit_handler
                End If


                Call MsgBox("Incorrect P.I.N. has been entered for a second time." & Carriage_R_D & "The Pickup Person must now start over again by re entering a P.I.N. and then confirm it", MsgBoxStyle.Critical, Pc)

                ' After a second mismatch the whole process restarts. New_PIN is not cleared, but
                ' it is overwritten once a new first entry is accepted.
                attempts = 0
                mode = 0
                Me.Label1.Text = "Request the Pickup Person to enter their P.I.N. Now."
                Me.Label2.Text = "Once entered request them to press the Enter Key."
                Me.Label3.Text = ""
                Me.Label4.Text = ""
                Me.Pin_Text.Text = ""
                Me.Pin_Text.Focus()

            End If

Exit_Handler:
            Exit Sub
        Catch ex As Exception
            ' Any exception here is passed to Error_Control.err rather than raised to the caller.
            Call Error_Control.err("Pin Process Pin", ex, "", 0)
        End Try
    End Sub
    Private Sub Btn_Process_Click(sender As Object, e As EventArgs) Handles Btn_Process.Click

        Me.Process_PIN()
    End Sub
    Private Sub btn_Help_Click(sender As Object, e As EventArgs) Handles btn_Help.Click

        Call Help_Setup.LoadHelpButton(Tag)
    End Sub
    Private Sub Btn_Admin_Click(sender As Object, e As EventArgs) Handles Btn_Admin.Click

        Me.Pin_Text.Focus()
        If Sign_Pin_Admin_Active = 0 Then
            Sign_Admin_Password.ShowDialog()
            ' pass1 doubles as this dialog's result. When it is -1, the masking and display
            ' refresh below is skipped.
            If pass1 = -1 Then GoTo Exit_handler
        Else
            Call Sign_Admin_Cancel.ShowDialog()
        End If

        Call Set_Admin_level()
        Call Set_current_pin()

Exit_handler:
        Exit Sub
    End Sub
    Private Sub Btn_Admin_GotFocus(sender As Object, e As EventArgs) Handles Btn_Admin.GotFocus

        Me.Pin_Text.Focus()
    End Sub
    Public Sub Set_Admin_level()

        If Sign_Pin_Admin_Active = -1 Then
            ' Chr(0) removes masking, so an admin sees the typed P.I.N. in clear.
            Me.Pin_Text.PasswordChar = Chr(0)
        Else
            Me.Pin_Text.PasswordChar = "*"
        End If
    End Sub
    Private Sub Pin_Text_KeyDown(sender As Object, e As KeyEventArgs) Handles Pin_Text.KeyDown

        If e.KeyCode = Keys.Enter Then
            ' Suppressing the key press stops Enter from also reaching the text box.
            e.SuppressKeyPress = True
            Call Process_PIN()
        End If

    End Sub
    Private Sub Pin_Text_TextChanged(sender As Object, e As EventArgs) Handles Pin_Text.TextChanged

        ' The process button is enabled only while the trimmed text is non-empty.
        If Len(Trim(Me.Pin_Text.Text)) > 0 Then
            Me.Btn_Process.Enabled = True
        Else
            Me.Btn_Process.Enabled = False
        End If

    End Sub
    Private Sub Current_p_Click(sender As Object, e As EventArgs) Handles Current_p.Click

    End Sub
End Class
