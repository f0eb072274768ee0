Imports SOLTEREL

''' <summary>
''' The Registry's commitment and funeral records (Find, Next/Previous, the family link), and the
''' Registry settings dialog (main-menu entry 42), worked as a user works them.
''' </summary>
Module Registry_Steps

    ''' <summary>The job's input lines (job.txt after its entry and job name).</summary>
    Private Function Lines() As String()
        Dim job = CType(GetType(Areas_Host).GetField("job", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing), String())
        Return job.Skip(2).ToArray()
    End Function

    ''' <summary>A click as the user gives it (PerformClick does nothing on an unfocused window under Xvfb).</summary>
    Public Sub Press(c As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>Text typed into a box, then Enter.</summary>
    Public Sub Type_Enter(box As TextBox, text As String)
        box.Text = text
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(box, {New KeyEventArgs(Keys.Enter)})
    End Sub

    ''' <summary>Choices: the lists the window opens with (commitment types, the funeral tab's locations and directors).</summary>
    Public Sub Choices()
        Dim form = Opened(Of Registry_Church)()
        Say("CHOICES " & String.Join(",", form.Commitment_Type.Items.Cast(Of Object)) & "|" & String.Join(",", form.Funeral_Location.Items.Cast(Of Object)) & "|" & String.Join(",", form.Directors.Items.Cast(Of Object)))
    End Sub

    ''' <summary>
    ''' Records: each line C (commitment) or F (funeral)|surname|given|date|family person to link (or empty), entered on its
    ''' tab and saved with New. Then Previous three times (past the first) and Next on the funeral tab, Find of the commitment "Smith", and its family's links.
    ''' </summary>
    Public Sub Records()
        Dim form = Opened(Of Registry_Church)()
        For Each line In Lines()
            Dim r = line.Split("|"c)
            If r(0) = "C" Then
                form.btn_Commitment.PerformClick()
                form.Comm_Surname.Text = r(1) : form.Comm_Given.Text = r(2) : form.Commitment_date.Text = r(3)
                If r(4) <> "" Then Link_To(r(4)) : Press(form.Btn_Commitment_Link)
            Else
                form.btn_Funeral.PerformClick()
                form.Funeral_Surname.Text = r(1) : form.funeral_Given.Text = r(2) : form.Funeral_date.Text = r(3)
                If r(4) <> "" Then Link_To(r(4)) : Press(form.btn_Funeral_Link)
            End If
            form.Tool_New.PerformClick()
            Pump(2)
            Say("NEW " & r(1) & " tab " & form.Registry_Main_Tab.SelectedIndex & " left '" & form.Comm_Surname.Text & form.Funeral_Surname.Text & "'")
        Next
        For Each move In {form.Tool_Previous, form.Tool_Previous, form.Tool_Previous, form.Tool_Next}
            move.PerformClick()
            Pump(2)
            Say("MOVE " & move.Name & " " & form.Funeral_Surname.Text & " " & form.funeral_Given.Text & " " & form.funeral_Family_Link.Text)
        Next
        form.Tool_Find.PerformClick()
        Pump(2)
        Say("FOUND " & form.Registry_Main_Tab.SelectedIndex & " " & form.Comm_Surname.Text & " " & form.Comm_Given.Text & " " & form.Comm_Family_Link.Text)
        Press(form.btn_Comm_View_all_Links)
        Pump(2)
    End Sub

    ''' <summary>A commitment (surname|given|certificate|sponsor type|sponsor) typed on its tab, the sponsor type chosen from its list, and saved.</summary>
    Public Sub Sponsor(c As String())
        Dim form = Opened(Of Registry_Church)()
        Type_Commitment(form, c)
        Click_On(form.ToolButton_Save)
        Pump(2)
        Say("SPONSOR " & form.Sponsor1.Text & " " & form.Comm_sponsor1.Text)
    End Sub

    Private Sub Type_Commitment(form As Registry_Church, c As String())
        Click_On(form.btn_Commitment)
        Type_In(form.Comm_Surname, c(0)) : Type_In(form.Comm_Given, c(1)) : Type_In(form.Commitment_certificate, c(2))
        Choose(form.Sponsor1, form.Sponsor1.FindStringExact(c(3)))
        Type_In(form.Comm_sponsor1, c(4))
    End Sub

    ''' <summary>
    ''' Commitments by sponsor type: each line but the last a commitment (surname|given|certificate|sponsor type|sponsor)
    ''' typed on its tab (Type_Commitment) and saved with New; then Find, the sponsor type of the last line chosen on its
    ''' Commitment tab and Find Again pressed (Registry_Sponsor_Found).
    ''' </summary>
    Public Sub Registry_Sponsor_Find(lines As String())
        Dim form = Opened(Of Registry_Church)()
        For Each line In lines.Take(lines.Length - 1)
            Type_Commitment(form, line.Split("|"c))
            Click_On(form.Tool_New)
            Pump(2)
        Next
        Sponsor_Search = lines.Last()
        Click_On(form.Tool_Find)
        Pump(2)
    End Sub

    Private Sponsor_Search As String

    ''' <summary>The entries of a drop-down list as its opened list shows them: each painted as Mono paints a list's line (in its line's height), its text where any of it was drawn (else nothing).</summary>
    Private Function Registry_List_Shown(list As ComboBox) As String
        Dim paint = GetType(ComboBox).GetMethod("HandleDrawItem", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Return String.Join("|", Enumerable.Range(0, list.Items.Count).Select(Function(i)
                                                                                 Using line As New Drawing.Bitmap(list.Width, list.GetItemHeight(i)), g = Drawing.Graphics.FromImage(line)
                                                                                     paint.Invoke(list, {New DrawItemEventArgs(g, list.Font, New Drawing.Rectangle(0, 0, line.Width, line.Height), i, DrawItemState.None, Drawing.Color.Black, Drawing.Color.White)})
                                                                                     Dim drawn = Enumerable.Range(0, line.Width).Any(Function(x) Enumerable.Range(0, line.Height).Any(Function(y) line.GetPixel(x, y).R < 128))
                                                                                     Return If(drawn, list.Items(i).ToString(), "")
                                                                                 End Using
                                                                             End Function))
    End Function

    Private Sub Registry_Sponsor_Found(find As Registry_Find)
        Say("SPONSOR TYPES " & Registry_List_Shown(find.Sponsor_list))
        Choose(find.Sponsor_list, find.Sponsor_list.FindStringExact(Sponsor_Search))
        Click_On(find.btn_Commitment_findagain)
        Say("FIND " & Sponsor_Search & " " & String.Join("|", find.Commitment_find.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(3).Value & " " & r.Cells(4).Value)))
        Click_On(find.Btn_Close)
    End Sub

    ''' <summary>Reports: the report tab's node that the job's first line names chosen and run (the options left as they open, all years).</summary>
    Public Sub Report()
        Dim form = Opened(Of Registry_Church)()
        form.btn_Report.PerformClick()
        Pump(2)
        Dim shown As IntPtr = form.Report_tree.Handle ' its handle, as on screen: a node selected before it has one is not reported
        form.Report_tree.SelectedNode = form.Report_tree.Nodes.Find(Lines()(0), True)(0)
        Report_Sponsor = Lines().Skip(1).FirstOrDefault() ' the commitment options' sponsor type, when given
        Pump(1)
        form.ToolStripButton_Process.PerformClick()
        Pump(2)
    End Sub

    Private mapping As Boolean
    Private Report_Sponsor As String

    ''' <summary>Marriage map: Find, the Weddings tab, its first wedding mapped for the groom; the first map asks the country (answered Australia, NSW).</summary>
    Public Sub Map()
        mapping = True
        Opened(Of Registry_Church)().Tool_Find.PerformClick()
        Pump(2)
    End Sub

    ''' <summary>The wedding Find looks for (Weddings tab, its text search), opened as a user opens it.</summary>
    Public Wedding_Search As String

    Private Sub Find_Wedding(find As Registry_Find)
        Click_On(find.Find_Tab, find.Tab_Marriage)
        Type_In(find.Marriage_Search, Wedding_Search)
        Click_On(find.Btn_Marriage_Find_Again)
        Say("FIND " & String.Join("|", find.Marriage_Find.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(2).Value & " " & r.Cells(4).Value)))
        find.Marriage_Find.CurrentCell = find.Marriage_Find.Rows(0).Cells(2)
        Click_On(find.btn_address_open)
    End Sub

    Private Sub Map_From(find As Registry_Find)
        find.Find_Tab.SelectedIndex = 1
        Press(find.Btn_Marriage_Find_Again)
        find.Marriage_Find.CurrentCell = find.Marriage_Find.Rows(0).Cells(2)
        Press(find.btn_address_map)
        Press(find.Btn_Close)
        If Not find.IsDisposed Then find.DialogResult = DialogResult.Cancel ' Mono's modal loop goes on after this Close
    End Sub

    ''' <summary>Prints each page of the report the viewer shows once it has run, then closes the viewer.</summary>
    Private Sub Read_Pages(viewer As Report_Viewer)
        Dim ran As New Timer With {.Interval = 300} ' polled, so that the viewer's own run (in its Shown) is not held up
        Dim printed As Boolean = False
        AddHandler ran.Tick, Sub()
                                 If Not viewer.Visible Then ran.Stop() : Return
                                 If Not Ready(viewer) Then Return ' until its Shown, which runs the report, has run to its end
                                 If printed Then viewer.Close() : Return ' until the viewer lets itself close
                                 printed = True
                                 Dim n As Integer = 0
                                 For Each page In viewer.Viewer1.Document.Pages
                                     n += 1
                                     Say("PAGE " & n & " " & page.GetText().Replace(vbLf, "|"))
                                     Say("EDGE " & n & " " & page.Items.Select(Function(i) i.Left + i.Width).DefaultIfEmpty().Max() & " of " & page.Width) ' the right edge of what it prints
                                 Next
                                 viewer.Close()
                             End Sub
        ran.Start()
    End Sub

    Private link As String

    ''' <summary>The person the next family link picks; the picker (one window, shown again) is answered anew.</summary>
    Public Sub Link_To(person As String)
        link = person
        Dim seen = CType(GetType(Areas_Host).GetField("answered", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing), HashSet(Of Form))
        seen.RemoveWhere(Function(f) TypeOf f Is Registry_Family_Add)
    End Sub

    ''' <summary>The registry's dialogs: the family person chosen by name, Find searched for the commitment "Smith" and opened, the settings typed in.</summary>
    Public Function Answer(window As Form) As Boolean
        If TypeOf window Is Registry_Family_Add Then
            window.BeginInvoke(New MethodInvoker(Sub()
                                                     Dim pick = CType(window, Registry_Family_Add)
                                                     pick.Search_in.Text = link
                                                     pick.People_List.SelectedIndex = 0
                                                     Press(pick.btn_Ok)
                                                 End Sub))
        ElseIf TypeOf window Is Registry_Find Then
            window.BeginInvoke(New MethodInvoker(Sub()
                                                     Dim find = CType(window, Registry_Find)
                                                     If mapping Then Map_From(find) : Return
                                                     If Sponsor_Search IsNot Nothing Then Registry_Sponsor_Found(find) : Return
                                                     If Wedding_Search IsNot Nothing Then Find_Wedding(find) : Return
                                                     find.Find_Tab.SelectedIndex = 0
                                                     find.Comm_Search.Text = "smith"
                                                     Press(find.btn_Commitment_findagain)
                                                     Say("FIND " & String.Join("|", find.Commitment_find.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(3).Value & " " & r.Cells(4).Value)))
                                                     find.Commitment_find.CurrentCell = find.Commitment_find.Rows(0).Cells(3)
                                                     Press(find.btn_address_open)
                                                 End Sub))
        ElseIf TypeOf window Is Commitment_Pre_Flight AndAlso Report_Sponsor IsNot Nothing Then ' all years, the sponsor type chosen
            window.BeginInvoke(New MethodInvoker(Sub()
                                                     Dim setup = CType(window, Commitment_Pre_Flight)
                                                     setup.F_Year.Checked = True
                                                     Choose(setup.Sponsor_list, setup.Sponsor_list.FindStringExact(Report_Sponsor))
                                                     Press(setup.btn_Process)
                                                 End Sub))
        ElseIf TypeOf window Is Weddings_Pre_Flight Then
            window.BeginInvoke(New MethodInvoker(Sub() Press(CType(window, Weddings_Pre_Flight).btn_Process)))
        ElseIf TypeOf window Is Report_Viewer Then
            window.BeginInvoke(New MethodInvoker(Sub() Read_Pages(CType(window, Report_Viewer))))
        ElseIf TypeOf window Is Registry_Marriage_Map Then
            window.BeginInvoke(New MethodInvoker(Sub()
                                                     Press(CType(window, Registry_Marriage_Map).Button1)
                                                     If Not window.IsDisposed Then window.DialogResult = DialogResult.Cancel ' Mono's modal loop goes on after its Close
                                                 End Sub))
        ElseIf TypeOf window Is Mapping_Setup Then
            window.BeginInvoke(New MethodInvoker(Sub()
                                                     Dim setup = CType(window, Mapping_Setup)
                                                     setup.live_country.Text = "Australia" : setup.live_State.Text = "NSW"
                                                     Press(setup.Btn_OK)
                                                     If Not setup.IsDisposed Then setup.DialogResult = DialogResult.Cancel ' Mono's modal loop goes on after its Close
                                                 End Sub))
        ElseIf TypeOf window Is Mapping_Control Then
            Dim map = CType(window, Mapping_Control)
            Dim wait As New Timer With {.Interval = 300} ' until the address shows, after the Mapping Setup
            AddHandler wait.Tick, Sub()
                                      If map.Current_address.Text = "Label1" Then Return
                                      wait.Stop()
                                      Say("MAP " & map.Current_address.Text.Replace(vbCr, "|").Replace(vbLf, ""))
                                      Press(map.Btn_Map)
                                      Press(map.Btn_Close)
                                      If Not map.IsDisposed Then map.DialogResult = DialogResult.Cancel ' Mono's modal loop goes on after its Close
                                  End Sub
            wait.Start()
        ElseIf TypeOf window Is Registry_View_all_Links Then
            window.BeginInvoke(New MethodInvoker(Sub()
                                                     Dim links = CType(window, Registry_View_all_Links)
                                                     Say("LINKS " & String.Join("|", links.Link_People.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join(";", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value)))))
                                                     Press(links.Btn_Close)
                                                 End Sub))
        ElseIf TypeOf window Is Registry_Setup Then
            window.BeginInvoke(New MethodInvoker(Sub() Settings(CType(window, Registry_Setup))))
        Else
            Return False
        End If
        Return True
    End Function

    ''' <summary>Registry settings: each line list number|entry (0 commitment, 1 location, ...; an empty entry is typed too), or
    ''' down|list number|row (that row selected and Down pressed), then Close (Cancel where a line says cancel).</summary>
    Private Sub Settings(setup As Registry_Setup)
        Dim boxes As TextBox() = {setup.Comittment_in, setup.Location_in, setup.Officiating_in, setup.Sponsor_in, setup.Director_in, setup.Interment_In}
        Dim lists As ListBox() = {setup.Commitment, setup.Location_list, setup.Officiating, setup.Sponsor, setup.Director, setup.Interment}
        Say("OPENED " & String.Join("|", {setup.Commitment, setup.Location_list}.Select(Function(b) String.Join(",", b.Items.Cast(Of Object)))))
        For Each line In Lines().Where(Function(l) l <> "cancel")
            Dim l = line.Split("|"c)
            If l(0) = "down" Then
                setup.Item_list.SelectedIndex = CInt(l(1))
                lists(CInt(l(1))).SelectedIndex = CInt(l(2))
                Press(setup.btn_down)
                Continue For
            End If
            setup.Item_list.SelectedIndex = CInt(l(0))
            Type_Enter(boxes(CInt(l(0))), l(1))
        Next
        Say("LISTS " & String.Join("|", {setup.Commitment, setup.Location_list}.Select(Function(b) String.Join(",", b.Items.Cast(Of Object)))))
        Press(If(Lines().Contains("cancel"), setup.Button2, setup.Btn_Close))
    End Sub
End Module
