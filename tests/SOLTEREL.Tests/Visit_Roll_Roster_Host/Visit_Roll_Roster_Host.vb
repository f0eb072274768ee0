Imports SOLTEREL

''' <summary>
''' Starts 002 as Start_Host does (Evaluation, Enter Pastoral Care), then works one job, named by the
''' first argument, as a user does: opens its main-menu entry, sets the controls and presses the
''' buttons. Message boxes are printed (MESSAGE ...) and answered Yes or OK; the dialogs a job
''' answers are in Answers, by form type; an error report is printed (ERROR ...) and closed.
''' </summary>
Module Visit_Roll_Roster_Host

    Private Starting As Boolean = True
    Friend ReadOnly Answers As New Dictionary(Of String, Action(Of Form))
    Private ReadOnly Answered As New HashSet(Of Form)

    Sub Main(args As String())
        Dim watchdog As New Threading.Thread(Sub()
                                                 Threading.Thread.Sleep(150000)
                                                 Console.WriteLine("TIMEOUT") : Console.Out.Flush()
                                                 Environment.Exit(1)
                                             End Sub) With {.IsBackground = True}
        watchdog.Start()
        Dim answer As New Timer With {.Interval = 200}
        AddHandler answer.Tick, AddressOf Answer_Dialogs
        answer.Start()
        Dim menu As MainMenu = Global.SOLTEREL.My.MyProject.Forms.MainMenu
        menu.Show()
        Wait(2000)
        Starting = False
        Console.WriteLine("DATABASE " & Church_DB_Name)
        Try
            If args.Length > 1 Then ' a window made and shown alone, to see what stops it
                Dim w = CType(Activator.CreateInstance(GetType(MainMenu).Assembly.GetType("SOLTEREL." & args(1))), Form)
                w.Show()
            End If
            Select Case args(0)
                Case "visit" : Visit(menu)
                Case "edit" : Edit(menu)
                Case "teams" : Visitation_Steps.Teams(menu)
                Case "settings" : Visitation_Steps.Settings(menu)
            End Select
        Catch ex As Exception
            Console.WriteLine("EXCEPTION " & ex.ToString())
        End Try
        Check_Stranded(True)
        Console.WriteLine("DONE")
        Console.Out.Flush()
        Environment.Exit(0)
    End Sub

    ''' <summary>Visitation Management: requests for the two families loaded, to the team's first member; a visit completed for the first.</summary>
    Private Sub Visit(menu As MainMenu)
        Dim pv As Pastoral_Visitation = CType(Open_Area(menu.menu_List0, "Visitation Management"), Pastoral_Visitation)
        Answers("Visitation_Load_Setup") = Sub(f) CType(f, Visitation_Load_Setup).Btn_ok.PerformClick()
        Dim people As DataGridView = Grid(pv, "Visit_people")
        pv.Item_list.SelectedIndex = 0
        pv.ToolStripButton_Load.PerformClick()
        Console.WriteLine("PEOPLE " & String.Join("|", people.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value & ";" & r.Cells(4).Value)))
        Console.WriteLine("TEAM " & String.Join("|", Grid(pv, "Team_member").Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(1).Value)))
        Press(pv.btn_Complete) ' no request yet: the code says so
        For row As Integer = 0 To people.Rows.Count - 1
            people.CurrentCell = people.Rows(row).Cells(0)
            pv.Requested_Date.Value = New Date(2026, 12, 20 + row)
            pv.Pre_Visit_Note.Text = "Before visit " & row
            Press(pv.btn_Request)
        Next
        Answers("Pastoral_Visitation_complete2") = Sub(f)
                                                       Dim c = CType(f, Pastoral_Visitation_complete2)
                                                       c.update_check.Checked = True
                                                       c.Post_Visit_Note.Text = "Visited, all well"
                                                       Press(c.btn_Complete)
                                                       c.Close()
                                                   End Sub
        people.CurrentCell = people.Rows(0).Cells(0)
        Press(pv.btn_Complete)
        Console.WriteLine("VISITS " & String.Join("|", people.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value & ";" & r.Cells(2).Value & ";" & r.Cells(3).Value)))
    End Sub

    ''' <summary>Visitation Management: the Smith family's current requests viewed, the first edited and Updated as it opens.</summary>
    Private Sub Edit(menu As MainMenu)
        Dim pv As Pastoral_Visitation = CType(Open_Area(menu.menu_List0, "Visitation Management"), Pastoral_Visitation)
        Answers("Visitation_Load_Setup") = Sub(f) CType(f, Visitation_Load_Setup).Btn_ok.PerformClick()
        Answers("Pastoral_Visitation_Current") = Sub(f)
                                                     Press(CType(f, Pastoral_Visitation_Current).Button1)
                                                     f.Close()
                                                 End Sub
        Answers("Pastoral_Visitation_Edit") = Sub(f)
                                                  Dim e = CType(f, Pastoral_Visitation_Edit)
                                                  Console.WriteLine("EDIT " & Grid(e, "Team_member").CurrentRow.Cells(1).Value)
                                                  Press(e.btn_Request)
                                                  e.Close()
                                              End Sub
        Dim people As DataGridView = Grid(pv, "Visit_people")
        pv.Item_list.SelectedIndex = 0
        pv.ToolStripButton_Load.PerformClick()
        people.CurrentCell = people.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(0).Value).StartsWith("Smith")).Cells(0)
        Press(pv.Btn_View)
        Wait(1000)
    End Sub

    ''' <summary>A click on a button, as PerformClick gives it where the window is in view.</summary>
    Friend Sub Press(button As Button)
        Console.WriteLine("PRESS " & button.Name & " " & button.Enabled & " " & button.CanSelect)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(button, {EventArgs.Empty})
    End Sub

    Friend Function Grid(window As Form, name As String) As DataGridView
        Return CType(window.Controls.Find(name, True)(0), DataGridView)
    End Function

    ''' <summary>Opens a main-menu entry as a double click on it does; returns the window it opened.</summary>
    Friend Function Open_Area(list As ListBox, entry As String) As Form
        Dim before = Application.OpenForms.Cast(Of Form).ToList()
        list.SelectedIndex = list.Items.Cast(Of Object).ToList().FindIndex(Function(i) i.ToString() = entry)
        GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(list, {EventArgs.Empty})
        Wait(500)
        Dim opened = Application.OpenForms.Cast(Of Form).Except(before).LastOrDefault()
        Console.WriteLine("OPENED " & If(opened Is Nothing, "nothing", opened.GetType().Name))
        Return opened
    End Function

    Friend Sub Wait(ms As Integer)
        For i As Integer = 1 To ms \ 50
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        Next
    End Sub

    Private Sub Answer_Dialogs(sender As Object, e As EventArgs)
        Check_Stranded()
        For Each window As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not window.Visible OrElse Not window.Modal OrElse Answered.Contains(window) Then Continue For
            Dim name As String = window.GetType().Name
            Console.WriteLine("DIALOG " & name & " " & window.Text)
            If TypeOf window Is A_Startup_Mode Then
                Later(window, AddressOf CType(window, A_Startup_Mode).btn_Evaluation.PerformClick)
            ElseIf TypeOf window Is R_Internet_Evaluation Then
                Later(window, AddressOf CType(window, R_Internet_Evaluation).btn_Enter.PerformClick)
            ElseIf TypeOf window Is Error_Oops Then
                Console.WriteLine("ERROR " & String.Join(" ", window.Controls.Cast(Of Control).Select(Function(c) c.Text)))
                Press_Own_Button(window)
            ElseIf TypeOf window Is General_Error Then
                Console.WriteLine("ERROR " & PassA & ": " & PassB)
                Press_Own_Button(window)
            ElseIf name = "MessageBoxForm" Then
                Dim text = window.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)?.GetValue(window)
                Console.WriteLine("MESSAGE " & Replace(Replace(CStr(text), vbCr, " "), vbLf, " "))
                Dim pick As String = If(Starting, "No", "Yes")
                Dim button As Button = window.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text.Replace("&", "") = pick)
                If button Is Nothing AndAlso window.Controls.OfType(Of Button).Count() = 1 Then button = window.Controls.OfType(Of Button).First() ' a message's only button (OK): under the window manager a Close from here can come before the message takes one
                If button IsNot Nothing Then Later(window, AddressOf button.PerformClick) Else Later(window, AddressOf window.Close)
            ElseIf Answers.ContainsKey(name) Then
                Dim act = Answers(name)
                Later(window, Sub() act(window))
            ElseIf Starting Then
                Press_Own_Button(window)
            Else
                Continue For ' a progress window closes itself
            End If
            Answered.Add(window)
        Next
    End Sub

    ''' <summary>Answers once the dialog is active and takes clicks (When_Active).</summary>
    Private Sub Later(window As Form, act As MethodInvoker)
        When_Active(window, act)
    End Sub
End Module
