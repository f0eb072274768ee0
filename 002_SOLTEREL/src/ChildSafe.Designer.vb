Partial Class ChildSafe
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ChildSafe))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton_Close = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Load = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_process = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Filters = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_Sort = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_format = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Remove = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_Documents = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_Schedule = New System.Windows.Forms.ToolStripButton()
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
        Me.individual_surnames = New System.Windows.Forms.CheckBox()
        Me.memory_name = New System.Windows.Forms.ListBox()
        Me.Person_name_label = New System.Windows.Forms.Label()
        Me.People = New System.Windows.Forms.ListBox()
        Me.Compliance_tab = New System.Windows.Forms.TabControl()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.event_label = New System.Windows.Forms.Label()
        Me.CarePlus_comment = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.columnid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CarePlus_event = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.datatgrid_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Procedure = New System.Windows.Forms.CheckedListBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Risk_label = New System.Windows.Forms.Label()
        Me.Review = New System.Windows.Forms.ComboBox()
        Me.Status = New System.Windows.Forms.ComboBox()
        Me.Risk = New System.Windows.Forms.ComboBox()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Notes_Panel = New System.Windows.Forms.Panel()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Notes = New System.Windows.Forms.TextBox()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.Application_panel = New System.Windows.Forms.Panel()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Approval = New System.Windows.Forms.TextBox()
        Me.Btn_New_application = New System.Windows.Forms.Button()
        Me.Application_records = New System.Windows.Forms.ListBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.app_notes = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.application_approved_by = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.btn_Edit_Application = New System.Windows.Forms.Button()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.referee_panel = New System.Windows.Forms.Panel()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.referee_address = New System.Windows.Forms.TextBox()
        Me.referee_phone = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.referee_surname = New System.Windows.Forms.TextBox()
        Me.btn_New_Referee = New System.Windows.Forms.Button()
        Me.referee_records = New System.Windows.Forms.ListBox()
        Me.referee_note = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.referee_given = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.btn_Edit_Referee = New System.Windows.Forms.Button()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.Incident_Panel = New System.Windows.Forms.Panel()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.incident_status_combo = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.incident_conclusion = New System.Windows.Forms.TextBox()
        Me.incident_people = New System.Windows.Forms.TextBox()
        Me.incident_investagated = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.incident_recorded_time = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.label101 = New System.Windows.Forms.Label()
        Me.incident_recorded_by = New System.Windows.Forms.TextBox()
        Me.incident_recorded = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.incident_status = New System.Windows.Forms.TextBox()
        Me.btn_New_Incident = New System.Windows.Forms.Button()
        Me.incident_records = New System.Windows.Forms.ListBox()
        Me.incident_reported = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.incident_time = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.btn_Edit_Incident = New System.Windows.Forms.Button()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.Audit_Panel = New System.Windows.Forms.Panel()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Audit2 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.flags = New System.Windows.Forms.ComboBox()
        Me.Audit1 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btn_Audit_Remove = New System.Windows.Forms.Button()
        Me.Project = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.focus_text = New System.Windows.Forms.TextBox()
        Me.Event_Filter = New System.Windows.Forms.TextBox()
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
        Me.Compliance_tab.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        CType(Me.CarePlus_comment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CarePlus_event, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        Me.Notes_Panel.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.Application_panel.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.referee_panel.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.Incident_Panel.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.Audit_Panel.SuspendLayout()
        CType(Me.Audit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Audit1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton_Close, Me.ToolStripSeparator2, Me.ToolStripLabel1, Me.ToolStripSeparator5, Me.ToolStripButton_Load, Me.ToolStripButton_process, Me.ToolStripSeparator1, Me.ToolStripButton_Filters, Me.ToolStripButton_Sort, Me.ToolStripButton_format, Me.ToolStripSeparator4, Me.ToolStripButton_Remove, Me.ToolStripButton_Documents, Me.ToolStripButton_Schedule, Me.ToolStripSeparator3, Me.ToolStripDropDownButton_Toolbox, Me.ToolStripButton_Help})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1008, 54)
        Me.ToolStrip1.TabIndex = 0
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
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.AutoSize = False
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(182, 51)
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 54)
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
        'ToolStripButton_process
        '
        Me.ToolStripButton_process.AutoSize = False
        Me.ToolStripButton_process.Enabled = False
        Me.ToolStripButton_process.Image = CType(resources.GetObject("ToolStripButton_process.Image"), System.Drawing.Image)
        Me.ToolStripButton_process.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_process.Name = "ToolStripButton_process"
        Me.ToolStripButton_process.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_process.Text = "&Process"
        Me.ToolStripButton_process.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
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
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripButton_Remove
        '
        Me.ToolStripButton_Remove.AutoSize = False
        Me.ToolStripButton_Remove.Image = CType(resources.GetObject("ToolStripButton_Remove.Image"), System.Drawing.Image)
        Me.ToolStripButton_Remove.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Remove.Name = "ToolStripButton_Remove"
        Me.ToolStripButton_Remove.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Remove.Text = "&Delete"
        Me.ToolStripButton_Remove.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton_Documents
        '
        Me.ToolStripButton_Documents.AutoSize = False
        Me.ToolStripButton_Documents.Enabled = False
        Me.ToolStripButton_Documents.Image = CType(resources.GetObject("ToolStripButton_Documents.Image"), System.Drawing.Image)
        Me.ToolStripButton_Documents.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Documents.Name = "ToolStripButton_Documents"
        Me.ToolStripButton_Documents.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Documents.Text = "D&oc's"
        Me.ToolStripButton_Documents.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton_Schedule
        '
        Me.ToolStripButton_Schedule.AutoSize = False
        Me.ToolStripButton_Schedule.Image = CType(resources.GetObject("ToolStripButton_Schedule.Image"), System.Drawing.Image)
        Me.ToolStripButton_Schedule.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Schedule.Name = "ToolStripButton_Schedule"
        Me.ToolStripButton_Schedule.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Schedule.Text = "&Alerts"
        Me.ToolStripButton_Schedule.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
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
        Me.ToolStripDropDownButton_Toolbox.Text = "ToolBo&x"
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
        Me.Item_list.TabIndex = 65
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
        Me.TabControl.TabIndex = 66
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.individual_surnames)
        Me.TabPage1.Controls.Add(Me.memory_name)
        Me.TabPage1.Controls.Add(Me.Person_name_label)
        Me.TabPage1.Controls.Add(Me.People)
        Me.TabPage1.Controls.Add(Me.Compliance_tab)
        Me.TabPage1.Controls.Add(Me.Project)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.focus_text)
        Me.TabPage1.Controls.Add(Me.Event_Filter)
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(1000, 607)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Add/Edit"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'individual_surnames
        '
        Me.individual_surnames.AutoSize = True
        Me.individual_surnames.Checked = True
        Me.individual_surnames.CheckState = System.Windows.Forms.CheckState.Checked
        Me.individual_surnames.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.individual_surnames.Location = New System.Drawing.Point(349, 9)
        Me.individual_surnames.Name = "individual_surnames"
        Me.individual_surnames.Size = New System.Drawing.Size(194, 20)
        Me.individual_surnames.TabIndex = 75
        Me.individual_surnames.Text = "Enable Individual Surnames"
        Me.individual_surnames.UseVisualStyleBackColor = True
        '
        'memory_name
        '
        Me.memory_name.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.memory_name.FormattingEnabled = True
        Me.memory_name.ItemHeight = 16
        Me.memory_name.Location = New System.Drawing.Point(9, 412)
        Me.memory_name.Name = "memory_name"
        Me.memory_name.Size = New System.Drawing.Size(330, 116)
        Me.memory_name.TabIndex = 52
        Me.memory_name.Visible = False
        '
        'Person_name_label
        '
        Me.Person_name_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Person_name_label.ForeColor = System.Drawing.Color.Navy
        Me.Person_name_label.Location = New System.Drawing.Point(549, 8)
        Me.Person_name_label.Name = "Person_name_label"
        Me.Person_name_label.Size = New System.Drawing.Size(448, 21)
        Me.Person_name_label.TabIndex = 51
        Me.Person_name_label.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'People
        '
        Me.People.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.People.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.People.FormattingEnabled = True
        Me.People.ItemHeight = 16
        Me.People.Location = New System.Drawing.Point(9, 36)
        Me.People.Name = "People"
        Me.People.Size = New System.Drawing.Size(330, 532)
        Me.People.TabIndex = 2
        '
        'Compliance_tab
        '
        Me.Compliance_tab.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Compliance_tab.Controls.Add(Me.TabPage4)
        Me.Compliance_tab.Controls.Add(Me.TabPage5)
        Me.Compliance_tab.Controls.Add(Me.TabPage6)
        Me.Compliance_tab.Controls.Add(Me.TabPage7)
        Me.Compliance_tab.Controls.Add(Me.TabPage8)
        Me.Compliance_tab.Controls.Add(Me.TabPage9)
        Me.Compliance_tab.DrawMode = System.Windows.Forms.TabDrawMode.OwnerDrawFixed
        Me.Compliance_tab.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Compliance_tab.ItemSize = New System.Drawing.Size(108, 25)
        Me.Compliance_tab.Location = New System.Drawing.Point(345, 35)
        Me.Compliance_tab.Name = "Compliance_tab"
        Me.Compliance_tab.SelectedIndex = 0
        Me.Compliance_tab.Size = New System.Drawing.Size(652, 531)
        Me.Compliance_tab.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.Compliance_tab.TabIndex = 47
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage4.Controls.Add(Me.Label5)
        Me.TabPage4.Controls.Add(Me.event_label)
        Me.TabPage4.Controls.Add(Me.CarePlus_comment)
        Me.TabPage4.Controls.Add(Me.CarePlus_event)
        Me.TabPage4.Controls.Add(Me.Procedure)
        Me.TabPage4.Controls.Add(Me.Label4)
        Me.TabPage4.Controls.Add(Me.Label2)
        Me.TabPage4.Controls.Add(Me.Label3)
        Me.TabPage4.Controls.Add(Me.Risk_label)
        Me.TabPage4.Controls.Add(Me.Review)
        Me.TabPage4.Controls.Add(Me.Status)
        Me.TabPage4.Controls.Add(Me.Risk)
        Me.TabPage4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TabPage4.Location = New System.Drawing.Point(4, 29)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(644, 498)
        Me.TabPage4.TabIndex = 0
        Me.TabPage4.Text = "Details"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(337, 348)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(306, 16)
        Me.Label5.TabIndex = 62
        Me.Label5.Text = "Click on the Description cell to add/edit information"
        '
        'event_label
        '
        Me.event_label.AutoSize = True
        Me.event_label.Location = New System.Drawing.Point(376, 160)
        Me.event_label.Name = "event_label"
        Me.event_label.Size = New System.Drawing.Size(267, 16)
        Me.event_label.TabIndex = 61
        Me.event_label.Text = "Click on the Date cell to add/edit information"
        '
        'CarePlus_comment
        '
        Me.CarePlus_comment.AllowUserToAddRows = False
        Me.CarePlus_comment.AllowUserToDeleteRows = False
        Me.CarePlus_comment.AllowUserToResizeColumns = False
        Me.CarePlus_comment.AllowUserToResizeRows = False
        Me.CarePlus_comment.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CarePlus_comment.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.CarePlus_comment.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.columnid})
        Me.CarePlus_comment.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.CarePlus_comment.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.CarePlus_comment.Location = New System.Drawing.Point(9, 367)
        Me.CarePlus_comment.MultiSelect = False
        Me.CarePlus_comment.Name = "CarePlus_comment"
        Me.CarePlus_comment.RowHeadersVisible = False
        Me.CarePlus_comment.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.CarePlus_comment.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.CarePlus_comment.Size = New System.Drawing.Size(629, 150)
        Me.CarePlus_comment.TabIndex = 8
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewCellStyle1.Format = "f"
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewTextBoxColumn1.HeaderText = "Comment"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn1.Width = 290
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "backup_date"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Description"
        Me.DataGridViewTextBoxColumn2.MaxInputLength = 50
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn2.Width = 315
        '
        'columnid
        '
        Me.columnid.HeaderText = "ID"
        Me.columnid.Name = "columnid"
        Me.columnid.ReadOnly = True
        Me.columnid.Visible = False
        '
        'CarePlus_event
        '
        Me.CarePlus_event.AllowUserToAddRows = False
        Me.CarePlus_event.AllowUserToDeleteRows = False
        Me.CarePlus_event.AllowUserToResizeColumns = False
        Me.CarePlus_event.AllowUserToResizeRows = False
        Me.CarePlus_event.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CarePlus_event.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.CarePlus_event.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn12, Me.DataGridViewTextBoxColumn11, Me.datatgrid_id})
        Me.CarePlus_event.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.CarePlus_event.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.CarePlus_event.Location = New System.Drawing.Point(9, 179)
        Me.CarePlus_event.MultiSelect = False
        Me.CarePlus_event.Name = "CarePlus_event"
        Me.CarePlus_event.RowHeadersVisible = False
        Me.CarePlus_event.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.CarePlus_event.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.CarePlus_event.Size = New System.Drawing.Size(629, 150)
        Me.CarePlus_event.TabIndex = 7
        '
        'DataGridViewTextBoxColumn12
        '
        DataGridViewCellStyle2.Format = "f"
        Me.DataGridViewTextBoxColumn12.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewTextBoxColumn12.HeaderText = "Event"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        Me.DataGridViewTextBoxColumn12.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn12.Width = 505
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "backup_date"
        Me.DataGridViewTextBoxColumn11.HeaderText = "Date"
        Me.DataGridViewTextBoxColumn11.MaxInputLength = 10
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'datatgrid_id
        '
        Me.datatgrid_id.HeaderText = "Id"
        Me.datatgrid_id.Name = "datatgrid_id"
        Me.datatgrid_id.ReadOnly = True
        Me.datatgrid_id.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.datatgrid_id.Visible = False
        '
        'Procedure
        '
        Me.Procedure.CheckOnClick = True
        Me.Procedure.FormattingEnabled = True
        Me.Procedure.Location = New System.Drawing.Point(253, 31)
        Me.Procedure.Name = "Procedure"
        Me.Procedure.Size = New System.Drawing.Size(385, 123)
        Me.Procedure.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(250, 12)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(71, 16)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "Procedure"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 104)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 16)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "Review"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 58)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 16)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "Current Status"
        '
        'Risk_label
        '
        Me.Risk_label.AutoSize = True
        Me.Risk_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Risk_label.Location = New System.Drawing.Point(6, 12)
        Me.Risk_label.Name = "Risk_label"
        Me.Risk_label.Size = New System.Drawing.Size(77, 16)
        Me.Risk_label.TabIndex = 12
        Me.Risk_label.Text = "Risk Rating"
        '
        'Review
        '
        Me.Review.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Review.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Review.FormattingEnabled = True
        Me.Review.Location = New System.Drawing.Point(9, 123)
        Me.Review.Name = "Review"
        Me.Review.Size = New System.Drawing.Size(224, 24)
        Me.Review.TabIndex = 5
        '
        'Status
        '
        Me.Status.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Status.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status.FormattingEnabled = True
        Me.Status.Location = New System.Drawing.Point(9, 77)
        Me.Status.Name = "Status"
        Me.Status.Size = New System.Drawing.Size(224, 24)
        Me.Status.TabIndex = 4
        '
        'Risk
        '
        Me.Risk.BackColor = System.Drawing.SystemColors.Window
        Me.Risk.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Risk.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Risk.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Risk.FormattingEnabled = True
        Me.Risk.Location = New System.Drawing.Point(9, 31)
        Me.Risk.Name = "Risk"
        Me.Risk.Size = New System.Drawing.Size(224, 24)
        Me.Risk.TabIndex = 3
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage5.Controls.Add(Me.Notes_Panel)
        Me.TabPage5.Controls.Add(Me.Notes)
        Me.TabPage5.Location = New System.Drawing.Point(4, 29)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(644, 498)
        Me.TabPage5.TabIndex = 1
        Me.TabPage5.Text = "Notes"
        '
        'Notes_Panel
        '
        Me.Notes_Panel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Notes_Panel.Controls.Add(Me.Label26)
        Me.Notes_Panel.Location = New System.Drawing.Point(3, 2)
        Me.Notes_Panel.Name = "Notes_Panel"
        Me.Notes_Panel.Size = New System.Drawing.Size(639, 496)
        Me.Notes_Panel.TabIndex = 64
        '
        'Label26
        '
        Me.Label26.ForeColor = System.Drawing.Color.Navy
        Me.Label26.Location = New System.Drawing.Point(3, 6)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(602, 43)
        Me.Label26.TabIndex = 0
        Me.Label26.Text = "Child Safe Security does not allow you access into this area, speak to the Pastora" &
    "l Care administrator within your church if access is required to be added to you" &
    "r Child Safe password."
        '
        'Notes
        '
        Me.Notes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Notes.Location = New System.Drawing.Point(6, 6)
        Me.Notes.MaxLength = 10000
        Me.Notes.Multiline = True
        Me.Notes.Name = "Notes"
        Me.Notes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Notes.Size = New System.Drawing.Size(632, 486)
        Me.Notes.TabIndex = 9
        '
        'TabPage6
        '
        Me.TabPage6.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage6.Controls.Add(Me.Application_panel)
        Me.TabPage6.Controls.Add(Me.Approval)
        Me.TabPage6.Controls.Add(Me.Btn_New_application)
        Me.TabPage6.Controls.Add(Me.Application_records)
        Me.TabPage6.Controls.Add(Me.Label10)
        Me.TabPage6.Controls.Add(Me.app_notes)
        Me.TabPage6.Controls.Add(Me.Label9)
        Me.TabPage6.Controls.Add(Me.application_approved_by)
        Me.TabPage6.Controls.Add(Me.Label8)
        Me.TabPage6.Controls.Add(Me.Label6)
        Me.TabPage6.Controls.Add(Me.btn_Edit_Application)
        Me.TabPage6.Location = New System.Drawing.Point(4, 29)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(644, 498)
        Me.TabPage6.TabIndex = 2
        Me.TabPage6.Text = "Application"
        '
        'Application_panel
        '
        Me.Application_panel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Application_panel.Controls.Add(Me.Label27)
        Me.Application_panel.Location = New System.Drawing.Point(3, 2)
        Me.Application_panel.Name = "Application_panel"
        Me.Application_panel.Size = New System.Drawing.Size(639, 496)
        Me.Application_panel.TabIndex = 161
        '
        'Label27
        '
        Me.Label27.ForeColor = System.Drawing.Color.Navy
        Me.Label27.Location = New System.Drawing.Point(3, 6)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(602, 43)
        Me.Label27.TabIndex = 0
        Me.Label27.Text = "Child Safe Security does not allow you access into this area, speak to the Pastora" &
    "l Care administrator within your church if access is required to be added to you" &
    "r Child Safe password."
        '
        'Approval
        '
        Me.Approval.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Approval.Location = New System.Drawing.Point(527, 67)
        Me.Approval.MaxLength = 50
        Me.Approval.Name = "Approval"
        Me.Approval.ReadOnly = True
        Me.Approval.Size = New System.Drawing.Size(105, 22)
        Me.Approval.TabIndex = 12
        '
        'Btn_New_application
        '
        Me.Btn_New_application.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btn_New_application.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_New_application.Image = CType(resources.GetObject("Btn_New_application.Image"), System.Drawing.Image)
        Me.Btn_New_application.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_New_application.Location = New System.Drawing.Point(522, 452)
        Me.Btn_New_application.Name = "Btn_New_application"
        Me.Btn_New_application.Size = New System.Drawing.Size(110, 43)
        Me.Btn_New_application.TabIndex = 15
        Me.Btn_New_application.Text = "&New"
        Me.Btn_New_application.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_New_application.UseVisualStyleBackColor = True
        '
        'Application_records
        '
        Me.Application_records.ColumnWidth = 77
        Me.Application_records.FormattingEnabled = True
        Me.Application_records.ItemHeight = 16
        Me.Application_records.Location = New System.Drawing.Point(133, 9)
        Me.Application_records.MultiColumn = True
        Me.Application_records.Name = "Application_records"
        Me.Application_records.Size = New System.Drawing.Size(499, 52)
        Me.Application_records.TabIndex = 10
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(28, 9)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(99, 16)
        Me.Label10.TabIndex = 139
        Me.Label10.Text = "Received Date"
        '
        'app_notes
        '
        Me.app_notes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.app_notes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.app_notes.Location = New System.Drawing.Point(133, 98)
        Me.app_notes.MaxLength = 2000
        Me.app_notes.Multiline = True
        Me.app_notes.Name = "app_notes"
        Me.app_notes.ReadOnly = True
        Me.app_notes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.app_notes.Size = New System.Drawing.Size(499, 348)
        Me.app_notes.TabIndex = 13
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(83, 98)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(44, 16)
        Me.Label9.TabIndex = 137
        Me.Label9.Text = "Notes"
        '
        'application_approved_by
        '
        Me.application_approved_by.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.application_approved_by.Location = New System.Drawing.Point(133, 70)
        Me.application_approved_by.MaxLength = 50
        Me.application_approved_by.Name = "application_approved_by"
        Me.application_approved_by.ReadOnly = True
        Me.application_approved_by.Size = New System.Drawing.Size(319, 22)
        Me.application_approved_by.TabIndex = 11
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(40, 73)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(87, 16)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "Approved By"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(458, 70)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(63, 16)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Approval"
        '
        'btn_Edit_Application
        '
        Me.btn_Edit_Application.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Edit_Application.Enabled = False
        Me.btn_Edit_Application.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Edit_Application.Image = CType(resources.GetObject("btn_Edit_Application.Image"), System.Drawing.Image)
        Me.btn_Edit_Application.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Edit_Application.Location = New System.Drawing.Point(406, 452)
        Me.btn_Edit_Application.Name = "btn_Edit_Application"
        Me.btn_Edit_Application.Size = New System.Drawing.Size(110, 43)
        Me.btn_Edit_Application.TabIndex = 14
        Me.btn_Edit_Application.Text = "&Edit"
        Me.btn_Edit_Application.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Edit_Application.UseVisualStyleBackColor = True
        '
        'TabPage7
        '
        Me.TabPage7.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage7.Controls.Add(Me.referee_panel)
        Me.TabPage7.Controls.Add(Me.Label15)
        Me.TabPage7.Controls.Add(Me.Label14)
        Me.TabPage7.Controls.Add(Me.referee_address)
        Me.TabPage7.Controls.Add(Me.referee_phone)
        Me.TabPage7.Controls.Add(Me.Label7)
        Me.TabPage7.Controls.Add(Me.referee_surname)
        Me.TabPage7.Controls.Add(Me.btn_New_Referee)
        Me.TabPage7.Controls.Add(Me.referee_records)
        Me.TabPage7.Controls.Add(Me.referee_note)
        Me.TabPage7.Controls.Add(Me.Label11)
        Me.TabPage7.Controls.Add(Me.referee_given)
        Me.TabPage7.Controls.Add(Me.Label12)
        Me.TabPage7.Controls.Add(Me.Label13)
        Me.TabPage7.Controls.Add(Me.btn_Edit_Referee)
        Me.TabPage7.Location = New System.Drawing.Point(4, 29)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(644, 498)
        Me.TabPage7.TabIndex = 3
        Me.TabPage7.Text = "Referee"
        '
        'referee_panel
        '
        Me.referee_panel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.referee_panel.Controls.Add(Me.Label28)
        Me.referee_panel.Location = New System.Drawing.Point(3, 2)
        Me.referee_panel.Name = "referee_panel"
        Me.referee_panel.Size = New System.Drawing.Size(639, 496)
        Me.referee_panel.TabIndex = 176
        '
        'Label28
        '
        Me.Label28.ForeColor = System.Drawing.Color.Navy
        Me.Label28.Location = New System.Drawing.Point(3, 6)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(602, 43)
        Me.Label28.TabIndex = 0
        Me.Label28.Text = "Child Safe Security does not allow you access into this area, speak to the Pastora" &
    "l Care administrator within your church if access is required to be added to you" &
    "r Child Safe password."
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(83, 168)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(44, 16)
        Me.Label15.TabIndex = 175
        Me.Label15.Text = "Notes"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(71, 129)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(59, 16)
        Me.Label14.TabIndex = 174
        Me.Label14.Text = "Address"
        '
        'referee_address
        '
        Me.referee_address.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.referee_address.Location = New System.Drawing.Point(133, 126)
        Me.referee_address.MaxLength = 50
        Me.referee_address.Name = "referee_address"
        Me.referee_address.ReadOnly = True
        Me.referee_address.Size = New System.Drawing.Size(499, 22)
        Me.referee_address.TabIndex = 20
        '
        'referee_phone
        '
        Me.referee_phone.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.referee_phone.Location = New System.Drawing.Point(133, 98)
        Me.referee_phone.MaxLength = 50
        Me.referee_phone.Name = "referee_phone"
        Me.referee_phone.ReadOnly = True
        Me.referee_phone.Size = New System.Drawing.Size(212, 22)
        Me.referee_phone.TabIndex = 19
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(38, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(89, 16)
        Me.Label7.TabIndex = 171
        Me.Label7.Text = "Referee Date"
        '
        'referee_surname
        '
        Me.referee_surname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.referee_surname.Location = New System.Drawing.Point(420, 70)
        Me.referee_surname.MaxLength = 50
        Me.referee_surname.Name = "referee_surname"
        Me.referee_surname.ReadOnly = True
        Me.referee_surname.Size = New System.Drawing.Size(212, 22)
        Me.referee_surname.TabIndex = 18
        '
        'btn_New_Referee
        '
        Me.btn_New_Referee.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_New_Referee.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_New_Referee.Image = CType(resources.GetObject("btn_New_Referee.Image"), System.Drawing.Image)
        Me.btn_New_Referee.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_New_Referee.Location = New System.Drawing.Point(522, 452)
        Me.btn_New_Referee.Name = "btn_New_Referee"
        Me.btn_New_Referee.Size = New System.Drawing.Size(110, 43)
        Me.btn_New_Referee.TabIndex = 23
        Me.btn_New_Referee.Text = "&New"
        Me.btn_New_Referee.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_New_Referee.UseVisualStyleBackColor = True
        '
        'referee_records
        '
        Me.referee_records.ColumnWidth = 77
        Me.referee_records.FormattingEnabled = True
        Me.referee_records.ItemHeight = 16
        Me.referee_records.Location = New System.Drawing.Point(133, 9)
        Me.referee_records.MultiColumn = True
        Me.referee_records.Name = "referee_records"
        Me.referee_records.Size = New System.Drawing.Size(499, 52)
        Me.referee_records.TabIndex = 16
        '
        'referee_note
        '
        Me.referee_note.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.referee_note.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.referee_note.Location = New System.Drawing.Point(133, 168)
        Me.referee_note.MaxLength = 2000
        Me.referee_note.Multiline = True
        Me.referee_note.Name = "referee_note"
        Me.referee_note.ReadOnly = True
        Me.referee_note.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.referee_note.Size = New System.Drawing.Size(499, 275)
        Me.referee_note.TabIndex = 21
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(83, 102)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(47, 16)
        Me.Label11.TabIndex = 165
        Me.Label11.Text = "Phone"
        '
        'referee_given
        '
        Me.referee_given.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.referee_given.Location = New System.Drawing.Point(133, 70)
        Me.referee_given.MaxLength = 50
        Me.referee_given.Name = "referee_given"
        Me.referee_given.ReadOnly = True
        Me.referee_given.Size = New System.Drawing.Size(212, 22)
        Me.referee_given.TabIndex = 17
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(47, 73)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(83, 16)
        Me.Label12.TabIndex = 163
        Me.Label12.Text = "Given Name"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(353, 73)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(62, 16)
        Me.Label13.TabIndex = 162
        Me.Label13.Text = "Surname"
        '
        'btn_Edit_Referee
        '
        Me.btn_Edit_Referee.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Edit_Referee.Enabled = False
        Me.btn_Edit_Referee.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Edit_Referee.Image = CType(resources.GetObject("btn_Edit_Referee.Image"), System.Drawing.Image)
        Me.btn_Edit_Referee.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Edit_Referee.Location = New System.Drawing.Point(406, 452)
        Me.btn_Edit_Referee.Name = "btn_Edit_Referee"
        Me.btn_Edit_Referee.Size = New System.Drawing.Size(110, 43)
        Me.btn_Edit_Referee.TabIndex = 22
        Me.btn_Edit_Referee.Text = "&Edit"
        Me.btn_Edit_Referee.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Edit_Referee.UseVisualStyleBackColor = True
        '
        'TabPage8
        '
        Me.TabPage8.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage8.Controls.Add(Me.Incident_Panel)
        Me.TabPage8.Controls.Add(Me.incident_status_combo)
        Me.TabPage8.Controls.Add(Me.Label25)
        Me.TabPage8.Controls.Add(Me.Label24)
        Me.TabPage8.Controls.Add(Me.Label16)
        Me.TabPage8.Controls.Add(Me.incident_conclusion)
        Me.TabPage8.Controls.Add(Me.incident_people)
        Me.TabPage8.Controls.Add(Me.incident_investagated)
        Me.TabPage8.Controls.Add(Me.Label23)
        Me.TabPage8.Controls.Add(Me.incident_recorded_time)
        Me.TabPage8.Controls.Add(Me.Label22)
        Me.TabPage8.Controls.Add(Me.label101)
        Me.TabPage8.Controls.Add(Me.incident_recorded_by)
        Me.TabPage8.Controls.Add(Me.incident_recorded)
        Me.TabPage8.Controls.Add(Me.Label18)
        Me.TabPage8.Controls.Add(Me.incident_status)
        Me.TabPage8.Controls.Add(Me.btn_New_Incident)
        Me.TabPage8.Controls.Add(Me.incident_records)
        Me.TabPage8.Controls.Add(Me.incident_reported)
        Me.TabPage8.Controls.Add(Me.Label19)
        Me.TabPage8.Controls.Add(Me.incident_time)
        Me.TabPage8.Controls.Add(Me.Label20)
        Me.TabPage8.Controls.Add(Me.Label21)
        Me.TabPage8.Controls.Add(Me.btn_Edit_Incident)
        Me.TabPage8.Location = New System.Drawing.Point(4, 29)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(644, 498)
        Me.TabPage8.TabIndex = 4
        Me.TabPage8.Text = "Incidents"
        '
        'Incident_Panel
        '
        Me.Incident_Panel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Incident_Panel.Controls.Add(Me.Label29)
        Me.Incident_Panel.Location = New System.Drawing.Point(3, 2)
        Me.Incident_Panel.Name = "Incident_Panel"
        Me.Incident_Panel.Size = New System.Drawing.Size(639, 496)
        Me.Incident_Panel.TabIndex = 200
        '
        'Label29
        '
        Me.Label29.ForeColor = System.Drawing.Color.Navy
        Me.Label29.Location = New System.Drawing.Point(3, 6)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(602, 43)
        Me.Label29.TabIndex = 0
        Me.Label29.Text = "Child Safe Security does not allow you access into this area, speak to the Pastora" &
    "l Care administrator within your church if access is required to be added to you" &
    "r Child Safe password."
        '
        'incident_status_combo
        '
        Me.incident_status_combo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.incident_status_combo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.incident_status_combo.FormattingEnabled = True
        Me.incident_status_combo.Location = New System.Drawing.Point(83, 238)
        Me.incident_status_combo.Name = "incident_status_combo"
        Me.incident_status_combo.Size = New System.Drawing.Size(200, 24)
        Me.incident_status_combo.TabIndex = 199
        Me.incident_status_combo.Visible = False
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(53, 355)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(74, 16)
        Me.Label25.TabIndex = 198
        Me.Label25.Text = "Conclusion"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(21, 271)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(106, 16)
        Me.Label24.TabIndex = 197
        Me.Label24.Text = "People Involved"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(13, 190)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(114, 16)
        Me.Label16.TabIndex = 196
        Me.Label16.Text = "Incident Reported"
        '
        'incident_conclusion
        '
        Me.incident_conclusion.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.incident_conclusion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.incident_conclusion.Location = New System.Drawing.Point(133, 352)
        Me.incident_conclusion.MaxLength = 2000
        Me.incident_conclusion.Multiline = True
        Me.incident_conclusion.Name = "incident_conclusion"
        Me.incident_conclusion.ReadOnly = True
        Me.incident_conclusion.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.incident_conclusion.Size = New System.Drawing.Size(499, 90)
        Me.incident_conclusion.TabIndex = 33
        '
        'incident_people
        '
        Me.incident_people.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.incident_people.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.incident_people.Location = New System.Drawing.Point(133, 271)
        Me.incident_people.MaxLength = 2000
        Me.incident_people.Multiline = True
        Me.incident_people.Name = "incident_people"
        Me.incident_people.ReadOnly = True
        Me.incident_people.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.incident_people.Size = New System.Drawing.Size(499, 75)
        Me.incident_people.TabIndex = 32
        '
        'incident_investagated
        '
        Me.incident_investagated.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.incident_investagated.Location = New System.Drawing.Point(133, 159)
        Me.incident_investagated.MaxLength = 50
        Me.incident_investagated.Name = "incident_investagated"
        Me.incident_investagated.ReadOnly = True
        Me.incident_investagated.Size = New System.Drawing.Size(499, 22)
        Me.incident_investagated.TabIndex = 30
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(27, 162)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(100, 16)
        Me.Label23.TabIndex = 192
        Me.Label23.Text = "Investigated By"
        '
        'incident_recorded_time
        '
        Me.incident_recorded_time.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.incident_recorded_time.Location = New System.Drawing.Point(420, 98)
        Me.incident_recorded_time.MaxLength = 10
        Me.incident_recorded_time.Name = "incident_recorded_time"
        Me.incident_recorded_time.ReadOnly = True
        Me.incident_recorded_time.Size = New System.Drawing.Size(212, 22)
        Me.incident_recorded_time.TabIndex = 28
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(311, 101)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(103, 16)
        Me.Label22.TabIndex = 190
        Me.Label22.Text = "Recorded Time"
        '
        'label101
        '
        Me.label101.AutoSize = True
        Me.label101.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label101.Location = New System.Drawing.Point(39, 129)
        Me.label101.Name = "label101"
        Me.label101.Size = New System.Drawing.Size(88, 16)
        Me.label101.TabIndex = 188
        Me.label101.Text = "Recorded By"
        '
        'incident_recorded_by
        '
        Me.incident_recorded_by.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.incident_recorded_by.Location = New System.Drawing.Point(133, 126)
        Me.incident_recorded_by.MaxLength = 50
        Me.incident_recorded_by.Name = "incident_recorded_by"
        Me.incident_recorded_by.ReadOnly = True
        Me.incident_recorded_by.Size = New System.Drawing.Size(499, 22)
        Me.incident_recorded_by.TabIndex = 29
        '
        'incident_recorded
        '
        Me.incident_recorded.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.incident_recorded.Location = New System.Drawing.Point(133, 98)
        Me.incident_recorded.MaxLength = 10
        Me.incident_recorded.Name = "incident_recorded"
        Me.incident_recorded.ReadOnly = True
        Me.incident_recorded.Size = New System.Drawing.Size(160, 22)
        Me.incident_recorded.TabIndex = 27
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(41, 9)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(86, 16)
        Me.Label18.TabIndex = 185
        Me.Label18.Text = "Incident Date"
        '
        'incident_status
        '
        Me.incident_status.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.incident_status.Location = New System.Drawing.Point(420, 70)
        Me.incident_status.MaxLength = 50
        Me.incident_status.Name = "incident_status"
        Me.incident_status.ReadOnly = True
        Me.incident_status.Size = New System.Drawing.Size(212, 22)
        Me.incident_status.TabIndex = 26
        '
        'btn_New_Incident
        '
        Me.btn_New_Incident.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_New_Incident.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_New_Incident.Image = CType(resources.GetObject("btn_New_Incident.Image"), System.Drawing.Image)
        Me.btn_New_Incident.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_New_Incident.Location = New System.Drawing.Point(522, 452)
        Me.btn_New_Incident.Name = "btn_New_Incident"
        Me.btn_New_Incident.Size = New System.Drawing.Size(110, 43)
        Me.btn_New_Incident.TabIndex = 35
        Me.btn_New_Incident.Text = "&New"
        Me.btn_New_Incident.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_New_Incident.UseVisualStyleBackColor = True
        '
        'incident_records
        '
        Me.incident_records.ColumnWidth = 77
        Me.incident_records.FormattingEnabled = True
        Me.incident_records.ItemHeight = 16
        Me.incident_records.Location = New System.Drawing.Point(133, 9)
        Me.incident_records.MultiColumn = True
        Me.incident_records.Name = "incident_records"
        Me.incident_records.Size = New System.Drawing.Size(499, 52)
        Me.incident_records.TabIndex = 24
        '
        'incident_reported
        '
        Me.incident_reported.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.incident_reported.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.incident_reported.Location = New System.Drawing.Point(133, 190)
        Me.incident_reported.MaxLength = 2000
        Me.incident_reported.Multiline = True
        Me.incident_reported.Name = "incident_reported"
        Me.incident_reported.ReadOnly = True
        Me.incident_reported.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.incident_reported.Size = New System.Drawing.Size(499, 75)
        Me.incident_reported.TabIndex = 31
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(29, 101)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(101, 16)
        Me.Label19.TabIndex = 180
        Me.Label19.Text = "Recorded Date"
        '
        'incident_time
        '
        Me.incident_time.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.incident_time.Location = New System.Drawing.Point(133, 70)
        Me.incident_time.MaxLength = 10
        Me.incident_time.Name = "incident_time"
        Me.incident_time.ReadOnly = True
        Me.incident_time.Size = New System.Drawing.Size(160, 22)
        Me.incident_time.TabIndex = 25
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(41, 73)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(88, 16)
        Me.Label20.TabIndex = 178
        Me.Label20.Text = "Incident Time"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(320, 73)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(94, 16)
        Me.Label21.TabIndex = 177
        Me.Label21.Text = "Incident Status"
        '
        'btn_Edit_Incident
        '
        Me.btn_Edit_Incident.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Edit_Incident.Enabled = False
        Me.btn_Edit_Incident.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Edit_Incident.Image = CType(resources.GetObject("btn_Edit_Incident.Image"), System.Drawing.Image)
        Me.btn_Edit_Incident.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Edit_Incident.Location = New System.Drawing.Point(406, 452)
        Me.btn_Edit_Incident.Name = "btn_Edit_Incident"
        Me.btn_Edit_Incident.Size = New System.Drawing.Size(110, 43)
        Me.btn_Edit_Incident.TabIndex = 34
        Me.btn_Edit_Incident.Text = "&Edit"
        Me.btn_Edit_Incident.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Edit_Incident.UseVisualStyleBackColor = True
        '
        'TabPage9
        '
        Me.TabPage9.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage9.Controls.Add(Me.Audit_Panel)
        Me.TabPage9.Controls.Add(Me.Audit2)
        Me.TabPage9.Controls.Add(Me.Label17)
        Me.TabPage9.Controls.Add(Me.flags)
        Me.TabPage9.Controls.Add(Me.Audit1)
        Me.TabPage9.Controls.Add(Me.btn_Audit_Remove)
        Me.TabPage9.Location = New System.Drawing.Point(4, 29)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(644, 498)
        Me.TabPage9.TabIndex = 5
        Me.TabPage9.Text = "Audit"
        '
        'Audit_Panel
        '
        Me.Audit_Panel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Audit_Panel.Controls.Add(Me.Label30)
        Me.Audit_Panel.Location = New System.Drawing.Point(3, 2)
        Me.Audit_Panel.Name = "Audit_Panel"
        Me.Audit_Panel.Size = New System.Drawing.Size(639, 496)
        Me.Audit_Panel.TabIndex = 201
        '
        'Label30
        '
        Me.Label30.ForeColor = System.Drawing.Color.Navy
        Me.Label30.Location = New System.Drawing.Point(3, 6)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(602, 43)
        Me.Label30.TabIndex = 0
        Me.Label30.Text = "Child Safe Security does not allow you access into this area, speak to the Pastora" &
    "l Care administrator within your church if access is required to be added to you" &
    "r Child Safe password."
        '
        'Audit2
        '
        Me.Audit2.AllowUserToAddRows = False
        Me.Audit2.AllowUserToDeleteRows = False
        Me.Audit2.AllowUserToResizeColumns = False
        Me.Audit2.AllowUserToResizeRows = False
        Me.Audit2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Audit2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Audit2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Audit2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn10})
        Me.Audit2.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Audit2.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.Audit2.Location = New System.Drawing.Point(6, 62)
        Me.Audit2.MultiSelect = False
        Me.Audit2.Name = "Audit2"
        Me.Audit2.RowHeadersVisible = False
        Me.Audit2.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Audit2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Audit2.Size = New System.Drawing.Size(629, 424)
        Me.Audit2.TabIndex = 38
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "backup_date"
        Me.DataGridViewTextBoxColumn6.HeaderText = "Date"
        Me.DataGridViewTextBoxColumn6.MaxInputLength = 10
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'DataGridViewTextBoxColumn7
        '
        DataGridViewCellStyle3.Format = "f"
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn7.HeaderText = "UserName"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn7.Width = 200
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "Incident"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.HeaderText = "Changed To"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn9.Width = 200
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.HeaderText = "id"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.Visible = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(3, 9)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(38, 16)
        Me.Label17.TabIndex = 62
        Me.Label17.Text = "Audit"
        '
        'flags
        '
        Me.flags.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.flags.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.flags.FormattingEnabled = True
        Me.flags.Location = New System.Drawing.Point(6, 28)
        Me.flags.Name = "flags"
        Me.flags.Size = New System.Drawing.Size(200, 24)
        Me.flags.TabIndex = 36
        '
        'Audit1
        '
        Me.Audit1.AllowUserToAddRows = False
        Me.Audit1.AllowUserToDeleteRows = False
        Me.Audit1.AllowUserToResizeColumns = False
        Me.Audit1.AllowUserToResizeRows = False
        Me.Audit1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Audit1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Audit1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Audit1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn5, Me.Column1})
        Me.Audit1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Audit1.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.Audit1.Location = New System.Drawing.Point(6, 62)
        Me.Audit1.MultiSelect = False
        Me.Audit1.Name = "Audit1"
        Me.Audit1.RowHeadersVisible = False
        Me.Audit1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Audit1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Audit1.Size = New System.Drawing.Size(629, 424)
        Me.Audit1.TabIndex = 60
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "backup_date"
        Me.DataGridViewTextBoxColumn4.HeaderText = "Date"
        Me.DataGridViewTextBoxColumn4.MaxInputLength = 10
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'DataGridViewTextBoxColumn3
        '
        DataGridViewCellStyle4.Format = "f"
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridViewTextBoxColumn3.HeaderText = "UserName"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn3.Width = 300
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Changed To"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn5.Width = 200
        '
        'Column1
        '
        Me.Column1.HeaderText = "id"
        Me.Column1.Name = "Column1"
        Me.Column1.Visible = False
        '
        'btn_Audit_Remove
        '
        Me.btn_Audit_Remove.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Audit_Remove.Enabled = False
        Me.btn_Audit_Remove.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Audit_Remove.Image = CType(resources.GetObject("btn_Audit_Remove.Image"), System.Drawing.Image)
        Me.btn_Audit_Remove.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Audit_Remove.Location = New System.Drawing.Point(525, 9)
        Me.btn_Audit_Remove.Name = "btn_Audit_Remove"
        Me.btn_Audit_Remove.Size = New System.Drawing.Size(110, 43)
        Me.btn_Audit_Remove.TabIndex = 37
        Me.btn_Audit_Remove.Text = "&Delete"
        Me.btn_Audit_Remove.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Audit_Remove.UseVisualStyleBackColor = True
        '
        'Project
        '
        Me.Project.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Project.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Project.FormattingEnabled = True
        Me.Project.Location = New System.Drawing.Point(129, 6)
        Me.Project.Name = "Project"
        Me.Project.Size = New System.Drawing.Size(210, 24)
        Me.Project.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(9, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(115, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Compliance Type"
        '
        'focus_text
        '
        Me.focus_text.Location = New System.Drawing.Point(27, 57)
        Me.focus_text.Name = "focus_text"
        Me.focus_text.Size = New System.Drawing.Size(80, 20)
        Me.focus_text.TabIndex = 49
        '
        'Event_Filter
        '
        Me.Event_Filter.Location = New System.Drawing.Point(27, 84)
        Me.Event_Filter.Name = "Event_Filter"
        Me.Event_Filter.Size = New System.Drawing.Size(80, 20)
        Me.Event_Filter.TabIndex = 50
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
        'ChildSafe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 691)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.Item_list)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Name = "ChildSafe"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Tag = "91"
        Me.Text = "Child Safe"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.Compliance_tab.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        CType(Me.CarePlus_comment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CarePlus_event, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.Notes_Panel.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.Application_panel.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.referee_panel.ResumeLayout(False)
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.Incident_Panel.ResumeLayout(False)
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage9.PerformLayout()
        Me.Audit_Panel.ResumeLayout(False)
        CType(Me.Audit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Audit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.Preview_cover.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Preview_Report, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Preview_Background, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
