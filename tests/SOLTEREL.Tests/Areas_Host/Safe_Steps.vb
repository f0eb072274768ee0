Imports SOLTEREL

''' <summary>The steps beyond the Child Safe area's records: a teacher's child-safe records (Classroom, entry 51) and the area's reports (entry 7).</summary>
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

    ''' <summary>
    ''' Child Safe reports: the Reports tab chosen and Process pressed with no report chosen (the code refuses), then
    ''' each input line names a report of the tree, chosen and processed; its dialog gets the first compliance with
    ''' every personal detail, flag, event and option of its lists ticked (the column report: the risk and event
    ''' columns only). A line "standard:NAME" names the standard report that report 902's dialog runs.
    ''' </summary>
    Public Sub Reports(lines As String())
        Dim form = Opened(Of ChildSafe)()
        form.Item_list.SelectedIndex = 1
        Selected_report_To_run = 0
        Roster_Steps.Press(form.ToolStripButton_process)
        Dim seen = CType(GetType(Areas_Host).GetField("answered", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing), HashSet(Of Form))
        For Each line In lines
            If line.StartsWith("standard:") Then standard_report = line.Substring(9) : Continue For
            seen.RemoveWhere(Function(f) TypeOf f Is PreFlight_Standard_Report) ' 902's setup dialog, shown again when 902 is run again
            form.Report_tree.SelectedNode = form.Report_tree.Nodes.Cast(Of TreeNode).First(Function(n) n.Text = line)
            Say("REPORT " & line & " " & Selected_report_To_run)
            Roster_Steps.Press(form.ToolStripButton_process)
            Pump(5)
        Next
    End Sub

    Private Sub Content(dialog As PreFlight_Statistics_Filters)
        If dialog.Project.SelectedIndex = -1 Then dialog.Project.SelectedIndex = 0
        For Each list In dialog.Controls.OfType(Of CheckedListBox)()
            For i As Integer = 0 To list.Items.Count - 1
                list.SetItemChecked(i, True)
            Next
        Next
        Dim columns = TryCast(dialog, PreFlight_Columns_Report)
        If columns IsNot Nothing Then ' two columns: the risk and the event
            columns.custom_personal.Items.Cast(Of Object).ToList().ForEach(Sub(i) columns.custom_personal.SetItemChecked(columns.custom_personal.Items.IndexOf(i), False))
            columns.custom_flags.SetItemChecked(1, False)
            columns.custom_flags.SetItemChecked(2, False)
            columns.design_choice.SelectedIndex = 1
        End If
        Dim options = dialog.Controls.OfType(Of FlowLayoutPanel)().FirstOrDefault()
        If options IsNot Nothing Then
            For Each box In options.Controls.OfType(Of CheckBox)()
                box.Checked = True
            Next
        End If
        Say("PREFLIGHT " & dialog.GetType().Name & " " & dialog.Project.Text)
        Roster_Steps.Press(dialog.btn_Process)
    End Sub

    ''' <summary>
    ''' Report 902: the standard report named by a "standard:" line chosen in the dialog's tree and run on the people with
    ''' Child Safe records; then the dialog's own Close pressed, as a user leaves it after the report, and whether it closed.
    ''' </summary>
    Private Sub Standard(dialog As PreFlight_Standard_Report)
        Dim all As New List(Of TreeNode)
        Dim walk As Action(Of TreeNodeCollection) = Sub(nodes)
                                                        For Each n As TreeNode In nodes
                                                            all.Add(n) : walk(n.Nodes)
                                                        Next
                                                    End Sub
        walk(dialog.Report_tree.Nodes)
        dialog.Report_tree.SelectedNode = all.First(Function(n) n.Text = standard_report)
        Say("STANDARD " & standard_report & " " & Selected_report_To_run)
        ' As on a busy machine: once the master table's progress dialog has ended, the window manager gives the setup dialog
        ' its activation back before the program shows the next dialog.
        Dim busy As New Timer With {.Interval = 50}
        AddHandler busy.Tick, Sub()
                                  Dim progress = Opened(Of Build_Master_Table_Progress)()
                                  If progress Is Nothing Then Return
                                  busy.Dispose()
                                  AddHandler progress.HandleDestroyed, Sub() Threading.Thread.Sleep(500)
                              End Sub
        busy.Start()
        Roster_Steps.Press(dialog.btn_Process)
        Press_Own_Button(dialog) ' its Close, once the window manager has activated it, as a user clicks it
        For wait As Integer = 1 To 60
            If Not dialog.Visible Then Exit For
            Pump(1)
        Next
        Say("SETUP " & If(dialog.Visible, "STILL OPEN", "CLOSED"))
        If dialog.Visible Then dialog.DialogResult = DialogResult.Cancel ' the run ends
    End Sub

    Public standard_report As String

    Public Function Answer(window As Form) As Boolean
        If TypeOf window Is PreFlight_Standard_Report Then
            Class_Steps.Later(window, Sub() Standard(CType(window, PreFlight_Standard_Report)))
        ElseIf TypeOf window Is PreFlight_Statistics_Filters Then
            window.BeginInvoke(New MethodInvoker(Sub() Content(CType(window, PreFlight_Statistics_Filters))))
        ElseIf TypeOf window Is Manage_Teacher_Filter Then
            When_Active(window, Sub() Roster_Steps.Press(CType(window, Manage_Teacher_Filter).Btn_Load))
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
