Imports SOLTEREL

''' <summary>
''' The Custom Report (and Directory) Designer's Open: a report or directory saved before (job line 3) chosen in
''' its Open window (Retrieve pressed once with none chosen), its objects printed as they reload, then previewed on the
''' first two families. The directory's startup dialog is cancelled first. Before that, in the
''' Open window, the report is exported with Export (ticked in Custom Export, saved as job line 4), deleted (Yes), and
''' imported from that zip with Import.
''' </summary>
Module Custom_Open_Steps
    ''' <summary>Presses the designer's Open, then prints the loaded report's caption and chosen objects, and previews it.</summary>
    Public Sub Open()
        Dim report = Opened(Of SOLTEREL.Custom_Report)(), directory = Opened(Of Custom_Directory)() ' the report or the directory designer
        Dim window As Form = If(CType(report, Form), directory)
        Pump(5)
        Call If(report IsNot Nothing, report.ToolStripButton_open, directory.ToolStripButton_open).PerformClick()
        Pump(5)
        Say("LOADED " & window.Text & " | " & String.Join("|", Enumerable.Range(0, Objects.Length).Where(Function(i) Objects(i).status = -1)) & " | enabled " & window.Enabled)
        Call If(report IsNot Nothing, report.ToolStripButton_preview, directory.ToolStripButton_preview).PerformClick()
        Pump(5)
    End Sub

    ''' <summary>Answers the Open window and the preview; False for any other.</summary>
    Public Function Answer(window As Form) As Boolean
        Dim job = CType(GetType(Areas_Host).GetField("job", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing), String())
        If Not {"custom open", "directory open", "custom export"}.Contains(job.ElementAtOrDefault(1)) Then Return False
        If TypeOf window Is Directory_Startup Then window.BeginInvoke(New MethodInvoker(AddressOf CType(window, Directory_Startup).btn_cancel.PerformClick)) : Return True
        If TypeOf window Is Custom_load Then
            Dim open = CType(window, Custom_load)
            window.BeginInvoke(New MethodInvoker(Sub()
                                                     If job(1) = "custom export" Then Export_Delete_Import(open, job(2), job(3))
                                                     Say("LISTED " & String.Join("|", open.Available_Records.Items.Cast(Of Object)))
                                                     Class_Steps.Press(open.btn_Retrieve) ' none chosen yet
                                                     open.Available_Records.SelectedIndex = open.Available_Records.FindStringExact(job(2))
                                                     Class_Steps.Press(open.btn_Retrieve)
                                                     If Not open.IsDisposed Then Class_Steps.Press(open.btn_Cancel)
                                                 End Sub))
            Return True
        End If
        If job(1) = "custom export" AndAlso window.GetType().Name = "DialogForm" Then window.BeginInvoke(New MethodInvoker(Sub() Report_Steps.Answer_File(window))) : Return True ' the zip's Open (its Save: Export_Steps)
        If TypeOf window Is Custom_Export Then ' the report ticked, then Export
            Dim export = CType(window, Custom_Export)
            window.BeginInvoke(New MethodInvoker(Sub()
                                                     export.Export_list.SetItemChecked(export.Export_list.FindStringExact(job(2)), True)
                                                     Class_Steps.Press(export.btn_export)
                                                 End Sub))
            Return True
        End If
        If TypeOf window Is custom_Preview Then
            Dim preview = CType(window, custom_Preview)
            window.BeginInvoke(New MethodInvoker(Sub()
                                                     preview.preview_amount_in.Text = "2"
                                                     preview.btn_preview_run.PerformClick()
                                                     preview.btn_Cancel.PerformClick()
                                                 End Sub))
            Return True
        End If
        Return False ' the viewer's pages are printed by Registry_Steps
    End Function

    ''' <summary>The Open window's Export (Custom Export answered above, the zip saved by Export_Steps), the report deleted, then Import from the zip.</summary>
    Private Sub Export_Delete_Import(open As Custom_load, name As String, zip As String)
        Export_Steps.save_as = zip
        Class_Steps.Press(open.btn_export)
        Export_Steps.save_as = Nothing
        Report_Steps.File_Answer = zip
        open.Available_Records.SelectedIndex = open.Available_Records.FindStringExact(name)
        Reply = "Yes" : Class_Steps.Press(open.btn_Clear) : Reply = "No"
        Say("DELETED " & String.Join("|", open.Available_Records.Items.Cast(Of Object)))
        Class_Steps.Press(open.Btn_File_import)
    End Sub
End Module
