Imports SOLTEREL

''' <summary>
''' The Library Manager's reports, run from its Reports list as a user runs them: a report chosen in the tree,
''' Process, its pre-flight window's filters ticked and Process there; the viewer's pages are read by Registry_Steps.
''' </summary>
Module Library_Report_Steps
    Private ticks As String()

    ''' <summary>Each line: the report node's key (R1001...), then |-separated list items, check boxes and sort buttons to tick in its pre-flight window.</summary>
    Public Sub Run(lines As String())
        Dim form = Opened(Of Library)()
        form.Item_list.SelectedItem = form.Item_list.Items.Cast(Of ItemData).First(Function(i) i.Value1 = 2) ' Reports
        Pump(2)
        Dim shown As IntPtr = form.Report_tree.Handle ' as on screen: a node selected before the tree has a handle is not reported
        Dim seen = CType(GetType(Areas_Host).GetField("answered", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing), HashSet(Of Form))
        For Each line In lines
            ticks = line.Split("|"c)
            seen.RemoveWhere(Function(f) f.GetType().Name.StartsWith("PreF") OrElse TypeOf f Is Pre_flight_Labels) ' one window each, shown again for the next report
            form.Report_tree.SelectedNode = form.Report_tree.Nodes.Find(ticks(0), True)(0)
            Pump(1)
            Say("REPORT " & ticks(0) & " " & form.Report_tree.SelectedNode.Text & " process " & form.ToolStripButton_Process.Enabled)
            form.ToolStripButton_Process.PerformClick()
            Pump(5)
        Next
        Say("SORT LEFT OPEN " & Application.OpenForms.OfType(Of Format_Sort).Any()) ' hidden, the window manager shows it as an empty dead window
    End Sub

    ''' <summary>The pre-flight window: only the items named ticked, then Process.</summary>
    Private Sub Filters(window As Form)
        Dim all As New List(Of Control)
        Dim walk As Action(Of Control) = Sub(c)
                                             all.Add(c)
                                             For Each child As Control In c.Controls
                                                 walk(child)
                                             Next
                                         End Sub
        walk(window)
        For Each list In all.OfType(Of CheckedListBox)()
            For i As Integer = 0 To list.Items.Count - 1
                list.SetItemChecked(i, ticks.Contains(list.Items(i).ToString()))
            Next
        Next
        For Each box In all.OfType(Of CheckBox)()
            box.Checked = ticks.Contains(box.Name)
        Next
        For Each button In all.OfType(Of RadioButton)().Where(Function(b) ticks.Contains(b.Name))
            button.Checked = True
        Next
        If ticks.Contains("btn_Reset_tag") Then ' Reset, its question answered Yes
            Reply = "Yes" : Registry_Steps.Press(all.First(Function(c) c.Name = "btn_Reset_tag")) : Reply = "No"
        End If
        Registry_Steps.Press(all.First(Function(c) c.Name = "btn_Process"))
        If window.Visible AndAlso TypeOf window Is PreFight_Library_Person Then Registry_Steps.Press(all.First(Function(c) c.Name = "btn_Cancel")) ' refused: cancelled
    End Sub

    ''' <summary>The library's pre-flight windows are answered with the job's ticks; the labels window's first name tag taken (cancelled if it refuses); the statistics window works and closes itself.</summary>
    Public Function Answer(window As Form) As Boolean
        If ticks Is Nothing Then Return False
        If window.GetType().Name.StartsWith("PreF") Then window.BeginInvoke(New MethodInvoker(Sub() Filters(window))) : Return True
        If TypeOf window Is Pre_flight_Labels Then
            Dim labels = CType(window, Pre_flight_Labels)
            Dim wait As New Timer With {.Interval = 300} ' until its Load's own message (no name tags yet) is answered
            AddHandler wait.Tick, Sub()
                                      If Application.OpenForms.Cast(Of Form).Any(Function(f) f.GetType().Name = "MessageBoxForm") Then Return
                                      wait.Dispose()
                                      Registry_Steps.Press(labels.Btn_ok) ' the first name tag, first position
                                      If labels.Visible Then Registry_Steps.Press(labels.Btn_Cancel) ' refused: cancelled, as a user would
                                  End Sub
            wait.Start()
            Return True
        End If
        Return TypeOf window Is Library_Asset_Stats_Run
    End Function
End Module
