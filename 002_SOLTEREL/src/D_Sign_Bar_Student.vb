''' <summary>
''' A dialog that takes a scanned student barcode, or lets the operator switch the owning
''' B_Sign_Control between drop-off and pickup, or between P.I.N. and scanner entry. Results go back
''' through shared variables, not return values: pass2, pass3 and pass4 carry the student id, the
''' table it matched and the direction. pass1 and pass30 are set to -1 on the Close-button and
''' entry-mode paths. Load selects a direction radio from pass2, but the loaded flag keeps the
''' direction handlers from changing the owner until Shown has run. On Enter, the number before the
''' first S is looked up in the online table and then the offline table, and the form closes on a
''' match.
''' </summary>
Public Class D_Sign_Bar_Student
    ''' <summary>
    ''' Stays 0 until Shown sets it to -1, so checking a radio during Load changes nothing on the
    ''' owner.
    ''' </summary>
    Dim loaded As Integer

    Private Sub GroupBox1_Enter(sender As Object, e As EventArgs) Handles GroupBox1.Enter

    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        ' -1 marks a close by this button; the barcode path leaves pass1 unchanged.
        pass1 = -1
        Close()

    End Sub

    Private Sub D_Sign_Bar_Student_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' The form is disposed on every close, so each showing needs a new instance.
        Dispose()
    End Sub

    Private Sub D_Sign_Bar_Student_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Reset here; only the entry-mode radios set it to -1 before closing.
        pass30 = 0
        Message_Box.Text = ""
        ' A pass2 of 1 selects drop-off and any other value selects pickup.
        If pass2 = 1 Then
            Opn_In.Checked = True
        Else
            Opn_out.Checked = True
        End If
    End Sub

    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged
        ' Runs on any change of Checked and does not test loaded; it needs Owner to be a
        ' B_Sign_Control for the casts below. Mode 1 goes with the scanner image and caption.
        pass30 = -1
        Class_Entry_Mode = 1
        CType(Owner, B_Sign_Control).Btn_Reenter.Image = My.Resources.Resources.Scanner
        CType(Owner, B_Sign_Control).Btn_Reenter.Text = "Re Enter" + Carriage_R + "Scanner"
        Close()
    End Sub

    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged
        ' Mirrors the handler above: mode 0 goes with the keypad image and the P.I.N. caption.
        pass30 = -1
        Class_Entry_Mode = 0
        CType(Owner, B_Sign_Control).Btn_Reenter.Image = My.Resources.Resources.Keypad
        CType(Owner, B_Sign_Control).Btn_Reenter.Text = "Re Enter" + Carriage_R + "P.I.N."
        Close()
    End Sub

    Private Sub RadioButton3_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton3.CheckedChanged

    End Sub


    Private Sub Opn_In_CheckedChanged(sender As Object, e As EventArgs) Handles Opn_In.CheckedChanged
        ' Skipped until Shown, so the radio set in Load does not reset the owner.
        If loaded = 0 Then Exit Sub
        ' Drop-off stores 0 here and Pickup_Mode 1 on the owner, then relabels the owner's
        ' controls before its time reset runs last.
        Sign_in_Out_Memory = 0
        Bar_Entry.Focus()
        CType(Owner, B_Sign_Control).Label_Mode.Text = "Drop Off Mode"
        CType(Owner, B_Sign_Control).btn_Accept.Text = "Co&mmit" + Carriage_R + "Drop Off's"
        CType(Owner, B_Sign_Control).In_Out_Label.Text = "Time In"
        CType(Owner, B_Sign_Control).Students.Columns(0).HeaderText = "Sign In"
        CType(Owner, B_Sign_Control).Pickup_Mode = 1
        CType(Owner, B_Sign_Control).Reset_Sign_in_Out_Time()

    End Sub

    Private Sub Opn_out_CheckedChanged(sender As Object, e As EventArgs) Handles Opn_out.CheckedChanged
        If loaded = 0 Then Exit Sub
        ' Pickup mirrors drop-off with -1 here and Pickup_Mode 2.
        Sign_in_Out_Memory = -1
        Bar_Entry.Focus()
        CType(Owner, B_Sign_Control).Label_Mode.Text = "Pickup Mode"
        CType(Owner, B_Sign_Control).btn_Accept.Text = "Co&mmit" + Carriage_R + "Pickup's"
        CType(Owner, B_Sign_Control).In_Out_Label.Text = "Time Out"
        CType(Owner, B_Sign_Control).Students.Columns(0).HeaderText = "Sign Out"
        CType(Owner, B_Sign_Control).Pickup_Mode = 2
        CType(Owner, B_Sign_Control).Reset_Sign_in_Out_Time()
    End Sub

    Private Sub D_Sign_Bar_Student_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Bar_Entry.Focus()
        loaded = -1
    End Sub

    Private Sub Bar_Entry_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Bar_Entry.KeyPress
        Dim Barcode_Entry As String
        Dim First_Char As Integer
        Dim Barcode_Value As Integer
        Try
            ' Enter (13) ends a scan; other keys only feed Bar_Code.
            If Asc(e.KeyChar) = 13 Then
                e.Handled = True
                CursorBusy()
                ' Bar_Code holds only the filtered characters, so an Enter with none of them typed
                ' just clears both boxes.
                If Len(Bar_Code.Text) = 0 Then
                    Bar_Code.Text = ""
                    Bar_Entry.Text = ""
                    CursorFree()
                    Bar_Entry.Focus()
                    Exit Sub
                End If
                ' Parsing uses the full, upper-cased Bar_Entry text, not the filtered Bar_Code.
                Barcode_Entry = UCase(Bar_Entry.Text)
                First_Char = 0
                Bar_Code.Text = ""
                Bar_Entry.Text = ""
                ' Only characters up to the first S are checked: "12A3S" hits A at position 3 and
                ' is rejected as a pickup code, while "123S" sets First_Char to 4.
                For Counter = 1 To Len(Barcode_Entry)
                    If Mid(Barcode_Entry, Counter, 1) = "S" Then
                        First_Char = Counter
                        Exit For
                    ElseIf Mid(Barcode_Entry, Counter, 1) = "A" Then
                        Message_Box.BackColor = Color.Red
                        Message_Box.ForeColor = Color.White
                        Message_Box.Font = New Font(Message_Box.Font, FontStyle.Bold)
                        play_Barcode_error_sound()
                        Message_Box.Text = "This is a Pickup Bar code not a Student Bar Code"
                        Bar_Entry.Text = ""
                        Bar_Code.Text = ""
                        CursorFree()
                        Bar_Entry.Focus()
                        Exit Sub
                    ElseIf Mid(Barcode_Entry, Counter, 1) = "P" Then
                        Message_Box.BackColor = Color.Red
                        Message_Box.ForeColor = Color.White
                        Message_Box.Font = New Font(Message_Box.Font, FontStyle.Bold)
                        play_Barcode_error_sound()
                        Message_Box.Text = "This is a Not a Pickup or Student Bar Code"
                        Bar_Entry.Text = ""
                        Bar_Code.Text = ""
                        CursorFree()
                        Bar_Entry.Focus()
                        Exit Sub
                    End If
                Next
                ' 0 means no S was found and 1 means S came first with no number before it; both
                ' are rejected.
                If First_Char < 2 Then
                    Message_Box.BackColor = Color.Red
                    Message_Box.ForeColor = Color.White
                    Message_Box.Font = New Font(Message_Box.Font, FontStyle.Bold)
                    play_Barcode_error_sound()
                    Message_Box.Text = "Not a Pastoral Care Pickup Bar code"
                    Bar_Entry.Text = ""
                    Bar_Code.Text = ""
                    CursorFree()
                    Bar_Entry.Focus()
                    Exit Sub
                End If
                ' Ids above the Integer maximum are dropped silently with no message.
                If Val(Mid(Barcode_Entry, 1, First_Char - 1)) > Integer.MaxValue Then
                    Bar_Entry.Text = ""
                    Bar_Code.Text = ""
                    Bar_Entry.Focus()
                    CursorFree()
                    Exit Sub
                End If
                ' Val reads the leading number, so "123S" gives 123.
                Barcode_Value = Val(Mid(Barcode_Entry, 1, First_Char - 1))
                ' The online table is searched first; only an online match stores person_id in
                ' pass5.
                OpenSV("SELECT * FROM [Tbl_Sign_Student_Online] Where [Student_id] =" & Barcode_Value & ";")
                Dim Student_Type As Integer
                Dim Found As Boolean
                If MaxRowSV > -1 Then
                    Found = True
                    Student_Type = 1
                    pass5 = ViewSV("person_id", 0)
                End If

                If Found = False Then
                    ' The offline table is tried only when the online search found nothing, and a
                    ' match there gives Student_Type 2.
                    OpenSV("SELECT * FROM [Tbl_Sign_Student_Offline] Where [Student_id] =" & Barcode_Value & ";")
                    If MaxRowSV > -1 Then
                        Found = True
                        Student_Type = 2
                    End If
                End If

                If Found = True Then
                    ' pass2 takes Student_id from the matched row and pass3 records which table
                    ' matched (1 online, 2 offline).
                    pass2 = ViewSV("Student_id", 0)
                    pass3 = Student_Type
                    Close()
                    ' pass4 is 1 for drop-off and 2 for pickup.
                    If Opn_In.Checked Then
                        pass4 = 1
                    Else
                        pass4 = 2
                    End If
                Else
100:
                    CursorFree()
                    Message_Box.BackColor = Color.Red
                    Message_Box.ForeColor = Color.White
                    Message_Box.Font = New Font(Message_Box.Font, FontStyle.Bold)
                    play_Barcode_error_sound()
                    Message_Box.Text = "The Entered Bar Code does not belong to any Student"
                    Bar_Entry.Text = ""
                    Bar_Code.Text = ""
                    CursorFree()
                    Bar_Entry.Focus()
                    Exit Sub
                End If
            ElseIf (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Or Asc(e.KeyChar) = 36 Or (Asc(e.KeyChar) = 80) Then

                Bar_Code.Text = Bar_Code.Text + e.KeyChar
            End If

        Catch ex As Exception
            Dim errMsg As String = ""
            ' Any exception in the scan is passed to err with a context label.
            err("Classroom Student Bar code process", ex, errMsg, 0)

        End Try

    End Sub

    Private Sub Bar_Entry_TextChanged(sender As Object, e As EventArgs) Handles Bar_Entry.TextChanged

    End Sub
End Class
