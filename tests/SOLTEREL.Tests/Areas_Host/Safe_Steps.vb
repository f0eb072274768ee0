Imports SOLTEREL

''' <summary>Issue 17's steps beyond the Child Safe area's records: a teacher's child-safe records (Classroom, entry 51).</summary>
Module Safe_Steps
    Private teacher_lines As String()
    Private reading As Boolean

    ''' <summary>
    ''' Teacher Child Safe: Manage Teachers opened from the Classroom Manager (its filter dialog answered No Filter).
    ''' Each input line "teacher|risk|date;date..." chooses that teacher, presses Child Safe and in that window sets
    ''' the risk and types each date in turn into the first event's date cell, then Close (which saves). Then each
    ''' teacher's window is opened again and what it loads back is printed.
    ''' </summary>
    Public Sub Teachers(lines As String())
        teacher_lines = lines
        Opened(Of Class_Room_Manager)().ToolStripMenuItem3.PerformClick()
    End Sub

    Private Sub Manage(form As Manage_Teacher)
        Say("TEACHERS " & String.Join("|", form.Teacher.Items.Cast(Of Object)))
        For Each pass In {False, True}
            reading = pass
            For Each line In teacher_lines
                current = line.Split("|"c)
                form.Teacher.SelectedIndex = form.Teacher.FindStringExact(current(0))
                Pump(2)
                Roster_Steps.Press(form.btn_Child_Safe)
                Pump(2)
            Next
        Next
        Roster_Steps.Press(form.Btn_Close)
    End Sub

    Private current As String()

    Private Sub Safe(form As Teacher_Child_Safe)
        Dim events = CType(form.Controls.Find("CarePlus_event", True)(0), DataGridView)
        If reading Then
            Say("SAFE " & form.Person_name_label.Text & " | " & form.Risk.Text & " | " & events.Rows(0).Cells(0).Value & " " & events.Rows(0).Cells(1).Value)
        Else
            form.Risk.SelectedIndex = form.Risk.FindStringExact(current(1))
            events.CurrentCell = events.Rows(0).Cells(1)
            events.BeginEdit(True)
            For Each typed In current(2).Split(";"c)
                events.EditingControl.Text = typed
                events.EndEdit()
                Pump(2)
            Next
        End If
        Roster_Steps.Press(form.Btn_Close)
    End Sub

    Public Function Answer(window As Form) As Boolean
        If TypeOf window Is Manage_Teacher_Filter Then
            window.BeginInvoke(New MethodInvoker(Sub() Roster_Steps.Press(CType(window, Manage_Teacher_Filter).Btn_Load)))
        ElseIf TypeOf window Is Manage_Teacher Then
            Dim form = CType(window, Manage_Teacher)
            Class_Steps.Later(window, Sub() Manage(form), Function() form.Teacher.Items.Count > 0)
        ElseIf TypeOf window Is Teacher_Child_Safe Then
            Dim form = CType(window, Teacher_Child_Safe)
            Class_Steps.Later(window, Sub() Safe(form), Function() form.Person_name_label.Text.StartsWith("Child Safe Records"))
        Else
            Return False
        End If
        Return True
    End Function
End Module
