Imports SOLTEREL
Imports System.Drawing

''' <summary>
''' Portrait Manager (menu_List1 "Portrait Manager"): a person's portrait added, changed and removed from
''' image files the test makes, through the picture editor's Open dialog. Runs in Start_Host on 002 started from its
''' own start (Start_Tests.Start_Program).
''' </summary>
Public Class Portrait_Tests

    <Fact>
    Public Sub A_portrait_is_added_changed_and_removed_through_Portrait_Manager()
        Dim root As String = Nothing
        Dim output As String = Start_Tests.Start_Program(root, GetType(Portrait_Tests).FullName & " Portrait_Job", {"Smith", "John", "Mary"}, {"Brown", "Ann"})
        Assert.Contains("MESSAGE This file could not be opened as a picture.", output) ' a text file chosen first
        Assert.Contains("ADDED Mary 40x30 shown True", output)
        Assert.Contains("CHANGED Mary 20x60 shown True", output)
        Assert.Contains("REMOVED Mary False shown False", output)
        Assert.Contains("EDITOR John shows a picture False", output) ' not Mary's last one
        Assert.DoesNotContain("ERROR", output)
        Directory.Delete(root, True)
    End Sub

    ''' <summary>The job: Mary's portrait from a 40x30 picture (after a text file that is no picture), then a 20x60 one, then removed; then John's editor, he having none.</summary>
    Public Shared Sub Portrait_Job(menu As MainMenu)
        Dim folder As String = Church_Path.Replace("\", "/") ' GDI+ and the Open dialog take no backslashes
        Dim pictures As New Queue(Of String)
        Dim clicks, edited As Integer
        For Each size In {New Size(40, 30), New Size(20, 60)}
            Using picture As New Bitmap(size.Width, size.Height)
                Graphics.FromImage(picture).Clear(Color.SteelBlue)
                picture.Save(folder & size.Width & ".png", Imaging.ImageFormat.Png)
            End Using
        Next
        IO.File.WriteAllText(folder & "notes.txt", "not a picture")
        For Each chosen In {"notes.txt", "40.png", "20.png"}
            pictures.Enqueue(folder & chosen)
        Next
        Start_Host.Start_Host.Job_Answer =
            Function(dialog As Form) As Boolean
                If dialog.GetType().Name = "MessageBoxForm" Then Return Groups_Tests.Answer_Yes(dialog, "Please confirm that you wish to remove")
                Dim editor = TryCast(dialog, Common_Image_Editor)
                If editor IsNot Nothing Then
                    If edited = clicks Then Return True ' already at work on this click's picture
                    edited = clicks
                    If pictures.Count = 0 Then ' John's editor: looked at and cancelled
                        Console.WriteLine("EDITOR John shows a picture " & editor.btn_Save.Enabled)
                        editor.BeginInvoke(New MethodInvoker(AddressOf editor.btn_Cancel.PerformClick))
                        Return True
                    End If
                    editor.BeginInvoke(New MethodInvoker(
                        Sub()
                            editor.btn_Open.PerformClick()
                            If Not editor.btn_Save.Enabled Then editor.btn_Open.PerformClick() ' no picture from the text file: another try
                            editor.btn_Save.PerformClick()
                        End Sub))
                    Return True
                End If
                If Not Groups_Tests.First_Time(dialog) Then Return True
                If dialog.GetType().Name <> "DialogForm" Then Return False ' the Open dialog
                Dim name = Descendants(dialog).OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown) ' the file name (the file types list is a drop-down list)
                Dim open = Descendants(dialog).OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = "Open")
                name.Text = pictures.Dequeue()
                dialog.BeginInvoke(New MethodInvoker(AddressOf open.PerformClick))
                Return True
            End Function
        Families_Tests.Choose(menu, menu.menu_List1, "Portrait Manager")
        Dim window As Portrait_Manager = Application.OpenForms.OfType(Of Portrait_Manager)().First()
        window.ToolStripButton_Load.PerformClick()
        Families_Tests.Pump(1000)
        window.people.SelectedIndex = window.people.FindString("Smith")
        Families_Tests.Pump(300)
        Dim mary As DataGridViewRow = window.Record.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(2).Value) = "Mary")
        Dim file As String = CStr(mary.Cells(0).Value)
        Dim state = Function(head As String) As String
                        Dim shown = window.Record.Rows(mary.Index).Height > window.Record.ColumnHeadersHeight
                        If Not IO.File.Exists(file) Then Return head & " Mary False shown " & shown
                        Using stream = IO.File.OpenRead(file), saved = Image.FromStream(stream)
                            Return head & " Mary " & saved.Width & "x" & saved.Height & " shown " & shown
                        End Using
                    End Function
        For Each head In {"ADDED", "CHANGED"}
            window.Record.CurrentCell = mary.Cells(2)
            clicks += 1
            Families_Tests.Handler(window, "Btn_Image_Click").Invoke(window, {window.Btn_Image, EventArgs.Empty})
            Families_Tests.Pump(500)
            Console.WriteLine(state(head))
        Next
        Families_Tests.Handler(window, "btn_delete_Click").Invoke(window, {window.btn_delete, EventArgs.Empty})
        Families_Tests.Pump(500)
        Console.WriteLine(state("REMOVED"))
        window.Record.CurrentCell = window.Record.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(2).Value) = "John").Cells(2)
        clicks += 1
        Families_Tests.Handler(window, "Btn_Image_Click").Invoke(window, {window.Btn_Image, EventArgs.Empty})
        Families_Tests.Pump(500)
    End Sub

    Private Shared Function Descendants(parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(Descendants(c)))
    End Function
End Class
