Imports SOLTEREL

''' <summary>The jobs (the SMS Manager, the message board), worked after 002's start.</summary>
Module Messages_Steps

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

    ''' <summary>
    ''' The message board (the main window's last tab): "write" types each input line into it, ticks
    ''' "show on start up" and closes the program, which saves the board; "read" prints the tab the
    ''' start opened and the board's text.
    ''' </summary>
    Public Sub Board(job As String())
        Dim menu As MainMenu = Global.SOLTEREL.My.MyProject.Forms.MainMenu
        If job(2) = "read" Then
            Say("BOARD tab " & menu.TabControl1.SelectedIndex & " ticked " & menu.Message_on_startup.Checked & " text " & Replace(Replace(menu.TextControl.Text, vbCr, ""), vbLf, "|"))
            Return
        End If
        menu.TabControl1.SelectedIndex = 5
        Pump(2)
        menu.TextControl.Text = String.Join(vbLf, job.Skip(3))
        menu.Message_on_startup.Checked = True
        menu.Close()
        Pump(5)
        Say("CLOSED " & menu.IsDisposed)
    End Sub

    ''' <summary>Runs a form's own event handler, as its control does when used.</summary>
    Private Sub Press(form As Form, handler As String)
        form.GetType().GetMethod(handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).Invoke(form, {form, EventArgs.Empty})
        Pump(3)
    End Sub

    ''' <summary>
    ''' SMS Manager: prints the credit the gateway gave, loads everyone one person a line, types the message
    ''' (job line 3), creates it once without a Return ID (refused) and once with job line 4 as the Return ID,
    ''' then prints each queue file and the history the creation wrote.
    ''' </summary>
    Public Sub Sms(job As String())
        Menu_Entry(10)
        Pump(10)
        Dim form = Opened(Of A_Main_Sms_Control)()
        Say("CREDIT " & form.Label_Available_Credit.Text & " texts " & form.Label_Txt_available.Text)
        form.mode_individual.Checked = True
        Press(form, "ToolStripButton_Load_Click")
        For Each row As DataRow In Global_Table.Rows ' the list's rows
            Say("ROW " & String.Join("|", row.ItemArray.Take(5)))
        Next
        form.Item_list.SelectedIndex = 1 ' the Compose SMS page
        form.Sms_Text.Text = job(2)
        form.Return_Id.Text = ""
        Click_On(form.ToolStripDropDownButton1, form.Create_only) ' Send, Send & Hold in SMS Queue
        form.Return_Id.Text = job(3)
        Click_On(form.ToolStripDropDownButton1, form.Create_only)
        For Each file In IO.Directory.GetFiles(Sms_To_Send_Path, "*.Qsm").OrderBy(Function(f) f)
            Say("QUEUED " & String.Join("|", IO.File.ReadAllLines(file).Take(6)))
        Next
        For Each file In IO.Directory.GetFiles(Sms_History_Path, "*.sms")
            Using box As New RichTextBox
                box.LoadFile(file)
                Say("HISTORY " & Replace(Replace(box.Text, vbCr, ""), vbLf, "|"))
            End Using
        Next
    End Sub

    Private list_name As String
    Private Sms_Message As String

    ''' <summary>SMS Manager's Lists: everyone loaded one a line (one a family with <paramref name="family"/>) and tagged, then Lists (Save New under the name given, then Load List of it); prints the window's title and rows.</summary>
    Public Sub Sms_List(name As String, family As Boolean)
        list_name = name
        Menu_Entry(10)
        Pump(10)
        Dim form = Opened(Of A_Main_Sms_Control)()
        If family Then Click_On(form.Mode_Family) Else form.mode_individual.Checked = True
        Press(form, "ToolStripButton_Load_Click")
        Press(form, "Button2_Click") ' Tag
        Press(form, "btn_List_Click")
        Pump(3)
        Say("LIST " & form.Text & " | " & CType(form.Controls.Find("Sms_List", True)(0), DataGridView).Rows.Count & " rows")
    End Sub

    Private editing, edited As Boolean

    ''' <summary>The main window's Quick SMS list double-clicked (its members window answered below), then SMS Manager's Lists, the list chosen, Edit List twice (below).</summary>
    Public Sub Edit_List(name As String)
        list_name = name : editing = True
        Dim menu As MainMenu = Global.SOLTEREL.My.MyProject.Forms.MainMenu
        Click_On(menu.TabControl1, menu.TabPage8)
        Choose(menu.Sms_List_Name, menu.Sms_List_Name.FindStringExact(name))
        GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(menu.Sms_List_Name, {EventArgs.Empty})
        Menu_Entry(10) : Pump(10)
        Dim form = Opened(Of A_Main_Sms_Control)()
        form.WindowState = FormWindowState.Maximized : Pump(3) ' by its title bar: at the main window's size Lists lies at its edge
        Click_On(form.btn_List)
    End Sub

    ''' <summary>
    ''' The list's rows printed; the first time the person ticked to
    ''' remove (where one is named), the one chosen: its phones (or addresses) printed, Fixed and the other family member's
    ''' first one, then Close (Yes); the second time Close.
    ''' </summary>
    Public Sub Edit(edit As Form, remove As String, fixed As String)
        Dim find = Function(name As String) edit.Controls.Find(name, True)(0)
        Dim grid = CType(find("People_list"), DataGridView), own = CType(find("Family"), ListBox), others = CType(find("others"), ListBox)
        Dim row = Function(n As String) grid.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(1).Value) = n).Index
        Say("EDIT " & String.Join("|", grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(1).Value & " " & r.Cells(2).Value)))
        If Not edited Then
            edited = True
            If remove IsNot Nothing Then
                grid.CurrentCell = grid.Rows(row(remove)).Cells(0)
                GetType(DataGridView).GetMethod("OnCellContentClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, {New DataGridViewCellEventArgs(0, row(remove))})
            End If
            grid.CurrentCell = grid.Rows(row(fixed)).Cells(1) : Pump(2)
            Say("PHONES " & String.Join("|", own.Items.Cast(Of Object)) & " / " & String.Join("|", others.Items.Cast(Of Object)))
            Click_On(find("RadioButton_Fixed")) : Pump(2)
            Choose(others, 0)
            Reply = "Yes"
        End If
        Click_On(find("Btn_Close"))
        Reply = "No"
    End Sub

    ''' <summary>
    ''' The main window's Quick SMS: on its SMS tab the list chosen and the text typed, Send SMS; in the Quick SMS
    ''' window it opens, once its people are loaded, Send, which starts the SMS queue program; waits for it to end.
    ''' </summary>
    Public Sub Quick(list As String, text As String)
        Dim menu As MainMenu = Global.SOLTEREL.My.MyProject.Forms.MainMenu
        Click_On(menu.TabControl1, menu.TabPage8)
        Choose(menu.Sms_List_Name, menu.Sms_List_Name.FindStringExact(list))
        Type_In(menu.Sms_Text, text)
        Click_On(menu.Btn_Send_Sms)
        Dim waited = Stopwatch.StartNew()
        Do While (Opened(Of Sms_Quick)() Is Nothing OrElse Opened(Of Sms_Quick)().record_no.Text = "") AndAlso waited.Elapsed.TotalSeconds < 30
            Pump(5) ' its Shown loads the list (Sms_Load_Progress) before the total shows
        Loop
        Dim quick = Opened(Of Sms_Quick)()
        Say("QUICK " & quick.record_no.Text)
        Click_On(quick.Btn_Send)
        Pump(10)
        Queue_Sent()
    End Sub

    ''' <summary>
    ''' SMS Manager: the families loaded one a line, Tracking (answered below) and the Tracking total printed; the
    ''' text typed with a return ID and sent by Send to SMS Queue then Dispatch them (its cost question answered Yes).
    ''' </summary>
    Public Sub Tracking_Sms(text As String)
        Menu_Entry(10) : Pump(10)
        Dim form = Opened(Of A_Main_Sms_Control)()
        Click_On(form.Mode_Family)
        Click_On(form.ToolStripButton_Load) : Pump(3)
        Click_On(form.ToolStripButton1_tracking) : Pump(3)
        Say("COUNTED " & form.label_Tracking_txt.Text)
        Choose(form.Item_list, 1) ' the Compose SMS page
        form.Sms_Text.Text = text
        Type_In(form.Return_Id, "0400000000")
        Reply = "Yes"
        Click_On(form.ToolStripDropDownButton1, form.Create_and_Send)
        Pump(10)
        Queue_Sent()
    End Sub

    ''' <summary>The Registry's commitment person (surname|given|mobile) typed, then SMS (its window answered below; with a fourth part, that text sent from it).</summary>
    Public Sub Registry_Sms(c As String())
        Sms_Message = c.Skip(3).FirstOrDefault()
        Dim form = Opened(Of Registry_Church)()
        Click_On(form.btn_Commitment)
        Type_In(form.Comm_Surname, c(0)) : Type_In(form.Comm_Given, c(1)) : Type_In(form.Comm_mobile, c(2))
        Click_On(form.Btn_Commitment_SMS)
    End Sub

    Private Sms_Saved As String

    ''' <summary>A funeral (deceased surname|given, contact surname|given|mobile) typed on its tab, then SMS (its window answered below: the sixth part saved and retrieved).</summary>
    Public Sub Registry_Funeral_Sms(c As String())
        Sms_Saved = c(5)
        Dim form = Opened(Of Registry_Church)()
        Click_On(form.btn_Funeral)
        Type_In(form.Funeral_Surname, c(0)) : Type_In(form.funeral_Given, c(1))
        Type_In(form.Funeral_Relationship_Surname, c(2)) : Type_In(form.Funeral_Relationship_Given, c(3)) : Type_In(form.Funeral_Relationship_Mobile, c(4))
        Click_On(form.Btn_Funeral_Sms)
    End Sub

    Private reminder_text As String

    ''' <summary>Rosters' SMS/Email > SMS - Roster Reminder (answered below), the input line its text.</summary>
    Public Sub Roster_Reminder(text As String)
        reminder_text = text
        Roster_Steps.Press(Opened(Of Rosters)().ToolStripMenuItem_Send_SMS)
    End Sub

    ''' <summary>
    ''' SMS - Roster Reminder, once active: its Return ID, credit and events printed; the first event, its duties
    ''' and first date ticked and chosen, the people listed printed, the text typed, Send to the Internet (its cost question
    ''' answered Yes), the SMS queue program waited for, then Close.
    ''' </summary>
    Private Sub Reminder_Sms(window As SMS_Reminder)
        Say("REMINDER return " & window.Return_Id.Text & " credit " & window.Label_Available_Credit.Text & " events " & String.Join("|", window.Project.Items.Cast(Of Object)))
        If window.Project.Items.Count > 0 Then
            Tick(window.Project, Function(name) name = window.Project.Items(0).ToString())
            Tick(window.Duty, Function(name) True)
            Choose(window.start, 0)
            Say("ON DUTY " & String.Join("|", CType(window.Controls.Find("Send_SMS", True)(0), DataGridView).Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(2).Value & " " & r.Cells(5).Value)))
            Type_In(window.Sms_Text, reminder_text)
            Reply = "Yes"
            Click_On(window.ToolStripDropDownButton1, window.Create_and_Send)
            Reply = "No"
            Pump(10)
            Queue_Sent()
        End If
        Click_On(window.ToolStripButton_Close)
    End Sub

    ''' <summary>Waits (a minute at most) for the SMS queue program to send what is queued.</summary>
    Private Sub Queue_Sent()
        Dim waited = Stopwatch.StartNew()
        Do While (IO.Directory.GetFiles(Sms_To_Send_Path, "*.Qsm").Any() OrElse IO.File.Exists(Sms_Data_Path & "Queue_Active.Dat")) AndAlso waited.Elapsed.TotalSeconds < 60
            Pump(5)
        Loop
    End Sub

    Public Function Answer(window As Form) As Boolean
        If TypeOf window Is Sms_Tracking_Control Then ' its numbers printed, each ticked by a click on its box, then Close
            window.BeginInvoke(New MethodInvoker(Sub()
                                                     Dim grid = CType(window.Controls.Find("Sms_tracking", True)(0), DataGridView)
                                                     Say("TRACKING " & String.Join("|", grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(2).Value & " " & r.Cells(3).Value)))
                                                     For Each row As DataGridViewRow In grid.Rows
                                                         grid.CurrentCell = row.Cells(0)
                                                         GetType(DataGridView).GetMethod("OnCellContentClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, {New DataGridViewCellEventArgs(0, row.Index)})
                                                     Next
                                                     Class_Steps.Press(CType(window, Sms_Tracking_Control).Btn_Close) ' on the part the window's lower edge leaves
                                                 End Sub))
            Return True
        End If
        If TypeOf window Is C_Flexible_Sms_Control Then ' its people printed; Tracking (answered above), its total printed, or the text sent; then Close
            Dim sms = CType(window, C_Flexible_Sms_Control)
            window.BeginInvoke(New MethodInvoker(Sub()
                                                     Say("LISTED " & String.Join("|", CType(sms.Controls.Find("Sms_List", True)(0), DataGridView).Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(1).Value & " " & r.Cells(2).Value & " " & r.Cells(3).Value)) & " tagged " & sms.Tag_Amount.Text & " credit " & sms.Label_Available_Credit.Text)
                                                     If Sms_Saved IsNot Nothing Then ' Compose SMS chosen in the list, the text typed, Save (named below), the text cleared, Retrieve (chosen below)
                                                         Choose(sms.Item_list, sms.Item_list.FindStringExact("Compose SMS"))
                                                         Type_In(sms.Sms_Text, Sms_Saved)
                                                         Click_On(sms.ToolStripButton1_save, sms.Tool_Save_Record)
                                                         Type_In(sms.Sms_Text, "")
                                                         Click_On(sms.ToolStripButton2_retrieve)
                                                         Say("RETRIEVED " & sms.Sms_Text.Text)
                                                         Click_On(sms.ToolStripButton_Close)
                                                         Return
                                                     End If
                                                     If Sms_Message IsNot Nothing Then
                                                         Click_On(sms.TabControl, sms.TabPage2)
                                                         Type_In(sms.Sms_Text, Sms_Message)
                                                         Type_In(sms.Return_Id, "0400000000")
                                                         Reply = "Yes" ' the cost question
                                                         Click_On(sms.ToolStripDropDownButton1, sms.Create_and_Send)
                                                         Pump(10)
                                                         Queue_Sent()
                                                         Click_On(sms.ToolStripButton_Close)
                                                         Return
                                                     End If
                                                     Click_On(sms.ToolStripButton1_tracking) : Pump(3)
                                                     Say("COUNTED " & sms.label_Tracking_txt.Text)
                                                     Click_On(sms.ToolStripButton_Close)
                                                 End Sub))
            Return True
        End If
        If TypeOf window Is Sms_Save Then window.BeginInvoke(New MethodInvoker(Sub() Registry_Steps.Type_Enter(CType(window, Sms_Save).File_Name, "Funeral"))) : Return True ' named, then Enter
        If TypeOf window Is Sms_Retrieve Then ' the saved text chosen, then Retrieve
            Dim saved = CType(window, Sms_Retrieve)
            window.BeginInvoke(New MethodInvoker(Sub()
                                                     Choose(saved.Available_Records, saved.Available_Records.FindStringExact("Funeral"))
                                                     Class_Steps.Press(saved.btn_Retrieve) ' on the part the window's lower edge leaves
                                                 End Sub))
            Return True
        End If
        If TypeOf window Is SMS_Reminder Then When_Active(window, Sub() Reminder_Sms(CType(window, SMS_Reminder))) : Return True
        If TypeOf window Is Sms_Main_Menu_List_display Then
            Dim shown = CType(window, Sms_Main_Menu_List_display)
            window.BeginInvoke(New MethodInvoker(Sub()
                                                     Pump(3)
                                                     Say("MEMBERS " & shown.record_no.Text & " | " & String.Join("|", shown.members.Items.Cast(Of Object)))
                                                     Click_On(shown.Btn_Close)
                                                 End Sub))
            Return True
        End If
        If TypeOf window Is Sms_Lists_Edit Then
            window.BeginInvoke(New MethodInvoker(Sub()
                                                     Pump(3)
                                                     Edit(CType(window, Sms_Lists_Edit), "Thorsell Leif", "Quenby Maren")
                                                 End Sub))
            Return True
        End If
        If Not TypeOf window Is Sms_Lists Then Return False
        Dim lists = CType(window, Sms_Lists)
        If editing Then
            window.BeginInvoke(New MethodInvoker(Sub()
                                                     Choose(lists.List_Name, lists.List_Name.FindStringExact(list_name))
                                                     Registry_Steps.Press(lists.List_Name) ' the line clicked
                                                     Click_On(lists.Btn_edit) ' edited (above)
                                                     Click_On(lists.Btn_edit) ' shown again
                                                     Class_Steps.Press(lists.Btn_Close) ' on the part the window's lower edge leaves
                                                 End Sub))
            Return True
        End If
        window.BeginInvoke(New MethodInvoker(Sub()
                                                 Type_In(lists.list_title, list_name)
                                                 Click_On(lists.btn_save_new)
                                                 Pump(5) ' the window active again after the message, its focus back on the name box
                                                 lists.List_Name.Focus()
                                                 Choose(lists.List_Name, lists.List_Name.FindString(list_name))
                                                 Registry_Steps.Press(lists.List_Name) ' the line clicked
                                                 Click_On(lists.Btn_load)
                                             End Sub))
        Return True
    End Function

    ''' <summary>The progress windows of these jobs do their work and close themselves: they are left alone.</summary>
    Public Function Working(window As Form) As Boolean
        Return TypeOf window Is Sms_Get_Balance OrElse TypeOf window Is Build_Master_Table_Progress OrElse TypeOf window Is Sms_Load_Progress OrElse TypeOf window Is Sms_Create OrElse TypeOf window Is SMS_Reminder_Create
    End Function
End Module
