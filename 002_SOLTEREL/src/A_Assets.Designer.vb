<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class A_Assets
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(A_Assets))
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton_Close = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Load = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_process = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_format = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Add = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_Edit = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripDropTaging = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripButton_Delete = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Compliance = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripButton_Depreciation = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripButton_Group = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Stocktake = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_Alerts = New System.Windows.Forms.ToolStripButton()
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
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Record_Panel = New System.Windows.Forms.Panel()
        Me.Tag_Amount = New System.Windows.Forms.Label()
        Me.Image_Info = New System.Windows.Forms.Label()
        Me.Preview_image = New System.Windows.Forms.PictureBox()
        Me.Record = New System.Windows.Forms.DataGridView()
        Me.Column1_check = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Records_Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Image = New System.Windows.Forms.DataGridViewImageColumn()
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
        Me.btn_untag = New System.Windows.Forms.Button()
        Me.btn_tag = New System.Windows.Forms.Button()
        Me.Label_Asset = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Preview_cover = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Report_tree = New System.Windows.Forms.TreeView()
        Me.Preview_Report = New System.Windows.Forms.PictureBox()
        Me.Preview_Background = New System.Windows.Forms.PictureBox()
        Me.ToolStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.Record_Panel.SuspendLayout()
        CType(Me.Preview_image, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Record, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton_Close, Me.ToolStripSeparator2, Me.ToolStripLabel1, Me.ToolStripSeparator5, Me.ToolStripButton_Load, Me.ToolStripButton_process, Me.ToolStripButton_format, Me.ToolStripSeparator4, Me.ToolStripButton_Add, Me.ToolStripButton_Edit, Me.ToolStripSeparator7, Me.ToolStripDropTaging, Me.ToolStripSeparator1, Me.ToolStripButton_Stocktake, Me.ToolStripButton_Alerts, Me.ToolStripSeparator3, Me.ToolStripDropDownButton_Toolbox, Me.ToolStripButton_Help})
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
        Me.ToolStripLabel1.Size = New System.Drawing.Size(153, 51)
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
        'ToolStripButton_Add
        '
        Me.ToolStripButton_Add.AutoSize = False
        Me.ToolStripButton_Add.Image = CType(resources.GetObject("ToolStripButton_Add.Image"), System.Drawing.Image)
        Me.ToolStripButton_Add.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Add.Name = "ToolStripButton_Add"
        Me.ToolStripButton_Add.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Add.Text = "&Add"
        Me.ToolStripButton_Add.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton_Edit
        '
        Me.ToolStripButton_Edit.AutoSize = False
        Me.ToolStripButton_Edit.Enabled = False
        Me.ToolStripButton_Edit.Image = CType(resources.GetObject("ToolStripButton_Edit.Image"), System.Drawing.Image)
        Me.ToolStripButton_Edit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Edit.Name = "ToolStripButton_Edit"
        Me.ToolStripButton_Edit.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Edit.Text = "&View/Edit"
        Me.ToolStripButton_Edit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripDropTaging
        '
        Me.ToolStripDropTaging.AutoSize = False
        Me.ToolStripDropTaging.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton_Delete, Me.ToolStripSeparator8, Me.ToolStripButton_Compliance, Me.ToolStripButton_Depreciation, Me.ToolStripButton_Group})
        Me.ToolStripDropTaging.Enabled = False
        Me.ToolStripDropTaging.Image = CType(resources.GetObject("ToolStripDropTaging.Image"), System.Drawing.Image)
        Me.ToolStripDropTaging.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropTaging.Name = "ToolStripDropTaging"
        Me.ToolStripDropTaging.ShowDropDownArrow = False
        Me.ToolStripDropTaging.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripDropTaging.Text = "Tagging"
        Me.ToolStripDropTaging.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton_Delete
        '
        Me.ToolStripButton_Delete.Enabled = False
        Me.ToolStripButton_Delete.Image = CType(resources.GetObject("ToolStripButton_Delete.Image"), System.Drawing.Image)
        Me.ToolStripButton_Delete.Name = "ToolStripButton_Delete"
        Me.ToolStripButton_Delete.Size = New System.Drawing.Size(138, 22)
        Me.ToolStripButton_Delete.Text = "Delete"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(135, 6)
        '
        'ToolStripButton_Compliance
        '
        Me.ToolStripButton_Compliance.Enabled = False
        Me.ToolStripButton_Compliance.Image = CType(resources.GetObject("ToolStripButton_Compliance.Image"), System.Drawing.Image)
        Me.ToolStripButton_Compliance.Name = "ToolStripButton_Compliance"
        Me.ToolStripButton_Compliance.Size = New System.Drawing.Size(138, 22)
        Me.ToolStripButton_Compliance.Text = "Compliance"
        '
        'ToolStripButton_Depreciation
        '
        Me.ToolStripButton_Depreciation.Enabled = False
        Me.ToolStripButton_Depreciation.Image = CType(resources.GetObject("ToolStripButton_Depreciation.Image"), System.Drawing.Image)
        Me.ToolStripButton_Depreciation.Name = "ToolStripButton_Depreciation"
        Me.ToolStripButton_Depreciation.Size = New System.Drawing.Size(138, 22)
        Me.ToolStripButton_Depreciation.Text = "Depreciate"
        '
        'ToolStripButton_Group
        '
        Me.ToolStripButton_Group.Enabled = False
        Me.ToolStripButton_Group.Image = CType(resources.GetObject("ToolStripButton_Group.Image"), System.Drawing.Image)
        Me.ToolStripButton_Group.Name = "ToolStripButton_Group"
        Me.ToolStripButton_Group.Size = New System.Drawing.Size(138, 22)
        Me.ToolStripButton_Group.Text = "Data"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripButton_Stocktake
        '
        Me.ToolStripButton_Stocktake.AutoSize = False
        Me.ToolStripButton_Stocktake.Image = CType(resources.GetObject("ToolStripButton_Stocktake.Image"), System.Drawing.Image)
        Me.ToolStripButton_Stocktake.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Stocktake.Name = "ToolStripButton_Stocktake"
        Me.ToolStripButton_Stocktake.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Stocktake.Text = "Stoc&ktake"
        Me.ToolStripButton_Stocktake.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton_Alerts
        '
        Me.ToolStripButton_Alerts.AutoSize = False
        Me.ToolStripButton_Alerts.Image = CType(resources.GetObject("ToolStripButton_Alerts.Image"), System.Drawing.Image)
        Me.ToolStripButton_Alerts.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Alerts.Name = "ToolStripButton_Alerts"
        Me.ToolStripButton_Alerts.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Alerts.Text = "Alert&s"
        Me.ToolStripButton_Alerts.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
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
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Image = CType(resources.GetObject("ToolStripMenuItem6.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(219, 38)
        Me.ToolStripMenuItem6.Text = "Tutor"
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
        Me.Item_list.Location = New System.Drawing.Point(74, 35)
        Me.Item_list.Name = "Item_list"
        Me.Item_list.Size = New System.Drawing.Size(151, 34)
        Me.Item_list.TabIndex = 65
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'TabControl
        '
        Me.TabControl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl.Appearance = System.Windows.Forms.TabAppearance.Buttons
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
        Me.TabControl.TabIndex = 66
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
        Me.Record_Panel.Controls.Add(Me.Tag_Amount)
        Me.Record_Panel.Controls.Add(Me.Image_Info)
        Me.Record_Panel.Controls.Add(Me.Preview_image)
        Me.Record_Panel.Controls.Add(Me.Record)
        Me.Record_Panel.Controls.Add(Me.btn_untag)
        Me.Record_Panel.Controls.Add(Me.btn_tag)
        Me.Record_Panel.Controls.Add(Me.Label_Asset)
        Me.Record_Panel.Controls.Add(Me.Label2)
        Me.Record_Panel.Location = New System.Drawing.Point(3, 2)
        Me.Record_Panel.Name = "Record_Panel"
        Me.Record_Panel.Size = New System.Drawing.Size(1000, 576)
        Me.Record_Panel.TabIndex = 65
        '
        'Tag_Amount
        '
        Me.Tag_Amount.AutoSize = True
        Me.Tag_Amount.Location = New System.Drawing.Point(292, 237)
        Me.Tag_Amount.Name = "Tag_Amount"
        Me.Tag_Amount.Size = New System.Drawing.Size(13, 13)
        Me.Tag_Amount.TabIndex = 182
        Me.Tag_Amount.Text = "0"
        Me.Tag_Amount.Visible = False
        '
        'Image_Info
        '
        Me.Image_Info.AutoSize = True
        Me.Image_Info.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Image_Info.Location = New System.Drawing.Point(463, 11)
        Me.Image_Info.Name = "Image_Info"
        Me.Image_Info.Size = New System.Drawing.Size(238, 16)
        Me.Image_Info.TabIndex = 181
        Me.Image_Info.Text = "Double click on Image to View/Change"
        Me.Image_Info.Visible = False
        '
        'Preview_image
        '
        Me.Preview_image.Location = New System.Drawing.Point(36, 63)
        Me.Preview_image.Name = "Preview_image"
        Me.Preview_image.Size = New System.Drawing.Size(75, 75)
        Me.Preview_image.TabIndex = 180
        Me.Preview_image.TabStop = False
        Me.Preview_image.Visible = False
        '
        'Record
        '
        Me.Record.AllowUserToAddRows = False
        Me.Record.AllowUserToDeleteRows = False
        Me.Record.AllowUserToResizeRows = False
        Me.Record.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Record.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle35.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle35.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle35.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle35.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle35.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Record.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle35
        Me.Record.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Record.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1_check, Me.Records_Column1, Me.Image, Me.Records_Column2, Me.Records_Column3, Me.Records_Column32, Me.Records_Column4, Me.Records_Column5, Me.Records_Column6, Me.Records_Column7, Me.Records_Column8, Me.Records_Column9, Me.Records_Column10, Me.Records_Column11, Me.Records_Column12, Me.Records_Column13})
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle36.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle36.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle36.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle36.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle36.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Record.DefaultCellStyle = DataGridViewCellStyle36
        Me.Record.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Record.Enabled = False
        Me.Record.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.Record.Location = New System.Drawing.Point(0, 33)
        Me.Record.MultiSelect = False
        Me.Record.Name = "Record"
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle37.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle37.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle37.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle37.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle37.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Record.RowHeadersDefaultCellStyle = DataGridViewCellStyle37
        Me.Record.RowHeadersVisible = False
        Me.Record.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Record.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Record.Size = New System.Drawing.Size(993, 533)
        Me.Record.TabIndex = 0
        '
        'Column1_check
        '
        Me.Column1_check.Frozen = True
        Me.Column1_check.HeaderText = "Tag"
        Me.Column1_check.Name = "Column1_check"
        Me.Column1_check.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Column1_check.Width = 35
        '
        'Records_Column1
        '
        Me.Records_Column1.DataPropertyName = "backup_date"
        Me.Records_Column1.Frozen = True
        Me.Records_Column1.HeaderText = "ID"
        Me.Records_Column1.MaxInputLength = 10
        Me.Records_Column1.Name = "Records_Column1"
        Me.Records_Column1.ReadOnly = True
        Me.Records_Column1.Visible = False
        Me.Records_Column1.Width = 50
        '
        'Image
        '
        Me.Image.Frozen = True
        Me.Image.HeaderText = "Image"
        Me.Image.Name = "Image"
        Me.Image.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Image.Width = 50
        '
        'Records_Column2
        '
        DataGridViewCellStyle38.Format = "f"
        Me.Records_Column2.DefaultCellStyle = DataGridViewCellStyle38
        Me.Records_Column2.Frozen = True
        Me.Records_Column2.HeaderText = "Asset"
        Me.Records_Column2.MaxInputLength = 20
        Me.Records_Column2.Name = "Records_Column2"
        Me.Records_Column2.ReadOnly = True
        Me.Records_Column2.Width = 300
        '
        'Records_Column3
        '
        Me.Records_Column3.HeaderText = "Category"
        Me.Records_Column3.Name = "Records_Column3"
        Me.Records_Column3.ReadOnly = True
        Me.Records_Column3.Width = 200
        '
        'Records_Column32
        '
        Me.Records_Column32.HeaderText = "Status"
        Me.Records_Column32.Name = "Records_Column32"
        Me.Records_Column32.ReadOnly = True
        Me.Records_Column32.Width = 200
        '
        'Records_Column4
        '
        Me.Records_Column4.HeaderText = "Location"
        Me.Records_Column4.Name = "Records_Column4"
        Me.Records_Column4.ReadOnly = True
        Me.Records_Column4.Width = 200
        '
        'Records_Column5
        '
        Me.Records_Column5.HeaderText = "Used By"
        Me.Records_Column5.Name = "Records_Column5"
        Me.Records_Column5.ReadOnly = True
        Me.Records_Column5.Width = 250
        '
        'Records_Column6
        '
        Me.Records_Column6.HeaderText = "Asset Tag"
        Me.Records_Column6.Name = "Records_Column6"
        Me.Records_Column6.ReadOnly = True
        Me.Records_Column6.Width = 120
        '
        'Records_Column7
        '
        Me.Records_Column7.HeaderText = "Serial #"
        Me.Records_Column7.Name = "Records_Column7"
        Me.Records_Column7.ReadOnly = True
        Me.Records_Column7.Width = 120
        '
        'Records_Column8
        '
        Me.Records_Column8.HeaderText = "Value"
        Me.Records_Column8.Name = "Records_Column8"
        Me.Records_Column8.ReadOnly = True
        '
        'Records_Column9
        '
        Me.Records_Column9.HeaderText = "Added"
        Me.Records_Column9.Name = "Records_Column9"
        Me.Records_Column9.ReadOnly = True
        '
        'Records_Column10
        '
        Me.Records_Column10.HeaderText = "Acquisition"
        Me.Records_Column10.Name = "Records_Column10"
        Me.Records_Column10.ReadOnly = True
        '
        'Records_Column11
        '
        Me.Records_Column11.HeaderText = "Warranty"
        Me.Records_Column11.Name = "Records_Column11"
        Me.Records_Column11.ReadOnly = True
        '
        'Records_Column12
        '
        Me.Records_Column12.HeaderText = "Compliance"
        Me.Records_Column12.Name = "Records_Column12"
        Me.Records_Column12.ReadOnly = True
        '
        'Records_Column13
        '
        Me.Records_Column13.HeaderText = "Notes"
        Me.Records_Column13.Name = "Records_Column13"
        Me.Records_Column13.ReadOnly = True
        Me.Records_Column13.Width = 2000
        '
        'btn_untag
        '
        Me.btn_untag.Enabled = False
        Me.btn_untag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_untag.Image = CType(resources.GetObject("btn_untag.Image"), System.Drawing.Image)
        Me.btn_untag.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_untag.Location = New System.Drawing.Point(26, 3)
        Me.btn_untag.Name = "btn_untag"
        Me.btn_untag.Size = New System.Drawing.Size(24, 24)
        Me.btn_untag.TabIndex = 2
        Me.btn_untag.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_untag.UseVisualStyleBackColor = True
        '
        'btn_tag
        '
        Me.btn_tag.Enabled = False
        Me.btn_tag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_tag.Image = CType(resources.GetObject("btn_tag.Image"), System.Drawing.Image)
        Me.btn_tag.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_tag.Location = New System.Drawing.Point(3, 3)
        Me.btn_tag.Name = "btn_tag"
        Me.btn_tag.Size = New System.Drawing.Size(24, 24)
        Me.btn_tag.TabIndex = 1
        Me.btn_tag.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_tag.UseVisualStyleBackColor = True
        '
        'Label_Asset
        '
        Me.Label_Asset.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Asset.Enabled = False
        Me.Label_Asset.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Asset.Location = New System.Drawing.Point(705, 11)
        Me.Label_Asset.Name = "Label_Asset"
        Me.Label_Asset.Size = New System.Drawing.Size(284, 16)
        Me.Label_Asset.TabIndex = 77
        Me.Label_Asset.Text = "Total value of loaded Assets $0.00"
        Me.Label_Asset.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Enabled = False
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(56, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(325, 16)
        Me.Label2.TabIndex = 66
        Me.Label2.Text = "To sort by column click on the appropriate header title"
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
        'A_Assets
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 691)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.Item_list)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Name = "A_Assets"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Tag = "300"
        Me.Text = "Asset Manager"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.Record_Panel.ResumeLayout(False)
        Me.Record_Panel.PerformLayout()
        CType(Me.Preview_image, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Record, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.Preview_cover.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Preview_Report, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Preview_Background, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents ToolStripButton_Close As ToolStripButton
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents ToolStripButton_Load As ToolStripButton
    Friend WithEvents ToolStripButton_process As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents ToolStripDropDownButton_Toolbox As ToolStripDropDownButton
    Friend WithEvents ToolStripMenuItem_Family As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_Groups As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_QuickDate As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As ToolStripSeparator
    Friend WithEvents ToolStripMenuItem_Scribble As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As ToolStripSeparator
    Friend WithEvents ToolStripMenuItem_Manual As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As ToolStripSeparator
    Friend WithEvents ToolStripMenuItem_Navigate As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_Exit As ToolStripMenuItem
    Friend WithEvents ToolStripButton_Help As ToolStripButton
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents FileToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents HelpContentsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents HelpIndexToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FenviVioManualToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator13 As ToolStripSeparator
    Friend WithEvents AboutFenviVioToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripLabel1 As ToolStripLabel
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents Item_list As ListBox
    Friend WithEvents ToolStripButton_Alerts As ToolStripButton
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents Getting_Started_Menu As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As ToolStripSeparator
    Friend WithEvents ToolStripMenuItem6 As ToolStripMenuItem
    Friend WithEvents TabControl As TabControl
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents Record_Panel As Panel
    Friend WithEvents Label2 As Label
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents Preview_cover As Panel
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Report_tree As TreeView
    Friend WithEvents Preview_Report As PictureBox
    Friend WithEvents Preview_Background As PictureBox
    Friend WithEvents Label_Asset As Label
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents ToolStripButton_Add As ToolStripButton
    Friend WithEvents ToolStripButton_Edit As ToolStripButton
    Friend WithEvents ToolStripSeparator7 As ToolStripSeparator
    Friend WithEvents btn_untag As Button
    Friend WithEvents btn_tag As Button
    Public WithEvents Record As DataGridView
    Friend WithEvents ToolStripButton_format As ToolStripButton
    Friend WithEvents ToolStripButton_Stocktake As ToolStripButton
    Friend WithEvents Preview_image As PictureBox
    Friend WithEvents ToolStripDropTaging As ToolStripDropDownButton
    Friend WithEvents ToolStripButton_Compliance As ToolStripMenuItem
    Friend WithEvents ToolStripButton_Depreciation As ToolStripMenuItem
    Friend WithEvents ToolStripButton_Group As ToolStripMenuItem
    Friend WithEvents Image_Info As Label
    Friend WithEvents Column1_check As DataGridViewCheckBoxColumn
    Friend WithEvents Records_Column1 As DataGridViewTextBoxColumn
    Friend WithEvents Image As DataGridViewImageColumn
    Friend WithEvents Records_Column2 As DataGridViewTextBoxColumn
    Friend WithEvents Records_Column3 As DataGridViewTextBoxColumn
    Friend WithEvents Records_Column32 As DataGridViewTextBoxColumn
    Friend WithEvents Records_Column4 As DataGridViewTextBoxColumn
    Friend WithEvents Records_Column5 As DataGridViewTextBoxColumn
    Friend WithEvents Records_Column6 As DataGridViewTextBoxColumn
    Friend WithEvents Records_Column7 As DataGridViewTextBoxColumn
    Friend WithEvents Records_Column8 As DataGridViewTextBoxColumn
    Friend WithEvents Records_Column9 As DataGridViewTextBoxColumn
    Friend WithEvents Records_Column10 As DataGridViewTextBoxColumn
    Friend WithEvents Records_Column11 As DataGridViewTextBoxColumn
    Friend WithEvents Records_Column12 As DataGridViewTextBoxColumn
    Friend WithEvents Records_Column13 As DataGridViewTextBoxColumn
    Friend WithEvents Tag_Amount As Label
    Friend WithEvents ToolStripButton_Delete As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As ToolStripSeparator
End Class
