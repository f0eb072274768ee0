Imports SOLTEREL

''' <summary>The steps in the Rosters area (main-menu entry 6), after Areas_Host has opened it.</summary>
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
    ''' the input's first two lines. Prints who is listed to receive it and who has no address; then the reminder is
    ''' closed and, once its ShowDialog returns, the windows still open are printed.
    ''' </summary>
    Public Sub Email(text As String())
        mail = text
        Press(Opened(Of Rosters)().ToolStripMenuItem_Send_Email)
        Say("RETURNED " & String.Join("|", Application.OpenForms.Cast(Of Form).Select(Function(f) f.GetType().Name)))
    End Sub

    Private mail As String()

    ''' <summary>The labels of the Auto Build options to click (the job's input lines); none leaves Options unopened.</summary>
    Public Build_Options As String() = {}

    ''' <summary>The options dialog, once active: each option of Build_Options clicked by its label, then its Close button.</summary>
    Private Sub Set_Options(window As Roster_Auto_Build_Options)
        For Each choice In window.Controls.OfType(Of ButtonBase).Where(Function(c) Build_Options.Contains(c.Text)).ToList()
            Click_On(choice)
        Next
        Press(window.Btn_Close) ' as Auto Build's row of buttons, it ends below the scaled window's client area
    End Sub

    ''' <summary>
    ''' Roster > View / Edit: every event ticked, the whole date range taken and the roster loaded (each row's first cell
    ''' printed); then Options, where Bold Column & Row Titles is ticked and the options closed by their Close button;
    ''' then loaded again and whether the duty's title is bold printed, and Close.
    ''' </summary>
    Private Sub View(view As Roster_View)
        Tick(view.Project, Function(name) True)
        Pump(2)
        Choose(view.start_date, view.start_date.Items.Count - 1)
        Choose(view.to_date, 0)
        If Individual Then Individual_View(view) : Return
        Click_On(view.ToolStripDropDownButton_Load, view.ToolStripMenuItem_Load_All)
        Dim grid = CType(view.Controls.Find("roster_Grid", True)(0), DataGridView)
        Say("VIEW " & String.Join("|", grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value).Replace(ChrW(160), " "))))
        Click_On(view.btn_Options)
        Click_On(view.ToolStripDropDownButton_Load, view.ToolStripMenuItem_Load_All)
        Say("TITLE BOLD " & grid.Columns(0).HeaderCell.Style.Font.Bold)
        Click_On(view.ToolStripButton_Close)
    End Sub

    ''' <summary>"view individual": the view loaded as Individual (Individual_View) in place of every person.</summary>
    Public Individual As Boolean

    ''' <summary>
    ''' Load > Individual, the person picker closed by its title bar, then cancelled (each time whether the grid is still covered and its rows printed); then again, Smith John
    ''' chosen and OK; his cell double-clicked where it shows, Brown Ann added to it in the edit dialog (Cell_Edit) and the
    ''' cell printed as rebuilt; then Close.
    ''' </summary>
    Private Sub Individual_View(view As Roster_View)
        Dim grid = CType(view.Controls.Find("roster_Grid", True)(0), DataGridView)
        For Each way In {"CLOSED", "CANCELLED"}
            Click_On(view.ToolStripDropDownButton_Load, view.EditDutiesToolStripMenuItem_Load_indiviudal)
            Say(way & " COVERED " & view.Roster_Cover.Visible & " ROWS " & grid.RowCount)
        Next
        Click_On(view.ToolStripDropDownButton_Load, view.EditDutiesToolStripMenuItem_Load_indiviudal)
        Dim cell = grid.Rows(0).Cells.Cast(Of DataGridViewCell).First(Function(c) CStr(c.Value).Contains("John"))
        Dim box = grid.GetCellDisplayRectangle(cell.ColumnIndex, 0, False)
        Cursor.Position = grid.PointToScreen(New Drawing.Point(box.X + box.Width \ 2, box.Y + box.Height \ 2))
        GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, {EventArgs.Empty})
        Pump(3)
        Say("CELL " & CStr(cell.Value).Replace(vbCr, "").Replace(vbLf, "+").Replace(ChrW(160), " "))
        Click_On(view.ToolStripButton_Close)
    End Sub

    ''' <summary>The person picker: its title bar's close the first time, Cancel the second, then Smith John chosen and OK.</summary>
    Private Sub Pick_Person(window As Roster_View_Person)
        picked += 1
        If picked = 1 Then window.Close() : Return ' its title bar's close button
        If picked = 2 Then Press(window.btn_Cancel) : Return ' as OK, it ends below the scaled window's client area
        Choose(window.out_individual, Find(window.out_individual, "Smith John"))
        Press(window.btn_close)
    End Sub

    Private picked As Integer

    ''' <summary>A cell's edit dialog: Brown Ann chosen and Add, then Close.</summary>
    Private Sub Cell_Edit(window As Roster_View_Edit)
        Choose(window.available_people, Find(window.available_people, "Brown Ann"))
        Click_On(window.btn_add)
        Click_On(window.btn_Close)
    End Sub

    ''' <summary>The roster view's options, once active: Bold Column & Row Titles ticked, then Close.</summary>
    Private Sub View_Options(window As Roster_View_Options)
        Click_On(window.Bold_Titles)
        Press(window.Btn_Close) ' as Auto Build's options, it ends below the scaled window's client area
    End Sub

    ''' <summary>Toolbox > Quick Date, its date types the input lines.</summary>
    Public Sub Quick_Date_Report(types As String())
        mail = types
        Press(Opened(Of Rosters)().ToolStripMenuItem_QuickDate)
    End Sub

    ''' <summary>
    ''' Quick Date: for each input line (a date type, and where given |its order, as the order's button says) the date type
    ''' chosen, the order clicked and Process pressed (the viewer's pages printed by Registry_Steps); then whether the Sort
    ''' window is left open though hidden (which the window manager shows as an empty dead window), and Close.
    ''' </summary>
    Private Sub Quick_Report(window As Quick_Date)
        For Each line In mail
            Dim q = line.Split("|"c)
            Choose(window.Sort_list, window.Sort_list.FindStringExact(q(0)))
            If q.Length > 1 Then Click_On(window.Order_list.Controls.OfType(Of RadioButton).First(Function(b) b.Text = q(1)))
            Click_On(window.btn_Process)
        Next
        Say("SORT LEFT OPEN " & Application.OpenForms.OfType(Of Format_Sort).Any())
        Click_On(window.Btn_Close)
    End Sub

    ''' <summary>
    ''' Email - Create & Send Roster (no report run before it): the first event and its first duty ticked, every date taken, the
    ''' subject and text of the input's two lines given and Create Emails pressed; the roster options are taken as they stand.
    ''' Prints who is listed to receive it. Then the toolbar's History opens Roster History (Roster_History_Answer).
    ''' </summary>
    Public Sub Email_Roster(text As String())
        mail = text
        Press(Opened(Of Rosters)().EmailPersonalRosterToolStripMenuItem)
        Press(Opened(Of Rosters)().ToolStripButton_history)
    End Sub

    ''' <summary>Roster History: prints the emailed and printed rosters it lists, shows the first emailed one, then Close.</summary>
    Private Sub History(window As Roster_History)
        Say("HISTORY " & String.Join("|", window.Email_S.Items.Cast(Of Object)) & " / PRINTED " & String.Join("|", window.Printer_S.Items.Cast(Of Object)))
        If window.Email_S.Items.Count > 0 Then window.Email_S.SelectedIndex = 0
        Pump(3)
        Say("HISTORY SHOWS " & If(window.Viewer1.Document Is Nothing, 0, window.Viewer1.Document.Pages.Count) & " page(s)")
        window.Btn_Close.PerformClick()
    End Sub

    Private Sub Send_Roster(dialog As Email_Roster)
        dialog.Project.SetItemChecked(0, True)
        dialog.Duty.SetItemChecked(0, True)
        dialog.start.SelectedIndex = 0
        dialog.Finish.SelectedIndex = dialog.Finish.Items.Count - 1
        Say("SEND " & String.Join("|", dialog.Send_Email.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(1).Value & " " & r.Cells(2).Value & " " & r.Cells(6).Value)))
        dialog.Subject.Text = mail(0)
        dialog.Email_Text.Text = mail(1)
        Press(dialog.btn_Create)
        Press(dialog.btn_Close)
    End Sub

    ''' <summary>Runs the step once the dialog's lists are loaded (its Load may still show its help message): else looks again shortly.</summary>
    Private Sub When_Loaded(ready As Func(Of Boolean), work As Action)
        If ready() Then work() : Return
        Dim later As New Timer With {.Interval = 300}
        AddHandler later.Tick, Sub()
                                   later.Stop()
                                   When_Loaded(ready, work)
                               End Sub
        later.Start()
    End Sub

    ''' <summary>
    ''' Auto Build: the open event's first duty ticked, every date taken; with options given, Options clicked and each
    ''' option (its label) clicked there, then the options closed by their Close button (Set_Options); then Build
    ''' pressed (Yes to building from scratch), then Close. "Fill using Teams" among the options is chosen in Auto Build itself.
    ''' </summary>
    Private Sub Auto_Build(dialog As Roster_Auto_Build)
        dialog.Order.SetItemChecked(0, True)
        If Build_Options.Contains(dialog.build_Teams.Text) Then Press(dialog.build_Teams) ' as Build and Close, it lies below the scaled window's client area
        dialog.start.SelectedIndex = 0
        dialog.finish.SelectedIndex = dialog.finish.Items.Count - 1
        If Build_Options.Length > 0 Then Press(dialog.btn_Options) ' as Build and Close: the row of buttons ends below the scaled window's client area
        Reply = "Yes"
        Press(dialog.btn_Build)
        Reply = "No"
        Press(dialog.Btn_Close)
    End Sub

    Private team As String() ' the teams step's input

    ''' <summary>
    ''' A duty's people and its team as a user makes them, in the loaded event's first duty (with a first line "event:NAME", that event chosen before Load): Participants > Add
    ''' People to Duties Method 1, All People shown and each input line's person added ("+ Family" after a name ticks Add '& Family'); Roster > Build Dates, today built as a
    ''' single date; Participants > Add Teams to Duties, the last line's team (name|people[|outside NAME]) typed with Enter, chosen and its
    ''' people added (its members printed), and an outside person made its leader. Each window closed by its own button.
    ''' </summary>
    Public Sub Teams(lines As String())
        Dim form = Opened(Of Rosters)()
        If lines(0).StartsWith("event:") Then Choose(form.Project, form.Project.FindStringExact(lines(0).Substring(6))) : lines = lines.Skip(1).ToArray() ' another event chosen before Load
        team = lines
        Press(form.ToolStripButton_Load)
        Press(form.ToolStripMenuItem_Add_Participants)
        Press(form.BuildRosterDatesToolStripMenuItem_Build_Dates)
        Press(form.ToolStripMenuItem_Add_Teams)
    End Sub

    ''' <summary>The roster loaded, Participants > Set Associations (its first duty's first person chosen as it opens).</summary>
    Public Sub Associations()
        Press(Opened(Of Rosters)().ToolStripButton_Load)
        Press(Opened(Of Rosters)().ToolStripMenuItem_Set_Associations)
    End Sub

    ''' <summary>
    ''' Set Associations, once active: Current Event, then All Events clicked, the Associate Where Possible list printed each time;
    ''' then for Associate Where Possible, then Never Associate: All Events clicked, its tab chosen and its first person ticked, Associations
    ''' Only clicked and the ticked people of both lists printed, and the tick taken off there; then Close.
    ''' </summary>
    Private Sub Association(window As Roster_Association)
        Press(window.Current_event) ' by its circle and text: under Mono its AutoSize box reaches under All Events' box, as that one under Associations Only's
        Say("EVENT " & String.Join("|", window.do_a.Items.Cast(Of Object)))
        Press(window.All_event)
        Say("ALL " & String.Join("|", window.do_a.Items.Cast(Of Object)))
        For Each page In {window.TabPage8, window.TabPage6}
            Dim list = page.Controls.OfType(Of CheckedListBox)().First()
            Press(window.All_event)
            Click_On(window.TabControl1, page)
            Choose(list, 0)
            Tick(list, Function(name) True)
            Click_On(window.Asssociation_only)
            Say("ONLY " & String.Join("|", window.do_a.CheckedItems.Cast(Of Object)) & " / NEVER " & String.Join("|", window.dont_a.CheckedItems.Cast(Of Object)))
            Choose(list, 0)
            Tick(list, Function(name) False)
        Next
        Press(window.ToolStripButton_Close)
    End Sub

    Private Function Find(list As ListBox, name As String) As Integer
        Return list.Items.Cast(Of Object).ToList().FindIndex(Function(i) i.ToString().Trim() = name)
    End Function

    Private Sub Participants(window As Roster_Add_Participants1)
        Click_On(window.All_people)
        For Each person In team.Take(team.Length - 1)
            Dim name = person.Replace(" + Family", "")
            Choose(window.People, Find(window.People, name))
            Click_On(window.btn_add_people)
            If name <> person Then Choose(window.Available_people, Find(window.Available_people, name)) : Click_On(window.add_family)
        Next
        Press(window.ToolStripButton_Close)
    End Sub

    Private Sub Dates(window As Roster_Build_Dates)
        Click_On(window.TabControl1, window.TabPage6)
        Reply = "Yes"
        Click_On(window.btn_Build)
        Reply = "No"
        Click_On(window.Btn_Close)
    End Sub

    Private Sub Team_Setup(window As Roster_Add_Teams)
        Dim members = team.Last().Split("|"c)
        Type_In(window.Team_name, members(0))
        Venue_Steps.Key(window.Team_name, Keys.Enter)
        Choose(window.team_list, 0)
        For Each person In members.Skip(1).Where(Function(p) Not p.StartsWith("outside "))
            Choose(window.People_Teams, Find(window.People_Teams, person))
            Click_On(window.btn_add_people)
        Next
        Say("TEAM " & window.members_label.Text & ": " & String.Join("|", window.teams_attached.Items.Cast(Of Object)))
        Dim outside = members.FirstOrDefault(Function(p) p.StartsWith("outside ")) ' Leader, Outside Person (the name searched and picked), Save
        If outside IsNot Nothing Then Registry_Steps.Link_To(outside.Substring(8)) : Press(window.ToolStripButton_Leader)
        Press(window.ToolStripButton_Close)
    End Sub

    Private Sub Reminder(dialog As Email_Reminder)
        Tick(dialog.Project, Function(name) name.StartsWith("Sunday Service")) ' where a user reaches them (Use_Steps)
        Tick(dialog.Duty, Function(name) name.EndsWith("Welcomers"))
        Choose(dialog.start, 0)
        Pump(2)
        Say("SEND " & Rows(dialog, "Send_Email") & " / NONE " & Rows(dialog, "No_Email"))
        Press(dialog.Create_only)
        Type_In(dialog.Subject, mail(0))
        Type_In(dialog.Email_Text, mail(1))
        Press(dialog.Create_only)
        Pump(5)
        Press(dialog.ToolStripButton_Close)
    End Sub

    ''' <summary>
    ''' Roster settings (menu_List3 "Rosters", a dialog): each input line "event:NAME" or "duty:NAME" typed into the event
    ''' or duty entry and Enter pressed (an empty name too); "tick:EVENT|DUTY|MAX" ticks the duty for the event and
    ''' sets its maximum people; "untick:EVENT|DUTY" unticks it, its caution answered Yes. Prints the lists, then closes
    ''' the dialog, which saves them.
    ''' </summary>
    Public Function Answer(window As Form) As Boolean
        If Statistics_Answer(window) Then Return True
        If TypeOf window Is Email_Reminder_Create Then Return True ' it makes the emails in its Shown event and closes itself
        If TypeOf window Is Email_Reminder Then ' once loaded (its help message may be up)
            Dim reminder_window = CType(window, Email_Reminder)
            window.BeginInvoke(New MethodInvoker(Sub() When_Loaded(Function() reminder_window.Project.Items.Count > 0, Sub() Reminder(reminder_window))))
            Return True
        End If
        If TypeOf window Is Pre_Flight_Create_Roster Then Return True ' it builds the roster in its Shown event and closes itself
        If TypeOf window Is Roster_Auto_Build_Progress OrElse TypeOf window Is Email_Roster_Create Then Return True ' they work in their Shown event and end themselves
        If TypeOf window Is Roster_Add_Participants1 Then When_Active(window, Sub() Participants(CType(window, Roster_Add_Participants1))) : Return True
        If TypeOf window Is Roster_Build_Dates Then When_Active(window, Sub() Dates(CType(window, Roster_Build_Dates))) : Return True
        If TypeOf window Is Roster_Association Then When_Active(window, Sub() Association(CType(window, Roster_Association))) : Return True
        If TypeOf window Is Roster_Add_Teams Then When_Active(window, Sub() Team_Setup(CType(window, Roster_Add_Teams))) : Return True
        If TypeOf window Is Roster_Auto_Build_Options Then When_Active(window, Sub() Set_Options(CType(window, Roster_Auto_Build_Options))) : Return True
        If TypeOf window Is Roster_View_Options Then When_Active(window, Sub() View_Options(CType(window, Roster_View_Options))) : Return True
        If TypeOf window Is Roster_View_Person Then When_Active(window, Sub() Pick_Person(CType(window, Roster_View_Person))) : Return True
        If TypeOf window Is Roster_View_Edit Then When_Active(window, Sub() Cell_Edit(CType(window, Roster_View_Edit))) : Return True
        If TypeOf window Is Roster_View Then window.BeginInvoke(New MethodInvoker(Sub() View(CType(window, Roster_View)))) : Return True
        If TypeOf window Is Quick_Date Then window.BeginInvoke(New MethodInvoker(Sub() Quick_Report(CType(window, Quick_Date)))) : Return True
        If TypeOf window Is Pre_Flight_Birthday_Report Then When_Active(window, Sub() Press(CType(window, Pre_Flight_Birthday_Report).Btn_ok)) : Return True ' Quick Date's birth dates: Continue, which ends below the scaled window's client area
        If TypeOf window Is Pre_Flight_Roster_Team_Setup Then When_Active(window, Sub() Team_Members(CType(window, Pre_Flight_Roster_Team_Setup))) : Return True
        If TypeOf window Is Pre_Flight_Roster_Setup Then When_Active(window, Sub() Roster_Message(CType(window, Pre_Flight_Roster_Setup))) : Return True
        If TypeOf window Is Roster_Add_Teams_Leader Then
            Dim leader = CType(window, Roster_Add_Teams_Leader)
            When_Active(window, Sub()
                                    Press(leader.btn_Outside)
                                    Press(leader.btn_Save)
                                End Sub)
            Return True
        End If
        If TypeOf window Is Pre_Flight_Roster_Team_Setup_Members Then
            Dim members = CType(window, Pre_Flight_Roster_Team_Setup_Members)
            When_Active(window, Sub()
                                    Say("MEMBERS " & members.Team_Leader.Text.Replace(vbCr, "").Replace(vbLf, "/").Replace(ChrW(160), " ") & ": " & String.Join("|", members.Team_list.Items.Cast(Of Object)))
                                    Press(members.Btn_Close)
                                End Sub)
            Return True
        End If
        If TypeOf window Is Pre_Flight_Roster_Contact_Setup Then Return True ' worked by Pre_Flight each time it opens
        Dim save = TryCast(window, Pre_Flight_Roster_Setup_Save)
        If save IsNot Nothing Then
            When_Active(window, Sub()
                                    Type_In(save.save_name, "Phones")
                                    Press(save.btn_Save) ' its buttons end below the scaled window's client area
                                End Sub)
            Return True
        End If
        Dim load = TryCast(window, Pre_Flight_Roster_Setup_Load)
        If load IsNot Nothing Then
            When_Active(window, Sub()
                                    Choose(load.File_To_Load, 0)
                                    Press(load.btn_load) ' its buttons end below the scaled window's client area
                                End Sub)
            Return True
        End If
        If TypeOf window Is Roster_Auto_Build Then window.BeginInvoke(New MethodInvoker(Sub() Auto_Build(CType(window, Roster_Auto_Build)))) : Return True
        If TypeOf window Is Email_Roster Then window.BeginInvoke(New MethodInvoker(Sub() When_Loaded(Function() CType(window, Email_Roster).Project.Items.Count > 0, Sub() Send_Roster(CType(window, Email_Roster))))) : Return True
        If TypeOf window Is Roster_History Then window.BeginInvoke(New MethodInvoker(Sub() History(CType(window, Roster_History)))) : Return True
        If TypeOf window Is Email_Roster_Options Then window.BeginInvoke(New MethodInvoker(Sub() Press(CType(window, Email_Roster_Options).btn_Process))) : Return True
        If TypeOf window Is Pre_Flight_Roster_Church OrElse TypeOf window Is Preflight_Expired_Events OrElse TypeOf window Is Pre_Flight_Event_Duty Then window.BeginInvoke(New MethodInvoker(Sub() Pre_Flight(window))) : Return True
        If TypeOf window Is Roster_Comment Then
            Dim comment = CType(window, Roster_Comment)
            window.BeginInvoke(New MethodInvoker(Sub()
                                                     comment.comment.Text = mail(0)
                                                     comment.which_one_1.Checked = True
                                                     Press(comment.btn_Ok)
                                                 End Sub))
            Return True
        End If
        If TypeOf window Is Common_Edit_Notes Then
            Dim notes = CType(window, Common_Edit_Notes)
            window.BeginInvoke(New MethodInvoker(Sub()
                                                     Say("NOTES " & String.Join("|", notes.memo_Dates.Items.Cast(Of Object)) & " / " & notes.Text1.Text)
                                                     If mail IsNot Nothing Then notes.Text1.Text = mail(1)
                                                     Press(notes.Btn_Close)
                                                 End Sub))
            Return True
        End If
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
                        Case "untick"
                            setup.Roster_Project.SelectedIndex = find(setup.Roster_Project, part(1))
                            setup.Duties.SelectedIndex = find(setup.Duties, part(2))
                            Reply = "Yes"
                            setup.Duties.SetItemChecked(setup.Duties.SelectedIndex, False)
                            Reply = "No"
                    End Select
                Next
                Say("SETUP " & String.Join("|", setup.Roster_Project.Items.Cast(Of Object)) & " / " & String.Join("|", setup.Duties.Items.Cast(Of Object)))
                Press(setup.Btn_Close)
            End Sub))
        Return True
    End Function

    ''' <summary>
    ''' A report of the area's Reports list (Rosters or Child Safe): the node whose text is the first input line chosen
    ''' in the report tree and Process pressed; its pre-flight options dialog is answered (Answer), and the viewer's
    ''' pages are printed by Roll_Steps.
    ''' </summary>
    Public Sub Report(lines As String())
        Dim form As Form = Application.OpenForms.Cast(Of Form).Last(Function(f) TypeOf f Is Rosters OrElse TypeOf f Is ChildSafe)
        CType(form.Controls.Find("Item_list", True)(0), ListBox).SelectedIndex = 1
        Dim tree = CType(form.Controls.Find("Report_tree", True)(0), TreeView)
        Dim all As New List(Of TreeNode)
        Dim walk As Action(Of TreeNodeCollection) = Sub(nodes)
                                                        For Each n As TreeNode In nodes
                                                            all.Add(n) : walk(n.Nodes)
                                                        Next
                                                    End Sub
        walk(tree.Nodes)
        tree.SelectedNode = all.First(Function(n) n.Text = lines(0))
        options = lines.Skip(1).ToArray()
        Press(form.GetType().GetProperty("ToolStripButton_process", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).GetValue(form))
        Pump(5)
    End Sub

    Private options As String()

    ''' <summary>
    ''' Team Setup, once active: with "members" among the report's input lines, Display Team Members ticked (and with "event name" Include Roster Event name), each team ticked,
    ''' chosen and its Members shown (Answer prints them); then Close.
    ''' </summary>
    Private Sub Team_Members(window As Pre_Flight_Roster_Team_Setup)
        If options IsNot Nothing AndAlso options.Contains("members") Then
            Press(window.Display_team_members) ' by its box: Panel2's top edge covers only the bottom of its text
            If options.Contains("event name") Then Press(window.team_event) ' Include Roster Event name
            Tick(window.team_output, Function(team) True)
            For i = 0 To window.team_output.Items.Count - 1
                Choose(window.team_output, i)
                Press(window.btn_members)
            Next
        End If
        Press(window.Btn_Close)
    End Sub

    ''' <summary>Roster Setup, once active: the report's "message:TEXT" input line's text typed with Include Message ticked, and Right chosen; "surname first" chooses the name format Surname, Given Name; then Close.</summary>
    Private Sub Roster_Message(window As Pre_Flight_Roster_Setup)
        If options.Contains("surname first") Then Choose(window.Name_Format, 2)
        If options.Any(Function(o) o.StartsWith("message:")) Then
            Click_On(window.Include_comment)
            Type_In(window.message, options.First(Function(o) o.StartsWith("message:")).Substring(8))
            Click_On(window.O_Right)
        End If
        Press(window.Btn_Close)
    End Sub
    Private contact_step As Integer

    ''' <summary>
    ''' Phone Contact Setup, once active: first Enable ticked, Personal Mobile moved down, Family Phone unticked; then Reset, Enable and
    ''' Position Under Name; then its state printed (each number + if ticked); each time closed by its Close.
    ''' </summary>
    Private Sub Contact(window As Pre_Flight_Roster_Contact_Setup)
        If contact_step = 1 Then
            Click_On(window.Enabled_Contact)
            Choose(window.Order, 0)
            Click_On(window.btn_down)
            Tick(window.Order, Function(number) number <> "Family Phone")
        ElseIf contact_step = 2 Then
            Click_On(window.Btn_Reset)
            Click_On(window.Enabled_Contact)
            Press(window.Position_Under) ' the Contact Location box reaches past the scaled window's right edge
        Else
            Say("CONTACT " & window.Enabled_Contact.Checked & " " & String.Join("|", Enumerable.Range(0, window.Order.Items.Count).Select(Function(i) window.Order.Items(i).ToString() & If(window.Order.GetItemChecked(i), "+", "-"))) & " BESIDE " & window.Position_Beside.Checked)
        End If
        Press(window.Btn_Close)
    End Sub

    ''' <summary>
    ''' The pre-flight options of a report: Process pressed first with nothing chosen (the dialog refuses), then the
    ''' events ticked one after another, every duty and the whole date range (Church Roster), or the first compliance and event with
    ''' the days emptied, then those of the option line (Expiring Events), and Process pressed again. The event and
    ''' duty options (Absence ...): the first event ticked, its duties untagged and Process pressed (refused), then
    ''' the duties tagged again.
    ''' </summary>
    Private Sub Pre_Flight(window As Form)
        Dim process = Sub() Press(window.Controls.Find("btn_Process", True)(0))
        If TypeOf window Is Pre_Flight_Roster_Church AndAlso Rosters_Filters_Teams_Loaded = 0 Then ' its Shown still loads the setup windows: look again shortly
            Dim later As New Timer With {.Interval = 300}
            AddHandler later.Tick, Sub()
                                       later.Stop()
                                       Pre_Flight(window)
                                   End Sub
            later.Start()
            Return
        End If
        If TypeOf window Is Pre_Flight_Roster_Church Then
            Dim church = CType(window, Pre_Flight_Roster_Church)
            process()
            Tick(church.Project, Function(name) True) ' each event in turn
            For i As Integer = 0 To church.Duty.Items.Count - 1
                church.Duty.SetItemChecked(i, True)
            Next
            church.start.SelectedIndex = 0
            church.Finish.SelectedIndex = church.Finish.Items.Count - 1
            If options.Any(Function(o) o.StartsWith("message:") OrElse o = "surname first") Then Press(church.btn_Roster_Setup)
            Press(church.Btn_Team_Setup) ' closed by its own button; as Process, the row of buttons ends below the scaled window's client area
            For contact_step = 1 To 3 ' its phone contact order changed, the design saved; the order and dates changed, the design loaded; the order printed
                Dim phones = Global.SOLTEREL.My.MyProject.Forms.Pre_Flight_Roster_Contact_Setup
                When_Active(phones, Sub() Contact(phones)) ' the same dialog each time, which the host answers only once
                Press(church.Btn_Contact)
                If contact_step = 2 Then Choose(church.start, church.start.Items.Count - 1) : Choose(church.Finish, 0) ' the dates changed too before the Load
                If contact_step < 3 Then Press(If(contact_step = 1, church.Btn_Save, church.Btn_Load))
            Next
            Say("DATES " & church.start.SelectedIndex & " " & church.Finish.SelectedIndex)
            Say("PREFLIGHT " & String.Join("|", church.Duty.Items.Cast(Of Object)) & " / " & String.Join("|", church.start.Items.Cast(Of Object)))
        ElseIf TypeOf window Is Pre_Flight_Event_Duty Then
            Dim event_duty = CType(window, Pre_Flight_Event_Duty)
            event_duty.Project.SetItemChecked(0, True) ' ticks the event's duties too
            Press(event_duty.btn_untag)
            process()
            Press(event_duty.Btn_Tag)
            Say("PREFLIGHT " & String.Join("|", event_duty.Duty.Items.Cast(Of Object)))
            If TypeOf window Is Pre_Flight_Roster_Involvment Then ' its date range: Continue refused without it, then the earliest date to the latest
                Dim involvement = CType(window, Pre_Flight_Roster_Involvment)
                Click_On(involvement.btn_Process)
                Choose(involvement.start, involvement.start.Items.Count - 1)
                Choose(involvement.Finish, 0)
                Say("DATES " & String.Join("|", involvement.start.Items.Cast(Of Object)))
            End If
        Else
            Dim expired = CType(window, Preflight_Expired_Events)
            expired.Project.SelectedIndex = 0
            expired.event_in_1.SelectedIndex = 0
            expired.days_text_1.Text = ""
            process()
            expired.days_text_1.Text = options(0)
        End If
        process()
    End Sub

    ''' <summary>
    ''' Comments and memos: the roster loaded with no date chosen, Comment pressed (refused); then the first date and
    ''' duty chosen and Comment pressed again, the comment dialog given the first input line for the current duty;
    ''' then Notes pressed and the date's memo given the second input line. Prints the selected list (comments
    ''' first) and the date's notes as the dialog loads them back when Notes is pressed again.
    ''' </summary>
    Public Sub Notes(text As String())
        mail = text
        Dim form = Opened(Of Rosters)()
        Press(form.ToolStripButton_Load)
        form.Select_date.SelectedIndex = -1
        Press(form.btn_Comment)
        Pump(2)
        form.Select_date.SelectedIndex = 0
        form.Select_duty.SelectedIndex = 0
        Pump(2)
        Press(form.btn_Comment)
        Pump(2)
        Say("SELECTED " & String.Join("|", form.selected_people.Items.Cast(Of Object)))
        Press(form.Btn_Date_Notes)
        Pump(2)
        mail = Nothing
        Press(form.Btn_Date_Notes)
        Pump(2)
    End Sub

    ''' <summary>A click on a button or tool button, as the user gives it (PerformClick needs a focused window on Mono).</summary>
    Public Sub Press(item As Object)
        item.GetType().GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(item, {EventArgs.Empty})
    End Sub

    ''' <summary>People on Duty: the roster built by hand (Build), then People Assigned to Duties, the first report of the session.</summary>
    Public Sub Involvement(people As String())
        Build(people)
        Report({"People Assigned to Duties"})
    End Sub

    ''' <summary>Statistics: the roster built by hand (Build), the first person rostered on chosen and Statisitics pressed.</summary>
    Public Sub Statistics(people As String())
        Build(people)
        Dim form = Opened(Of Rosters)()
        form.selected_people.SelectedIndex = 0
        Press(form.btn_stats)
    End Sub

    ''' <summary>
    ''' The Dashboard's Roster page after the roster is built by hand (Build): its first date chosen, the first input person
    ''' chosen among those rostered on, his statistics printed, then double-clicked for his roster information.
    ''' </summary>
    Public Sub Dashboard_Person(people As String())
        Dim board = Dashboard_Date(people)
        board.selected_people.SelectedIndex = board.selected_people.Items.Cast(Of Object).ToList().FindIndex(Function(i) i.ToString().Trim() = people(0))
        Pump(3)
        Say("DASHBOARD " & Rows(board, "Stats") & " / " & Rows(board, "attend"))
        GetType(Dashboard).GetMethod("selected_people_DoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(board, {board, EventArgs.Empty})
        Pump(3)
    End Sub

    ''' <summary>The roster built by hand (Build); then the Dashboard's Roster page, opened by its button, and its first date chosen.</summary>
    Private Function Dashboard_Date(people As String()) As Dashboard
        Build(people)
        Main_Menu_Activate_Program(41)
        Pump(10)
        Dim board = Opened(Of Dashboard)()
        Click_On(board.Menu8) ' the Roster page's button, where a user reaches it
        Pump(5)
        board.Select_date.SelectedIndex = 0 ' the date built, as Build takes the first
        Pump(3)
        Return board
    End Function

    ''' <summary>The Dashboard's Roster page after the roster is built by hand (Dashboard_Date), its date double-clicked for the Roster for that date.</summary>
    Public Sub Dashboard_Day(people As String())
        Dim board = Dashboard_Date(people)
        GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(board.Select_date, {EventArgs.Empty})
        Pump(3)
    End Sub

    ''' <summary>A grid's rows, each its cells joined by ";".</summary>
    Private Function Rows(window As Form, grid As String) As String
        Return String.Join("|", CType(window.Controls.Find(grid, True)(0), DataGridView).Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join(";", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value))))
    End Function

    ''' <summary>The statistics windows: their grids printed once they have run, then closed by their own button.</summary>
    Private Function Statistics_Answer(window As Form) As Boolean
        If TypeOf window Is Roster_Statisics Then
            window.BeginInvoke(New MethodInvoker(Sub()
                                                     Say("STATISTICS " & Rows(window, "Stats") & " / " & Rows(window, "attend"))
                                                     Press(CType(window, Roster_Statisics).Btn_Close)
                                                 End Sub))
            Return True
        End If
        Dim day = TryCast(window, Dashboard_Roster_Day)
        If day IsNot Nothing Then ' each row's cells, and "cut" where its row is lower than its text's lines
            When_Active(day, Sub()
                                 Say("DAY " & String.Join("|", day.Day_Grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value & ";" & CStr(r.Cells(1).Value).Replace(vbCrLf, "+") &
                                     If(day.Day_Grid.GetCellDisplayRectangle(1, r.Index, False).Height < TextRenderer.MeasureText(CStr(r.Cells(1).Value), r.Cells(1).InheritedStyle.Font).Height, " cut", ""))))
                                 Press(day.btn_button)
                             End Sub)
            Return True
        End If
        If Not TypeOf window Is Dashboard_Roster_Person Then Return False
        window.BeginInvoke(New MethodInvoker(Sub()
                                                 Say("PERSON " & Rows(window, "Roster_Details") & " / " & Rows(window, "Associations"))
                                                 Press(CType(window, Dashboard_Roster_Person).btn_button)
                                             End Sub))
        Return True
    End Function
End Module
