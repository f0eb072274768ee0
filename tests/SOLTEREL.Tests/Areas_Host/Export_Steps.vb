Imports SOLTEREL

''' <summary>
''' Export's steps: a Directory Export refused without its password, then a Family File Export saved where the job says;
''' Smartphone's: the people loaded, a publish refused with nobody tagged, then all tagged and published to the job's file;
''' and its templates saved, retrieved and deleted.
''' </summary>
Module Export_Steps
    Public save_as As String

    Public Sub Family_File(path As String)
        save_as = path
        Dim form = Opened(Of Export)()
        Pick(form, 2)
        form.directory_password_option.Checked = True
        form.directory_password.Text = ""
        form.ToolStripButton_process.PerformClick()
        Pick(form, 3)
        form.Family_file_export.SetItemChecked(4, True) ' Birth Date
        form.ToolStripButton_process.PerformClick()
        Pump(5)
    End Sub

    ''' <summary>A Family Format Mailing List Export saved where the job says; then a second window (Smartphone) opened from the main menu.</summary>
    Public Sub Mailing(path As String)
        save_as = path
        Dim form = Opened(Of Export)()
        Pick(form, 4)
        Click_On(form.Mail_family)
        Click_On(form.ToolStripButton_process)
        Pump(5)
        Messages_Steps.Menu_Entry(43) : Pump(10)
        Say("THEN " & (Opened(Of SmartPhone_Main_Menu)()?.Visible = True))
    End Sub

    ''' <summary>A Weekly Statistics Export, the giving items ticked and the year chosen: Calendar Year saved to one path, then Financial Year to the other.</summary>
    Public Sub Weekly(year As String, calendar As String, financial As String)
        Dim form = Opened(Of Export)()
        Pick(form, 5)
        Tick(form.A_fin, Function(i) True)
        Choose(form.A_year, form.A_year.FindStringExact(year))
        save_as = calendar : Click_On(form.a_records1) : Click_On(form.ToolStripButton_process) : Pump(5)
        save_as = financial : Click_On(form.a_records2) : Click_On(form.ToolStripButton_process) : Pump(5)
    End Sub

    Public Sub Directory(path As String)
        save_as = path
        Dim form = Opened(Of Export)()
        Pick(form, 2)
        form.directory_password_option.Checked = False
        form.ToolStripButton_process.PerformClick()
        Pump(5)
    End Sub

    Public Sub Smartphone(path As String)
        save_as = path
        Dim form = Opened(Of SmartPhone_Main_Menu)()
        form.ToolStripButton_Load.PerformClick()
        Pump(5)
        Say("LOADED " & form.Label_loaded.Text)
        form.btn_Untag_all.PerformClick()
        form.ToolStripButton_Publish.PerformClick()
        Pump(2)
        form.Btn_Tag_all.PerformClick()
        Say("TAGGED " & form.people.CheckedItems.Count & " in " & form.Google_Groups.Text)
        form.ToolStripButton_Publish.PerformClick()
        Pump(5)
    End Sub

    Private template As String, deleting As Boolean, tagging As Boolean, age As String

    ''' <summary>
    ''' Each family (surname|names, the second a child) added by Add a Family, the first two given the first family
    ''' group; then Export's Mailing List Export, its Filters (answered below), and Process, saved to the path.
    ''' </summary>
    Public Sub Tagged_Mailing(path As String, families As String())
        For i As Integer = 0 To families.Length - 1
            Dim f = families(i).Split("|"c)
            Messages_Steps.Menu_Entry(1) : Pump(10)
            Dim editor = Family_Steps.Names_Typed(f(0), f.Skip(1).ToArray())
            If i < 2 Then Legend_Steps.Area(editor, "Family Group") : Legend_Steps.Add(editor.Available_Family_group, editor.btn_family_group_add)
            editor.Tool_Save.PerformClick() : Pump(5)
            editor.Tool_Close.PerformClick() : Pump(10)
        Next
        tagging = True
        Filtered_Mailing(path)
    End Sub

    ''' <summary>
    ''' Each family (surname|adult|child|the child's birth date) added by Add a Family, the child's birth date typed
    ''' on Personal Details; then a Mailing List Export whose Filters' More has Adult / Child ticked with the kind chosen (below).
    ''' </summary>
    Public Sub Age_Mailing(path As String, kind As String, families As String())
        For Each line In families
            Dim f = line.Split("|"c)
            Messages_Steps.Menu_Entry(1) : Pump(10)
            Dim editor = Family_Steps.Names_Typed(f(0), f.Skip(1).Take(2).ToArray())
            If f.Length > 3 Then
                Choose(editor.Child_list, 0)
                Legend_Steps.Area(editor, "Personal Details")
                Type_In(editor.BirthDate, f(3))
            End If
            editor.Tool_Save.PerformClick() : Pump(5)
            editor.Tool_Close.PerformClick() : Pump(10)
        Next
        age = kind
        Filtered_Mailing(path)
    End Sub

    ''' <summary>Export's Mailing List Export, its Filters (answered below), and Process, saved to the path.</summary>
    Private Sub Filtered_Mailing(path As String)
        Main_Menu_Activate_Program(21) : Pump(10)
        save_as = path
        Dim form = Opened(Of Export)()
        Pick(form, 4)
        Click_On(form.ToolStripButton_Filters)
        Click_On(form.ToolStripButton_process)
        Pump(5)
    End Sub

    ''' <summary>
    ''' A Smartphone template: Individual Format chosen and saved by Save > Save As under the name; Family Format
    ''' chosen again, and Retrieve loads the template (Answer); Retrieve again deletes it. Worked as a user does (Use_Steps).
    ''' </summary>
    Public Sub Smartphone_Template(name As String)
        template = name
        Dim form = Opened(Of SmartPhone_Main_Menu)()
        Click_On(form.load_individuals)
        Click_On(form.ToolStripButton1_save, form.Tool_Save_As)
        Pump(3)
        Click_On(form.load_families)
        Click_On(form.ToolStripButton2_retrieve)
        Pump(3)
        Say("RETRIEVED " & form.Text & " individual " & form.load_individuals.Checked)
        deleting = True
        Click_On(form.ToolStripButton2_retrieve)
        Pump(3)
    End Sub

    ''' <summary>Selects the export whose list value is <paramref name="id"/>.</summary>
    Private Sub Pick(form As Export, id As Integer)
        For i As Integer = 0 To form.Item_list.Items.Count - 1
            If CType(form.Item_list.Items(i), Common_ListItem.ItemData).Value1 = id Then form.Item_list.SelectedIndex = i
        Next
    End Sub

    ''' <summary>The save dialog (Mono's file dialog window) gets the job's path, then Save.</summary>
    Public Function Answer(window As Form) As Boolean
        ' The export and publish windows work in their Shown and close themselves.
        If TypeOf window Is Export_Family_Progress OrElse TypeOf window Is Export_Mailing_Progress OrElse TypeOf window Is Export_Directory_Progress OrElse TypeOf window Is Export_Weekly_Progress OrElse TypeOf window Is Load_Families_SmartPhone OrElse TypeOf window Is Publish_To_Google Then Return True
        If (tagging OrElse age IsNot Nothing) AndAlso TypeOf window Is Format_Filters Then ' Advanced, Tagging (More), then Close
            Dim filters = CType(window, Format_Filters)
            When_Active(window, Sub()
                                    Click_On(filters.Advance_Mode) : Click_On(If(tagging, filters.Button1, filters.Button6)) : Click_On(filters.ToolStripButton_Close)
                                End Sub)
            Return True
        End If
        Dim more = TryCast(window, Format_Filters_More)
        If age IsNot Nothing AndAlso more IsNot Nothing Then ' Adult / Child ticked, the kind chosen (at 18 on today's date), then Close
            When_Active(window, Sub()
                                    Click_On(more.Adult_child_option)
                                    Click_On(If(age = "Adult", more.Adult_Find, more.child_Find))
                                    Roster_Steps.Press(more.Btn_close) ' as Filter_Steps: its buttons end below the scaled window's client area
                                End Sub)
            Return True
        End If
        Dim tags = TryCast(window, Format_Filters_Tagging)
        If tagging AndAlso tags IsNot Nothing Then ' the family group chosen, its people printed, two of them tagged, then Close
            When_Active(window, Sub()
                                    Choose(tags.Group_Filter, tags.Group_Filter.FindStringExact("Hillside Circle"))
                                    Say("TAGGING " & String.Join("|", tags.Available_Members.Items.Cast(Of Object)))
                                    Tick(tags.Available_Members, Function(p) p = "Ashford Sam" OrElse p = "Brennan Lucy")
                                    Roster_Steps.Press(tags.Btn_close) ' as Filter_Steps: its buttons end below the scaled window's client area
                                End Sub)
            Return True
        End If
        If TypeOf window Is Save_Template AndAlso template IsNot Nothing Then ' the template's name typed, then Save
            Dim save = CType(window, Save_Template)
            When_Active(window, Sub()
                                    Type_In(save.File_name, template)
                                    Click_On(save.btn_save)
                                End Sub)
            Return True
        End If
        If TypeOf window Is Load_Template AndAlso template IsNot Nothing Then ' the templates printed, the name chosen, then Load, or Delete (Yes) and Close
            Dim load = CType(window, Load_Template)
            When_Active(window, Sub()
                                    Say("TEMPLATES " & String.Join("|", load.Available_Records.Items.Cast(Of Object)))
                                    Choose(load.Available_Records, load.Available_Records.FindStringExact(template))
                                    If deleting Then Reply = "Yes" : Click_On(load.btn_Clear) : Say("LEFT " & String.Join("|", load.Available_Records.Items.Cast(Of Object)))
                                    Click_On(If(deleting, load.btn_Cancel, load.btn_Retrieve))
                                    If Not load.IsDisposed Then Click_On(load.btn_Cancel) ' none to load
                                End Sub)
            Return True
        End If
        If window.GetType().Name <> "DialogForm" OrElse save_as Is Nothing Then Return False
        window.BeginInvoke(New MethodInvoker(Sub() File_Chosen(window, save_as)))
        Return True
    End Function

    ''' <summary>A file dialog (Mono's file dialog window, to save or to open) gets the path typed, then its Save or Open.</summary>
    Public Sub File_Chosen(window As Form, path As String)
        Dim name = window.Controls.OfType(Of ComboBox).First(Function(c) c.Visible AndAlso c.DropDownStyle = ComboBoxStyle.DropDown)
        Dim save = window.Controls.OfType(Of Button).First(Function(b) {"Save", "Open"}.Contains(b.Text.Replace("&", "")))
        ' The dialog's start folder (a Desktop) may not exist here: its file view is moved to the job's folder first.
        Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        Dim dialog = window.GetType().GetField("owner", flags).GetValue(window)
        Dim view = GetType(FileDialog).GetField("mwfFileView", flags).GetValue(dialog)
        view.GetType().GetMethod("ChangeDirectory", flags Or Reflection.BindingFlags.Public, Nothing, {GetType(Object), GetType(String), GetType(String)}, Nothing).Invoke(view, {Nothing, IO.Path.GetDirectoryName(path), Nothing})
        name.Text = path
        save.PerformClick()
    End Sub
End Module
