Imports SOLTEREL

''' <summary>
''' The setup dialogs of main-menu list 3 (global settings, security, vision, licence, network, cloud). These
''' open modally, so their steps run when the dialog shows (Area_Steps.Answer), on job.txt's lines after the job's name.
''' </summary>
Module Setup_Steps
    Private ReadOnly Property Job As String()
        Get
            Return CType(GetType(Areas_Host).GetField("job", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing), String())
        End Get
    End Property

    ''' <summary>Works the dialog that the job's entry opened; False for any other window.</summary>
    Public Function Answer(window As Form) As Boolean
        If Job.Length < 2 Then Return False
        Dim steps As Action = Nothing
        Select Case Job(1)
            Case "licence" : If TypeOf window Is MultiUser_Licence Then steps = Sub() Licence(CType(window, MultiUser_Licence))
            Case "vision" : If TypeOf window Is Vision_setup Then steps = Sub() Vision(CType(window, Vision_setup))
            Case "global" : If TypeOf window Is Global_setup Then steps = Sub() Global_Settings(CType(window, Global_setup))
            Case "name tag" : If TypeOf window Is Global_setup Then steps = Sub() Name_Tag(CType(window, Global_setup))
            Case "mailing label" : If TypeOf window Is Global_setup Then steps = Sub() Name_Tag(CType(window, Global_setup), "Mailing Labels")
            Case "sms tracking" : If TypeOf window Is Global_setup Then steps = Sub() Sms_Tracking(CType(window, Global_setup))
            Case "sms account" : If TypeOf window Is Global_setup Then steps = Sub() Sms_Account(CType(window, Global_setup))
            Case "legend"
                If TypeOf window Is Global_setup Then steps = Sub() Legend(CType(window, Global_setup))
                If TypeOf window Is Mapping_Table Then steps = Sub() Position_Legend(CType(window, Mapping_Table))
            Case "network" : If TypeOf window Is Networking_Setup Then steps = Sub() Network(CType(window, Networking_Setup))
            Case "network folder"
                If TypeOf window Is Networking_Make_Network Then Return True ' it makes the folders in its Activated event and ends itself
                If TypeOf window Is Networking_Setup Then steps = Sub() Network_Folder(CType(window, Networking_Setup))
                If window.Text = "Browse For Folder" Then window.BeginInvoke(New MethodInvoker(Sub() Browse(window))) : Return True ' raises no Shown
            Case "toolbar"
                If TypeOf window Is Q_Main_Menu_Registration Then steps = Sub() Registration(CType(window, Q_Main_Menu_Registration))
                If TypeOf window Is About Then steps = Sub() About_Window(CType(window, About))
            Case "security" : If TypeOf window Is Security_setup Then steps = Sub() Security(CType(window, Security_setup))
            Case "cloud"
                If TypeOf window Is Cloud_Setup Then steps = Sub() Cloud(CType(window, Cloud_Setup))
                If TypeOf window Is Cloud_Message Then steps = AddressOf CType(window, Cloud_Message).Btn_Close.PerformClick ' Continue: Cloud mode wanted
            Case "locks" : If TypeOf window Is Network_locks Then steps = Sub() CType(window, Network_locks).btn_close.PerformClick()
            Case "unlock" : If TypeOf window Is Network_locks Then steps = Sub() Unlock(CType(window, Network_locks))
            Case "church" ' the church of job line 3 chosen, Load
                Dim load = TryCast(window, X_DB_To_Load)
                If load IsNot Nothing Then steps = Sub()
                                                       Choose(load.Church_Load, load.Church_Load.FindStringExact(Job(2)))
                                                       Click_On(load.btn_Load)
                                                   End Sub
        End Select
        If steps Is Nothing Then Return False
        window.BeginInvoke(New MethodInvoker(Sub() When_Shown(window, steps)))
        Return True
    End Function

    ''' <summary>A dialog whose Load shows a message is answered before it has shown: its steps wait for Shown (Mono's shown_raised).</summary>
    Private Sub When_Shown(window As Form, steps As Action)
        If CBool(GetType(Form).GetField("shown_raised", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(window)) Then steps() : Return
        Dim later As New Timer With {.Interval = 200}
        AddHandler later.Tick, Sub()
                                   later.Dispose()
                                   When_Shown(window, steps)
                               End Sub
        later.Start()
    End Sub

    ''' <summary>Multi User License: reads the window's notice, then presses its Close button as a user does.</summary>
    Private Sub Licence(window As MultiUser_Licence)
        Pump(5)
        Say("LICENCE " & window.Label1.Text)
        window.btn_button.PerformClick()
    End Sub

    Private visions As Integer

    ''' <summary>
    ''' Vision: the first opening types job line 3 and presses OK; the second reads what it shows, types job line 4 and
    ''' presses Cancel; the third reads it again and closes.
    ''' </summary>
    Private Sub Vision(window As Vision_setup)
        visions += 1
        Pump(3)
        Say("VISION " & visions & " shows '" & window.Vision_entry.Text & "'")
        If visions = 3 Then window.btn_ok.PerformClick() : Return
        window.Vision_entry.Text = Job(1 + visions)
        If visions = 1 Then window.btn_ok.PerformClick() Else window.btn_cancel.PerformClick()
    End Sub

    ''' <summary>Reopens the entry until the vision has been shown three times, printing the main menu's vision text each time.</summary>
    Public Sub Vision_Reopen()
        While visions < 3
            Say("TOOLBAR " & Global.SOLTEREL.My.MyProject.Forms.MainMenu.Toolbar_Vision.Text)
            Main_Menu_Activate_Program(35)
            Pump(5)
        End While
    End Sub

    Private globals As Integer

    ''' <summary>
    ''' Global Settings, worked through controls a user can reach (Use_Steps): job lines 3 on are the church names typed
    ''' into Church1, Church2... on Database Titles; on Email Configuration an SMTP server is given without the sender's
    ''' address (the window refuses to close), then the port, address and name, and Close. Opened again, it prints the
    ''' church names and email settings it shows (NAMES, EMAIL) and closes.
    ''' </summary>
    Private Sub Global_Settings(window As Global_setup)
        globals += 1
        Pump(3)
        Dim names As TextBox() = {window.Church1, window.Church2, window.Church3}
        Choose(window.Item_list, Page(window, "Database Titles"))
        If globals = 2 Then Say("NAMES " & String.Join("|", names.Select(Function(n) n.Text)))
        If globals = 1 Then
            For i As Integer = 2 To Job.Length - 1
                Type_In(names(i - 2), Job(i))
            Next
        End If
        Choose(window.Item_list, Page(window, "SMS Configuration"))
        If globals = 2 Then Say("SMS RETURN " & window.Sms_address.Text) Else Type_In(window.Sms_address, "0421 555 999")
        Choose(window.Item_list, Page(window, "Email Configuration"))
        If globals = 2 Then
            Say("EMAIL " & String.Join("|", {window.smtp.Text, window.Port.Text, window.Email_Address.Text, window.Email_Name.Text}))
            Click_On(window.Btn_Close)
            Return
        End If
        Type_In(window.smtp, "127.0.0.1")
        Click_On(window.Btn_Close)
        Pump(3)
        Say("STILL OPEN " & window.Visible)
        Type_In(window.Port, "2525")
        Type_In(window.Email_Address, "office@church.test")
        Type_In(window.Email_Name, "Church Office")
        Click_On(window.Btn_Close)
    End Sub

    ''' <summary>On the Name Tag page (or Mailing Labels), job line 3 typed as a new tag and Return pressed; the tag chosen again, its height and width typed, then Close, which saves.</summary>
    Private Sub Name_Tag(window As Global_setup, Optional page_title As String = "Name Tag")
        Pump(3)
        Choose(window.Item_list, Page(window, page_title))
        Dim labels = page_title = "Mailing Labels"
        Type_In(If(labels, window.l_text_in, window.t_text_in), Job(2))
        Venue_Steps.Key(If(labels, window.l_text_in, window.t_text_in), Keys.Enter)
        Choose(If(labels, window.Labels, window.NameTag), 0)
        Type_In(If(labels, window.l_height, window.t_height), "40")
        Type_In(If(labels, window.l_Width, window.t_width), "80")
        Click_On(window.Btn_Close)
    End Sub

    ''' <summary>On the SMS Tracking page, New, then job line 3 (surname|given|mobile) typed into the new row's cells; Close saves it.</summary>
    Private Sub Sms_Tracking(window As Global_setup)
        Choose(window.Item_list, Page(window, "SMS Tracking"))
        Click_On(window.Btn_New_Sms_tracking) ' its row added, its first cell being edited
        Dim grid = CType(window.Controls.Find("SMS_Tracking", True)(0), DataGridView)
        For i As Integer = 0 To 2
            grid.CurrentCell = grid(i, 0) : grid.BeginEdit(True) : grid.EditingControl.Text = Job(2).Split("|"c)(i)
        Next
        grid.CurrentCell = grid(0, 0)
        Click_On(window.Btn_Close)
    End Sub

    ''' <summary>SMS Configuration, Australia ticked and job line 3 typed (user|password|return number|cents a text|landline area|low credit), Close.</summary>
    Private Sub Sms_Account(window As Global_setup)
        Choose(window.Item_list, Page(window, "SMS Configuration"))
        Click_On(window.Option1)
        Dim boxes As TextBox() = {window.sms_name, window.sms_password, window.Sms_address, window.Cost, window.Local_Area, window.low_amount}
        For i As Integer = 0 To boxes.Length - 1
            Type_In(boxes(i), Job(2).Split("|"c)(i))
        Next
        Click_On(window.Btn_Close)
    End Sub

    ''' <summary>On the Mapping page, when no job line 3 is given, the grid typed (2 km, K, 12); Position Legend; Close, which saves.</summary>
    Private Sub Legend(window As Global_setup)
        Choose(window.Item_list, Page(window, "Mapping"))
        If Job.Length = 2 Then Type_In(window.map_km, "2") : Type_In(window.map_top, "K") : Type_In(window.map_side, "12")
        Click_On(window.btn_map)
        Click_On(window.Btn_Close)
    End Sub

    ''' <summary>Position Legend: prints its first three boxes (LEGEND), types job line 3's numbers (split by |) into its first boxes key by key, and Close.</summary>
    Private Sub Position_Legend(window As Mapping_Table)
        Dim boxes As TextBox() = {window.TextBox1, window.TextBox2, window.TextBox3}
        Say("LEGEND " & String.Join("|", boxes.Select(Function(b) b.Text)))
        Dim press = GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        For Each typed In boxes.Zip(If(Job.Length > 2, Job(2).Split("|"c), {}), Function(b, t) Tuple.Create(b, t))
            typed.Item1.Focus()
            For Each c In typed.Item2
                Dim e As New KeyPressEventArgs(c)
                press.Invoke(typed.Item1, {e})
                If Not e.Handled Then typed.Item1.Text &= c
            Next
        Next
        Click_On(window.Btn_Close)
    End Sub

    ''' <summary>The line of the options list that shows the page.</summary>
    Private Function Page(window As Global_setup, title As String) As Integer
        Return window.Item_list.Items.Cast(Of Object).Select(Function(i) i.ToString()).ToList().IndexOf(title)
    End Function

    ''' <summary>Load a New Church Database double-clicked in the main menu's database list (the program then restarts on the church chosen).</summary>
    Public Sub Load_Church()
        Dim list = Global.SOLTEREL.My.MyProject.Forms.MainMenu.DB_Listbox
        Choose(list, list.FindStringExact("Load a New Church Database"))
        GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(list, {EventArgs.Empty})
    End Sub

    ''' <summary>Opens Global Settings again from the main menu.</summary>
    Public Sub Global_Reopen()
        Main_Menu_Activate_Program(33)
        Pump(5)
    End Sub

    Private networks As Integer

    ''' <summary>
    ''' Network Configuration: the first opening chooses network mode (answering Yes to its caution) with no network
    ''' folder selected, and Wi-Fi, then Close; the second prints what it shows and closes.
    ''' </summary>
    Private Sub Network(window As Networking_Setup)
        networks += 1
        ' The window reads its settings when the window manager activates it.
        For wait As Integer = 1 To 30
            If Form.ActiveForm Is window Then Exit For
            Pump(1)
        Next
        Say("NETWORK " & networks & " network " & window.opt_network.Checked & " wifi " & window.wifi.Checked & " path " & window.Current_Path.Text)
        If networks = 1 Then
            Reply = "Yes"
            window.opt_network.PerformClick()
            Reply = "No"
            window.wifi.Checked = True
        End If
        window.btn_close.PerformClick()
    End Sub

    ''' <summary>Network mode chosen, then Create a new Network Folder, each caution answered Yes (the folder browser: Browse).</summary>
    Private Sub Network_Folder(window As Networking_Setup)
        For wait As Integer = 1 To 30
            If Form.ActiveForm Is window Then Exit For
            Pump(1)
        Next
        Reply = "Yes"
        window.opt_network.PerformClick()
        window.opt_create.PerformClick()
    End Sub

    ''' <summary>
    ''' The folder browser: its tree opened as a user opens it, My Computer, the file system's root, then each folder of job
    ''' line 3's path in turn, the last one selected, then OK.
    ''' </summary>
    Private Sub Browse(window As Form)
        Dim tree = window.Controls.OfType(Of TreeView)().First()
        Dim node = tree.Nodes(0).Nodes.Cast(Of TreeNode).First(Function(n) n.Text = "My Computer")
        node.Expand()
        node = node.Nodes(0)
        For Each folder In Job(2).Split("/"c).Where(Function(f) f <> "")
            node.Expand()
            node = node.Nodes.Cast(Of TreeNode).First(Function(n) n.Text = folder)
        Next
        tree.SelectedNode = node
        Say("FOLDER " & node.Text)
        window.Controls.OfType(Of Button)().First(Function(b) b.Text = "OK").PerformClick()
    End Sub

    ''' <summary>
    ''' The address book's first family opened with its Open button, as a user opens it to edit; the run then ends with it
    ''' open, as a program ended with a family open leaves it (in network mode, locked).
    ''' </summary>
    Public Sub Lock_Family()
        Dim menu = Global.SOLTEREL.My.MyProject.Forms.MainMenu
        menu.Address_Book.SelectedIndex = 0
        menu.btn_address_open.PerformClick()
        Pump(10)
        Say("OPEN " & String.Join("|", Application.OpenForms.Cast(Of Form).Where(Function(f) f.Visible).Select(Function(f) f.Text)))
    End Sub

    ''' <summary>Network Locked Files: prints the locks listed, ticks the first, Unlock, then Close.</summary>
    Private Sub Unlock(window As Network_locks)
        Say("LOCKS " & String.Join("|", window.Locks.Items.Cast(Of Object)))
        window.Locks.SetItemChecked(0, True)
        window.btn_unlock.PerformClick()
        window.btn_close.PerformClick()
    End Sub

    ''' <summary>Reopens Network Configuration once, after printing the Wi-Fi setting and its file.</summary>
    Public Sub Network_Reopen()
        Say("WIFI " & Connection_test & " " & IO.File.Exists(local_setting_path & "Wifi_Active.dat"))
        Main_Menu_Activate_Program(37)
        Pump(5)
    End Sub
    ''' <summary>
    ''' Security: turns security on and adds the users that job lines 3 on name (each typed, then Enter), each with a
    ''' password and the first permission of the first list (the first user also Portrait Manager of the second); Close is refused while nobody may open Security Setup,
    ''' then the first user is given it and Close saves.
    ''' </summary>
    Private Sub Security(window As Security_setup)
        window.On_Mode.Checked = True
        Dim key_down = GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        For i As Integer = 2 To Job.Length - 1
            window.User_in.Text = Job(i)
            key_down.Invoke(window.User_in, {New KeyEventArgs(Keys.Enter)})
        Next
        For i As Integer = 0 To window.User.Items.Count - 1
            window.User.SelectedIndex = i
            window.SPassword.Text = "pw" & i
            window.Level1.SelectedIndex = -1
            window.Level1.SetItemChecked(i, True)
            window.Level1.SelectedIndex = i
            If i = 0 Then ' and the first user Portrait Manager of the second list
                Dim portrait As Integer = window.Level2.FindStringExact("Portrait Manager")
                window.Level2.SelectedIndex = -1
                window.Level2.SetItemChecked(portrait, True)
                window.Level2.SelectedIndex = portrait
            End If
        Next
        Say("USERS " & String.Join("|", window.User.Items.Cast(Of Object)))
        window.btn_Close.PerformClick()
        Pump(3)
        Say("STILL OPEN " & window.Visible)
        window.User.SelectedIndex = 0
        window.Security_Check.Checked = True
        window.btn_Close.PerformClick()
    End Sub

    ''' <summary>
    ''' Cloud Guest Configuration: Cloud on, with the shared folder typed in (job line 3, where the church office
    ''' shares its data folder: made here), a user name but no password: Close is refused; then the password, and Close
    ''' (Yes to leaving before joining the Cloud network).
    ''' </summary>
    Private Sub Cloud(window As Cloud_Setup)
        IO.Directory.CreateDirectory(IO.Path.Combine(Job(2), PC_Cloud_Folder))
        window.Cloud_Active_Option.Checked = True
        window.Manual_button.Checked = True
        window.dropbox_Folder.Text = Job(2)
        window.User_Name.Text = "Ann Office"
        window.Btn_Close.PerformClick()
        Pump(3)
        Say("STILL OPEN " & window.Visible)
        window.password_entry.Text = "secret"
        Reply = "Yes"
        window.Btn_Close.PerformClick()
    End Sub

    ''' <summary>Registration: a made-up serial key and the church's name, applied, then Close.</summary>
    Private Sub Registration(window As Q_Main_Menu_Registration)
        window.Serial.Text = Job(2)
        window.c_name.Text = "St Test Uniting Church"
        window.btn_apply.PerformClick()
        window.btn_Close.PerformClick()
    End Sub

    Private Sub About_Window(window As About)
        Say("ABOUT " & window.Edition.Text & " | " & window.Church_Name.Text)
        window.btn_button.PerformClick()
    End Sub

    ''' <summary>The main menu's toolbar: Registration, then About; prints the menu's caption after each.</summary>
    Public Sub Toolbar()
        Dim menu = Global.SOLTEREL.My.MyProject.Forms.MainMenu
        menu.ToolStripButton_Registration.PerformClick()
        Pump(3)
        Say("CAPTION " & menu.Text & " | " & Engraved_Name)
        menu.Drop_Tool_About.PerformClick()
        Pump(3)
        Say("CAPTION " & menu.Text)
    End Sub
End Module
