Imports SOLTEREL

''' <summary>
''' The Custom Report Designer (entry 22) and Custom Directory Designer (entry 17). The report's startup dialog
''' is closed (a new report) and its objects dialog answered with two data fields and the page header (and the grouped or finance
''' field that job line 4 names); the directory's
''' startup creates one with the surname and adults' names. Each is saved under job line 3 and previewed on the first
''' families (once with no amount entered); Registry_Steps prints the viewer's pages.
''' </summary>
Module Custom_Steps
    ''' <summary>Saves the designed report as <paramref name="name"/>, prints the files saved under that name, and previews it.</summary>
    Public Sub Design(name As String)
        Dim report = Opened(Of SOLTEREL.Custom_Report)(), directory = Opened(Of Custom_Directory)() ' the report or the directory designer
        Pump(5)
        Say("OBJECTS " & String.Join("|", Enumerable.Range(0, Objects.Length).Where(Function(i) Objects(i).status = -1)))
        Call If(report IsNot Nothing, report.Custom_Save_As, directory.Custom_Save_As).PerformClick()
        Pump(5)
        Say("SAVED " & String.Join("|", IO.Directory.GetFiles(Church_Path.Replace("\", "/"), name & ".*", IO.SearchOption.AllDirectories).Select(AddressOf IO.Path.GetFileName)))
        Call If(report IsNot Nothing, report.ToolStripButton_preview, directory.ToolStripButton_preview).PerformClick()
        Pump(5)
    End Sub

    ''' <summary>New pressed on the designed report before it is saved: Yes to saving it, its save window cancelled (Answer); prints the objects still on it.</summary>
    Public Sub New_Unsaved()
        Pump(5)
        Reply = "Yes" : Opened(Of SOLTEREL.Custom_Report)().ToolStripButton_New.PerformClick() : Reply = "No"
        Pump(5)
        Say("AFTER NEW " & String.Join("|", Enumerable.Range(0, Objects.Length).Where(Function(i) Objects(i).status = -1)))
    End Sub

    ''' <summary>
    ''' Financial Records' reports. The first family's adult given the P.I.N. of input line 3 on Personal Details
    ''' (his file opened from the address book), then his giving entered as Roll_Steps.Finance enters it (the finance
    ''' project of input line 1 made first, the date of line 2): prints the reports listed under Custom Receipts, then
    ''' opens its Full Display (double-clicked), whose list Answer prints. Then the custom receipt listed last is run for
    ''' him and its preview saved in the viewer (Report_Steps); chosen again, it prints the preview the tree shows, and
    ''' the preview is clicked (Answer prints the full preview).
    ''' </summary>
    Public Sub Receipts(input As String())
        Dim menu = Global.SOLTEREL.My.MyProject.Forms.MainMenu
        Choose(menu.Address_Book, 0)
        Click_On(menu.btn_address_open) : Pump(10)
        Dim editor = Opened(Of Editor)()
        Choose(editor.Adult_list, 0)
        Legend_Steps.Area(editor, "Personal Details")
        Type_In(editor.Pin, input(2).Split("|"c)(0))
        editor.Tool_Save.PerformClick() : Pump(5) ' the toolbar's buttons, which the line under the toolbar touches
        editor.Tool_Close.PerformClick() : Pump(10)
        Roll_Steps.Finance(input)
        Dim form = Opened(Of Finance)()
        Choose(form.Item_list, 1) ' Reports
        Dim full = form.Report_tree.Nodes.Find("X6", True)(0)
        Say("CUSTOM RECEIPTS " & String.Join("|", full.Parent.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text)))
        Dim shown As IntPtr = form.Report_tree.Handle ' as on screen: a node selected before the tree has a handle is not reported
        form.Report_tree.SelectedNode = full
        GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form.Report_tree, {EventArgs.Empty})
        Pump(3)
        Dim receipt = full.Parent.LastNode
        form.Report_tree.SelectedNode = receipt
        form.ToolStripButton_Process.PerformClick() : Pump(5) ' the toolbar's button, which the hidden tabs' edge touches
        form.Report_tree.SelectedNode = full : form.Report_tree.SelectedNode = receipt ' another node and back (Finance's Activated, which reloads it, doesn't come under Mono)
        Dim picture = form.Preview_Report.Image
        Say("PREVIEW " & form.Preview_Report.Visible & " " & If(picture Is Nothing, "none", picture.Width & "x" & picture.Height))
        Dim seen As New Drawing.Rectangle(form.Preview_Report.Width \ 4, form.Preview_Report.Height \ 4, form.Preview_Report.Width \ 4, form.Preview_Report.Height \ 4)
        If Unusable(form.Preview_Report, seen) IsNot Nothing Then Say("UNUSABLE Preview_Report") : Return ' clicked on its part that the page shows
        Roster_Steps.Press(form.Preview_Report)
        Pump(3)
    End Sub

    ''' <summary>Answers the designer's dialogs; False for any other.</summary>
    Public Function Answer(window As Form) As Boolean
        Dim job = CType(GetType(Areas_Host).GetField("job", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing), String())
        If TypeOf window Is Custom_Full_Display Then Say("FULL DISPLAY " & String.Join("|", CType(window, Custom_Full_Display).Display.Items.Cast(Of Object))) : Return False ' closed by its own button
        If TypeOf window Is Full_Preview Then
            Dim shown = CType(window, Full_Preview).Preview_Report.Image
            Say("FULL PREVIEW " & If(shown Is Nothing, "none", shown.Width & "x" & shown.Height))
            Return False ' closed by its own button
        End If
        If TypeOf window Is Pre_Flight_Custom_Receipt Then ' the givers of this year loaded, all ticked, Continue
            Dim setup = CType(window, Pre_Flight_Custom_Receipt)
            When_Active(window, Sub()
                                    Click_On(setup.btn_load) : Click_On(setup.btn_tag)
                                    Say("RECEIPT FOR " & String.Join("|", setup.people.CheckedItems.Cast(Of Object)))
                                    Backup_Steps.Click_Top(setup.btn_Process) ' Continue, of which Mono shows the top
                                End Sub)
            Return True
        End If
        If Not {"custom report", "custom directory", "custom new"}.Contains(job.ElementAtOrDefault(1)) Then Return False ' the objects dialog shows as the area opens
        If TypeOf window Is Report_Objects Then
            Dim objects = CType(window, Report_Objects)
            window.BeginInvoke(New MethodInvoker(Sub()
                                                     For Each item In {"Surname", "Primary Adult Name"}
                                                         objects.Data_Objects.SetItemChecked(objects.Data_Objects.FindStringExact(item), True)
                                                     Next
                                                     objects.Page_objects.SetItemChecked(objects.Page_objects.FindStringExact("Page Header"), True)
                                                     If job.Length > 3 Then
                                                         Dim list = If(objects.Grouped_objects.FindStringExact(job(3)) > -1, objects.Grouped_objects, objects.Finance_objects) ' a grouped or a finance field
                                                         list.SetItemChecked(list.FindStringExact(job(3)), True)
                                                     End If
                                                     objects.Btn_Close.PerformClick()
                                                 End Sub))
            Return True
        End If
        If TypeOf window Is Directory_Startup Then
            Dim start = CType(window, Directory_Startup)
            start.Surname.Checked = True : start.Adults_combined.Checked = True
            window.BeginInvoke(New MethodInvoker(AddressOf start.btn_Create.PerformClick))
            Return True
        End If
        If TypeOf window Is Custom_save AndAlso job(1) = "custom new" Then window.BeginInvoke(New MethodInvoker(AddressOf CType(window, Custom_save).btn_Cancel.PerformClick)) : Return True
        If TypeOf window Is Custom_save Then
            CType(window, Custom_save).File_name.Text = job(2)
            window.BeginInvoke(New MethodInvoker(AddressOf CType(window, Custom_save).btn_save.PerformClick))
            Return True
        End If
        If TypeOf window Is custom_Preview Then
            Dim preview = CType(window, custom_Preview)
            Say("PREVIEW LIST " & String.Join("|", preview.Available_Members.Items.Cast(Of Object)))
            window.BeginInvoke(New MethodInvoker(Sub()
                                                     preview.preview_amount_in.Text = ""
                                                     preview.btn_preview_run.PerformClick() ' no amount yet: the code asks for one
                                                     preview.preview_amount_in.Text = "2"
                                                     preview.btn_preview_run.PerformClick()
                                                     preview.btn_Cancel.PerformClick()
                                                 End Sub))
            Return True
        End If
        Return False ' the viewer's pages are printed by Registry_Steps
    End Function
End Module
