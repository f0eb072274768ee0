Imports SOLTEREL

''' <summary>
''' Issue 22: reports. Create Reports (entry 9) runs a report chosen in its tree; the viewer's pages are read back
''' when the Report_Viewer dialog has run it.
''' </summary>
Module Report_Steps
    ''' <summary>The file that the next file dialog (Mono's DialogForm) is answered with.</summary>
    Public File_Answer As String

    ''' <summary>Create Reports: selects the tree node named by job line 3 (a report's text) and presses Process.</summary>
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
        window.Report_tree.SelectedNode = all.First(Function(n) n.Text = report)
        Say("SELECTED " & window.Report_tree.SelectedNode.Name & " process " & window.Btn_Process.Enabled)
        window.Btn_Process.PerformClick()
        Pump(5)
    End Sub

    ''' <summary>Report_Viewer: once its report has run, prints the page count and each page's printed texts (saves its preview for a custom receipt), then closes it.</summary>
    Public Function Answer(window As Form) As Boolean
        Dim job = CType(GetType(Areas_Host).GetField("job", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing), String())
        If Not {"create", "saved", "print", "custom receipts"}.Contains(job.ElementAtOrDefault(1)) Then Return False ' the other areas' jobs read their own viewers
        If TypeOf window Is Build_Master_Table_Progress Then Return True ' it closes itself when the list is built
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
                                      Say("PAGE " & p + 1 & ": " & String.Join("|", pages(p).Items.Where(Function(i) Not String.IsNullOrWhiteSpace(i.Text)).Select(Function(i) i.Text.Replace(vbCr, " ").Replace(vbLf, " "))))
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
    Private Sub Answer_File(window As Form)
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
