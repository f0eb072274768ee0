Partial Class Tagging
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Tagging))
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton_Close = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Load = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1_process = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Filters = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_Sort = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton1_Format = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripDropDownButton_Toolbox = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripMenuItem_Family = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_Groups = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_QuickDate = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem_Scribble = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem_Manual = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem_Navigate = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_Exit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripButton_Help = New System.Windows.Forms.ToolStripButton()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpContentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpIndexToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Getting_Started_Menu = New System.Windows.Forms.ToolStripMenuItem()
        Me.FenviVioManualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.AboutFenviVioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.people = New System.Windows.Forms.CheckedListBox()
        Me.load_individuals = New System.Windows.Forms.RadioButton()
        Me.load_families = New System.Windows.Forms.RadioButton()
        Me.Item_list_in = New System.Windows.Forms.ListBox()
        Me.Selection_panel = New System.Windows.Forms.GroupBox()
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.Add_Status = New System.Windows.Forms.RadioButton()
        Me.Status = New System.Windows.Forms.ListBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Remove_group = New System.Windows.Forms.RadioButton()
        Me.Add_group = New System.Windows.Forms.RadioButton()
        Me.in_group = New System.Windows.Forms.ListBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.remove_A_Ministry = New System.Windows.Forms.RadioButton()
        Me.add_A_Ministry = New System.Windows.Forms.RadioButton()
        Me.Act_Ministry = New System.Windows.Forms.ListBox()
        Me.TabPage12 = New System.Windows.Forms.TabPage()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Remove_P_Ministry = New System.Windows.Forms.RadioButton()
        Me.add_P_Ministry = New System.Windows.Forms.RadioButton()
        Me.Pot_Ministry = New System.Windows.Forms.ListBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.in_Date_Tagged = New System.Windows.Forms.CheckBox()
        Me.Label_in_date = New System.Windows.Forms.Label()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.remove_in_date = New System.Windows.Forms.RadioButton()
        Me.add_in_date = New System.Windows.Forms.RadioButton()
        Me.in_input_date = New System.Windows.Forms.TextBox()
        Me.In_Date = New System.Windows.Forms.ListBox()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.flexi_tag = New System.Windows.Forms.CheckBox()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.remove_flexi = New System.Windows.Forms.RadioButton()
        Me.add_flexi = New System.Windows.Forms.RadioButton()
        Me.Label_flexi = New System.Windows.Forms.Label()
        Me.Flexi_Items = New System.Windows.Forms.ComboBox()
        Me.Flexi = New System.Windows.Forms.ListBox()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Remove_Fam_group = New System.Windows.Forms.RadioButton()
        Me.Add_Fam_group = New System.Windows.Forms.RadioButton()
        Me.Fm_Group = New System.Windows.Forms.ListBox()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.fam_Date_Tagged = New System.Windows.Forms.CheckBox()
        Me.Label_fam_date = New System.Windows.Forms.Label()
        Me.Fam_input_date = New System.Windows.Forms.TextBox()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.remove_fam_date = New System.Windows.Forms.RadioButton()
        Me.add_fam_date = New System.Windows.Forms.RadioButton()
        Me.Fm_Date = New System.Windows.Forms.ListBox()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.Send_email = New System.Windows.Forms.CheckBox()
        Me.btn_View_Assigned = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Team_member = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Family_selection_grid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Visit_Team = New System.Windows.Forms.ComboBox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Post_Visit_Note = New System.Windows.Forms.TextBox()
        Me.Pre_Visit_Note = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Requested_Date = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Requested_by = New System.Windows.Forms.TextBox()
        Me.Opt_visit_complete = New System.Windows.Forms.RadioButton()
        Me.opt_Visit_request = New System.Windows.Forms.RadioButton()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.S_Postal = New System.Windows.Forms.RadioButton()
        Me.S_Residential = New System.Windows.Forms.RadioButton()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Remove_Suburb = New System.Windows.Forms.RadioButton()
        Me.add_suburb = New System.Windows.Forms.RadioButton()
        Me.Suburb = New System.Windows.Forms.ListBox()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.label_medical = New System.Windows.Forms.Label()
        Me.medical_notes = New System.Windows.Forms.TextBox()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.remove_medical = New System.Windows.Forms.RadioButton()
        Me.add_medical = New System.Windows.Forms.RadioButton()
        Me.Medical = New System.Windows.Forms.ListBox()
        Me.TabPage11 = New System.Windows.Forms.TabPage()
        Me.Relationship_To = New System.Windows.Forms.ListBox()
        Me.Btn_Add_relationship = New System.Windows.Forms.Button()
        Me.relationship_label = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.remove_relationship = New System.Windows.Forms.RadioButton()
        Me.add_relationship = New System.Windows.Forms.RadioButton()
        Me.Relationship = New System.Windows.Forms.ListBox()
        Me.TabPage13 = New System.Windows.Forms.TabPage()
        Me.Title_hidden = New System.Windows.Forms.CheckBox()
        Me.Occ_Hidden = New System.Windows.Forms.CheckBox()
        Me.Enable_title = New System.Windows.Forms.CheckBox()
        Me.Title_list = New System.Windows.Forms.ComboBox()
        Me.Gender = New System.Windows.Forms.ListBox()
        Me.Individual_Condition = New System.Windows.Forms.ListBox()
        Me.Occupation = New System.Windows.Forms.ListBox()
        Me.Enable_Occupation = New System.Windows.Forms.CheckBox()
        Me.Enable_gender = New System.Windows.Forms.CheckBox()
        Me.enable_In_condition = New System.Windows.Forms.CheckBox()
        Me.TabPage14 = New System.Windows.Forms.TabPage()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Visitation_Target = New System.Windows.Forms.TextBox()
        Me.Enable_visit_target = New System.Windows.Forms.CheckBox()
        Me.Label_additional = New System.Windows.Forms.Label()
        Me.memo_opening = New System.Windows.Forms.CheckBox()
        Me.enable_Memo = New System.Windows.Forms.CheckBox()
        Me.Enable_Family_Condition = New System.Windows.Forms.CheckBox()
        Me.File_Memo = New System.Windows.Forms.TextBox()
        Me.family_Condition = New System.Windows.Forms.ListBox()
        Me.TabPage15 = New System.Windows.Forms.TabPage()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.Remove_sms = New System.Windows.Forms.RadioButton()
        Me.Add_Sms = New System.Windows.Forms.RadioButton()
        Me.Sms_list = New System.Windows.Forms.ListBox()
        Me.TabPage16 = New System.Windows.Forms.TabPage()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.Remove_email = New System.Windows.Forms.RadioButton()
        Me.add_email = New System.Windows.Forms.RadioButton()
        Me.Email_list = New System.Windows.Forms.ListBox()
        Me.TabPage17 = New System.Windows.Forms.TabPage()
        Me.Report_tree = New System.Windows.Forms.TreeView()
        Me.TabPage18 = New System.Windows.Forms.TabPage()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Postal_address = New System.Windows.Forms.ComboBox()
        Me.Residential_format = New System.Windows.Forms.ComboBox()
        Me.Given_Format = New System.Windows.Forms.ComboBox()
        Me.Surname_Format = New System.Windows.Forms.ComboBox()
        Me.Title = New System.Windows.Forms.Label()
        Me.Item_list_Fam = New System.Windows.Forms.ListBox()
        Me.Label_areas = New System.Windows.Forms.Label()
        Me.Label_people = New System.Windows.Forms.Label()
        Me.Label_loaded = New System.Windows.Forms.Label()
        Me.Label_Tag = New System.Windows.Forms.Label()
        Me.tag_in = New System.Windows.Forms.RadioButton()
        Me.tag_fam = New System.Windows.Forms.RadioButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Btn_Tag_all = New System.Windows.Forms.Button()
        Me.btn_BarCode_tag = New System.Windows.Forms.Button()
        Me.btn_Untag_all = New System.Windows.Forms.Button()
        Me.Date_test_format = New System.Windows.Forms.TextBox()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.Selection_panel.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.TabPage12.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        CType(Me.Team_member, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage9.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.TabPage11.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.TabPage13.SuspendLayout()
        Me.TabPage14.SuspendLayout()
        Me.TabPage15.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.TabPage16.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.TabPage17.SuspendLayout()
        Me.TabPage18.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        'ToolStrip1
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton_Close, Me.ToolStripSeparator5, Me.ToolStripButton_Load, Me.ToolStripButton1_process, Me.ToolStripSeparator1, Me.ToolStripButton_Filters, Me.ToolStripButton_Sort, Me.ToolStripSeparator2, Me.ToolStripButton1_Format, Me.ToolStripSeparator4, Me.ToolStripDropDownButton_Toolbox, Me.ToolStripButton_Help})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1008, 54)
        Me.ToolStrip1.TabIndex = 55
        Me.ToolStrip1.Text = "ToolStrip1"
        'ToolStripButton_Close
        Me.ToolStripButton_Close.AutoSize = False
        Me.ToolStripButton_Close.Image = CType(resources.GetObject("ToolStripButton_Close.Image"), System.Drawing.Image)
        Me.ToolStripButton_Close.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Close.Name = "ToolStripButton_Close"
        Me.ToolStripButton_Close.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Close.Text = "&Close"
        Me.ToolStripButton_Close.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        'ToolStripSeparator5
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 54)
        'ToolStripButton_Load
        Me.ToolStripButton_Load.AutoSize = False
        Me.ToolStripButton_Load.Image = CType(resources.GetObject("ToolStripButton_Load.Image"), System.Drawing.Image)
        Me.ToolStripButton_Load.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Load.Name = "ToolStripButton_Load"
        Me.ToolStripButton_Load.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Load.Text = "&Load"
        Me.ToolStripButton_Load.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        'ToolStripButton1_process
        Me.ToolStripButton1_process.AutoSize = False
        Me.ToolStripButton1_process.Enabled = False
        Me.ToolStripButton1_process.Image = CType(resources.GetObject("ToolStripButton1_process.Image"), System.Drawing.Image)
        Me.ToolStripButton1_process.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1_process.Name = "ToolStripButton1_process"
        Me.ToolStripButton1_process.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton1_process.Text = "&Process"
        Me.ToolStripButton1_process.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        'ToolStripSeparator1
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 54)
        'ToolStripButton_Filters
        Me.ToolStripButton_Filters.AutoSize = False
        Me.ToolStripButton_Filters.Image = CType(resources.GetObject("ToolStripButton_Filters.Image"), System.Drawing.Image)
        Me.ToolStripButton_Filters.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Filters.Name = "ToolStripButton_Filters"
        Me.ToolStripButton_Filters.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Filters.Text = "&Filters"
        Me.ToolStripButton_Filters.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        'ToolStripButton_Sort
        Me.ToolStripButton_Sort.AutoSize = False
        Me.ToolStripButton_Sort.Image = CType(resources.GetObject("ToolStripButton_Sort.Image"), System.Drawing.Image)
        Me.ToolStripButton_Sort.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Sort.Name = "ToolStripButton_Sort"
        Me.ToolStripButton_Sort.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Sort.Text = "&Sort"
        Me.ToolStripButton_Sort.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        'ToolStripSeparator2
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 54)
        'ToolStripButton1_Format
        Me.ToolStripButton1_Format.AutoSize = False
        Me.ToolStripButton1_Format.Enabled = False
        Me.ToolStripButton1_Format.Image = CType(resources.GetObject("ToolStripButton1_Format.Image"), System.Drawing.Image)
        Me.ToolStripButton1_Format.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1_Format.Name = "ToolStripButton1_Format"
        Me.ToolStripButton1_Format.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton1_Format.Text = "For&mat"
        Me.ToolStripButton1_Format.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        'ToolStripSeparator4
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 54)
        'ToolStripDropDownButton_Toolbox
        Me.ToolStripDropDownButton_Toolbox.AutoSize = False
        Me.ToolStripDropDownButton_Toolbox.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_Family, Me.ToolStripMenuItem_Groups, Me.ToolStripMenuItem_QuickDate, Me.ToolStripSeparator9, Me.ToolStripMenuItem4, Me.ToolStripSeparator3, Me.ToolStripMenuItem_Scribble, Me.ToolStripSeparator10, Me.ToolStripMenuItem_Manual, Me.ToolStripMenuItem6, Me.ToolStripSeparator12, Me.ToolStripMenuItem_Navigate, Me.ToolStripMenuItem_Exit})
        Me.ToolStripDropDownButton_Toolbox.Image = CType(resources.GetObject("ToolStripDropDownButton_Toolbox.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton_Toolbox.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton_Toolbox.Name = "ToolStripDropDownButton_Toolbox"
        Me.ToolStripDropDownButton_Toolbox.ShowDropDownArrow = False
        Me.ToolStripDropDownButton_Toolbox.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripDropDownButton_Toolbox.Text = "Tool&Box"
        Me.ToolStripDropDownButton_Toolbox.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        'ToolStripMenuItem_Family
        Me.ToolStripMenuItem_Family.Image = CType(resources.GetObject("ToolStripMenuItem_Family.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem_Family.Name = "ToolStripMenuItem_Family"
        Me.ToolStripMenuItem_Family.Size = New System.Drawing.Size(219, 38)
        Me.ToolStripMenuItem_Family.Text = "Family "
        'ToolStripMenuItem_Groups
        Me.ToolStripMenuItem_Groups.Image = CType(resources.GetObject("ToolStripMenuItem_Groups.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem_Groups.Name = "ToolStripMenuItem_Groups"
        Me.ToolStripMenuItem_Groups.Size = New System.Drawing.Size(219, 38)
        Me.ToolStripMenuItem_Groups.Text = "Groups"
        'ToolStripMenuItem_QuickDate
        Me.ToolStripMenuItem_QuickDate.Image = CType(resources.GetObject("ToolStripMenuItem_QuickDate.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem_QuickDate.Name = "ToolStripMenuItem_QuickDate"
        Me.ToolStripMenuItem_QuickDate.Size = New System.Drawing.Size(219, 38)
        Me.ToolStripMenuItem_QuickDate.Text = "Quick Date"
        'ToolStripSeparator9
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(216, 6)
        'ToolStripMenuItem4
        Me.ToolStripMenuItem4.Image = CType(resources.GetObject("ToolStripMenuItem4.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(219, 38)
        Me.ToolStripMenuItem4.Text = "Venue Booking Calendar"
        'ToolStripSeparator3
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(216, 6)
        'ToolStripMenuItem_Scribble
        Me.ToolStripMenuItem_Scribble.Image = CType(resources.GetObject("ToolStripMenuItem_Scribble.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem_Scribble.Name = "ToolStripMenuItem_Scribble"
        Me.ToolStripMenuItem_Scribble.Size = New System.Drawing.Size(219, 38)
        Me.ToolStripMenuItem_Scribble.Text = "Scribble Pad"
        'ToolStripSeparator10
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(216, 6)
        'ToolStripMenuItem_Manual
        Me.ToolStripMenuItem_Manual.Image = CType(resources.GetObject("ToolStripMenuItem_Manual.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem_Manual.Name = "ToolStripMenuItem_Manual"
        Me.ToolStripMenuItem_Manual.Size = New System.Drawing.Size(219, 38)
        Me.ToolStripMenuItem_Manual.Text = "Manual"
        'ToolStripMenuItem6
        Me.ToolStripMenuItem6.Image = CType(resources.GetObject("ToolStripMenuItem6.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(219, 38)
        Me.ToolStripMenuItem6.Text = "Tutor"
        'ToolStripSeparator12
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(216, 6)
        'ToolStripMenuItem_Navigate
        Me.ToolStripMenuItem_Navigate.Image = CType(resources.GetObject("ToolStripMenuItem_Navigate.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem_Navigate.Name = "ToolStripMenuItem_Navigate"
        Me.ToolStripMenuItem_Navigate.Size = New System.Drawing.Size(219, 38)
        Me.ToolStripMenuItem_Navigate.Text = "Navigate"
        'ToolStripMenuItem_Exit
        Me.ToolStripMenuItem_Exit.Image = CType(resources.GetObject("ToolStripMenuItem_Exit.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem_Exit.Name = "ToolStripMenuItem_Exit"
        Me.ToolStripMenuItem_Exit.Size = New System.Drawing.Size(219, 38)
        Me.ToolStripMenuItem_Exit.Text = "Exit Pastoral Care"
        'ToolStripButton_Help
        Me.ToolStripButton_Help.AutoSize = False
        Me.ToolStripButton_Help.Image = CType(resources.GetObject("ToolStripButton_Help.Image"), System.Drawing.Image)
        Me.ToolStripButton_Help.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Help.Name = "ToolStripButton_Help"
        Me.ToolStripButton_Help.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Help.Text = "&Help"
        Me.ToolStripButton_Help.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        'MenuStrip1
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1008, 24)
        Me.MenuStrip1.TabIndex = 58
        Me.MenuStrip1.Text = "MenuStrip1"
        'FileToolStripMenuItem
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        'ExitToolStripMenuItem
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(92, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        'HelpToolStripMenuItem
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem, Me.HelpContentsToolStripMenuItem, Me.HelpIndexToolStripMenuItem, Me.Getting_Started_Menu, Me.FenviVioManualToolStripMenuItem, Me.ToolStripSeparator13, Me.AboutFenviVioToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        'AboutToolStripMenuItem
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.AboutToolStripMenuItem.Text = "Help Context"
        'HelpContentsToolStripMenuItem
        Me.HelpContentsToolStripMenuItem.Name = "HelpContentsToolStripMenuItem"
        Me.HelpContentsToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.HelpContentsToolStripMenuItem.Text = "Help Contents"
        'HelpIndexToolStripMenuItem
        Me.HelpIndexToolStripMenuItem.Name = "HelpIndexToolStripMenuItem"
        Me.HelpIndexToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.HelpIndexToolStripMenuItem.Text = "Help Index"
        'Getting_Started_Menu
        Me.Getting_Started_Menu.Name = "Getting_Started_Menu"
        Me.Getting_Started_Menu.Size = New System.Drawing.Size(203, 22)
        Me.Getting_Started_Menu.Text = "Getting Started"
        'FenviVioManualToolStripMenuItem
        Me.FenviVioManualToolStripMenuItem.Name = "FenviVioManualToolStripMenuItem"
        Me.FenviVioManualToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.FenviVioManualToolStripMenuItem.Text = "Pastoral Care User Guide"
        'ToolStripSeparator13
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(200, 6)
        'AboutFenviVioToolStripMenuItem
        Me.AboutFenviVioToolStripMenuItem.Name = "AboutFenviVioToolStripMenuItem"
        Me.AboutFenviVioToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.AboutFenviVioToolStripMenuItem.Text = "About Pastoral Care..."
        'people
        Me.people.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.people.CheckOnClick = True
        Me.people.Enabled = False
        Me.people.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.people.FormattingEnabled = True
        Me.people.Location = New System.Drawing.Point(12, 303)
        Me.people.Name = "people"
        Me.people.Size = New System.Drawing.Size(334, 378)
        Me.people.TabIndex = 5
        'load_individuals
        Me.load_individuals.AutoSize = True
        Me.load_individuals.Checked = True
        Me.load_individuals.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.load_individuals.Location = New System.Drawing.Point(12, 94)
        Me.load_individuals.Name = "load_individuals"
        Me.load_individuals.Size = New System.Drawing.Size(152, 20)
        Me.load_individuals.TabIndex = 0
        Me.load_individuals.TabStop = True
        Me.load_individuals.Text = "Individual Categories"
        Me.load_individuals.UseVisualStyleBackColor = True
        'load_families
        Me.load_families.AutoSize = True
        Me.load_families.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.load_families.Location = New System.Drawing.Point(175, 94)
        Me.load_families.Name = "load_families"
        Me.load_families.Size = New System.Drawing.Size(135, 20)
        Me.load_families.TabIndex = 1
        Me.load_families.Text = "Family Categories"
        Me.load_families.UseVisualStyleBackColor = True
        'Item_list_in
        Me.Item_list_in.Enabled = False
        Me.Item_list_in.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Item_list_in.FormattingEnabled = True
        Me.Item_list_in.ItemHeight = 20
        Me.Item_list_in.Location = New System.Drawing.Point(12, 142)
        Me.Item_list_in.Name = "Item_list_in"
        Me.Item_list_in.Size = New System.Drawing.Size(334, 104)
        Me.Item_list_in.TabIndex = 230
        'Selection_panel
        Me.Selection_panel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Selection_panel.Controls.Add(Me.TabControl)
        Me.Selection_panel.Controls.Add(Me.Title)
        Me.Selection_panel.Enabled = False
        Me.Selection_panel.Location = New System.Drawing.Point(362, 94)
        Me.Selection_panel.Name = "Selection_panel"
        Me.Selection_panel.Size = New System.Drawing.Size(634, 525)
        Me.Selection_panel.TabIndex = 231
        Me.Selection_panel.TabStop = False
        'TabControl
        Me.TabControl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.TabControl.Controls.Add(Me.TabPage1)
        Me.TabControl.Controls.Add(Me.TabPage2)
        Me.TabControl.Controls.Add(Me.TabPage3)
        Me.TabControl.Controls.Add(Me.TabPage12)
        Me.TabControl.Controls.Add(Me.TabPage4)
        Me.TabControl.Controls.Add(Me.TabPage5)
        Me.TabControl.Controls.Add(Me.TabPage6)
        Me.TabControl.Controls.Add(Me.TabPage7)
        Me.TabControl.Controls.Add(Me.TabPage8)
        Me.TabControl.Controls.Add(Me.TabPage9)
        Me.TabControl.Controls.Add(Me.TabPage10)
        Me.TabControl.Controls.Add(Me.TabPage11)
        Me.TabControl.Controls.Add(Me.TabPage13)
        Me.TabControl.Controls.Add(Me.TabPage14)
        Me.TabControl.Controls.Add(Me.TabPage15)
        Me.TabControl.Controls.Add(Me.TabPage16)
        Me.TabControl.Controls.Add(Me.TabPage17)
        Me.TabControl.Controls.Add(Me.TabPage18)
        Me.TabControl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl.ItemSize = New System.Drawing.Size(60, 20)
        Me.TabControl.Location = New System.Drawing.Point(8, 19)
        Me.TabControl.Multiline = True
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(620, 500)
        Me.TabControl.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl.TabIndex = 5
        'TabPage1
        Me.TabPage1.Controls.Add(Me.Panel2)
        Me.TabPage1.Controls.Add(Me.Status)
        Me.TabPage1.Location = New System.Drawing.Point(4, 47)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(612, 449)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Status"
        Me.TabPage1.UseVisualStyleBackColor = True
        'Panel2
        Me.Panel2.Controls.Add(Me.RadioButton1)
        Me.Panel2.Controls.Add(Me.Add_Status)
        Me.Panel2.Location = New System.Drawing.Point(6, 10)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(146, 73)
        Me.Panel2.TabIndex = 19
        'RadioButton1
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton1.Location = New System.Drawing.Point(8, 41)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(78, 20)
        Me.RadioButton1.TabIndex = 10
        Me.RadioButton1.Text = "Remove"
        Me.RadioButton1.UseVisualStyleBackColor = True
        'Add_Status
        Me.Add_Status.AutoSize = True
        Me.Add_Status.Checked = True
        Me.Add_Status.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Add_Status.Location = New System.Drawing.Point(8, 6)
        Me.Add_Status.Name = "Add_Status"
        Me.Add_Status.Size = New System.Drawing.Size(51, 20)
        Me.Add_Status.TabIndex = 9
        Me.Add_Status.TabStop = True
        Me.Add_Status.Text = "Add"
        Me.Add_Status.UseVisualStyleBackColor = True
        'Status
        Me.Status.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Status.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status.FormattingEnabled = True
        Me.Status.ItemHeight = 16
        Me.Status.Location = New System.Drawing.Point(158, 10)
        Me.Status.Name = "Status"
        Me.Status.Size = New System.Drawing.Size(301, 436)
        Me.Status.TabIndex = 11
        'TabPage2
        Me.TabPage2.Controls.Add(Me.Panel3)
        Me.TabPage2.Controls.Add(Me.in_group)
        Me.TabPage2.Location = New System.Drawing.Point(4, 47)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(612, 449)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "In Group"
        Me.TabPage2.UseVisualStyleBackColor = True
        'Panel3
        Me.Panel3.Controls.Add(Me.Remove_group)
        Me.Panel3.Controls.Add(Me.Add_group)
        Me.Panel3.Location = New System.Drawing.Point(6, 10)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(146, 73)
        Me.Panel3.TabIndex = 26
        'Remove_group
        Me.Remove_group.AutoSize = True
        Me.Remove_group.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Remove_group.Location = New System.Drawing.Point(8, 41)
        Me.Remove_group.Name = "Remove_group"
        Me.Remove_group.Size = New System.Drawing.Size(78, 20)
        Me.Remove_group.TabIndex = 13
        Me.Remove_group.Text = "Remove"
        Me.Remove_group.UseVisualStyleBackColor = True
        'Add_group
        Me.Add_group.AutoSize = True
        Me.Add_group.Checked = True
        Me.Add_group.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Add_group.Location = New System.Drawing.Point(8, 6)
        Me.Add_group.Name = "Add_group"
        Me.Add_group.Size = New System.Drawing.Size(51, 20)
        Me.Add_group.TabIndex = 12
        Me.Add_group.TabStop = True
        Me.Add_group.Text = "Add"
        Me.Add_group.UseVisualStyleBackColor = True
        'in_group
        Me.in_group.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.in_group.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.in_group.FormattingEnabled = True
        Me.in_group.ItemHeight = 16
        Me.in_group.Location = New System.Drawing.Point(158, 10)
        Me.in_group.Name = "in_group"
        Me.in_group.Size = New System.Drawing.Size(301, 436)
        Me.in_group.TabIndex = 14
        'TabPage3
        Me.TabPage3.Controls.Add(Me.Panel4)
        Me.TabPage3.Controls.Add(Me.Act_Ministry)
        Me.TabPage3.Location = New System.Drawing.Point(4, 47)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(612, 449)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Min Act"
        Me.TabPage3.UseVisualStyleBackColor = True
        'Panel4
        Me.Panel4.Controls.Add(Me.remove_A_Ministry)
        Me.Panel4.Controls.Add(Me.add_A_Ministry)
        Me.Panel4.Location = New System.Drawing.Point(6, 10)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(146, 73)
        Me.Panel4.TabIndex = 27
        'remove_A_Ministry
        Me.remove_A_Ministry.AutoSize = True
        Me.remove_A_Ministry.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.remove_A_Ministry.Location = New System.Drawing.Point(8, 41)
        Me.remove_A_Ministry.Name = "remove_A_Ministry"
        Me.remove_A_Ministry.Size = New System.Drawing.Size(78, 20)
        Me.remove_A_Ministry.TabIndex = 16
        Me.remove_A_Ministry.Text = "Remove"
        Me.remove_A_Ministry.UseVisualStyleBackColor = True
        'add_A_Ministry
        Me.add_A_Ministry.AutoSize = True
        Me.add_A_Ministry.Checked = True
        Me.add_A_Ministry.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.add_A_Ministry.Location = New System.Drawing.Point(8, 6)
        Me.add_A_Ministry.Name = "add_A_Ministry"
        Me.add_A_Ministry.Size = New System.Drawing.Size(51, 20)
        Me.add_A_Ministry.TabIndex = 15
        Me.add_A_Ministry.TabStop = True
        Me.add_A_Ministry.Text = "Add"
        Me.add_A_Ministry.UseVisualStyleBackColor = True
        'Act_Ministry
        Me.Act_Ministry.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Act_Ministry.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Act_Ministry.FormattingEnabled = True
        Me.Act_Ministry.ItemHeight = 16
        Me.Act_Ministry.Location = New System.Drawing.Point(158, 10)
        Me.Act_Ministry.Name = "Act_Ministry"
        Me.Act_Ministry.Size = New System.Drawing.Size(301, 436)
        Me.Act_Ministry.TabIndex = 17
        'TabPage12
        Me.TabPage12.Controls.Add(Me.Panel5)
        Me.TabPage12.Controls.Add(Me.Pot_Ministry)
        Me.TabPage12.Location = New System.Drawing.Point(4, 47)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Size = New System.Drawing.Size(612, 449)
        Me.TabPage12.TabIndex = 13
        Me.TabPage12.Text = "Min Pot"
        Me.TabPage12.UseVisualStyleBackColor = True
        'Panel5
        Me.Panel5.Controls.Add(Me.Remove_P_Ministry)
        Me.Panel5.Controls.Add(Me.add_P_Ministry)
        Me.Panel5.Location = New System.Drawing.Point(6, 10)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(146, 73)
        Me.Panel5.TabIndex = 27
        'Remove_P_Ministry
        Me.Remove_P_Ministry.AutoSize = True
        Me.Remove_P_Ministry.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Remove_P_Ministry.Location = New System.Drawing.Point(8, 41)
        Me.Remove_P_Ministry.Name = "Remove_P_Ministry"
        Me.Remove_P_Ministry.Size = New System.Drawing.Size(78, 20)
        Me.Remove_P_Ministry.TabIndex = 19
        Me.Remove_P_Ministry.Text = "Remove"
        Me.Remove_P_Ministry.UseVisualStyleBackColor = True
        'add_P_Ministry
        Me.add_P_Ministry.AutoSize = True
        Me.add_P_Ministry.Checked = True
        Me.add_P_Ministry.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.add_P_Ministry.Location = New System.Drawing.Point(8, 6)
        Me.add_P_Ministry.Name = "add_P_Ministry"
        Me.add_P_Ministry.Size = New System.Drawing.Size(51, 20)
        Me.add_P_Ministry.TabIndex = 18
        Me.add_P_Ministry.TabStop = True
        Me.add_P_Ministry.Text = "Add"
        Me.add_P_Ministry.UseVisualStyleBackColor = True
        'Pot_Ministry
        Me.Pot_Ministry.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Pot_Ministry.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pot_Ministry.FormattingEnabled = True
        Me.Pot_Ministry.ItemHeight = 16
        Me.Pot_Ministry.Location = New System.Drawing.Point(158, 10)
        Me.Pot_Ministry.Name = "Pot_Ministry"
        Me.Pot_Ministry.Size = New System.Drawing.Size(301, 436)
        Me.Pot_Ministry.TabIndex = 20
        'TabPage4
        Me.TabPage4.Controls.Add(Me.in_Date_Tagged)
        Me.TabPage4.Controls.Add(Me.Label_in_date)
        Me.TabPage4.Controls.Add(Me.Panel8)
        Me.TabPage4.Controls.Add(Me.in_input_date)
        Me.TabPage4.Controls.Add(Me.In_Date)
        Me.TabPage4.Location = New System.Drawing.Point(4, 47)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(612, 449)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "In_dat"
        'in_Date_Tagged
        Me.in_Date_Tagged.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.in_Date_Tagged.AutoSize = True
        Me.in_Date_Tagged.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.in_Date_Tagged.Location = New System.Drawing.Point(479, 66)
        Me.in_Date_Tagged.Name = "in_Date_Tagged"
        Me.in_Date_Tagged.Size = New System.Drawing.Size(84, 20)
        Me.in_Date_Tagged.TabIndex = 25
        Me.in_Date_Tagged.Text = "Date Tag"
        Me.in_Date_Tagged.UseVisualStyleBackColor = True
        'Label_in_date
        Me.Label_in_date.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_in_date.Enabled = False
        Me.Label_in_date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_in_date.Location = New System.Drawing.Point(476, 8)
        Me.Label_in_date.Name = "Label_in_date"
        Me.Label_in_date.Size = New System.Drawing.Size(53, 16)
        Me.Label_in_date.TabIndex = 237
        Me.Label_in_date.Text = "Date"
        'Panel8
        Me.Panel8.Controls.Add(Me.remove_in_date)
        Me.Panel8.Controls.Add(Me.add_in_date)
        Me.Panel8.Location = New System.Drawing.Point(6, 10)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(146, 73)
        Me.Panel8.TabIndex = 138
        'remove_in_date
        Me.remove_in_date.AutoSize = True
        Me.remove_in_date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.remove_in_date.Location = New System.Drawing.Point(8, 41)
        Me.remove_in_date.Name = "remove_in_date"
        Me.remove_in_date.Size = New System.Drawing.Size(78, 20)
        Me.remove_in_date.TabIndex = 22
        Me.remove_in_date.Text = "Remove"
        Me.remove_in_date.UseVisualStyleBackColor = True
        'add_in_date
        Me.add_in_date.AutoSize = True
        Me.add_in_date.Checked = True
        Me.add_in_date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.add_in_date.Location = New System.Drawing.Point(8, 6)
        Me.add_in_date.Name = "add_in_date"
        Me.add_in_date.Size = New System.Drawing.Size(51, 20)
        Me.add_in_date.TabIndex = 21
        Me.add_in_date.TabStop = True
        Me.add_in_date.Text = "Add"
        Me.add_in_date.UseVisualStyleBackColor = True
        'in_input_date
        Me.in_input_date.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.in_input_date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.in_input_date.Location = New System.Drawing.Point(479, 27)
        Me.in_input_date.MaxLength = 10
        Me.in_input_date.Name = "in_input_date"
        Me.in_input_date.Size = New System.Drawing.Size(94, 22)
        Me.in_input_date.TabIndex = 24
        'In_Date
        Me.In_Date.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.In_Date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.In_Date.FormattingEnabled = True
        Me.In_Date.ItemHeight = 16
        Me.In_Date.Location = New System.Drawing.Point(158, 10)
        Me.In_Date.Name = "In_Date"
        Me.In_Date.Size = New System.Drawing.Size(301, 436)
        Me.In_Date.TabIndex = 23
        'TabPage5
        Me.TabPage5.Controls.Add(Me.flexi_tag)
        Me.TabPage5.Controls.Add(Me.Panel13)
        Me.TabPage5.Controls.Add(Me.Label_flexi)
        Me.TabPage5.Controls.Add(Me.Flexi_Items)
        Me.TabPage5.Controls.Add(Me.Flexi)
        Me.TabPage5.Location = New System.Drawing.Point(4, 47)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(612, 449)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Flexi"
        Me.TabPage5.UseVisualStyleBackColor = True
        'flexi_tag
        Me.flexi_tag.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.flexi_tag.AutoSize = True
        Me.flexi_tag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.flexi_tag.Location = New System.Drawing.Point(407, 422)
        Me.flexi_tag.Name = "flexi_tag"
        Me.flexi_tag.Size = New System.Drawing.Size(52, 20)
        Me.flexi_tag.TabIndex = 30
        Me.flexi_tag.Text = "Tag"
        Me.flexi_tag.UseVisualStyleBackColor = True
        'Panel13
        Me.Panel13.Controls.Add(Me.remove_flexi)
        Me.Panel13.Controls.Add(Me.add_flexi)
        Me.Panel13.Location = New System.Drawing.Point(6, 10)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(146, 73)
        Me.Panel13.TabIndex = 30
        'remove_flexi
        Me.remove_flexi.AutoSize = True
        Me.remove_flexi.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.remove_flexi.Location = New System.Drawing.Point(8, 41)
        Me.remove_flexi.Name = "remove_flexi"
        Me.remove_flexi.Size = New System.Drawing.Size(78, 20)
        Me.remove_flexi.TabIndex = 27
        Me.remove_flexi.Text = "Remove"
        Me.remove_flexi.UseVisualStyleBackColor = True
        'add_flexi
        Me.add_flexi.AutoSize = True
        Me.add_flexi.Checked = True
        Me.add_flexi.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.add_flexi.Location = New System.Drawing.Point(8, 6)
        Me.add_flexi.Name = "add_flexi"
        Me.add_flexi.Size = New System.Drawing.Size(51, 20)
        Me.add_flexi.TabIndex = 26
        Me.add_flexi.TabStop = True
        Me.add_flexi.Text = "Add"
        Me.add_flexi.UseVisualStyleBackColor = True
        'Label_flexi
        Me.Label_flexi.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label_flexi.AutoSize = True
        Me.Label_flexi.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_flexi.Location = New System.Drawing.Point(155, 401)
        Me.Label_flexi.Name = "Label_flexi"
        Me.Label_flexi.Size = New System.Drawing.Size(168, 16)
        Me.Label_flexi.TabIndex = 29
        Me.Label_flexi.Text = "Flexi Description (Optional)"
        'Flexi_Items
        Me.Flexi_Items.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Flexi_Items.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Flexi_Items.FormattingEnabled = True
        Me.Flexi_Items.Location = New System.Drawing.Point(158, 420)
        Me.Flexi_Items.MaxLength = 30
        Me.Flexi_Items.Name = "Flexi_Items"
        Me.Flexi_Items.Size = New System.Drawing.Size(232, 24)
        Me.Flexi_Items.TabIndex = 29
        'Flexi
        Me.Flexi.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Flexi.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Flexi.FormattingEnabled = True
        Me.Flexi.ItemHeight = 16
        Me.Flexi.Location = New System.Drawing.Point(158, 10)
        Me.Flexi.Name = "Flexi"
        Me.Flexi.Size = New System.Drawing.Size(301, 388)
        Me.Flexi.TabIndex = 28
        'TabPage6
        Me.TabPage6.Controls.Add(Me.Panel10)
        Me.TabPage6.Controls.Add(Me.Fm_Group)
        Me.TabPage6.Location = New System.Drawing.Point(4, 47)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(612, 449)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Fam Grp"
        Me.TabPage6.UseVisualStyleBackColor = True
        'Panel10
        Me.Panel10.Controls.Add(Me.Remove_Fam_group)
        Me.Panel10.Controls.Add(Me.Add_Fam_group)
        Me.Panel10.Location = New System.Drawing.Point(6, 10)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(146, 73)
        Me.Panel10.TabIndex = 27
        'Remove_Fam_group
        Me.Remove_Fam_group.AutoSize = True
        Me.Remove_Fam_group.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Remove_Fam_group.Location = New System.Drawing.Point(8, 41)
        Me.Remove_Fam_group.Name = "Remove_Fam_group"
        Me.Remove_Fam_group.Size = New System.Drawing.Size(78, 20)
        Me.Remove_Fam_group.TabIndex = 32
        Me.Remove_Fam_group.Text = "Remove"
        Me.Remove_Fam_group.UseVisualStyleBackColor = True
        'Add_Fam_group
        Me.Add_Fam_group.AutoSize = True
        Me.Add_Fam_group.Checked = True
        Me.Add_Fam_group.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Add_Fam_group.Location = New System.Drawing.Point(8, 6)
        Me.Add_Fam_group.Name = "Add_Fam_group"
        Me.Add_Fam_group.Size = New System.Drawing.Size(51, 20)
        Me.Add_Fam_group.TabIndex = 31
        Me.Add_Fam_group.TabStop = True
        Me.Add_Fam_group.Text = "Add"
        Me.Add_Fam_group.UseVisualStyleBackColor = True
        'Fm_Group
        Me.Fm_Group.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Fm_Group.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Fm_Group.FormattingEnabled = True
        Me.Fm_Group.ItemHeight = 16
        Me.Fm_Group.Location = New System.Drawing.Point(158, 10)
        Me.Fm_Group.Name = "Fm_Group"
        Me.Fm_Group.Size = New System.Drawing.Size(301, 436)
        Me.Fm_Group.TabIndex = 33
        'TabPage7
        Me.TabPage7.Controls.Add(Me.fam_Date_Tagged)
        Me.TabPage7.Controls.Add(Me.Label_fam_date)
        Me.TabPage7.Controls.Add(Me.Fam_input_date)
        Me.TabPage7.Controls.Add(Me.Panel9)
        Me.TabPage7.Controls.Add(Me.Fm_Date)
        Me.TabPage7.Location = New System.Drawing.Point(4, 47)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(612, 449)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "Fam Dt"
        Me.TabPage7.UseVisualStyleBackColor = True
        'fam_Date_Tagged
        Me.fam_Date_Tagged.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fam_Date_Tagged.AutoSize = True
        Me.fam_Date_Tagged.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fam_Date_Tagged.Location = New System.Drawing.Point(479, 66)
        Me.fam_Date_Tagged.Name = "fam_Date_Tagged"
        Me.fam_Date_Tagged.Size = New System.Drawing.Size(84, 20)
        Me.fam_Date_Tagged.TabIndex = 38
        Me.fam_Date_Tagged.Text = "Date Tag"
        Me.fam_Date_Tagged.UseVisualStyleBackColor = True
        'Label_fam_date
        Me.Label_fam_date.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_fam_date.Enabled = False
        Me.Label_fam_date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_fam_date.Location = New System.Drawing.Point(476, 8)
        Me.Label_fam_date.Name = "Label_fam_date"
        Me.Label_fam_date.Size = New System.Drawing.Size(53, 16)
        Me.Label_fam_date.TabIndex = 240
        Me.Label_fam_date.Text = "Date"
        'Fam_input_date
        Me.Fam_input_date.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Fam_input_date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Fam_input_date.Location = New System.Drawing.Point(479, 27)
        Me.Fam_input_date.MaxLength = 10
        Me.Fam_input_date.Name = "Fam_input_date"
        Me.Fam_input_date.Size = New System.Drawing.Size(94, 22)
        Me.Fam_input_date.TabIndex = 37
        'Panel9
        Me.Panel9.Controls.Add(Me.remove_fam_date)
        Me.Panel9.Controls.Add(Me.add_fam_date)
        Me.Panel9.Location = New System.Drawing.Point(6, 10)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(146, 73)
        Me.Panel9.TabIndex = 139
        'remove_fam_date
        Me.remove_fam_date.AutoSize = True
        Me.remove_fam_date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.remove_fam_date.Location = New System.Drawing.Point(8, 41)
        Me.remove_fam_date.Name = "remove_fam_date"
        Me.remove_fam_date.Size = New System.Drawing.Size(78, 20)
        Me.remove_fam_date.TabIndex = 35
        Me.remove_fam_date.Text = "Remove"
        Me.remove_fam_date.UseVisualStyleBackColor = True
        'add_fam_date
        Me.add_fam_date.AutoSize = True
        Me.add_fam_date.Checked = True
        Me.add_fam_date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.add_fam_date.Location = New System.Drawing.Point(8, 6)
        Me.add_fam_date.Name = "add_fam_date"
        Me.add_fam_date.Size = New System.Drawing.Size(51, 20)
        Me.add_fam_date.TabIndex = 34
        Me.add_fam_date.TabStop = True
        Me.add_fam_date.Text = "Add"
        Me.add_fam_date.UseVisualStyleBackColor = True
        'Fm_Date
        Me.Fm_Date.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Fm_Date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Fm_Date.FormattingEnabled = True
        Me.Fm_Date.ItemHeight = 16
        Me.Fm_Date.Location = New System.Drawing.Point(158, 10)
        Me.Fm_Date.Name = "Fm_Date"
        Me.Fm_Date.Size = New System.Drawing.Size(301, 436)
        Me.Fm_Date.TabIndex = 36
        'TabPage8
        Me.TabPage8.Controls.Add(Me.Send_email)
        Me.TabPage8.Controls.Add(Me.btn_View_Assigned)
        Me.TabPage8.Controls.Add(Me.Label5)
        Me.TabPage8.Controls.Add(Me.Team_member)
        Me.TabPage8.Controls.Add(Me.Visit_Team)
        Me.TabPage8.Controls.Add(Me.Label72)
        Me.TabPage8.Controls.Add(Me.Label53)
        Me.TabPage8.Controls.Add(Me.Post_Visit_Note)
        Me.TabPage8.Controls.Add(Me.Pre_Visit_Note)
        Me.TabPage8.Controls.Add(Me.Label3)
        Me.TabPage8.Controls.Add(Me.Requested_Date)
        Me.TabPage8.Controls.Add(Me.Label4)
        Me.TabPage8.Controls.Add(Me.Label34)
        Me.TabPage8.Controls.Add(Me.Requested_by)
        Me.TabPage8.Controls.Add(Me.Opt_visit_complete)
        Me.TabPage8.Controls.Add(Me.opt_Visit_request)
        Me.TabPage8.Location = New System.Drawing.Point(4, 47)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(612, 449)
        Me.TabPage8.TabIndex = 8
        Me.TabPage8.Text = "Visit"
        Me.TabPage8.UseVisualStyleBackColor = True
        'Send_email
        Me.Send_email.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Send_email.Location = New System.Drawing.Point(9, 435)
        Me.Send_email.Name = "Send_email"
        Me.Send_email.Size = New System.Drawing.Size(263, 27)
        Me.Send_email.TabIndex = 46
        Me.Send_email.Text = "Send email upon Create Request"
        Me.Send_email.UseVisualStyleBackColor = True
        'btn_View_Assigned
        Me.btn_View_Assigned.Enabled = False
        Me.btn_View_Assigned.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_View_Assigned.Image = CType(resources.GetObject("btn_View_Assigned.Image"), System.Drawing.Image)
        Me.btn_View_Assigned.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_View_Assigned.Location = New System.Drawing.Point(194, 295)
        Me.btn_View_Assigned.Name = "btn_View_Assigned"
        Me.btn_View_Assigned.Size = New System.Drawing.Size(102, 43)
        Me.btn_View_Assigned.TabIndex = 43
        Me.btn_View_Assigned.Text = "History"
        Me.btn_View_Assigned.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_View_Assigned.UseVisualStyleBackColor = True
        'Label5
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(6, 62)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(101, 16)
        Me.Label5.TabIndex = 213
        Me.Label5.Text = "Visitation Team"
        'Team_member
        Me.Team_member.AllowUserToAddRows = False
        Me.Team_member.AllowUserToDeleteRows = False
        Me.Team_member.AllowUserToResizeColumns = False
        Me.Team_member.AllowUserToResizeRows = False
        Me.Team_member.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Team_member.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.Team_member.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Team_member.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn14, Me.Family_selection_grid, Me.DataGridViewTextBoxColumn17, Me.Column1, Me.Column2})
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Team_member.DefaultCellStyle = DataGridViewCellStyle17
        Me.Team_member.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Team_member.ImeMode = System.Windows.Forms.ImeMode.[Close]
        Me.Team_member.Location = New System.Drawing.Point(9, 143)
        Me.Team_member.MultiSelect = False
        Me.Team_member.Name = "Team_member"
        Me.Team_member.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Team_member.RowHeadersDefaultCellStyle = DataGridViewCellStyle18
        Me.Team_member.RowHeadersVisible = False
        Me.Team_member.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Team_member.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Team_member.Size = New System.Drawing.Size(287, 146)
        Me.Team_member.TabIndex = 42
        'DataGridViewTextBoxColumn14
        Me.DataGridViewTextBoxColumn14.HeaderText = "ToDo"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.ReadOnly = True
        Me.DataGridViewTextBoxColumn14.Width = 50
        'Family_selection_grid
        DataGridViewCellStyle19.Format = "f"
        Me.Family_selection_grid.DefaultCellStyle = DataGridViewCellStyle19
        Me.Family_selection_grid.FillWeight = 50.0!
        Me.Family_selection_grid.HeaderText = "Name"
        Me.Family_selection_grid.Name = "Family_selection_grid"
        Me.Family_selection_grid.ReadOnly = True
        Me.Family_selection_grid.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Family_selection_grid.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.Family_selection_grid.Width = 220
        'DataGridViewTextBoxColumn17
        Me.DataGridViewTextBoxColumn17.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.Visible = False
        'Column1
        Me.Column1.HeaderText = "surname"
        Me.Column1.Name = "Column1"
        Me.Column1.Visible = False
        'Column2
        Me.Column2.HeaderText = "Given"
        Me.Column2.Name = "Column2"
        Me.Column2.Visible = False
        'Visit_Team
        Me.Visit_Team.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Visit_Team.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Visit_Team.FormattingEnabled = True
        Me.Visit_Team.Location = New System.Drawing.Point(9, 81)
        Me.Visit_Team.Name = "Visit_Team"
        Me.Visit_Team.Size = New System.Drawing.Size(287, 24)
        Me.Visit_Team.TabIndex = 41
        'Label72
        Me.Label72.AutoSize = True
        Me.Label72.Enabled = False
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.Location = New System.Drawing.Point(311, 237)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(124, 16)
        Me.Label72.TabIndex = 187
        Me.Label72.Text = "Post Visitation Note"
        'Label53
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(317, 7)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(118, 16)
        Me.Label53.TabIndex = 186
        Me.Label53.Text = "Pre Visitation Note"
        'Post_Visit_Note
        Me.Post_Visit_Note.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Post_Visit_Note.Enabled = False
        Me.Post_Visit_Note.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Post_Visit_Note.Location = New System.Drawing.Point(310, 256)
        Me.Post_Visit_Note.MaxLength = 500
        Me.Post_Visit_Note.Multiline = True
        Me.Post_Visit_Note.Name = "Post_Visit_Note"
        Me.Post_Visit_Note.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Post_Visit_Note.Size = New System.Drawing.Size(287, 192)
        Me.Post_Visit_Note.TabIndex = 48
        'Pre_Visit_Note
        Me.Pre_Visit_Note.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Pre_Visit_Note.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pre_Visit_Note.Location = New System.Drawing.Point(310, 29)
        Me.Pre_Visit_Note.MaxLength = 500
        Me.Pre_Visit_Note.Multiline = True
        Me.Pre_Visit_Note.Name = "Pre_Visit_Note"
        Me.Pre_Visit_Note.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Pre_Visit_Note.Size = New System.Drawing.Size(289, 192)
        Me.Pre_Visit_Note.TabIndex = 47
        'Label3
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 124)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(79, 16)
        Me.Label3.TabIndex = 182
        Me.Label3.Text = "Assigned to"
        'Requested_Date
        Me.Requested_Date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Requested_Date.Location = New System.Drawing.Point(9, 397)
        Me.Requested_Date.Name = "Requested_Date"
        Me.Requested_Date.Size = New System.Drawing.Size(287, 22)
        Me.Requested_Date.TabIndex = 45
        'Label4
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(6, 378)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(37, 16)
        Me.Label4.TabIndex = 180
        Me.Label4.Text = "Date"
        'Label34
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(6, 334)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(93, 16)
        Me.Label34.TabIndex = 179
        Me.Label34.Text = "Requested by"
        'Requested_by
        Me.Requested_by.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Requested_by.Location = New System.Drawing.Point(9, 353)
        Me.Requested_by.MaxLength = 30
        Me.Requested_by.Name = "Requested_by"
        Me.Requested_by.Size = New System.Drawing.Size(287, 22)
        Me.Requested_by.TabIndex = 44
        'Opt_visit_complete
        Me.Opt_visit_complete.AutoSize = True
        Me.Opt_visit_complete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Opt_visit_complete.Location = New System.Drawing.Point(9, 33)
        Me.Opt_visit_complete.Name = "Opt_visit_complete"
        Me.Opt_visit_complete.Size = New System.Drawing.Size(209, 20)
        Me.Opt_visit_complete.TabIndex = 40
        Me.Opt_visit_complete.Text = "Tag with Completed Visitations"
        Me.Opt_visit_complete.UseVisualStyleBackColor = True
        'opt_Visit_request
        Me.opt_Visit_request.AutoSize = True
        Me.opt_Visit_request.Checked = True
        Me.opt_Visit_request.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt_Visit_request.Location = New System.Drawing.Point(9, 7)
        Me.opt_Visit_request.Name = "opt_Visit_request"
        Me.opt_Visit_request.Size = New System.Drawing.Size(187, 20)
        Me.opt_Visit_request.TabIndex = 39
        Me.opt_Visit_request.TabStop = True
        Me.opt_Visit_request.Text = "Tag with Visitation Request"
        Me.opt_Visit_request.UseVisualStyleBackColor = True
        'TabPage9
        Me.TabPage9.Controls.Add(Me.Panel12)
        Me.TabPage9.Controls.Add(Me.Panel11)
        Me.TabPage9.Controls.Add(Me.Suburb)
        Me.TabPage9.Location = New System.Drawing.Point(4, 47)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(612, 449)
        Me.TabPage9.TabIndex = 9
        Me.TabPage9.Text = "sub"
        Me.TabPage9.UseVisualStyleBackColor = True
        'Panel12
        Me.Panel12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel12.Controls.Add(Me.S_Postal)
        Me.Panel12.Controls.Add(Me.S_Residential)
        Me.Panel12.Location = New System.Drawing.Point(466, 10)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(146, 73)
        Me.Panel12.TabIndex = 28
        'S_Postal
        Me.S_Postal.AutoSize = True
        Me.S_Postal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.S_Postal.Location = New System.Drawing.Point(8, 41)
        Me.S_Postal.Name = "S_Postal"
        Me.S_Postal.Size = New System.Drawing.Size(64, 20)
        Me.S_Postal.TabIndex = 53
        Me.S_Postal.Text = "Postal"
        Me.S_Postal.UseVisualStyleBackColor = True
        'S_Residential
        Me.S_Residential.AutoSize = True
        Me.S_Residential.Checked = True
        Me.S_Residential.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.S_Residential.Location = New System.Drawing.Point(8, 6)
        Me.S_Residential.Name = "S_Residential"
        Me.S_Residential.Size = New System.Drawing.Size(94, 20)
        Me.S_Residential.TabIndex = 52
        Me.S_Residential.TabStop = True
        Me.S_Residential.Text = "Residential"
        Me.S_Residential.UseVisualStyleBackColor = True
        'Panel11
        Me.Panel11.Controls.Add(Me.Remove_Suburb)
        Me.Panel11.Controls.Add(Me.add_suburb)
        Me.Panel11.Location = New System.Drawing.Point(6, 10)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(146, 73)
        Me.Panel11.TabIndex = 27
        'Remove_Suburb
        Me.Remove_Suburb.AutoSize = True
        Me.Remove_Suburb.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Remove_Suburb.Location = New System.Drawing.Point(8, 41)
        Me.Remove_Suburb.Name = "Remove_Suburb"
        Me.Remove_Suburb.Size = New System.Drawing.Size(78, 20)
        Me.Remove_Suburb.TabIndex = 50
        Me.Remove_Suburb.Text = "Remove"
        Me.Remove_Suburb.UseVisualStyleBackColor = True
        'add_suburb
        Me.add_suburb.AutoSize = True
        Me.add_suburb.Checked = True
        Me.add_suburb.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.add_suburb.Location = New System.Drawing.Point(8, 6)
        Me.add_suburb.Name = "add_suburb"
        Me.add_suburb.Size = New System.Drawing.Size(51, 20)
        Me.add_suburb.TabIndex = 49
        Me.add_suburb.TabStop = True
        Me.add_suburb.Text = "Add"
        Me.add_suburb.UseVisualStyleBackColor = True
        'Suburb
        Me.Suburb.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Suburb.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Suburb.FormattingEnabled = True
        Me.Suburb.ItemHeight = 16
        Me.Suburb.Location = New System.Drawing.Point(158, 10)
        Me.Suburb.Name = "Suburb"
        Me.Suburb.Size = New System.Drawing.Size(301, 436)
        Me.Suburb.TabIndex = 51
        'TabPage10
        Me.TabPage10.Controls.Add(Me.Label1)
        Me.TabPage10.Controls.Add(Me.label_medical)
        Me.TabPage10.Controls.Add(Me.medical_notes)
        Me.TabPage10.Controls.Add(Me.Panel6)
        Me.TabPage10.Controls.Add(Me.Medical)
        Me.TabPage10.Location = New System.Drawing.Point(4, 47)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Size = New System.Drawing.Size(612, 449)
        Me.TabPage10.TabIndex = 10
        Me.TabPage10.Text = "Medical"
        Me.TabPage10.UseVisualStyleBackColor = True
        'Label1
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.Enabled = False
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(464, 314)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(145, 59)
        Me.Label1.TabIndex = 243
        Me.Label1.Text = "Medical notes are appended to any exisiting notes"
        'label_medical
        Me.label_medical.AutoSize = True
        Me.label_medical.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label_medical.Location = New System.Drawing.Point(155, 292)
        Me.label_medical.Name = "label_medical"
        Me.label_medical.Size = New System.Drawing.Size(95, 16)
        Me.label_medical.TabIndex = 237
        Me.label_medical.Text = "Medical Notes"
        Me.label_medical.TextAlign = System.Drawing.ContentAlignment.TopRight
        'medical_notes
        Me.medical_notes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.medical_notes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.medical_notes.Location = New System.Drawing.Point(158, 311)
        Me.medical_notes.MaxLength = 255
        Me.medical_notes.Multiline = True
        Me.medical_notes.Name = "medical_notes"
        Me.medical_notes.Size = New System.Drawing.Size(301, 135)
        Me.medical_notes.TabIndex = 57
        'Panel6
        Me.Panel6.Controls.Add(Me.remove_medical)
        Me.Panel6.Controls.Add(Me.add_medical)
        Me.Panel6.Location = New System.Drawing.Point(6, 10)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(146, 73)
        Me.Panel6.TabIndex = 27
        'remove_medical
        Me.remove_medical.AutoSize = True
        Me.remove_medical.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.remove_medical.Location = New System.Drawing.Point(8, 41)
        Me.remove_medical.Name = "remove_medical"
        Me.remove_medical.Size = New System.Drawing.Size(78, 20)
        Me.remove_medical.TabIndex = 55
        Me.remove_medical.Text = "Remove"
        Me.remove_medical.UseVisualStyleBackColor = True
        'add_medical
        Me.add_medical.AutoSize = True
        Me.add_medical.Checked = True
        Me.add_medical.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.add_medical.Location = New System.Drawing.Point(8, 6)
        Me.add_medical.Name = "add_medical"
        Me.add_medical.Size = New System.Drawing.Size(51, 20)
        Me.add_medical.TabIndex = 54
        Me.add_medical.TabStop = True
        Me.add_medical.Text = "Add"
        Me.add_medical.UseVisualStyleBackColor = True
        'Medical
        Me.Medical.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Medical.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Medical.FormattingEnabled = True
        Me.Medical.ItemHeight = 16
        Me.Medical.Location = New System.Drawing.Point(158, 10)
        Me.Medical.Name = "Medical"
        Me.Medical.Size = New System.Drawing.Size(301, 276)
        Me.Medical.TabIndex = 56
        'TabPage11
        Me.TabPage11.Controls.Add(Me.Relationship_To)
        Me.TabPage11.Controls.Add(Me.Btn_Add_relationship)
        Me.TabPage11.Controls.Add(Me.relationship_label)
        Me.TabPage11.Controls.Add(Me.Panel7)
        Me.TabPage11.Controls.Add(Me.Relationship)
        Me.TabPage11.Location = New System.Drawing.Point(4, 47)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Size = New System.Drawing.Size(612, 449)
        Me.TabPage11.TabIndex = 11
        Me.TabPage11.Text = "Relationships"
        Me.TabPage11.UseVisualStyleBackColor = True
        'Relationship_To
        Me.Relationship_To.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Relationship_To.BackColor = System.Drawing.Color.LightGray
        Me.Relationship_To.Enabled = False
        Me.Relationship_To.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Relationship_To.FormattingEnabled = True
        Me.Relationship_To.ItemHeight = 16
        Me.Relationship_To.Location = New System.Drawing.Point(158, 369)
        Me.Relationship_To.Name = "Relationship_To"
        Me.Relationship_To.Size = New System.Drawing.Size(301, 68)
        Me.Relationship_To.TabIndex = 62
        'Btn_Add_relationship
        Me.Btn_Add_relationship.Enabled = False
        Me.Btn_Add_relationship.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Add_relationship.Image = CType(resources.GetObject("Btn_Add_relationship.Image"), System.Drawing.Image)
        Me.Btn_Add_relationship.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Add_relationship.Location = New System.Drawing.Point(158, 300)
        Me.Btn_Add_relationship.Name = "Btn_Add_relationship"
        Me.Btn_Add_relationship.Size = New System.Drawing.Size(217, 43)
        Me.Btn_Add_relationship.TabIndex = 61
        Me.Btn_Add_relationship.Text = "Add / Delete Relationship"
        Me.Btn_Add_relationship.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Add_relationship.UseVisualStyleBackColor = True
        'relationship_label
        Me.relationship_label.AutoSize = True
        Me.relationship_label.Enabled = False
        Me.relationship_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.relationship_label.Location = New System.Drawing.Point(155, 346)
        Me.relationship_label.Name = "relationship_label"
        Me.relationship_label.Size = New System.Drawing.Size(112, 16)
        Me.relationship_label.TabIndex = 40
        Me.relationship_label.Text = "Relationship To..."
        'Panel7
        Me.Panel7.Controls.Add(Me.remove_relationship)
        Me.Panel7.Controls.Add(Me.add_relationship)
        Me.Panel7.Location = New System.Drawing.Point(6, 10)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(146, 73)
        Me.Panel7.TabIndex = 27
        'remove_relationship
        Me.remove_relationship.AutoSize = True
        Me.remove_relationship.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.remove_relationship.Location = New System.Drawing.Point(8, 41)
        Me.remove_relationship.Name = "remove_relationship"
        Me.remove_relationship.Size = New System.Drawing.Size(81, 20)
        Me.remove_relationship.TabIndex = 59
        Me.remove_relationship.Text = "Remove "
        Me.remove_relationship.UseVisualStyleBackColor = True
        'add_relationship
        Me.add_relationship.AutoSize = True
        Me.add_relationship.Checked = True
        Me.add_relationship.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.add_relationship.Location = New System.Drawing.Point(8, 6)
        Me.add_relationship.Name = "add_relationship"
        Me.add_relationship.Size = New System.Drawing.Size(51, 20)
        Me.add_relationship.TabIndex = 58
        Me.add_relationship.TabStop = True
        Me.add_relationship.Text = "Add"
        Me.add_relationship.UseVisualStyleBackColor = True
        'Relationship
        Me.Relationship.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Relationship.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Relationship.FormattingEnabled = True
        Me.Relationship.ItemHeight = 16
        Me.Relationship.Location = New System.Drawing.Point(158, 10)
        Me.Relationship.Name = "Relationship"
        Me.Relationship.Size = New System.Drawing.Size(301, 276)
        Me.Relationship.TabIndex = 60
        'TabPage13
        Me.TabPage13.Controls.Add(Me.Title_hidden)
        Me.TabPage13.Controls.Add(Me.Occ_Hidden)
        Me.TabPage13.Controls.Add(Me.Enable_title)
        Me.TabPage13.Controls.Add(Me.Title_list)
        Me.TabPage13.Controls.Add(Me.Gender)
        Me.TabPage13.Controls.Add(Me.Individual_Condition)
        Me.TabPage13.Controls.Add(Me.Occupation)
        Me.TabPage13.Controls.Add(Me.Enable_Occupation)
        Me.TabPage13.Controls.Add(Me.Enable_gender)
        Me.TabPage13.Controls.Add(Me.enable_In_condition)
        Me.TabPage13.Location = New System.Drawing.Point(4, 47)
        Me.TabPage13.Name = "TabPage13"
        Me.TabPage13.Size = New System.Drawing.Size(612, 449)
        Me.TabPage13.TabIndex = 12
        Me.TabPage13.Text = "In_Details"
        Me.TabPage13.UseVisualStyleBackColor = True
        'Title_hidden
        Me.Title_hidden.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Title_hidden.AutoSize = True
        Me.Title_hidden.Enabled = False
        Me.Title_hidden.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Title_hidden.Location = New System.Drawing.Point(465, 266)
        Me.Title_hidden.Name = "Title_hidden"
        Me.Title_hidden.Size = New System.Drawing.Size(71, 20)
        Me.Title_hidden.TabIndex = 69
        Me.Title_hidden.Text = "Hidden"
        Me.Title_hidden.UseVisualStyleBackColor = True
        'Occ_Hidden
        Me.Occ_Hidden.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Occ_Hidden.AutoSize = True
        Me.Occ_Hidden.Enabled = False
        Me.Occ_Hidden.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Occ_Hidden.Location = New System.Drawing.Point(465, 321)
        Me.Occ_Hidden.Name = "Occ_Hidden"
        Me.Occ_Hidden.Size = New System.Drawing.Size(71, 20)
        Me.Occ_Hidden.TabIndex = 72
        Me.Occ_Hidden.Text = "Hidden"
        Me.Occ_Hidden.UseVisualStyleBackColor = True
        'Enable_title
        Me.Enable_title.AutoSize = True
        Me.Enable_title.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Enable_title.Location = New System.Drawing.Point(135, 236)
        Me.Enable_title.Name = "Enable_title"
        Me.Enable_title.Size = New System.Drawing.Size(147, 20)
        Me.Enable_title.TabIndex = 67
        Me.Enable_title.Text = "Enable Title tagging"
        Me.Enable_title.UseVisualStyleBackColor = True
        'Title_list
        Me.Title_list.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Title_list.Enabled = False
        Me.Title_list.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Title_list.FormattingEnabled = True
        Me.Title_list.Location = New System.Drawing.Point(158, 262)
        Me.Title_list.MaxLength = 20
        Me.Title_list.Name = "Title_list"
        Me.Title_list.Size = New System.Drawing.Size(301, 24)
        Me.Title_list.TabIndex = 68
        'Gender
        Me.Gender.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Gender.Enabled = False
        Me.Gender.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Gender.FormattingEnabled = True
        Me.Gender.ItemHeight = 16
        Me.Gender.Location = New System.Drawing.Point(158, 173)
        Me.Gender.Name = "Gender"
        Me.Gender.Size = New System.Drawing.Size(301, 52)
        Me.Gender.TabIndex = 66
        'Individual_Condition
        Me.Individual_Condition.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Individual_Condition.Enabled = False
        Me.Individual_Condition.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Individual_Condition.FormattingEnabled = True
        Me.Individual_Condition.ItemHeight = 16
        Me.Individual_Condition.Location = New System.Drawing.Point(158, 41)
        Me.Individual_Condition.Name = "Individual_Condition"
        Me.Individual_Condition.Size = New System.Drawing.Size(301, 100)
        Me.Individual_Condition.TabIndex = 64
        'Occupation
        Me.Occupation.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Occupation.Enabled = False
        Me.Occupation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Occupation.FormattingEnabled = True
        Me.Occupation.ItemHeight = 16
        Me.Occupation.Location = New System.Drawing.Point(158, 321)
        Me.Occupation.Name = "Occupation"
        Me.Occupation.Size = New System.Drawing.Size(301, 116)
        Me.Occupation.TabIndex = 71
        'Enable_Occupation
        Me.Enable_Occupation.AutoSize = True
        Me.Enable_Occupation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Enable_Occupation.Location = New System.Drawing.Point(135, 295)
        Me.Enable_Occupation.Name = "Enable_Occupation"
        Me.Enable_Occupation.Size = New System.Drawing.Size(189, 20)
        Me.Enable_Occupation.TabIndex = 70
        Me.Enable_Occupation.Text = "Enable Occupation tagging"
        Me.Enable_Occupation.UseVisualStyleBackColor = True
        'Enable_gender
        Me.Enable_gender.AutoSize = True
        Me.Enable_gender.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Enable_gender.Location = New System.Drawing.Point(135, 150)
        Me.Enable_gender.Name = "Enable_gender"
        Me.Enable_gender.Size = New System.Drawing.Size(166, 20)
        Me.Enable_gender.TabIndex = 65
        Me.Enable_gender.Text = "Enable Gender tagging"
        Me.Enable_gender.UseVisualStyleBackColor = True
        'enable_In_condition
        Me.enable_In_condition.AutoSize = True
        Me.enable_In_condition.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.enable_In_condition.Location = New System.Drawing.Point(135, 15)
        Me.enable_In_condition.Name = "enable_In_condition"
        Me.enable_In_condition.Size = New System.Drawing.Size(237, 20)
        Me.enable_In_condition.TabIndex = 63
        Me.enable_In_condition.Text = "Enable Individual Condition tagging"
        Me.enable_In_condition.UseVisualStyleBackColor = True
        'TabPage14
        Me.TabPage14.Controls.Add(Me.Label12)
        Me.TabPage14.Controls.Add(Me.Visitation_Target)
        Me.TabPage14.Controls.Add(Me.Enable_visit_target)
        Me.TabPage14.Controls.Add(Me.Label_additional)
        Me.TabPage14.Controls.Add(Me.memo_opening)
        Me.TabPage14.Controls.Add(Me.enable_Memo)
        Me.TabPage14.Controls.Add(Me.Enable_Family_Condition)
        Me.TabPage14.Controls.Add(Me.File_Memo)
        Me.TabPage14.Controls.Add(Me.family_Condition)
        Me.TabPage14.Location = New System.Drawing.Point(4, 47)
        Me.TabPage14.Name = "TabPage14"
        Me.TabPage14.Size = New System.Drawing.Size(612, 449)
        Me.TabPage14.TabIndex = 14
        Me.TabPage14.Text = "Fam_details"
        Me.TabPage14.UseVisualStyleBackColor = True
        'Label12
        Me.Label12.AutoSize = True
        Me.Label12.Enabled = False
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(423, 40)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(48, 16)
        Me.Label12.TabIndex = 245
        Me.Label12.Text = "Target"
        'Visitation_Target
        Me.Visitation_Target.Enabled = False
        Me.Visitation_Target.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Visitation_Target.Location = New System.Drawing.Point(477, 37)
        Me.Visitation_Target.MaxLength = 3
        Me.Visitation_Target.Name = "Visitation_Target"
        Me.Visitation_Target.Size = New System.Drawing.Size(71, 22)
        Me.Visitation_Target.TabIndex = 76
        'Enable_visit_target
        Me.Enable_visit_target.AutoSize = True
        Me.Enable_visit_target.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Enable_visit_target.Location = New System.Drawing.Point(382, 11)
        Me.Enable_visit_target.Name = "Enable_visit_target"
        Me.Enable_visit_target.Size = New System.Drawing.Size(213, 20)
        Me.Enable_visit_target.TabIndex = 75
        Me.Enable_visit_target.Text = "Enable Family Visitation Target"
        Me.Enable_visit_target.UseVisualStyleBackColor = True
        'Label_additional
        Me.Label_additional.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label_additional.AutoSize = True
        Me.Label_additional.Enabled = False
        Me.Label_additional.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_additional.Location = New System.Drawing.Point(18, 426)
        Me.Label_additional.Name = "Label_additional"
        Me.Label_additional.Size = New System.Drawing.Size(401, 16)
        Me.Label_additional.TabIndex = 242
        Me.Label_additional.Text = "Additional Memo is appended to exisiting memo's on the family file"
        Me.Label_additional.TextAlign = System.Drawing.ContentAlignment.TopRight
        'memo_opening
        Me.memo_opening.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.memo_opening.AutoSize = True
        Me.memo_opening.CheckAlign = System.Drawing.ContentAlignment.TopRight
        Me.memo_opening.Enabled = False
        Me.memo_opening.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.memo_opening.Location = New System.Drawing.Point(389, 162)
        Me.memo_opening.Name = "memo_opening"
        Me.memo_opening.Size = New System.Drawing.Size(204, 20)
        Me.memo_opening.TabIndex = 79
        Me.memo_opening.Text = "Display Memo on opening file"
        Me.memo_opening.UseVisualStyleBackColor = True
        'enable_Memo
        Me.enable_Memo.AutoSize = True
        Me.enable_Memo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.enable_Memo.Location = New System.Drawing.Point(21, 162)
        Me.enable_Memo.Name = "enable_Memo"
        Me.enable_Memo.Size = New System.Drawing.Size(184, 20)
        Me.enable_Memo.TabIndex = 77
        Me.enable_Memo.Text = "Enable File Memo tagging"
        Me.enable_Memo.UseVisualStyleBackColor = True
        'Enable_Family_Condition
        Me.Enable_Family_Condition.AutoSize = True
        Me.Enable_Family_Condition.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Enable_Family_Condition.Location = New System.Drawing.Point(21, 11)
        Me.Enable_Family_Condition.Name = "Enable_Family_Condition"
        Me.Enable_Family_Condition.Size = New System.Drawing.Size(220, 20)
        Me.Enable_Family_Condition.TabIndex = 73
        Me.Enable_Family_Condition.Text = "Enable Family Condition tagging"
        Me.Enable_Family_Condition.UseVisualStyleBackColor = True
        'File_Memo
        Me.File_Memo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.File_Memo.Enabled = False
        Me.File_Memo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.File_Memo.Location = New System.Drawing.Point(21, 188)
        Me.File_Memo.MaxLength = 5000
        Me.File_Memo.Multiline = True
        Me.File_Memo.Name = "File_Memo"
        Me.File_Memo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.File_Memo.Size = New System.Drawing.Size(572, 235)
        Me.File_Memo.TabIndex = 78
        'family_Condition
        Me.family_Condition.Enabled = False
        Me.family_Condition.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.family_Condition.FormattingEnabled = True
        Me.family_Condition.ItemHeight = 16
        Me.family_Condition.Location = New System.Drawing.Point(47, 37)
        Me.family_Condition.Name = "family_Condition"
        Me.family_Condition.Size = New System.Drawing.Size(301, 84)
        Me.family_Condition.TabIndex = 74
        'TabPage15
        Me.TabPage15.Controls.Add(Me.Panel14)
        Me.TabPage15.Controls.Add(Me.Sms_list)
        Me.TabPage15.Location = New System.Drawing.Point(4, 47)
        Me.TabPage15.Name = "TabPage15"
        Me.TabPage15.Size = New System.Drawing.Size(612, 449)
        Me.TabPage15.TabIndex = 15
        Me.TabPage15.Text = "Sms_lst"
        Me.TabPage15.UseVisualStyleBackColor = True
        'Panel14
        Me.Panel14.Controls.Add(Me.Remove_sms)
        Me.Panel14.Controls.Add(Me.Add_Sms)
        Me.Panel14.Location = New System.Drawing.Point(6, 10)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(146, 73)
        Me.Panel14.TabIndex = 28
        'Remove_sms
        Me.Remove_sms.AutoSize = True
        Me.Remove_sms.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Remove_sms.Location = New System.Drawing.Point(8, 41)
        Me.Remove_sms.Name = "Remove_sms"
        Me.Remove_sms.Size = New System.Drawing.Size(78, 20)
        Me.Remove_sms.TabIndex = 81
        Me.Remove_sms.Text = "Remove"
        Me.Remove_sms.UseVisualStyleBackColor = True
        'Add_Sms
        Me.Add_Sms.AutoSize = True
        Me.Add_Sms.Checked = True
        Me.Add_Sms.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Add_Sms.Location = New System.Drawing.Point(8, 6)
        Me.Add_Sms.Name = "Add_Sms"
        Me.Add_Sms.Size = New System.Drawing.Size(51, 20)
        Me.Add_Sms.TabIndex = 80
        Me.Add_Sms.TabStop = True
        Me.Add_Sms.Text = "Add"
        Me.Add_Sms.UseVisualStyleBackColor = True
        'Sms_list
        Me.Sms_list.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Sms_list.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sms_list.FormattingEnabled = True
        Me.Sms_list.ItemHeight = 16
        Me.Sms_list.Location = New System.Drawing.Point(158, 10)
        Me.Sms_list.Name = "Sms_list"
        Me.Sms_list.Size = New System.Drawing.Size(301, 436)
        Me.Sms_list.Sorted = True
        Me.Sms_list.TabIndex = 82
        'TabPage16
        Me.TabPage16.Controls.Add(Me.Panel15)
        Me.TabPage16.Controls.Add(Me.Email_list)
        Me.TabPage16.Location = New System.Drawing.Point(4, 47)
        Me.TabPage16.Name = "TabPage16"
        Me.TabPage16.Size = New System.Drawing.Size(612, 449)
        Me.TabPage16.TabIndex = 16
        Me.TabPage16.Text = "Email_lst"
        Me.TabPage16.UseVisualStyleBackColor = True
        'Panel15
        Me.Panel15.Controls.Add(Me.Remove_email)
        Me.Panel15.Controls.Add(Me.add_email)
        Me.Panel15.Location = New System.Drawing.Point(6, 10)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(146, 73)
        Me.Panel15.TabIndex = 28
        'Remove_email
        Me.Remove_email.AutoSize = True
        Me.Remove_email.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Remove_email.Location = New System.Drawing.Point(8, 41)
        Me.Remove_email.Name = "Remove_email"
        Me.Remove_email.Size = New System.Drawing.Size(78, 20)
        Me.Remove_email.TabIndex = 84
        Me.Remove_email.Text = "Remove"
        Me.Remove_email.UseVisualStyleBackColor = True
        'add_email
        Me.add_email.AutoSize = True
        Me.add_email.Checked = True
        Me.add_email.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.add_email.Location = New System.Drawing.Point(8, 6)
        Me.add_email.Name = "add_email"
        Me.add_email.Size = New System.Drawing.Size(51, 20)
        Me.add_email.TabIndex = 83
        Me.add_email.TabStop = True
        Me.add_email.Text = "Add"
        Me.add_email.UseVisualStyleBackColor = True
        'Email_list
        Me.Email_list.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Email_list.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Email_list.FormattingEnabled = True
        Me.Email_list.ItemHeight = 16
        Me.Email_list.Location = New System.Drawing.Point(158, 10)
        Me.Email_list.Name = "Email_list"
        Me.Email_list.Size = New System.Drawing.Size(301, 436)
        Me.Email_list.Sorted = True
        Me.Email_list.TabIndex = 85
        'TabPage17
        Me.TabPage17.Controls.Add(Me.Report_tree)
        Me.TabPage17.Location = New System.Drawing.Point(4, 47)
        Me.TabPage17.Name = "TabPage17"
        Me.TabPage17.Size = New System.Drawing.Size(612, 449)
        Me.TabPage17.TabIndex = 17
        Me.TabPage17.Text = "Reports"
        Me.TabPage17.UseVisualStyleBackColor = True
        'Report_tree
        Me.Report_tree.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Report_tree.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Report_tree.HideSelection = False
        Me.Report_tree.Location = New System.Drawing.Point(3, 7)
        Me.Report_tree.Name = "Report_tree"
        Me.Report_tree.Size = New System.Drawing.Size(606, 439)
        Me.Report_tree.TabIndex = 86
        'TabPage18
        Me.TabPage18.Controls.Add(Me.Label8)
        Me.TabPage18.Controls.Add(Me.Label2)
        Me.TabPage18.Controls.Add(Me.Label10)
        Me.TabPage18.Controls.Add(Me.Label11)
        Me.TabPage18.Controls.Add(Me.Postal_address)
        Me.TabPage18.Controls.Add(Me.Residential_format)
        Me.TabPage18.Controls.Add(Me.Given_Format)
        Me.TabPage18.Controls.Add(Me.Surname_Format)
        Me.TabPage18.Location = New System.Drawing.Point(4, 47)
        Me.TabPage18.Name = "TabPage18"
        Me.TabPage18.Size = New System.Drawing.Size(612, 449)
        Me.TabPage18.TabIndex = 18
        Me.TabPage18.Text = "Format"
        Me.TabPage18.UseVisualStyleBackColor = True
        'Label8
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(17, 240)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(225, 17)
        Me.Label8.TabIndex = 33
        Me.Label8.Text = "Postal Address"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        'Label2
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(17, 185)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(225, 17)
        Me.Label2.TabIndex = 30
        Me.Label2.Text = "Residential Address"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        'Label10
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(17, 130)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(225, 17)
        Me.Label10.TabIndex = 28
        Me.Label10.Text = "Given Name"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        'Label11
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(17, 77)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(225, 17)
        Me.Label11.TabIndex = 27
        Me.Label11.Text = "Surname"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        'Postal_address
        Me.Postal_address.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Postal_address.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Postal_address.FormattingEnabled = True
        Me.Postal_address.Location = New System.Drawing.Point(248, 237)
        Me.Postal_address.Name = "Postal_address"
        Me.Postal_address.Size = New System.Drawing.Size(239, 24)
        Me.Postal_address.TabIndex = 90
        'Residential_format
        Me.Residential_format.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Residential_format.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Residential_format.FormattingEnabled = True
        Me.Residential_format.Location = New System.Drawing.Point(248, 182)
        Me.Residential_format.Name = "Residential_format"
        Me.Residential_format.Size = New System.Drawing.Size(239, 24)
        Me.Residential_format.TabIndex = 89
        'Given_Format
        Me.Given_Format.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Given_Format.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Given_Format.FormattingEnabled = True
        Me.Given_Format.Location = New System.Drawing.Point(248, 126)
        Me.Given_Format.Name = "Given_Format"
        Me.Given_Format.Size = New System.Drawing.Size(239, 24)
        Me.Given_Format.TabIndex = 88
        'Surname_Format
        Me.Surname_Format.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Surname_Format.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Surname_Format.FormattingEnabled = True
        Me.Surname_Format.Location = New System.Drawing.Point(248, 73)
        Me.Surname_Format.Name = "Surname_Format"
        Me.Surname_Format.Size = New System.Drawing.Size(239, 24)
        Me.Surname_Format.TabIndex = 87
        'Title
        Me.Title.AutoSize = True
        Me.Title.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Title.ForeColor = System.Drawing.Color.Navy
        Me.Title.Location = New System.Drawing.Point(6, 16)
        Me.Title.Name = "Title"
        Me.Title.Size = New System.Drawing.Size(35, 18)
        Me.Title.TabIndex = 15
        Me.Title.Text = "Title"
        'Item_list_Fam
        Me.Item_list_Fam.Enabled = False
        Me.Item_list_Fam.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Item_list_Fam.FormattingEnabled = True
        Me.Item_list_Fam.ItemHeight = 20
        Me.Item_list_Fam.Location = New System.Drawing.Point(12, 142)
        Me.Item_list_Fam.Name = "Item_list_Fam"
        Me.Item_list_Fam.Size = New System.Drawing.Size(334, 104)
        Me.Item_list_Fam.TabIndex = 2
        Me.Item_list_Fam.Visible = False
        'Label_areas
        Me.Label_areas.AutoSize = True
        Me.Label_areas.Enabled = False
        Me.Label_areas.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_areas.ForeColor = System.Drawing.Color.Navy
        Me.Label_areas.Location = New System.Drawing.Point(12, 123)
        Me.Label_areas.Name = "Label_areas"
        Me.Label_areas.Size = New System.Drawing.Size(210, 16)
        Me.Label_areas.TabIndex = 233
        Me.Label_areas.Text = "Available categories for 'Tagging'"
        'Label_people
        Me.Label_people.AutoSize = True
        Me.Label_people.Enabled = False
        Me.Label_people.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_people.ForeColor = System.Drawing.Color.Navy
        Me.Label_people.Location = New System.Drawing.Point(9, 284)
        Me.Label_people.Name = "Label_people"
        Me.Label_people.Size = New System.Drawing.Size(120, 16)
        Me.Label_people.TabIndex = 234
        Me.Label_people.Text = "Available people..."
        'Label_loaded
        Me.Label_loaded.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label_loaded.Enabled = False
        Me.Label_loaded.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_loaded.Location = New System.Drawing.Point(352, 662)
        Me.Label_loaded.Name = "Label_loaded"
        Me.Label_loaded.Size = New System.Drawing.Size(182, 16)
        Me.Label_loaded.TabIndex = 235
        Me.Label_loaded.Text = "Individuals Loaded = 0"
        'Label_Tag
        Me.Label_Tag.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label_Tag.Enabled = False
        Me.Label_Tag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Tag.Location = New System.Drawing.Point(352, 635)
        Me.Label_Tag.Name = "Label_Tag"
        Me.Label_Tag.Size = New System.Drawing.Size(182, 16)
        Me.Label_Tag.TabIndex = 236
        Me.Label_Tag.Text = "Individuals Tagged = 0"
        'tag_in
        Me.tag_in.AutoSize = True
        Me.tag_in.Checked = True
        Me.tag_in.Enabled = False
        Me.tag_in.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tag_in.Location = New System.Drawing.Point(12, 1)
        Me.tag_in.Name = "tag_in"
        Me.tag_in.Size = New System.Drawing.Size(111, 20)
        Me.tag_in.TabIndex = 3
        Me.tag_in.TabStop = True
        Me.tag_in.Text = "Tag Individual"
        Me.tag_in.UseVisualStyleBackColor = True
        'tag_fam
        Me.tag_fam.AutoSize = True
        Me.tag_fam.Enabled = False
        Me.tag_fam.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tag_fam.Location = New System.Drawing.Point(175, 1)
        Me.tag_fam.Name = "tag_fam"
        Me.tag_fam.Size = New System.Drawing.Size(94, 20)
        Me.tag_fam.TabIndex = 4
        Me.tag_fam.Text = "Tag Family"
        Me.tag_fam.UseVisualStyleBackColor = True
        'Panel1
        Me.Panel1.Controls.Add(Me.tag_fam)
        Me.Panel1.Controls.Add(Me.tag_in)
        Me.Panel1.Location = New System.Drawing.Point(0, 257)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(331, 24)
        Me.Panel1.TabIndex = 242
        'Btn_Tag_all
        Me.Btn_Tag_all.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Btn_Tag_all.Enabled = False
        Me.Btn_Tag_all.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Tag_all.Image = CType(resources.GetObject("Btn_Tag_all.Image"), System.Drawing.Image)
        Me.Btn_Tag_all.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Tag_all.Location = New System.Drawing.Point(532, 635)
        Me.Btn_Tag_all.Name = "Btn_Tag_all"
        Me.Btn_Tag_all.Size = New System.Drawing.Size(131, 43)
        Me.Btn_Tag_all.TabIndex = 6
        Me.Btn_Tag_all.Text = "Tag All"
        Me.Btn_Tag_all.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Tag_all.UseVisualStyleBackColor = True
        'btn_BarCode_tag
        Me.btn_BarCode_tag.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_BarCode_tag.Enabled = False
        Me.btn_BarCode_tag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_BarCode_tag.Image = CType(resources.GetObject("btn_BarCode_tag.Image"), System.Drawing.Image)
        Me.btn_BarCode_tag.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_BarCode_tag.Location = New System.Drawing.Point(806, 635)
        Me.btn_BarCode_tag.Name = "btn_BarCode_tag"
        Me.btn_BarCode_tag.Size = New System.Drawing.Size(131, 43)
        Me.btn_BarCode_tag.TabIndex = 8
        Me.btn_BarCode_tag.Text = "BarCode Tag"
        Me.btn_BarCode_tag.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_BarCode_tag.UseVisualStyleBackColor = True
        'btn_Untag_all
        Me.btn_Untag_all.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_Untag_all.Enabled = False
        Me.btn_Untag_all.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Untag_all.Image = CType(resources.GetObject("btn_Untag_all.Image"), System.Drawing.Image)
        Me.btn_Untag_all.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Untag_all.Location = New System.Drawing.Point(669, 635)
        Me.btn_Untag_all.Name = "btn_Untag_all"
        Me.btn_Untag_all.Size = New System.Drawing.Size(131, 43)
        Me.btn_Untag_all.TabIndex = 7
        Me.btn_Untag_all.Text = "UnTag All"
        Me.btn_Untag_all.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Untag_all.UseVisualStyleBackColor = True
        'Date_test_format
        Me.Date_test_format.Location = New System.Drawing.Point(208, 160)
        Me.Date_test_format.Name = "Date_test_format"
        Me.Date_test_format.Size = New System.Drawing.Size(123, 20)
        Me.Date_test_format.TabIndex = 243
        'ImageList1
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        'Tagging
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 691)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Btn_Tag_all)
        Me.Controls.Add(Me.btn_BarCode_tag)
        Me.Controls.Add(Me.btn_Untag_all)
        Me.Controls.Add(Me.Label_loaded)
        Me.Controls.Add(Me.Label_Tag)
        Me.Controls.Add(Me.Label_people)
        Me.Controls.Add(Me.Label_areas)
        Me.Controls.Add(Me.Item_list_Fam)
        Me.Controls.Add(Me.Selection_panel)
        Me.Controls.Add(Me.Item_list_in)
        Me.Controls.Add(Me.load_individuals)
        Me.Controls.Add(Me.load_families)
        Me.Controls.Add(Me.people)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.Date_test_format)
        Me.Name = "Tagging"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Tag = "55"
        Me.Text = "Tagging"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Selection_panel.ResumeLayout(False)
        Me.Selection_panel.PerformLayout()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.TabPage12.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        CType(Me.Team_member, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage9.ResumeLayout(False)
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.TabPage10.ResumeLayout(False)
        Me.TabPage10.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.TabPage11.ResumeLayout(False)
        Me.TabPage11.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.TabPage13.ResumeLayout(False)
        Me.TabPage13.PerformLayout()
        Me.TabPage14.ResumeLayout(False)
        Me.TabPage14.PerformLayout()
        Me.TabPage15.ResumeLayout(False)
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        Me.TabPage16.ResumeLayout(False)
        Me.Panel15.ResumeLayout(False)
        Me.Panel15.PerformLayout()
        Me.TabPage17.ResumeLayout(False)
        Me.TabPage18.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
