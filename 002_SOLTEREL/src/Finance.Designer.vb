Partial Class Finance
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Finance))
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton_Close = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Load = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1_save = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1_Update = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Process = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Filters = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_format = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripDropDownButton_Toolbox = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripMenuItem_Family = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_Groups = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_QuickDate = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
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
        Me.Item_list = New System.Windows.Forms.ListBox()
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.setup_panel = New System.Windows.Forms.Panel()
        Me.btn_edit_date = New System.Windows.Forms.Button()
        Me.btn_Delete = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Name_Order = New System.Windows.Forms.RadioButton()
        Me.Pin_Order = New System.Windows.Forms.RadioButton()
        Me.Old_Record = New System.Windows.Forms.ListBox()
        Me.add_date = New System.Windows.Forms.DateTimePicker()
        Me.View_Record = New System.Windows.Forms.RadioButton()
        Me.Add_Record = New System.Windows.Forms.RadioButton()
        Me.Project = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Portrait_background = New System.Windows.Forms.PictureBox()
        Me.family_portrait = New System.Windows.Forms.PictureBox()
        Me.Entry_Panel = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Date_Filter = New System.Windows.Forms.TextBox()
        Me.Total_Label = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.PIN_Entry = New System.Windows.Forms.RadioButton()
        Me.Next_Person = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Btn_Date_Notes = New System.Windows.Forms.Button()
        Me.Enter_amount = New System.Windows.Forms.TextBox()
        Me.Enter_PIN = New System.Windows.Forms.TextBox()
        Me.btn_Analysis = New System.Windows.Forms.Button()
        Me.Records = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.P_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Focus_Box = New System.Windows.Forms.TextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Preview_cover = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Report_tree = New System.Windows.Forms.TreeView()
        Me.Preview_Report = New System.Windows.Forms.PictureBox()
        Me.Preview_Background = New System.Windows.Forms.PictureBox()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.setup_panel.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.Portrait_background, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.family_portrait, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Entry_Panel.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.Records, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.Preview_cover.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Preview_Report, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Preview_Background, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton_Close, Me.ToolStripSeparator5, Me.ToolStripLabel1, Me.ToolStripSeparator2, Me.ToolStripButton_Load, Me.ToolStripButton1_save, Me.ToolStripButton1_Update, Me.ToolStripSeparator1, Me.ToolStripButton_Process, Me.ToolStripSeparator4, Me.ToolStripButton_Filters, Me.ToolStripButton_format, Me.ToolStripSeparator3, Me.ToolStripDropDownButton_Toolbox, Me.ToolStripButton_Help})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1008, 54)
        Me.ToolStrip1.TabIndex = 55
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton_Close
        '
        Me.ToolStripButton_Close.AutoSize = False
        Me.ToolStripButton_Close.Image = CType(resources.GetObject("ToolStripButton_Close.Image"), System.Drawing.Image)
        Me.ToolStripButton_Close.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Close.Name = "ToolStripButton_Close"
        Me.ToolStripButton_Close.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Close.Text = "&Close"
        Me.ToolStripButton_Close.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.AutoSize = False
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(182, 51)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripButton_Load
        '
        Me.ToolStripButton_Load.AutoSize = False
        Me.ToolStripButton_Load.Image = CType(resources.GetObject("ToolStripButton_Load.Image"), System.Drawing.Image)
        Me.ToolStripButton_Load.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Load.Name = "ToolStripButton_Load"
        Me.ToolStripButton_Load.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Load.Text = "&Load"
        Me.ToolStripButton_Load.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton1_save
        '
        Me.ToolStripButton1_save.AutoSize = False
        Me.ToolStripButton1_save.Enabled = False
        Me.ToolStripButton1_save.Image = CType(resources.GetObject("ToolStripButton1_save.Image"), System.Drawing.Image)
        Me.ToolStripButton1_save.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1_save.Name = "ToolStripButton1_save"
        Me.ToolStripButton1_save.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton1_save.Text = "Sa&ve"
        Me.ToolStripButton1_save.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton1_Update
        '
        Me.ToolStripButton1_Update.AutoSize = False
        Me.ToolStripButton1_Update.Enabled = False
        Me.ToolStripButton1_Update.Image = CType(resources.GetObject("ToolStripButton1_Update.Image"), System.Drawing.Image)
        Me.ToolStripButton1_Update.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1_Update.Name = "ToolStripButton1_Update"
        Me.ToolStripButton1_Update.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton1_Update.Text = "&Update"
        Me.ToolStripButton1_Update.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripButton_Process
        '
        Me.ToolStripButton_Process.AutoSize = False
        Me.ToolStripButton_Process.Enabled = False
        Me.ToolStripButton_Process.Image = CType(resources.GetObject("ToolStripButton_Process.Image"), System.Drawing.Image)
        Me.ToolStripButton_Process.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Process.Name = "ToolStripButton_Process"
        Me.ToolStripButton_Process.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Process.Text = "&Process"
        Me.ToolStripButton_Process.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripButton_Filters
        '
        Me.ToolStripButton_Filters.AutoSize = False
        Me.ToolStripButton_Filters.Image = CType(resources.GetObject("ToolStripButton_Filters.Image"), System.Drawing.Image)
        Me.ToolStripButton_Filters.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Filters.Name = "ToolStripButton_Filters"
        Me.ToolStripButton_Filters.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Filters.Text = "&Filters"
        Me.ToolStripButton_Filters.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton_format
        '
        Me.ToolStripButton_format.AutoSize = False
        Me.ToolStripButton_format.Enabled = False
        Me.ToolStripButton_format.Image = CType(resources.GetObject("ToolStripButton_format.Image"), System.Drawing.Image)
        Me.ToolStripButton_format.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_format.Name = "ToolStripButton_format"
        Me.ToolStripButton_format.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_format.Text = "For&mat"
        Me.ToolStripButton_format.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripDropDownButton_Toolbox
        '
        Me.ToolStripDropDownButton_Toolbox.AutoSize = False
        Me.ToolStripDropDownButton_Toolbox.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_Family, Me.ToolStripMenuItem_Groups, Me.ToolStripMenuItem_QuickDate, Me.ToolStripSeparator9, Me.ToolStripMenuItem4, Me.ToolStripSeparator6, Me.ToolStripMenuItem_Scribble, Me.ToolStripSeparator10, Me.ToolStripMenuItem_Manual, Me.ToolStripMenuItem6, Me.ToolStripSeparator12, Me.ToolStripMenuItem_Navigate, Me.ToolStripMenuItem_Exit})
        Me.ToolStripDropDownButton_Toolbox.Image = CType(resources.GetObject("ToolStripDropDownButton_Toolbox.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton_Toolbox.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton_Toolbox.Name = "ToolStripDropDownButton_Toolbox"
        Me.ToolStripDropDownButton_Toolbox.ShowDropDownArrow = False
        Me.ToolStripDropDownButton_Toolbox.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripDropDownButton_Toolbox.Text = "Tool&Box"
        Me.ToolStripDropDownButton_Toolbox.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripMenuItem_Family
        '
        Me.ToolStripMenuItem_Family.Image = CType(resources.GetObject("ToolStripMenuItem_Family.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem_Family.Name = "ToolStripMenuItem_Family"
        Me.ToolStripMenuItem_Family.Size = New System.Drawing.Size(203, 22)
        Me.ToolStripMenuItem_Family.Text = "Family "
        '
        'ToolStripMenuItem_Groups
        '
        Me.ToolStripMenuItem_Groups.Image = CType(resources.GetObject("ToolStripMenuItem_Groups.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem_Groups.Name = "ToolStripMenuItem_Groups"
        Me.ToolStripMenuItem_Groups.Size = New System.Drawing.Size(203, 22)
        Me.ToolStripMenuItem_Groups.Text = "Groups"
        '
        'ToolStripMenuItem_QuickDate
        '
        Me.ToolStripMenuItem_QuickDate.Image = CType(resources.GetObject("ToolStripMenuItem_QuickDate.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem_QuickDate.Name = "ToolStripMenuItem_QuickDate"
        Me.ToolStripMenuItem_QuickDate.Size = New System.Drawing.Size(203, 22)
        Me.ToolStripMenuItem_QuickDate.Text = "Quick Date"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(200, 6)
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Image = CType(resources.GetObject("ToolStripMenuItem4.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(203, 22)
        Me.ToolStripMenuItem4.Text = "Venue Booking Calendar"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(200, 6)
        '
        'ToolStripMenuItem_Scribble
        '
        Me.ToolStripMenuItem_Scribble.Image = CType(resources.GetObject("ToolStripMenuItem_Scribble.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem_Scribble.Name = "ToolStripMenuItem_Scribble"
        Me.ToolStripMenuItem_Scribble.Size = New System.Drawing.Size(203, 22)
        Me.ToolStripMenuItem_Scribble.Text = "Scribble Pad"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(200, 6)
        '
        'ToolStripMenuItem_Manual
        '
        Me.ToolStripMenuItem_Manual.Image = CType(resources.GetObject("ToolStripMenuItem_Manual.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem_Manual.Name = "ToolStripMenuItem_Manual"
        Me.ToolStripMenuItem_Manual.Size = New System.Drawing.Size(203, 22)
        Me.ToolStripMenuItem_Manual.Text = "Manual"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Image = CType(resources.GetObject("ToolStripMenuItem6.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(203, 22)
        Me.ToolStripMenuItem6.Text = "Tutor"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(200, 6)
        '
        'ToolStripMenuItem_Navigate
        '
        Me.ToolStripMenuItem_Navigate.Image = CType(resources.GetObject("ToolStripMenuItem_Navigate.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem_Navigate.Name = "ToolStripMenuItem_Navigate"
        Me.ToolStripMenuItem_Navigate.Size = New System.Drawing.Size(203, 22)
        Me.ToolStripMenuItem_Navigate.Text = "Navigate"
        '
        'ToolStripMenuItem_Exit
        '
        Me.ToolStripMenuItem_Exit.Image = CType(resources.GetObject("ToolStripMenuItem_Exit.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem_Exit.Name = "ToolStripMenuItem_Exit"
        Me.ToolStripMenuItem_Exit.Size = New System.Drawing.Size(203, 22)
        Me.ToolStripMenuItem_Exit.Text = "Exit Pastoral Care"
        '
        'ToolStripButton_Help
        '
        Me.ToolStripButton_Help.AutoSize = False
        Me.ToolStripButton_Help.Image = CType(resources.GetObject("ToolStripButton_Help.Image"), System.Drawing.Image)
        Me.ToolStripButton_Help.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Help.Name = "ToolStripButton_Help"
        Me.ToolStripButton_Help.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Help.Text = "&Help"
        Me.ToolStripButton_Help.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1008, 24)
        Me.MenuStrip1.TabIndex = 58
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(92, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem, Me.HelpContentsToolStripMenuItem, Me.HelpIndexToolStripMenuItem, Me.Getting_Started_Menu, Me.FenviVioManualToolStripMenuItem, Me.ToolStripSeparator13, Me.AboutFenviVioToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.AboutToolStripMenuItem.Text = "Help Context"
        '
        'HelpContentsToolStripMenuItem
        '
        Me.HelpContentsToolStripMenuItem.Name = "HelpContentsToolStripMenuItem"
        Me.HelpContentsToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.HelpContentsToolStripMenuItem.Text = "Help Contents"
        '
        'HelpIndexToolStripMenuItem
        '
        Me.HelpIndexToolStripMenuItem.Name = "HelpIndexToolStripMenuItem"
        Me.HelpIndexToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.HelpIndexToolStripMenuItem.Text = "Help Index"
        '
        'Getting_Started_Menu
        '
        Me.Getting_Started_Menu.Name = "Getting_Started_Menu"
        Me.Getting_Started_Menu.Size = New System.Drawing.Size(203, 22)
        Me.Getting_Started_Menu.Text = "Getting Started"
        '
        'FenviVioManualToolStripMenuItem
        '
        Me.FenviVioManualToolStripMenuItem.Name = "FenviVioManualToolStripMenuItem"
        Me.FenviVioManualToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.FenviVioManualToolStripMenuItem.Text = "Pastoral Care User Guide"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(200, 6)
        '
        'AboutFenviVioToolStripMenuItem
        '
        Me.AboutFenviVioToolStripMenuItem.Name = "AboutFenviVioToolStripMenuItem"
        Me.AboutFenviVioToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.AboutFenviVioToolStripMenuItem.Text = "About Pastoral Care..."
        '
        'Item_list
        '
        Me.Item_list.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Item_list.FormattingEnabled = True
        Me.Item_list.ItemHeight = 15
        Me.Item_list.Location = New System.Drawing.Point(74, 35)
        Me.Item_list.Name = "Item_list"
        Me.Item_list.Size = New System.Drawing.Size(181, 34)
        Me.Item_list.TabIndex = 0
        '
        'TabControl
        '
        Me.TabControl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.TabControl.Controls.Add(Me.TabPage1)
        Me.TabControl.Controls.Add(Me.TabPage2)
        Me.TabControl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl.ItemSize = New System.Drawing.Size(60, 20)
        Me.TabControl.Location = New System.Drawing.Point(0, 87)
        Me.TabControl.Multiline = True
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(1008, 635)
        Me.TabControl.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl.TabIndex = 60
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.setup_panel)
        Me.TabPage1.Controls.Add(Me.Portrait_background)
        Me.TabPage1.Controls.Add(Me.family_portrait)
        Me.TabPage1.Controls.Add(Me.Entry_Panel)
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(1000, 607)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Add/Edit"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'setup_panel
        '
        Me.setup_panel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.setup_panel.Controls.Add(Me.btn_edit_date)
        Me.setup_panel.Controls.Add(Me.btn_Delete)
        Me.setup_panel.Controls.Add(Me.Label2)
        Me.setup_panel.Controls.Add(Me.Panel1)
        Me.setup_panel.Controls.Add(Me.Old_Record)
        Me.setup_panel.Controls.Add(Me.add_date)
        Me.setup_panel.Controls.Add(Me.View_Record)
        Me.setup_panel.Controls.Add(Me.Add_Record)
        Me.setup_panel.Controls.Add(Me.Project)
        Me.setup_panel.Controls.Add(Me.Label1)
        Me.setup_panel.Location = New System.Drawing.Point(8, 5)
        Me.setup_panel.Name = "setup_panel"
        Me.setup_panel.Size = New System.Drawing.Size(410, 401)
        Me.setup_panel.TabIndex = 295
        '
        'btn_edit_date
        '
        Me.btn_edit_date.Enabled = False
        Me.btn_edit_date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_edit_date.Image = CType(resources.GetObject("btn_edit_date.Image"), System.Drawing.Image)
        Me.btn_edit_date.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_edit_date.Location = New System.Drawing.Point(166, 117)
        Me.btn_edit_date.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_edit_date.Name = "btn_edit_date"
        Me.btn_edit_date.Size = New System.Drawing.Size(115, 43)
        Me.btn_edit_date.TabIndex = 7
        Me.btn_edit_date.Text = "Edit Date"
        Me.btn_edit_date.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_edit_date.UseVisualStyleBackColor = True
        '
        'btn_Delete
        '
        Me.btn_Delete.Enabled = False
        Me.btn_Delete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Delete.Image = CType(resources.GetObject("btn_Delete.Image"), System.Drawing.Image)
        Me.btn_Delete.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Delete.Location = New System.Drawing.Point(289, 117)
        Me.btn_Delete.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_Delete.Name = "btn_Delete"
        Me.btn_Delete.Size = New System.Drawing.Size(115, 43)
        Me.btn_Delete.TabIndex = 8
        Me.btn_Delete.Text = "Delete"
        Me.btn_Delete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Delete.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(19, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(113, 16)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Load Records By"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Name_Order)
        Me.Panel1.Controls.Add(Me.Pin_Order)
        Me.Panel1.Location = New System.Drawing.Point(168, 10)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(244, 27)
        Me.Panel1.TabIndex = 9
        '
        'Name_Order
        '
        Me.Name_Order.AutoSize = True
        Me.Name_Order.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name_Order.Location = New System.Drawing.Point(141, 3)
        Me.Name_Order.Name = "Name_Order"
        Me.Name_Order.Size = New System.Drawing.Size(100, 20)
        Me.Name_Order.TabIndex = 2
        Me.Name_Order.Text = "Name Order"
        Me.Name_Order.UseVisualStyleBackColor = True
        '
        'Pin_Order
        '
        Me.Pin_Order.AutoSize = True
        Me.Pin_Order.Checked = True
        Me.Pin_Order.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pin_Order.Location = New System.Drawing.Point(3, 3)
        Me.Pin_Order.Name = "Pin_Order"
        Me.Pin_Order.Size = New System.Drawing.Size(94, 20)
        Me.Pin_Order.TabIndex = 1
        Me.Pin_Order.TabStop = True
        Me.Pin_Order.Text = "P.I.N. Order"
        Me.Pin_Order.UseVisualStyleBackColor = True
        '
        'Old_Record
        '
        Me.Old_Record.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Old_Record.ColumnWidth = 77
        Me.Old_Record.Enabled = False
        Me.Old_Record.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Old_Record.FormattingEnabled = True
        Me.Old_Record.ItemHeight = 16
        Me.Old_Record.Location = New System.Drawing.Point(18, 167)
        Me.Old_Record.MultiColumn = True
        Me.Old_Record.Name = "Old_Record"
        Me.Old_Record.Size = New System.Drawing.Size(386, 228)
        Me.Old_Record.TabIndex = 9
        '
        'add_date
        '
        Me.add_date.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.add_date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.add_date.Location = New System.Drawing.Point(167, 83)
        Me.add_date.Name = "add_date"
        Me.add_date.Size = New System.Drawing.Size(237, 22)
        Me.add_date.TabIndex = 5
        '
        'View_Record
        '
        Me.View_Record.AutoSize = True
        Me.View_Record.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.View_Record.Location = New System.Drawing.Point(18, 125)
        Me.View_Record.Name = "View_Record"
        Me.View_Record.Size = New System.Drawing.Size(92, 20)
        Me.View_Record.TabIndex = 6
        Me.View_Record.Text = "View / Alter"
        Me.View_Record.UseVisualStyleBackColor = True
        '
        'Add_Record
        '
        Me.Add_Record.AutoSize = True
        Me.Add_Record.Checked = True
        Me.Add_Record.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Add_Record.Location = New System.Drawing.Point(18, 84)
        Me.Add_Record.Name = "Add_Record"
        Me.Add_Record.Size = New System.Drawing.Size(129, 20)
        Me.Add_Record.TabIndex = 4
        Me.Add_Record.TabStop = True
        Me.Add_Record.Text = "Add New Record"
        Me.Add_Record.UseVisualStyleBackColor = True
        '
        'Project
        '
        Me.Project.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Project.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Project.FormattingEnabled = True
        Me.Project.Location = New System.Drawing.Point(167, 45)
        Me.Project.Name = "Project"
        Me.Project.Size = New System.Drawing.Size(237, 24)
        Me.Project.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(19, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(101, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Finance Project"
        '
        'Portrait_background
        '
        Me.Portrait_background.Location = New System.Drawing.Point(253, 463)
        Me.Portrait_background.Name = "Portrait_background"
        Me.Portrait_background.Size = New System.Drawing.Size(183, 141)
        Me.Portrait_background.TabIndex = 298
        Me.Portrait_background.TabStop = False
        Me.Portrait_background.Visible = False
        '
        'family_portrait
        '
        Me.family_portrait.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.family_portrait.Cursor = System.Windows.Forms.Cursors.Hand
        Me.family_portrait.Enabled = False
        Me.family_portrait.Location = New System.Drawing.Point(30, 412)
        Me.family_portrait.Name = "family_portrait"
        Me.family_portrait.Size = New System.Drawing.Size(382, 141)
        Me.family_portrait.TabIndex = 296
        Me.family_portrait.TabStop = False
        '
        'Entry_Panel
        '
        Me.Entry_Panel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Entry_Panel.Controls.Add(Me.Label4)
        Me.Entry_Panel.Controls.Add(Me.Date_Filter)
        Me.Entry_Panel.Controls.Add(Me.Total_Label)
        Me.Entry_Panel.Controls.Add(Me.Panel2)
        Me.Entry_Panel.Controls.Add(Me.Label3)
        Me.Entry_Panel.Controls.Add(Me.Btn_Date_Notes)
        Me.Entry_Panel.Controls.Add(Me.Enter_amount)
        Me.Entry_Panel.Controls.Add(Me.Enter_PIN)
        Me.Entry_Panel.Controls.Add(Me.btn_Analysis)
        Me.Entry_Panel.Controls.Add(Me.Records)
        Me.Entry_Panel.Controls.Add(Me.Focus_Box)
        Me.Entry_Panel.Enabled = False
        Me.Entry_Panel.Location = New System.Drawing.Point(433, 0)
        Me.Entry_Panel.Name = "Entry_Panel"
        Me.Entry_Panel.Size = New System.Drawing.Size(566, 577)
        Me.Entry_Panel.TabIndex = 294
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(213, 555)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(336, 13)
        Me.Label4.TabIndex = 296
        Me.Label4.Text = "Records can be manually editered by clicking on the $Amount column"
        '
        'Date_Filter
        '
        Me.Date_Filter.Location = New System.Drawing.Point(224, 269)
        Me.Date_Filter.MaxLength = 8
        Me.Date_Filter.Name = "Date_Filter"
        Me.Date_Filter.Size = New System.Drawing.Size(119, 20)
        Me.Date_Filter.TabIndex = 295
        Me.Date_Filter.Text = "Date_Filter"
        Me.Date_Filter.Visible = False
        '
        'Total_Label
        '
        Me.Total_Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Total_Label.ForeColor = System.Drawing.Color.Navy
        Me.Total_Label.Location = New System.Drawing.Point(244, 10)
        Me.Total_Label.Name = "Total_Label"
        Me.Total_Label.Size = New System.Drawing.Size(287, 24)
        Me.Total_Label.TabIndex = 294
        Me.Total_Label.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.PIN_Entry)
        Me.Panel2.Controls.Add(Me.Next_Person)
        Me.Panel2.Location = New System.Drawing.Point(9, 54)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(262, 28)
        Me.Panel2.TabIndex = 293
        '
        'PIN_Entry
        '
        Me.PIN_Entry.AutoSize = True
        Me.PIN_Entry.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PIN_Entry.Location = New System.Drawing.Point(157, 2)
        Me.PIN_Entry.Name = "PIN_Entry"
        Me.PIN_Entry.Size = New System.Drawing.Size(87, 20)
        Me.PIN_Entry.TabIndex = 13
        Me.PIN_Entry.Text = "P.I.N Entry"
        Me.PIN_Entry.UseVisualStyleBackColor = True
        '
        'Next_Person
        '
        Me.Next_Person.AutoSize = True
        Me.Next_Person.Checked = True
        Me.Next_Person.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Next_Person.Location = New System.Drawing.Point(9, 2)
        Me.Next_Person.Name = "Next_Person"
        Me.Next_Person.Size = New System.Drawing.Size(132, 20)
        Me.Next_Person.TabIndex = 12
        Me.Next_Person.TabStop = True
        Me.Next_Person.Text = "Next Person Entry"
        Me.Next_Person.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(301, 42)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(79, 16)
        Me.Label3.TabIndex = 290
        Me.Label3.Text = "Data Entry..."
        '
        'Btn_Date_Notes
        '
        Me.Btn_Date_Notes.Enabled = False
        Me.Btn_Date_Notes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Date_Notes.Image = CType(resources.GetObject("Btn_Date_Notes.Image"), System.Drawing.Image)
        Me.Btn_Date_Notes.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Date_Notes.Location = New System.Drawing.Point(127, 4)
        Me.Btn_Date_Notes.Margin = New System.Windows.Forms.Padding(4)
        Me.Btn_Date_Notes.Name = "Btn_Date_Notes"
        Me.Btn_Date_Notes.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Date_Notes.TabIndex = 11
        Me.Btn_Date_Notes.Text = "Notes"
        Me.Btn_Date_Notes.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Date_Notes.UseVisualStyleBackColor = True
        '
        'Enter_amount
        '
        Me.Enter_amount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Enter_amount.Location = New System.Drawing.Point(432, 60)
        Me.Enter_amount.MaxLength = 8
        Me.Enter_amount.Name = "Enter_amount"
        Me.Enter_amount.Size = New System.Drawing.Size(99, 22)
        Me.Enter_amount.TabIndex = 15
        '
        'Enter_PIN
        '
        Me.Enter_PIN.Enabled = False
        Me.Enter_PIN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Enter_PIN.Location = New System.Drawing.Point(352, 60)
        Me.Enter_PIN.MaxLength = 7
        Me.Enter_PIN.Name = "Enter_PIN"
        Me.Enter_PIN.Size = New System.Drawing.Size(65, 22)
        Me.Enter_PIN.TabIndex = 14
        '
        'btn_Analysis
        '
        Me.btn_Analysis.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Analysis.Image = CType(resources.GetObject("btn_Analysis.Image"), System.Drawing.Image)
        Me.btn_Analysis.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Analysis.Location = New System.Drawing.Point(9, 4)
        Me.btn_Analysis.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_Analysis.Name = "btn_Analysis"
        Me.btn_Analysis.Size = New System.Drawing.Size(110, 43)
        Me.btn_Analysis.TabIndex = 10
        Me.btn_Analysis.Text = "Analysis"
        Me.btn_Analysis.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Analysis.UseVisualStyleBackColor = True
        '
        'Records
        '
        Me.Records.AllowUserToAddRows = False
        Me.Records.AllowUserToDeleteRows = False
        Me.Records.AllowUserToResizeColumns = False
        Me.Records.AllowUserToResizeRows = False
        Me.Records.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Records.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Records.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.Records.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Records.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.P_id, Me.Column1})
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Records.DefaultCellStyle = DataGridViewCellStyle7
        Me.Records.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Records.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.Records.Location = New System.Drawing.Point(9, 87)
        Me.Records.MultiSelect = False
        Me.Records.Name = "Records"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Records.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.Records.RowHeadersVisible = False
        Me.Records.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Records.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Records.Size = New System.Drawing.Size(540, 461)
        Me.Records.TabIndex = 16
        '
        'DataGridViewTextBoxColumn4
        '
        DataGridViewCellStyle9.Format = "f"
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridViewTextBoxColumn4.HeaderText = "Name"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn4.Width = 340
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "backup_date"
        Me.DataGridViewTextBoxColumn5.HeaderText = "P.I.N."
        Me.DataGridViewTextBoxColumn5.MaxInputLength = 10
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn5.Width = 80
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "$ Amount"
        Me.DataGridViewTextBoxColumn6.MaxInputLength = 8
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'P_id
        '
        Me.P_id.HeaderText = "Person_id"
        Me.P_id.Name = "P_id"
        Me.P_id.Visible = False
        '
        'Column1
        '
        Me.Column1.HeaderText = "family_id"
        Me.Column1.Name = "Column1"
        Me.Column1.Visible = False
        '
        'Focus_Box
        '
        Me.Focus_Box.Location = New System.Drawing.Point(18, 113)
        Me.Focus_Box.Name = "Focus_Box"
        Me.Focus_Box.Size = New System.Drawing.Size(66, 20)
        Me.Focus_Box.TabIndex = 290
        Me.Focus_Box.Text = "focus box"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Preview_cover)
        Me.TabPage2.Controls.Add(Me.Report_tree)
        Me.TabPage2.Controls.Add(Me.Preview_Report)
        Me.TabPage2.Controls.Add(Me.Preview_Background)
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(1000, 607)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Report"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Preview_cover
        '
        Me.Preview_cover.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Preview_cover.BackColor = System.Drawing.Color.White
        Me.Preview_cover.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Preview_cover.Controls.Add(Me.PictureBox1)
        Me.Preview_cover.Location = New System.Drawing.Point(549, 5)
        Me.Preview_cover.Name = "Preview_cover"
        Me.Preview_cover.Size = New System.Drawing.Size(443, 561)
        Me.Preview_cover.TabIndex = 75
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.Location = New System.Drawing.Point(-1, -1)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(443, 329)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'Report_tree
        '
        Me.Report_tree.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Report_tree.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Report_tree.HideSelection = False
        Me.Report_tree.Location = New System.Drawing.Point(9, 5)
        Me.Report_tree.Name = "Report_tree"
        Me.Report_tree.Size = New System.Drawing.Size(528, 563)
        Me.Report_tree.TabIndex = 17
        '
        'Preview_Report
        '
        Me.Preview_Report.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Preview_Report.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Preview_Report.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Preview_Report.Location = New System.Drawing.Point(551, 15)
        Me.Preview_Report.Name = "Preview_Report"
        Me.Preview_Report.Size = New System.Drawing.Size(440, 541)
        Me.Preview_Report.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Preview_Report.TabIndex = 74
        Me.Preview_Report.TabStop = False
        Me.Preview_Report.Visible = False
        '
        'Preview_Background
        '
        Me.Preview_Background.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Preview_Background.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Preview_Background.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Preview_Background.Location = New System.Drawing.Point(549, 5)
        Me.Preview_Background.Name = "Preview_Background"
        Me.Preview_Background.Size = New System.Drawing.Size(443, 561)
        Me.Preview_Background.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Preview_Background.TabIndex = 73
        Me.Preview_Background.TabStop = False
        Me.Preview_Background.Visible = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'Finance
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 691)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.Item_list)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Name = "Finance"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Tag = "92"
        Me.Text = "Finance"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.setup_panel.ResumeLayout(False)
        Me.setup_panel.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.Portrait_background, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.family_portrait, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Entry_Panel.ResumeLayout(False)
        Me.Entry_Panel.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.Records, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.Preview_cover.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Preview_Report, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Preview_Background, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
