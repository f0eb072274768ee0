<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Editor_Play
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Editor_Play))
        Me.Child_list = New System.Windows.Forms.ListBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Status_list = New System.Windows.Forms.ListBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Group_list = New System.Windows.Forms.ListBox()
        Me.flexi_list = New System.Windows.Forms.DataGridView()
        Me.Date_C = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.where_c = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Adult_list = New System.Windows.Forms.ListBox()
        Me.Editor_Mode = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Family_Image = New System.Windows.Forms.PictureBox()
        Me.Individual_Image = New System.Windows.Forms.PictureBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton_Close = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_New = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_Quickdate = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_Scribble = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Update = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_Navigate = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Help = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_Manual = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_Registration = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Enter_Name = New System.Windows.Forms.TextBox()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        CType(Me.flexi_list, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Editor_Mode.SuspendLayout()
        CType(Me.Family_Image, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Individual_Image, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Child_list
        '
        Me.Child_list.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Child_list.FormattingEnabled = True
        Me.Child_list.ItemHeight = 16
        Me.Child_list.Location = New System.Drawing.Point(12, 398)
        Me.Child_list.Name = "Child_list"
        Me.Child_list.Size = New System.Drawing.Size(195, 164)
        Me.Child_list.TabIndex = 1
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(19, 251)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(113, 33)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "add data"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Status_list
        '
        Me.Status_list.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_list.FormattingEnabled = True
        Me.Status_list.ItemHeight = 16
        Me.Status_list.Location = New System.Drawing.Point(407, 160)
        Me.Status_list.Name = "Status_list"
        Me.Status_list.Size = New System.Drawing.Size(228, 324)
        Me.Status_list.TabIndex = 3
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(233, 388)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 23)
        Me.Button3.TabIndex = 4
        Me.Button3.Text = "up"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(213, 433)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(75, 23)
        Me.Button4.TabIndex = 5
        Me.Button4.Text = "down"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Group_list
        '
        Me.Group_list.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Group_list.FormattingEnabled = True
        Me.Group_list.ItemHeight = 16
        Me.Group_list.Location = New System.Drawing.Point(716, 160)
        Me.Group_list.Name = "Group_list"
        Me.Group_list.Size = New System.Drawing.Size(228, 324)
        Me.Group_list.TabIndex = 6
        '
        'flexi_list
        '
        Me.flexi_list.AllowUserToAddRows = False
        Me.flexi_list.AllowUserToDeleteRows = False
        Me.flexi_list.AllowUserToResizeColumns = False
        Me.flexi_list.AllowUserToResizeRows = False
        Me.flexi_list.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.flexi_list.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Date_C, Me.where_c})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.flexi_list.DefaultCellStyle = DataGridViewCellStyle1
        Me.flexi_list.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.flexi_list.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.flexi_list.Location = New System.Drawing.Point(407, 510)
        Me.flexi_list.MultiSelect = False
        Me.flexi_list.Name = "flexi_list"
        Me.flexi_list.ReadOnly = True
        Me.flexi_list.RowHeadersVisible = False
        Me.flexi_list.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.flexi_list.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.flexi_list.Size = New System.Drawing.Size(413, 163)
        Me.flexi_list.TabIndex = 7
        '
        'Date_C
        '
        Me.Date_C.DataPropertyName = "backup_date"
        DataGridViewCellStyle2.Format = "f"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.Date_C.DefaultCellStyle = DataGridViewCellStyle2
        Me.Date_C.HeaderText = "Date"
        Me.Date_C.Name = "Date_C"
        Me.Date_C.ReadOnly = True
        Me.Date_C.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.Date_C.Width = 300
        '
        'where_c
        '
        Me.where_c.DataPropertyName = "backup_where"
        Me.where_c.HeaderText = "Backup Sent To..."
        Me.where_c.Name = "where_c"
        Me.where_c.ReadOnly = True
        Me.where_c.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.where_c.Width = 1500
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(882, 523)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(92, 23)
        Me.Button1.TabIndex = 8
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(882, 578)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(92, 23)
        Me.Button5.TabIndex = 9
        Me.Button5.Text = "Button5"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(272, 559)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(75, 33)
        Me.Button6.TabIndex = 10
        Me.Button6.Text = "Button6"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Adult_list
        '
        Me.Adult_list.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Adult_list.FormattingEnabled = True
        Me.Adult_list.ItemHeight = 16
        Me.Adult_list.Location = New System.Drawing.Point(12, 336)
        Me.Adult_list.Name = "Adult_list"
        Me.Adult_list.Size = New System.Drawing.Size(195, 52)
        Me.Adult_list.TabIndex = 11
        '
        'Editor_Mode
        '
        Me.Editor_Mode.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Editor_Mode.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.Editor_Mode.Controls.Add(Me.TabPage1)
        Me.Editor_Mode.Controls.Add(Me.TabPage2)
        Me.Editor_Mode.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Editor_Mode.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Editor_Mode.ItemSize = New System.Drawing.Size(120, 40)
        Me.Editor_Mode.Location = New System.Drawing.Point(100, 24)
        Me.Editor_Mode.Multiline = True
        Me.Editor_Mode.Name = "Editor_Mode"
        Me.Editor_Mode.SelectedIndex = 0
        Me.Editor_Mode.Size = New System.Drawing.Size(125, 92)
        Me.Editor_Mode.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.Editor_Mode.TabIndex = 13
        '
        'TabPage1
        '
        Me.TabPage1.ImageIndex = 1
        Me.TabPage1.Location = New System.Drawing.Point(4, 87)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(117, 1)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Family Data"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Location = New System.Drawing.Point(4, 87)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(117, 1)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Individual Data"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Family_Image
        '
        Me.Family_Image.Image = CType(resources.GetObject("Family_Image.Image"), System.Drawing.Image)
        Me.Family_Image.Location = New System.Drawing.Point(6, 24)
        Me.Family_Image.Name = "Family_Image"
        Me.Family_Image.Size = New System.Drawing.Size(88, 83)
        Me.Family_Image.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Family_Image.TabIndex = 14
        Me.Family_Image.TabStop = False
        '
        'Individual_Image
        '
        Me.Individual_Image.Image = CType(resources.GetObject("Individual_Image.Image"), System.Drawing.Image)
        Me.Individual_Image.Location = New System.Drawing.Point(6, 24)
        Me.Individual_Image.Name = "Individual_Image"
        Me.Individual_Image.Size = New System.Drawing.Size(88, 83)
        Me.Individual_Image.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Individual_Image.TabIndex = 15
        Me.Individual_Image.TabStop = False
        Me.Individual_Image.Visible = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton_Close, Me.ToolStripSeparator1, Me.ToolStripButton_New, Me.ToolStripButton_Quickdate, Me.ToolStripButton_Scribble, Me.ToolStripSeparator2, Me.ToolStripButton_Update, Me.ToolStripButton_Navigate, Me.ToolStripButton1, Me.ToolStripSeparator3, Me.ToolStripButton_Help, Me.ToolStripButton_Manual, Me.ToolStripButton_Registration, Me.ToolStripSeparator4, Me.ToolStripButton2, Me.ToolStripButton3, Me.ToolStripButton4, Me.ToolStripSeparator5, Me.ToolStripButton5, Me.ToolStripButton6})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(990, 54)
        Me.ToolStrip1.TabIndex = 16
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton_Close
        '
        Me.ToolStripButton_Close.AutoSize = False
        Me.ToolStripButton_Close.Image = CType(resources.GetObject("ToolStripButton_Close.Image"), System.Drawing.Image)
        Me.ToolStripButton_Close.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Close.Name = "ToolStripButton_Close"
        Me.ToolStripButton_Close.Size = New System.Drawing.Size(50, 51)
        Me.ToolStripButton_Close.Text = "Close"
        Me.ToolStripButton_Close.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripButton_New
        '
        Me.ToolStripButton_New.AutoSize = False
        Me.ToolStripButton_New.Image = CType(resources.GetObject("ToolStripButton_New.Image"), System.Drawing.Image)
        Me.ToolStripButton_New.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_New.Name = "ToolStripButton_New"
        Me.ToolStripButton_New.Size = New System.Drawing.Size(50, 51)
        Me.ToolStripButton_New.Text = "New"
        Me.ToolStripButton_New.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton_Quickdate
        '
        Me.ToolStripButton_Quickdate.AutoSize = False
        Me.ToolStripButton_Quickdate.Image = CType(resources.GetObject("ToolStripButton_Quickdate.Image"), System.Drawing.Image)
        Me.ToolStripButton_Quickdate.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Quickdate.Name = "ToolStripButton_Quickdate"
        Me.ToolStripButton_Quickdate.Size = New System.Drawing.Size(50, 51)
        Me.ToolStripButton_Quickdate.Text = "Save"
        Me.ToolStripButton_Quickdate.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton_Scribble
        '
        Me.ToolStripButton_Scribble.Image = CType(resources.GetObject("ToolStripButton_Scribble.Image"), System.Drawing.Image)
        Me.ToolStripButton_Scribble.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Scribble.Name = "ToolStripButton_Scribble"
        Me.ToolStripButton_Scribble.Size = New System.Drawing.Size(44, 51)
        Me.ToolStripButton_Scribble.Text = "Delete"
        Me.ToolStripButton_Scribble.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripButton_Update
        '
        Me.ToolStripButton_Update.AutoSize = False
        Me.ToolStripButton_Update.Image = CType(resources.GetObject("ToolStripButton_Update.Image"), System.Drawing.Image)
        Me.ToolStripButton_Update.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Update.Name = "ToolStripButton_Update"
        Me.ToolStripButton_Update.Size = New System.Drawing.Size(50, 51)
        Me.ToolStripButton_Update.Text = "Previous"
        Me.ToolStripButton_Update.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton_Navigate
        '
        Me.ToolStripButton_Navigate.AutoSize = False
        Me.ToolStripButton_Navigate.Image = CType(resources.GetObject("ToolStripButton_Navigate.Image"), System.Drawing.Image)
        Me.ToolStripButton_Navigate.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Navigate.Name = "ToolStripButton_Navigate"
        Me.ToolStripButton_Navigate.Size = New System.Drawing.Size(50, 51)
        Me.ToolStripButton_Navigate.Text = "Find"
        Me.ToolStripButton_Navigate.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.AutoSize = False
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(50, 51)
        Me.ToolStripButton1.Tag = ""
        Me.ToolStripButton1.Text = "Next"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripButton_Help
        '
        Me.ToolStripButton_Help.AutoSize = False
        Me.ToolStripButton_Help.Image = CType(resources.GetObject("ToolStripButton_Help.Image"), System.Drawing.Image)
        Me.ToolStripButton_Help.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Help.Name = "ToolStripButton_Help"
        Me.ToolStripButton_Help.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Help.Text = "Notes"
        Me.ToolStripButton_Help.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton_Manual
        '
        Me.ToolStripButton_Manual.AutoSize = False
        Me.ToolStripButton_Manual.Image = CType(resources.GetObject("ToolStripButton_Manual.Image"), System.Drawing.Image)
        Me.ToolStripButton_Manual.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Manual.Name = "ToolStripButton_Manual"
        Me.ToolStripButton_Manual.Size = New System.Drawing.Size(50, 51)
        Me.ToolStripButton_Manual.Text = "Portrait"
        Me.ToolStripButton_Manual.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton_Registration
        '
        Me.ToolStripButton_Registration.AutoSize = False
        Me.ToolStripButton_Registration.Image = CType(resources.GetObject("ToolStripButton_Registration.Image"), System.Drawing.Image)
        Me.ToolStripButton_Registration.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Registration.Name = "ToolStripButton_Registration"
        Me.ToolStripButton_Registration.Size = New System.Drawing.Size(74, 51)
        Me.ToolStripButton_Registration.Text = "Library"
        Me.ToolStripButton_Registration.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(36, 51)
        Me.ToolStripButton2.Text = "SMS"
        Me.ToolStripButton2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(40, 51)
        Me.ToolStripButton3.Text = "Email"
        Me.ToolStripButton3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.Image = CType(resources.GetObject("ToolStripButton4.Image"), System.Drawing.Image)
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(36, 51)
        Me.ToolStripButton4.Text = "Map"
        Me.ToolStripButton4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.Image = CType(resources.GetObject("ToolStripButton5.Image"), System.Drawing.Image)
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton5.Text = "Navigate"
        Me.ToolStripButton5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.Image = CType(resources.GetObject("ToolStripButton6.Image"), System.Drawing.Image)
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(36, 51)
        Me.ToolStripButton6.Text = "Help"
        Me.ToolStripButton6.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Family_Image)
        Me.GroupBox1.Controls.Add(Me.Individual_Image)
        Me.GroupBox1.Controls.Add(Me.Editor_Mode)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 57)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(238, 122)
        Me.GroupBox1.TabIndex = 17
        Me.GroupBox1.TabStop = False
        '
        'Enter_Name
        '
        Me.Enter_Name.Location = New System.Drawing.Point(12, 310)
        Me.Enter_Name.MaxLength = 30
        Me.Enter_Name.Name = "Enter_Name"
        Me.Enter_Name.Size = New System.Drawing.Size(194, 20)
        Me.Enter_Name.TabIndex = 18
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(234, 239)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(113, 33)
        Me.Button7.TabIndex = 19
        Me.Button7.Text = "Edit data"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(485, 105)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(123, 34)
        Me.Button8.TabIndex = 20
        Me.Button8.Text = "Button8"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Editor_Play
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(990, 690)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Enter_Name)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Adult_list)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.flexi_list)
        Me.Controls.Add(Me.Group_list)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Status_list)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Child_list)
        Me.Name = "Editor_Play"
        Me.Text = "Form1"
        CType(Me.flexi_list, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Editor_Mode.ResumeLayout(False)
        CType(Me.Family_Image, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Individual_Image, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Child_list As System.Windows.Forms.ListBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Status_list As System.Windows.Forms.ListBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Group_list As System.Windows.Forms.ListBox
    Private WithEvents flexi_list As System.Windows.Forms.DataGridView
    Friend WithEvents Date_C As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents where_c As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Adult_list As System.Windows.Forms.ListBox
    Friend WithEvents Editor_Mode As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Family_Image As System.Windows.Forms.PictureBox
    Friend WithEvents Individual_Image As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton_Close As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_New As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton_Quickdate As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton_Scribble As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_Update As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton_Navigate As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_Help As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton_Manual As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton_Registration As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Enter_Name As System.Windows.Forms.TextBox
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button

End Class
