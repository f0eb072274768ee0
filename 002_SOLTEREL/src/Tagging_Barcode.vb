''' <summary>
''' A barcode entry form that ticks or unticks rows in the people list of its owner, which must be a
''' Tagging form or the casts fail. Keystrokes typed into bar_entry are filtered and collected in
''' Bar_Code. Enter then reads the number in front of the first "P" or "$" and looks for that person
''' in the owner's list. The added0 and added1 options decide whether a match is checked or
''' unchecked. When memory_check is on, the memory list records each accepted number so that repeat
''' scans are refused. The two options are loaded from Tag_Barcode_option and Tag_Barcode_Memory and
''' written back to tbl_startup when the form closes.
''' </summary>
Public Class Tagging_Barcode

    Private Sub Btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub Tagging_Barcode_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        ' Activated, Shown and every option change put focus back on bar_entry, so the next scan's
        ' keystrokes keep arriving there.
        bar_entry.Focus()

    End Sub

    Private Sub Tagging_Barcode_Disposed(sender As Object, e As System.EventArgs) Handles Me.Disposed

    End Sub

    Private Sub Tagging_Barcode_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The checkbox states are saved as they are, and Load treats 0 as added0 or memory off and
        ' any other value as added1 or memory on, so the two must stay matched.
        Call OpenSE("tbl_startup")
        Call EditSE("Tag_Barcode_option", 0, added1.Checked)
        Call EditSE("Tag_Barcode_Memory", 0, memory_check.Checked)
        Call SaveSE()
        Me.Dispose()
    End Sub
     
    Private Sub Tagging_Barcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
    End Sub 

    Sub New()
        ' Scale_Mode_Auto_Set runs before the designer creates the controls and
        ' Scale_Mode_Rescale_Set after, when the controls exist.
        Call Scale_Mode_Auto_Set(Me)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Call Scale_Mode_Rescale_Set(Me)

    End Sub
    Private Sub Tagging_Barcode_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Tag_Barcode_option = 0 Then
            added0.Checked = True
            added1.Checked = False
        Else
            added0.Checked = False
            added1.Checked = True
        End If

        If Tag_Barcode_Memory = 0 Then
            memory_check.Checked = False
        Else
            memory_check.Checked = True
        End If
    End Sub

    Private Sub Btn_help_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub added0_CheckedChanged(sender As Object, e As EventArgs) Handles added0.CheckedChanged

        bar_entry.Focus()

    End Sub

    Private Sub added1_CheckedChanged(sender As Object, e As EventArgs) Handles added1.CheckedChanged

        bar_entry.Focus()

    End Sub

    Private Sub memory_check_CheckedChanged(sender As Object, e As EventArgs) Handles memory_check.CheckedChanged

        bar_entry.Focus()

    End Sub

    Private Sub bar_entry_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles bar_entry.KeyPress
        Dim Upper_Bar_Code As String
        Dim Card_length As Integer
        Dim Person_Number As Integer
        Dim i As Integer
        Dim failed_location As String
        Try
            ' Character 13 is Enter, which ends a scan. Setting e.Handled stops the Enter from
            ' reaching bar_entry as typed input.
            If Asc(e.KeyChar) = 13 Then

                e.Handled = True
                Call CursorBusy()
                ' An Enter with nothing collected only clears both fields.
                If Len(Bar_Code.Text) = 0 Then
                    Bar_Code.Text = ""
                    bar_entry.Text = ""
                    Call CursorFree()
                    bar_entry.Focus()
                    Exit Sub
                End If
                Upper_Bar_Code = UCase(Bar_Code.Text)
                Card_length = 0
                ' Card_length ends up as the position of the first "P" or "$", or 0 if neither is
                ' present. For "1234P" it is 5, so the number is Val("1234") = 1234.
                For i = 1 To Len(Upper_Bar_Code)
                    If Mid(Upper_Bar_Code, i, 1) = "P" Then
                        Card_length = i
                        Exit For
                    End If
                    If Mid(Upper_Bar_Code, i, 1) = "$" Then
                        Card_length = i
                        Exit For
                    End If
                Next
                ' Below 2 means there is no marker at all, or the marker comes first with no
                ' digits in front of it.
                If Card_length < 2 Then
                    last_person.BackColor = Color.Red
                    last_person.ForeColor = Color.White
                    last_person.Font = New Font(last_person.Font, FontStyle.Bold)
                    play_Barcode_error_sound()
                    last_person.Text = "Not a Pastoral Care Barcode"
                    bar_entry.Text = ""
                    Bar_Code.Text = ""
                    Call CursorFree()
                    bar_entry.Focus()
                    Exit Sub
                End If
                ' A number above the Integer maximum is cleared without a message or a sound.
                If Val(Mid(Upper_Bar_Code, 1, Card_length - 1)) > Integer.MaxValue Then
                    bar_entry.Text = ""
                    Bar_Code.Text = ""
                    bar_entry.Focus()
                    Call CursorFree() : Exit Sub
                Else
                    Person_Number = Val(Mid(Upper_Bar_Code, 1, Card_length - 1))
                End If
                ' Each row of the owner's list is compared with Person_Number using
                ' ListItemD2(people, 2, i), and the first matching row is the one used.
                For i = 0 To CType(Me.Owner, Tagging).people.Items.Count - 1
                    If CommonClass.ListItemD2(CType(Me.Owner, Tagging).people, 2, i) = Person_Number Then
                        ' A number already in memory is refused before the owner's list is
                        ' changed.
                        If memory_check.Checked = True Then
                            For ii = 0 To memory.Items.Count - 1
                                If CommonClass.ListItemD(memory, ii) = Person_Number Then
                                    bar_entry.Text = ""
                                    Bar_Code.Text = ""
                                    Call CursorFree()
                                    last_person.BackColor = Color.Red
                                    last_person.ForeColor = Color.White
                                    last_person.Font = New Font(last_person.Font, FontStyle.Bold)
                                    last_person.Text = "Previously entered BarCode"
                                    bar_entry.Focus()
                                    play_Barcode_error_sound()
                                    Exit Sub
                                End If
                            Next
                        End If
                        ' added0 checks the row and added1 unchecks it. The state is only set when
                        ' it differs from the current one.
                        If added0.Checked = True Then
                            If CType(Me.Owner, Tagging).people.GetItemChecked(i) = False Then CType(Me.Owner, Tagging).people.SetItemChecked(i, True)
                        Else
                            If CType(Me.Owner, Tagging).people.GetItemChecked(i) = True Then CType(Me.Owner, Tagging).people.SetItemChecked(i, False)
                        End If
                        ' Selecting and refreshing the row makes the scanned person visible in the
                        ' owner form.
                        CType(Me.Owner, Tagging).people.SelectedIndex = i
                        CType(Me.Owner, Tagging).people.Refresh()
                        ' A number is stored only after a match, so a scan that finds no one can
                        ' be tried again.
                        If memory_check.Checked = True Then CommonClass.ListBuild(memory, "A", Person_Number)
                        last_person.BackColor = Control.DefaultBackColor
                        last_person.ForeColor = Control.DefaultForeColor
                        last_person.Font = New Font(last_person.Font, FontStyle.Regular)
                        last_person.Text = CommonClass.ListDesc(CType(Me.Owner, Tagging).people, i)
                        Bar_Code.Text = ""
                        bar_entry.Text = ""
                        bar_entry.Focus()
                        Call CursorFree()
                        Exit Sub
                    End If
                Next
                ' Reached only when no row in the owner's list matched the number.
                Call CursorFree() : last_person.BackColor = Color.Red
                last_person.ForeColor = Color.White
                last_person.Font = New Font(last_person.Font, FontStyle.Bold)
                last_person.Text = "Person with the last scan is not loaded into the tagging Program"
                play_Barcode_error_sound()
                Bar_Code.Text = ""
                bar_entry.Text = ""
                bar_entry.Focus()
            Else
                ' And binds tighter than Or here, so the test reads as digits 48–57, or 36 "$", or
                ' 80 uppercase "P". Other characters are not copied to Bar_Code but are still
                ' typed into bar_entry, because e.Handled stays False.
                If Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Or Asc(e.KeyChar) = 36 Or Asc(e.KeyChar) = 80 Then
                    Bar_Code.Text = Bar_Code.Text & e.KeyChar
                End If
            End If
            Exit Sub
        Catch ex As Exception
            failed_location = ""
            ' Any exception during a scan goes to Error_Control.err with an empty failed_location,
            ' and the cursor is not freed on this path.
            Error_Control.err("Tagging Barcode process", ex, failed_location, 0)
        End Try

    End Sub

    Private Sub bar_entry_TextChanged(sender As Object, e As EventArgs) Handles bar_entry.TextChanged

    End Sub

    Private Sub Tagging_Barcode_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        bar_entry.Focus()
    End Sub


End Class
