Partial Class A_Venue_Booking
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(A_Venue_Booking))
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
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
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton_Close = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.Tool_load = New System.Windows.Forms.ToolStripButton()
        Me.Filters_Load = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.Tool_New = New System.Windows.Forms.ToolStripButton()
        Me.Tool_View = New System.Windows.Forms.ToolStripButton()
        Me.Tool_Delete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.Tool_Manage = New System.Windows.Forms.ToolStripDropDownButton()
        Me.Tool_Drop_Check = New System.Windows.Forms.ToolStripMenuItem()
        Me.Tool_Drop_Conflicts = New System.Windows.Forms.ToolStripMenuItem()
        Me.Tool_Drop_Cleanup = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.Tool_Email = New System.Windows.Forms.ToolStripMenuItem()
        Me.Tool_Sms = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.Tool_Drop_Alerts = New System.Windows.Forms.ToolStripMenuItem()
        Me.Tool_Display = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Process = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_format = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripDropDownButton_Toolbox = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripMenuItem_Family = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_Groups = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_QuickDate = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem_Scribble = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem_Manual = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem_Navigate = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_Exit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripButton_Help = New System.Windows.Forms.ToolStripButton()
        Me.Venue_Project = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Booking_Date_to = New System.Windows.Forms.DateTimePicker()
        Me.Booking_Date_From = New System.Windows.Forms.DateTimePicker()
        Me.load_Decending = New System.Windows.Forms.RadioButton()
        Me.load_Ascending = New System.Windows.Forms.RadioButton()
        Me.Shade = New System.Windows.Forms.CheckBox()
        Me.Date_Panel = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Booking_Grid = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Sort_Column = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Group_Id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn30 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Alert_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Item_list = New System.Windows.Forms.ListBox()
        Me.Program_TabControl = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Booking_To_Load = New System.Windows.Forms.ComboBox()
        Me.All_Booking_Grid = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Alert_Count = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Dummy_Background = New System.Windows.Forms.DataGridView()
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.report_Grid2 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn34 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn35 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn36 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn37 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn38 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn39 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn40 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn41 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn42 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn43 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn44 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn45 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn46 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn47 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn48 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn49 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn50 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.report_Grid1 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn23 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn24 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn25 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn26 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn27 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn28 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn29 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn31 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn32 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn33 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Alert_No = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Preview_cover = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Report_tree = New System.Windows.Forms.TreeView()
        Me.Preview_Report = New System.Windows.Forms.PictureBox()
        Me.Preview_Background = New System.Windows.Forms.PictureBox()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.Date_Panel.SuspendLayout()
        CType(Me.Booking_Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Program_TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.All_Booking_Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Dummy_Background, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.report_Grid2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.report_Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Preview_cover.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Preview_Report, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Preview_Background, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1008, 24)
        Me.MenuStrip1.TabIndex = 62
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
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton_Close, Me.ToolStripSeparator5, Me.ToolStripLabel1, Me.ToolStripSeparator1, Me.Tool_load, Me.Filters_Load, Me.ToolStripSeparator7, Me.Tool_New, Me.Tool_View, Me.Tool_Delete, Me.ToolStripSeparator4, Me.Tool_Manage, Me.Tool_Display, Me.ToolStripSeparator2, Me.ToolStripButton_Process, Me.ToolStripButton_format, Me.ToolStripSeparator3, Me.ToolStripDropDownButton_Toolbox, Me.ToolStripButton_Help})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1008, 54)
        Me.ToolStrip1.TabIndex = 63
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
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 54)
        '
        'Tool_load
        '
        Me.Tool_load.AutoSize = False
        Me.Tool_load.Image = CType(resources.GetObject("Tool_load.Image"), System.Drawing.Image)
        Me.Tool_load.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tool_load.Name = "Tool_load"
        Me.Tool_load.Size = New System.Drawing.Size(58, 51)
        Me.Tool_load.Text = "&Load"
        Me.Tool_load.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Filters_Load
        '
        Me.Filters_Load.AutoSize = False
        Me.Filters_Load.Image = CType(resources.GetObject("Filters_Load.Image"), System.Drawing.Image)
        Me.Filters_Load.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Filters_Load.Name = "Filters_Load"
        Me.Filters_Load.Size = New System.Drawing.Size(58, 51)
        Me.Filters_Load.Text = "&Filters"
        Me.Filters_Load.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 54)
        '
        'Tool_New
        '
        Me.Tool_New.AutoSize = False
        Me.Tool_New.Image = CType(resources.GetObject("Tool_New.Image"), System.Drawing.Image)
        Me.Tool_New.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tool_New.Name = "Tool_New"
        Me.Tool_New.Size = New System.Drawing.Size(64, 51)
        Me.Tool_New.Text = "&New Book"
        Me.Tool_New.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Tool_View
        '
        Me.Tool_View.AutoSize = False
        Me.Tool_View.Enabled = False
        Me.Tool_View.Image = CType(resources.GetObject("Tool_View.Image"), System.Drawing.Image)
        Me.Tool_View.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tool_View.Name = "Tool_View"
        Me.Tool_View.Size = New System.Drawing.Size(64, 51)
        Me.Tool_View.Text = "&View/Edit"
        Me.Tool_View.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Tool_Delete
        '
        Me.Tool_Delete.AutoSize = False
        Me.Tool_Delete.Enabled = False
        Me.Tool_Delete.Image = CType(resources.GetObject("Tool_Delete.Image"), System.Drawing.Image)
        Me.Tool_Delete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tool_Delete.Name = "Tool_Delete"
        Me.Tool_Delete.Size = New System.Drawing.Size(58, 51)
        Me.Tool_Delete.Text = "&Delete"
        Me.Tool_Delete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 54)
        '
        'Tool_Manage
        '
        Me.Tool_Manage.AutoSize = False
        Me.Tool_Manage.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tool_Drop_Check, Me.Tool_Drop_Conflicts, Me.Tool_Drop_Cleanup, Me.ToolStripSeparator6, Me.Tool_Email, Me.Tool_Sms, Me.ToolStripSeparator8, Me.Tool_Drop_Alerts})
        Me.Tool_Manage.Image = CType(resources.GetObject("Tool_Manage.Image"), System.Drawing.Image)
        Me.Tool_Manage.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tool_Manage.Name = "Tool_Manage"
        Me.Tool_Manage.ShowDropDownArrow = False
        Me.Tool_Manage.Size = New System.Drawing.Size(58, 51)
        Me.Tool_Manage.Text = "Manage"
        Me.Tool_Manage.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Tool_Drop_Check
        '
        Me.Tool_Drop_Check.Image = CType(resources.GetObject("Tool_Drop_Check.Image"), System.Drawing.Image)
        Me.Tool_Drop_Check.Name = "Tool_Drop_Check"
        Me.Tool_Drop_Check.Size = New System.Drawing.Size(216, 22)
        Me.Tool_Drop_Check.Text = "Check Availability"
        '
        'Tool_Drop_Conflicts
        '
        Me.Tool_Drop_Conflicts.Image = CType(resources.GetObject("Tool_Drop_Conflicts.Image"), System.Drawing.Image)
        Me.Tool_Drop_Conflicts.Name = "Tool_Drop_Conflicts"
        Me.Tool_Drop_Conflicts.Size = New System.Drawing.Size(216, 22)
        Me.Tool_Drop_Conflicts.Text = "Find any Conflict Bookings"
        '
        'Tool_Drop_Cleanup
        '
        Me.Tool_Drop_Cleanup.Image = CType(resources.GetObject("Tool_Drop_Cleanup.Image"), System.Drawing.Image)
        Me.Tool_Drop_Cleanup.Name = "Tool_Drop_Cleanup"
        Me.Tool_Drop_Cleanup.Size = New System.Drawing.Size(216, 22)
        Me.Tool_Drop_Cleanup.Text = "Cleanup Expired Bookings"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(213, 6)
        '
        'Tool_Email
        '
        Me.Tool_Email.Enabled = False
        Me.Tool_Email.Image = CType(resources.GetObject("Tool_Email.Image"), System.Drawing.Image)
        Me.Tool_Email.Name = "Tool_Email"
        Me.Tool_Email.Size = New System.Drawing.Size(216, 22)
        Me.Tool_Email.Text = "Send Email"
        '
        'Tool_Sms
        '
        Me.Tool_Sms.Enabled = False
        Me.Tool_Sms.Image = CType(resources.GetObject("Tool_Sms.Image"), System.Drawing.Image)
        Me.Tool_Sms.Name = "Tool_Sms"
        Me.Tool_Sms.Size = New System.Drawing.Size(216, 22)
        Me.Tool_Sms.Text = "Send SMS"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(213, 6)
        '
        'Tool_Drop_Alerts
        '
        Me.Tool_Drop_Alerts.Image = CType(resources.GetObject("Tool_Drop_Alerts.Image"), System.Drawing.Image)
        Me.Tool_Drop_Alerts.Name = "Tool_Drop_Alerts"
        Me.Tool_Drop_Alerts.Size = New System.Drawing.Size(216, 22)
        Me.Tool_Drop_Alerts.Text = "Conflict Alerts"
        '
        'Tool_Display
        '
        Me.Tool_Display.AutoSize = False
        Me.Tool_Display.Image = CType(resources.GetObject("Tool_Display.Image"), System.Drawing.Image)
        Me.Tool_Display.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tool_Display.Name = "Tool_Display"
        Me.Tool_Display.Size = New System.Drawing.Size(58, 51)
        Me.Tool_Display.Text = "Venue"
        Me.Tool_Display.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 54)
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
        Me.ToolStripDropDownButton_Toolbox.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_Family, Me.ToolStripMenuItem_Groups, Me.ToolStripMenuItem_QuickDate, Me.ToolStripSeparator9, Me.ToolStripMenuItem4, Me.ToolStripSeparator11, Me.ToolStripMenuItem_Scribble, Me.ToolStripSeparator10, Me.ToolStripMenuItem_Manual, Me.ToolStripMenuItem6, Me.ToolStripSeparator12, Me.ToolStripMenuItem_Navigate, Me.ToolStripMenuItem_Exit})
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
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(200, 6)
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
        'Venue_Project
        '
        Me.Venue_Project.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Venue_Project.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Venue_Project.FormattingEnabled = True
        Me.Venue_Project.Location = New System.Drawing.Point(60, 25)
        Me.Venue_Project.Name = "Venue_Project"
        Me.Venue_Project.Size = New System.Drawing.Size(263, 24)
        Me.Venue_Project.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(57, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 16)
        Me.Label1.TabIndex = 64
        Me.Label1.Text = "Venue"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(4, 51)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(25, 16)
        Me.Label55.TabIndex = 575
        Me.Label55.Text = "To"
        '
        'Booking_Date_to
        '
        Me.Booking_Date_to.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Booking_Date_to.Location = New System.Drawing.Point(33, 48)
        Me.Booking_Date_to.Name = "Booking_Date_to"
        Me.Booking_Date_to.Size = New System.Drawing.Size(223, 22)
        Me.Booking_Date_to.TabIndex = 3
        '
        'Booking_Date_From
        '
        Me.Booking_Date_From.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Booking_Date_From.Location = New System.Drawing.Point(33, 22)
        Me.Booking_Date_From.Name = "Booking_Date_From"
        Me.Booking_Date_From.Size = New System.Drawing.Size(223, 22)
        Me.Booking_Date_From.TabIndex = 2
        '
        'load_Decending
        '
        Me.load_Decending.AutoSize = True
        Me.load_Decending.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.load_Decending.Location = New System.Drawing.Point(195, 55)
        Me.load_Decending.Name = "load_Decending"
        Me.load_Decending.Size = New System.Drawing.Size(131, 20)
        Me.load_Decending.TabIndex = 5
        Me.load_Decending.Text = "Dates Desending"
        Me.load_Decending.UseVisualStyleBackColor = True
        '
        'load_Ascending
        '
        Me.load_Ascending.AutoSize = True
        Me.load_Ascending.Checked = True
        Me.load_Ascending.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.load_Ascending.Location = New System.Drawing.Point(60, 55)
        Me.load_Ascending.Name = "load_Ascending"
        Me.load_Ascending.Size = New System.Drawing.Size(129, 20)
        Me.load_Ascending.TabIndex = 4
        Me.load_Ascending.TabStop = True
        Me.load_Ascending.Text = "Dates Ascending"
        Me.load_Ascending.UseVisualStyleBackColor = True
        '
        'Shade
        '
        Me.Shade.AutoSize = True
        Me.Shade.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Shade.Location = New System.Drawing.Point(382, 55)
        Me.Shade.Name = "Shade"
        Me.Shade.Size = New System.Drawing.Size(158, 20)
        Me.Shade.TabIndex = 6
        Me.Shade.Text = "Shade Alternate Days"
        Me.Shade.UseVisualStyleBackColor = True
        '
        'Date_Panel
        '
        Me.Date_Panel.Controls.Add(Me.Label2)
        Me.Date_Panel.Controls.Add(Me.Booking_Date_to)
        Me.Date_Panel.Controls.Add(Me.Booking_Date_From)
        Me.Date_Panel.Controls.Add(Me.Label55)
        Me.Date_Panel.Location = New System.Drawing.Point(687, 4)
        Me.Date_Panel.Name = "Date_Panel"
        Me.Date_Panel.Size = New System.Drawing.Size(271, 71)
        Me.Date_Panel.TabIndex = 580
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(30, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(139, 16)
        Me.Label2.TabIndex = 593
        Me.Label2.Text = "Calendar Date Range"
        '
        'Booking_Grid
        '
        Me.Booking_Grid.AllowUserToAddRows = False
        Me.Booking_Grid.AllowUserToDeleteRows = False
        Me.Booking_Grid.AllowUserToResizeColumns = False
        Me.Booking_Grid.AllowUserToResizeRows = False
        Me.Booking_Grid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Booking_Grid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Booking_Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Booking_Grid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn18, Me.Column3, Me.DataGridViewTextBoxColumn20, Me.Sort_Column, Me.Column2, Me.Group_Id, Me.Column1, Me.Column5, Me.Column6, Me.Column7, Me.Column8, Me.Column9, Me.Column12, Me.Column10, Me.Column11, Me.Column4, Me.DataGridViewTextBoxColumn30, Me.Alert_id})
        Me.Booking_Grid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Booking_Grid.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.Booking_Grid.Location = New System.Drawing.Point(1, 87)
        Me.Booking_Grid.MultiSelect = False
        Me.Booking_Grid.Name = "Booking_Grid"
        Me.Booking_Grid.ReadOnly = True
        Me.Booking_Grid.RowHeadersVisible = False
        Me.Booking_Grid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Booking_Grid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Booking_Grid.Size = New System.Drawing.Size(1010, 486)
        Me.Booking_Grid.TabIndex = 15
        '
        'DataGridViewTextBoxColumn18
        '
        Me.DataGridViewTextBoxColumn18.DataPropertyName = "backup_date"
        DataGridViewCellStyle10.Format = "f"
        DataGridViewCellStyle10.NullValue = Nothing
        Me.DataGridViewTextBoxColumn18.DefaultCellStyle = DataGridViewCellStyle10
        Me.DataGridViewTextBoxColumn18.Frozen = True
        Me.DataGridViewTextBoxColumn18.HeaderText = "Date"
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        Me.DataGridViewTextBoxColumn18.ReadOnly = True
        Me.DataGridViewTextBoxColumn18.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn18.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn18.Width = 125
        '
        'Column3
        '
        Me.Column3.Frozen = True
        Me.Column3.HeaderText = "Start"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.Column3.Width = 75
        '
        'DataGridViewTextBoxColumn20
        '
        Me.DataGridViewTextBoxColumn20.Frozen = True
        Me.DataGridViewTextBoxColumn20.HeaderText = "Finish"
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        Me.DataGridViewTextBoxColumn20.ReadOnly = True
        Me.DataGridViewTextBoxColumn20.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn20.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn20.Width = 75
        '
        'Sort_Column
        '
        Me.Sort_Column.HeaderText = "Sort"
        Me.Sort_Column.Name = "Sort_Column"
        Me.Sort_Column.ReadOnly = True
        Me.Sort_Column.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.Sort_Column.Visible = False
        Me.Sort_Column.Width = 200
        '
        'Column2
        '
        Me.Column2.HeaderText = "Room"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.Column2.Width = 230
        '
        'Group_Id
        '
        Me.Group_Id.HeaderText = "Event"
        Me.Group_Id.Name = "Group_Id"
        Me.Group_Id.ReadOnly = True
        Me.Group_Id.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.Group_Id.Width = 280
        '
        'Column1
        '
        Me.Column1.HeaderText = "Contact Person"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.Column1.Width = 230
        '
        'Column5
        '
        Me.Column5.HeaderText = "Administrator"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.Column5.Width = 230
        '
        'Column6
        '
        Me.Column6.HeaderText = "Created"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'Column7
        '
        Me.Column7.HeaderText = "Type"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        Me.Column7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.Column7.Width = 75
        '
        'Column8
        '
        Me.Column8.HeaderText = "Phone"
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        Me.Column8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.Column8.Width = 180
        '
        'Column9
        '
        Me.Column9.HeaderText = "Mobile"
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        Me.Column9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.Column9.Width = 180
        '
        'Column12
        '
        Me.Column12.HeaderText = "Email"
        Me.Column12.Name = "Column12"
        Me.Column12.ReadOnly = True
        Me.Column12.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.Column12.Width = 400
        '
        'Column10
        '
        Me.Column10.HeaderText = "Surname"
        Me.Column10.Name = "Column10"
        Me.Column10.ReadOnly = True
        Me.Column10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.Column10.Visible = False
        '
        'Column11
        '
        Me.Column11.HeaderText = "Given"
        Me.Column11.Name = "Column11"
        Me.Column11.ReadOnly = True
        Me.Column11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.Column11.Visible = False
        '
        'Column4
        '
        Me.Column4.HeaderText = "Booking_Id"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Visible = False
        '
        'DataGridViewTextBoxColumn30
        '
        Me.DataGridViewTextBoxColumn30.HeaderText = "Notes for Reports"
        Me.DataGridViewTextBoxColumn30.Name = "DataGridViewTextBoxColumn30"
        Me.DataGridViewTextBoxColumn30.ReadOnly = True
        Me.DataGridViewTextBoxColumn30.Visible = False
        '
        'Alert_id
        '
        Me.Alert_id.HeaderText = "Alert Reminder"
        Me.Alert_id.Name = "Alert_id"
        Me.Alert_id.ReadOnly = True
        Me.Alert_id.Width = 130
        '
        'Item_list
        '
        Me.Item_list.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Item_list.FormattingEnabled = True
        Me.Item_list.ItemHeight = 15
        Me.Item_list.Location = New System.Drawing.Point(74, 33)
        Me.Item_list.Name = "Item_list"
        Me.Item_list.Size = New System.Drawing.Size(181, 34)
        Me.Item_list.TabIndex = 581
        '
        'Program_TabControl
        '
        Me.Program_TabControl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Program_TabControl.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.Program_TabControl.Controls.Add(Me.TabPage1)
        Me.Program_TabControl.Controls.Add(Me.TabPage2)
        Me.Program_TabControl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Program_TabControl.ItemSize = New System.Drawing.Size(60, 20)
        Me.Program_TabControl.Location = New System.Drawing.Point(-6, 87)
        Me.Program_TabControl.Multiline = True
        Me.Program_TabControl.Name = "Program_TabControl"
        Me.Program_TabControl.SelectedIndex = 0
        Me.Program_TabControl.Size = New System.Drawing.Size(1019, 646)
        Me.Program_TabControl.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.Program_TabControl.TabIndex = 582
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Booking_To_Load)
        Me.TabPage1.Controls.Add(Me.load_Decending)
        Me.TabPage1.Controls.Add(Me.Shade)
        Me.TabPage1.Controls.Add(Me.load_Ascending)
        Me.TabPage1.Controls.Add(Me.All_Booking_Grid)
        Me.TabPage1.Controls.Add(Me.Dummy_Background)
        Me.TabPage1.Controls.Add(Me.Date_Panel)
        Me.TabPage1.Controls.Add(Me.Venue_Project)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.Booking_Grid)
        Me.TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(1011, 618)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Add/Edit"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(379, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(114, 16)
        Me.Label4.TabIndex = 592
        Me.Label4.Text = "Records To Load"
        '
        'Booking_To_Load
        '
        Me.Booking_To_Load.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Booking_To_Load.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Booking_To_Load.FormattingEnabled = True
        Me.Booking_To_Load.Location = New System.Drawing.Point(381, 26)
        Me.Booking_To_Load.Name = "Booking_To_Load"
        Me.Booking_To_Load.Size = New System.Drawing.Size(263, 24)
        Me.Booking_To_Load.TabIndex = 1
        '
        'All_Booking_Grid
        '
        Me.All_Booking_Grid.AllowUserToAddRows = False
        Me.All_Booking_Grid.AllowUserToDeleteRows = False
        Me.All_Booking_Grid.AllowUserToResizeColumns = False
        Me.All_Booking_Grid.AllowUserToResizeRows = False
        Me.All_Booking_Grid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.All_Booking_Grid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.All_Booking_Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.All_Booking_Grid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.Column14, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.Column16, Me.DataGridViewTextBoxColumn11, Me.DataGridViewTextBoxColumn12, Me.DataGridViewTextBoxColumn13, Me.DataGridViewTextBoxColumn14, Me.DataGridViewTextBoxColumn15, Me.DataGridViewTextBoxColumn16, Me.Column15, Me.Alert_Count})
        Me.All_Booking_Grid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.All_Booking_Grid.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.All_Booking_Grid.Location = New System.Drawing.Point(2, 87)
        Me.All_Booking_Grid.MultiSelect = False
        Me.All_Booking_Grid.Name = "All_Booking_Grid"
        Me.All_Booking_Grid.ReadOnly = True
        Me.All_Booking_Grid.RowHeadersVisible = False
        Me.All_Booking_Grid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.All_Booking_Grid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.All_Booking_Grid.Size = New System.Drawing.Size(1010, 486)
        Me.All_Booking_Grid.TabIndex = 17
        Me.All_Booking_Grid.Visible = False
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "backup_date"
        DataGridViewCellStyle1.Format = "f"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewTextBoxColumn1.HeaderText = "Created"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'Column14
        '
        Me.Column14.HeaderText = "Booking"
        Me.Column14.Name = "Column14"
        Me.Column14.ReadOnly = True
        Me.Column14.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.Column14.Width = 300
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Start"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn2.Width = 75
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Finish"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn3.Width = 75
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Room"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn5.Width = 230
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "Event"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn6.Width = 280
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "Contact Person"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn7.Width = 230
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "Administrator"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn8.Width = 230
        '
        'Column16
        '
        Me.Column16.HeaderText = "Type"
        Me.Column16.Name = "Column16"
        Me.Column16.ReadOnly = True
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.HeaderText = "Phone"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn11.Width = 180
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.HeaderText = "Mobile"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        Me.DataGridViewTextBoxColumn12.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn12.Width = 180
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.HeaderText = "Email"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = True
        Me.DataGridViewTextBoxColumn13.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn13.Width = 400
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.HeaderText = "Surname"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.ReadOnly = True
        Me.DataGridViewTextBoxColumn14.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn14.Visible = False
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.HeaderText = "Given"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.ReadOnly = True
        Me.DataGridViewTextBoxColumn15.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn15.Visible = False
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.HeaderText = "Booking_Id"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.ReadOnly = True
        Me.DataGridViewTextBoxColumn16.Visible = False
        '
        'Column15
        '
        Me.Column15.HeaderText = "Notes for Reports"
        Me.Column15.Name = "Column15"
        Me.Column15.ReadOnly = True
        Me.Column15.Visible = False
        '
        'Alert_Count
        '
        Me.Alert_Count.HeaderText = "Alert Reminder"
        Me.Alert_Count.Name = "Alert_Count"
        Me.Alert_Count.ReadOnly = True
        Me.Alert_Count.Width = 130
        '
        'Dummy_Background
        '
        Me.Dummy_Background.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Dummy_Background.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column13})
        Me.Dummy_Background.Location = New System.Drawing.Point(328, 330)
        Me.Dummy_Background.Name = "Dummy_Background"
        Me.Dummy_Background.Size = New System.Drawing.Size(209, 73)
        Me.Dummy_Background.TabIndex = 582
        Me.Dummy_Background.Visible = False
        '
        'Column13
        '
        Me.Column13.HeaderText = "Column13"
        Me.Column13.Name = "Column13"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.report_Grid2)
        Me.TabPage2.Controls.Add(Me.report_Grid1)
        Me.TabPage2.Controls.Add(Me.Preview_cover)
        Me.TabPage2.Controls.Add(Me.Report_tree)
        Me.TabPage2.Controls.Add(Me.Preview_Report)
        Me.TabPage2.Controls.Add(Me.Preview_Background)
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(1011, 618)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Report"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'report_Grid2
        '
        Me.report_Grid2.AllowUserToAddRows = False
        Me.report_Grid2.AllowUserToDeleteRows = False
        Me.report_Grid2.AllowUserToResizeColumns = False
        Me.report_Grid2.AllowUserToResizeRows = False
        Me.report_Grid2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.report_Grid2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.report_Grid2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.report_Grid2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.report_Grid2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn34, Me.DataGridViewTextBoxColumn35, Me.DataGridViewTextBoxColumn36, Me.DataGridViewTextBoxColumn37, Me.DataGridViewTextBoxColumn38, Me.DataGridViewTextBoxColumn39, Me.DataGridViewTextBoxColumn40, Me.DataGridViewTextBoxColumn41, Me.DataGridViewTextBoxColumn42, Me.DataGridViewTextBoxColumn43, Me.DataGridViewTextBoxColumn44, Me.DataGridViewTextBoxColumn45, Me.DataGridViewTextBoxColumn46, Me.DataGridViewTextBoxColumn47, Me.DataGridViewTextBoxColumn48, Me.DataGridViewTextBoxColumn49, Me.DataGridViewTextBoxColumn50})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.report_Grid2.DefaultCellStyle = DataGridViewCellStyle3
        Me.report_Grid2.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.report_Grid2.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.report_Grid2.Location = New System.Drawing.Point(206, 79)
        Me.report_Grid2.MultiSelect = False
        Me.report_Grid2.Name = "report_Grid2"
        Me.report_Grid2.ReadOnly = True
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.report_Grid2.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.report_Grid2.RowHeadersVisible = False
        Me.report_Grid2.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.report_Grid2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.report_Grid2.Size = New System.Drawing.Size(331, 378)
        Me.report_Grid2.TabIndex = 585
        Me.report_Grid2.Visible = False
        '
        'DataGridViewTextBoxColumn34
        '
        Me.DataGridViewTextBoxColumn34.DataPropertyName = "backup_date"
        DataGridViewCellStyle5.Format = "f"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.DataGridViewTextBoxColumn34.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridViewTextBoxColumn34.HeaderText = "Created"
        Me.DataGridViewTextBoxColumn34.Name = "DataGridViewTextBoxColumn34"
        Me.DataGridViewTextBoxColumn34.ReadOnly = True
        Me.DataGridViewTextBoxColumn34.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn34.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'DataGridViewTextBoxColumn35
        '
        Me.DataGridViewTextBoxColumn35.HeaderText = "Booking"
        Me.DataGridViewTextBoxColumn35.Name = "DataGridViewTextBoxColumn35"
        Me.DataGridViewTextBoxColumn35.ReadOnly = True
        Me.DataGridViewTextBoxColumn35.Width = 300
        '
        'DataGridViewTextBoxColumn36
        '
        Me.DataGridViewTextBoxColumn36.HeaderText = "Start"
        Me.DataGridViewTextBoxColumn36.Name = "DataGridViewTextBoxColumn36"
        Me.DataGridViewTextBoxColumn36.ReadOnly = True
        Me.DataGridViewTextBoxColumn36.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn36.Width = 75
        '
        'DataGridViewTextBoxColumn37
        '
        Me.DataGridViewTextBoxColumn37.HeaderText = "Finish"
        Me.DataGridViewTextBoxColumn37.Name = "DataGridViewTextBoxColumn37"
        Me.DataGridViewTextBoxColumn37.ReadOnly = True
        Me.DataGridViewTextBoxColumn37.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn37.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn37.Width = 75
        '
        'DataGridViewTextBoxColumn38
        '
        Me.DataGridViewTextBoxColumn38.HeaderText = "Room"
        Me.DataGridViewTextBoxColumn38.Name = "DataGridViewTextBoxColumn38"
        Me.DataGridViewTextBoxColumn38.ReadOnly = True
        Me.DataGridViewTextBoxColumn38.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn38.Width = 230
        '
        'DataGridViewTextBoxColumn39
        '
        Me.DataGridViewTextBoxColumn39.HeaderText = "Event"
        Me.DataGridViewTextBoxColumn39.Name = "DataGridViewTextBoxColumn39"
        Me.DataGridViewTextBoxColumn39.ReadOnly = True
        Me.DataGridViewTextBoxColumn39.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn39.Width = 280
        '
        'DataGridViewTextBoxColumn40
        '
        Me.DataGridViewTextBoxColumn40.HeaderText = "Contact Person"
        Me.DataGridViewTextBoxColumn40.Name = "DataGridViewTextBoxColumn40"
        Me.DataGridViewTextBoxColumn40.ReadOnly = True
        Me.DataGridViewTextBoxColumn40.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn40.Width = 230
        '
        'DataGridViewTextBoxColumn41
        '
        Me.DataGridViewTextBoxColumn41.HeaderText = "Administrator"
        Me.DataGridViewTextBoxColumn41.Name = "DataGridViewTextBoxColumn41"
        Me.DataGridViewTextBoxColumn41.ReadOnly = True
        Me.DataGridViewTextBoxColumn41.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn41.Width = 230
        '
        'DataGridViewTextBoxColumn42
        '
        Me.DataGridViewTextBoxColumn42.HeaderText = "Type"
        Me.DataGridViewTextBoxColumn42.Name = "DataGridViewTextBoxColumn42"
        Me.DataGridViewTextBoxColumn42.ReadOnly = True
        '
        'DataGridViewTextBoxColumn43
        '
        Me.DataGridViewTextBoxColumn43.HeaderText = "Phone"
        Me.DataGridViewTextBoxColumn43.Name = "DataGridViewTextBoxColumn43"
        Me.DataGridViewTextBoxColumn43.ReadOnly = True
        Me.DataGridViewTextBoxColumn43.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn43.Width = 180
        '
        'DataGridViewTextBoxColumn44
        '
        Me.DataGridViewTextBoxColumn44.HeaderText = "Mobile"
        Me.DataGridViewTextBoxColumn44.Name = "DataGridViewTextBoxColumn44"
        Me.DataGridViewTextBoxColumn44.ReadOnly = True
        Me.DataGridViewTextBoxColumn44.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn44.Width = 180
        '
        'DataGridViewTextBoxColumn45
        '
        Me.DataGridViewTextBoxColumn45.HeaderText = "Email"
        Me.DataGridViewTextBoxColumn45.Name = "DataGridViewTextBoxColumn45"
        Me.DataGridViewTextBoxColumn45.ReadOnly = True
        Me.DataGridViewTextBoxColumn45.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn45.Width = 400
        '
        'DataGridViewTextBoxColumn46
        '
        Me.DataGridViewTextBoxColumn46.HeaderText = "Surname"
        Me.DataGridViewTextBoxColumn46.Name = "DataGridViewTextBoxColumn46"
        Me.DataGridViewTextBoxColumn46.ReadOnly = True
        Me.DataGridViewTextBoxColumn46.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn46.Visible = False
        '
        'DataGridViewTextBoxColumn47
        '
        Me.DataGridViewTextBoxColumn47.HeaderText = "Given"
        Me.DataGridViewTextBoxColumn47.Name = "DataGridViewTextBoxColumn47"
        Me.DataGridViewTextBoxColumn47.ReadOnly = True
        Me.DataGridViewTextBoxColumn47.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn47.Visible = False
        '
        'DataGridViewTextBoxColumn48
        '
        Me.DataGridViewTextBoxColumn48.HeaderText = "Booking_Id"
        Me.DataGridViewTextBoxColumn48.Name = "DataGridViewTextBoxColumn48"
        Me.DataGridViewTextBoxColumn48.ReadOnly = True
        Me.DataGridViewTextBoxColumn48.Visible = False
        '
        'DataGridViewTextBoxColumn49
        '
        Me.DataGridViewTextBoxColumn49.HeaderText = "Notes for Reports"
        Me.DataGridViewTextBoxColumn49.Name = "DataGridViewTextBoxColumn49"
        Me.DataGridViewTextBoxColumn49.ReadOnly = True
        Me.DataGridViewTextBoxColumn49.Visible = False
        '
        'DataGridViewTextBoxColumn50
        '
        Me.DataGridViewTextBoxColumn50.HeaderText = "Alert_no"
        Me.DataGridViewTextBoxColumn50.Name = "DataGridViewTextBoxColumn50"
        Me.DataGridViewTextBoxColumn50.ReadOnly = True
        '
        'report_Grid1
        '
        Me.report_Grid1.AllowUserToAddRows = False
        Me.report_Grid1.AllowUserToDeleteRows = False
        Me.report_Grid1.AllowUserToResizeColumns = False
        Me.report_Grid1.AllowUserToResizeRows = False
        Me.report_Grid1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.report_Grid1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.report_Grid1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.report_Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.report_Grid1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn10, Me.DataGridViewTextBoxColumn17, Me.DataGridViewTextBoxColumn19, Me.DataGridViewTextBoxColumn21, Me.DataGridViewTextBoxColumn22, Me.DataGridViewTextBoxColumn23, Me.DataGridViewTextBoxColumn24, Me.DataGridViewTextBoxColumn25, Me.DataGridViewTextBoxColumn26, Me.DataGridViewTextBoxColumn27, Me.DataGridViewTextBoxColumn28, Me.DataGridViewTextBoxColumn29, Me.DataGridViewTextBoxColumn31, Me.DataGridViewTextBoxColumn32, Me.DataGridViewTextBoxColumn33, Me.Alert_No})
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.report_Grid1.DefaultCellStyle = DataGridViewCellStyle7
        Me.report_Grid1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.report_Grid1.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.report_Grid1.Location = New System.Drawing.Point(15, 63)
        Me.report_Grid1.MultiSelect = False
        Me.report_Grid1.Name = "report_Grid1"
        Me.report_Grid1.ReadOnly = True
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.report_Grid1.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.report_Grid1.RowHeadersVisible = False
        Me.report_Grid1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.report_Grid1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.report_Grid1.Size = New System.Drawing.Size(185, 378)
        Me.report_Grid1.TabIndex = 578
        Me.report_Grid1.Visible = False
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "backup_date"
        DataGridViewCellStyle9.Format = "f"
        DataGridViewCellStyle9.NullValue = Nothing
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridViewTextBoxColumn4.Frozen = True
        Me.DataGridViewTextBoxColumn4.HeaderText = "Date"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.Frozen = True
        Me.DataGridViewTextBoxColumn9.HeaderText = "Start"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn9.Width = 75
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.Frozen = True
        Me.DataGridViewTextBoxColumn10.HeaderText = "Finish"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn10.Width = 75
        '
        'DataGridViewTextBoxColumn17
        '
        Me.DataGridViewTextBoxColumn17.HeaderText = "Sort"
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.ReadOnly = True
        Me.DataGridViewTextBoxColumn17.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn17.Visible = False
        Me.DataGridViewTextBoxColumn17.Width = 200
        '
        'DataGridViewTextBoxColumn19
        '
        Me.DataGridViewTextBoxColumn19.HeaderText = "Room"
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        Me.DataGridViewTextBoxColumn19.ReadOnly = True
        Me.DataGridViewTextBoxColumn19.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn19.Width = 230
        '
        'DataGridViewTextBoxColumn21
        '
        Me.DataGridViewTextBoxColumn21.HeaderText = "Event"
        Me.DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
        Me.DataGridViewTextBoxColumn21.ReadOnly = True
        Me.DataGridViewTextBoxColumn21.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn21.Width = 280
        '
        'DataGridViewTextBoxColumn22
        '
        Me.DataGridViewTextBoxColumn22.HeaderText = "Contact Person"
        Me.DataGridViewTextBoxColumn22.Name = "DataGridViewTextBoxColumn22"
        Me.DataGridViewTextBoxColumn22.ReadOnly = True
        Me.DataGridViewTextBoxColumn22.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn22.Width = 230
        '
        'DataGridViewTextBoxColumn23
        '
        Me.DataGridViewTextBoxColumn23.HeaderText = "Administrator"
        Me.DataGridViewTextBoxColumn23.Name = "DataGridViewTextBoxColumn23"
        Me.DataGridViewTextBoxColumn23.ReadOnly = True
        Me.DataGridViewTextBoxColumn23.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn23.Width = 230
        '
        'DataGridViewTextBoxColumn24
        '
        Me.DataGridViewTextBoxColumn24.HeaderText = "Created"
        Me.DataGridViewTextBoxColumn24.Name = "DataGridViewTextBoxColumn24"
        Me.DataGridViewTextBoxColumn24.ReadOnly = True
        Me.DataGridViewTextBoxColumn24.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'DataGridViewTextBoxColumn25
        '
        Me.DataGridViewTextBoxColumn25.HeaderText = "Type"
        Me.DataGridViewTextBoxColumn25.Name = "DataGridViewTextBoxColumn25"
        Me.DataGridViewTextBoxColumn25.ReadOnly = True
        Me.DataGridViewTextBoxColumn25.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn25.Width = 75
        '
        'DataGridViewTextBoxColumn26
        '
        Me.DataGridViewTextBoxColumn26.HeaderText = "Phone"
        Me.DataGridViewTextBoxColumn26.Name = "DataGridViewTextBoxColumn26"
        Me.DataGridViewTextBoxColumn26.ReadOnly = True
        Me.DataGridViewTextBoxColumn26.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn26.Width = 180
        '
        'DataGridViewTextBoxColumn27
        '
        Me.DataGridViewTextBoxColumn27.HeaderText = "Mobile"
        Me.DataGridViewTextBoxColumn27.Name = "DataGridViewTextBoxColumn27"
        Me.DataGridViewTextBoxColumn27.ReadOnly = True
        Me.DataGridViewTextBoxColumn27.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn27.Width = 180
        '
        'DataGridViewTextBoxColumn28
        '
        Me.DataGridViewTextBoxColumn28.HeaderText = "Email"
        Me.DataGridViewTextBoxColumn28.Name = "DataGridViewTextBoxColumn28"
        Me.DataGridViewTextBoxColumn28.ReadOnly = True
        Me.DataGridViewTextBoxColumn28.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn28.Width = 400
        '
        'DataGridViewTextBoxColumn29
        '
        Me.DataGridViewTextBoxColumn29.HeaderText = "Surname"
        Me.DataGridViewTextBoxColumn29.Name = "DataGridViewTextBoxColumn29"
        Me.DataGridViewTextBoxColumn29.ReadOnly = True
        Me.DataGridViewTextBoxColumn29.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn29.Visible = False
        '
        'DataGridViewTextBoxColumn31
        '
        Me.DataGridViewTextBoxColumn31.HeaderText = "Given"
        Me.DataGridViewTextBoxColumn31.Name = "DataGridViewTextBoxColumn31"
        Me.DataGridViewTextBoxColumn31.ReadOnly = True
        Me.DataGridViewTextBoxColumn31.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn31.Visible = False
        '
        'DataGridViewTextBoxColumn32
        '
        Me.DataGridViewTextBoxColumn32.HeaderText = "Booking_Id"
        Me.DataGridViewTextBoxColumn32.Name = "DataGridViewTextBoxColumn32"
        Me.DataGridViewTextBoxColumn32.ReadOnly = True
        Me.DataGridViewTextBoxColumn32.Visible = False
        '
        'DataGridViewTextBoxColumn33
        '
        Me.DataGridViewTextBoxColumn33.HeaderText = "Notes for Reports"
        Me.DataGridViewTextBoxColumn33.Name = "DataGridViewTextBoxColumn33"
        Me.DataGridViewTextBoxColumn33.ReadOnly = True
        Me.DataGridViewTextBoxColumn33.Visible = False
        '
        'Alert_No
        '
        Me.Alert_No.HeaderText = "Alert_No"
        Me.Alert_No.Name = "Alert_No"
        Me.Alert_No.ReadOnly = True
        '
        'Preview_cover
        '
        Me.Preview_cover.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Preview_cover.BackColor = System.Drawing.Color.White
        Me.Preview_cover.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Preview_cover.Controls.Add(Me.PictureBox1)
        Me.Preview_cover.Location = New System.Drawing.Point(549, 3)
        Me.Preview_cover.Name = "Preview_cover"
        Me.Preview_cover.Size = New System.Drawing.Size(443, 563)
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
        Me.Report_tree.Location = New System.Drawing.Point(9, 3)
        Me.Report_tree.Name = "Report_tree"
        Me.Report_tree.Size = New System.Drawing.Size(528, 563)
        Me.Report_tree.TabIndex = 71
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
        Me.Preview_Report.Size = New System.Drawing.Size(440, 537)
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
        Me.Preview_Background.Location = New System.Drawing.Point(549, 3)
        Me.Preview_Background.Name = "Preview_Background"
        Me.Preview_Background.Size = New System.Drawing.Size(443, 563)
        Me.Preview_Background.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Preview_Background.TabIndex = 73
        Me.Preview_Background.TabStop = False
        Me.Preview_Background.Visible = False
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        '
        'A_Venue_Booking
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 691)
        Me.Controls.Add(Me.Program_TabControl)
        Me.Controls.Add(Me.Item_list)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.KeyPreview = True
        Me.Name = "A_Venue_Booking"
        Me.Tag = "265"
        Me.Text = "Venue Booking"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Date_Panel.ResumeLayout(False)
        Me.Date_Panel.PerformLayout()
        CType(Me.Booking_Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Program_TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.All_Booking_Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Dummy_Background, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.report_Grid2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.report_Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Preview_cover.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Preview_Report, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Preview_Background, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
