Imports SOLTEREL

''' <summary>
''' Starts 002 as Start_Host does (Evaluation, then Enter Pastoral Care), then opens each form
''' whose layout was written from its menu entry (the main menu's; for a form that an area's entry opens,
''' what that entry's handler does, as the areas Rosters, Export and Class_Room_Manager do not open here yet) and uses its close control, whose handler was joined. Prints OPENED and CLOSED (True
''' when the close control's handler closed the form) for each, and ERROR for an error the program reports.
''' Message boxes are answered No or OK, other dialogs are closed. Last, a custom report's personal details section and floating sub-report run (PERSONAL, FLOATING, FLEXI).
''' </summary>
Module Layouts_Host
    Private Target As String = ""
    Private Handled As Boolean
    Private Shown As Form
    Private Clicked_At As Date

    Private ReadOnly Entries As New List(Of KeyValuePair(Of String, Action)) From {
        Entry("Registry_Church", Sub() Menu_Entry(39)),
        Entry("Global_setup", Sub() Menu_Entry(33)),
        Entry("Scribble_Pad", Sub() ToolBox_Scribble_Pad()),
        Entry("Email_Reminder", Sub() Global.SOLTEREL.My.MyProject.Forms.Email_Reminder.ShowDialog()),
        Entry("Email_Duty_Participants", Sub() Global.SOLTEREL.My.MyProject.Forms.Email_Duty_Participants.ShowDialog()),
        Entry("Email_Roster", Sub() Global.SOLTEREL.My.MyProject.Forms.Email_Roster.ShowDialog()),
        Entry("Export_Pin_Memo", Sub() Global.SOLTEREL.My.MyProject.Forms.Export_Pin_Memo.ShowDialog()),
        Entry("Export_Notice", Sub() Global.SOLTEREL.My.MyProject.Forms.Export_Notice.ShowDialog()),
        Entry("Bulk_Pickup_Email", Sub() Global.SOLTEREL.My.MyProject.Forms.Bulk_Pickup_Email.ShowDialog()),
        Entry("A_Main_Email_control", Sub() Menu_Entry(11)),
        Entry("Custom_Letter", Sub() Menu_Entry(23)),
        Entry("A_Main_Sms_Control", Sub() Menu_Entry(10)),
        Entry("Email_Signature_Designer", Sub() Menu_Entry(48)),
        Entry("Format_Page", Sub()
                                  Format_Window_Mode = 3
                                  Global.SOLTEREL.My.MyProject.Forms.Format_Page.ShowDialog()
                              End Sub),
        Entry("Format_Plain_English", Sub() Global.SOLTEREL.My.MyProject.Forms.Format_Plain_English.ShowDialog()),
        Entry("Link_B_Student_Class_Pickup", Sub() Global.SOLTEREL.My.MyProject.Forms.Link_B_Student_Class_Pickup.ShowDialog()),
        Entry("Editor_Family_Notes", AddressOf Family_Notes),
        Entry("Section_Personal_Details", AddressOf Personal_Section)}

    ''' <summary>
    ''' A custom report's personal details section (its ReportStart and FetchData joined) run on two people, the second
    ''' with a hidden mobile, laid out with the name, condition, gender and mobile slots: prints its page's texts.
    ''' </summary>
    Private Sub Personal_Section()
        Handled = True
        Using con As New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Church_Path & Family_DB)
            con.Open()
            For Each statement As String In {"INSERT INTO [tbl_people] ([Person_ID], [Surname_ID], [Name], [Active]) VALUES (901, 90, 'Peter', 1)",
                             "INSERT INTO [tbl_people] ([Person_ID], [Surname_ID], [Name], [Prospect]) VALUES (902, 90, 'Jane', 1)",
                             "INSERT INTO [tbl_personal_details] ([Person_ID], [Surname_id], [Gender], [Mobile_Phone]) VALUES (901, 90, 1, '0400 111')",
                             "INSERT INTO [tbl_personal_details] ([Person_ID], [Surname_id], [Gender], [Mobile_Phone], [Mobile_hidden]) VALUES (902, 90, 2, '0400 222', 1)"}
                Call New OleDb.OleDbCommand(statement, con).ExecuteNonQuery()
            Next
        End Using
        Report_DB({"Tbl_people", "Tbl_personal_details", "qry_occupation_report"}, {"B", "C", "G"})
        Report_person_id = {901, 902}
        Report_Given_Name = {"Peter", "Jane"}
        ReDim Sub_Objects(16, 81)
        ReDim Sub_Header_objects(16, 25)
        For Each slot In {1, 2, 4, 5}
            Sub_Objects(0, slot) = New Global.Custom_Report.Custom_Structure.Sub_Report_Objects With {.status = -1, .Left = slot * 100, .width = 90, .Height = 20, .Font = "Arial", .Font_Size = 10, .ForColor = "Black", .FillColor = "White"}
        Next
        Custom_Section_Print_Width = 7
        Dim report As New Section_Personal_Details
        report.Run()
        For Each page In report.Document.Pages
            Console.WriteLine("PERSONAL " & String.Join("|", page.Items.Where(Function(i) Not String.IsNullOrWhiteSpace(i.Text)).Select(Function(i) i.Text)))
        Next
        ' The same people in the floating sub-report (Floating_General_Sub) showing personal details, laid out with the name and mobile.
        Custom_Report_sub = 0
        ReDim Objects(103)
        Objects(103).width = 600
        ReDim Sub_Section_Objects(81)
        ReDim Sub_Section_Header_Objects(25)
        For Each slot In {1, 5}
            Sub_Section_Objects(slot) = Sub_Objects(0, slot)
        Next
        Dim floating As New Floating_General_Sub
        floating.Run()
        For Each page In floating.Document.Pages
            Console.WriteLine("FLOATING " & String.Join("|", page.Items.Where(Function(i) Not String.IsNullOrWhiteSpace(i.Text)).Select(Function(i) i.Text)))
        Next
        ' And in the one for flexi fields (Floating_Sub_Sub), the people having none: a row each with the name.
        Report_DB({"Tbl_people", "Tbl_personal_details", "qry_occupation_report", "qry_flexi_load"}, {"B", "C", "G", "O"})
        Custom_Report_sub = 7
        ReDim Custom.Subs_Activate_only_if_data(16)
        Dim flexi As New Floating_Sub_Sub
        flexi.Run()
        For Each page In flexi.Document.Pages
            Console.WriteLine("FLEXI " & String.Join("|", page.Items.Where(Function(i) Not String.IsNullOrWhiteSpace(i.Text)).Select(Function(i) i.Text)))
        Next
    End Sub

    ''' <summary>A new family (Add a Family) with one person typed in, then its Notes button, which opens Editor_Family_Notes.</summary>
    Private Sub Family_Notes()
        Menu_Entry(1)
        Pump(1500)
        Dim editor As Editor = Application.OpenForms.OfType(Of Editor)().First()
        editor.Surname.Text = "Green"
        editor.Enter_Name.Text = "Peter"
        GetType(Editor).GetMethod("Enter_Name_KeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(editor, {editor.Enter_Name, New KeyEventArgs(Keys.Enter)})
        editor.Tool_Notes.PerformClick()
        editor.Tool_Close.PerformClick()
    End Sub

    ''' <summary>A main-menu entry double-clicked in the menu list that holds it, as a user opens it.</summary>
    Public Sub Menu_Entry(number As Integer)
        Dim menu As MainMenu = Global.SOLTEREL.My.MyProject.Forms.MainMenu
        For Each list In {menu.menu_List0, menu.menu_List1, menu.menu_List2, menu.menu_List3}
            For Each item As Common_ListItem.ItemData In list.Items
                If item.Value1 <> number Then Continue For
                list.SelectedItem = item
                GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(list, {EventArgs.Empty})
                Return
            Next
        Next
    End Sub

    Private Function Entry(name As String, open As Action) As KeyValuePair(Of String, Action)
        Return New KeyValuePair(Of String, Action)(name, open)
    End Function

    Sub Main(args As String())
        ' A form that stays modal past its entry's time keeps the host from ending: stop it.
        Dim watchdog As New Threading.Thread(Sub()
                                                 Threading.Thread.Sleep(240000)
                                                 Console.WriteLine("TIMEOUT " & Target)
                                                 Environment.Exit(1)
                                             End Sub) With {.IsBackground = True}
        watchdog.Start()
        Application.SetUnhandledExceptionMode(UnhandledExceptionMode.CatchException)
        AddHandler Application.ThreadException, Sub(s, e) Console.WriteLine("ERROR " & Target & " " & e.Exception.ToString().Replace(vbLf, " "))
        Dim answer As New Timer With {.Interval = 300}
        AddHandler answer.Tick, AddressOf Answer_Dialogs
        answer.Start()
        Dim menu As MainMenu = Global.SOLTEREL.My.MyProject.Forms.MainMenu
        menu.Show()
        Pump(2000)
        For Each item In Entries.Where(Function(en) args.Length = 0 OrElse args.Contains(en.Key))
            Target = item.Key
            Handled = False
            Shown = Nothing
            Try
                item.Value.Invoke()
            Catch ex As Exception
                Console.WriteLine("ERROR " & Target & " " & ex.ToString().Replace(vbLf, " "))
            End Try
            For i As Integer = 1 To 100
                If Handled AndAlso Shown Is Nothing Then Exit For
                Pump(100)
            Next
            Pump(300)
        Next
        Check_Stranded(True)
        Console.Out.Flush()
        Environment.Exit(0)
    End Sub

    Private Sub Pump(ms As Integer)
        For i As Integer = 1 To ms \ 50
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        Next
    End Sub

    Private Sub Answer_Dialogs(sender As Object, e As EventArgs)
        Check_Stranded()
        ' The close control's handler had its time: the form is still there.
        If Shown IsNot Nothing AndAlso Clicked_At <> Nothing AndAlso (Shown.IsDisposed OrElse Not Shown.Visible OrElse Now > Clicked_At.AddSeconds(4)) Then
            Dim window As Form = Shown
            Shown = Nothing
            Console.WriteLine("CLOSED " & Target & " " & (window.IsDisposed OrElse Not window.Visible))
            If Not window.IsDisposed Then window.Dispose()
        End If
        For Each window As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not window.Visible Then Continue For
            If window.GetType().Name = Target AndAlso Not Handled AndAlso window.Enabled AndAlso Not Loading() Then ' no message box of its own on top
                Handled = True
                Shown = window
                Clicked_At = Nothing
                Console.WriteLine("OPENED " & Target)
                window.BeginInvoke(New MethodInvoker(Sub() Use_Close_Control(window)))
            ElseIf Not window.Modal OrElse window.GetType().Name = Target Then
                Continue For
            ElseIf TypeOf window Is A_Startup_Mode Then
                window.BeginInvoke(New MethodInvoker(AddressOf CType(window, A_Startup_Mode).btn_Evaluation.PerformClick))
            ElseIf TypeOf window Is R_Internet_Evaluation Then
                window.BeginInvoke(New MethodInvoker(AddressOf CType(window, R_Internet_Evaluation).btn_Enter.PerformClick))
            ElseIf TypeOf window Is General_Error Then
                Console.WriteLine("ERROR " & Target & " " & PassA & ": " & PassB)
                Press_Own_Button(window)
            ElseIf window.GetType().Name = "MessageBoxForm" Then
                Dim text = window.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)?.GetValue(window)
                Console.WriteLine("MESSAGE " & Target & " " & Replace(Replace(CStr(text), vbCr, " "), vbLf, " "))
                Dim no As Button = window.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text.Replace("&", "") = "No")
                If no Is Nothing Then no = window.Controls.OfType(Of Button).FirstOrDefault()
                window.BeginInvoke(New MethodInvoker(AddressOf no.PerformClick))
            Else
                Press_Own_Button(window)
            End If
        Next
    End Sub

    ''' <summary>
    ''' True while this tick runs inside a form's Load or Shown (in a message box or progress dialog they show, or the
    ''' program's own DoEvents): the window is not yet waiting for its user, and on Mono a dialog closed then is disposed
    ''' before its dialog loop starts.
    ''' </summary>
    Private Function Loading() As Boolean
        Dim names = New StackTrace().GetFrames().Select(Function(f) f.GetMethod().Name).ToList()
        Return names.Contains("OnLoad") OrElse names.Contains("OnShown")
    End Function

    ''' <summary>The form's own close control (a tool strip button or a button), as a user presses it.</summary>
    Private Sub Use_Close_Control(window As Form)
        Clicked_At = Now
        For Each control In {"ToolStripButton_Close", "Btn_Close", "btn_button"}
            Dim found = window.GetType().GetProperty(control, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.IgnoreCase)
            If found Is Nothing Then Continue For
            Dim item As Object = found.GetValue(window)
            item.PerformClick()

            Exit For
        Next
    End Sub
End Module
