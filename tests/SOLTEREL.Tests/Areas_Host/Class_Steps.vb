Imports SOLTEREL

''' <summary>The steps of the classroom jobs (Classroom Manager setup, linking students to classes and pickups, signing in and out by PIN, teachers, the PIN and pickup id managers, reports).</summary>
Module Class_Steps
    Public Input As String() = {}

    ''' <summary>Clicks a button as the mouse does (PerformClick does nothing here for a button Mono can't select).</summary>
    Public Sub Press(button As Button)
        GetType(Button).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(button, {EventArgs.Empty})
    End Sub

    Private Function Pick(list As ListBox, text As String) As Integer
        Return list.Items.Cast(Of Object).ToList().FindIndex(Function(i) i.ToString().Contains(text))
    End Function

    ''' <summary>
    ''' Setup: a department (input line 1: name|classes split by commas|password) added with its classes; Close first
    ''' without the password to view PINs (the code asks for it), then with it, which saves.
    ''' </summary>
    Public Sub Setup(form As Class_Room_Manager_Setup)
        Dim d = Input(0).Split("|"c)
        form.Department_In.Text = d(0) : Venue_Steps.Key(form.Department_In, Keys.Enter)
        form.Department.SelectedIndex = 0
        For Each name In d(1).Split(","c)
            form.Class_in.Text = name : Venue_Steps.Key(form.Class_in, Keys.Enter)
        Next
        Say("SETUP " & String.Join("|", form.Department.Items.Cast(Of Object)) & ": " & String.Join("|", form.Class_G.Items.Cast(Of Object)))
        form.Btn_Close.PerformClick()
        form.Admin_password.Text = d(2)
        form.Btn_Close.PerformClick()
    End Sub

    ''' <summary>
    ''' Link: Create Link with no student chosen (the code refuses), then each input line (student|class|pickup person, either
    ''' a visitor "(v)" made with New Visitor, and an alert: Medical or Custody_Alert) chosen in the lists and linked with
    ''' Create Link; the alert ticked in the linked student's Properties.
    ''' </summary>
    Public Sub Link(form As Link_B_Student_Class_Pickup)
        Click_On(form.Btn_Create_Link)
        Click_On(form.Dont_Exit) ' the window stays open for the next link
        Choose(form.Department, 0)
        For Each line In Input ' each list reached on its step's tab, as a user reaches it (Use_Steps)
            Dim l = line.Split("|"c)
            If l(0).EndsWith(" (v)") Then ' a visiting student (surname given (v)), made with New Visitor, which chooses it
                visiting = l(0).Split(" "c)
                Click_On(form.Student_Tab, form.TabPage5)
                Click_On(form.btn_Student_Add)
            Else
                Click_On(form.Student_Tab, form.TabPage4)
                Choose(form.Student_DB, Pick(form.Student_DB, l(0)))
            End If
            Pump(2)
            Click_On(form.Class_Tab, form.TabPage6)
            Tick(form.Class_Attach, Function(item) item = l(1))
            If l(2).EndsWith(" (v)") Then ' a visiting pickup person, made with that tab's New Visitor, which ticks it
                visiting = l(2).Split(" "c)
                Click_On(form.Pickup_Tab, form.TabPage3)
                Click_On(form.Btn_Visitor_Add)
            Else
                Click_On(form.Pickup_Tab, form.TabPage2)
                Tick(form.Pickup_PC, Function(item) item.Contains(l(2)))
            End If
            Say("LINK " & line)
            Click_On(form.Btn_Create_Link)
            Pump(2)
            If l.Length < 4 Then Continue For
            alert = l(3)
            Click_On(form.Student_Tab, form.TabPage8)
            Choose(form.Link_files, Pick(form.Link_files, l(0)))
            Click_On(form.Btn_All_Link_Filters)
            Pump(2)
        Next
        Say("LINKED " & String.Join("|", form.Link_files.Items.Cast(Of Object)))
        Press(form.Btn_Close)
        If Not form.IsDisposed Then form.DialogResult = DialogResult.Cancel ' Mono's modal loop goes on after this Close
    End Sub

    Private alert As String

    Public Visits As Boolean ' the Link window's visitors step, not the link step
    Private visiting As String() ' the visitor a New Visitor window makes: surname, given name

    ''' <summary>
    ''' The Link window's visitors. A visiting student made with New Visitor (input line 1: surname|given name),
    ''' opened by a double-click on it in the list and deleted (Yes); a visiting pickup person (line 2) made with its New
    ''' Visitor, opened by Properties and deleted. Then each other properties button, a line of its list chosen first: All
    ''' Families' pickup John, the student Mary (her classes printed), her family's pickup John, the first class in Classes
    ''' and in Class List.
    ''' </summary>
    Public Sub Visitors(form As Link_B_Student_Class_Pickup)
        Choose(form.Department, 0)
        Click_On(form.Student_Tab, form.TabPage5)
        visiting = Input(0).Split("|"c)
        Click_On(form.btn_Student_Add)
        Say("VISITING " & String.Join("|", form.Student_Visitor.Items.Cast(Of Object)))
        Choose(form.Student_Visitor, Pick(form.Student_Visitor, visiting(0)))
        GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form.Student_Visitor, {EventArgs.Empty})
        Reply = "Yes"
        Click_On(form.btn_Student_Visitor_Delete)
        Reply = "No"
        Say("VISITING " & String.Join("|", form.Student_Visitor.Items.Cast(Of Object)))
        Click_On(form.Pickup_Tab, form.TabPage3)
        visiting = Input(1).Split("|"c)
        Click_On(form.Btn_Visitor_Add)
        Say("PICKUP VISITING " & String.Join("|", form.Pickup_Visitor.Items.Cast(Of Object)) & " TICKED " & String.Join("|", form.Pickup_Visitor.CheckedItems.Cast(Of Object)))
        Choose(form.Pickup_Visitor, Pick(form.Pickup_Visitor, visiting(0)))
        Click_On(form.Btn_Visitor_Properties)
        Reply = "Yes"
        Click_On(form.Btn_Visitor_Delete)
        Reply = "No"
        Say("PICKUP VISITING " & String.Join("|", form.Pickup_Visitor.Items.Cast(Of Object)))
        Click_On(form.Pickup_Tab, form.TabPage2)
        Choose(form.Pickup_PC, Pick(form.Pickup_PC, "John"))
        Click_On(form.Btn_Pickup_From_DB)
        Click_On(form.Student_Tab, form.TabPage4)
        Choose(form.Student_DB, Pick(form.Student_DB, "Mary"))
        Pump(2)
        Say("CLASSES " & String.Join("|", form.Class_Attach.CheckedItems.Cast(Of Object))) ' her classes, ticked again on her choice
        Click_On(form.btn_Student_Properties)
        Click_On(form.Pickup_Tab, form.TabPage1)
        Choose(form.Pickup_Family_File, Pick(form.Pickup_Family_File, "John"))
        Click_On(form.Btn_Family_File_Pickup_Properties)
        Click_On(form.Class_Tab, form.TabPage6)
        Choose(form.Class_Attach, 0)
        Click_On(form.Btn_Class_Properties)
        Click_On(form.Class_Tab, form.TabPage7)
        Choose(form.Class_List, 0)
        Click_On(form.Btn_Class_Properties2)
        Press(form.Btn_Close)
        If Not form.IsDisposed Then form.DialogResult = DialogResult.Cancel ' Mono's modal loop goes on after this Close
    End Sub

    Private in_properties As String ' the button a Participation line presses in the properties window it opens

    ''' <summary>A visitor's window (student or pickup person): a new one's names typed and Create pressed; the Participation line's button pressed (Yes); its heading printed; then Close.</summary>
    Private Sub Visitor(form As Form)
        Dim find = Function(name As String) form.Controls.Find(name, True)(0)
        If find("btn_Create").Enabled Then
            Type_In(find("Surname_In"), visiting(0))
            Type_In(find("Given_In"), visiting(1))
            Click_On(find("btn_Create"))
            Pump(2)
        End If
        If in_properties IsNot Nothing Then Reply = "Yes" : Click_On(find(in_properties)) : Reply = "No"
        Say("VISITOR " & find("Details_Label").Text)
        Press(CType(find("Btn_Close"), Button)) ' its lowest pixels are cut off by the window's edge here; a user clicks the rest
        If Not form.IsDisposed Then form.DialogResult = DialogResult.Cancel
    End Sub

    ''' <summary>A student's properties: the alert ticked, then Close, which saves.</summary>
    Private Sub Alerts(form As Property_Student_OnLine)
        Click_On(form.Controls.Find(alert, True)(0))
        Say("ALERT " & form.Details_Label.Text & " " & alert)
        Press(form.Btn_Close)
        If Not form.IsDisposed Then form.DialogResult = DialogResult.Cancel
    End Sub

    Private family As String()

    ''' <summary>Add a Family, once for each input line (surname|adult|child|family email[|map number]), typed in its pre fill; then the Editor's Save and Close.</summary>
    Public Sub Families(lines As String())
        For Each line In lines
            family = line.Split("|"c)
            Main_Menu_Activate_Program(1)
            Pump(20)
            Dim editor = Opened(Of Editor)()
            editor.Tool_Save.PerformClick() ' the line under the toolbar overlaps its buttons' lowest pixel here
            Pump(5)
            editor.Tool_Close.PerformClick()
            Pump(10)
        Next
    End Sub

    ''' <summary>The pre fill: the surname, the two names (the second answered No to "as an Adult") and the family email, then Add.</summary>
    Private Sub Pre_Fill(form As Editor_Pre_fill)
        Type_In(form.Surname, family(0))
        For Each name In {family(1), family(2)}
            Type_In(form.Enter_Name, name) : Venue_Steps.Key(form.Enter_Name, Keys.Enter)
            Pump(3)
        Next
        Type_In(form.Family_email, family(3))
        If family.Length > 4 Then Type_In(form.Residential_map, family(4)) ' the address's map number
        If family.Length > 5 Then Type_In(form.Residential_ref, family(5)) ' its map reference
        Press(form.btn_prefill) ' its lowest pixels are cut off by the window's edge here; a user clicks the rest
    End Sub

    ''' <summary>
    ''' Bulk Pickup Email: prints the recipients and those without an address for all classes, then for the first class
    ''' (All Classes unticked); Tag All, the subject (input line 1) and text (line 2) typed, Create only; prints the queued mail.
    ''' </summary>
    Private Sub Bulk(form As Bulk_Pickup_Email)
        For Each all In {True, False}
            If Not all Then Click_On(form.All_Class) : Pump(2)
            Say("RECIPIENTS " & form.All_Class.Checked & " " & Rows(form.Send_Email_Grid, 1, 2, 3) & " MISSING " & String.Join("|", form.Pickups_Missing.Items.Cast(Of Object)))
        Next
        Click_On(form.btn_tag)
        Type_In(form.Subject, Input(0))
        Type_In(form.Email_Text, Input(1))
        Click_On(form.ToolStripDropDownButton1, form.Create_only)
        Pump(5)
        Email_Steps.Say_Queued()
        Click_On(form.ToolStripButton_Close)
        If Not form.IsDisposed Then form.DialogResult = DialogResult.Cancel
    End Sub

    Private pins As Integer

    ''' <summary>
    ''' Sign in: the Sign In / Out window loaded for a new date with all classes; Sign In / Out pressed; each input line a
    ''' PIN typed by the pickup person (the last one right), the pickup's students ticked and accepted; then the
    ''' PIN window closed, the times read back from the window's list and saved.
    ''' </summary>
    Private Sub Load_Settings(form As Sign_In_Out_Load_Settings)
        form.Add_Record.Checked = True
        If Sign_Date IsNot Nothing Then form.add_date.Value = Date.Parse(Sign_Date)
        form.All_Class.Checked = True
        Press(form.Btn_Load)
    End Sub

    Public Sign_Date As String ' the new date of "signin on" (yyyy-MM-dd), or Nothing: the picker's own, today

    ''' <summary>Manage > Delete Data > Students Sign In / Out Records: the date of input line 1 chosen, Delete and Yes; then Close.</summary>
    Private Sub Delete_Date(form As Manage_Delete_Sign_In_Out_Records)
        Choose(form.Old_Record, Pick(form.Old_Record, Input(0)))
        Reply = "Yes"
        Press(form.Btn_Load) ' its lowest pixels are cut off by the window's edge here; a user clicks the rest
        Reply = "No"
        Press(form.Btn_Close)
    End Sub

    Private Sub Signing(form As A_Sign_In)
        Say("SIGN LIST " & Rows(form.Students, 0))
        form.ToolStripButton_Sign.PerformClick()
        Say("SIGNED " & Rows(form.Students, 0, 2, 16))
        form.ToolStripButton_Save.PerformClick()
        form.Close()
        If Not form.IsDisposed Then form.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub Pin(form As E_Sign_PIN_Pickup)
        If pins >= Input.Length Then Press(form.Btn_Close)
        Do While pins < Input.Length AndAlso form.Visible
            If Input(pins).StartsWith("out ") Then form.Opn_out.Checked = True ' pickup (sign out) chosen in the window
            form.Pin_Text.Text = Input(pins).Replace("out ", "")
            pins += 1
            Say("PIN " & form.Pin_Text.Text)
            Venue_Steps.Key(form.Pin_Text, Keys.Enter)
        Loop
        If Not form.IsDisposed Then form.DialogResult = DialogResult.Cancel ' Mono's modal loop goes on after its Close
    End Sub

    ''' <summary>Ticks the students listed for the pickup person and commits them (in pickup mode first with none ticked, which the code refuses), until the PIN window is closed.</summary>
    Private Sub Pickup(form As B_Sign_Control)
        Do While form.Students.Rows.Count > 0 AndAlso Not form.IsDisposed
            Say("PICKUP " & form.Label_Mode.Text & " " & Rows(form.Students, 1, 2))
            If form.Pickup_Mode = 2 Then
                form.Students.Rows(0).Cells(0).Value = False
                Press(form.btn_Accept)
            End If
            For Each row As DataGridViewRow In form.Students.Rows
                row.Cells(0).Value = True
            Next
            Press(form.btn_Accept)
        Loop
    End Sub

    Private report_class As String ' the class a report is run for (the report step's input line 2), or Nothing: all classes
    Private department As String ' the department a report or load is run for (the report step's input line 3), or Nothing: as the window opens

    ''' <summary>Classroom reports: the report at the input line's path (group/folder/report) chosen in the area's report tree and run with Process.</summary>
    Public Sub Report()
        report_class = Input.ElementAtOrDefault(1)
        department = Input.ElementAtOrDefault(2)
        Dim form = Opened(Of Class_Room_Manager)()
        form.Report_tree.Handle.ToString() ' the tree's window, as its tab makes it when shown (Mono raises AfterSelect only for a tree with one)
        Dim nodes = form.Report_tree.Nodes
        Dim node As TreeNode = Nothing
        For Each name In System.Text.RegularExpressions.Regex.Split(Input(0), "(?<! )/(?! )") ' a name such as "Teacher / Student" keeps its spaced slash
            node = nodes.Cast(Of TreeNode).First(Function(n) n.Text = name)
            nodes = node.Nodes
        Next
        form.Report_tree.SelectedNode = node
        Say("REPORT " & node.Name & " process " & form.ToolStripButton_Process.Enabled)
        form.ToolStripButton_Process.PerformClick()
        Pump(3)
    End Sub

    ''' <summary>The Classroom Manager's Load, its Load Students window answered with the department (input line 1) and all classes; prints the students listed.</summary>
    Public Sub Load()
        department = Input(0)
        Dim form = Opened(Of Class_Room_Manager)()
        form.ToolStripButton_Load.PerformClick() ' as the other toolbar steps: its lowest pixels lie under the TabControl here, a user clicks the rest
        Pump(3)
        Say("LOADED " & Rows(form.Students, 0))
    End Sub

    ''' <summary>
    ''' The teachers of a class: Manage > Teachers, its filter answered Teachers in a Class and Load (the list
    ''' printed, then Close); then the manager's Load for the department (input line 1), the student of line 2 chosen and Class
    ''' Teacher pressed (its list printed, then Close).
    ''' </summary>
    Public Sub Class_Teachers()
        listing = True
        Dim form = Opened(Of Class_Room_Manager)()
        form.ToolStripMenuItem3.PerformClick() ' as the other toolbar steps: the Manage button's lowest pixels lie under the TabControl here
        Pump(3)
        Load()
        form.Students.CurrentCell = form.Students.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(0).Value).Contains(Input(1))).Cells(0)
        Press(form.btn_Teachers) ' at the window's first size its lowest pixels lie outside the tab page; a user clicks the rest
        Pump(3)
    End Sub

    Private listing As Boolean ' the teachers of a class step

    ''' <summary>Create a Teacher, once for each input line (a person's name as listed; the first time Create is pressed with no one chosen, which the code refuses); in the teacher's properties, Classes links the teacher to a class.</summary>
    Public Sub Teachers()
        For Each name In Input
            Dim wait As New Timer With {.Interval = 300} ' the window is shown again for each (the host answers a window once)
            AddHandler wait.Tick, Sub()
                                      Dim window = Opened(Of Property_Teacher_Add)()
                                      If window Is Nothing OrElse Not window.Visible Then Return
                                      wait.Stop()
                                      Teacher(window)
                                  End Sub
            wait.Start()
            Opened(Of Class_Room_Manager)().CtreateATeacherToolStripMenuItem.PerformClick()
            Pump(3)
        Next
    End Sub

    Private teachers_made As Integer

    Private Sub Teacher(form As Property_Teacher_Add)
        If teachers_made = 0 Then Press(form.btn_Create)
        form.People.SelectedIndex = form.People.FindStringExact(Input(teachers_made))
        teachers_made += 1
        Say("TEACHER " & form.People.Text)
        Press(form.btn_Create)
        If Not form.IsDisposed Then form.DialogResult = DialogResult.Cancel
    End Sub

    ''' <summary>The new teacher's classes: the first class of the list ticked, then Close, which saves.</summary>
    Private Sub Teacher_Classes(form As Property_Class_Teacher)
        form.Class_Attach.SetItemChecked(0, True)
        Say("CLASSES " & form.pickup_label.Text & ": " & String.Join("|", form.Class_Attach.CheckedItems.Cast(Of Object)))
        Press(form.Btn_Close)
        If Not form.IsDisposed Then form.DialogResult = DialogResult.Cancel
    End Sub

    ''' <summary>The admin password (input line 1: a wrong one, then the right one) typed and Unlock pressed.</summary>
    Private Sub Password(form As Sign_Admin_Password)
        For Each typed In Input(0).Split("|"c)
            If form.IsDisposed Then Exit For
            form.Password_enter.Text = typed
            Say("PASSWORD " & typed)
            Press(form.Btn_Unlock)
        Next
    End Sub

    ''' <summary>The classes a report or load covers: the step's department chosen, Load first with no class chosen (the code refuses), then with the report step's class ticked, or all classes; a class report's students and teachers included.</summary>
    Private Sub Classes(form As Pre_Flight_Class2_Common)
        If department IsNot Nothing Then Choose(form.Department, form.Department.FindStringExact(department))
        form.All_Class.Checked = False
        If TypeOf form Is Pre_Flight_Class_Common Then Click_On(CType(form, Pre_Flight_Class_Common).Include_Students) : Click_On(CType(form, Pre_Flight_Class_Common).Include_Teachers)
        Press(form.Btn_Load)
        If report_class IsNot Nothing Then Tick(form.Class_Active, Function(item) item = report_class) Else form.All_Class.Checked = True
        Press(form.Btn_Load)
    End Sub

    ''' <summary>
    ''' P.I.N. or pickup id records: prints the pickup people and their PINs (ids); each input line after the first
    ''' (name|new PIN or id) typed into that cell as a user edits it; then Close, which saves.
    ''' </summary>
    Private Sub Pickup_Records(form As Form, grid As DataGridView, close As Button)
        Say("PINS " & Rows(grid, 2, 1))
        For Each line In Input.Skip(1)
            Dim l = line.Split("|"c)
            Dim row = grid.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(2).Value).Contains(l(0)))
            grid.CurrentCell = row.Cells(1)
            grid.BeginEdit(True)
            grid.EditingControl.Text = l(1) ' typed into the cell's editing box
            grid.EndEdit()
        Next
        Press(close)
        If Not form.IsDisposed Then form.DialogResult = DialogResult.Cancel
    End Sub

    Private Function Rows(grid As DataGridView, ParamArray cells As Integer()) As String
        Return String.Join("|", grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join(" ", cells.Select(Function(c) r.Cells(c).Value))))
    End Function

    ''' <summary>
    ''' Manage > Class Student Participation: the students it lists as it opens (View All ticked) printed; View All
    ''' unticked and the class of input line 1 chosen, the students printed again; then Close. Before that, each
    ''' later line's student (student[|alert box or button to click[|button then pressed (Yes) in the properties window
    ''' it opens, the panel printed after]]) chosen, its alerts printed, then the box clicked. Input line 1 "title bar":
    ''' closed by its title bar after the lines.
    ''' </summary>
    Private Sub Participation(form As Manage_Class_By_Class)
        Say("PARTICIPATION " & form.All_Class.Checked & " " & String.Join("|", form.Student.Items.Cast(Of Object)))
        For Each line In Input.Skip(1)
            Dim l = line.Split("|"c)
            Choose(form.Student, Pick(form.Student, l(0)))
            Say("ALERTS " & form.Student.Text & " Medical " & form.medical.Checked & " Custody " & form.Custody_Alert.Checked)
            in_properties = If(l.Length > 2, l(2), Nothing)
            If l.Length > 1 Then Click_On(form.Controls.Find(l(1), True)(0))
            If l.Length > 2 Then Say("PANEL " & form.Student.SelectedIndex & " Custody " & form.Custody_Alert.Checked & " Protection " & form.Protection.Checked & " Violence " & form.Violence.Checked)
            in_properties = Nothing
        Next
        If Input(0) = "title bar" Then form.Close() : Return
        Click_On(form.All_Class)
        Choose(form.Class_Active, form.Class_Active.FindStringExact(Input(0)))
        Say("PARTICIPATION " & form.Class_Active.Text & " " & String.Join("|", form.Student.Items.Cast(Of Object)))
        Press(form.Btn_Close)
        If Not form.IsDisposed Then form.DialogResult = DialogResult.Cancel ' Mono's modal loop goes on after its Close
    End Sub

    Private cancel_load As Boolean ' the Sign In / Out load options cancelled

    ''' <summary>Sign In/Out pressed twice, its load options cancelled each time.</summary>
    Public Sub Sign_In_Cancelled()
        cancel_load = True
        For i As Integer = 1 To 2
            Dim wait As New Timer With {.Interval = 300} ' the options window is shown again (the host answers a window once)
            AddHandler wait.Tick, Sub()
                                      Dim window = Opened(Of Sign_In_Out_Load_Settings)()
                                      If window Is Nothing OrElse Not window.Visible OrElse Not Ready(window) Then Return
                                      wait.Stop()
                                      Say("LOAD OPTIONS cancelled")
                                      Press(window.btn_Cancel)
                                  End Sub
            wait.Start()
            Opened(Of Class_Room_Manager)().ToolStripButton_Sign_In_Out.PerformClick() ' as the signin step: its lowest pixels lie under the TabControl here
            Pump(5)
        Next
    End Sub

    ''' <summary>Manage > Pickups: the visiting pickup person of input line 1 chosen and Move To Church DB pressed; then Close.</summary>
    Private Sub Move_Pickup(form As Manage_Pickup)
        Choose(form.Pickup, Pick(form.Pickup, Input(0)))
        Press(form.btn_Move_To_DB) ' its lowest pixels are cut off by the window's edge here; a user clicks the rest
        Press(form.Btn_Close)
        If Not form.IsDisposed Then form.DialogResult = DialogResult.Cancel ' Mono's modal loop goes on after its Close
    End Sub

    ''' <summary>The move's window: the families it offers printed, the one of input line 2 chosen and Move To Church DB pressed (its confirmation OK).</summary>
    Private Sub Move_Into(form As Move_Pickup_To_Church_DB)
        Say("FAMILIES " & String.Join("|", form.Available_members.Items.Cast(Of Object)))
        Choose(form.Available_members, Pick(form.Available_members, Input(1)))
        Reply = "OK"
        Click_On(form.btn_Move_To_DB)
        Reply = "No"
        If form.IsDisposed Then Return
        Press(form.Btn_Close)
        If Not form.IsDisposed Then form.DialogResult = DialogResult.Cancel
    End Sub

    ''' <summary>Manage > Students: the visiting student of input line 1 chosen and Move To Church DB pressed; then Close.</summary>
    Private Sub Move_Student(form As Manage_Student)
        Choose(form.Student, Pick(form.Student, Input(0)))
        Press(form.btn_Move_To_DB)
        If Not form.IsDisposed Then Press(form.Btn_Close)
        If Not form.IsDisposed Then form.DialogResult = DialogResult.Cancel ' Mono's modal loop goes on after its Close
    End Sub

    ''' <summary>The student move's window: the family of input line 2 chosen and Move To Church DB pressed (its confirmation OK).</summary>
    Private Sub Move_Student_Into(form As Move_Student_To_Church_DB)
        Choose(form.Available_members, Pick(form.Available_members, Input(1)))
        Reply = "OK"
        Click_On(form.btn_Move_To_DB)
        Reply = "No"
        If form.IsDisposed Then Return
        Press(form.Btn_Close)
        If Not form.IsDisposed Then form.DialogResult = DialogResult.Cancel
    End Sub

    Private ReadOnly seen As New List(Of Form) ' the dialogs in the order they opened

    ''' <summary>Runs a step once <paramref name="window"/> is the top dialog (those opened after it, as by its Shown, are gone).</summary>
    Public Sub Later(window As Form, work As Action, Optional ready As Func(Of Boolean) = Nothing)
        Dim wait As New Timer With {.Interval = 300}, ticks As Integer
        AddHandler wait.Tick, Sub()
                                  If seen.Skip(seen.LastIndexOf(window) + 1).Any(Function(f) f.Visible AndAlso Not f.IsDisposed) Then Return
                                  ticks += 1
                                  If ready IsNot Nothing AndAlso Not ready() AndAlso ticks < 30 Then Return
                                  wait.Stop()
                                  work()
                              End Sub
        wait.Start()
    End Sub

    Public Function Answer(window As Form) As Boolean
        seen.Add(window)
        If TypeOf window Is Class_Room_Manager_Setup Then
            ' its information dialog (shown from Shown while no department exists) is answered first, as a user does
            Later(window, Sub() Setup(CType(window, Class_Room_Manager_Setup)), Function() seen.Any(Function(f) TypeOf f Is Class_Room_Entry_Info))
        ElseIf TypeOf window Is Link_B_Student_Class_Pickup Then
            Dim link_window = CType(window, Link_B_Student_Class_Pickup)
            Later(window, Sub() If Lists Then Class_List(link_window) Else If Visits Then Visitors(link_window) Else Link(link_window), Function() link_window.Student_DB.Items.Count > 0)
        ElseIf TypeOf window Is Editor_Pre_fill AndAlso family IsNot Nothing Then ' its own families step's; Family_Steps types in the Editor
            Later(window, Sub() Pre_Fill(CType(window, Editor_Pre_fill)))
        ElseIf TypeOf window Is Property_Student_OnLine AndAlso alert IsNot Nothing Then
            Later(window, Sub() Alerts(CType(window, Property_Student_OnLine)))
        ElseIf TypeOf window Is Property_Student_OffLine OrElse TypeOf window Is Property_Pickup_Offline Then
            Later(window, Sub() Visitor(window))
        ElseIf Visits AndAlso TypeOf window Is Property_Pickup_Online Then ' a pickup person's properties: the students they pick up
            Later(window, Sub()
                              Say("PICKS UP " & String.Join("|", CType(window, Property_Pickup_Online).Student.Items.Cast(Of Object)))
                              Press(CType(window, Property_Pickup_Online).Btn_Close)
                              If Not window.IsDisposed Then window.DialogResult = DialogResult.Cancel
                          End Sub)
        ElseIf listing AndAlso TypeOf window Is Manage_Teacher_Filter Then
            Later(window, Sub()
                              Click_On(CType(window, Manage_Teacher_Filter).Filter_1)
                              Press(CType(window, Manage_Teacher_Filter).Btn_Load)
                          End Sub)
        ElseIf listing AndAlso TypeOf window Is Manage_Teacher Then
            Later(window, Sub()
                              Dim teachers = CType(window, Manage_Teacher)
                              Say("TEACHERS " & teachers.Label_Teacher.Text & ": " & String.Join("|", teachers.Teacher.Items.Cast(Of Object)))
                              Press(teachers.Btn_Close)
                          End Sub)
        ElseIf TypeOf window Is Manage_Teacher_In_Class Then
            Later(window, Sub()
                              Dim teachers = CType(window, Manage_Teacher_In_Class)
                              Say("CLASS TEACHERS " & teachers.Details_Label.Text & ": " & String.Join("|", teachers.Teacher.Items.Cast(Of Object)))
                              Press(teachers.Btn_Close)
                              If Not window.IsDisposed Then window.DialogResult = DialogResult.Cancel ' Mono's modal loop goes on after its Close
                          End Sub)
        ElseIf Visits AndAlso TypeOf window Is Manage_Teacher Then ' a class's properties, from the Link window
            Later(window, Sub() Press(CType(window, Manage_Teacher).Btn_Close))
        ElseIf TypeOf window Is Manage_Class_By_Class Then
            Later(window, Sub() Participation(CType(window, Manage_Class_By_Class)))
        ElseIf TypeOf window Is Bulk_Pickup_Email Then
            Dim bulk_window = CType(window, Bulk_Pickup_Email)
            Later(window, Sub() Bulk(bulk_window), Function() bulk_window.Send_Email_Grid.Rows.Count > 0)
        ElseIf TypeOf window Is Manage_Delete_Sign_In_Out_Records Then
            Later(window, Sub() Delete_Date(CType(window, Manage_Delete_Sign_In_Out_Records)))
        ElseIf TypeOf window Is Sign_In_Out_Load_Settings Then
            If Not cancel_load Then Later(window, Sub() Load_Settings(CType(window, Sign_In_Out_Load_Settings))) ' else the cancel step answers each showing
        ElseIf TypeOf window Is Manage_Pickup_Filters Then
            Later(window, Sub() Press(CType(window, Manage_Pickup_Filters).Btn_Load))
        ElseIf TypeOf window Is Manage_Pickup Then
            Dim pickups = CType(window, Manage_Pickup)
            Later(window, Sub() Move_Pickup(pickups), Function() pickups.Pickup.Items.Count > 0)
        ElseIf TypeOf window Is Move_Pickup_To_Church_DB Then
            Later(window, Sub() Move_Into(CType(window, Move_Pickup_To_Church_DB)))
        ElseIf TypeOf window Is Manage_Student_Filters Then
            Later(window, Sub() Press(CType(window, Manage_Student_Filters).Btn_Load))
        ElseIf TypeOf window Is Manage_Student Then
            Dim students = CType(window, Manage_Student)
            Later(window, Sub() Move_Student(students), Function() students.Student.Items.Count > 0)
        ElseIf TypeOf window Is Move_Student_To_Church_DB Then
            Later(window, Sub() Move_Student_Into(CType(window, Move_Student_To_Church_DB)))
        ElseIf TypeOf window Is A_Sign_In Then
            Dim list = CType(window, A_Sign_In)
            Later(window, Sub() Signing(list), Function() list.Students.Rows.Count > 0)
        ElseIf TypeOf window Is E_Sign_PIN_Pickup Then
            Later(window, Sub() Pin(CType(window, E_Sign_PIN_Pickup)))
        ElseIf TypeOf window Is B_Sign_Control Then
            Dim control = CType(window, B_Sign_Control)
            Later(window, Sub() Pickup(control), Function() control.Students.Rows.Count > 0)
        ElseIf TypeOf window Is Property_Teacher_Add Then ' the Teachers step answers each showing
        ElseIf TypeOf window Is Property_Teacher_Edit Then
            Later(window, Sub()
                              Press(CType(window, Property_Teacher_Edit).Btn_Class)
                              Press(CType(window, Property_Teacher_Edit).Btn_Close)
                              If Not window.IsDisposed Then window.DialogResult = DialogResult.Cancel ' Mono's modal loop goes on after its Close
                          End Sub)
        ElseIf TypeOf window Is Property_Class_Teacher Then
            Later(window, Sub() Teacher_Classes(CType(window, Property_Class_Teacher)))
        ElseIf TypeOf window Is Sign_Admin_Password Then
            Later(window, Sub() Password(CType(window, Sign_Admin_Password)))
        ElseIf TypeOf window Is Pre_Flight_Class2_Common Then
            Later(window, Sub() Classes(CType(window, Pre_Flight_Class2_Common)))
        ElseIf TypeOf window Is Pre_flight_Labels AndAlso Opened(Of Class_Room_Manager)() IsNot Nothing Then ' the first name tag, first position: Continue (Cancel where it refuses)
            Later(window, Sub()
                              Press(CType(window, Pre_flight_Labels).Btn_ok)
                              If window.Visible Then Press(CType(window, Pre_flight_Labels).Btn_Cancel)
                          End Sub)
        ElseIf TypeOf window Is Manage_Pin_Records Then
            Later(window, Sub() Pickup_Records(window, CType(window, Manage_Pin_Records).Pickups, CType(window, Manage_Pin_Records).Btn_Close))
        ElseIf TypeOf window Is Manage_PickupID_Records Then
            Later(window, Sub() Pickup_Records(window, CType(window, Manage_PickupID_Records).Pickups, CType(window, Manage_PickupID_Records).Btn_Close))
        ElseIf TypeOf window Is Pre_Flight_Pickups_1_Run OrElse TypeOf window Is Pre_Flight_Students_1_Run OrElse TypeOf window Is Pre_Flight_Teachers_1_Run OrElse TypeOf window Is Build_Master_Table_Progress OrElse TypeOf window Is Sign_In_Out_Load_Now OrElse TypeOf window Is Main_Menu_Load_Now OrElse TypeOf window Is Pickup_Plus_Bulk_Email_Create Then
            ' it closes itself once the list is built
        Else
            Return False
        End If
        Return True
    End Function

    ''' <summary>The main menu once the area has returned to it: the area's entry (Classroom Manager, 51; Child Safe, 7) chosen in its menu list and opened again, as a user does.</summary>
    Public Sub Menu_Back(entry As Integer)
        Dim menu As MainMenu = Global.SOLTEREL.My.MyProject.Forms.MainMenu
        Dim list = {menu.menu_List0, menu.menu_List1, menu.menu_List2, menu.menu_List3}.First(Function(l) l.Items.Cast(Of Common_ListItem.ItemData).Any(Function(i) i.Value1 = entry))
        Choose(list, list.Items.Cast(Of Common_ListItem.ItemData).ToList().FindIndex(Function(i) i.Value1 = entry))
        If Unusable(list) Is Nothing Then Messages_Steps.Menu_Entry(entry) : Pump(10)
        Say("MENU shown " & menu.Visible)
    End Sub

    Public Lists As Boolean ' the Link window's Class List step (with the visitors step's answers to the windows it opens)

    ''' <summary>
    ''' The Link window's Class List: the class (input line 1) chosen, its teachers and students printed, the
    ''' last of each opened by its properties button; then the student (line 2) chosen in All Families and Create pressed
    ''' (her class and pickup come ticked), and the class chosen again, whose Class Properties opens its window.
    ''' </summary>
    Private Sub Class_List(form As Link_B_Student_Class_Pickup)
        Click_On(form.Dont_Exit)
        Choose(form.Department, 0)
        Click_On(form.Class_Tab, form.TabPage7)
        Choose(form.Class_List, Pick(form.Class_List, Input(0)))
        Say("CLASS LIST " & form.Class_List.Text & " TEACHERS " & String.Join("|", form.Class_Teacher.Items.Cast(Of Object)) & " STUDENTS " & String.Join("|", form.Class_Students.Items.Cast(Of Object)))
        Choose(form.Class_Teacher, form.Class_Teacher.Items.Count - 1)
        Click_On(form.Btn_Teachers_properties)
        Choose(form.Class_Students, form.Class_Students.Items.Count - 1)
        Click_On(form.Btn_Class_Student_Properties)
        Click_On(form.Student_Tab, form.TabPage4)
        Choose(form.Student_DB, Pick(form.Student_DB, Input(1)))
        Pump(2)
        Click_On(form.Btn_Create_Link)
        Pump(2)
        Choose(form.Class_List, Pick(form.Class_List, Input(0)))
        Click_On(form.Btn_Class_Properties2)
        Press(form.Btn_Close)
        If Not form.IsDisposed Then form.DialogResult = DialogResult.Cancel ' Mono's modal loop goes on after this Close
    End Sub
End Module
