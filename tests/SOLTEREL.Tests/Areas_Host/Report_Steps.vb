Imports SOLTEREL

''' <summary>
''' Reports. Create Reports (entry 9) runs a report chosen in its tree; the viewer's pages are read back
''' when the Report_Viewer dialog has run it.
''' </summary>
Module Report_Steps
    ''' <summary>The file that the next file dialog (Mono's DialogForm) is answered with.</summary>
    Public File_Answer As String

    ''' <summary>Create Reports: selects the tree node named by job line 3 (a report's text or node name) and presses Process.</summary>
    Public Sub Create(report As String)
        Dim window = Opened(Of Create_Report)()
        Pump(5)
        Dim found As TreeNode = Nothing
        Dim all As New List(Of TreeNode)
        Dim walk As Action(Of TreeNodeCollection) = Sub(nodes)
                                                        For Each n As TreeNode In nodes
                                                            all.Add(n)
                                                            walk(n.Nodes)
                                                        Next
                                                    End Sub
        walk(window.Report_tree.Nodes)
        window.Report_tree.SelectedNode = all.First(Function(n) n.Text = report OrElse n.Name = report) ' by its name where two share a text
        Say("SELECTED " & window.Report_tree.SelectedNode.Name & " process " & window.Btn_Process.Enabled)
        window.Btn_Process.PerformClick()
        Pump(5)
    End Sub

    ''' <summary>People To Group Relationship (entry 14): Load, the person (job line 3) chosen, then its Report.</summary>
    Public Sub People_Report(person As String)
        Dim window = Opened(Of People_To_Group)()
        Click_On(window.ToolStripButton_Load) : Pump(5)
        Choose(window.People, window.People.FindStringExact(person))
        Click_On(window.Tool_Report) : Pump(5)
    End Sub

    ''' <summary>The boxes and list lines (their texts) that the Manual Report Settings window is ticked for, when it shows.</summary>
    Public Ticks As String()

    ''' <summary>
    ''' The input line (surname|adult|child|adult's email|adult's mobile|street|phone|family email|individual date|its
    ''' date|other contact|its phone[|individual group]): the names typed, the adult chosen, his email and mobile typed on Personal
    ''' Details and his individual date added (and his individual group), the street typed on the Address page, the
    ''' family's phone and email typed, the other contact added (New) and typed; Save and Close.
    ''' </summary>
    Public Sub Manual_Family(line As String)
        Dim f = line.Split("|"c)
        Dim editor = Family_Steps.Names_Typed(f(0), f(1), f(2))
        editor.WindowState = FormWindowState.Maximized : Pump(3) ' by its title bar: at the main menu's size its phone lies outside it
        Choose(editor.Adult_list, 0)
        Legend_Steps.Area(editor, "Personal Details")
        Type_In(editor.Personal_Email, f(3)) : Type_In(editor.Mobile_Phone, f(4))
        Legend_Steps.Area(editor, "Individual Dates")
        Legend_Steps.Add(editor.Available_in_date_list, editor.Btn_in_date_add, editor.Available_in_date_list.FindStringExact(f(8))) : Legend_Steps.Type_Cell(editor, "In_date_list", f(9))
        If f.Length > 12 Then Legend_Steps.Area(editor, "Individual Groups") : Legend_Steps.Add(editor.Available_In_Group, editor.btn_In_group_add, editor.Available_In_Group.FindStringExact(f(12)))
        Legend_Steps.Area(editor, "Address")
        Type_In(editor.Residential_street, f(5)) : Type_In(editor.Family_Phone, f(6)) : Type_In(editor.Family_email, f(7))
        Legend_Steps.Area(editor, "Other Contact")
        Click_On(editor.btn_other_contact_new) ' its row added and its first cell being edited
        Dim contacts = CType(editor.Controls.Find("Other_Contacts", True)(0), DataGridView)
        contacts.EditingControl.Text = f(10)
        contacts.CurrentCell = contacts.Rows(0).Cells(1) : contacts.BeginEdit(True) : contacts.EditingControl.Text = f(11)
        contacts.CurrentCell = contacts.Rows(0).Cells(0)
        editor.Tool_Save.PerformClick() : Pump(5) ' the toolbar's buttons, which the line under the toolbar touches
        editor.Tool_Close.PerformClick() : Pump(10)
    End Sub

    ''' <summary>The family (job line 3) opened from the address book, its first adult's first individual date tagged by a click on its Tag box; Save and Close.</summary>
    Public Sub Date_Tag(surname As String)
        Dim menu = Global.SOLTEREL.My.MyProject.Forms.MainMenu
        Choose(menu.Address_Book, menu.Address_Book.FindString(surname))
        Click_On(menu.btn_address_open) : Pump(10)
        Dim editor = Opened(Of Editor)()
        editor.WindowState = FormWindowState.Maximized : Pump(3)
        Choose(editor.Adult_list, 0)
        Legend_Steps.Area(editor, "Individual Dates")
        Dim dates = CType(editor.Controls.Find("In_date_list", True)(0), DataGridView)
        Dim why = Unusable(dates, dates.GetCellDisplayRectangle(1, 0, False))
        If why IsNot Nothing Then Say("UNUSABLE " & dates.Name & " " & why) : Return
        dates.CurrentCell = dates.Rows(0).Cells(1)
        GetType(DataGridView).GetMethod("OnCellContentClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(dates, {New DataGridViewCellEventArgs(1, 0)})
        dates.CurrentCell = dates.Rows(0).Cells(0) : Pump(2)
        editor.Tool_Save.PerformClick() : Pump(5) ' as in Manual_Family
        editor.Tool_Close.PerformClick() : Pump(10)
    End Sub

    ''' <summary>
    ''' The input line (surname|adult|child|street|postal street|file memo|occupation|medical|birth date): the names
    ''' typed, the memo typed on the File Memo tab beside them, the adult chosen and given the birth date, occupation and medical
    ''' entry (named in Setup > Family File) when the line has them, the streets typed on the Address page; Save and Close.
    ''' </summary>
    Public Sub Subject_Family(line As String)
        Dim f = line.Split("|"c)
        Dim editor = Family_Steps.Names_Typed(f(0), f(1), f(2))
        editor.WindowState = FormWindowState.Maximized : Pump(3)
        Click_On(editor.Details_Tab, editor.Tab_FileMemo) : Type_In(editor.File_Memo, f(5)) ' beside the Family Members page
        Choose(editor.Adult_list, 0)
        If f(6) <> "" Then
            Legend_Steps.Area(editor, "Personal Details") : Type_In(editor.BirthDate, f(8)) : Choose(editor.Occupation, editor.Occupation.FindStringExact(f(6)))
            Legend_Steps.Area(editor, "Medical") : Legend_Steps.Add(editor.Available_Medical, editor.Btn_medical_add, editor.Available_Medical.FindStringExact(f(7)))
        End If
        Legend_Steps.Area(editor, "Address")
        Type_In(editor.Residential_street, f(3)) : Type_In(editor.Postal_street, f(4))
        editor.Tool_Save.PerformClick() : Pump(5) ' as in Manual_Family
        editor.Tool_Close.PerformClick() : Pump(10)
    End Sub

    ''' <summary>Report_Viewer: once its report has run, prints the page count and each page's printed texts (saves its preview for a custom receipt), then closes it.</summary>
    Public Function Answer(window As Form) As Boolean
        If TypeOf window Is Pre_flight_All_Information AndAlso Ticks IsNot Nothing Then ' the boxes named clicked, then its Continue
            Dim options = CType(window, Pre_flight_All_Information)
            window.BeginInvoke(New MethodInvoker(Sub()
                                                     For Each box In options.Controls.OfType(Of CheckBox).Where(Function(b) Ticks.Contains(b.Text))
                                                         Click_On(box)
                                                     Next
                                                     Class_Steps.Press(options.Btn_ok)
                                                 End Sub))
            Return True
        End If
        If TypeOf window Is Pre_Flight_Manual_Report AndAlso Ticks IsNot Nothing Then ' the ticks clicked, then its Continue (OK)
            Dim settings = CType(window, Pre_Flight_Manual_Report)
            window.BeginInvoke(New MethodInvoker(Sub()
                                                     If Ticks.Contains("Clear") Then Class_Steps.Press(settings.btn_clear) ' Clear first, on the part the window's edge leaves
                                                     For Each box In settings.Controls.Cast(Of Control).SelectMany(Function(c) c.Controls.Cast(Of Control).Concat({c})).OfType(Of CheckBox)
                                                         If Ticks.Contains(box.Text.Replace("&&", "&")) Then Click_On(box)
                                                     Next
                                                     For Each list In {settings.in_date, settings.flexi, settings.fm_date}
                                                         Tick(list, Function(item) Ticks.Contains(item))
                                                     Next
                                                     Pump(3) : Say("DATE FILTER " & settings.Btn_filter.Enabled)
                                                     Class_Steps.Press(settings.Btn_ok) ' on the part the window's edge leaves
                                                 End Sub))
            Return True
        End If
        If TypeOf window Is Pre_Flight_Birthday_Report OrElse TypeOf window Is Pre_Flight_Directory OrElse TypeOf window Is Pre_Flight_Relationship Then ' their Continue
            window.BeginInvoke(New MethodInvoker(AddressOf CType(window.Controls.Find("Btn_ok", True)(0), Button).PerformClick))
            Return True
        End If
        Dim job = CType(GetType(Areas_Host).GetField("job", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing), String())
        If Not {"create", "saved", "print", "custom receipts", "manual", "all information", "visited", "people report"}.Contains(job.ElementAtOrDefault(1)) Then Return False ' the other areas' jobs read their own viewers
        If TypeOf window Is Build_Master_Table_Progress Then Return True ' it closes itself when the list is built
        If TypeOf window Is Pre_Flight_Analysis_BirthDate Then Class_Steps.Press(CType(window, Pre_Flight_Analysis_BirthDate).Btn_ok) : Return True ' Report Options, Continue
        If TypeOf window Is Pre_Flight_Analysis_Map_Density Then Class_Steps.Press(CType(window, Pre_Flight_Analysis_Map_Density).Btn_ok) : Return True ' Mapping Analysis Options, Continue
        If TypeOf window Is Pre_Flight_Order Then Class_Steps.Press(CType(window, Pre_Flight_Order).Btn_ok) : Return True ' a group analysis's Report Options, Continue
        If TypeOf window Is Pre_flight_Analysis_Map_Denisity_Distance Then ' Map 7, Ref B3, Continue
            Dim options = CType(window, Pre_flight_Analysis_Map_Denisity_Distance)
            Type_In(options.Find_distance_Map, "7") : Type_In(options.Find_distance_Ref, "B3") : Class_Steps.Press(options.Btn_ok) : Return True
        End If
        If job.ElementAtOrDefault(1) = "saved" Then File_Answer = job(2) ' the Open dialog shows as the area opens
        If window.GetType().Name = "DialogForm" AndAlso job(1) = "print" Then ' Mono's Print dialog: its Print button, as a user presses it
            Dim press = window.Controls.Cast(Of Control).SelectMany(Function(c) c.Controls.Cast(Of Control).Concat({c})).OfType(Of Button).FirstOrDefault(Function(b) b.Text.Replace("&", "") = "Print" OrElse b.Text = "OK")
            Say("PRINT DIALOG " & If(press Is Nothing, "no button", press.Text & " " & press.Enabled))
            window.BeginInvoke(New MethodInvoker(AddressOf press.PerformClick))
            Return True
        End If
        If window.GetType().Name = "DialogForm" AndAlso File_Answer IsNot Nothing Then
            window.BeginInvoke(New MethodInvoker(Sub() Answer_File(window)))
            Return True
        End If
        Dim viewer = TryCast(window, Report_Viewer)
        If viewer Is Nothing Then Return False
        Dim read As Timer = New Timer With {.Interval = 500}
        Dim waited As Integer
        AddHandler read.Tick, Sub()
                                  waited += 1
                                  If Not (viewer.T_save.Enabled AndAlso Not viewer.ProgressBar2.Visible) AndAlso waited < 60 Then Return
                                  read.Dispose()
                                  Dim pages = viewer.Viewer1.Document.Pages
                                  Say("PAGES " & pages.Count)
                                  For p As Integer = 0 To pages.Count - 1
                                      Dim texts = pages(p).Items.Where(Function(i) Not String.IsNullOrWhiteSpace(i.Text)).ToList()
                                      Say("PAGE " & p + 1 & ": " & String.Join("|", texts.Select(Function(i) i.Text.Replace(vbCr, " ").Replace(vbLf, " "))))
                                      For Each a In texts ' printed texts drawn over one another
                                          For Each b In texts.Where(Function(i) i IsNot a AndAlso a.Top <= i.Top AndAlso i.Top < a.Top + a.Height - 0.01 AndAlso a.Left < i.Left + i.Width - 0.01 AndAlso i.Left < a.Left + a.Width - 0.01)
                                              Say("OVERLAP " & a.Name & " " & b.Name)
                                          Next
                                      Next
                                  Next
                                  If File_Answer IsNot Nothing Then viewer.T_save.PerformClick()
                                  If job(1) = "print" Then viewer.Toolstrip_Print_Report.PerformClick() : Say("PRINTED " & viewer.Viewer1.Document.Printer.DocumentName)
                                  If job(1) = "custom receipts" Then Click_On(viewer.ToolStripButton_preview) ' its preview saved
                                  viewer.T_Close.PerformClick()
                              End Sub
        read.Start()
        Return True
    End Function
    ''' <summary>Types File_Answer (a name in the folder the dialog opens in) into a file dialog's name box and presses its Save or Open button.</summary>
    Public Sub Answer_File(window As Form)
        Dim all As New List(Of Control)
        Dim walk As Action(Of Control) = Sub(c)
                                             all.Add(c)
                                             For Each child As Control In c.Controls
                                                 walk(child)
                                             Next
                                         End Sub
        walk(window)
        Dim name = all.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
        Dim press = all.OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = "Save" OrElse b.Text.Replace("&", "") = "Open")
        Say("FILE " & window.Text & " " & File_Answer)
        name.Text = File_Answer
        press.PerformClick()
    End Sub

    ''' <summary>View Saved Reports: the Open dialog it shows is answered with job line 3; prints the pages of the document it shows.</summary>
    Public Sub View_Saved(file As String)
        Dim window = Opened(Of View_Saved_Reports)()
        Pump(5)
        Say("VIEWING " & window.Text & " print " & window.T_Print.Enabled)
        Dim pages = window.Viewer1.Document.Pages
        For p As Integer = 0 To pages.Count - 1
            Say("PAGE " & p + 1 & ": " & String.Join("|", pages(p).Items.Where(Function(i) Not String.IsNullOrWhiteSpace(i.Text)).Select(Function(i) i.Text)))
        Next
    End Sub
End Module
