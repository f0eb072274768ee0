<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Roster_View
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Roster_View))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton_Close = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripDropDownButton_Load = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripMenuItem_Load_All = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditDutiesToolStripMenuItem_Load_indiviudal = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_Options = New System.Windows.Forms.ToolStripButton()
        Me.btn_duplicates = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Filters = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Help = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.Project = New System.Windows.Forms.CheckedListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.to_date = New System.Windows.Forms.ListBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.start_date = New System.Windows.Forms.ListBox()
        Me.Find = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.substitute = New System.Windows.Forms.CheckBox()
        Me.teams = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.roster_Grid = New System.Windows.Forms.DataGridView()
        Me.Duty_list = New System.Windows.Forms.ListBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Current_Cell = New System.Windows.Forms.Label()
        Me.Roster_Cover = New System.Windows.Forms.Panel()
        Me.build_label = New System.Windows.Forms.Label()
        Me.Bar = New System.Windows.Forms.ProgressBar()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.roster_Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Roster_Cover.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton_Close, Me.ToolStripSeparator5, Me.ToolStripDropDownButton_Load, Me.ToolStripSeparator1, Me.btn_Options, Me.btn_duplicates, Me.ToolStripSeparator3, Me.ToolStripButton_Filters, Me.ToolStripSeparator2, Me.ToolStripButton_Help, Me.ToolStripLabel2, Me.ToolStripLabel1})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(990, 54)
        Me.ToolStrip1.TabIndex = 320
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
        'ToolStripDropDownButton_Load
        '
        Me.ToolStripDropDownButton_Load.AutoSize = False
        Me.ToolStripDropDownButton_Load.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_Load_All, Me.EditDutiesToolStripMenuItem_Load_indiviudal})
        Me.ToolStripDropDownButton_Load.Enabled = False
        Me.ToolStripDropDownButton_Load.Image = CType(resources.GetObject("ToolStripDropDownButton_Load.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton_Load.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton_Load.Name = "ToolStripDropDownButton_Load"
        Me.ToolStripDropDownButton_Load.ShowDropDownArrow = False
        Me.ToolStripDropDownButton_Load.Size = New System.Drawing.Size(65, 51)
        Me.ToolStripDropDownButton_Load.Text = "&Load"
        Me.ToolStripDropDownButton_Load.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripMenuItem_Load_All
        '
        Me.ToolStripMenuItem_Load_All.Image = CType(resources.GetObject("ToolStripMenuItem_Load_All.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem_Load_All.Name = "ToolStripMenuItem_Load_All"
        Me.ToolStripMenuItem_Load_All.Size = New System.Drawing.Size(171, 22)
        Me.ToolStripMenuItem_Load_All.Text = "Load in Everybody"
        '
        'EditDutiesToolStripMenuItem_Load_indiviudal
        '
        Me.EditDutiesToolStripMenuItem_Load_indiviudal.Image = CType(resources.GetObject("EditDutiesToolStripMenuItem_Load_indiviudal.Image"), System.Drawing.Image)
        Me.EditDutiesToolStripMenuItem_Load_indiviudal.Name = "EditDutiesToolStripMenuItem_Load_indiviudal"
        Me.EditDutiesToolStripMenuItem_Load_indiviudal.Size = New System.Drawing.Size(171, 22)
        Me.EditDutiesToolStripMenuItem_Load_indiviudal.Text = "Load in Individual"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 54)
        '
        'btn_Options
        '
        Me.btn_Options.AutoSize = False
        Me.btn_Options.Enabled = False
        Me.btn_Options.Image = CType(resources.GetObject("btn_Options.Image"), System.Drawing.Image)
        Me.btn_Options.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_Options.Name = "btn_Options"
        Me.btn_Options.Size = New System.Drawing.Size(58, 51)
        Me.btn_Options.Text = "&Options"
        Me.btn_Options.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btn_duplicates
        '
        Me.btn_duplicates.AutoSize = False
        Me.btn_duplicates.Enabled = False
        Me.btn_duplicates.Image = CType(resources.GetObject("btn_duplicates.Image"), System.Drawing.Image)
        Me.btn_duplicates.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_duplicates.Name = "btn_duplicates"
        Me.btn_duplicates.Size = New System.Drawing.Size(58, 51)
        Me.btn_duplicates.Text = "&Duplicates"
        Me.btn_duplicates.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripButton_Filters
        '
        Me.ToolStripButton_Filters.AutoSize = False
        Me.ToolStripButton_Filters.Enabled = False
        Me.ToolStripButton_Filters.Image = CType(resources.GetObject("ToolStripButton_Filters.Image"), System.Drawing.Image)
        Me.ToolStripButton_Filters.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Filters.Name = "ToolStripButton_Filters"
        Me.ToolStripButton_Filters.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Filters.Text = "&Filters"
        Me.ToolStripButton_Filters.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 54)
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
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.AutoSize = False
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(44, 51)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.AutoSize = False
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(213, 51)
        Me.ToolStripLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Project
        '
        Me.Project.CheckOnClick = True
        Me.Project.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Project.FormattingEnabled = True
        Me.Project.Location = New System.Drawing.Point(9, 77)
        Me.Project.Name = "Project"
        Me.Project.Size = New System.Drawing.Size(211, 89)
        Me.Project.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(358, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(25, 16)
        Me.Label2.TabIndex = 344
        Me.Label2.Text = "To"
        '
        'to_date
        '
        Me.to_date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.to_date.FormattingEnabled = True
        Me.to_date.ItemHeight = 16
        Me.to_date.Location = New System.Drawing.Point(361, 77)
        Me.to_date.Name = "to_date"
        Me.to_date.Size = New System.Drawing.Size(110, 84)
        Me.to_date.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(233, 58)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(39, 16)
        Me.Label4.TabIndex = 342
        Me.Label4.Text = "From"
        '
        'start_date
        '
        Me.start_date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.start_date.FormattingEnabled = True
        Me.start_date.ItemHeight = 16
        Me.start_date.Location = New System.Drawing.Point(236, 77)
        Me.start_date.Name = "start_date"
        Me.start_date.Size = New System.Drawing.Size(110, 84)
        Me.start_date.TabIndex = 1
        '
        'Find
        '
        Me.Find.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Find.Enabled = False
        Me.Find.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Find.FormattingEnabled = True
        Me.Find.Location = New System.Drawing.Point(582, 94)
        Me.Find.Name = "Find"
        Me.Find.Size = New System.Drawing.Size(313, 24)
        Me.Find.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Enabled = False
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(579, 75)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 16)
        Me.Label1.TabIndex = 346
        Me.Label1.Text = "Name To Highlight"
        '
        'substitute
        '
        Me.substitute.AutoSize = True
        Me.substitute.Checked = True
        Me.substitute.CheckState = System.Windows.Forms.CheckState.Checked
        Me.substitute.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.substitute.Location = New System.Drawing.Point(582, 52)
        Me.substitute.Name = "substitute"
        Me.substitute.Size = New System.Drawing.Size(146, 20)
        Me.substitute.TabIndex = 3
        Me.substitute.Text = "Allow Substitue Text"
        Me.substitute.UseVisualStyleBackColor = True
        '
        'teams
        '
        Me.teams.AutoSize = True
        Me.teams.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.teams.Location = New System.Drawing.Point(734, 52)
        Me.teams.Name = "teams"
        Me.teams.Size = New System.Drawing.Size(138, 20)
        Me.teams.TabIndex = 4
        Me.teams.Text = "Use Team Names"
        Me.teams.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 58)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(42, 16)
        Me.Label3.TabIndex = 349
        Me.Label3.Text = "Event"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Location = New System.Drawing.Point(9, 171)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(975, 3)
        Me.GroupBox1.TabIndex = 350
        Me.GroupBox1.TabStop = False
        '
        'roster_Grid
        '
        Me.roster_Grid.AllowUserToAddRows = False
        Me.roster_Grid.AllowUserToDeleteRows = False
        Me.roster_Grid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.roster_Grid.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.roster_Grid.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.roster_Grid.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.roster_Grid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.roster_Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.roster_Grid.DefaultCellStyle = DataGridViewCellStyle2
        Me.roster_Grid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.roster_Grid.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.roster_Grid.Location = New System.Drawing.Point(0, 179)
        Me.roster_Grid.MultiSelect = False
        Me.roster_Grid.Name = "roster_Grid"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.roster_Grid.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.roster_Grid.RowHeadersWidth = 100
        Me.roster_Grid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.roster_Grid.Size = New System.Drawing.Size(990, 478)
        Me.roster_Grid.TabIndex = 6
        '
        'Duty_list
        '
        Me.Duty_list.FormattingEnabled = True
        Me.Duty_list.Location = New System.Drawing.Point(931, 48)
        Me.Duty_list.Name = "Duty_list"
        Me.Duty_list.Size = New System.Drawing.Size(94, 82)
        Me.Duty_list.TabIndex = 352
        Me.Duty_list.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Enabled = False
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(488, 129)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(85, 16)
        Me.Label5.TabIndex = 353
        Me.Label5.Text = "Current Cell..."
        '
        'Current_Cell
        '
        Me.Current_Cell.Enabled = False
        Me.Current_Cell.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Current_Cell.ForeColor = System.Drawing.Color.Navy
        Me.Current_Cell.Location = New System.Drawing.Point(488, 145)
        Me.Current_Cell.Name = "Current_Cell"
        Me.Current_Cell.Size = New System.Drawing.Size(502, 16)
        Me.Current_Cell.TabIndex = 354
        '
        'Roster_Cover
        '
        Me.Roster_Cover.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Roster_Cover.BackColor = System.Drawing.Color.White
        Me.Roster_Cover.Controls.Add(Me.build_label)
        Me.Roster_Cover.Controls.Add(Me.Bar)
        Me.Roster_Cover.Location = New System.Drawing.Point(0, 178)
        Me.Roster_Cover.Name = "Roster_Cover"
        Me.Roster_Cover.Size = New System.Drawing.Size(990, 479)
        Me.Roster_Cover.TabIndex = 355
        '
        'build_label
        '
        Me.build_label.AutoSize = True
        Me.build_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.build_label.ForeColor = System.Drawing.Color.Navy
        Me.build_label.Location = New System.Drawing.Point(449, 136)
        Me.build_label.Name = "build_label"
        Me.build_label.Size = New System.Drawing.Size(99, 16)
        Me.build_label.TabIndex = 1
        Me.build_label.Text = "Building Roster"
        Me.build_label.Visible = False
        '
        'Bar
        '
        Me.Bar.Location = New System.Drawing.Point(315, 155)
        Me.Bar.Name = "Bar"
        Me.Bar.Size = New System.Drawing.Size(361, 10)
        Me.Bar.TabIndex = 0
        Me.Bar.Visible = False
        '
        'Roster_View
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(990, 656)
        Me.Controls.Add(Me.Roster_Cover)
        Me.Controls.Add(Me.Current_Cell)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Duty_list)
        Me.Controls.Add(Me.roster_Grid)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.teams)
        Me.Controls.Add(Me.substitute)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Find)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.to_date)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.start_date)
        Me.Controls.Add(Me.Project)
        Me.Controls.Add(Me.ToolStrip1)
        Me.MinimizeBox = False
        Me.Name = "Roster_View"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "173"
        Me.Text = "Roster View"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.roster_Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Roster_Cover.ResumeLayout(False)
        Me.Roster_Cover.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton_Close As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_Options As System.Windows.Forms.ToolStripButton
    Friend WithEvents btn_duplicates As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_Help As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripDropDownButton_Load As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripMenuItem_Load_All As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditDutiesToolStripMenuItem_Load_indiviudal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Project As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents to_date As System.Windows.Forms.ListBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents start_date As System.Windows.Forms.ListBox
    Friend WithEvents Find As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents substitute As System.Windows.Forms.CheckBox
    Friend WithEvents teams As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Private WithEvents roster_Grid As DataGridView
    Friend WithEvents ToolStripLabel1 As ToolStripLabel
    Friend WithEvents Duty_list As ListBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Current_Cell As Label
    Friend WithEvents ToolStripButton_Filters As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents Roster_Cover As Panel
    Friend WithEvents Bar As ProgressBar
    Friend WithEvents build_label As Label
End Class
