Imports SOLTEREL
Imports System.Windows.Forms.DataVisualization.Charting

''' <summary>
''' The Dashboard's gauges (shown at its start when Dashboard.dat asks) and its church, groups and weekly charts,
''' opened with their pages' Chart buttons; each prints what its chart's series holds, then the chart's type (or, weekly,
''' its figures) changed once as a user picks it.
''' </summary>
Module Dashboard_Steps
    ''' <summary>The church chart: the Dashboard's Chart button pressed, then the Gauge button for the gauges again.</summary>
    Public Sub Charts()
        Dim board = Opened(Of Dashboard)()
        Pump(5)
        Class_Steps.Press(board.btn_Chart1)
        Pump(5)
        Say("DASHBOARD enabled " & board.Enabled)
        Class_Steps.Press(board.btn_Gauge1)
        Pump(5)
    End Sub

    Private groups_chosen As Integer

    ''' <summary>
    ''' The groups chart: the Dashboard's group page, its Individual Group analysis, and its Chart button pressed twice: the
    ''' groups window answered first with the last group unticked, then with none ticked.
    ''' </summary>
    Public Sub Group_Charts()
        Dim board = Opened(Of Dashboard)()
        Pump(5)
        GetType(Dashboard).GetMethod("Menu4_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(board, {board, EventArgs.Empty})
        Pump(3)
        board.Group_Choice.SelectedIndex = board.Group_Choice.FindStringExact("Individual Group")
        Pump(3)
        Say("GROUPS " & String.Join("|", board.Group_Grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value & "=" & r.Cells(1).Value)))
        For i = 1 To 2
            Class_Steps.Press(board.Button2)
            Pump(5)
        Next
    End Sub

    ''' <summary>
    ''' The weekly chart: the weekly project of input line 1 made in Setup (Roll_Steps.Made); the Dashboard's weekly page
    ''' over all its dates, its Chart button, the weekly window answered for averages; the chart then switched from finance
    ''' to attendance.
    ''' </summary>
    Public Sub Weekly_Chart(input As String())
        Dim board = Weekly_Page(input)
        Dim rows = Function(grid As DataGridView) String.Join("|", grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value & "=" & r.Cells(1).Value & ";" & r.Cells(2).Value))
        Say("WEEKLY " & rows(CType(board.Controls.Find("Finance_Cat", True)(0), DataGridView)) & " / " & rows(CType(board.Controls.Find("Att_Cat", True)(0), DataGridView)))
        Class_Steps.Press(board.Button4)
        Pump(5)
    End Sub

    ''' <summary>The weekly page as Weekly_Chart opens it, its first finance category double-clicked for its records.</summary>
    Public Sub Weekly_Records(input As String())
        Dim cats = CType(Weekly_Page(input).Controls.Find("Finance_Cat", True)(0), DataGridView)
        cats.CurrentCell = cats.Rows(0).Cells(0)
        GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(cats, {EventArgs.Empty})
        Pump(5)
    End Sub

    ''' <summary>The weekly project of input line 1 made in Setup (Roll_Steps.Made); the Dashboard's weekly page over all its dates.</summary>
    Private Function Weekly_Page(input As String()) As Dashboard
        Roll_Steps.Made(41, input)
        Dim board = Opened(Of Dashboard)()
        Pump(5)
        GetType(Dashboard).GetMethod("Menu7_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(board, {board, EventArgs.Empty})
        Pump(3)
        board.Weekly_to.SelectedIndex = board.Weekly_to.Items.Count - 1
        board.Weekly_from.SelectedIndex = 0
        Pump(3)
        Return board
    End Function

    ''' <summary>
    ''' The venue email: the Dashboard's Venue page opened by its button, its All Fixed Bookings double-clicked; in the bookings
    ''' window (Dashboard_Venue_Global) its Email button pressed, then its Close. Only controls a user can reach are worked (Use_Steps).
    ''' </summary>
    Public Sub Venue_Email()
        Dim board = Opened(Of Dashboard)()
        Click_On(board.Menu12)
        Pump(5)
        Dim types = CType(board.Controls.Find("Booking_Type_Grid", True)(0), DataGridView)
        Say("VENUE " & String.Join("|", types.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value & "=" & r.Cells(1).Value)))
        If Unusable(types) IsNot Nothing Then Say("UNUSABLE Booking_Type_Grid " & Unusable(types)) : Return
        types.CurrentCell = types.Rows(0).Cells(0)
        GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(types, {EventArgs.Empty})
        Pump(5)
    End Sub

    ''' <summary>
    ''' The venue figures: the Dashboard's Venue page opened by its button; its bookings, room and booking type totals printed;
    ''' then its first room double-clicked, and All Fixed Bookings, each opening its bookings window (Dashboard_Venue_Room,
    ''' Dashboard_Venue_Global: Dashboard_Venue_Shown); the room's window's Email pressed before its Close.
    ''' </summary>
    Public Sub Dashboard_Venue_Figures()
        Dim board = Opened(Of Dashboard)()
        Click_On(board.Menu12)
        Pump(5)
        Dim grid = Function(name As String) CType(board.Controls.Find(name, True)(0), DataGridView)
        Dim rows = Function(g As DataGridView, cells As Integer()) String.Join("|", g.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join(" ", cells.Select(Function(c) r.Cells(c).Value))))
        Say("VENUE BOOKINGS " & rows(board.Booking_Grid, {4, 5}) & " ROOMS " & rows(grid("Room_Grid"), {0, 1}) & " TYPES " & rows(grid("Booking_Type_Grid"), {0, 1}))
        For Each g In {grid("Room_Grid"), grid("Booking_Type_Grid")}
            If Unusable(g) IsNot Nothing Then Say("UNUSABLE " & g.Name & " " & Unusable(g)) : Continue For
            g.CurrentCell = g.Rows(0).Cells(0)
            GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(g, {EventArgs.Empty})
            Pump(5)
        Next
    End Sub

    Private Sub Dashboard_Venue_Shown(window As Form, bookings As DataGridView, close As Button, Optional email As Button = Nothing)
        When_Active(window, Sub()
                                Say("SHOWN " & window.GetType().Name & " " & String.Join("|", bookings.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(4).Value & " " & r.Cells(5).Value)))
                                If email IsNot Nothing Then Click_On(email) : Pump(5)
                                Click_On(close)
                            End Sub)
    End Sub

    Private Sub Say_Chart(name As String, chart As Chart)
        For Each s As Series In chart.Series
            Say("CHART " & name & " " & String.Join(",", chart.Titles.Cast(Of Title).Select(Function(t) t.Text)) & " " & s.ChartType.ToString() & ": " &
                String.Join("|", s.Points.Cast(Of DataPoint).Select(Function(p) p.AxisLabel & "=" & p.YValues(0))))
        Next
    End Sub

    ''' <summary>Answers the Dashboard's analysis windows (they close themselves), its gauges and its chart.</summary>
    Public Function Answer(window As Form) As Boolean
        Dim job = CType(GetType(Areas_Host).GetField("job", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing), String())
        If job.ElementAtOrDefault(1) = "family group people" AndAlso TypeOf window Is Dashboard_People Then Family_Group_Listed(CType(window, Dashboard_People)) : Return True
        If job.ElementAtOrDefault(1) = "dashboard child safe" Then Return Child_Safe_People(window)
        If job.ElementAtOrDefault(1) = "dashboard registry open" AndAlso TypeOf window Is Dashboard_Registry_Records Then Registry_Record_Opened(CType(window, Dashboard_Registry_Records)) : Return True
        If job.ElementAtOrDefault(1) = "dashboard venue figures" Then
            If TypeOf window Is Dashboard_Venue_Room Then Dashboard_Venue_Shown(window, CType(window, Dashboard_Venue_Room).Booking_Grid, CType(window, Dashboard_Venue_Room).btn_button, CType(window, Dashboard_Venue_Room).btn_group_email) : Return True
            If TypeOf window Is Dashboard_Venue_Global Then Dashboard_Venue_Shown(window, CType(window, Dashboard_Venue_Global).All_Booking_Grid, CType(window, Dashboard_Venue_Global).btn_button) : Return True
        End If
        If {"venue email", "dashboard venue figures"}.Contains(job.ElementAtOrDefault(1)) Then
            Dim mail = TryCast(window, C_Flexible_Email_Control)
            If mail IsNot Nothing Then
                When_Active(mail, Sub()
                                      Dim list = CType(mail.Controls.Find("Email_List", True)(0), DataGridView)
                                      Say("VENUE EMAIL " & String.Join("|", list.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(1).Value & " " & r.Cells(2).Value & " " & r.Cells(3).Value)))
                                      Click_On(mail.ToolStripButton_Close)
                                  End Sub)
                Return True
            End If
            Dim bookings = TryCast(window, Dashboard_Venue_Global)
            If bookings Is Nothing Then Return False
            When_Active(bookings, Sub()
                                      Say("BOOKINGS " & bookings.All_Booking_Grid.Rows.Count)
                                      Click_On(bookings.btn_group_email)
                                      Pump(5)
                                      Click_On(bookings.btn_button)
                                  End Sub)
            Return True
        End If
        If job.ElementAtOrDefault(1) = "weekly records" AndAlso TypeOf window Is DashBoard_Analysing_Weekly Then
            Dim records = CType(window, DashBoard_Analysing_Weekly)
            When_Active(records, Sub()
                                     Say("RECORDS " & String.Join("|", CType(records.Controls.Find("Weekly_records", True)(0), DataGridView).Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value & "=" & r.Cells(1).Value)))
                                     Class_Steps.Press(records.btn_button)
                                 End Sub)
            Return True
        End If
        If Not {"charts", "group charts", "weekly chart"}.Contains(job.ElementAtOrDefault(1)) Then Return False
        If TypeOf window Is Build_Master_Table_Progress OrElse TypeOf window Is Dashboard_Analysing_Records Then Return True
        Dim gauges = TryCast(window, Dashboard_Gauge_Church)
        If gauges IsNot Nothing Then
            window.BeginInvoke(New MethodInvoker(Sub()
                                                     Say_Chart("gauges", gauges.Chart1)
                                                     Say("GAUGES " & String.Join("|", {gauges.SpeedoMeter1, gauges.SpeedoMeter2, gauges.SpeedoMeter3}.Select(Function(m) m.Value & "/" & m.Maximum)))
                                                     Class_Steps.Press(gauges.btn_button)
                                                 End Sub))
            Return True
        End If
        Dim groups = TryCast(window, Dashboard_Chart_Groups)
        If groups IsNot Nothing Then
            groups_chosen += 1
            When_Active(groups, Sub()
                                    Say("CHOOSE " & String.Join("|", groups.groups.Items.Cast(Of Object)))
                                    For i = If(groups_chosen = 1, groups.groups.Items.Count - 1, 0) To groups.groups.Items.Count - 1
                                        groups.groups.SetItemChecked(i, False)
                                    Next
                                    Class_Steps.Press(groups.btn_Process)
                                End Sub)
            Return True
        End If
        Dim weekly = TryCast(window, Dashboard_Chart_weekly)
        If weekly IsNot Nothing Then
            When_Active(weekly, Sub()
                                    weekly.Average_A.Checked = True
                                    Class_Steps.Press(weekly.btn_Process)
                                    If Not weekly.IsDisposed Then weekly.DialogResult = DialogResult.Cancel ' Mono's modal loop goes on after its Close
                                End Sub) ' shown from the chart's Shown, as the groups window is
            Return True
        End If
        Dim chart = TryCast(window, Dashboard_Chart)
        If chart Is Nothing Then Return False
        Dim weekly_job = job(1) = "weekly chart"
        Dim drawn = GetType(Dashboard_Chart).GetField("form_loading", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Dim wait As New Timer With {.Interval = 300} ' until its Shown has asked for the groups and drawn the chart
        AddHandler wait.Tick, Sub()
                                  If CInt(drawn.GetValue(chart)) = 0 Then Return
                                  wait.Dispose()
                                  Say_Chart("chart", chart.Chart1)
                                  If weekly_job Then chart.Chart_To_Do.SelectedIndex = chart.Chart_To_Do.FindStringExact("Attendance") Else chart.Chart_type.SelectedIndex = chart.Chart_type.FindStringExact("Bar")
                                  Say_Chart("chart", chart.Chart1)
                                  Class_Steps.Press(chart.btn_button)
                              End Sub
        wait.Start()
        Return True
    End Function

    ''' <summary>
    ''' Each family (surname|names, the second a child) added by Add a Family and given the first family group;
    ''' then Explore > Dashboard, its Groups page, the Family Group analysis, and its first group double-clicked.
    ''' </summary>
    Public Sub Family_Group_People(families As String())
        For Each line In families
            Dim f = line.Split("|"c)
            Messages_Steps.Menu_Entry(1) : Pump(10)
            Dim editor = Family_Steps.Names_Typed(f(0), f.Skip(1).ToArray())
            Legend_Steps.Area(editor, "Family Group") : Legend_Steps.Add(editor.Available_Family_group, editor.btn_family_group_add)
            editor.Tool_Save.PerformClick() : Pump(5) ' as in Family_Steps.Add: the line under the toolbar touches its buttons
            editor.Tool_Close.PerformClick() : Pump(10)
        Next
        Messages_Steps.Menu_Entry(41) : Pump(10)
        Dim board = Opened(Of Dashboard)()
        board.WindowState = FormWindowState.Maximized : Pump(3) ' by its title bar, as a user makes room for its grids
        Click_On(board.Menu4) : Pump(5)
        Choose(board.Group_Choice, board.Group_Choice.FindStringExact("Family Group")) : Pump(3)
        Double_Click_Row(board.Group_Grid, 0)
        Pump(5)
    End Sub

    ''' <summary>A grid's row double-clicked where a user reaches it; else UNUSABLE with the grid's name and why, and False.</summary>
    Private Function Double_Click_Row(grid As DataGridView, row As Integer) As Boolean
        Dim why = Unusable(grid, grid.GetRowDisplayRectangle(row, False))
        If why IsNot Nothing Then Say("UNUSABLE " & grid.Name & " " & why) : Return False
        grid.CurrentCell = grid.Rows(row).Cells(0)
        GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, {EventArgs.Empty})
        Return True
    End Function

    ''' <summary>The group's people window: its people and total printed, then its Close.</summary>
    Private Sub Family_Group_Listed(people As Dashboard_People)
        When_Active(people, Sub()
                                Say("PEOPLE " & String.Join("|", people.Group_people.Items.Cast(Of Object)) & " (" & people.total.Text & ")")
                                Click_On(people.btn_button)
                            End Sub)
    End Sub

    ''' <summary>
    ''' In Child Safe (entry 7) the people loaded (the load dialog answered as ChildSafe_Steps answers it); for each
    ''' input line "person|risk" the person's line clicked and the risk chosen; Close (which saves). Then the Dashboard, its
    ''' Child Safe page, and each risk rating's line double-clicked for the people behind it.
    ''' </summary>
    Public Sub Child_Safe_Lists(lines As String())
        Dim safe = Opened(Of ChildSafe)()
        Roster_Steps.Press(safe.ToolStripButton_Load) ' clicked where the page list, which lies over its left part, leaves it
        Pump(5)
        For Each line In lines
            Dim part = line.Split("|"c)
            Choose(safe.People, safe.People.Items.Cast(Of Object).ToList().FindIndex(Function(i) i.ToString().Trim() = part(0)))
            Choose(safe.Risk, safe.Risk.FindStringExact(part(1)))
        Next
        Dim close = safe.ToolStripButton_Close ' clicked on its upper half: under Mono the tab pages' top edge lies over its lowest pixels
        If Unusable(safe.ToolStrip1, New Drawing.Rectangle(close.Bounds.Location, New Drawing.Size(close.Width, close.Height \ 2))) Is Nothing Then close.PerformClick() Else Say("UNUSABLE ToolStripButton_Close")
        Pump(10)
        Main_Menu_Activate_Program(41)
        Pump(10)
        Dim board = Opened(Of Dashboard)()
        Click_On(board.Menu9)
        Pump(5)
        For Each row As DataGridViewRow In board.CarePlus_Risk.Rows
            If Double_Click_Row(board.CarePlus_Risk, row.Index) Then Pump(5)
        Next
    End Sub

    ''' <summary>
    ''' In the Registry (entry 39) each input line's commitment (surname|given|date|type) typed on its tab and saved
    ''' with New, then Close. The Dashboard, its Registry page, and the commitment type's line double-clicked; in Registry
    ''' Records (answered below) the last record opened. The Registry then open prints its tab and the name it shows.
    ''' </summary>
    Public Sub Registry_Open(lines As String())
        Dim registry = Opened(Of Registry_Church)()
        For Each line In lines
            Dim c = line.Split("|"c)
            Click_On(registry.btn_Commitment)
            Type_In(registry.Comm_Surname, c(0)) : Type_In(registry.Comm_Given, c(1)) : Type_In(registry.Commitment_date, c(2))
            Choose(registry.Commitment_Type, registry.Commitment_Type.FindStringExact(c(3)))
            Click_On(registry.Tool_New) : Pump(2)
        Next
        Click_On(registry.ToolStripButton_Close) : Pump(5)
        Messages_Steps.Menu_Entry(41) : Pump(10)
        Dim board = Opened(Of Dashboard)()
        board.WindowState = FormWindowState.Maximized : Pump(3)
        Click_On(board.Menu11) : Pump(5)
        If Not Double_Click_Row(board.Registry_Commitment_type, 0) Then Return
        Pump(10)
        Dim shown = Opened(Of Registry_Church)()
        If shown IsNot Nothing Then Say("REGISTRY tab " & shown.Registry_Main_Tab.SelectedIndex & " " & shown.Comm_Surname.Text & " " & shown.Comm_Given.Text)
    End Sub

    ''' <summary>Registry Records: its commitments printed (surname, given), the last one's line clicked, then Open Registry File.</summary>
    Private Sub Registry_Record_Opened(records As Dashboard_Registry_Records)
        When_Active(records, Sub()
                                 Dim grid = records.Commitment_find
                                 Say("RECORDS " & String.Join("|", grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(2).Value & " " & r.Cells(3).Value)))
                                 If grid.Rows.Count > 0 Then grid.CurrentCell = grid.Rows(grid.Rows.Count - 1).Cells(0)
                                 Click_On(records.btn_Registry)
                             End Sub)
    End Sub

    ''' <summary>The people behind a Child Safe figure printed once the window has filled its list, then its Close.</summary>
    Private Function Child_Safe_People(window As Form) As Boolean
        Dim people = TryCast(window, Dashboard_People)
        If people Is Nothing Then Return False
        When_Active(people, Sub()
                                Say("PEOPLE " & people.Stat.Text & " " & people.total.Text & ": " & String.Join("|", people.Group_people.Items.Cast(Of Object)))
                                Click_On(people.btn_button)
                            End Sub)
        Return True
    End Function
End Module
