Imports SOLTEREL

''' <summary>The Asset Manager's depreciation, its search for the person who holds an asset, its reports, and the Asset Setup (entry 53, its job's lines read as it opens).</summary>
Module Asset_Steps2
    Private input As String()
    Private line As String()
    Private holder As String
    Private adding As String

    Private Sub Press(c As Control)
        Registry_Steps.Press(c)
    End Sub

    ''' <summary>The forms whose type name starts with name, shown again (dialogs the code keeps), are answered anew.</summary>
    Private Sub Answer_Again(name As String)
        Dim seen = CType(GetType(Areas_Host).GetField("answered", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing), HashSet(Of Form))
        seen.RemoveWhere(Function(f) f.GetType().Name.StartsWith(name))
    End Sub

    Private Sub Listed(form As A_Assets, title As String)
        Say(title & " " & String.Join("|", form.Record.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(3).Value & "=" & r.Cells(10).Value & "@" & r.Cells(7).Value)))
    End Sub

    ''' <summary>
    ''' Depreciation: every asset loaded; each input line "tag" presses Tag All, any other line (percent|below $|older than years|D or A|R to round,
    ''' an empty percent refused and then cancelled) presses Depreciation and fills its dialog, answering Yes to its confirmation. Then loaded again.
    ''' </summary>
    Public Sub Depreciate(words As String())
        input = words
        Reply = "Yes"
        Dim form = Opened(Of A_Assets)()
        form.ToolStripButton_Load.PerformClick()
        Pump(5)
        For Each l In input
            If l = "tag" Then Press(form.btn_tag) : Continue For
            line = l.Split("|"c)
            form.ToolStripButton_Depreciation.PerformClick()
            Pump(5)
            Listed(form, "VALUES")
        Next
        line = Nothing
        Answer_Again("Asset_Load")
        form.ToolStripButton_Load.PerformClick()
        Pump(5)
        Listed(form, "RELOADED")
    End Sub

    Private Sub Depreciation(window As Asset_Depreciate_Change)
        window.Asset_percentage.Text = line(0)
        window.Asset_Dollar.Text = line(1)
        window.Asset_Aquisition.Text = line(2)
        If line(3) = "A" Then window.O_A.Checked = True Else window.O_D.Checked = True
        window.CheckBox1.Checked = line.ElementAtOrDefault(4) = "R"
        Press(window.btn_Ok)
        If line(0) = "" Then Press(window.Btn_Cancel)
    End Sub

    ''' <summary>
    ''' Who holds an asset: per input line (a family member "Surname Given", or "@name" from the people holding assets) Load, Find People,
    ''' then the assets listed; a line "+title|Surname Given" adds that asset with the person found by Find People as its holder.
    ''' </summary>
    Public Sub Holders(words As String())
        Dim form = Opened(Of A_Assets)()
        For Each person In words
            If person.StartsWith("+") Then ' a new asset given to its holder
                adding = person.Substring(1).Split("|"c)(0)
                holder = person.Split("|"c)(1)
                Answer_Again("Asset_Add")
                form.ToolStripButton_Add.PerformClick()
                Pump(5)
                adding = Nothing
                Continue For
            End If
            holder = person
            Answer_Again("Asset_Load")
            form.ToolStripButton_Load.PerformClick()
            Pump(5)
            Listed(form, "HELD")
        Next
    End Sub

    Private filed As String()

    ''' <summary>Category: Add the asset (title|category chosen) and Save, then Load with only that category ticked; prints each asset listed with its category.</summary>
    Public Sub Category(asset As String())
        filed = asset
        Dim form = Opened(Of A_Assets)()
        form.ToolStripButton_Add.PerformClick()
        Pump(5)
        form.ToolStripButton_Load.PerformClick()
        Pump(5)
        Say("FILED " & String.Join("|", form.Record.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(3).Value & "=" & r.Cells(4).Value)))
    End Sub

    Private Sub File_Under(window As Asset_Add)
        Type_In(window.Asset_Product, filed(0))
        Choose(window.Asset_Category, window.Asset_Category.FindStringExact(filed(1)))
        Press(window.btn_Save)
        window.Asset_Product.Text = ""
        window.Btn_Close.PerformClick()
    End Sub

    Private Sub Add(window As Asset_Add)
        Press(window.Btn_Find_People)
        Say("ADD " & adding & " USED BY " & window.Asset_Used_By.Text)
        window.Asset_Product.Text = adding
        Press(window.btn_Save)
        window.Asset_Product.Text = ""
        window.Btn_Close.PerformClick()
    End Sub

    Private due As String()

    ''' <summary>
    ''' Compliance dates: each input line (title|next compliance) added with Add, typed into its window and saved; Load, then the
    ''' first asset's View/Edit (its Next Compliance printed, a note typed, Update); Load again, and the Asset Compliance report
    ''' (R1414) of the assets due within 30 days. Each Load prints the assets listed with their Next Compliance.
    ''' </summary>
    Public Sub Compliance(assets As String())
        Dim form = Opened(Of A_Assets)()
        For Each asset In assets
            due = asset.Split("|"c)
            Answer_Again("Asset_Add")
            form.ToolStripButton_Add.PerformClick() : Pump(5) ' the toolbar, which the tabs under it touch by a few pixels on this desktop
        Next
        For Each title In {"DUE", "KEPT"}
            Answer_Again("Asset_Load")
            form.ToolStripButton_Load.PerformClick() : Pump(5)
            Say(title & " " & String.Join("|", form.Record.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(3).Value & "=" & r.Cells(14).Value)))
            If title = "DUE" Then form.ToolStripButton_Edit.PerformClick() : Pump(5)
        Next
        due = Nothing
        Reports({"R1414||||days_Alert=30"})
    End Sub

    Private Sub Edit(window As Asset_Edit)
        Say("EDIT " & window.Asset_Product.Text & " next compliance " & window.Asset_Compliance.Text)
        Type_In(window.Asset_Notes, "Tested")
        Press(window.btn_Update)
    End Sub

    Private Sub Find(window As Asset_Load)
        Press(window.Btn_Find_People)
        Say("USED BY " & window.Used_By_Search.Text)
        Press(window.Btn_Load)
    End Sub

    Private Sub Pick(window As Asset_Find_Person)
        Say("HOLDING " & String.Join("|", window.attached.Items.Cast(Of Object)))
        If holder.StartsWith("@") Then
            window.attached.SelectedIndex = window.attached.FindStringExact(holder.Substring(1))
        Else
            Dim name = holder.Split(" "c)
            window.Group_Filter.SelectedIndex = 0
            window.Available_Members.SelectedIndex = window.Available_Members.FindString(name(0) & Chr(160))
            window.Family_Members.SelectedIndex = window.Family_Members.FindStringExact(name(1))
        End If
        Press(window.btn_Connect)
    End Sub

    ''' <summary>Reports: per input line (a report's tree key|used-by search (@name: chosen with Find People)|fields to leave out|its columns' fields|then any box=text (a tick box named: clicked); all but the key may be empty, and lists are comma separated) the report chosen on the Reports list and processed.</summary>
    Public Sub Reports(words As String())
        Dim form = Opened(Of A_Assets)()
        form.Item_list.SelectedIndex = 1
        Pump(2)
        Dim shown As IntPtr = form.Report_tree.Handle ' a node selected before the tree has a handle is not reported
        For Each l In words
            line = l.Split("|"c)
            Answer_Again("Asset_PreFlight_")
            form.Report_tree.SelectedNode = form.Report_tree.Nodes.Find(line(0), True)(0)
            Pump(1)
            Say("REPORT " & form.Report_tree.SelectedNode.Text & " process " & form.ToolStripButton_process.Enabled)
            form.ToolStripButton_process.PerformClick()
            Pump(5)
        Next
    End Sub

    Private Sub Preflight(window As Form)
        Dim used_by = CType(window.Controls.Find("Used_By_Search", True).FirstOrDefault(), TextBox) ' the labels' filter has none
        If used_by IsNot Nothing AndAlso line(1).StartsWith("@") Then ' chosen with Find People from the people holding assets
            holder = line(1).Substring(1)
            Press(CType(window.Controls.Find("Btn_Find_People", True)(0), Button))
            Say("USED BY " & used_by.Text)
        ElseIf used_by IsNot Nothing Then
            used_by.Text = line(1)
        End If
        Dim fields = TryCast(window.Controls.Find("Fields_Include", True).FirstOrDefault(), CheckedListBox)
        For Each left_out In If(line.ElementAtOrDefault(2), "").Split({","c}, StringSplitOptions.RemoveEmptyEntries)
            fields.SetItemChecked(fields.FindStringExact(left_out), False)
        Next
        For Each setting In line.Skip(4) ' box=text; a tick box named (box=True) is clicked
            Dim box = window.Controls.Find(setting.Split("="c)(0), True)(0)
            If TypeOf box Is CheckBox Then Press(box) Else box.Text = setting.Split("="c)(1)
        Next
        Dim process = CType(window.Controls.Find("btn_Process", True)(0), Button)
        If Not process.Enabled Then Say("NO PROCESS") : Press(CType(window.Controls.Find("btn_Cancel", True)(0), Button)) : Return
        Dim columns = If(line.ElementAtOrDefault(3), "").Split({","c}, StringSplitOptions.RemoveEmptyEntries)
        If columns.Length > 0 Then Press(process) ' with no column chosen yet: refused
        For i As Integer = 0 To columns.Length - 1
            Dim column = CType(window.Controls.Find("Column" & i + 1, True)(0), ComboBox)
            column.SelectedIndex = column.FindStringExact(columns(i))
        Next
        Press(process)
    End Sub

    Private located As String()

    ''' <summary>
    ''' Stocktake: Stocktake pressed and a new stocktake of today loaded with every asset; the assets named (input) marked
    ''' Located with the Enter key, as its label says, and saved. Stocktake pressed again on the same date (refused), cancelled.
    ''' Then the Stocktake report (1417) of that date.
    ''' </summary>
    Public Sub Stocktake(words As String())
        located = words
        Dim form = Opened(Of A_Assets)()
        form.ToolStripButton_Stocktake.PerformClick()
        Pump(5)
        Answer_Again("Asset_StockTake_Load")
        form.ToolStripButton_Stocktake.PerformClick() ' the same date again
        Pump(5)
        located = Nothing
        Reports({"R1417"})
    End Sub

    Private Sub Stock_Load(window As Asset_StockTake_Load)
        Press(window.Btn_Load)
        If window.Visible Then Press(window.btn_Cancel) ' refused: cancelled
    End Sub

    Private Sub Stock(window As Asset_Stocktake)
        Dim grid = window.Record
        For Each row As DataGridViewRow In grid.Rows
            If Not located.Any(Function(a) CStr(row.Cells(1).Value).Contains(a)) Then Continue For
            grid.CurrentCell = row.Cells(1)
            GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, {New KeyEventArgs(Keys.Return)})
        Next
        Say("STOCK " & String.Join("|", grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(1).Value & "=" & r.Cells(3).Value)))
        Press(window.Btn_Save)
        If Not window.IsDisposed Then window.DialogResult = DialogResult.Cancel ' Mono's modal loop goes on after this Close
    End Sub

    ''' <summary>Asset Setup: each input line list|entry (0 categories, 1 locations, 2 statuses) added, "delete" with none chosen; the lists printed, then Close.</summary>
    Private Sub Setup(window As Assets_setup)
        For Each l In Job().Skip(2)
            If l = "delete" Then Press(window.Btn_Delete) : Continue For
            Dim entry = l.Split("|"c)
            window.List_Type.SelectedIndex = CInt(entry(0))
            window.Item_In.Text = entry(1)
            Press(window.Btn_Add)
        Next
        For k As Integer = 0 To 2
            window.List_Type.SelectedIndex = k
            Say("LIST " & k & " " & String.Join("|", window.Item_List.Items.Cast(Of Object)))
        Next
        Press(window.Btn_Close)
    End Sub

    ''' <summary>job.txt's lines (the entry, the job's name, its input).</summary>
    Private Function Job() As String()
        Return CType(GetType(Areas_Host).GetField("job", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing), String())
    End Function

    Public Function Answer(window As Form) As Boolean
        If filed IsNot Nothing AndAlso TypeOf window Is Asset_Add Then
            window.BeginInvoke(New MethodInvoker(Sub() File_Under(CType(window, Asset_Add))))
        ElseIf filed IsNot Nothing AndAlso TypeOf window Is Asset_Load Then
            window.BeginInvoke(New MethodInvoker(Sub()
                                                     Dim load = CType(window, Asset_Load)
                                                     Tick(load.Category, Function(c) c = filed(1))
                                                     Press(load.Btn_Load)
                                                 End Sub))
        ElseIf due IsNot Nothing AndAlso TypeOf window Is Asset_Add Then
            window.BeginInvoke(New MethodInvoker(Sub()
                                                     Dim add = CType(window, Asset_Add)
                                                     Type_In(add.Asset_Product, due(0)) : Type_In(add.Asset_Compliance, due(1))
                                                     Press(add.btn_Save) ' its buttons, which this desktop's font scaling puts a few pixels past its bottom edge
                                                     Press(add.Btn_Close)
                                                 End Sub))
        ElseIf due IsNot Nothing AndAlso TypeOf window Is Asset_Load Then
            window.BeginInvoke(New MethodInvoker(Sub() Press(CType(window, Asset_Load).Btn_Load)))
        ElseIf due IsNot Nothing AndAlso TypeOf window Is Asset_Edit Then ' worked once its Shown has filled it
            Dim ready As New Timer With {.Interval = 300}
            AddHandler ready.Tick, Sub()
                                       If CType(window, Asset_Edit).Asset_Product.Text = "" Then Return
                                       ready.Dispose()
                                       Edit(CType(window, Asset_Edit))
                                   End Sub
            ready.Start()
        ElseIf TypeOf window Is Asset_Depreciate_Change AndAlso line IsNot Nothing Then
            window.BeginInvoke(New MethodInvoker(Sub() Depreciation(CType(window, Asset_Depreciate_Change))))
        ElseIf TypeOf window Is Asset_Add AndAlso adding IsNot Nothing Then
            window.BeginInvoke(New MethodInvoker(Sub() Add(CType(window, Asset_Add))))
        ElseIf TypeOf window Is Asset_Load AndAlso holder IsNot Nothing Then
            window.BeginInvoke(New MethodInvoker(Sub() Find(CType(window, Asset_Load))))
        ElseIf TypeOf window Is Asset_Load AndAlso input IsNot Nothing Then
            window.BeginInvoke(New MethodInvoker(AddressOf CType(window, Asset_Load).Btn_Load.PerformClick))
        ElseIf TypeOf window Is Asset_Find_Used_By AndAlso holder IsNot Nothing Then
            window.BeginInvoke(New MethodInvoker(Sub()
                                                     Dim pick = CType(window, Asset_Find_Used_By)
                                                     pick.Available_Members.SelectedIndex = pick.Available_Members.FindStringExact(holder)
                                                     Press(pick.btn_Connect)
                                                 End Sub))
        ElseIf TypeOf window Is Asset_Find_Person AndAlso holder IsNot Nothing Then
            window.BeginInvoke(New MethodInvoker(Sub() Pick(CType(window, Asset_Find_Person))))
        ElseIf TypeOf window Is Asset_StockTake_Load AndAlso located IsNot Nothing Then
            window.BeginInvoke(New MethodInvoker(Sub() Stock_Load(CType(window, Asset_StockTake_Load))))
        ElseIf TypeOf window Is Asset_Stocktake AndAlso located IsNot Nothing Then ' worked once its Shown has filled it
            Dim ready As New Timer With {.Interval = 300}
            AddHandler ready.Tick, Sub()
                                       If CType(window, Asset_Stocktake).Record.Rows.Count = 0 Then Return
                                       ready.Dispose()
                                       Stock(CType(window, Asset_Stocktake))
                                   End Sub
            ready.Start()
        ElseIf TypeOf window Is Asset_PreFlight_StockTake AndAlso line IsNot Nothing Then
            window.BeginInvoke(New MethodInvoker(Sub() Press(CType(window, Asset_PreFlight_StockTake).Btn_Load)))
        ElseIf (TypeOf window Is Asset_PreFlight_Tag OrElse TypeOf window Is Asset_PreFlight_Label_Choice) AndAlso line IsNot Nothing Then ' the tag list (or the labels' choice), every asset ticked as it opens: Continue once its Shown has filled it
            Dim grid = CType(window.Controls.Find("Record", True)(0), DataGridView), process = CType(window.Controls.Find("btn_Process", True)(0), Button), ready As New Timer With {.Interval = 300}
            AddHandler ready.Tick, Sub()
                                       If grid.Rows.Count = 0 Then Return
                                       ready.Dispose()
                                       process.Focus() ' as a user's click on it takes the focus from the grid
                                       Click_Top(process)
                                   End Sub
            ready.Start()
        ElseIf window.GetType().Name.StartsWith("Asset_PreFlight_") AndAlso line IsNot Nothing Then ' worked once no notice of its Load is open
            Dim ready As New Timer With {.Interval = 300}
            AddHandler ready.Tick, Sub()
                                       If Application.OpenForms.Cast(Of Form).Any(Function(f) f.GetType().Name = "MessageBoxForm") Then Return
                                       ready.Dispose()
                                       Preflight(window)
                                   End Sub
            ready.Start()
        ElseIf TypeOf window Is Assets_setup AndAlso Job().ElementAtOrDefault(1) = "setup" Then ' opened by the entry itself, before any step runs; worked once its Load (held by a help notice) has filled it
            Dim ready As New Timer With {.Interval = 300}
            AddHandler ready.Tick, Sub()
                                       If CType(window, Assets_setup).List_Type.Items.Count = 0 Then Return
                                       ready.Dispose()
                                       Setup(CType(window, Assets_setup))
                                   End Sub
            ready.Start()
        Else
            Return False
        End If
        Return True
    End Function
End Module
