Partial Class Roll
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Roll))
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton_Close = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Load = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1_save = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1_Update = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1_Kiosk_Main = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripButton1_Kiosk_1280 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripButton1_Kiosk_1920 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Process = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Filters = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_Sort = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_format = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_transfer = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripDropDownButton_Toolbox = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripMenuItem_Family = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_Groups = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_QuickDate = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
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
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.temp_box = New System.Windows.Forms.ListBox()
        Me.setup_panel = New System.Windows.Forms.Panel()
        Me.Old_Record = New System.Windows.Forms.ListBox()
        Me.btn_Delete = New System.Windows.Forms.Button()
        Me.add_date = New System.Windows.Forms.DateTimePicker()
        Me.btn_edit_date = New System.Windows.Forms.Button()
        Me.View_Record = New System.Windows.Forms.RadioButton()
        Me.Add_Record = New System.Windows.Forms.RadioButton()
        Me.Project = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Portrait_background = New System.Windows.Forms.PictureBox()
        Me.family_portrait = New System.Windows.Forms.PictureBox()
        Me.entry_Panel = New System.Windows.Forms.Panel()
        Me.Btn_Attach_all = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Data_Panel2 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Speed_find = New System.Windows.Forms.TextBox()
        Me.btn_Mouse = New System.Windows.Forms.Button()
        Me.btn_keys = New System.Windows.Forms.Button()
        Me.Btn_Stats = New System.Windows.Forms.Button()
        Me.Visitor_Filter = New System.Windows.Forms.TextBox()
        Me.Data_panel = New System.Windows.Forms.Panel()
        Me.Family11 = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Append_records = New System.Windows.Forms.CheckBox()
        Me.family10 = New System.Windows.Forms.Button()
        Me.family9 = New System.Windows.Forms.Button()
        Me.family8 = New System.Windows.Forms.Button()
        Me.family7 = New System.Windows.Forms.Button()
        Me.family6 = New System.Windows.Forms.Button()
        Me.family5 = New System.Windows.Forms.Button()
        Me.family4 = New System.Windows.Forms.Button()
        Me.family3 = New System.Windows.Forms.Button()
        Me.family2 = New System.Windows.Forms.Button()
        Me.family1 = New System.Windows.Forms.Button()
        Me.attendance = New System.Windows.Forms.CheckedListBox()
        Me.with_total = New System.Windows.Forms.Label()
        Me.without_total = New System.Windows.Forms.Label()
        Me.current_Edit_date = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btn_Barcode = New System.Windows.Forms.Button()
        Me.Btn_Date_Notes = New System.Windows.Forms.Button()
        Me.Visitors_grid = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.with_att = New System.Windows.Forms.ListBox()
        Me.with_none = New System.Windows.Forms.ListBox()
        Me.Exit_focus = New System.Windows.Forms.TextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Preview_cover = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Report_tree = New System.Windows.Forms.TreeView()
        Me.Preview_Report = New System.Windows.Forms.PictureBox()
        Me.Preview_Background = New System.Windows.Forms.PictureBox()
        Me.Item_list = New System.Windows.Forms.ListBox()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.setup_panel.SuspendLayout()
        CType(Me.Portrait_background, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.family_portrait, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.entry_Panel.SuspendLayout()
        Me.Data_Panel2.SuspendLayout()
        Me.Data_panel.SuspendLayout()
        CType(Me.Visitors_grid, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton_Close, Me.ToolStripSeparator5, Me.ToolStripLabel1, Me.ToolStripSeparator2, Me.ToolStripButton_Load, Me.ToolStripButton1_save, Me.ToolStripButton1_Update, Me.ToolStripButton1_Kiosk_Main, Me.ToolStripSeparator3, Me.ToolStripButton_Process, Me.ToolStripSeparator1, Me.ToolStripButton_Filters, Me.ToolStripButton_Sort, Me.ToolStripButton_format, Me.ToolStripSeparator6, Me.ToolStripButton_transfer, Me.ToolStripSeparator4, Me.ToolStripDropDownButton_Toolbox, Me.ToolStripButton_Help})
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
        'ToolStripButton1_Kiosk_Main
        '
        Me.ToolStripButton1_Kiosk_Main.AutoSize = False
        Me.ToolStripButton1_Kiosk_Main.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1_Kiosk_1280, Me.ToolStripButton1_Kiosk_1920})
        Me.ToolStripButton1_Kiosk_Main.Enabled = False
        Me.ToolStripButton1_Kiosk_Main.Image = CType(resources.GetObject("ToolStripButton1_Kiosk_Main.Image"), System.Drawing.Image)
        Me.ToolStripButton1_Kiosk_Main.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1_Kiosk_Main.Name = "ToolStripButton1_Kiosk_Main"
        Me.ToolStripButton1_Kiosk_Main.ShowDropDownArrow = False
        Me.ToolStripButton1_Kiosk_Main.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton1_Kiosk_Main.Text = "&Kiosk"
        Me.ToolStripButton1_Kiosk_Main.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton1_Kiosk_1280
        '
        Me.ToolStripButton1_Kiosk_1280.Image = CType(resources.GetObject("ToolStripButton1_Kiosk_1280.Image"), System.Drawing.Image)
        Me.ToolStripButton1_Kiosk_1280.Name = "ToolStripButton1_Kiosk_1280"
        Me.ToolStripButton1_Kiosk_1280.Size = New System.Drawing.Size(135, 22)
        Me.ToolStripButton1_Kiosk_1280.Text = "1280 X 720"
        '
        'ToolStripButton1_Kiosk_1920
        '
        Me.ToolStripButton1_Kiosk_1920.Image = CType(resources.GetObject("ToolStripButton1_Kiosk_1920.Image"), System.Drawing.Image)
        Me.ToolStripButton1_Kiosk_1920.Name = "ToolStripButton1_Kiosk_1920"
        Me.ToolStripButton1_Kiosk_1920.Size = New System.Drawing.Size(135, 22)
        Me.ToolStripButton1_Kiosk_1920.Text = "1920 X 1080"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 54)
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
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 54)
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
        'ToolStripButton_Sort
        '
        Me.ToolStripButton_Sort.AutoSize = False
        Me.ToolStripButton_Sort.Enabled = False
        Me.ToolStripButton_Sort.Image = CType(resources.GetObject("ToolStripButton_Sort.Image"), System.Drawing.Image)
        Me.ToolStripButton_Sort.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Sort.Name = "ToolStripButton_Sort"
        Me.ToolStripButton_Sort.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Sort.Text = "&Sort"
        Me.ToolStripButton_Sort.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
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
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripButton_transfer
        '
        Me.ToolStripButton_transfer.AutoSize = False
        Me.ToolStripButton_transfer.Enabled = False
        Me.ToolStripButton_transfer.Image = CType(resources.GetObject("ToolStripButton_transfer.Image"), System.Drawing.Image)
        Me.ToolStripButton_transfer.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_transfer.Name = "ToolStripButton_transfer"
        Me.ToolStripButton_transfer.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_transfer.Text = "&Transfer"
        Me.ToolStripButton_transfer.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripDropDownButton_Toolbox
        '
        Me.ToolStripDropDownButton_Toolbox.AutoSize = False
        Me.ToolStripDropDownButton_Toolbox.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_Family, Me.ToolStripMenuItem_Groups, Me.ToolStripMenuItem_QuickDate, Me.ToolStripSeparator9, Me.ToolStripMenuItem4, Me.ToolStripSeparator7, Me.ToolStripMenuItem_Scribble, Me.ToolStripSeparator10, Me.ToolStripMenuItem_Manual, Me.ToolStripMenuItem6, Me.ToolStripSeparator12, Me.ToolStripMenuItem_Navigate, Me.ToolStripMenuItem_Exit})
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
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(200, 6)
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
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(93, 22)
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
        Me.TabControl.TabIndex = 62
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.temp_box)
        Me.TabPage1.Controls.Add(Me.setup_panel)
        Me.TabPage1.Controls.Add(Me.Portrait_background)
        Me.TabPage1.Controls.Add(Me.family_portrait)
        Me.TabPage1.Controls.Add(Me.entry_Panel)
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(1000, 607)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Add/Edit"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'temp_box
        '
        Me.temp_box.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.temp_box.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.temp_box.FormattingEnabled = True
        Me.temp_box.ItemHeight = 16
        Me.temp_box.Location = New System.Drawing.Point(39, 421)
        Me.temp_box.Name = "temp_box"
        Me.temp_box.Size = New System.Drawing.Size(222, 52)
        Me.temp_box.TabIndex = 327
        Me.temp_box.Visible = False
        '
        'setup_panel
        '
        Me.setup_panel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.setup_panel.Controls.Add(Me.Old_Record)
        Me.setup_panel.Controls.Add(Me.btn_Delete)
        Me.setup_panel.Controls.Add(Me.add_date)
        Me.setup_panel.Controls.Add(Me.btn_edit_date)
        Me.setup_panel.Controls.Add(Me.View_Record)
        Me.setup_panel.Controls.Add(Me.Add_Record)
        Me.setup_panel.Controls.Add(Me.Project)
        Me.setup_panel.Controls.Add(Me.Label1)
        Me.setup_panel.Location = New System.Drawing.Point(4, 2)
        Me.setup_panel.Name = "setup_panel"
        Me.setup_panel.Size = New System.Drawing.Size(256, 410)
        Me.setup_panel.TabIndex = 295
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
        Me.Old_Record.Location = New System.Drawing.Point(7, 175)
        Me.Old_Record.MultiColumn = True
        Me.Old_Record.Name = "Old_Record"
        Me.Old_Record.Size = New System.Drawing.Size(240, 228)
        Me.Old_Record.TabIndex = 5
        '
        'btn_Delete
        '
        Me.btn_Delete.Enabled = False
        Me.btn_Delete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Delete.Image = CType(resources.GetObject("btn_Delete.Image"), System.Drawing.Image)
        Me.btn_Delete.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Delete.Location = New System.Drawing.Point(155, 125)
        Me.btn_Delete.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_Delete.Name = "btn_Delete"
        Me.btn_Delete.Size = New System.Drawing.Size(92, 43)
        Me.btn_Delete.TabIndex = 288
        Me.btn_Delete.Text = "Delete"
        Me.btn_Delete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Delete.UseVisualStyleBackColor = True
        '
        'add_date
        '
        Me.add_date.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.add_date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.add_date.Location = New System.Drawing.Point(14, 76)
        Me.add_date.Name = "add_date"
        Me.add_date.Size = New System.Drawing.Size(233, 22)
        Me.add_date.TabIndex = 3
        '
        'btn_edit_date
        '
        Me.btn_edit_date.Enabled = False
        Me.btn_edit_date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_edit_date.Image = CType(resources.GetObject("btn_edit_date.Image"), System.Drawing.Image)
        Me.btn_edit_date.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_edit_date.Location = New System.Drawing.Point(55, 125)
        Me.btn_edit_date.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_edit_date.Name = "btn_edit_date"
        Me.btn_edit_date.Size = New System.Drawing.Size(92, 43)
        Me.btn_edit_date.TabIndex = 289
        Me.btn_edit_date.Text = "Edit"
        Me.btn_edit_date.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_edit_date.UseVisualStyleBackColor = True
        '
        'View_Record
        '
        Me.View_Record.AutoSize = True
        Me.View_Record.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.View_Record.Location = New System.Drawing.Point(5, 104)
        Me.View_Record.Name = "View_Record"
        Me.View_Record.Size = New System.Drawing.Size(91, 20)
        Me.View_Record.TabIndex = 4
        Me.View_Record.Text = "View / Alter"
        Me.View_Record.UseVisualStyleBackColor = True
        '
        'Add_Record
        '
        Me.Add_Record.AutoSize = True
        Me.Add_Record.Checked = True
        Me.Add_Record.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Add_Record.Location = New System.Drawing.Point(5, 51)
        Me.Add_Record.Name = "Add_Record"
        Me.Add_Record.Size = New System.Drawing.Size(128, 20)
        Me.Add_Record.TabIndex = 2
        Me.Add_Record.TabStop = True
        Me.Add_Record.Text = "Add New Record"
        Me.Add_Record.UseVisualStyleBackColor = True
        '
        'Project
        '
        Me.Project.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Project.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Project.FormattingEnabled = True
        Me.Project.Location = New System.Drawing.Point(14, 23)
        Me.Project.Name = "Project"
        Me.Project.Size = New System.Drawing.Size(233, 24)
        Me.Project.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(4, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Roll Project"
        '
        'Portrait_background
        '
        Me.Portrait_background.Location = New System.Drawing.Point(34, 479)
        Me.Portrait_background.Name = "Portrait_background"
        Me.Portrait_background.Size = New System.Drawing.Size(183, 141)
        Me.Portrait_background.TabIndex = 297
        Me.Portrait_background.TabStop = False
        Me.Portrait_background.Visible = False
        '
        'family_portrait
        '
        Me.family_portrait.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.family_portrait.Cursor = System.Windows.Forms.Cursors.Hand
        Me.family_portrait.Enabled = False
        Me.family_portrait.Location = New System.Drawing.Point(11, 418)
        Me.family_portrait.Name = "family_portrait"
        Me.family_portrait.Size = New System.Drawing.Size(240, 141)
        Me.family_portrait.TabIndex = 290
        Me.family_portrait.TabStop = False
        '
        'entry_Panel
        '
        Me.entry_Panel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.entry_Panel.Controls.Add(Me.Btn_Attach_all)
        Me.entry_Panel.Controls.Add(Me.GroupBox2)
        Me.entry_Panel.Controls.Add(Me.GroupBox1)
        Me.entry_Panel.Controls.Add(Me.Data_Panel2)
        Me.entry_Panel.Controls.Add(Me.btn_Mouse)
        Me.entry_Panel.Controls.Add(Me.btn_keys)
        Me.entry_Panel.Controls.Add(Me.Btn_Stats)
        Me.entry_Panel.Controls.Add(Me.Visitor_Filter)
        Me.entry_Panel.Controls.Add(Me.Data_panel)
        Me.entry_Panel.Controls.Add(Me.with_total)
        Me.entry_Panel.Controls.Add(Me.without_total)
        Me.entry_Panel.Controls.Add(Me.current_Edit_date)
        Me.entry_Panel.Controls.Add(Me.Label6)
        Me.entry_Panel.Controls.Add(Me.Label3)
        Me.entry_Panel.Controls.Add(Me.Label2)
        Me.entry_Panel.Controls.Add(Me.btn_Barcode)
        Me.entry_Panel.Controls.Add(Me.Btn_Date_Notes)
        Me.entry_Panel.Controls.Add(Me.Visitors_grid)
        Me.entry_Panel.Controls.Add(Me.with_att)
        Me.entry_Panel.Controls.Add(Me.with_none)
        Me.entry_Panel.Controls.Add(Me.Exit_focus)
        Me.entry_Panel.Enabled = False
        Me.entry_Panel.Location = New System.Drawing.Point(267, 3)
        Me.entry_Panel.Name = "entry_Panel"
        Me.entry_Panel.Size = New System.Drawing.Size(733, 570)
        Me.entry_Panel.TabIndex = 296
        '
        'Btn_Attach_all
        '
        Me.Btn_Attach_all.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Attach_all.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Attach_all.Location = New System.Drawing.Point(202, -1)
        Me.Btn_Attach_all.Margin = New System.Windows.Forms.Padding(4)
        Me.Btn_Attach_all.Name = "Btn_Attach_all"
        Me.Btn_Attach_all.Size = New System.Drawing.Size(86, 20)
        Me.Btn_Attach_all.TabIndex = 290
        Me.Btn_Attach_all.Text = "Attach to All"
        Me.Btn_Attach_all.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Btn_Attach_all.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Location = New System.Drawing.Point(355, 373)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(371, 4)
        Me.GroupBox2.TabIndex = 326
        Me.GroupBox2.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(354, 112)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(371, 4)
        Me.GroupBox1.TabIndex = 325
        Me.GroupBox1.TabStop = False
        '
        'Data_Panel2
        '
        Me.Data_Panel2.Controls.Add(Me.Label5)
        Me.Data_Panel2.Controls.Add(Me.Speed_find)
        Me.Data_Panel2.Enabled = False
        Me.Data_Panel2.Location = New System.Drawing.Point(367, 67)
        Me.Data_Panel2.Name = "Data_Panel2"
        Me.Data_Panel2.Size = New System.Drawing.Size(268, 42)
        Me.Data_Panel2.TabIndex = 324
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(10, 13)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(50, 16)
        Me.Label5.TabIndex = 302
        Me.Label5.Text = "Search"
        '
        'Speed_find
        '
        Me.Speed_find.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Speed_find.Location = New System.Drawing.Point(77, 10)
        Me.Speed_find.Name = "Speed_find"
        Me.Speed_find.Size = New System.Drawing.Size(185, 22)
        Me.Speed_find.TabIndex = 12
        '
        'btn_Mouse
        '
        Me.btn_Mouse.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Mouse.Image = CType(resources.GetObject("btn_Mouse.Image"), System.Drawing.Image)
        Me.btn_Mouse.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Mouse.Location = New System.Drawing.Point(635, 20)
        Me.btn_Mouse.Name = "btn_Mouse"
        Me.btn_Mouse.Size = New System.Drawing.Size(90, 43)
        Me.btn_Mouse.TabIndex = 11
        Me.btn_Mouse.Text = "Mouse"
        Me.btn_Mouse.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Mouse.UseVisualStyleBackColor = True
        '
        'btn_keys
        '
        Me.btn_keys.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_keys.Image = CType(resources.GetObject("btn_keys.Image"), System.Drawing.Image)
        Me.btn_keys.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_keys.Location = New System.Drawing.Point(539, 20)
        Me.btn_keys.Name = "btn_keys"
        Me.btn_keys.Size = New System.Drawing.Size(90, 43)
        Me.btn_keys.TabIndex = 10
        Me.btn_keys.Text = "Keys"
        Me.btn_keys.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_keys.UseVisualStyleBackColor = True
        '
        'Btn_Stats
        '
        Me.Btn_Stats.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Stats.Image = CType(resources.GetObject("Btn_Stats.Image"), System.Drawing.Image)
        Me.Btn_Stats.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Stats.Location = New System.Drawing.Point(635, 67)
        Me.Btn_Stats.Name = "Btn_Stats"
        Me.Btn_Stats.Size = New System.Drawing.Size(90, 43)
        Me.Btn_Stats.TabIndex = 323
        Me.Btn_Stats.Text = "Stats"
        Me.Btn_Stats.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Stats.UseVisualStyleBackColor = True
        '
        'Visitor_Filter
        '
        Me.Visitor_Filter.Location = New System.Drawing.Point(348, 446)
        Me.Visitor_Filter.MaxLength = 10
        Me.Visitor_Filter.Name = "Visitor_Filter"
        Me.Visitor_Filter.Size = New System.Drawing.Size(119, 20)
        Me.Visitor_Filter.TabIndex = 322
        Me.Visitor_Filter.Text = "Visitor filter"
        Me.Visitor_Filter.Visible = False
        '
        'Data_panel
        '
        Me.Data_panel.Controls.Add(Me.Family11)
        Me.Data_panel.Controls.Add(Me.Label7)
        Me.Data_panel.Controls.Add(Me.Append_records)
        Me.Data_panel.Controls.Add(Me.family10)
        Me.Data_panel.Controls.Add(Me.family9)
        Me.Data_panel.Controls.Add(Me.family8)
        Me.Data_panel.Controls.Add(Me.family7)
        Me.Data_panel.Controls.Add(Me.family6)
        Me.Data_panel.Controls.Add(Me.family5)
        Me.Data_panel.Controls.Add(Me.family4)
        Me.Data_panel.Controls.Add(Me.family3)
        Me.Data_panel.Controls.Add(Me.family2)
        Me.Data_panel.Controls.Add(Me.family1)
        Me.Data_panel.Controls.Add(Me.attendance)
        Me.Data_panel.Enabled = False
        Me.Data_panel.Location = New System.Drawing.Point(366, 122)
        Me.Data_panel.Name = "Data_panel"
        Me.Data_panel.Size = New System.Drawing.Size(363, 243)
        Me.Data_panel.TabIndex = 321
        '
        'Family11
        '
        Me.Family11.Location = New System.Drawing.Point(10, 212)
        Me.Family11.Name = "Family11"
        Me.Family11.Size = New System.Drawing.Size(61, 18)
        Me.Family11.TabIndex = 321
        Me.Family11.UseVisualStyleBackColor = True
        Me.Family11.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(9, 5)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(47, 16)
        Me.Label7.TabIndex = 320
        Me.Label7.Text = "Family"
        '
        'Append_records
        '
        Me.Append_records.AutoSize = True
        Me.Append_records.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Append_records.Location = New System.Drawing.Point(229, 4)
        Me.Append_records.Name = "Append_records"
        Me.Append_records.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Append_records.Size = New System.Drawing.Size(129, 20)
        Me.Append_records.TabIndex = 13
        Me.Append_records.Text = "Append Records"
        Me.Append_records.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Append_records.UseVisualStyleBackColor = True
        '
        'family10
        '
        Me.family10.Location = New System.Drawing.Point(10, 193)
        Me.family10.Name = "family10"
        Me.family10.Size = New System.Drawing.Size(61, 18)
        Me.family10.TabIndex = 24
        Me.family10.UseVisualStyleBackColor = True
        Me.family10.Visible = False
        '
        'family9
        '
        Me.family9.Location = New System.Drawing.Point(10, 175)
        Me.family9.Name = "family9"
        Me.family9.Size = New System.Drawing.Size(61, 18)
        Me.family9.TabIndex = 23
        Me.family9.UseVisualStyleBackColor = True
        Me.family9.Visible = False
        '
        'family8
        '
        Me.family8.Location = New System.Drawing.Point(10, 157)
        Me.family8.Name = "family8"
        Me.family8.Size = New System.Drawing.Size(61, 18)
        Me.family8.TabIndex = 22
        Me.family8.UseVisualStyleBackColor = True
        Me.family8.Visible = False
        '
        'family7
        '
        Me.family7.Location = New System.Drawing.Point(10, 139)
        Me.family7.Name = "family7"
        Me.family7.Size = New System.Drawing.Size(61, 18)
        Me.family7.TabIndex = 21
        Me.family7.UseVisualStyleBackColor = True
        Me.family7.Visible = False
        '
        'family6
        '
        Me.family6.Location = New System.Drawing.Point(10, 120)
        Me.family6.Name = "family6"
        Me.family6.Size = New System.Drawing.Size(61, 18)
        Me.family6.TabIndex = 20
        Me.family6.UseVisualStyleBackColor = True
        Me.family6.Visible = False
        '
        'family5
        '
        Me.family5.Location = New System.Drawing.Point(10, 102)
        Me.family5.Name = "family5"
        Me.family5.Size = New System.Drawing.Size(61, 18)
        Me.family5.TabIndex = 19
        Me.family5.UseVisualStyleBackColor = True
        Me.family5.Visible = False
        '
        'family4
        '
        Me.family4.Location = New System.Drawing.Point(10, 84)
        Me.family4.Name = "family4"
        Me.family4.Size = New System.Drawing.Size(61, 18)
        Me.family4.TabIndex = 18
        Me.family4.UseVisualStyleBackColor = True
        Me.family4.Visible = False
        '
        'family3
        '
        Me.family3.Location = New System.Drawing.Point(10, 66)
        Me.family3.Name = "family3"
        Me.family3.Size = New System.Drawing.Size(61, 18)
        Me.family3.TabIndex = 17
        Me.family3.UseVisualStyleBackColor = True
        Me.family3.Visible = False
        '
        'family2
        '
        Me.family2.Location = New System.Drawing.Point(10, 48)
        Me.family2.Name = "family2"
        Me.family2.Size = New System.Drawing.Size(61, 18)
        Me.family2.TabIndex = 16
        Me.family2.UseVisualStyleBackColor = True
        Me.family2.Visible = False
        '
        'family1
        '
        Me.family1.Location = New System.Drawing.Point(10, 30)
        Me.family1.Name = "family1"
        Me.family1.Size = New System.Drawing.Size(61, 18)
        Me.family1.TabIndex = 15
        Me.family1.UseVisualStyleBackColor = True
        Me.family1.Visible = False
        '
        'attendance
        '
        Me.attendance.CheckOnClick = True
        Me.attendance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.attendance.FormattingEnabled = True
        Me.attendance.Location = New System.Drawing.Point(78, 30)
        Me.attendance.Name = "attendance"
        Me.attendance.Size = New System.Drawing.Size(281, 208)
        Me.attendance.TabIndex = 14
        '
        'with_total
        '
        Me.with_total.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.with_total.Location = New System.Drawing.Point(254, 380)
        Me.with_total.Name = "with_total"
        Me.with_total.Size = New System.Drawing.Size(88, 16)
        Me.with_total.TabIndex = 319
        Me.with_total.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'without_total
        '
        Me.without_total.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.without_total.Location = New System.Drawing.Point(253, 3)
        Me.without_total.Name = "without_total"
        Me.without_total.Size = New System.Drawing.Size(88, 16)
        Me.without_total.TabIndex = 318
        Me.without_total.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'current_Edit_date
        '
        Me.current_Edit_date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.current_Edit_date.ForeColor = System.Drawing.Color.Navy
        Me.current_Edit_date.Location = New System.Drawing.Point(539, 3)
        Me.current_Edit_date.Name = "current_Edit_date"
        Me.current_Edit_date.Size = New System.Drawing.Size(186, 16)
        Me.current_Edit_date.TabIndex = 317
        Me.current_Edit_date.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(508, 382)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(222, 13)
        Me.Label6.TabIndex = 316
        Me.Label6.Text = "Visitors are edited by clicking on the Total cell"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(9, 380)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(162, 16)
        Me.Label3.TabIndex = 300
        Me.Label3.Text = "People WITH  attendance"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(9, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(188, 16)
        Me.Label2.TabIndex = 299
        Me.Label2.Text = "People WITHOUT attendance"
        '
        'btn_Barcode
        '
        Me.btn_Barcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Barcode.Image = CType(resources.GetObject("btn_Barcode.Image"), System.Drawing.Image)
        Me.btn_Barcode.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Barcode.Location = New System.Drawing.Point(443, 20)
        Me.btn_Barcode.Name = "btn_Barcode"
        Me.btn_Barcode.Size = New System.Drawing.Size(90, 43)
        Me.btn_Barcode.TabIndex = 9
        Me.btn_Barcode.Text = "B Code"
        Me.btn_Barcode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Barcode.UseVisualStyleBackColor = True
        '
        'Btn_Date_Notes
        '
        Me.Btn_Date_Notes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Date_Notes.Image = CType(resources.GetObject("Btn_Date_Notes.Image"), System.Drawing.Image)
        Me.Btn_Date_Notes.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Date_Notes.Location = New System.Drawing.Point(347, 20)
        Me.Btn_Date_Notes.Name = "Btn_Date_Notes"
        Me.Btn_Date_Notes.Size = New System.Drawing.Size(90, 43)
        Me.Btn_Date_Notes.TabIndex = 8
        Me.Btn_Date_Notes.Text = "Notes"
        Me.Btn_Date_Notes.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Date_Notes.UseVisualStyleBackColor = True
        '
        'Visitors_grid
        '
        Me.Visitors_grid.AllowUserToAddRows = False
        Me.Visitors_grid.AllowUserToDeleteRows = False
        Me.Visitors_grid.AllowUserToResizeColumns = False
        Me.Visitors_grid.AllowUserToResizeRows = False
        Me.Visitors_grid.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Visitors_grid.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle28.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle28.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle28.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle28.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle28.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Visitors_grid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle28
        Me.Visitors_grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Visitors_grid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn4, Me.Column2, Me.Column1})
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle29.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle29.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle29.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle29.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle29.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Visitors_grid.DefaultCellStyle = DataGridViewCellStyle29
        Me.Visitors_grid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Visitors_grid.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.Visitors_grid.Location = New System.Drawing.Point(376, 399)
        Me.Visitors_grid.MultiSelect = False
        Me.Visitors_grid.Name = "Visitors_grid"
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle30.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle30.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle30.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle30.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle30.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Visitors_grid.RowHeadersDefaultCellStyle = DataGridViewCellStyle30
        Me.Visitors_grid.RowHeadersVisible = False
        Me.Visitors_grid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Visitors_grid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Visitors_grid.Size = New System.Drawing.Size(349, 157)
        Me.Visitors_grid.TabIndex = 25
        '
        'DataGridViewTextBoxColumn4
        '
        DataGridViewCellStyle31.Format = "f"
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle31
        Me.DataGridViewTextBoxColumn4.HeaderText = "Visitors"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn4.Width = 250
        '
        'Column2
        '
        Me.Column2.HeaderText = "Total"
        Me.Column2.MaxInputLength = 4
        Me.Column2.Name = "Column2"
        Me.Column2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column2.Width = 70
        '
        'Column1
        '
        Me.Column1.HeaderText = "ID"
        Me.Column1.Name = "Column1"
        Me.Column1.Visible = False
        '
        'with_att
        '
        Me.with_att.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.with_att.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.with_att.FormattingEnabled = True
        Me.with_att.ItemHeight = 16
        Me.with_att.Location = New System.Drawing.Point(12, 400)
        Me.with_att.Name = "with_att"
        Me.with_att.Size = New System.Drawing.Size(330, 164)
        Me.with_att.TabIndex = 7
        '
        'with_none
        '
        Me.with_none.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.with_none.FormattingEnabled = True
        Me.with_none.ItemHeight = 16
        Me.with_none.Location = New System.Drawing.Point(12, 21)
        Me.with_none.Name = "with_none"
        Me.with_none.Size = New System.Drawing.Size(330, 356)
        Me.with_none.TabIndex = 6
        '
        'Exit_focus
        '
        Me.Exit_focus.Location = New System.Drawing.Point(387, 420)
        Me.Exit_focus.Name = "Exit_focus"
        Me.Exit_focus.Size = New System.Drawing.Size(62, 20)
        Me.Exit_focus.TabIndex = 290
        Me.Exit_focus.Text = "focus box"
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
        Me.Report_tree.Size = New System.Drawing.Size(528, 561)
        Me.Report_tree.TabIndex = 26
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
        'Item_list
        '
        Me.Item_list.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Item_list.FormattingEnabled = True
        Me.Item_list.ItemHeight = 15
        Me.Item_list.Location = New System.Drawing.Point(74, 34)
        Me.Item_list.Name = "Item_list"
        Me.Item_list.Size = New System.Drawing.Size(181, 34)
        Me.Item_list.TabIndex = 0
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'Roll
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 691)
        Me.Controls.Add(Me.Item_list)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.KeyPreview = True
        Me.Name = "Roll"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Tag = "94"
        Me.Text = "Roll"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.setup_panel.ResumeLayout(False)
        Me.setup_panel.PerformLayout()
        CType(Me.Portrait_background, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.family_portrait, System.ComponentModel.ISupportInitialize).EndInit()
        Me.entry_Panel.ResumeLayout(False)
        Me.entry_Panel.PerformLayout()
        Me.Data_Panel2.ResumeLayout(False)
        Me.Data_Panel2.PerformLayout()
        Me.Data_panel.ResumeLayout(False)
        Me.Data_panel.PerformLayout()
        CType(Me.Visitors_grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.Preview_cover.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Preview_Report, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Preview_Background, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
