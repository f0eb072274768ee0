Imports SOLTEREL

''' <summary>The steps of the roll, finance and weekly statistics jobs and their setup.</summary>
Module Roll_Steps

    ''' <summary>
    ''' Leaves the progress window that builds the people list to close itself; ticks every category to analyse in
    ''' the weekly analysis options, and every attendance in the roll report options, and processes them; takes the whole
    ''' period in the finance analysis dialog. (Registry_Steps.Read_Pages prints the pages of the report then shown.)
    ''' </summary>
    Public Function Answer(window As Form) As Boolean
        If TypeOf window Is Pre_Flight_Weekly_Monthly_Analysis Then
            Dim options = CType(window, Pre_Flight_Weekly_Monthly_Analysis)
            window.BeginInvoke(New MethodInvoker(Sub()
                                                     For Each row In options.Money_in.Rows.Cast(Of DataGridViewRow).Concat(options.Attendance_in.Rows.Cast(Of DataGridViewRow))
                                                         row.Cells(1).Value = True
                                                     Next
                                                     options.btn_Process.PerformClick()
                                                 End Sub))
            Return True
        End If
        If TypeOf window Is Pre_Flight_Attendance_Record Then
            Dim options = CType(window, Pre_Flight_Attendance_Record)
            window.BeginInvoke(New MethodInvoker(Sub()
                                                     For i As Integer = 0 To options.attendance.Items.Count - 1
                                                         options.attendance.SetItemChecked(i, True)
                                                     Next
                                                     options.lookback.Text = "4"
                                                     options.btn_Process.PerformClick()
                                                 End Sub))
            Return True
        End If
        If TypeOf window Is Pre_Flight_Record_Last_Attendance Then ' Last Attendance: Process, with the project and date it opens with
            window.BeginInvoke(New MethodInvoker(AddressOf CType(window, Pre_Flight_Record_Last_Attendance).btn_Process.PerformClick))
            Return True
        End If
        If TypeOf window Is Finance_PIN_Analysis Then ' the whole period: first date to last
            Dim period = CType(window, Finance_PIN_Analysis)
            window.BeginInvoke(New MethodInvoker(Sub()
                                                     period.A_to.SelectedIndex = period.A_to.Items.Count - 1
                                                     period.Button1.PerformClick()
                                                 End Sub))
            Return True
        End If
        If TypeOf window Is Pre_Flight_Setup Then ' a finance report's range: the first project, its first date to last
            Dim period = CType(window, Pre_Flight_Setup)
            window.BeginInvoke(New MethodInvoker(Sub()
                                                     If period.Project.SelectedIndex = -1 Then period.Project.SelectedIndex = 0
                                                     period.R_Range.Checked = True
                                                     period.A_To.SelectedIndex = period.A_To.Items.Count - 1
                                                     period.btn_Process.PerformClick()
                                                 End Sub))
            Return True
        End If
        If TypeOf window Is Dashboard_Finance_Analysis Then
            window.BeginInvoke(New MethodInvoker(Sub() Finance_Analysis_Shown(CType(window, Dashboard_Finance_Analysis))))
            Return True
        End If
        If TypeOf window Is Roll_Weekly_Finance_Setup Then
            Dim form = CType(window, Roll_Weekly_Finance_Setup)
            window.BeginInvoke(New MethodInvoker(Sub() If make_input IsNot Nothing Then Make(form) Else If setup_input IsNot Nothing Then Setup(form) Else Projects(form)))
            Return True
        End If
        If TypeOf window Is Roll_display_Order Then
            window.BeginInvoke(New MethodInvoker(Sub() Order(CType(window, Roll_display_Order))))
            Return True
        End If
        Return TypeOf window Is Build_Master_Table_Progress
    End Function

    Private setup_input, make_input As String()

    ''' <summary>
    ''' Makes the projects that input line 1 names (projects split by "/", each area|name|then a roll project's event and
    ''' absence names, or a weekly project's groups as name;kind) in Setup > Roll - Finance - Weekly Statistics, then
    ''' opens main-menu entry <paramref name="entry"/>; returns the input lines after it.
    ''' </summary>
    Public Function Made(entry As Integer, input As String()) As String()
        If input(0).Length > 0 Then ' none: the projects an earlier run made
            make_input = input(0).Split("/"c)
            Main_Menu_Activate_Program(29)
            Pump(5)
            make_input = Nothing
        End If
        If entry > 0 Then Main_Menu_Activate_Program(entry)
        Pump(10)
        Return input.Skip(1).ToArray()
    End Function

    ''' <summary>The setup window: each project of make_input made with New, its names typed in or its groups added; closed.</summary>
    Private Sub Make(form As Roll_Weekly_Finance_Setup)
        Dim boxes = {form.Service1, form.Service2, form.Service3, form.Service4, form.Service5, form.Service6, form.Service7, form.Absent1, form.Absent2, form.Absent3, form.Absent4}
        For Each project In make_input.Select(Function(p) p.Split("|"c))
            form.Area.SelectedIndex = CInt(project(0))
            form.Project_Name.Text = project(1)
            form.btn_New.PerformClick()
            For i As Integer = 2 To project.Length - 1
                If project(0) = "0" Then boxes(i - 2).Text = project(i) : Continue For
                form.Group_Name.Text = project(i).Split(";"c)(0)
                form.Group_Type.SelectedIndex = CInt(project(i).Split(";"c)(1)) - 1
                form.btn_Group_Add.PerformClick()
            Next
        Next
        form.btn_Close.PerformClick()
    End Sub

    ''' <summary>
    ''' The setup window worked as a user makes, renames and removes projects: three roll projects made, the second
    ''' renamed, the first deleted; a finance project made; a weekly project made with two giving groups and one of
    ''' attendance, the second giving group renamed and made one of attendance, the first removed. Prints each list, then
    ''' closes.
    ''' </summary>
    Private Sub Projects(form As Roll_Weekly_Finance_Setup)
        For Each name In {"Sunday", "Youth", "Choir"}
            form.Project_Name.Text = name : form.btn_New.PerformClick()
        Next
        form.Project.SelectedIndex = 1 : form.Project_Name.Text = "Youth Group" : form.btn_Rename.PerformClick()
        form.Project.SelectedIndex = 0 : form.btn_Delete.PerformClick()
        Say("ROLL " & String.Join("|", form.Project.Items.Cast(Of Object)) & " / " & form.Project_Name.Text)
        form.Area.SelectedIndex = 1
        form.Project_Name.Text = "Offering" : form.btn_New.PerformClick()
        Say("FINANCE " & String.Join("|", form.Project.Items.Cast(Of Object)))
        form.Area.SelectedIndex = 2
        form.Project_Name.Text = "Sunday" : form.btn_New.PerformClick()
        For Each name In {"Offering", "Adults", "Building"}
            form.Group_Name.Text = name : form.Group_Type.SelectedIndex = If(name = "Adults", 1, 0) : form.btn_Group_Add.PerformClick()
        Next
        form.Groups.SelectedIndex = 1 : form.Group_Name.Text = "Visitors" : form.Group_Type.SelectedIndex = 1 : form.btn_Group_Rename.PerformClick() ' Building
        form.Groups.SelectedIndex = 0 : form.btn_Group_Delete.PerformClick()
        Say("WEEKLY " & String.Join("|", form.Project.Items.Cast(Of Object)) & " / " & String.Join("|", form.Groups.Items.Cast(Of Object)))
        form.btn_Close.PerformClick()
    End Sub

    ''' <summary>
    ''' Roll - Finance - Weekly Statistics setup: the roll project of input line 1 made; then opened again from the main
    ''' menu's setup list; the input lines after it are the names of events 1 and 2 and absence 1 of the project. Display
    ''' Order is pressed first with one name (the code refuses), then with the three names; then the setup is closed and
    ''' the Roll area opened, printing its items.
    ''' </summary>
    Public Sub Setup_Job(input As String())
        setup_input = Made(0, input)
        Main_Menu_Activate_Program(29)
        Pump(5)
        Main_Menu_Activate_Program(3)
        Pump(5)
        Say("ROLL " & String.Join("|", Opened(Of SOLTEREL.Roll)().attendance.Items.Cast(Of Object)))
    End Sub

    Private Sub Setup(form As Roll_Weekly_Finance_Setup)
        Say("PROJECTS " & String.Join("|", form.Project.Items.Cast(Of Object)) & " / " & form.Service1.Text)
        form.btn_Order.PerformClick() ' one name only
        form.Service1.Text = setup_input(0) : form.Service2.Text = setup_input(1) : form.Absent1.Text = setup_input(2)
        form.btn_Order.PerformClick()
        form.btn_Close.PerformClick()
    End Sub

    ''' <summary>Display Order: once any message is answered, moves the last name up one place and closes.</summary>
    Private Sub Order(form As Roll_display_Order)
        Dim wait As New Timer With {.Interval = 500}
        AddHandler wait.Tick, Sub()
                                  If Application.OpenForms.Cast(Of Form).Any(Function(f) f.GetType().Name = "MessageBoxForm") Then Return
                                  wait.Dispose()
                                  Reorder(form)
                              End Sub
        wait.Start()
    End Sub

    Private Sub Reorder(form As Roll_display_Order)
        Say("ORDER " & String.Join("|", form.Order.Items.Cast(Of Object)))
        If form.btn_up.Enabled Then
            form.Order.SelectedIndex = form.Order.Items.Count - 1
            form.btn_up.PerformClick()
        End If
        form.Btn_Close.PerformClick()
    End Sub

    ''' <summary>
    ''' Roll: a new date (input line 1, yyyy-mm-dd) loaded; an attendance pressed with nobody chosen; then each
    ''' input line after it (person's place in the absent list|attendance item) marked; saved (Yes); the date
    ''' reopened with View / Alter, printing who is present and absent.
    ''' </summary>
    Public Sub Roll(input As String())
        input = Made(3, input)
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
        form.ToolStripButton_Close.PerformClick()
        Pump(5)
        Say("CLOSED " & form.IsDisposed & " | main menu shown " & Global.SOLTEREL.My.MyProject.Forms.MainMenu.Visible)
    End Sub

    ''' <summary>
    ''' Roll: a new date (input line 1, yyyy-mm-dd) loaded for the project made; the run then ends with it loaded, as a
    ''' program ended during a roll leaves it (in network mode, locked).
    ''' </summary>
    Public Sub Roll_Open(input As String())
        input = Made(3, input)
        Dim form = Opened(Of SOLTEREL.Roll)()
        form.Add_Record.Checked = True
        form.add_date.Value = Date.Parse(input(0))
        form.ToolStripButton_Load.PerformClick()
        Pump(10)
    End Sub

    ''' <summary>
    ''' Roll, a date saved before (input line 1): reopened with View / Alter; the first person present has each checked
    ''' attendance unticked (back to absent); saved (Yes); then the same date tried again as a new date.
    ''' </summary>
    Public Sub Roll_Again(input As String())
        input = Made(3, input)
        Dim form = Opened(Of SOLTEREL.Roll)()
        Reply = "Yes"
        form.View_Record.Checked = True
        form.ToolStripButton_Load.PerformClick()
        Pump(10)
        Say("PRESENT " & String.Join("|", form.with_att.Items.Cast(Of Object)))
        form.with_att.SelectedIndex = 0
        For Each item In form.attendance.CheckedIndices.Cast(Of Integer).ToList()
            form.attendance.SelectedIndex = item
            form.attendance.SetItemChecked(item, False)
        Next
        Say("MARKED " & String.Join("|", form.with_att.Items.Cast(Of Object)) & " / " & String.Join("|", form.with_none.Items.Cast(Of Object)))
        form.ToolStripButton1_save.PerformClick()
        Pump(5)
        form.Add_Record.Checked = True
        form.add_date.Value = Date.Parse(input(0))
        form.ToolStripButton_Load.PerformClick()
        Pump(5)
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
        input = Made(4, input)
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

    ''' <summary>
    ''' Finance, a date saved before: listed in name order and reopened; each input line (P.I.N.|amount) entered as in
    ''' Finance; saved (Yes); the date reopened again, printing the grid.
    ''' </summary>
    Public Sub Finance_Again(input As String())
        input = Made(4, input)
        Dim form = Opened(Of SOLTEREL.Finance)()
        Reply = "Yes"
        form.Name_Order.Checked = True
        form.View_Record.Checked = True
        form.ToolStripButton_Load.PerformClick()
        Pump(10)
        Say("LOADED " & Grid(form, "Records"))
        form.PIN_Entry.Checked = True
        For Each entry In input
            Dim e = entry.Split("|"c)
            form.Enter_PIN.Text = e(0)
            Type(form, form.Enter_amount, "Enter_amount_KeyPress", e(1) & vbCr)
        Next
        form.ToolStripButton1_save.PerformClick()
        Pump(5)
        form.View_Record.Checked = False : form.View_Record.Checked = True
        form.ToolStripButton_Load.PerformClick()
        Pump(10)
        Say("REOPENED " & Grid(form, "Records"))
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

    ''' <summary>
    ''' Weekly Statistics: a new date (input line 1) loaded; each giving amount of input line 2 (a|b|...) typed into
    ''' the giving box and entered, an amount over the limit among them; each attendance of line 3 likewise; saved (Yes);
    ''' the date reopened, printing both grids and their totals; then the monthly total analysis (report 700) run.
    ''' </summary>
    Public Sub Weekly(input As String())
        input = Made(5, input)
        Dim form = Opened(Of SOLTEREL.Weekly)()
        Reply = "Yes"
        form.add_date.Value = Date.Parse(input(0))
        form.ToolStripButton_Load.PerformClick()
        Pump(5)
        ' Typing stays in the boxes: the grids, which edit on entering a cell, are kept out of editing (Mono starts their
        ' edit without focus, and its empty text would then overwrite the amount entered).
        Dim giving = CType(form.Controls.Find("Records_M", True)(0), DataGridView), people = CType(form.Controls.Find("Records_A", True)(0), DataGridView)
        For Each amount In input(1).Split("|"c)
            giving.CancelEdit() : giving.EndEdit()
            form.Money_In.Text = "" ' typed over
            Type(form, form.Money_In, "Money_In_KeyPress", amount & vbCr)
        Next
        For Each count In input(2).Split("|"c)
            giving.CancelEdit() : giving.EndEdit() : people.CancelEdit() : people.EndEdit()
            people.CurrentCell = people(1, Array.IndexOf(input(2).Split("|"c), count)) ' a click on the attendance row
            people.CancelEdit() : people.EndEdit()
            form.attendance_in.Text = ""
            Type(form, form.attendance_in, "attendance_in_KeyPress", count & vbCr)
        Next
        people.CancelEdit() : people.EndEdit()
        Say("ENTERED " & Grid(form, "Records_M") & " / " & Grid(form, "Records_A") & " / " & form.fin_label.Text & " / " & form.All_label.Text)
        form.ToolStripButton1_save.PerformClick()
        Pump(5)
        form.View_Record.Checked = True
        form.ToolStripButton_Load.PerformClick()
        Pump(5)
        Say("REOPENED " & Grid(form, "Records_M") & " / " & Grid(form, "Records_A") & " / " & form.fin_label.Text & " / " & form.All_label.Text)
        form.ToolStripButton1_save.PerformClick() ' nothing changed: closes the date without asking
        Pump(5)
        Selected_report_To_run = 700 ' Monthly Analysis - Total, chosen in the report tree
        form.Item_list.SelectedIndex = 1
        form.ToolStripButton_Process.PerformClick()
        Pump(5)
    End Sub

    ''' <summary>Weekly notes: View chosen (its first date selected, not loaded), then Notes pressed (see Roster_Steps' answer).</summary>
    Public Sub Weekly_Notes(input As String())
        Made(5, input)
        Dim form = Opened(Of SOLTEREL.Weekly)()
        form.View_Record.Checked = True
        Pump(3)
        Say("SELECTED " & form.Old_Record.Text)
        Registry_Steps.Press(form.Btn_Date_Notes)
        Pump(3)
    End Sub

    ''' <summary>
    ''' Roll reports: the reports tab chosen, the report named by input line 1 (its tree key, e.g. R801) selected and
    ''' Process pressed; its options dialog is answered with every attendance ticked; the viewer's pages are printed.
    ''' </summary>
    Public Sub Roll_Report(input As String())
        input = Made(3, input)
        Dim form = Opened(Of SOLTEREL.Roll)()
        form.Item_list.SelectedIndex = 1
        form.Report_tree.SelectedNode = form.Report_tree.Nodes.Find(input(0), True).First()
        form.ToolStripButton_Process.PerformClick()
        Pump(5)
    End Sub

    ''' <summary>
    ''' Finance reports: the reports tab chosen, the report named by input line 1 (its tree key, e.g. R602) selected and
    ''' Process pressed; its period dialog is answered with all dates; the viewer's pages are printed.
    ''' </summary>
    Public Sub Finance_Report(input As String())
        input = Made(4, input)
        Dim form = Opened(Of SOLTEREL.Finance)()
        form.Item_list.SelectedIndex = 1
        form.Report_tree.SelectedNode = form.Report_tree.Nodes.Find(input(0), True).First()
        form.ToolStripButton_Process.PerformClick()
        Pump(5)
    End Sub

    ''' <summary>
    ''' Finance analysis of one person (report 600): the date saved before reopened, the grid row of input line 1 (0 the
    ''' first) chosen and Analysis pressed; the period dialog is answered with all dates; the viewer's pages are printed.
    ''' </summary>
    Public Sub Finance_Analysis(input As String())
        input = Made(4, input)
        Dim form = Opened(Of SOLTEREL.Finance)()
        form.View_Record.Checked = True
        form.ToolStripButton_Load.PerformClick()
        Pump(10)
        Dim records = CType(form.Controls.Find("Records", True)(0), DataGridView)
        records.CurrentCell = records(0, CInt(input(0)))
        form.btn_Analysis.PerformClick()
        Pump(5)
    End Sub

    ''' <summary>
    ''' Dashboard, Finance page: the page chosen (its menu label clicked), the first project's whole period taken (last
    ''' date To, first From); prints the people's rows and the total; then the row of each input line double-clicked (an
    ''' analysis window prints itself, see Answer).
    ''' </summary>
    Public Sub Dashboard_Finance(input As String())
        input = Made(41, input)
        Dim form = Opened(Of Dashboard)()
        Dim raise = Function(name As String) GetType(Control).GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        raise("OnClick").Invoke(form.Menu6, {EventArgs.Empty})
        Pump(5)
        If form.Finance_project.SelectedIndex <> 0 Then form.Finance_project.SelectedIndex = 0
        form.A_To.SelectedIndex = form.A_To.Items.Count - 1
        form.a_From.SelectedIndex = 0
        Pump(5)
        Say("FINANCE " & String.Join("|", form.Finance_Records.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join(";", r.Cells.Cast(Of DataGridViewCell).Take(6).Select(Function(c) c.Value)))) & " / " & form.Total_received.Text)
        For Each row In input
            form.Finance_Records.CurrentCell = form.Finance_Records(1, CInt(row))
            raise("OnDoubleClick").Invoke(form.Finance_Records, {EventArgs.Empty})
            Pump(5)
        Next
    End Sub

    Private Sub Finance_Analysis_Shown(window As Dashboard_Finance_Analysis)
        Dim records = CType(window.Controls.Find("Person_records", True)(0), DataGridView)
        Say("ANALYSIS " & window.Analysis_Name.Text & " / " & String.Join("|", records.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value & ";" & r.Cells(1).Value)) &
            " / " & String.Join("|", window.Records_Total.Text, window.Total_received.Text, window.Average_received.Text, window.lowest.Text, window.Highest.Text))
        window.Close()
    End Sub
End Module
