Imports SOLTEREL

''' <summary>
''' Export's steps: a Directory Export refused without its password, then a Family File Export saved where the job says;
''' Smartphone's: the people loaded, a publish refused with nobody tagged, then all tagged and published to the job's file.
''' </summary>
Module Export_Steps
    Private save_as As String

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

    ''' <summary>Selects the export whose list value is <paramref name="id"/>.</summary>
    Private Sub Pick(form As Export, id As Integer)
        For i As Integer = 0 To form.Item_list.Items.Count - 1
            If CType(form.Item_list.Items(i), Common_ListItem.ItemData).Value1 = id Then form.Item_list.SelectedIndex = i
        Next
    End Sub

    ''' <summary>The save dialog (Mono's file dialog window) gets the job's path, then Save.</summary>
    Public Function Answer(window As Form) As Boolean
        ' The export and publish windows work in their Shown and close themselves.
        If TypeOf window Is Export_Family_Progress OrElse TypeOf window Is Export_Directory_Progress OrElse TypeOf window Is Load_Families_SmartPhone OrElse TypeOf window Is Publish_To_Google Then Return True
        If window.GetType().Name <> "DialogForm" OrElse save_as Is Nothing Then Return False
        window.BeginInvoke(New MethodInvoker(Sub()
                                                 Dim name = window.Controls.OfType(Of ComboBox).First(Function(c) c.Visible AndAlso c.DropDownStyle = ComboBoxStyle.DropDown)
                                                 Dim save = window.Controls.OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = "Save")
                                                 ' The dialog's start folder (a Desktop) may not exist here: its file view is moved to the job's folder first.
                                                 Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
                                                 Dim dialog = window.GetType().GetField("owner", flags).GetValue(window)
                                                 Dim view = GetType(FileDialog).GetField("mwfFileView", flags).GetValue(dialog)
                                                 view.GetType().GetMethod("ChangeDirectory", flags Or Reflection.BindingFlags.Public, Nothing, {GetType(Object), GetType(String), GetType(String)}, Nothing).Invoke(view, {Nothing, IO.Path.GetDirectoryName(save_as), Nothing})
                                                 name.Text = save_as
                                                 save.PerformClick()
                                             End Sub))
        Return True
    End Function
End Module
