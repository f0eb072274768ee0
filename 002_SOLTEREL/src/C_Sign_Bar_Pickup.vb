''' <summary>
''' Dialog that reads a pickup person's bar code and reports the result to its owning B_Sign_Control
''' through shared globals. Load presets the drop-off or pickup option from pass2. The `loaded` flag
''' keeps the option handlers from touching the owner until Shown has run; after that, switching
''' options rewrites the owner's labels and Pickup_Mode. On Enter the typed code is checked and its
''' adult id is looked up in the online table, then the offline table; a match sets pass2, pass3 and
''' pass4 and closes the form. Radio buttons 1 and 3 instead set the owner's entry method and close,
''' Btn_Close sets pass1, and every close disposes the form in FormClosing.
''' </summary>
Public Class C_Sign_Bar_Pickup
    ''' <summary>
    ''' Used as a flag: 0 until Shown sets it to -1, so the option handlers skip their owner updates
    ''' while Load presets the options.
    ''' </summary>
    Dim loaded As Integer
    Private Sub C_Sign_Bar_Pickup_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Each close path (entry-method radios, Btn_Close, a matched scan) runs through here, so
        ' the form cannot be shown again after closing.
        Me.Dispose()
    End Sub

    Private Sub C_Sign_Bar_Pickup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' pass30 stays 0 unless RadioButton1 or RadioButton3 sets it to -1 before closing.
        pass30 = 0 ' cancel value
        Message_Box.Text = ""

        ' `loaded` is still 0 here, so checking an option only selects it and leaves the owner's
        ' labels and mode as they were.
        If pass2 = 1 Then ' Choose entry option
            Opn_In.Checked = True
        Else
            Opn_out.Checked = True
        End If

    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        ' This runs on any change to the checked state, and the cast throws if the owner is not a
        ' B_Sign_Control.
        pass30 = -1
        Class_Entry_Mode = 0
        CType(Owner, B_Sign_Control).Btn_Reenter.Image = My.Resources.Keypad
        CType(Owner, B_Sign_Control).Btn_Reenter.Text = "Re Enter" & Carriage_R & "P.I.N."
        Me.Close()
    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        pass30 = -1
        ' Mode 2 pairs with the scanner image and text on the owner's re-enter button, while mode
        ' 0 pairs with the keypad.
        Class_Entry_Mode = 2
        CType(Owner, B_Sign_Control).Btn_Reenter.Image = My.Resources.Scanner
        CType(Owner, B_Sign_Control).Btn_Reenter.Text = "Re Enter" & Carriage_R & "Scanner"
        Me.Close()
    End Sub

    Private Sub Btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Close.Click
        ' pass1 = -1 tells the caller the dialog was dismissed without a scan.
        pass1 = -1
        Me.Close()
    End Sub

    Private Sub Opn_out_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Opn_out.CheckedChanged
        If loaded Then
            ' Pickup is stored as -1 and Pickup_Mode 2; the drop-off handler below uses 0 and 1.
            Sign_in_Out_Memory = -1
            Bar_Entry.Focus()
            CType(Owner, B_Sign_Control).Label_Mode.Text = "Pickup Mode"
            CType(Owner, B_Sign_Control).btn_Accept.Text = "Co&mmit" & Carriage_R & "Pickup's"
            CType(Owner, B_Sign_Control).In_Out_Label.Text = "Time Out"
            CType(Owner, B_Sign_Control).Students.Columns(0).HeaderText = "Sign Out"
            CType(Owner, B_Sign_Control).Pickup_Mode = 2
            ' The owner's time is reset only after its mode and captions change, so the reset sees
            ' the new mode.
            CType(Owner, B_Sign_Control).Reset_Sign_in_Out_Time()
        End If
    End Sub

    Private Sub Opn_In_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Opn_In.CheckedChanged
        If loaded Then
            ' Drop-off counterpart of Opn_out_CheckedChanged; Pickup_Mode 1 matches pass4 = 1 set
            ' after a successful scan.
            Sign_in_Out_Memory = 0
            Bar_Entry.Focus()
            CType(Owner, B_Sign_Control).Label_Mode.Text = "Drop Off Mode"
            CType(Owner, B_Sign_Control).btn_Accept.Text = "Co&mmit" & Carriage_R & "Drop Off's"
            CType(Owner, B_Sign_Control).In_Out_Label.Text = "Time In"
            CType(Owner, B_Sign_Control).Students.Columns(0).HeaderText = "Sign In"
            CType(Owner, B_Sign_Control).Pickup_Mode = 1
            CType(Owner, B_Sign_Control).Reset_Sign_in_Out_Time()
        End If
    End Sub


    Private Sub Bar_Entry_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Bar_Entry.KeyPress
        ' Bar_Code is a running record of accepted keys, while Bar_Entry holds the full typed text
        ' that is parsed on Enter.
        Dim Checking$
        Dim check%, loop1%, del_pos%, eligible_pickup_person%, adult_id%
        Dim Fld As String

        Try
            ' Key 13 is Enter, which ends a scan; setting Handled keeps the Enter key out of the
            ' text box.
            If Asc(e.KeyChar) = 13 Then
                e.Handled = True
                Call CursorBusy()
                '-----Scanner Enter--------
                If Len(Bar_Code.Text) = 0 Then
                    ' Bar_Code stays empty when no digit, '$' or 'P' was typed, so such input is
                    ' dropped with no message.
                    Bar_Code.Text = ""
                    Bar_Entry.Text = ""
                    Call CursorFree()
                    Bar_Entry.Focus()
                    Exit Sub
                End If

                Checking$ = UCase(Bar_Entry.Text)
                check% = 0
                Bar_Code.Text = ""
                Bar_Entry.Text = ""

                'checking char position
                For loop1% = 1 To Len(Checking$)
                    ' The first A, S or P found from the left decides the outcome, so "12S4A" is
                    ' rejected as a student code even though it has an A.
                    If Mid$(Checking$, loop1%, 1) = "A" Then
                        check% = loop1%
                        Exit For
                    ElseIf Mid$(Checking$, loop1%, 1) = "S" Then
                        Message_Box.BackColor = Color.Red
                        Message_Box.ForeColor = Color.White
                        Message_Box.Font = New Font(Message_Box.Font, FontStyle.Bold)
                        Call play_Barcode_error_sound()
                        Message_Box.Text = "This is a Student Bar code not a Pickup Bar Code"
                        Bar_Entry.Text = ""
                        Bar_Code.Text = ""
                        Call CursorFree()
                        Bar_Entry.Focus()
                        Exit Sub
                    ElseIf Mid$(Checking$, loop1%, 1) = "P" Then
                        Message_Box.BackColor = Color.Red
                        Message_Box.ForeColor = Color.White
                        Message_Box.Font = New Font(Message_Box.Font, FontStyle.Bold)
                        Call play_Barcode_error_sound()
                        Message_Box.Text = "This is a Not a Pickup or Student Bar Code"
                        Bar_Entry.Text = ""
                        Bar_Code.Text = ""
                        Call CursorFree()
                        Bar_Entry.Focus()
                        Exit Sub
                    End If
                Next loop1%
                ' check% is 0 when there is no A, and 1 when the A comes first and no id precedes
                ' it; both cases are rejected.
                If check% < 2 Then
                    Message_Box.BackColor = Color.Red
                    Message_Box.ForeColor = Color.White
                    Message_Box.Font = New Font(Message_Box.Font, FontStyle.Bold)
                    Call play_Barcode_error_sound()
                    Message_Box.Text = "Not a Pastoral Care Pickup Bar code"
                    Bar_Entry.Text = ""
                    Bar_Code.Text = ""
                    Call CursorFree()
                    Bar_Entry.Focus()
                    Exit Sub
                End If

                ' The id is the text before the 'A'. For "123A45", check% is 4 and the id is 123.
                ' Anything above the Integer maximum is cleared with no message.
                If Val(Mid$(Checking$, 1, check% - 1)) > Integer.MaxValue Then
                    Bar_Entry.Text = ""
                    Bar_Code.Text = ""
                    Bar_Entry.Focus()
                    Call CursorFree()
                    Exit Sub
                Else

                    ' Val reads only the leading number, so "12X3A" gives 12, and "A"-free
                    ' prefixes never reach here.
                    adult_id% = CInt(Val(Mid$(Checking$, 1, check% - 1)))
                    '----------check in database---------
                    Call OpenSV("SELECT * FROM [Tbl_Sign_Parent_Online] Where [Adult_id] =" & adult_id% & ";")
                    ' MaxRowSV > -1 means the query returned at least one row; pass5 keeps the
                    ' online person_id.
                    If MaxRowSV > -1 Then
                        eligible_pickup_person% = -1
                        del_pos% = 1
                        pass5 = ViewSV("person_id", 0)
                    End If
                    ' eligible_pickup_person% starts at 0, so the offline table is searched only
                    ' when the online search found nothing.
                    If eligible_pickup_person% = 0 Then ' Check in cache
                        Call OpenSV("SELECT * FROM [Tbl_Sign_Parent_Offline] Where [Adult_id] =" & adult_id% & ";")
                        If MaxRowSV > -1 Then
                            eligible_pickup_person% = -1
                            del_pos% = 2
                        End If
                    End If

                    '----------check in database--end----

                    If eligible_pickup_person% Then
                        ' ViewSV reads the last query run, so Adult_Id comes from the online row
                        ' when one existed, else from the offline row.
                        pass2 = ViewSV("Adult_Id", 0) ' Adult id number
                        pass3 = del_pos% '1, real person_id, 2 is cache db_id
                        Me.Close()
                        ' pass4 is 1 for drop off and 2 for pickup, matching the Pickup_Mode
                        ' values the option handlers give the owner.
                        If Opn_In.Checked Then
                            pass4 = 1
                        Else
                            pass4 = 2
                        End If
                        Exit Sub
                    Else
100:                    Call CursorFree()
                        Message_Box.BackColor = Color.Red
                        Message_Box.ForeColor = Color.White
                        Message_Box.Font = New Font(Message_Box.Font, FontStyle.Bold)
                        Call play_Barcode_error_sound()
                        Message_Box.Text = "The Entered Bar Code does not belong to any Pickup person"
                        Bar_Entry.Text = ""
                        Bar_Code.Text = ""
                        Call CursorFree()
                        Bar_Entry.Focus()
                        Exit Sub
                    End If
                End If

            ElseIf Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Or Asc(e.KeyChar) = 36 Or Asc(e.KeyChar) = 80 Then
                Bar_Code.Text = Bar_Code.Text & e.KeyChar
            Else
                Exit Sub
            End If

        Catch ex As Exception
            ' Only this handler traps errors; failures in the option and radio handlers are not
            ' caught here.
            Fld$ = ""
            Call err("Classroom Pickup Bar code process", ex, Fld$, 0)


        End Try
    End Sub

    ''' <summary>
    ''' Typed text is processed only in the KeyPress handler on Enter, so nothing is done per change
    ''' here.
    ''' </summary>
    Private Sub Bar_Entry_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bar_Entry.TextChanged

    End Sub

    Private Sub C_Sign_Bar_Pickup_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Bar_Entry.Focus()
        ' Setting the flag after the focus call, and after Load's preset, lets only later option
        ' changes reach the owner.
        loaded = -1
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged

    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click

    End Sub
End Class
