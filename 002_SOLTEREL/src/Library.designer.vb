Partial Class Library
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Library))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton_Close = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Load = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_Control = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripMenuItem1_Multiple_Borrow_Return = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2_Asset_Reserves = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3_Loaned_and_OverDue = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4_Asset_History = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripButton_Filters = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Process = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_format = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.toolstrip_Review = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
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
        Me.Btn_search = New System.Windows.Forms.Button()
        Me.Stats_panel = New System.Windows.Forms.Panel()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Total_Assets = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.on_loan_total = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.on_hold_total = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.over_due_total = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Asset_panel = New System.Windows.Forms.Panel()
        Me.btn_renew = New System.Windows.Forms.Button()
        Me.Loan_panel = New System.Windows.Forms.Panel()
        Me.loan_days = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Loan_date_to_Borrow = New System.Windows.Forms.DateTimePicker()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btn_on_hold = New System.Windows.Forms.Button()
        Me.btn_Loan = New System.Windows.Forms.Button()
        Me.btn_reserve_details = New System.Windows.Forms.Button()
        Me.btn_return = New System.Windows.Forms.Button()
        Me.assets_on_hold = New System.Windows.Forms.ListBox()
        Me.Assets_borrowed = New System.Windows.Forms.ListBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Assets_for_loaning_n = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btn_Audit = New System.Windows.Forms.Button()
        Me.People = New System.Windows.Forms.ListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Project = New System.Windows.Forms.ComboBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Record_Panel = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.D_id = New System.Windows.Forms.TextBox()
        Me.btn_Copies = New System.Windows.Forms.Button()
        Me.D_Borrower = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.D_Reserved = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.D_Due = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.D_Borrowed = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btn_Asset_Delete = New System.Windows.Forms.Button()
        Me.btn_Asset_Edit = New System.Windows.Forms.Button()
        Me.btn_Asset_Add = New System.Windows.Forms.Button()
        Me.btn_Asset_History = New System.Windows.Forms.Button()
        Me.record = New System.Windows.Forms.DataGridView()
        Me.Records_Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Records_Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Records_Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Records_Column32 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Records_Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Records_Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Records_Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Records_Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Records_Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Records_Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Records_Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Records_Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Records_Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Records_Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Records_Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Records_Column15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Records_Column16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Records_Column17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Preview_cover = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Report_tree = New System.Windows.Forms.TreeView()
        Me.Preview_Report = New System.Windows.Forms.PictureBox()
        Me.Preview_Background = New System.Windows.Forms.PictureBox()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.setup_panel.SuspendLayout()
        Me.Stats_panel.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Asset_panel.SuspendLayout()
        Me.Loan_panel.SuspendLayout()
        CType(Me.Assets_for_loaning_n, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.Record_Panel.SuspendLayout()
        CType(Me.record, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton_Close, Me.ToolStripSeparator5, Me.ToolStripLabel1, Me.ToolStripSeparator2, Me.ToolStripButton_Load, Me.ToolStripButton_Control, Me.ToolStripButton_Filters, Me.ToolStripSeparator3, Me.ToolStripButton_Process, Me.ToolStripButton_format, Me.ToolStripSeparator1, Me.toolstrip_Review, Me.ToolStripSeparator4, Me.ToolStripDropDownButton_Toolbox, Me.ToolStripButton_Help})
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
        'ToolStripButton_Control
        '
        Me.ToolStripButton_Control.AutoSize = False
        Me.ToolStripButton_Control.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1_Multiple_Borrow_Return, Me.ToolStripMenuItem1, Me.ToolStripMenuItem2_Asset_Reserves, Me.ToolStripMenuItem3_Loaned_and_OverDue, Me.ToolStripMenuItem4_Asset_History})
        Me.ToolStripButton_Control.Enabled = False
        Me.ToolStripButton_Control.Image = CType(resources.GetObject("ToolStripButton_Control.Image"), System.Drawing.Image)
        Me.ToolStripButton_Control.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Control.Name = "ToolStripButton_Control"
        Me.ToolStripButton_Control.ShowDropDownArrow = False
        Me.ToolStripButton_Control.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Control.Text = "Mana&ge"
        Me.ToolStripButton_Control.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripMenuItem1_Multiple_Borrow_Return
        '
        Me.ToolStripMenuItem1_Multiple_Borrow_Return.Image = CType(resources.GetObject("ToolStripMenuItem1_Multiple_Borrow_Return.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem1_Multiple_Borrow_Return.Name = "ToolStripMenuItem1_Multiple_Borrow_Return"
        Me.ToolStripMenuItem1_Multiple_Borrow_Return.Size = New System.Drawing.Size(165, 22)
        Me.ToolStripMenuItem1_Multiple_Borrow_Return.Text = "Bar Code Loans"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Image = My.Resources.Resources.Return_Asset
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(165, 22)
        Me.ToolStripMenuItem1.Text = "Bar Code Returns"
        '
        'ToolStripMenuItem2_Asset_Reserves
        '
        Me.ToolStripMenuItem2_Asset_Reserves.Image = CType(resources.GetObject("ToolStripMenuItem2_Asset_Reserves.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem2_Asset_Reserves.Name = "ToolStripMenuItem2_Asset_Reserves"
        Me.ToolStripMenuItem2_Asset_Reserves.Size = New System.Drawing.Size(165, 22)
        Me.ToolStripMenuItem2_Asset_Reserves.Text = "Asset Reserves"
        '
        'ToolStripMenuItem3_Loaned_and_OverDue
        '
        Me.ToolStripMenuItem3_Loaned_and_OverDue.Image = CType(resources.GetObject("ToolStripMenuItem3_Loaned_and_OverDue.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem3_Loaned_and_OverDue.Name = "ToolStripMenuItem3_Loaned_and_OverDue"
        Me.ToolStripMenuItem3_Loaned_and_OverDue.Size = New System.Drawing.Size(165, 22)
        Me.ToolStripMenuItem3_Loaned_and_OverDue.Text = "Assets on Loan"
        '
        'ToolStripMenuItem4_Asset_History
        '
        Me.ToolStripMenuItem4_Asset_History.Image = CType(resources.GetObject("ToolStripMenuItem4_Asset_History.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem4_Asset_History.Name = "ToolStripMenuItem4_Asset_History"
        Me.ToolStripMenuItem4_Asset_History.Size = New System.Drawing.Size(165, 22)
        Me.ToolStripMenuItem4_Asset_History.Text = "Asset History"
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
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 54)
        '
        'toolstrip_Review
        '
        Me.toolstrip_Review.AutoSize = False
        Me.toolstrip_Review.Enabled = False
        Me.toolstrip_Review.Image = CType(resources.GetObject("toolstrip_Review.Image"), System.Drawing.Image)
        Me.toolstrip_Review.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolstrip_Review.Name = "toolstrip_Review"
        Me.toolstrip_Review.Size = New System.Drawing.Size(58, 51)
        Me.toolstrip_Review.Text = "&Review"
        Me.toolstrip_Review.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 54)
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
        Me.ToolStripMenuItem_Family.Size = New System.Drawing.Size(219, 38)
        Me.ToolStripMenuItem_Family.Text = "Family "
        '
        'ToolStripMenuItem_Groups
        '
        Me.ToolStripMenuItem_Groups.Image = CType(resources.GetObject("ToolStripMenuItem_Groups.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem_Groups.Name = "ToolStripMenuItem_Groups"
        Me.ToolStripMenuItem_Groups.Size = New System.Drawing.Size(219, 38)
        Me.ToolStripMenuItem_Groups.Text = "Groups"
        '
        'ToolStripMenuItem_QuickDate
        '
        Me.ToolStripMenuItem_QuickDate.Image = CType(resources.GetObject("ToolStripMenuItem_QuickDate.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem_QuickDate.Name = "ToolStripMenuItem_QuickDate"
        Me.ToolStripMenuItem_QuickDate.Size = New System.Drawing.Size(219, 38)
        Me.ToolStripMenuItem_QuickDate.Text = "Quick Date"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(216, 6)
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Image = CType(resources.GetObject("ToolStripMenuItem4.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(219, 38)
        Me.ToolStripMenuItem4.Text = "Venue Booking Calendar"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(216, 6)
        '
        'ToolStripMenuItem_Scribble
        '
        Me.ToolStripMenuItem_Scribble.Image = CType(resources.GetObject("ToolStripMenuItem_Scribble.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem_Scribble.Name = "ToolStripMenuItem_Scribble"
        Me.ToolStripMenuItem_Scribble.Size = New System.Drawing.Size(219, 38)
        Me.ToolStripMenuItem_Scribble.Text = "Scribble Pad"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(216, 6)
        '
        'ToolStripMenuItem_Manual
        '
        Me.ToolStripMenuItem_Manual.Image = CType(resources.GetObject("ToolStripMenuItem_Manual.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem_Manual.Name = "ToolStripMenuItem_Manual"
        Me.ToolStripMenuItem_Manual.Size = New System.Drawing.Size(219, 38)
        Me.ToolStripMenuItem_Manual.Text = "Manual"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(216, 6)
        '
        'ToolStripMenuItem_Navigate
        '
        Me.ToolStripMenuItem_Navigate.Image = CType(resources.GetObject("ToolStripMenuItem_Navigate.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem_Navigate.Name = "ToolStripMenuItem_Navigate"
        Me.ToolStripMenuItem_Navigate.Size = New System.Drawing.Size(219, 38)
        Me.ToolStripMenuItem_Navigate.Text = "Navigate"
        '
        'ToolStripMenuItem_Exit
        '
        Me.ToolStripMenuItem_Exit.Image = CType(resources.GetObject("ToolStripMenuItem_Exit.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem_Exit.Name = "ToolStripMenuItem_Exit"
        Me.ToolStripMenuItem_Exit.Size = New System.Drawing.Size(219, 38)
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
        Me.Item_list.Location = New System.Drawing.Point(74, 27)
        Me.Item_list.Name = "Item_list"
        Me.Item_list.Size = New System.Drawing.Size(181, 49)
        Me.Item_list.TabIndex = 0
        '
        'TabControl
        '
        Me.TabControl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TabControl.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.TabControl.Controls.Add(Me.TabPage1)
        Me.TabControl.Controls.Add(Me.TabPage3)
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
        Me.TabPage1.Controls.Add(Me.setup_panel)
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
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.setup_panel.Controls.Add(Me.Btn_search)
        Me.setup_panel.Controls.Add(Me.Stats_panel)
        Me.setup_panel.Controls.Add(Me.Panel1)
        Me.setup_panel.Controls.Add(Me.Label1)
        Me.setup_panel.Controls.Add(Me.Project)
        Me.setup_panel.Location = New System.Drawing.Point(0, 0)
        Me.setup_panel.Name = "setup_panel"
        Me.setup_panel.Size = New System.Drawing.Size(1000, 607)
        Me.setup_panel.TabIndex = 2
        '
        'Btn_search
        '
        Me.Btn_search.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btn_search.Enabled = False
        Me.Btn_search.Image = CType(resources.GetObject("Btn_search.Image"), System.Drawing.Image)
        Me.Btn_search.Location = New System.Drawing.Point(960, 2)
        Me.Btn_search.Name = "Btn_search"
        Me.Btn_search.Size = New System.Drawing.Size(34, 29)
        Me.Btn_search.TabIndex = 89
        Me.Btn_search.UseVisualStyleBackColor = True
        '
        'Stats_panel
        '
        Me.Stats_panel.Controls.Add(Me.Label14)
        Me.Stats_panel.Controls.Add(Me.Total_Assets)
        Me.Stats_panel.Controls.Add(Me.Label11)
        Me.Stats_panel.Controls.Add(Me.on_loan_total)
        Me.Stats_panel.Controls.Add(Me.Label9)
        Me.Stats_panel.Controls.Add(Me.on_hold_total)
        Me.Stats_panel.Controls.Add(Me.Label7)
        Me.Stats_panel.Controls.Add(Me.over_due_total)
        Me.Stats_panel.Location = New System.Drawing.Point(328, 4)
        Me.Stats_panel.Name = "Stats_panel"
        Me.Stats_panel.Size = New System.Drawing.Size(627, 24)
        Me.Stats_panel.TabIndex = 88
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(5, 4)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(84, 16)
        Me.Label14.TabIndex = 87
        Me.Label14.Text = "Total Assets"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Total_Assets
        '
        Me.Total_Assets.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Total_Assets.Location = New System.Drawing.Point(95, 4)
        Me.Total_Assets.Name = "Total_Assets"
        Me.Total_Assets.Size = New System.Drawing.Size(50, 16)
        Me.Total_Assets.TabIndex = 86
        Me.Total_Assets.Text = "0"
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(141, 4)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(63, 16)
        Me.Label11.TabIndex = 85
        Me.Label11.Text = "On Loan"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'on_loan_total
        '
        Me.on_loan_total.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.on_loan_total.Location = New System.Drawing.Point(210, 4)
        Me.on_loan_total.Name = "on_loan_total"
        Me.on_loan_total.Size = New System.Drawing.Size(50, 16)
        Me.on_loan_total.TabIndex = 84
        Me.on_loan_total.Text = "0"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(400, 4)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(72, 16)
        Me.Label9.TabIndex = 83
        Me.Label9.Text = "Reserve's"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'on_hold_total
        '
        Me.on_hold_total.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.on_hold_total.Location = New System.Drawing.Point(479, 4)
        Me.on_hold_total.Name = "on_hold_total"
        Me.on_hold_total.Size = New System.Drawing.Size(50, 16)
        Me.on_hold_total.TabIndex = 82
        Me.on_hold_total.Text = "0"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(266, 4)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(72, 16)
        Me.Label7.TabIndex = 75
        Me.Label7.Text = "Over Due"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'over_due_total
        '
        Me.over_due_total.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.over_due_total.Location = New System.Drawing.Point(344, 4)
        Me.over_due_total.Name = "over_due_total"
        Me.over_due_total.Size = New System.Drawing.Size(50, 16)
        Me.over_due_total.TabIndex = 74
        Me.over_due_total.Text = "0"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.Asset_panel)
        Me.Panel1.Controls.Add(Me.btn_Audit)
        Me.Panel1.Controls.Add(Me.People)
        Me.Panel1.Enabled = False
        Me.Panel1.Location = New System.Drawing.Point(2, 33)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(997, 573)
        Me.Panel1.TabIndex = 73
        '
        'Asset_panel
        '
        Me.Asset_panel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Asset_panel.Controls.Add(Me.btn_renew)
        Me.Asset_panel.Controls.Add(Me.Loan_panel)
        Me.Asset_panel.Controls.Add(Me.btn_reserve_details)
        Me.Asset_panel.Controls.Add(Me.btn_return)
        Me.Asset_panel.Controls.Add(Me.assets_on_hold)
        Me.Asset_panel.Controls.Add(Me.Assets_borrowed)
        Me.Asset_panel.Controls.Add(Me.Label4)
        Me.Asset_panel.Controls.Add(Me.Label3)
        Me.Asset_panel.Controls.Add(Me.Assets_for_loaning_n)
        Me.Asset_panel.Location = New System.Drawing.Point(325, 3)
        Me.Asset_panel.Name = "Asset_panel"
        Me.Asset_panel.Size = New System.Drawing.Size(669, 540)
        Me.Asset_panel.TabIndex = 83
        '
        'btn_renew
        '
        Me.btn_renew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_renew.Enabled = False
        Me.btn_renew.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_renew.Image = CType(resources.GetObject("btn_renew.Image"), System.Drawing.Image)
        Me.btn_renew.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_renew.Location = New System.Drawing.Point(536, 377)
        Me.btn_renew.Name = "btn_renew"
        Me.btn_renew.Size = New System.Drawing.Size(128, 43)
        Me.btn_renew.TabIndex = 11
        Me.btn_renew.Text = "Renew Loan"
        Me.btn_renew.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_renew.UseVisualStyleBackColor = True
        '
        'Loan_panel
        '
        Me.Loan_panel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Loan_panel.Controls.Add(Me.loan_days)
        Me.Loan_panel.Controls.Add(Me.Label6)
        Me.Loan_panel.Controls.Add(Me.Loan_date_to_Borrow)
        Me.Loan_panel.Controls.Add(Me.Label5)
        Me.Loan_panel.Controls.Add(Me.btn_on_hold)
        Me.Loan_panel.Controls.Add(Me.btn_Loan)
        Me.Loan_panel.Enabled = False
        Me.Loan_panel.Location = New System.Drawing.Point(1, 253)
        Me.Loan_panel.Name = "Loan_panel"
        Me.Loan_panel.Size = New System.Drawing.Size(669, 56)
        Me.Loan_panel.TabIndex = 82
        '
        'loan_days
        '
        Me.loan_days.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.loan_days.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.loan_days.Location = New System.Drawing.Point(430, 32)
        Me.loan_days.MaxLength = 3
        Me.loan_days.Name = "loan_days"
        Me.loan_days.Size = New System.Drawing.Size(57, 22)
        Me.loan_days.TabIndex = 8
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(300, 35)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(124, 16)
        Me.Label6.TabIndex = 76
        Me.Label6.Text = "Loan Period (Days)"
        '
        'Loan_date_to_Borrow
        '
        Me.Loan_date_to_Borrow.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Loan_date_to_Borrow.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Loan_date_to_Borrow.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Loan_date_to_Borrow.Location = New System.Drawing.Point(430, 4)
        Me.Loan_date_to_Borrow.Name = "Loan_date_to_Borrow"
        Me.Loan_date_to_Borrow.Size = New System.Drawing.Size(233, 22)
        Me.Loan_date_to_Borrow.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(354, 7)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(70, 16)
        Me.Label5.TabIndex = 74
        Me.Label5.Text = "Loan Date"
        '
        'btn_on_hold
        '
        Me.btn_on_hold.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_on_hold.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_on_hold.Image = CType(resources.GetObject("btn_on_hold.Image"), System.Drawing.Image)
        Me.btn_on_hold.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_on_hold.Location = New System.Drawing.Point(7, 4)
        Me.btn_on_hold.Name = "btn_on_hold"
        Me.btn_on_hold.Size = New System.Drawing.Size(110, 43)
        Me.btn_on_hold.TabIndex = 5
        Me.btn_on_hold.Text = "Reserve"
        Me.btn_on_hold.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_on_hold.UseVisualStyleBackColor = True
        '
        'btn_Loan
        '
        Me.btn_Loan.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_Loan.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Loan.Image = CType(resources.GetObject("btn_Loan.Image"), System.Drawing.Image)
        Me.btn_Loan.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Loan.Location = New System.Drawing.Point(123, 4)
        Me.btn_Loan.Name = "btn_Loan"
        Me.btn_Loan.Size = New System.Drawing.Size(110, 43)
        Me.btn_Loan.TabIndex = 6
        Me.btn_Loan.Text = "Loan"
        Me.btn_Loan.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Loan.UseVisualStyleBackColor = True
        '
        'btn_reserve_details
        '
        Me.btn_reserve_details.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_reserve_details.Enabled = False
        Me.btn_reserve_details.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_reserve_details.Image = CType(resources.GetObject("btn_reserve_details.Image"), System.Drawing.Image)
        Me.btn_reserve_details.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_reserve_details.Location = New System.Drawing.Point(536, 483)
        Me.btn_reserve_details.Name = "btn_reserve_details"
        Me.btn_reserve_details.Size = New System.Drawing.Size(128, 43)
        Me.btn_reserve_details.TabIndex = 13
        Me.btn_reserve_details.Text = "Details"
        Me.btn_reserve_details.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_reserve_details.UseVisualStyleBackColor = True
        '
        'btn_return
        '
        Me.btn_return.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_return.Enabled = False
        Me.btn_return.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_return.Image = CType(resources.GetObject("btn_return.Image"), System.Drawing.Image)
        Me.btn_return.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_return.Location = New System.Drawing.Point(536, 328)
        Me.btn_return.Name = "btn_return"
        Me.btn_return.Size = New System.Drawing.Size(128, 43)
        Me.btn_return.TabIndex = 10
        Me.btn_return.Text = "Return Asset"
        Me.btn_return.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_return.UseVisualStyleBackColor = True
        '
        'assets_on_hold
        '
        Me.assets_on_hold.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.assets_on_hold.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.assets_on_hold.FormattingEnabled = True
        Me.assets_on_hold.ItemHeight = 16
        Me.assets_on_hold.Location = New System.Drawing.Point(8, 458)
        Me.assets_on_hold.Name = "assets_on_hold"
        Me.assets_on_hold.Size = New System.Drawing.Size(522, 68)
        Me.assets_on_hold.TabIndex = 12
        '
        'Assets_borrowed
        '
        Me.Assets_borrowed.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Assets_borrowed.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Assets_borrowed.FormattingEnabled = True
        Me.Assets_borrowed.ItemHeight = 16
        Me.Assets_borrowed.Location = New System.Drawing.Point(8, 328)
        Me.Assets_borrowed.Name = "Assets_borrowed"
        Me.Assets_borrowed.Size = New System.Drawing.Size(522, 100)
        Me.Assets_borrowed.TabIndex = 9
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(5, 438)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(112, 16)
        Me.Label4.TabIndex = 63
        Me.Label4.Text = "Assets Reserved"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(5, 307)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(98, 16)
        Me.Label3.TabIndex = 62
        Me.Label3.Text = "Assets Loaned"
        '
        'Assets_for_loaning_n
        '
        Me.Assets_for_loaning_n.AllowUserToAddRows = False
        Me.Assets_for_loaning_n.AllowUserToDeleteRows = False
        Me.Assets_for_loaning_n.AllowUserToResizeRows = False
        Me.Assets_for_loaning_n.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Assets_for_loaning_n.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Assets_for_loaning_n.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.Assets_for_loaning_n.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Assets_for_loaning_n.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn11, Me.Column2, Me.DataGridViewTextBoxColumn12, Me.Column1, Me.Column3})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Assets_for_loaning_n.DefaultCellStyle = DataGridViewCellStyle2
        Me.Assets_for_loaning_n.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Assets_for_loaning_n.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.Assets_for_loaning_n.Location = New System.Drawing.Point(8, 1)
        Me.Assets_for_loaning_n.MultiSelect = False
        Me.Assets_for_loaning_n.Name = "Assets_for_loaning_n"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Assets_for_loaning_n.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.Assets_for_loaning_n.RowHeadersVisible = False
        Me.Assets_for_loaning_n.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Assets_for_loaning_n.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Assets_for_loaning_n.Size = New System.Drawing.Size(656, 248)
        Me.Assets_for_loaning_n.TabIndex = 4
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "backup_date"
        Me.DataGridViewTextBoxColumn11.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn11.MaxInputLength = 10
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.Width = 50
        '
        'Column2
        '
        Me.Column2.HeaderText = "ISBN"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Width = 130
        '
        'DataGridViewTextBoxColumn12
        '
        DataGridViewCellStyle4.Format = "f"
        Me.DataGridViewTextBoxColumn12.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridViewTextBoxColumn12.HeaderText = "Status"
        Me.DataGridViewTextBoxColumn12.MaxInputLength = 40
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        Me.DataGridViewTextBoxColumn12.Width = 80
        '
        'Column1
        '
        Me.Column1.HeaderText = "Title"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 375
        '
        'Column3
        '
        Me.Column3.HeaderText = "Loan_days"
        Me.Column3.Name = "Column3"
        Me.Column3.Visible = False
        '
        'btn_Audit
        '
        Me.btn_Audit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_Audit.Enabled = False
        Me.btn_Audit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Audit.Image = CType(resources.GetObject("btn_Audit.Image"), System.Drawing.Image)
        Me.btn_Audit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Audit.Location = New System.Drawing.Point(6, 486)
        Me.btn_Audit.Name = "btn_Audit"
        Me.btn_Audit.Size = New System.Drawing.Size(110, 43)
        Me.btn_Audit.TabIndex = 3
        Me.btn_Audit.Text = "Audit"
        Me.btn_Audit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Audit.UseVisualStyleBackColor = True
        '
        'People
        '
        Me.People.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.People.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.People.FormattingEnabled = True
        Me.People.ItemHeight = 16
        Me.People.Location = New System.Drawing.Point(6, 3)
        Me.People.Name = "People"
        Me.People.Size = New System.Drawing.Size(311, 468)
        Me.People.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Library"
        '
        'Project
        '
        Me.Project.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Project.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Project.FormattingEnabled = True
        Me.Project.Location = New System.Drawing.Point(70, 5)
        Me.Project.Name = "Project"
        Me.Project.Size = New System.Drawing.Size(249, 24)
        Me.Project.TabIndex = 1
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Record_Panel)
        Me.TabPage3.Location = New System.Drawing.Point(4, 24)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(1000, 607)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Edit"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Record_Panel
        '
        Me.Record_Panel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Record_Panel.Controls.Add(Me.Button1)
        Me.Record_Panel.Controls.Add(Me.D_id)
        Me.Record_Panel.Controls.Add(Me.btn_Copies)
        Me.Record_Panel.Controls.Add(Me.D_Borrower)
        Me.Record_Panel.Controls.Add(Me.Label13)
        Me.Record_Panel.Controls.Add(Me.D_Reserved)
        Me.Record_Panel.Controls.Add(Me.Label12)
        Me.Record_Panel.Controls.Add(Me.D_Due)
        Me.Record_Panel.Controls.Add(Me.Label10)
        Me.Record_Panel.Controls.Add(Me.D_Borrowed)
        Me.Record_Panel.Controls.Add(Me.Label8)
        Me.Record_Panel.Controls.Add(Me.Label2)
        Me.Record_Panel.Controls.Add(Me.btn_Asset_Delete)
        Me.Record_Panel.Controls.Add(Me.btn_Asset_Edit)
        Me.Record_Panel.Controls.Add(Me.btn_Asset_Add)
        Me.Record_Panel.Controls.Add(Me.btn_Asset_History)
        Me.Record_Panel.Controls.Add(Me.record)
        Me.Record_Panel.Enabled = False
        Me.Record_Panel.Location = New System.Drawing.Point(3, 2)
        Me.Record_Panel.Name = "Record_Panel"
        Me.Record_Panel.Size = New System.Drawing.Size(1000, 576)
        Me.Record_Panel.TabIndex = 65
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(963, 29)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(34, 29)
        Me.Button1.TabIndex = 90
        Me.Button1.UseVisualStyleBackColor = True
        '
        'D_id
        '
        Me.D_id.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.D_id.Location = New System.Drawing.Point(482, 38)
        Me.D_id.Name = "D_id"
        Me.D_id.ReadOnly = True
        Me.D_id.Size = New System.Drawing.Size(75, 22)
        Me.D_id.TabIndex = 76
        Me.D_id.Visible = False
        '
        'btn_Copies
        '
        Me.btn_Copies.Enabled = False
        Me.btn_Copies.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Copies.Image = CType(resources.GetObject("btn_Copies.Image"), System.Drawing.Image)
        Me.btn_Copies.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Copies.Location = New System.Drawing.Point(467, 1)
        Me.btn_Copies.Name = "btn_Copies"
        Me.btn_Copies.Size = New System.Drawing.Size(110, 43)
        Me.btn_Copies.TabIndex = 18
        Me.btn_Copies.Text = "Copies"
        Me.btn_Copies.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Copies.UseVisualStyleBackColor = True
        '
        'D_Borrower
        '
        Me.D_Borrower.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.D_Borrower.Location = New System.Drawing.Point(655, 7)
        Me.D_Borrower.Name = "D_Borrower"
        Me.D_Borrower.ReadOnly = True
        Me.D_Borrower.Size = New System.Drawing.Size(298, 22)
        Me.D_Borrower.TabIndex = 20
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(583, 10)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(62, 16)
        Me.Label13.TabIndex = 73
        Me.Label13.Text = "Borrower"
        '
        'D_Reserved
        '
        Me.D_Reserved.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.D_Reserved.Location = New System.Drawing.Point(915, 35)
        Me.D_Reserved.Name = "D_Reserved"
        Me.D_Reserved.ReadOnly = True
        Me.D_Reserved.Size = New System.Drawing.Size(38, 22)
        Me.D_Reserved.TabIndex = 23
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(846, 38)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(68, 16)
        Me.Label12.TabIndex = 71
        Me.Label12.Text = "Reserved"
        '
        'D_Due
        '
        Me.D_Due.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.D_Due.Location = New System.Drawing.Point(768, 35)
        Me.D_Due.Name = "D_Due"
        Me.D_Due.ReadOnly = True
        Me.D_Due.Size = New System.Drawing.Size(75, 22)
        Me.D_Due.TabIndex = 22
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(733, 38)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(33, 16)
        Me.Label10.TabIndex = 69
        Me.Label10.Text = "Due"
        '
        'D_Borrowed
        '
        Me.D_Borrowed.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.D_Borrowed.Location = New System.Drawing.Point(655, 35)
        Me.D_Borrowed.Name = "D_Borrowed"
        Me.D_Borrowed.ReadOnly = True
        Me.D_Borrowed.Size = New System.Drawing.Size(75, 22)
        Me.D_Borrowed.TabIndex = 21
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(583, 38)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(66, 16)
        Me.Label8.TabIndex = 67
        Me.Label8.Text = "Borrowed"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(260, 13)
        Me.Label2.TabIndex = 66
        Me.Label2.Text = "To sort by column click on the appropriate header title"
        '
        'btn_Asset_Delete
        '
        Me.btn_Asset_Delete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Asset_Delete.Image = CType(resources.GetObject("btn_Asset_Delete.Image"), System.Drawing.Image)
        Me.btn_Asset_Delete.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Asset_Delete.Location = New System.Drawing.Point(235, 1)
        Me.btn_Asset_Delete.Name = "btn_Asset_Delete"
        Me.btn_Asset_Delete.Size = New System.Drawing.Size(110, 43)
        Me.btn_Asset_Delete.TabIndex = 16
        Me.btn_Asset_Delete.Text = "Delete"
        Me.btn_Asset_Delete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Asset_Delete.UseVisualStyleBackColor = True
        '
        'btn_Asset_Edit
        '
        Me.btn_Asset_Edit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Asset_Edit.Image = CType(resources.GetObject("btn_Asset_Edit.Image"), System.Drawing.Image)
        Me.btn_Asset_Edit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Asset_Edit.Location = New System.Drawing.Point(119, 1)
        Me.btn_Asset_Edit.Name = "btn_Asset_Edit"
        Me.btn_Asset_Edit.Size = New System.Drawing.Size(110, 43)
        Me.btn_Asset_Edit.TabIndex = 15
        Me.btn_Asset_Edit.Text = "View / Edit"
        Me.btn_Asset_Edit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Asset_Edit.UseVisualStyleBackColor = True
        '
        'btn_Asset_Add
        '
        Me.btn_Asset_Add.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Asset_Add.Image = CType(resources.GetObject("btn_Asset_Add.Image"), System.Drawing.Image)
        Me.btn_Asset_Add.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Asset_Add.Location = New System.Drawing.Point(3, 1)
        Me.btn_Asset_Add.Name = "btn_Asset_Add"
        Me.btn_Asset_Add.Size = New System.Drawing.Size(110, 43)
        Me.btn_Asset_Add.TabIndex = 14
        Me.btn_Asset_Add.Text = "Add"
        Me.btn_Asset_Add.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Asset_Add.UseVisualStyleBackColor = True
        '
        'btn_Asset_History
        '
        Me.btn_Asset_History.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Asset_History.Image = CType(resources.GetObject("btn_Asset_History.Image"), System.Drawing.Image)
        Me.btn_Asset_History.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Asset_History.Location = New System.Drawing.Point(351, 1)
        Me.btn_Asset_History.Name = "btn_Asset_History"
        Me.btn_Asset_History.Size = New System.Drawing.Size(110, 43)
        Me.btn_Asset_History.TabIndex = 17
        Me.btn_Asset_History.Text = "History"
        Me.btn_Asset_History.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Asset_History.UseVisualStyleBackColor = True
        '
        'record
        '
        Me.record.AllowUserToAddRows = False
        Me.record.AllowUserToDeleteRows = False
        Me.record.AllowUserToResizeRows = False
        Me.record.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.record.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.record.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.record.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.record.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Records_Column1, Me.Records_Column2, Me.Records_Column3, Me.Records_Column32, Me.Records_Column4, Me.Records_Column5, Me.Records_Column6, Me.Records_Column7, Me.Records_Column8, Me.Records_Column9, Me.Records_Column10, Me.Records_Column11, Me.Records_Column12, Me.Records_Column13, Me.Records_Column14, Me.Records_Column15, Me.Records_Column16, Me.Records_Column17})
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.record.DefaultCellStyle = DataGridViewCellStyle6
        Me.record.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.record.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.record.Location = New System.Drawing.Point(3, 63)
        Me.record.MultiSelect = False
        Me.record.Name = "record"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.record.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.record.RowHeadersVisible = False
        Me.record.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.record.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.record.Size = New System.Drawing.Size(993, 500)
        Me.record.TabIndex = 19
        '
        'Records_Column1
        '
        Me.Records_Column1.DataPropertyName = "backup_date"
        Me.Records_Column1.Frozen = True
        Me.Records_Column1.HeaderText = "ID"
        Me.Records_Column1.MaxInputLength = 10
        Me.Records_Column1.Name = "Records_Column1"
        Me.Records_Column1.ReadOnly = True
        Me.Records_Column1.Width = 50
        '
        'Records_Column2
        '
        DataGridViewCellStyle8.Format = "f"
        Me.Records_Column2.DefaultCellStyle = DataGridViewCellStyle8
        Me.Records_Column2.HeaderText = "ISBN"
        Me.Records_Column2.MaxInputLength = 20
        Me.Records_Column2.Name = "Records_Column2"
        Me.Records_Column2.ReadOnly = True
        Me.Records_Column2.Width = 130
        '
        'Records_Column3
        '
        Me.Records_Column3.HeaderText = "Copy"
        Me.Records_Column3.Name = "Records_Column3"
        Me.Records_Column3.ReadOnly = True
        Me.Records_Column3.Width = 50
        '
        'Records_Column32
        '
        Me.Records_Column32.HeaderText = "Type"
        Me.Records_Column32.Name = "Records_Column32"
        Me.Records_Column32.ReadOnly = True
        Me.Records_Column32.Width = 150
        '
        'Records_Column4
        '
        Me.Records_Column4.HeaderText = "Category"
        Me.Records_Column4.Name = "Records_Column4"
        Me.Records_Column4.ReadOnly = True
        Me.Records_Column4.Width = 150
        '
        'Records_Column5
        '
        Me.Records_Column5.HeaderText = "Status"
        Me.Records_Column5.Name = "Records_Column5"
        Me.Records_Column5.ReadOnly = True
        Me.Records_Column5.Width = 80
        '
        'Records_Column6
        '
        Me.Records_Column6.HeaderText = "Title"
        Me.Records_Column6.Name = "Records_Column6"
        Me.Records_Column6.ReadOnly = True
        Me.Records_Column6.Width = 350
        '
        'Records_Column7
        '
        Me.Records_Column7.HeaderText = "Author"
        Me.Records_Column7.Name = "Records_Column7"
        Me.Records_Column7.ReadOnly = True
        Me.Records_Column7.Width = 200
        '
        'Records_Column8
        '
        Me.Records_Column8.HeaderText = "Loaned By..."
        Me.Records_Column8.Name = "Records_Column8"
        Me.Records_Column8.ReadOnly = True
        Me.Records_Column8.Width = 200
        '
        'Records_Column9
        '
        Me.Records_Column9.HeaderText = "Loaned"
        Me.Records_Column9.Name = "Records_Column9"
        Me.Records_Column9.ReadOnly = True
        '
        'Records_Column10
        '
        Me.Records_Column10.HeaderText = "Due"
        Me.Records_Column10.Name = "Records_Column10"
        Me.Records_Column10.ReadOnly = True
        '
        'Records_Column11
        '
        Me.Records_Column11.HeaderText = "Loan(days)"
        Me.Records_Column11.Name = "Records_Column11"
        Me.Records_Column11.ReadOnly = True
        Me.Records_Column11.Width = 110
        '
        'Records_Column12
        '
        Me.Records_Column12.HeaderText = "Reserved"
        Me.Records_Column12.Name = "Records_Column12"
        Me.Records_Column12.ReadOnly = True
        '
        'Records_Column13
        '
        Me.Records_Column13.HeaderText = "Reserved Primary & Copies"
        Me.Records_Column13.Name = "Records_Column13"
        Me.Records_Column13.ReadOnly = True
        Me.Records_Column13.Width = 230
        '
        'Records_Column14
        '
        Me.Records_Column14.HeaderText = "Copies"
        Me.Records_Column14.Name = "Records_Column14"
        Me.Records_Column14.ReadOnly = True
        Me.Records_Column14.Width = 70
        '
        'Records_Column15
        '
        Me.Records_Column15.HeaderText = "Copies ID"
        Me.Records_Column15.Name = "Records_Column15"
        Me.Records_Column15.ReadOnly = True
        Me.Records_Column15.Width = 150
        '
        'Records_Column16
        '
        Me.Records_Column16.HeaderText = "Added"
        Me.Records_Column16.Name = "Records_Column16"
        Me.Records_Column16.ReadOnly = True
        '
        'Records_Column17
        '
        Me.Records_Column17.HeaderText = "Comments"
        Me.Records_Column17.Name = "Records_Column17"
        Me.Records_Column17.ReadOnly = True
        Me.Records_Column17.Width = 700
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
        Me.Preview_cover.Location = New System.Drawing.Point(549, 3)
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
        Me.Report_tree.Location = New System.Drawing.Point(9, 3)
        Me.Report_tree.Name = "Report_tree"
        Me.Report_tree.Size = New System.Drawing.Size(528, 561)
        Me.Report_tree.TabIndex = 24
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
        Me.Preview_Background.Location = New System.Drawing.Point(549, 3)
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
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Image = CType(resources.GetObject("ToolStripMenuItem6.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(219, 38)
        Me.ToolStripMenuItem6.Text = "Tutor"
        '
        'Library
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 691)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.Item_list)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Name = "Library"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Tag = "93"
        Me.Text = "Library Manager"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.setup_panel.ResumeLayout(False)
        Me.setup_panel.PerformLayout()
        Me.Stats_panel.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Asset_panel.ResumeLayout(False)
        Me.Asset_panel.PerformLayout()
        Me.Loan_panel.ResumeLayout(False)
        Me.Loan_panel.PerformLayout()
        CType(Me.Assets_for_loaning_n, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.Record_Panel.ResumeLayout(False)
        Me.Record_Panel.PerformLayout()
        CType(Me.record, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.Preview_cover.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Preview_Report, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Preview_Background, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
