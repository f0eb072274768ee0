Partial Class B_Flexible_Sms_Control
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(B_Flexible_Sms_Control))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.btn_untag = New System.Windows.Forms.Button()
        Me.btn_tag = New System.Windows.Forms.Button()
        Me.No_Phone_number = New System.Windows.Forms.CheckBox()
        Me.btn_List = New System.Windows.Forms.Button()
        Me.Tag_Amount = New System.Windows.Forms.Label()
        Me.Tag_label = New System.Windows.Forms.Label()
        Me.Sms_List = New System.Windows.Forms.DataGridView()
        Me.btn_edit = New System.Windows.Forms.Button()
        Me.manual_group = New System.Windows.Forms.GroupBox()
        Me.Other_Surname = New System.Windows.Forms.CheckBox()
        Me.Hidden_Sms = New System.Windows.Forms.CheckBox()
        Me.btn_down = New System.Windows.Forms.Button()
        Me.btn_up = New System.Windows.Forms.Button()
        Me.Order = New System.Windows.Forms.CheckedListBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Return_Id = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.btn_account = New System.Windows.Forms.Button()
        Me.Label_cost_per_txt = New System.Windows.Forms.Label()
        Me.Label_Txt_available = New System.Windows.Forms.Label()
        Me.Label_Available_Credit = New System.Windows.Forms.Label()
        Me.Label_label_cost = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.connection_established = New System.Windows.Forms.Label()
        Me.No_Connection = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btn_Daylight = New System.Windows.Forms.Button()
        Me.Schedule_Pick_Time = New System.Windows.Forms.DateTimePicker()
        Me.Schedule_Pick_Date = New System.Windows.Forms.DateTimePicker()
        Me.Schedule = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label_total_txt_To_send = New System.Windows.Forms.Label()
        Me.Label_tracking_txt_To_send = New System.Windows.Forms.Label()
        Me.Label_people_txt_To_send = New System.Windows.Forms.Label()
        Me.Label_people_cost = New System.Windows.Forms.Label()
        Me.Label_tag_cost = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.label_Tagged_txt = New System.Windows.Forms.Label()
        Me.label_Tracking_txt = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.label_Total_tag_txt = New System.Windows.Forms.Label()
        Me.label_Total_Cost = New System.Windows.Forms.Label()
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape5 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape4 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.label_Txt = New System.Windows.Forms.Label()
        Me.label_label_Txt = New System.Windows.Forms.Label()
        Me.Label_Characters = New System.Windows.Forms.Label()
        Me.Label_Label_Characters = New System.Windows.Forms.Label()
        Me.Error_Label = New System.Windows.Forms.Label()
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton_Given = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_Surname = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton1_Clear = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripDropDownButton2 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.Speller_Switch = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditUserDictionaryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton1_save = New System.Windows.Forms.ToolStripDropDownButton()
        Me.Tool_Save_Record = New System.Windows.Forms.ToolStripMenuItem()
        Me.Tool_Save_As = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripButton2_retrieve = New System.Windows.Forms.ToolStripButton()
        Me.Sms_Text = New TXTextControl.TextControl()
        Me.ContextMenu_Clipboard = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Context_Cut = New System.Windows.Forms.ToolStripMenuItem()
        Me.Context_Copy = New System.Windows.Forms.ToolStripMenuItem()
        Me.Context_Paste = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.Context_Undo = New System.Windows.Forms.ToolStripMenuItem()
        Me.Context_Redo = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.Context_Search = New System.Windows.Forms.ToolStripMenuItem()
        Me.Item_list = New System.Windows.Forms.ListBox()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton_Close = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.Create_and_Send = New System.Windows.Forms.ToolStripMenuItem()
        Me.Create_only = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Load = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton1_tracking = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_Queue = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton1_achive = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Help = New System.Windows.Forms.ToolStripButton()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.Sms_List, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.manual_group.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.ToolStrip3.SuspendLayout()
        Me.ContextMenu_Clipboard.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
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
        Me.TabControl.Location = New System.Drawing.Point(0, 64)
        Me.TabControl.Multiline = True
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(940, 553)
        Me.TabControl.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl.TabIndex = 34
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.btn_untag)
        Me.TabPage1.Controls.Add(Me.btn_tag)
        Me.TabPage1.Controls.Add(Me.No_Phone_number)
        Me.TabPage1.Controls.Add(Me.btn_List)
        Me.TabPage1.Controls.Add(Me.Tag_Amount)
        Me.TabPage1.Controls.Add(Me.Tag_label)
        Me.TabPage1.Controls.Add(Me.Sms_List)
        Me.TabPage1.Controls.Add(Me.btn_edit)
        Me.TabPage1.Controls.Add(Me.manual_group)
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(932, 525)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Collect"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'btn_untag
        '
        Me.btn_untag.Enabled = False
        Me.btn_untag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_untag.Image = CType(resources.GetObject("btn_untag.Image"), System.Drawing.Image)
        Me.btn_untag.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_untag.Location = New System.Drawing.Point(901, 115)
        Me.btn_untag.Name = "btn_untag"
        Me.btn_untag.Size = New System.Drawing.Size(24, 24)
        Me.btn_untag.TabIndex = 10
        Me.btn_untag.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_untag.UseVisualStyleBackColor = True
        '
        'btn_tag
        '
        Me.btn_tag.Enabled = False
        Me.btn_tag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_tag.Image = CType(resources.GetObject("btn_tag.Image"), System.Drawing.Image)
        Me.btn_tag.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_tag.Location = New System.Drawing.Point(878, 115)
        Me.btn_tag.Name = "btn_tag"
        Me.btn_tag.Size = New System.Drawing.Size(24, 24)
        Me.btn_tag.TabIndex = 9
        Me.btn_tag.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_tag.UseVisualStyleBackColor = True
        '
        'No_Phone_number
        '
        Me.No_Phone_number.AutoSize = True
        Me.No_Phone_number.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.No_Phone_number.Location = New System.Drawing.Point(427, 61)
        Me.No_Phone_number.Name = "No_Phone_number"
        Me.No_Phone_number.Size = New System.Drawing.Size(252, 20)
        Me.No_Phone_number.TabIndex = 6
        Me.No_Phone_number.Text = "Show People with 'No Phone Number'"
        Me.No_Phone_number.UseVisualStyleBackColor = True
        '
        'btn_List
        '
        Me.btn_List.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_List.Image = CType(resources.GetObject("btn_List.Image"), System.Drawing.Image)
        Me.btn_List.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_List.Location = New System.Drawing.Point(700, 49)
        Me.btn_List.Name = "btn_List"
        Me.btn_List.Size = New System.Drawing.Size(110, 43)
        Me.btn_List.TabIndex = 7
        Me.btn_List.Text = "&Lists"
        Me.btn_List.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_List.UseVisualStyleBackColor = True
        '
        'Tag_Amount
        '
        Me.Tag_Amount.AutoSize = True
        Me.Tag_Amount.Enabled = False
        Me.Tag_Amount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tag_Amount.Location = New System.Drawing.Point(839, 119)
        Me.Tag_Amount.Name = "Tag_Amount"
        Me.Tag_Amount.Size = New System.Drawing.Size(15, 16)
        Me.Tag_Amount.TabIndex = 36
        Me.Tag_Amount.Text = "0"
        '
        'Tag_label
        '
        Me.Tag_label.AutoSize = True
        Me.Tag_label.Enabled = False
        Me.Tag_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tag_label.Location = New System.Drawing.Point(741, 119)
        Me.Tag_label.Name = "Tag_label"
        Me.Tag_label.Size = New System.Drawing.Size(101, 16)
        Me.Tag_label.TabIndex = 35
        Me.Tag_label.Text = "Tagged Total ="
        '
        'Sms_List
        '
        Me.Sms_List.AllowUserToAddRows = False
        Me.Sms_List.AllowUserToDeleteRows = False
        Me.Sms_List.AllowUserToResizeColumns = False
        Me.Sms_List.AllowUserToResizeRows = False
        Me.Sms_List.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Sms_List.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Sms_List.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.Sms_List.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Sms_List.DefaultCellStyle = DataGridViewCellStyle2
        Me.Sms_List.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Sms_List.Enabled = False
        Me.Sms_List.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.Sms_List.Location = New System.Drawing.Point(5, 141)
        Me.Sms_List.MultiSelect = False
        Me.Sms_List.Name = "Sms_List"
        Me.Sms_List.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Sms_List.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.Sms_List.RowHeadersVisible = False
        Me.Sms_List.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Sms_List.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Sms_List.Size = New System.Drawing.Size(921, 374)
        Me.Sms_List.TabIndex = 11
        '
        'btn_edit
        '
        Me.btn_edit.Enabled = False
        Me.btn_edit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_edit.Image = CType(resources.GetObject("btn_edit.Image"), System.Drawing.Image)
        Me.btn_edit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_edit.Location = New System.Drawing.Point(816, 49)
        Me.btn_edit.Name = "btn_edit"
        Me.btn_edit.Size = New System.Drawing.Size(110, 43)
        Me.btn_edit.TabIndex = 8
        Me.btn_edit.Text = "&Edit"
        Me.btn_edit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_edit.UseVisualStyleBackColor = True
        '
        'manual_group
        '
        Me.manual_group.Controls.Add(Me.Other_Surname)
        Me.manual_group.Controls.Add(Me.Hidden_Sms)
        Me.manual_group.Controls.Add(Me.btn_down)
        Me.manual_group.Controls.Add(Me.btn_up)
        Me.manual_group.Controls.Add(Me.Order)
        Me.manual_group.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.manual_group.Location = New System.Drawing.Point(5, 3)
        Me.manual_group.Name = "manual_group"
        Me.manual_group.Size = New System.Drawing.Size(373, 132)
        Me.manual_group.TabIndex = 24
        Me.manual_group.TabStop = False
        Me.manual_group.Text = "Order to find phone numbers"
        '
        'Other_Surname
        '
        Me.Other_Surname.AutoSize = True
        Me.Other_Surname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Other_Surname.Location = New System.Drawing.Point(170, 58)
        Me.Other_Surname.Name = "Other_Surname"
        Me.Other_Surname.Size = New System.Drawing.Size(160, 20)
        Me.Other_Surname.TabIndex = 3
        Me.Other_Surname.Text = "Allow 'Other Surname' "
        Me.Other_Surname.UseVisualStyleBackColor = True
        '
        'Hidden_Sms
        '
        Me.Hidden_Sms.AutoSize = True
        Me.Hidden_Sms.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Hidden_Sms.Location = New System.Drawing.Point(170, 32)
        Me.Hidden_Sms.Name = "Hidden_Sms"
        Me.Hidden_Sms.Size = New System.Drawing.Size(199, 20)
        Me.Hidden_Sms.TabIndex = 2
        Me.Hidden_Sms.Text = "Allow hidden phone numbers"
        Me.Hidden_Sms.UseVisualStyleBackColor = True
        '
        'btn_down
        '
        Me.btn_down.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_down.Image = CType(resources.GetObject("btn_down.Image"), System.Drawing.Image)
        Me.btn_down.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_down.Location = New System.Drawing.Point(170, 91)
        Me.btn_down.Name = "btn_down"
        Me.btn_down.Size = New System.Drawing.Size(76, 35)
        Me.btn_down.TabIndex = 4
        Me.btn_down.Text = "&Down"
        Me.btn_down.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_down.UseVisualStyleBackColor = True
        '
        'btn_up
        '
        Me.btn_up.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_up.Image = CType(resources.GetObject("btn_up.Image"), System.Drawing.Image)
        Me.btn_up.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_up.Location = New System.Drawing.Point(252, 91)
        Me.btn_up.Name = "btn_up"
        Me.btn_up.Size = New System.Drawing.Size(76, 35)
        Me.btn_up.TabIndex = 5
        Me.btn_up.Text = "&Up"
        Me.btn_up.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_up.UseVisualStyleBackColor = True
        '
        'Order
        '
        Me.Order.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Order.FormattingEnabled = True
        Me.Order.Location = New System.Drawing.Point(9, 21)
        Me.Order.Name = "Order"
        Me.Order.Size = New System.Drawing.Size(155, 106)
        Me.Order.TabIndex = 1
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox5)
        Me.TabPage2.Controls.Add(Me.GroupBox4)
        Me.TabPage2.Controls.Add(Me.GroupBox3)
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Controls.Add(Me.label_Txt)
        Me.TabPage2.Controls.Add(Me.label_label_Txt)
        Me.TabPage2.Controls.Add(Me.Label_Characters)
        Me.TabPage2.Controls.Add(Me.Label_Label_Characters)
        Me.TabPage2.Controls.Add(Me.Error_Label)
        Me.TabPage2.Controls.Add(Me.ToolStrip3)
        Me.TabPage2.Controls.Add(Me.Sms_Text)
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(932, 525)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Create"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.Return_Id)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(46, 292)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(319, 52)
        Me.GroupBox5.TabIndex = 127
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Return ID"
        '
        'Return_Id
        '
        Me.Return_Id.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Return_Id.Location = New System.Drawing.Point(52, 21)
        Me.Return_Id.MaxLength = 11
        Me.Return_Id.Name = "Return_Id"
        Me.Return_Id.Size = New System.Drawing.Size(221, 22)
        Me.Return_Id.TabIndex = 94
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.btn_account)
        Me.GroupBox4.Controls.Add(Me.Label_cost_per_txt)
        Me.GroupBox4.Controls.Add(Me.Label_Txt_available)
        Me.GroupBox4.Controls.Add(Me.Label_Available_Credit)
        Me.GroupBox4.Controls.Add(Me.Label_label_cost)
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.Controls.Add(Me.Label13)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(465, 234)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(421, 108)
        Me.GroupBox4.TabIndex = 126
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Account Details"
        '
        'btn_account
        '
        Me.btn_account.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_account.Image = CType(resources.GetObject("btn_account.Image"), System.Drawing.Image)
        Me.btn_account.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_account.Location = New System.Drawing.Point(254, 41)
        Me.btn_account.Name = "btn_account"
        Me.btn_account.Size = New System.Drawing.Size(147, 43)
        Me.btn_account.TabIndex = 130
        Me.btn_account.Text = "Access Account"
        Me.btn_account.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_account.UseVisualStyleBackColor = True
        '
        'Label_cost_per_txt
        '
        Me.Label_cost_per_txt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_cost_per_txt.Location = New System.Drawing.Point(158, 80)
        Me.Label_cost_per_txt.Name = "Label_cost_per_txt"
        Me.Label_cost_per_txt.Size = New System.Drawing.Size(47, 16)
        Me.Label_cost_per_txt.TabIndex = 129
        Me.Label_cost_per_txt.Text = "$0.00"
        '
        'Label_Txt_available
        '
        Me.Label_Txt_available.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Txt_available.Location = New System.Drawing.Point(158, 54)
        Me.Label_Txt_available.Name = "Label_Txt_available"
        Me.Label_Txt_available.Size = New System.Drawing.Size(47, 16)
        Me.Label_Txt_available.TabIndex = 128
        Me.Label_Txt_available.Text = "0"
        '
        'Label_Available_Credit
        '
        Me.Label_Available_Credit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Available_Credit.Location = New System.Drawing.Point(158, 27)
        Me.Label_Available_Credit.Name = "Label_Available_Credit"
        Me.Label_Available_Credit.Size = New System.Drawing.Size(90, 16)
        Me.Label_Available_Credit.TabIndex = 127
        Me.Label_Available_Credit.Text = "$0.00"
        '
        'Label_label_cost
        '
        Me.Label_label_cost.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_label_cost.Location = New System.Drawing.Point(9, 80)
        Me.Label_label_cost.Name = "Label_label_cost"
        Me.Label_label_cost.Size = New System.Drawing.Size(143, 16)
        Me.Label_label_cost.TabIndex = 126
        Me.Label_label_cost.Text = "Cost per Txt :"
        Me.Label_label_cost.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(41, 54)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(111, 16)
        Me.Label14.TabIndex = 125
        Me.Label14.Text = "Txt's Available :"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(42, 27)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(110, 16)
        Me.Label13.TabIndex = 124
        Me.Label13.Text = "Credit Available :"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.connection_established)
        Me.GroupBox3.Controls.Add(Me.No_Connection)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(46, 234)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(319, 52)
        Me.GroupBox3.TabIndex = 125
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Smsglobal Status"
        '
        'connection_established
        '
        Me.connection_established.Location = New System.Drawing.Point(6, 18)
        Me.connection_established.Name = "connection_established"
        Me.connection_established.Size = New System.Drawing.Size(301, 28)
        Me.connection_established.TabIndex = 1
        Me.connection_established.Text = "Connection Established"
        Me.connection_established.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.connection_established.Visible = False
        '
        'No_Connection
        '
        Me.No_Connection.BackColor = System.Drawing.Color.Navy
        Me.No_Connection.ForeColor = System.Drawing.Color.White
        Me.No_Connection.Location = New System.Drawing.Point(13, 20)
        Me.No_Connection.Name = "No_Connection"
        Me.No_Connection.Size = New System.Drawing.Size(292, 22)
        Me.No_Connection.TabIndex = 0
        Me.No_Connection.Text = "Unable to Establish Connection"
        Me.No_Connection.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.No_Connection.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.btn_Daylight)
        Me.GroupBox2.Controls.Add(Me.Schedule_Pick_Time)
        Me.GroupBox2.Controls.Add(Me.Schedule_Pick_Date)
        Me.GroupBox2.Controls.Add(Me.Schedule)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(46, 349)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(319, 164)
        Me.GroupBox2.TabIndex = 124
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Scheduling"
        '
        'btn_Daylight
        '
        Me.btn_Daylight.Enabled = False
        Me.btn_Daylight.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Daylight.Image = CType(resources.GetObject("btn_Daylight.Image"), System.Drawing.Image)
        Me.btn_Daylight.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Daylight.Location = New System.Drawing.Point(52, 105)
        Me.btn_Daylight.Name = "btn_Daylight"
        Me.btn_Daylight.Size = New System.Drawing.Size(147, 43)
        Me.btn_Daylight.TabIndex = 99
        Me.btn_Daylight.Text = "Daylight Saving"
        Me.btn_Daylight.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Daylight.UseVisualStyleBackColor = True
        '
        'Schedule_Pick_Time
        '
        Me.Schedule_Pick_Time.CustomFormat = "hh:mm tt"
        Me.Schedule_Pick_Time.Enabled = False
        Me.Schedule_Pick_Time.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Schedule_Pick_Time.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Schedule_Pick_Time.Location = New System.Drawing.Point(52, 45)
        Me.Schedule_Pick_Time.Name = "Schedule_Pick_Time"
        Me.Schedule_Pick_Time.ShowUpDown = True
        Me.Schedule_Pick_Time.Size = New System.Drawing.Size(90, 22)
        Me.Schedule_Pick_Time.TabIndex = 97
        '
        'Schedule_Pick_Date
        '
        Me.Schedule_Pick_Date.Enabled = False
        Me.Schedule_Pick_Date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Schedule_Pick_Date.Location = New System.Drawing.Point(52, 73)
        Me.Schedule_Pick_Date.Name = "Schedule_Pick_Date"
        Me.Schedule_Pick_Date.Size = New System.Drawing.Size(221, 22)
        Me.Schedule_Pick_Date.TabIndex = 96
        '
        'Schedule
        '
        Me.Schedule.AutoSize = True
        Me.Schedule.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Schedule.Location = New System.Drawing.Point(13, 19)
        Me.Schedule.Name = "Schedule"
        Me.Schedule.Size = New System.Drawing.Size(172, 20)
        Me.Schedule.TabIndex = 98
        Me.Schedule.Text = "Enable SMS Scheduling"
        Me.Schedule.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label_total_txt_To_send)
        Me.GroupBox1.Controls.Add(Me.Label_tracking_txt_To_send)
        Me.GroupBox1.Controls.Add(Me.Label_people_txt_To_send)
        Me.GroupBox1.Controls.Add(Me.Label_people_cost)
        Me.GroupBox1.Controls.Add(Me.Label_tag_cost)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.label_Tagged_txt)
        Me.GroupBox1.Controls.Add(Me.label_Tracking_txt)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.label_Total_tag_txt)
        Me.GroupBox1.Controls.Add(Me.label_Total_Cost)
        Me.GroupBox1.Controls.Add(Me.ShapeContainer2)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(465, 349)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(421, 164)
        Me.GroupBox1.TabIndex = 123
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Current Message"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(26, 65)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(63, 16)
        Me.Label4.TabIndex = 123
        Me.Label4.Text = "People  :"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label_total_txt_To_send
        '
        Me.Label_total_txt_To_send.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_total_txt_To_send.Location = New System.Drawing.Point(203, 118)
        Me.Label_total_txt_To_send.Name = "Label_total_txt_To_send"
        Me.Label_total_txt_To_send.Size = New System.Drawing.Size(47, 16)
        Me.Label_total_txt_To_send.TabIndex = 121
        Me.Label_total_txt_To_send.Text = "0"
        Me.Label_total_txt_To_send.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label_tracking_txt_To_send
        '
        Me.Label_tracking_txt_To_send.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_tracking_txt_To_send.Location = New System.Drawing.Point(203, 92)
        Me.Label_tracking_txt_To_send.Name = "Label_tracking_txt_To_send"
        Me.Label_tracking_txt_To_send.Size = New System.Drawing.Size(47, 16)
        Me.Label_tracking_txt_To_send.TabIndex = 120
        Me.Label_tracking_txt_To_send.Text = "0"
        Me.Label_tracking_txt_To_send.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label_people_txt_To_send
        '
        Me.Label_people_txt_To_send.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_people_txt_To_send.Location = New System.Drawing.Point(203, 65)
        Me.Label_people_txt_To_send.Name = "Label_people_txt_To_send"
        Me.Label_people_txt_To_send.Size = New System.Drawing.Size(47, 16)
        Me.Label_people_txt_To_send.TabIndex = 119
        Me.Label_people_txt_To_send.Text = "0"
        Me.Label_people_txt_To_send.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label_people_cost
        '
        Me.Label_people_cost.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_people_cost.Location = New System.Drawing.Point(314, 65)
        Me.Label_people_cost.Name = "Label_people_cost"
        Me.Label_people_cost.Size = New System.Drawing.Size(62, 16)
        Me.Label_people_cost.TabIndex = 118
        Me.Label_people_cost.Text = "$0.00"
        Me.Label_people_cost.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label_tag_cost
        '
        Me.Label_tag_cost.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_tag_cost.Location = New System.Drawing.Point(314, 92)
        Me.Label_tag_cost.Name = "Label_tag_cost"
        Me.Label_tag_cost.Size = New System.Drawing.Size(62, 16)
        Me.Label_tag_cost.TabIndex = 117
        Me.Label_tag_cost.Text = "$0.00"
        Me.Label_tag_cost.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(6, 118)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(83, 16)
        Me.Label8.TabIndex = 116
        Me.Label8.Text = "Total :"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(311, 37)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(54, 16)
        Me.Label7.TabIndex = 115
        Me.Label7.Text = "Cost"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(206, 37)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(86, 16)
        Me.Label6.TabIndex = 114
        Me.Label6.Text = "Txt's to Send"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(100, 37)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(66, 16)
        Me.Label5.TabIndex = 113
        Me.Label5.Text = "Tagged"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'label_Tagged_txt
        '
        Me.label_Tagged_txt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label_Tagged_txt.Location = New System.Drawing.Point(105, 65)
        Me.label_Tagged_txt.Name = "label_Tagged_txt"
        Me.label_Tagged_txt.Size = New System.Drawing.Size(47, 16)
        Me.label_Tagged_txt.TabIndex = 112
        Me.label_Tagged_txt.Text = "0"
        Me.label_Tagged_txt.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'label_Tracking_txt
        '
        Me.label_Tracking_txt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label_Tracking_txt.Location = New System.Drawing.Point(102, 92)
        Me.label_Tracking_txt.Name = "label_Tracking_txt"
        Me.label_Tracking_txt.Size = New System.Drawing.Size(50, 16)
        Me.label_Tracking_txt.TabIndex = 110
        Me.label_Tracking_txt.Text = "0"
        Me.label_Tracking_txt.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 92)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(83, 16)
        Me.Label3.TabIndex = 109
        Me.Label3.Text = "Tracking :"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'label_Total_tag_txt
        '
        Me.label_Total_tag_txt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label_Total_tag_txt.Location = New System.Drawing.Point(103, 118)
        Me.label_Total_tag_txt.Name = "label_Total_tag_txt"
        Me.label_Total_tag_txt.Size = New System.Drawing.Size(49, 16)
        Me.label_Total_tag_txt.TabIndex = 108
        Me.label_Total_tag_txt.Text = "0"
        Me.label_Total_tag_txt.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'label_Total_Cost
        '
        Me.label_Total_Cost.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label_Total_Cost.Location = New System.Drawing.Point(314, 118)
        Me.label_Total_Cost.Name = "label_Total_Cost"
        Me.label_Total_Cost.Size = New System.Drawing.Size(62, 16)
        Me.label_Total_Cost.TabIndex = 106
        Me.label_Total_Cost.Text = "$0.00"
        Me.label_Total_Cost.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(3, 18)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape5, Me.LineShape4})
        Me.ShapeContainer2.Size = New System.Drawing.Size(415, 143)
        Me.ShapeContainer2.TabIndex = 124
        Me.ShapeContainer2.TabStop = False
        '
        'LineShape5
        '
        Me.LineShape5.Name = "LineShape5"
        Me.LineShape5.X1 = 94
        Me.LineShape5.X2 = 94
        Me.LineShape5.Y1 = 20
        Me.LineShape5.Y2 = 129
        '
        'LineShape4
        '
        Me.LineShape4.Name = "LineShape4"
        Me.LineShape4.X1 = 11
        Me.LineShape4.X2 = 397
        Me.LineShape4.Y1 = 41
        Me.LineShape4.Y2 = 41
        '
        'label_Txt
        '
        Me.label_Txt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label_Txt.Location = New System.Drawing.Point(499, 31)
        Me.label_Txt.Name = "label_Txt"
        Me.label_Txt.Size = New System.Drawing.Size(50, 16)
        Me.label_Txt.TabIndex = 105
        Me.label_Txt.Text = "0"
        '
        'label_label_Txt
        '
        Me.label_label_Txt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label_label_Txt.Location = New System.Drawing.Point(389, 31)
        Me.label_label_Txt.Name = "label_label_Txt"
        Me.label_label_Txt.Size = New System.Drawing.Size(104, 16)
        Me.label_label_Txt.TabIndex = 102
        Me.label_label_Txt.Text = "Txt Messages :"
        Me.label_label_Txt.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label_Characters
        '
        Me.Label_Characters.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Characters.Location = New System.Drawing.Point(499, 9)
        Me.Label_Characters.Name = "Label_Characters"
        Me.Label_Characters.Size = New System.Drawing.Size(50, 16)
        Me.Label_Characters.TabIndex = 104
        Me.Label_Characters.Text = "0"
        '
        'Label_Label_Characters
        '
        Me.Label_Label_Characters.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Label_Characters.Location = New System.Drawing.Point(386, 9)
        Me.Label_Label_Characters.Name = "Label_Label_Characters"
        Me.Label_Label_Characters.Size = New System.Drawing.Size(107, 16)
        Me.Label_Label_Characters.TabIndex = 101
        Me.Label_Label_Characters.Text = "Characters :"
        Me.Label_Label_Characters.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Error_Label
        '
        Me.Error_Label.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Error_Label.Location = New System.Drawing.Point(379, 0)
        Me.Error_Label.Name = "Error_Label"
        Me.Error_Label.Size = New System.Drawing.Size(553, 54)
        Me.Error_Label.TabIndex = 93
        '
        'ToolStrip3
        '
        Me.ToolStrip3.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton_Given, Me.ToolStripButton_Surname, Me.ToolStripSeparator11, Me.ToolStripButton1_Clear, Me.ToolStripSeparator3, Me.ToolStripDropDownButton2, Me.ToolStripSeparator7, Me.ToolStripButton1_save, Me.ToolStripButton2_retrieve})
        Me.ToolStrip3.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.ToolStrip3.Size = New System.Drawing.Size(932, 54)
        Me.ToolStrip3.TabIndex = 65
        Me.ToolStrip3.Text = "ToolStrip3"
        '
        'ToolStripButton_Given
        '
        Me.ToolStripButton_Given.AutoSize = False
        Me.ToolStripButton_Given.Image = CType(resources.GetObject("ToolStripButton_Given.Image"), System.Drawing.Image)
        Me.ToolStripButton_Given.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Given.Name = "ToolStripButton_Given"
        Me.ToolStripButton_Given.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Given.Text = "&Given"
        Me.ToolStripButton_Given.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton_Surname
        '
        Me.ToolStripButton_Surname.AutoSize = False
        Me.ToolStripButton_Surname.Image = CType(resources.GetObject("ToolStripButton_Surname.Image"), System.Drawing.Image)
        Me.ToolStripButton_Surname.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Surname.Name = "ToolStripButton_Surname"
        Me.ToolStripButton_Surname.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Surname.Text = "Sur&name"
        Me.ToolStripButton_Surname.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripButton1_Clear
        '
        Me.ToolStripButton1_Clear.AutoSize = False
        Me.ToolStripButton1_Clear.Image = CType(resources.GetObject("ToolStripButton1_Clear.Image"), System.Drawing.Image)
        Me.ToolStripButton1_Clear.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1_Clear.Name = "ToolStripButton1_Clear"
        Me.ToolStripButton1_Clear.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton1_Clear.Text = "Cl&ear"
        Me.ToolStripButton1_Clear.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripDropDownButton2
        '
        Me.ToolStripDropDownButton2.AutoSize = False
        Me.ToolStripDropDownButton2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Speller_Switch, Me.ToolStripMenuItem2, Me.EditUserDictionaryToolStripMenuItem})
        Me.ToolStripDropDownButton2.Image = CType(resources.GetObject("ToolStripDropDownButton2.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton2.Name = "ToolStripDropDownButton2"
        Me.ToolStripDropDownButton2.ShowDropDownArrow = False
        Me.ToolStripDropDownButton2.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripDropDownButton2.Text = "Spe&ll"
        Me.ToolStripDropDownButton2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Speller_Switch
        '
        Me.Speller_Switch.Name = "Speller_Switch"
        Me.Speller_Switch.Size = New System.Drawing.Size(182, 22)
        Me.Speller_Switch.Text = "Turn Spell Check On"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(182, 22)
        Me.ToolStripMenuItem2.Text = "Spell Options"
        '
        'EditUserDictionaryToolStripMenuItem
        '
        Me.EditUserDictionaryToolStripMenuItem.Name = "EditUserDictionaryToolStripMenuItem"
        Me.EditUserDictionaryToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.EditUserDictionaryToolStripMenuItem.Text = "Edit User Dictionary"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripButton1_save
        '
        Me.ToolStripButton1_save.AutoSize = False
        Me.ToolStripButton1_save.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tool_Save_Record, Me.Tool_Save_As})
        Me.ToolStripButton1_save.Enabled = False
        Me.ToolStripButton1_save.Image = CType(resources.GetObject("ToolStripButton1_save.Image"), System.Drawing.Image)
        Me.ToolStripButton1_save.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1_save.Name = "ToolStripButton1_save"
        Me.ToolStripButton1_save.ShowDropDownArrow = False
        Me.ToolStripButton1_save.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton1_save.Text = "Sa&ve"
        Me.ToolStripButton1_save.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Tool_Save_Record
        '
        Me.Tool_Save_Record.Image = CType(resources.GetObject("Tool_Save_Record.Image"), System.Drawing.Image)
        Me.Tool_Save_Record.Name = "Tool_Save_Record"
        Me.Tool_Save_Record.Size = New System.Drawing.Size(123, 22)
        Me.Tool_Save_Record.Text = "Save"
        '
        'Tool_Save_As
        '
        Me.Tool_Save_As.Image = CType(resources.GetObject("Tool_Save_As.Image"), System.Drawing.Image)
        Me.Tool_Save_As.Name = "Tool_Save_As"
        Me.Tool_Save_As.Size = New System.Drawing.Size(123, 22)
        Me.Tool_Save_As.Text = "Save As..."
        '
        'ToolStripButton2_retrieve
        '
        Me.ToolStripButton2_retrieve.AutoSize = False
        Me.ToolStripButton2_retrieve.Enabled = False
        Me.ToolStripButton2_retrieve.Image = CType(resources.GetObject("ToolStripButton2_retrieve.Image"), System.Drawing.Image)
        Me.ToolStripButton2_retrieve.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2_retrieve.Name = "ToolStripButton2_retrieve"
        Me.ToolStripButton2_retrieve.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton2_retrieve.Text = "&Retrieve"
        Me.ToolStripButton2_retrieve.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Sms_Text
        '
        Me.Sms_Text.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Sms_Text.ContextMenuStrip = Me.ContextMenu_Clipboard
        Me.Sms_Text.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sms_Text.Location = New System.Drawing.Point(5, 57)
        Me.Sms_Text.Name = "Sms_Text"
        Me.Sms_Text.PageSize.Height = 1100.0R
        Me.Sms_Text.PageSize.Width = 1140.0R
        Me.Sms_Text.Size = New System.Drawing.Size(923, 162)
        Me.Sms_Text.TabIndex = 0
        Me.Sms_Text.ViewMode = TXTextControl.ViewMode.PageView
        '
        'ContextMenu_Clipboard
        '
        Me.ContextMenu_Clipboard.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Context_Cut, Me.Context_Copy, Me.Context_Paste, Me.ToolStripSeparator15, Me.Context_Undo, Me.Context_Redo, Me.ToolStripSeparator16, Me.Context_Search})
        Me.ContextMenu_Clipboard.Name = "ContextMenu_Images"
        Me.ContextMenu_Clipboard.Size = New System.Drawing.Size(110, 148)
        '
        'Context_Cut
        '
        Me.Context_Cut.Name = "Context_Cut"
        Me.Context_Cut.Size = New System.Drawing.Size(109, 22)
        Me.Context_Cut.Text = "Cut"
        '
        'Context_Copy
        '
        Me.Context_Copy.Name = "Context_Copy"
        Me.Context_Copy.Size = New System.Drawing.Size(109, 22)
        Me.Context_Copy.Text = "Copy"
        '
        'Context_Paste
        '
        Me.Context_Paste.Name = "Context_Paste"
        Me.Context_Paste.Size = New System.Drawing.Size(109, 22)
        Me.Context_Paste.Text = "Paste"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(106, 6)
        '
        'Context_Undo
        '
        Me.Context_Undo.Name = "Context_Undo"
        Me.Context_Undo.Size = New System.Drawing.Size(109, 22)
        Me.Context_Undo.Text = "Undo"
        '
        'Context_Redo
        '
        Me.Context_Redo.Name = "Context_Redo"
        Me.Context_Redo.Size = New System.Drawing.Size(109, 22)
        Me.Context_Redo.Text = "Redo"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(106, 6)
        '
        'Context_Search
        '
        Me.Context_Search.Name = "Context_Search"
        Me.Context_Search.Size = New System.Drawing.Size(109, 22)
        Me.Context_Search.Text = "Search"
        '
        'Item_list
        '
        Me.Item_list.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Item_list.FormattingEnabled = True
        Me.Item_list.ItemHeight = 15
        Me.Item_list.Location = New System.Drawing.Point(74, 10)
        Me.Item_list.Name = "Item_list"
        Me.Item_list.Size = New System.Drawing.Size(181, 34)
        Me.Item_list.TabIndex = 0
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.Images.AddRange({My.Resources.Tracking_None, My.Resources.Tracking_Active, My.Resources.Queue_None, My.Resources.Queue_Active}) ' its images (Tracking, Tracking_Active, Queue32, Queue32_Active), which Check_for_Queue_files picks by index, from the program's resources
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton_Close, Me.ToolStripSeparator5, Me.ToolStripLabel1, Me.ToolStripSeparator1, Me.ToolStripDropDownButton1, Me.ToolStripSeparator4, Me.ToolStripButton_Load, Me.ToolStripSeparator8, Me.ToolStripButton1_tracking, Me.ToolStripButton_Queue, Me.ToolStripSeparator2, Me.ToolStripButton1_achive, Me.ToolStripSeparator6, Me.ToolStripButton_Help})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(940, 54)
        Me.ToolStrip1.TabIndex = 51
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
        'ToolStripDropDownButton1
        '
        Me.ToolStripDropDownButton1.AutoSize = False
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Create_and_Send, Me.Create_only})
        Me.ToolStripDropDownButton1.Image = CType(resources.GetObject("ToolStripDropDownButton1.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.ShowDropDownArrow = False
        Me.ToolStripDropDownButton1.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripDropDownButton1.Text = "&Send"
        Me.ToolStripDropDownButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Create_and_Send
        '
        Me.Create_and_Send.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Create_and_Send.Image = CType(resources.GetObject("Create_and_Send.Image"), System.Drawing.Image)
        Me.Create_and_Send.Name = "Create_and_Send"
        Me.Create_and_Send.Size = New System.Drawing.Size(308, 22)
        Me.Create_and_Send.Text = "Send to SMS Queue then Dispatch them"
        '
        'Create_only
        '
        Me.Create_only.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Create_only.Image = CType(resources.GetObject("Create_only.Image"), System.Drawing.Image)
        Me.Create_only.Name = "Create_only"
        Me.Create_only.Size = New System.Drawing.Size(308, 22)
        Me.Create_only.Text = "Send && Hold in SMS Queue"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripButton_Load
        '
        Me.ToolStripButton_Load.AutoSize = False
        Me.ToolStripButton_Load.Enabled = False
        Me.ToolStripButton_Load.Image = CType(resources.GetObject("ToolStripButton_Load.Image"), System.Drawing.Image)
        Me.ToolStripButton_Load.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Load.Name = "ToolStripButton_Load"
        Me.ToolStripButton_Load.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Load.Text = "Re&Load"
        Me.ToolStripButton_Load.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripButton1_tracking
        '
        Me.ToolStripButton1_tracking.AutoSize = False
        Me.ToolStripButton1_tracking.Image = CType(resources.GetObject("ToolStripButton1_tracking.Image"), System.Drawing.Image)
        Me.ToolStripButton1_tracking.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1_tracking.Name = "ToolStripButton1_tracking"
        Me.ToolStripButton1_tracking.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton1_tracking.Text = "&Tracking"
        Me.ToolStripButton1_tracking.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton_Queue
        '
        Me.ToolStripButton_Queue.AutoSize = False
        Me.ToolStripButton_Queue.Image = CType(resources.GetObject("ToolStripButton_Queue.Image"), System.Drawing.Image)
        Me.ToolStripButton_Queue.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Queue.Name = "ToolStripButton_Queue"
        Me.ToolStripButton_Queue.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Queue.Text = "&Queue"
        Me.ToolStripButton_Queue.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripButton1_achive
        '
        Me.ToolStripButton1_achive.AutoSize = False
        Me.ToolStripButton1_achive.Enabled = False
        Me.ToolStripButton1_achive.Image = CType(resources.GetObject("ToolStripButton1_achive.Image"), System.Drawing.Image)
        Me.ToolStripButton1_achive.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1_achive.Name = "ToolStripButton1_achive"
        Me.ToolStripButton1_achive.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton1_achive.Text = "&Archive"
        Me.ToolStripButton1_achive.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 54)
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
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'Timer2
        '
        Me.Timer2.Interval = 2000
        '
        'B_Flexible_Sms_Control
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(940, 619)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.Item_list)
        Me.Controls.Add(Me.ToolStrip1)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "B_Flexible_Sms_Control"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "25"
        Me.Text = "Group SMS"
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.Sms_List, System.ComponentModel.ISupportInitialize).EndInit()
        Me.manual_group.ResumeLayout(False)
        Me.manual_group.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        Me.ContextMenu_Clipboard.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
