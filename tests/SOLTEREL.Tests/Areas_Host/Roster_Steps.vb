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

    ''' <summary>
    ''' Email the participants: the Rosters area's Send Email opens the reminder; there the first event, its first
    ''' duty and first date are chosen, Create pressed before a subject is given, then with the subject and text of
    ''' the input's first two lines. Prints who is listed to receive it and who has no address.
    ''' </summary>
    Public Sub Email(text As String())
        mail = text
        Press(Opened(Of Rosters)().ToolStripMenuItem_Send_Email)
    End Sub

    Private mail As String()

    Private Sub Reminder(dialog As Email_Reminder)
        If dialog.Project.Items.Count = 0 Then ' still loading (its help message is up): look again shortly
            Dim later As New Timer With {.Interval = 300}
            AddHandler later.Tick, Sub()
                                       later.Stop()
                                       Reminder(dialog)
                                   End Sub
            later.Start()
            Return
        End If
        dialog.Project.SetItemChecked(0, True)
        dialog.Duty.SetItemChecked(0, True)
        dialog.start.SelectedIndex = 0
        Pump(2)
        Dim grid = Function(name As String) CType(dialog.Controls.Find(name, True)(0), DataGridView).Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join(";", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value)))
        Say("SEND " & String.Join("|", grid("Send_Email")) & " / NONE " & String.Join("|", grid("No_Email")))
        Press(dialog.Create_only)
        dialog.Subject.Text = mail(0)
        dialog.Email_Text.Text = mail(1)
        Press(dialog.Create_only)
        Pump(5)
        Say("DONE") ' the reminder window, closed on Mono after creating, never returns from its ShowDialog: the host ends here
        Environment.Exit(0)
    End Sub

    ''' <summary>
    ''' Roster settings (menu_List3 "Rosters", a dialog): each input line "event:NAME" or "duty:NAME" typed into the event
    ''' or duty entry and Enter pressed (an empty name too); "tick:EVENT|DUTY|MAX" ticks the duty for the event and
    ''' sets its maximum people. Prints the lists, then closes the dialog, which saves them.
    ''' </summary>
    Public Function Answer(window As Form) As Boolean
        If TypeOf window Is Email_Reminder_Create Then Return True ' it makes the emails in its Shown event and closes itself
        If TypeOf window Is Email_Reminder Then window.BeginInvoke(New MethodInvoker(Sub() Reminder(CType(window, Email_Reminder)))) : Return True
        If Not TypeOf window Is Roster_Setup Then Return False
        Dim setup = CType(window, Roster_Setup)
        Dim job = CType(GetType(Area_Steps).Assembly.GetType("Areas_Host.Areas_Host").GetField("job", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing), String())
        window.BeginInvoke(New MethodInvoker(
            Sub()
                Dim find = Function(list As ListBox, name As String) list.Items.Cast(Of Object).ToList().FindIndex(Function(i) i.ToString() = name)
                Dim enter = Sub(box As TextBox, text As String)
                                box.Text = text
                                GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(box, {New KeyEventArgs(Keys.Enter)})
                            End Sub
                For Each line In job.Skip(2)
                    Dim part = line.Split(":"c, "|"c)
                    Select Case part(0)
                        Case "event" : enter(setup.Roster_In, part(1))
                        Case "duty" : enter(setup.Duties_in, part(1))
                        Case "tick"
                            setup.Roster_Project.SelectedIndex = find(setup.Roster_Project, part(1))
                            setup.Duties.SelectedIndex = find(setup.Duties, part(2))
                            setup.Duties.SetItemChecked(setup.Duties.SelectedIndex, True)
                            setup.duty_m.SelectedIndex = CInt(part(3)) - 1
                    End Select
                Next
                Say("SETUP " & String.Join("|", setup.Roster_Project.Items.Cast(Of Object)) & " / " & String.Join("|", setup.Duties.Items.Cast(Of Object)))
                Press(setup.Btn_Close)
            End Sub))
        Return True
    End Function

    ''' <summary>A click on a button or tool button, as the user gives it (PerformClick needs a focused window on Mono).</summary>
    Public Sub Press(item As Object)
        item.GetType().GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(item, {EventArgs.Empty})
    End Sub
End Module
