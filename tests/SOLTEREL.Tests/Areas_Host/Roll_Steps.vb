Imports SOLTEREL

''' <summary>Issue 15: the steps of the roll, finance and weekly statistics jobs and their setup.</summary>
Module Roll_Steps

    ''' <summary>Leaves the progress window that builds the people list to close itself.</summary>
    Public Function Answer(window As Form) As Boolean
        Return TypeOf window Is Build_Master_Table_Progress
    End Function

    ''' <summary>
    ''' Roll: a new date (input line 1, yyyy-mm-dd) loaded; an attendance pressed with nobody chosen; then each
    ''' input line after it (person's place in the absent list|attendance item) marked; saved (Yes); the date
    ''' reopened with View / Alter, printing who is present and absent.
    ''' </summary>
    Public Sub Roll(input As String())
        Dim form = Opened(Of SOLTEREL.Roll)()
        Reply = "Yes"
        Say("EVENTS " & String.Join("|", form.attendance.Items.Cast(Of Object)))
        form.Add_Record.Checked = True
        form.add_date.Value = Date.Parse(input(0))
        form.ToolStripButton_Load.PerformClick()
        Pump(10)
        Say("ABSENT " & String.Join("|", form.with_none.Items.Cast(Of Object)))
        Mark(form, 0) ' nobody chosen yet
        For Each line In input.Skip(1)
            Dim m = line.Split("|"c)
            form.with_att.SelectedIndex = -1 ' as a click on the absent list does (with_none_GotFocus)
            form.with_none.SelectedIndex = CInt(m(0))
            Mark(form, CInt(m(1)))
        Next
        Say("MARKED " & form.with_total.Text & " present, " & form.without_total.Text & " absent")
        form.ToolStripButton1_save.PerformClick()
        Pump(5)
        form.View_Record.Checked = True
        Say("DATES " & String.Join("|", form.Old_Record.Items.Cast(Of Object)))
        form.ToolStripButton_Load.PerformClick()
        Pump(10)
        Say("REOPENED " & String.Join("|", form.with_att.Items.Cast(Of Object)) & " / " & String.Join("|", form.with_none.Items.Cast(Of Object)))
    End Sub

    ''' <summary>A click on attendance item <paramref name="item"/> of the checklist.</summary>
    Private Sub Mark(form As SOLTEREL.Roll, item As Integer)
        form.attendance.SelectedIndex = item
        form.attendance.SetItemChecked(item, True)
        Pump(2)
    End Sub

    ''' <summary>
    ''' Finance: a new date loaded (the people with a P.I.N.), then in P.I.N. entry each input line (P.I.N.|amount)
    ''' typed and entered as the keyboard does; saved (Yes); the date reopened, printing the grid and its total.
    ''' </summary>
    Public Sub Finance(input As String())
        Dim form = Opened(Of SOLTEREL.Finance)()
        Reply = "Yes"
        form.add_date.Value = Date.Parse(input(0))
        form.ToolStripButton_Load.PerformClick()
        Pump(10)
        Say("LOADED " & Grid(form, "Records"))
        form.PIN_Entry.Checked = True
        For Each entry In input.Skip(1)
            Dim e = entry.Split("|"c)
            form.Enter_PIN.Text = e(0)
            Type(form, form.Enter_amount, "Enter_amount_KeyPress", e(1) & vbCr)
        Next
        Say("ENTERED " & Grid(form, "Records"))
        form.ToolStripButton1_save.PerformClick()
        Pump(5)
        form.View_Record.Checked = True
        form.ToolStripButton_Load.PerformClick()
        Pump(10)
        Say("REOPENED " & Grid(form, "Records") & " / " & form.Total_Label.Text)
    End Sub

    ''' <summary>Keys typed into a box: each character added to its text, then its KeyPress handler run.</summary>
    Private Sub Type(form As Form, box As TextBox, handler As String, keys As String)
        Dim press = form.GetType().GetMethod(handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        For Each c In keys
            If c <> vbCr Then box.Text &= c
            press.Invoke(form, {box, New KeyPressEventArgs(c)})
        Next
        Pump(2)
    End Sub

    Private Function Grid(form As Form, name As String) As String
        Dim records = CType(form.Controls.Find(name, True)(0), DataGridView)
        Return String.Join("|", records.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join(";", r.Cells.Cast(Of DataGridViewCell).Take(3).Select(Function(c) c.Value))))
    End Function
End Module
