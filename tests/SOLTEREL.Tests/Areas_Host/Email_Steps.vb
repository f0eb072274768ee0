Imports SOLTEREL

''' <summary>The email jobs (the flexible email window of the main window's groups panel), worked after 002's start.</summary>
Module Email_Steps
    Private attachment As String

    ''' <summary>
    ''' Email Manager (main-menu entry 11): loads everyone one person a line, creates once with no subject (refused), then
    ''' with the subject (job line 3), the text (line 4) and the attachment (line 5, chosen in the file dialog) queued
    ''' for 006 (Create only); prints each queued email as 006 reads it. Only controls a user can reach are worked (Use_Steps).
    ''' </summary>
    Public Sub Manager(job As String())
        Messages_Steps.Menu_Entry(11)
        Pump(10)
        Dim form = Opened(Of A_Main_Email_control)()
        Click_On(form.Mode_Family)
        Click_On(form.mode_individual) ' a person a line
        Click_On(form.ToolStripButton_Load)
        Pump(3)
        Dim grid = CType(form.Controls.Find("Email_List", True)(0), DataGridView)
        Say("GRID " & If(Unusable(grid), "usable"))
        For Each row As DataGridViewRow In grid.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow)
            Say("ROW " & String.Join("|", row.Cells.Cast(Of DataGridViewCell).Take(5).Select(Function(c) c.Value)))
        Next
        Choose(form.Item_list, 1) ' the Compose Email page
        Type_In(form.Email_Text, job(3))
        Click_On(form.ToolStripDropDownButton1, form.Create_only)
        Pump(3)
        Type_In(form.Subject, job(2))
        Choose(form.Item_list, 2) ' the Add Attachments page
        attachment = job(4)
        Click_On(form.bnt_Attachment)
        Pump(3)
        Click_On(form.ToolStripDropDownButton1, form.Create_only)
        Pump(3)
        Say_Queued()
    End Sub

    Private list_name As String
    ''' <summary>The list member whose address Email List Edit fixes (Fixed_List).</summary>
    Private fixing As String

    ''' <summary>
    ''' The Email Manager (entry 11) in Family Format (or Individual Format), everyone loaded, then Lists:
    ''' Save New List under the name given, then Load List of it (Email_Lists, answered below); prints the window's title and the rows loaded.
    ''' </summary>
    Public Sub Manager_List(name As String, Optional individual As Boolean = False)
        list_name = name
        Messages_Steps.Menu_Entry(11)
        Pump(10)
        Dim form = Opened(Of A_Main_Email_control)()
        Click_On(If(individual, CType(form.mode_individual, Control), form.Mode_Family))
        Click_On(form.ToolStripButton_Load)
        Pump(3)
        Click_On(form.btn_List)
        Pump(3)
        Say("LIST " & form.Text)
        For Each row As DataGridViewRow In CType(form.Controls.Find("Email_List", True)(0), DataGridView).Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow)
            Say("ROW " & String.Join("|", row.Cells.Cast(Of DataGridViewCell).Take(5).Select(Function(c) c.Value)))
        Next
    End Sub

    ''' <summary>
    ''' In the Email Manager's Lists the saved list chosen, Edit List (the member Fixed to the other family member's
    ''' first address by Messages_Steps.Edit), then Load List; an email to the list created and sent as Manager_Letter does.
    ''' </summary>
    Public Sub Fixed_List(name As String, member As String)
        list_name = name : fixing = member
        Manager_Letter("", "list dispatch")
    End Sub

    ''' <summary>The saved custom letter (its name) that the flexible email window attaches before it closes (Flexible), if any.</summary>
    Public Letter As String

    ''' <summary>
    ''' The Email Manager (entry 11): everyone with an address loaded, then an email with the saved custom letter
    ''' <paramref name="name"/> attached (Attach_Letter) created (Create only). With <paramref name="options"/>
    ''' "details", Attach a Personal Details Report ticked too; with "dispatch", created and sent (Dispatch): 006, which
    ''' 002 starts, sends the queue, and is ended at its closing message once the queue is empty. With "list", the list
    ''' loaded by Lists (Fixed_List) in place of everyone.
    ''' </summary>
    Public Sub Manager_Letter(name As String, Optional options As String = "")
        Messages_Steps.Menu_Entry(11)
        Pump(10)
        Dim form = Opened(Of A_Main_Email_control)()
        If options.Contains("list") Then Click_On(form.btn_List) Else Click_On(form.ToolStripButton_Load)
        Pump(3)
        Attach_Letter(form.Item_list, form.Subject, form.custom_Letter, form.Email_Letter, name)
        If options.Contains("details") Then Click_On(form.Personal_details)
        If options.Contains("prayer") Then ' Exchange Prayer ticked on the Compose page, its Prayer Setup filled (Answer)
            Choose(form.Item_list, 1)
            Click_On(form.Exchange_Prayer)
            Click_On(form.Button_Prayer_Setup)
        End If
        If Report_Steps.Ticks IsNot Nothing Then Click_On(form.btn_details_edit) ' its Edit, the settings window ticked (Report_Steps)
        Click_On(form.ToolStripDropDownButton1, If(options.Contains("dispatch"), form.Create_and_Send, form.Create_only))
        Pump(3)
        If Not options.Contains("dispatch") Then Return
        Dim waited = Stopwatch.StartNew()
        Do While IO.Directory.GetFiles(Email_To_Send_Path, "*.Qml").Any() AndAlso waited.Elapsed.TotalSeconds < 90
            Pump(5)
        Loop
        Pump(20)
        Email_Queue_Start.Kill()
    End Sub

    ''' <summary>An email window's subject typed on its Compose page, then on Add Attachments Attach a Letter ticked and the letter chosen.</summary>
    Private Sub Attach_Letter(pages As ListBox, subject As TextBox, attach As CheckBox, letters As ListBox, name As String)
        Choose(pages, 1)
        Type_In(subject, "Welcome")
        Choose(pages, 2)
        If name = "" Then Return ' no letter
        Click_On(attach)
        Choose(letters, letters.FindStringExact(name))
    End Sub

    ''' <summary>Each queued email as 006 reads it.</summary>
    Public Sub Say_Queued()
        For Each file In IO.Directory.GetFiles(Email_To_Send_Path, "*.Qml").OrderBy(Function(f) f)
            Dim mail As New MailBee.Mime.MailMessage
            mail.LoadMessage(file)
            Say("QUEUED " & mail.To.AsString & "|" & mail.Subject & "|" & mail.BodyPlainText.Trim() & "|" & String.Join(",", mail.Attachments.Select(Function(a) a.Filename & " " & Text.Encoding.UTF8.GetString(a.Data))))
            If mail.BodyHtmlText.Contains("{\rtf") Then Say("RTF BODY " & mail.To.AsString) ' a mail reader shows the HTML part
        Next
    End Sub

    ''' <summary>
    ''' The main window's Quick Email pane: the email list (job line 3) chosen, the subject (line 4) and the text
    ''' (line 5) typed, [Given] put in by the pane's own Given button where the user clicks (before the first comma), then
    ''' Send Email; prints each queued email. Only controls a user can reach are worked (Use_Steps).
    ''' </summary>
    Public Sub Quick(job As String())
        Dim menu As MainMenu = Global.SOLTEREL.My.MyProject.Forms.MainMenu
        Click_On(menu.TabControl1, menu.TabPage9)
        Choose(menu.Email_List_Name, menu.Email_List_Name.FindStringExact(job(2)))
        Type_In(menu.Subject, job(3))
        Type_In(menu.Email_Text, job(4))
        If job(4).Contains(",") Then ' [Given] put in before the comma (a Family Format list's text has none)
            menu.Email_Text.SelectionStart = job(4).IndexOf(","c)
            Click_On(menu.ToolStripButton_Given)
        End If
        Click_On(menu.btn_send)
        Pump(10)
        Say_Queued()
    End Sub

    ''' <summary>
    ''' The main window's groups panel: the first group of "Individual Group" chosen and its Email (or SMS) button
    ''' pressed, as a user does; the flexible window it opens is worked by Flexible.
    ''' </summary>
    Public Sub Group(button As String)
        Dim menu As MainMenu = Global.SOLTEREL.My.MyProject.Forms.MainMenu
        menu.Group_Choice.SelectedIndex = menu.Group_Choice.FindStringExact("Individual Group")
        Pump(3)
        menu.Group_List.SelectedIndex = 0
        Pump(3)
        menu.GetType().GetMethod(button, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(menu, {menu, EventArgs.Empty})
        Pump(5)
        Say("RETURNED " & String.Join("|", Application.OpenForms.Cast(Of Form).Where(Function(f) f.Visible).Select(Function(f) f.GetType().Name)))
    End Sub

    ''' <summary>The main window's Address Book: its first family, SMS (the window it opens answered by Flexible).</summary>
    Public Sub Address_Sms()
        Dim menu As MainMenu = Global.SOLTEREL.My.MyProject.Forms.MainMenu
        Choose(menu.Address_Book, 0)
        Click_On(menu.btn_address_sms)
    End Sub

    ''' <summary>The main window's Address Book: its first family, Email (the window it opens answered by Flexible).</summary>
    Public Sub Address_Email()
        Dim menu As MainMenu = Global.SOLTEREL.My.MyProject.Forms.MainMenu
        Choose(menu.Address_Book, 0)
        Click_On(menu.btn_address_email)
    End Sub

    ''' <summary>The Address Book's first family emailed twice, as a user tries again; then whether the main menu takes clicks.</summary>
    Public Sub Address_Email_Twice()
        Address_Email() : Pump(10)
        Address_Email() : Pump(10)
        Say("MENU " & If(Unusable(Global.SOLTEREL.My.MyProject.Forms.MainMenu.Address_Book), "usable"))
    End Sub

    ''' <summary>The name the flexible email window saves its email under as a template (Save > Save Record) before it closes, if any.</summary>
    Public Template As String

    ''' <summary>The flexible windows load their people as they open: prints the rows loaded, then closes the window.</summary>
    Private Sub Flexible(window As Form)
        ' Its loading dialogs and its Shown (which loads and asks) end first, as a user waits for them.
        If Application.OpenForms.Cast(Of Form).SkipWhile(Function(f) f IsNot window).Skip(1).Any(Function(f) f.Visible) OrElse In_Event(window, "_Shown") Then
            Dim later As New Timer With {.Interval = 500}
            AddHandler later.Tick, Sub()
                                       later.Dispose()
                                       Flexible(window)
                                   End Sub
            later.Start()
            Return
        End If
        Dim grid = CType(window.Controls.Find(If(TypeOf window Is B_Flexible_Email_Control, "Email_List", "Sms_List"), True).FirstOrDefault(), DataGridView)
        Say("GRID " & If(Unusable(grid), "usable")) ' the people a user ticks can be reached
        For Each row As DataGridViewRow In grid.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow)
            Say("ROW " & String.Join("|", row.Cells.Cast(Of DataGridViewCell).Take(5).Select(Function(c) c.Value)))
        Next
        If Letter IsNot Nothing AndAlso TypeOf window Is B_Flexible_Email_Control Then ' an email to the group with the letter
            Dim mail = CType(window, B_Flexible_Email_Control)
            Attach_Letter(mail.Item_list, mail.Subject, mail.custom_Letter, mail.Email_Letter, Letter)
            Click_On(mail.ToolStripDropDownButton1, mail.Create_only)
            Pump(3)
        End If
        If Template IsNot Nothing AndAlso TypeOf window Is B_Flexible_Email_Control Then
            Dim mail = CType(window, B_Flexible_Email_Control)
            Choose(mail.Item_list, 1)
            Type_In(mail.Email_Text, "Dear [Given], welcome.")
            Type_In(mail.Subject, "Welcome")
            Click_On(mail.ToolStripButton_Save, mail.Tool_Save_Record)
            Pump(3)
        End If
        If TypeOf window Is B_Flexible_Sms_Control Then ' Tracking (answered by Messages_Steps) and its total
            Click_On(CType(window, B_Flexible_Sms_Control).ToolStripButton1_tracking) : Pump(3)
            Say("COUNTED " & CType(window, B_Flexible_Sms_Control).label_Tracking_txt.Text)
        End If
        window.Close()
    End Sub

    ''' <summary>Whether the window's own handler of an event (its name ending so) is running below this call.</summary>
    Private Function In_Event(window As Form, ending As String) As Boolean
        Return New Diagnostics.StackTrace().GetFrames().Any(Function(f) f.GetMethod().DeclaringType Is window.GetType() AndAlso f.GetMethod().Name.EndsWith(ending))
    End Function

    ''' <summary>What Prayer Setup is given (Answer): a scripture and a topic, or the lines ("prayer email").</summary>
    Public Prayer_Lines As String() = {"S/Rejoice in the Lord always", "1/Pray for the youth camp"}

    Public Function Answer(window As Form) As Boolean
        If TypeOf window Is Email_Load_Progress OrElse TypeOf window Is Email_Create Then Return True
        If window.GetType().Name = "DialogForm" AndAlso attachment IsNot Nothing Then ' the file dialog: the file name typed, then Open
            window.Controls.OfType(Of ComboBox).First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = attachment
            Dim open = window.Controls.OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = "Open")
            window.BeginInvoke(New MethodInvoker(Sub() GetType(Button).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(open, {EventArgs.Empty})))
            Return True
        End If
        If TypeOf window Is Email_Save AndAlso Template IsNot Nothing Then ' the template's name typed, then Save
            Dim save = CType(window, Email_Save)
            window.BeginInvoke(New MethodInvoker(Sub()
                                                     Type_In(save.File_Name, Template)
                                                     Click_Top(save.btn_group_edit)
                                                 End Sub))
            Return True
        End If
        If TypeOf window Is Exchange_Prayer_Setup Then ' Prayer_Lines, a line each (Enter ends a line with vbLf under Mono), then Close
            Dim setup = CType(window, Exchange_Prayer_Setup)
            window.BeginInvoke(New MethodInvoker(Sub()
                                                     Type_In(setup.Text_In, String.Join(vbLf, Prayer_Lines))
                                                     Click_On(setup.btn_close)
                                                 End Sub))
            Return True
        End If
        If TypeOf window Is Email_Lists Then ' Save New List under the name (or Edit List of it), then the list chosen and Load List
            Dim lists = CType(window, Email_Lists)
            window.BeginInvoke(New MethodInvoker(Sub()
                                                     If fixing Is Nothing Then
                                                         Type_In(lists.list_title, list_name)
                                                         Click_On(lists.btn_save_new)
                                                         Pump(5)
                                                     End If
                                                     Choose(lists.List_Name, lists.List_Name.FindString(list_name))
                                                     Registry_Steps.Press(lists.List_Name) ' the line clicked
                                                     If fixing IsNot Nothing Then Click_On(lists.Btn_edit)
                                                     Click_On(lists.Btn_load)
                                                 End Sub))
            Return True
        End If
        If TypeOf window Is Email_Lists_Edit Then
            window.BeginInvoke(New MethodInvoker(Sub()
                                                     Pump(3)
                                                     Messages_Steps.Edit(window, Nothing, fixing)
                                                 End Sub))
            Return True
        End If
        If TypeOf window Is B_Flexible_Email_Control OrElse TypeOf window Is B_Flexible_Sms_Control Then
            If In_Event(window, "_Load") Then ' answered while it loads: worked once its Shown has loaded the people
                AddHandler window.Shown, Sub() window.BeginInvoke(New MethodInvoker(Sub() Flexible(window)))
            Else
                window.BeginInvoke(New MethodInvoker(Sub() Flexible(window)))
            End If
            Return True
        End If
        Return False
    End Function
End Module
