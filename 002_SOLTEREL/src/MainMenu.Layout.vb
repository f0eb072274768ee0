' Layout of MainMenu: the files declare its controls but hold no InitializeComponent.
Partial Public Class MainMenu
    ''' <summary>Makes the controls that this form's code uses and lays them out plainly: the strips at the
    ''' top and bottom, the other controls one after another in a scrolling panel (the files hold no
    ''' layout for this form).</summary>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.SuspendLayout()
        Dim layout As New System.Windows.Forms.FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoScroll = True, .Name = "Layout_Panel"}
        Me.Email_List = New System.Windows.Forms.DataGridView()
        Me.visitation_list = New DataGridView()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton_Exit = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Manual = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Registration = New System.Windows.Forms.ToolStripButton()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Program_Selection = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.menu_List0 = New System.Windows.Forms.ListBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.menu_List1 = New System.Windows.Forms.ListBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.menu_List2 = New System.Windows.Forms.ListBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.menu_List3 = New System.Windows.Forms.ListBox()
        Me.StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.Address_Book = New System.Windows.Forms.ListBox()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.Toolbar_date = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Toolbar_Vision = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Background_timer = New System.Windows.Forms.Timer(Me.components)
        Me.Group_people = New System.Windows.Forms.ListBox()
        Me.Group_List = New System.Windows.Forms.ListBox()
        Me.Group_Choice = New System.Windows.Forms.ComboBox()
        Me.Group_Total = New System.Windows.Forms.Label()
        Me.TextControl = New TXTextControl.TextControl()
        Me.ButtonBar1 = New TXTextControl.ButtonBar()
        Me.Message_on_startup = New System.Windows.Forms.CheckBox()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btn_address_report = New System.Windows.Forms.Button()
        Me.File_count = New System.Windows.Forms.Label()
        Me.btn_address_map = New System.Windows.Forms.Button()
        Me.btn_address_email = New System.Windows.Forms.Button()
        Me.btn_address_sms = New System.Windows.Forms.Button()
        Me.btn_address_open = New System.Windows.Forms.Button()
        Me.Address_book_Filter1 = New System.Windows.Forms.ComboBox()
        Me.Fast_Find = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btn_address_edit = New System.Windows.Forms.Button()
        Me.btn_group_map = New System.Windows.Forms.Button()
        Me.btn_group_edit = New System.Windows.Forms.Button()
        Me.btn_group_open = New System.Windows.Forms.Button()
        Me.btn_group_email = New System.Windows.Forms.Button()
        Me.btn_group_sms = New System.Windows.Forms.Button()
        Me.btn_group_report = New System.Windows.Forms.Button()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.address2 = New System.Windows.Forms.TextBox()
        Me.address1 = New System.Windows.Forms.TextBox()
        Me.Email_Text = New TXTextControl.TextControl()
        Me.Subject = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Email_Button_Bar = New TXTextControl.ButtonBar()
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton_Given = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_Surname = New System.Windows.Forms.ToolStripButton()
        Me.Email_List_Name = New System.Windows.Forms.ListBox()
        Me.btn_send = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Dummy_checkbox = New System.Windows.Forms.CheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Sms_List_Name = New System.Windows.Forms.ListBox()
        Me.Sms_Text = New TXTextControl.TextControl()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton1_Clear = New System.Windows.Forms.ToolStripButton()
        Me.Schedule_Pick_Time = New System.Windows.Forms.DateTimePicker()
        Me.Schedule_Pick_Date = New System.Windows.Forms.DateTimePicker()
        Me.Schedule = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.label_Txt = New System.Windows.Forms.Label()
        Me.label_label_Txt = New System.Windows.Forms.Label()
        Me.Label_Characters = New System.Windows.Forms.Label()
        Me.Label_Label_Characters = New System.Windows.Forms.Label()
        Me.ToolStripDropDownButton2 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.Speller_Switch = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.speller_switch2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.spell_options = New System.Windows.Forms.ToolStripMenuItem()
        Me.Spell_Image = New System.Windows.Forms.ImageList(Me.components)
        Me.EditUserDictionaryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditUserDictionaryToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Btn_Send_Sms = New System.Windows.Forms.Button()
        Me.HelpContentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpIndexToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FenviVioManualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.AboutFenviVioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Pre_Visit_Note = New System.Windows.Forms.TextBox()
        Me.Btn_Delete = New System.Windows.Forms.Button()
        Me.Btn_visit_note_save = New System.Windows.Forms.Button()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Dummy_key = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.email_panel = New System.Windows.Forms.Panel()
        Me.sms_panel = New System.Windows.Forms.Panel()
        Me.group_panel = New System.Windows.Forms.Panel()
        Me.Setup_tab = New System.Windows.Forms.Button()
        Me.Utilities_Tab = New System.Windows.Forms.Button()
        Me.Explore_tab = New System.Windows.Forms.Button()
        Me.Church_Tab = New System.Windows.Forms.Button()
        Me.menu0_background = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.menu1_background = New System.Windows.Forms.Label()
        Me.menu2_background = New System.Windows.Forms.Label()
        Me.menu3_background = New System.Windows.Forms.Label()
        Me.DB_Listbox = New System.Windows.Forms.ListBox()
        Me.DB_Listbox_background = New System.Windows.Forms.Label()
        Me.family_portrait = New System.Windows.Forms.PictureBox()
        Me.Portrait_background = New System.Windows.Forms.PictureBox()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Alert_timer = New System.Windows.Forms.Timer(Me.components)
        Me.Getting_Started_Menu = New System.Windows.Forms.ToolStripMenuItem()
        Me.Status_Label = New System.Windows.Forms.Label()
        Me.Church_Status = New System.Windows.Forms.Label()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.Cloud_DB = New System.Windows.Forms.ToolStripButton()
        Me.syn_label = New System.Windows.Forms.Label()
        Me.Cloud_items_sync = New System.Windows.Forms.Label()
        Me.Cloud_Timer = New System.Windows.Forms.Timer(Me.components)
        Me.ContextMenu_Clipboard1 = New System.Windows.Forms.ContextMenuStrip()
        Me.Context_Cut1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Context_Copy1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Context_Paste1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.Context_Undo1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Context_Redo1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.Context_Search1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenu_Clipboard2 = New System.Windows.Forms.ContextMenuStrip()
        Me.Context_Cut2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Context_Copy2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Context_Paste2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.Context_Undo2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Context_Redo2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.Context_Search2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Context_Colour2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Context_Background2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenu_Clipboard3 = New System.Windows.Forms.ContextMenuStrip()
        Me.Context_Cut3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Context_Copy3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Context_Paste3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.Context_Undo3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Context_Redo3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.Context_Search3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Context_Colour3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Context_Background3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Display_Full_Name = New System.Windows.Forms.RadioButton()
        Me.Display_Initial = New System.Windows.Forms.RadioButton()
        Me.Dashboard_btn = New System.Windows.Forms.ToolStripButton()
        Me.Dashboard_separator = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripDropDownButton_Toolbox = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripMenuItem_Family = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_Groups = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_QuickDate = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem_Scribble = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem_Manual = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem_Navigate = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_Exit = New System.Windows.Forms.ToolStripMenuItem()
        Me.Btn_Alerts = New System.Windows.Forms.Button()
        Me.Alerts_List = New System.Windows.Forms.ListBox()
        Me.TxSpellChecker1 = New TXTextControl.Proofing.TXSpellChecker(Me.components)
        Me.ToolStripDropDownButton_Help = New System.Windows.Forms.ToolStripDropDownButton()
        Me.Btn_Help_File = New System.Windows.Forms.ToolStripMenuItem()
        Me.Btn_Help_Remote = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.GettingStartedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Cloud_Syn_Now = New ToolStripButton()
        Me.ToolStripButton_Update = New ToolStripDropDownButton()
        Me.ToolStripMenuItem1 = New ToolStripMenuItem()
        Me.ToolStripSeparator15 = New ToolStripSeparator()
        Me.ToolStripMenuItem3 = New ToolStripMenuItem()
        Me.Venue_Btn = New ToolStripButton()
        Me.ToolStripSeparator16 = New ToolStripSeparator()
        Me.ToolStripMenuItem4 = New ToolStripMenuItem()
        Me.ToolStripSeparator17 = New ToolStripSeparator()
        Me.ToolStripMenuItem5 = New ToolStripMenuItem()
        Me.Drop_Tool_About = New ToolStripMenuItem()
        Me.ToolStripButton_Tutor = New ToolStripButton()
        Me.ToolStripMenuItem6 = New ToolStripMenuItem()
        Me.Btn_complete = New Button()
        Me.Btn_Error_Report = New Button()
        Me.Toolbar_Logedin = New ToolStripStatusLabel()
        Me.Email_List.Name = "Email_List"
        Me.Email_List.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Email_List)
        Me.visitation_list.Name = "visitation_list"
        Me.visitation_list.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.visitation_list)
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Text = "FileToolStripMenuItem"
        Me.MenuStrip1.Items.Add(Me.FileToolStripMenuItem)
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Text = "HelpToolStripMenuItem"
        Me.MenuStrip1.Items.Add(Me.HelpToolStripMenuItem)
        Me.ToolStripButton_Exit.Name = "ToolStripButton_Exit"
        Me.ToolStripButton_Exit.Text = "ToolStripButton Exit"
        Me.ToolStrip1.Items.Add(Me.ToolStripButton_Exit)
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStrip1.Items.Add(Me.ToolStripSeparator3)
        Me.ToolStripButton_Manual.Name = "ToolStripButton_Manual"
        Me.ToolStripButton_Manual.Text = "ToolStripButton Manual"
        Me.ToolStrip1.Items.Add(Me.ToolStripButton_Manual)
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStrip1.Items.Add(Me.ToolStripSeparator4)
        Me.ToolStripButton_Registration.Name = "ToolStripButton_Registration"
        Me.ToolStripButton_Registration.Text = "ToolStripButton Registration"
        Me.ToolStrip1.Items.Add(Me.ToolStripButton_Registration)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.TabControl1)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Text = "TabPage5"
        Me.TabControl1.TabPages.Add(Me.TabPage5)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Text = "TabPage6"
        Me.TabControl1.TabPages.Add(Me.TabPage6)
        Me.Program_Selection.Name = "Program_Selection"
        Me.Program_Selection.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Program_Selection)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Text = "TabPage1"
        Me.TabControl1.TabPages.Add(Me.TabPage1)
        Me.PictureBox1.Name = "PictureBox1"
        layout.Controls.Add(Me.PictureBox1)
        Me.menu_List0.Name = "menu_List0"
        Me.menu_List0.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.menu_List0)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Text = "TabPage2"
        Me.TabControl1.TabPages.Add(Me.TabPage2)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Text = "TabPage3"
        Me.TabControl1.TabPages.Add(Me.TabPage3)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Text = "TabPage4"
        Me.TabControl1.TabPages.Add(Me.TabPage4)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Label1"
        layout.Controls.Add(Me.Label1)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Label2"
        layout.Controls.Add(Me.Label2)
        Me.PictureBox2.Name = "PictureBox2"
        layout.Controls.Add(Me.PictureBox2)
        Me.menu_List1.Name = "menu_List1"
        Me.menu_List1.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.menu_List1)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Label3"
        layout.Controls.Add(Me.Label3)
        Me.PictureBox3.Name = "PictureBox3"
        layout.Controls.Add(Me.PictureBox3)
        Me.menu_List2.Name = "menu_List2"
        Me.menu_List2.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.menu_List2)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Label4"
        layout.Controls.Add(Me.Label4)
        Me.PictureBox4.Name = "PictureBox4"
        layout.Controls.Add(Me.PictureBox4)
        Me.menu_List3.Name = "menu_List3"
        Me.menu_List3.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.menu_List3)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Text = "TabPage7"
        Me.TabControl1.TabPages.Add(Me.TabPage7)
        Me.Address_Book.Name = "Address_Book"
        Me.Address_Book.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Address_Book)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Text = "TabPage8"
        Me.TabControl1.TabPages.Add(Me.TabPage8)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Text = "TabPage9"
        Me.TabControl1.TabPages.Add(Me.TabPage9)
        Me.Toolbar_date.Name = "Toolbar_date"
        Me.Toolbar_date.Text = "Toolbar date"
        Me.StatusStrip.Items.Add(Me.Toolbar_date)
        Me.Toolbar_Vision.Name = "Toolbar_Vision"
        Me.Toolbar_Vision.Text = "Toolbar Vision"
        Me.StatusStrip.Items.Add(Me.Toolbar_Vision)
        Me.Group_people.Name = "Group_people"
        Me.Group_people.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Group_people)
        Me.Group_List.Name = "Group_List"
        Me.Group_List.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Group_List)
        Me.Group_Choice.Name = "Group_Choice"
        layout.Controls.Add(Me.Group_Choice)
        Me.Group_Total.Name = "Group_Total"
        Me.Group_Total.Text = "Group Total"
        layout.Controls.Add(Me.Group_Total)
        Me.TextControl.Name = "TextControl"
        Me.TextControl.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.TextControl)
        Me.ButtonBar1.Name = "ButtonBar1"
        Me.ButtonBar1.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.ButtonBar1)
        Me.Message_on_startup.Name = "Message_on_startup"
        Me.Message_on_startup.Text = "Message on startup"
        layout.Controls.Add(Me.Message_on_startup)
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Text = "AboutToolStripMenuItem"
        Me.MenuStrip1.Items.Add(Me.AboutToolStripMenuItem)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Panel1)
        Me.btn_address_report.Name = "btn_address_report"
        Me.btn_address_report.Text = "btn address report"
        layout.Controls.Add(Me.btn_address_report)
        Me.File_count.Name = "File_count"
        Me.File_count.Text = "File count"
        layout.Controls.Add(Me.File_count)
        Me.btn_address_map.Name = "btn_address_map"
        Me.btn_address_map.Text = "btn address map"
        layout.Controls.Add(Me.btn_address_map)
        Me.btn_address_email.Name = "btn_address_email"
        Me.btn_address_email.Text = "btn address email"
        layout.Controls.Add(Me.btn_address_email)
        Me.btn_address_sms.Name = "btn_address_sms"
        Me.btn_address_sms.Text = "btn address sms"
        layout.Controls.Add(Me.btn_address_sms)
        Me.btn_address_open.Name = "btn_address_open"
        Me.btn_address_open.Text = "btn address open"
        layout.Controls.Add(Me.btn_address_open)
        Me.Address_book_Filter1.Name = "Address_book_Filter1"
        layout.Controls.Add(Me.Address_book_Filter1)
        Me.Fast_Find.Name = "Fast_Find"
        layout.Controls.Add(Me.Fast_Find)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Label5"
        layout.Controls.Add(Me.Label5)
        Me.btn_address_edit.Name = "btn_address_edit"
        Me.btn_address_edit.Text = "btn address edit"
        layout.Controls.Add(Me.btn_address_edit)
        Me.btn_group_map.Name = "btn_group_map"
        Me.btn_group_map.Text = "btn group map"
        layout.Controls.Add(Me.btn_group_map)
        Me.btn_group_edit.Name = "btn_group_edit"
        Me.btn_group_edit.Text = "btn group edit"
        layout.Controls.Add(Me.btn_group_edit)
        Me.btn_group_open.Name = "btn_group_open"
        Me.btn_group_open.Text = "btn group open"
        layout.Controls.Add(Me.btn_group_open)
        Me.btn_group_email.Name = "btn_group_email"
        Me.btn_group_email.Text = "btn group email"
        layout.Controls.Add(Me.btn_group_email)
        Me.btn_group_sms.Name = "btn_group_sms"
        Me.btn_group_sms.Text = "btn group sms"
        layout.Controls.Add(Me.btn_group_sms)
        Me.btn_group_report.Name = "btn_group_report"
        Me.btn_group_report.Text = "btn group report"
        layout.Controls.Add(Me.btn_group_report)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Text = "TabPage10"
        Me.TabControl1.TabPages.Add(Me.TabPage10)
        Me.address2.Name = "address2"
        layout.Controls.Add(Me.address2)
        Me.address1.Name = "address1"
        layout.Controls.Add(Me.address1)
        Me.Email_Text.Name = "Email_Text"
        Me.Email_Text.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Email_Text)
        Me.Subject.Name = "Subject"
        layout.Controls.Add(Me.Subject)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Label6"
        layout.Controls.Add(Me.Label6)
        Me.Email_Button_Bar.Name = "Email_Button_Bar"
        Me.Email_Button_Bar.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Email_Button_Bar)
        Me.ToolStripButton_Given.Name = "ToolStripButton_Given"
        Me.ToolStripButton_Given.Text = "ToolStripButton Given"
        Me.ToolStrip1.Items.Add(Me.ToolStripButton_Given)
        Me.ToolStripButton_Surname.Name = "ToolStripButton_Surname"
        Me.ToolStripButton_Surname.Text = "ToolStripButton Surname"
        Me.ToolStrip1.Items.Add(Me.ToolStripButton_Surname)
        Me.Email_List_Name.Name = "Email_List_Name"
        Me.Email_List_Name.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Email_List_Name)
        Me.btn_send.Name = "btn_send"
        Me.btn_send.Text = "btn send"
        layout.Controls.Add(Me.btn_send)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Label7"
        layout.Controls.Add(Me.Label7)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "Label8"
        layout.Controls.Add(Me.Label8)
        Me.Dummy_checkbox.Name = "Dummy_checkbox"
        Me.Dummy_checkbox.Text = "Dummy checkbox"
        layout.Controls.Add(Me.Dummy_checkbox)
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "Label9"
        layout.Controls.Add(Me.Label9)
        Me.Sms_List_Name.Name = "Sms_List_Name"
        Me.Sms_List_Name.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Sms_List_Name)
        Me.Sms_Text.Name = "Sms_Text"
        Me.Sms_Text.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Sms_Text)
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Text = "ToolStripButton1"
        Me.ToolStrip1.Items.Add(Me.ToolStripButton1)
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Text = "ToolStripButton2"
        Me.ToolStrip1.Items.Add(Me.ToolStripButton2)
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStrip1.Items.Add(Me.ToolStripSeparator11)
        Me.ToolStripButton1_Clear.Name = "ToolStripButton1_Clear"
        Me.ToolStripButton1_Clear.Text = "ToolStripButton1 Clear"
        Me.ToolStrip1.Items.Add(Me.ToolStripButton1_Clear)
        Me.Schedule_Pick_Time.Name = "Schedule_Pick_Time"
        layout.Controls.Add(Me.Schedule_Pick_Time)
        Me.Schedule_Pick_Date.Name = "Schedule_Pick_Date"
        layout.Controls.Add(Me.Schedule_Pick_Date)
        Me.Schedule.Name = "Schedule"
        Me.Schedule.Text = "Schedule"
        layout.Controls.Add(Me.Schedule)
        Me.Label10.Name = "Label10"
        Me.Label10.Text = "Label10"
        layout.Controls.Add(Me.Label10)
        Me.label_Txt.Name = "label_Txt"
        Me.label_Txt.Text = "label Txt"
        layout.Controls.Add(Me.label_Txt)
        Me.label_label_Txt.Name = "label_label_Txt"
        Me.label_label_Txt.Text = "label label Txt"
        layout.Controls.Add(Me.label_label_Txt)
        Me.Label_Characters.Name = "Label_Characters"
        Me.Label_Characters.Text = "Label Characters"
        layout.Controls.Add(Me.Label_Characters)
        Me.Label_Label_Characters.Name = "Label_Label_Characters"
        Me.Label_Label_Characters.Text = "Label Label Characters"
        layout.Controls.Add(Me.Label_Label_Characters)
        Me.ToolStripDropDownButton2.Name = "ToolStripDropDownButton2"
        Me.ToolStripDropDownButton2.Text = "ToolStripDropDownButton2"
        Me.ToolStrip1.Items.Add(Me.ToolStripDropDownButton2)
        Me.Speller_Switch.Name = "Speller_Switch"
        Me.Speller_Switch.Text = "Speller Switch"
        Me.ToolStripDropDownButton2.DropDownItems.Add(Me.Speller_Switch)
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Text = "ToolStripMenuItem2"
        Me.ToolStripDropDownButton2.DropDownItems.Add(Me.ToolStripMenuItem2)
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.Text = "ToolStripDropDownButton1"
        Me.ToolStrip1.Items.Add(Me.ToolStripDropDownButton1)
        Me.speller_switch2.Name = "speller_switch2"
        Me.speller_switch2.Text = "speller switch2"
        Me.ToolStripDropDownButton1.DropDownItems.Add(Me.speller_switch2)
        Me.spell_options.Name = "spell_options"
        Me.spell_options.Text = "spell options"
        Me.ToolStripDropDownButton1.DropDownItems.Add(Me.spell_options)
        Me.EditUserDictionaryToolStripMenuItem.Name = "EditUserDictionaryToolStripMenuItem"
        Me.EditUserDictionaryToolStripMenuItem.Text = "EditUserDictionaryToolStripMenuItem"
        Me.MenuStrip1.Items.Add(Me.EditUserDictionaryToolStripMenuItem)
        Me.EditUserDictionaryToolStripMenuItem1.Name = "EditUserDictionaryToolStripMenuItem1"
        Me.EditUserDictionaryToolStripMenuItem1.Text = "EditUserDictionaryToolStripMenuItem1"
        Me.MenuStrip1.Items.Add(Me.EditUserDictionaryToolStripMenuItem1)
        Me.Btn_Send_Sms.Name = "Btn_Send_Sms"
        Me.Btn_Send_Sms.Text = "Btn Send Sms"
        layout.Controls.Add(Me.Btn_Send_Sms)
        Me.HelpContentsToolStripMenuItem.Name = "HelpContentsToolStripMenuItem"
        Me.HelpContentsToolStripMenuItem.Text = "HelpContentsToolStripMenuItem"
        Me.MenuStrip1.Items.Add(Me.HelpContentsToolStripMenuItem)
        Me.HelpIndexToolStripMenuItem.Name = "HelpIndexToolStripMenuItem"
        Me.HelpIndexToolStripMenuItem.Text = "HelpIndexToolStripMenuItem"
        Me.MenuStrip1.Items.Add(Me.HelpIndexToolStripMenuItem)
        Me.FenviVioManualToolStripMenuItem.Name = "FenviVioManualToolStripMenuItem"
        Me.FenviVioManualToolStripMenuItem.Text = "FenviVioManualToolStripMenuItem"
        Me.MenuStrip1.Items.Add(Me.FenviVioManualToolStripMenuItem)
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStrip1.Items.Add(Me.ToolStripSeparator1)
        Me.AboutFenviVioToolStripMenuItem.Name = "AboutFenviVioToolStripMenuItem"
        Me.AboutFenviVioToolStripMenuItem.Text = "AboutFenviVioToolStripMenuItem"
        Me.MenuStrip1.Items.Add(Me.AboutFenviVioToolStripMenuItem)
        Me.Pre_Visit_Note.Name = "Pre_Visit_Note"
        layout.Controls.Add(Me.Pre_Visit_Note)
        Me.Btn_Delete.Name = "Btn_Delete"
        Me.Btn_Delete.Text = "Btn Delete"
        layout.Controls.Add(Me.Btn_Delete)
        Me.Btn_visit_note_save.Name = "Btn_visit_note_save"
        Me.Btn_visit_note_save.Text = "Btn visit note save"
        layout.Controls.Add(Me.Btn_visit_note_save)
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.HeaderText = "DataGridViewTextBoxColumn7"
        Me.Email_List.Columns.Add(Me.DataGridViewTextBoxColumn7)
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.HeaderText = "DataGridViewTextBoxColumn8"
        Me.Email_List.Columns.Add(Me.DataGridViewTextBoxColumn8)
        Me.Column3.Name = "Column3"
        Me.Column3.HeaderText = "Column3"
        Me.Email_List.Columns.Add(Me.Column3)
        Me.Column7.Name = "Column7"
        Me.Column7.HeaderText = "Column7"
        Me.Email_List.Columns.Add(Me.Column7)
        Me.Column6.Name = "Column6"
        Me.Column6.HeaderText = "Column6"
        Me.Email_List.Columns.Add(Me.Column6)
        Me.Dummy_key.Name = "Dummy_key"
        Me.Dummy_key.HeaderText = "Dummy key"
        Me.Email_List.Columns.Add(Me.Dummy_key)
        Me.Column1.Name = "Column1"
        Me.Column1.HeaderText = "Column1"
        Me.Email_List.Columns.Add(Me.Column1)
        Me.Label11.Name = "Label11"
        Me.Label11.Text = "Label11"
        layout.Controls.Add(Me.Label11)
        Me.email_panel.Name = "email_panel"
        Me.email_panel.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.email_panel)
        Me.sms_panel.Name = "sms_panel"
        Me.sms_panel.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.sms_panel)
        Me.group_panel.Name = "group_panel"
        Me.group_panel.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.group_panel)
        Me.Setup_tab.Name = "Setup_tab"
        Me.Setup_tab.Text = "Setup tab"
        layout.Controls.Add(Me.Setup_tab)
        Me.Utilities_Tab.Name = "Utilities_Tab"
        Me.Utilities_Tab.Text = "Utilities Tab"
        layout.Controls.Add(Me.Utilities_Tab)
        Me.Explore_tab.Name = "Explore_tab"
        Me.Explore_tab.Text = "Explore tab"
        layout.Controls.Add(Me.Explore_tab)
        Me.Church_Tab.Name = "Church_Tab"
        Me.Church_Tab.Text = "Church Tab"
        layout.Controls.Add(Me.Church_Tab)
        Me.menu0_background.Name = "menu0_background"
        Me.menu0_background.Text = "menu0 background"
        layout.Controls.Add(Me.menu0_background)
        Me.Label13.Name = "Label13"
        Me.Label13.Text = "Label13"
        layout.Controls.Add(Me.Label13)
        Me.menu1_background.Name = "menu1_background"
        Me.menu1_background.Text = "menu1 background"
        layout.Controls.Add(Me.menu1_background)
        Me.menu2_background.Name = "menu2_background"
        Me.menu2_background.Text = "menu2 background"
        layout.Controls.Add(Me.menu2_background)
        Me.menu3_background.Name = "menu3_background"
        Me.menu3_background.Text = "menu3 background"
        layout.Controls.Add(Me.menu3_background)
        Me.DB_Listbox.Name = "DB_Listbox"
        Me.DB_Listbox.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.DB_Listbox)
        Me.DB_Listbox_background.Name = "DB_Listbox_background"
        Me.DB_Listbox_background.Text = "DB Listbox background"
        layout.Controls.Add(Me.DB_Listbox_background)
        Me.family_portrait.Name = "family_portrait"
        layout.Controls.Add(Me.family_portrait)
        Me.Portrait_background.Name = "Portrait_background"
        layout.Controls.Add(Me.Portrait_background)
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Text = "ExitToolStripMenuItem"
        Me.MenuStrip1.Items.Add(Me.ExitToolStripMenuItem)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Text = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.GroupBox1)
        Me.Getting_Started_Menu.Name = "Getting_Started_Menu"
        Me.Getting_Started_Menu.Text = "Getting Started Menu"
        Me.MenuStrip1.Items.Add(Me.Getting_Started_Menu)
        Me.Status_Label.Name = "Status_Label"
        Me.Status_Label.Text = "Status Label"
        layout.Controls.Add(Me.Status_Label)
        Me.Church_Status.Name = "Church_Status"
        Me.Church_Status.Text = "Church Status"
        layout.Controls.Add(Me.Church_Status)
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Text = "ToolStripLabel1"
        Me.ToolStrip1.Items.Add(Me.ToolStripLabel1)
        Me.Cloud_DB.Name = "Cloud_DB"
        Me.Cloud_DB.Text = "Cloud DB"
        Me.ToolStrip1.Items.Add(Me.Cloud_DB)
        Me.syn_label.Name = "syn_label"
        Me.syn_label.Text = "syn label"
        layout.Controls.Add(Me.syn_label)
        Me.Cloud_items_sync.Name = "Cloud_items_sync"
        Me.Cloud_items_sync.Text = "Cloud items sync"
        layout.Controls.Add(Me.Cloud_items_sync)
        Me.Context_Cut1.Name = "Context_Cut1"
        Me.Context_Cut1.Text = "Context Cut1"
        Me.ContextMenu_Clipboard1.Items.Add(Me.Context_Cut1)
        Me.Context_Copy1.Name = "Context_Copy1"
        Me.Context_Copy1.Text = "Context Copy1"
        Me.ContextMenu_Clipboard1.Items.Add(Me.Context_Copy1)
        Me.Context_Paste1.Name = "Context_Paste1"
        Me.Context_Paste1.Text = "Context Paste1"
        Me.ContextMenu_Clipboard1.Items.Add(Me.Context_Paste1)
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStrip1.Items.Add(Me.ToolStripSeparator7)
        Me.Context_Undo1.Name = "Context_Undo1"
        Me.Context_Undo1.Text = "Context Undo1"
        Me.ContextMenu_Clipboard1.Items.Add(Me.Context_Undo1)
        Me.Context_Redo1.Name = "Context_Redo1"
        Me.Context_Redo1.Text = "Context Redo1"
        Me.ContextMenu_Clipboard1.Items.Add(Me.Context_Redo1)
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStrip1.Items.Add(Me.ToolStripSeparator8)
        Me.Context_Search1.Name = "Context_Search1"
        Me.Context_Search1.Text = "Context Search1"
        Me.ContextMenu_Clipboard1.Items.Add(Me.Context_Search1)
        Me.Context_Cut2.Name = "Context_Cut2"
        Me.Context_Cut2.Text = "Context Cut2"
        Me.ContextMenu_Clipboard1.Items.Add(Me.Context_Cut2)
        Me.Context_Copy2.Name = "Context_Copy2"
        Me.Context_Copy2.Text = "Context Copy2"
        Me.ContextMenu_Clipboard1.Items.Add(Me.Context_Copy2)
        Me.Context_Paste2.Name = "Context_Paste2"
        Me.Context_Paste2.Text = "Context Paste2"
        Me.ContextMenu_Clipboard1.Items.Add(Me.Context_Paste2)
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStrip1.Items.Add(Me.ToolStripSeparator9)
        Me.Context_Undo2.Name = "Context_Undo2"
        Me.Context_Undo2.Text = "Context Undo2"
        Me.ContextMenu_Clipboard1.Items.Add(Me.Context_Undo2)
        Me.Context_Redo2.Name = "Context_Redo2"
        Me.Context_Redo2.Text = "Context Redo2"
        Me.ContextMenu_Clipboard1.Items.Add(Me.Context_Redo2)
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStrip1.Items.Add(Me.ToolStripSeparator10)
        Me.Context_Search2.Name = "Context_Search2"
        Me.Context_Search2.Text = "Context Search2"
        Me.ContextMenu_Clipboard1.Items.Add(Me.Context_Search2)
        Me.Context_Colour2.Name = "Context_Colour2"
        Me.Context_Colour2.Text = "Context Colour2"
        Me.ContextMenu_Clipboard1.Items.Add(Me.Context_Colour2)
        Me.Context_Background2.Name = "Context_Background2"
        Me.Context_Background2.Text = "Context Background2"
        Me.ContextMenu_Clipboard1.Items.Add(Me.Context_Background2)
        Me.Context_Cut3.Name = "Context_Cut3"
        Me.Context_Cut3.Text = "Context Cut3"
        Me.ContextMenu_Clipboard1.Items.Add(Me.Context_Cut3)
        Me.Context_Copy3.Name = "Context_Copy3"
        Me.Context_Copy3.Text = "Context Copy3"
        Me.ContextMenu_Clipboard1.Items.Add(Me.Context_Copy3)
        Me.Context_Paste3.Name = "Context_Paste3"
        Me.Context_Paste3.Text = "Context Paste3"
        Me.ContextMenu_Clipboard1.Items.Add(Me.Context_Paste3)
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStrip1.Items.Add(Me.ToolStripSeparator12)
        Me.Context_Undo3.Name = "Context_Undo3"
        Me.Context_Undo3.Text = "Context Undo3"
        Me.ContextMenu_Clipboard1.Items.Add(Me.Context_Undo3)
        Me.Context_Redo3.Name = "Context_Redo3"
        Me.Context_Redo3.Text = "Context Redo3"
        Me.ContextMenu_Clipboard1.Items.Add(Me.Context_Redo3)
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStrip1.Items.Add(Me.ToolStripSeparator13)
        Me.Context_Search3.Name = "Context_Search3"
        Me.Context_Search3.Text = "Context Search3"
        Me.ContextMenu_Clipboard1.Items.Add(Me.Context_Search3)
        Me.Context_Colour3.Name = "Context_Colour3"
        Me.Context_Colour3.Text = "Context Colour3"
        Me.ContextMenu_Clipboard1.Items.Add(Me.Context_Colour3)
        Me.Context_Background3.Name = "Context_Background3"
        Me.Context_Background3.Text = "Context Background3"
        Me.ContextMenu_Clipboard1.Items.Add(Me.Context_Background3)
        Me.Display_Full_Name.Name = "Display_Full_Name"
        Me.Display_Full_Name.Text = "Display Full Name"
        layout.Controls.Add(Me.Display_Full_Name)
        Me.Display_Initial.Name = "Display_Initial"
        Me.Display_Initial.Text = "Display Initial"
        layout.Controls.Add(Me.Display_Initial)
        Me.Dashboard_btn.Name = "Dashboard_btn"
        Me.Dashboard_btn.Text = "Dashboard btn"
        Me.ToolStrip1.Items.Add(Me.Dashboard_btn)
        Me.Dashboard_separator.Name = "Dashboard_separator"
        Me.ToolStrip1.Items.Add(Me.Dashboard_separator)
        Me.ToolStripDropDownButton_Toolbox.Name = "ToolStripDropDownButton_Toolbox"
        Me.ToolStripDropDownButton_Toolbox.Text = "ToolStripDropDownButton Toolbox"
        Me.ToolStrip1.Items.Add(Me.ToolStripDropDownButton_Toolbox)
        Me.ToolStripMenuItem_Family.Name = "ToolStripMenuItem_Family"
        Me.ToolStripMenuItem_Family.Text = "ToolStripMenuItem Family"
        Me.ToolStripDropDownButton_Toolbox.DropDownItems.Add(Me.ToolStripMenuItem_Family)
        Me.ToolStripMenuItem_Groups.Name = "ToolStripMenuItem_Groups"
        Me.ToolStripMenuItem_Groups.Text = "ToolStripMenuItem Groups"
        Me.ToolStripDropDownButton_Toolbox.DropDownItems.Add(Me.ToolStripMenuItem_Groups)
        Me.ToolStripMenuItem_QuickDate.Name = "ToolStripMenuItem_QuickDate"
        Me.ToolStripMenuItem_QuickDate.Text = "ToolStripMenuItem QuickDate"
        Me.ToolStripDropDownButton_Toolbox.DropDownItems.Add(Me.ToolStripMenuItem_QuickDate)
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripDropDownButton_Toolbox.DropDownItems.Add(Me.ToolStripSeparator5)
        Me.ToolStripMenuItem_Scribble.Name = "ToolStripMenuItem_Scribble"
        Me.ToolStripMenuItem_Scribble.Text = "ToolStripMenuItem Scribble"
        Me.ToolStripDropDownButton_Toolbox.DropDownItems.Add(Me.ToolStripMenuItem_Scribble)
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripDropDownButton_Toolbox.DropDownItems.Add(Me.ToolStripSeparator6)
        Me.ToolStripMenuItem_Manual.Name = "ToolStripMenuItem_Manual"
        Me.ToolStripMenuItem_Manual.Text = "ToolStripMenuItem Manual"
        Me.ToolStripDropDownButton_Toolbox.DropDownItems.Add(Me.ToolStripMenuItem_Manual)
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripDropDownButton_Toolbox.DropDownItems.Add(Me.ToolStripSeparator2)
        Me.ToolStripMenuItem_Navigate.Name = "ToolStripMenuItem_Navigate"
        Me.ToolStripMenuItem_Navigate.Text = "ToolStripMenuItem Navigate"
        Me.ToolStripDropDownButton_Toolbox.DropDownItems.Add(Me.ToolStripMenuItem_Navigate)
        Me.ToolStripMenuItem_Exit.Name = "ToolStripMenuItem_Exit"
        Me.ToolStripMenuItem_Exit.Text = "ToolStripMenuItem Exit"
        Me.ToolStripDropDownButton_Toolbox.DropDownItems.Add(Me.ToolStripMenuItem_Exit)
        Me.Btn_Alerts.Name = "Btn_Alerts"
        Me.Btn_Alerts.Text = "Btn Alerts"
        layout.Controls.Add(Me.Btn_Alerts)
        Me.Alerts_List.Name = "Alerts_List"
        Me.Alerts_List.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Alerts_List)
        Me.ToolStripDropDownButton_Help.Name = "ToolStripDropDownButton_Help"
        Me.ToolStripDropDownButton_Help.Text = "ToolStripDropDownButton Help"
        Me.ToolStrip1.Items.Add(Me.ToolStripDropDownButton_Help)
        Me.Btn_Help_File.Name = "Btn_Help_File"
        Me.Btn_Help_File.Text = "Btn Help File"
        Me.ToolStripDropDownButton_Help.DropDownItems.Add(Me.Btn_Help_File)
        Me.Btn_Help_Remote.Name = "Btn_Help_Remote"
        Me.Btn_Help_Remote.Text = "Btn Help Remote"
        Me.ToolStripDropDownButton_Help.DropDownItems.Add(Me.Btn_Help_Remote)
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripDropDownButton_Help.DropDownItems.Add(Me.ToolStripSeparator14)
        Me.GettingStartedToolStripMenuItem.Name = "GettingStartedToolStripMenuItem"
        Me.GettingStartedToolStripMenuItem.Text = "GettingStartedToolStripMenuItem"
        Me.ToolStripDropDownButton_Help.DropDownItems.Add(Me.GettingStartedToolStripMenuItem)
        Me.Cloud_Syn_Now.Name = "Cloud_Syn_Now"
        Me.Cloud_Syn_Now.Text = "Cloud Syn Now"
        Me.ToolStrip1.Items.Add(Me.Cloud_Syn_Now)
        Me.ToolStripButton_Update.Name = "ToolStripButton_Update"
        Me.ToolStripButton_Update.Text = "ToolStripButton Update"
        Me.ToolStrip1.Items.Add(Me.ToolStripButton_Update)
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Text = "ToolStripMenuItem1"
        Me.ToolStripButton_Update.DropDownItems.Add(Me.ToolStripMenuItem1)
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripButton_Update.DropDownItems.Add(Me.ToolStripSeparator15)
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Text = "ToolStripMenuItem3"
        Me.ToolStripButton_Update.DropDownItems.Add(Me.ToolStripMenuItem3)
        Me.Venue_Btn.Name = "Venue_Btn"
        Me.Venue_Btn.Text = "Venue Btn"
        Me.ToolStrip1.Items.Add(Me.Venue_Btn)
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStrip1.Items.Add(Me.ToolStripSeparator16)
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Text = "ToolStripMenuItem4"
        Me.MenuStrip1.Items.Add(Me.ToolStripMenuItem4)
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStrip1.Items.Add(Me.ToolStripSeparator17)
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Text = "ToolStripMenuItem5"
        Me.MenuStrip1.Items.Add(Me.ToolStripMenuItem5)
        Me.Drop_Tool_About.Name = "Drop_Tool_About"
        Me.Drop_Tool_About.Text = "Drop Tool About"
        Me.MenuStrip1.Items.Add(Me.Drop_Tool_About)
        Me.ToolStripButton_Tutor.Name = "ToolStripButton_Tutor"
        Me.ToolStripButton_Tutor.Text = "ToolStripButton Tutor"
        Me.ToolStrip1.Items.Add(Me.ToolStripButton_Tutor)
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Text = "ToolStripMenuItem6"
        Me.MenuStrip1.Items.Add(Me.ToolStripMenuItem6)
        Me.Btn_complete.Name = "Btn_complete"
        Me.Btn_complete.Text = "Btn complete"
        layout.Controls.Add(Me.Btn_complete)
        Me.Btn_Error_Report.Name = "Btn_Error_Report"
        Me.Btn_Error_Report.Text = "Btn Error Report"
        layout.Controls.Add(Me.Btn_Error_Report)
        Me.Toolbar_Logedin.Name = "Toolbar_Logedin"
        Me.Toolbar_Logedin.Text = "Toolbar Logedin"
        Me.StatusStrip.Items.Add(Me.Toolbar_Logedin)
        Me.Controls.Add(layout)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.Controls.Add(Me.ToolStrip1)
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.Controls.Add(Me.ToolStrip3)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.Controls.Add(Me.ToolStrip2)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.Controls.Add(Me.MenuStrip1)
        Me.StatusStrip.Name = "StatusStrip"
        Me.Controls.Add(Me.StatusStrip)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.ContextMenu_Clipboard1.Name = "ContextMenu_Clipboard1"
        Me.ContextMenu_Clipboard2.Name = "ContextMenu_Clipboard2"
        Me.ContextMenu_Clipboard3.Name = "ContextMenu_Clipboard3"
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.Name = "MainMenu"
        Me.Text = "MainMenu"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
