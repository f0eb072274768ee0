Imports SOLTEREL

''' <summary>Issue 16's steps in the Rosters area (main-menu entry 6), after Areas_Host has opened it.</summary>
Module Roster_Steps

    ''' <summary>
    ''' Build a roster: the roster event loaded, its first date and first duty chosen; each input line names a person
    ''' of the duty's available list, chosen there and added with the Add button (a name given twice is added twice,
    ''' as a user pressing Add again does). The first input line may be "analysis" to tick the roster's rule checks.
    ''' Prints the dates, duties and available people, then the people selected for the date and duty.
    ''' </summary>
    Public Sub Build(people As String())
        Dim form = Opened(Of Rosters)()
        Press(form.ToolStripButton_Load)
        Say("DATES " & String.Join("|", form.Select_date.Items.Cast(Of Object)))
        Say("DUTIES " & String.Join("|", form.Select_duty.Items.Cast(Of Object)))
        Say("AVAILABLE " & String.Join("|", form.available_people.Items.Cast(Of Object)))
        For Each person In people
            If person = "analysis" Then form.auto_analysis.Checked = True : Continue For
            form.available_people.SelectedIndex = form.available_people.Items.Cast(Of Object).ToList().FindIndex(Function(i) i.ToString().Trim() = person)
            Press(form.btn_add_people)
            Pump(2)
        Next
        Say("SELECTED " & String.Join("|", form.selected_people.Items.Cast(Of Object)))
    End Sub

    ''' <summary>A click on a button or tool button, as the user gives it (PerformClick needs a focused window on Mono).</summary>
    Public Sub Press(item As Object)
        item.GetType().GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(item, {EventArgs.Empty})
    End Sub
End Module
