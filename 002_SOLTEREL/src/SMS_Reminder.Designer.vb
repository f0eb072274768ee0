Partial Class SMS_Reminder
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SMS_Reminder))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton_Close = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.Create_and_Send = New System.Windows.Forms.ToolStripMenuItem()
        Me.Create_only = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton1_tracking = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_Queue = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Filters = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripDropDownButton2 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.Speller_Switch = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditUserDictionaryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton1_Save = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2_Load = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Help = New System.Windows.Forms.ToolStripButton()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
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
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Return_Id = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.connection_established = New System.Windows.Forms.Label()
        Me.No_Connection = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Tag_label = New System.Windows.Forms.Label()
        Me.Label_cost_per_txt = New System.Windows.Forms.Label()
        Me.Label_Txt_available = New System.Windows.Forms.Label()
        Me.Label_Available_Credit = New System.Windows.Forms.Label()
        Me.Label_label_cost = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Project = New System.Windows.Forms.CheckedListBox()
        Me.date_label = New System.Windows.Forms.Label()
        Me.start = New System.Windows.Forms.ListBox()
        Me.Duty = New System.Windows.Forms.CheckedListBox()
        Me.Duty_label = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Send_SMS = New System.Windows.Forms.DataGridView()
        Me.DataGridViewCheckBoxColumn2 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Btn_Details = New System.Windows.Forms.Button()
        Me.btn_untag = New System.Windows.Forms.Button()
        Me.btn_tag = New System.Windows.Forms.Button()
        Me.Unselect = New System.Windows.Forms.Button()
        Me.Select_All = New System.Windows.Forms.Button()
        Me.btn_date = New System.Windows.Forms.Button()
        Me.Schedule_Pick_Time = New System.Windows.Forms.DateTimePicker()
        Me.Schedule_Pick_Date = New System.Windows.Forms.DateTimePicker()
        Me.Schedule = New System.Windows.Forms.CheckBox()
        Me.label_Txt = New System.Windows.Forms.Label()
        Me.label_label_Txt = New System.Windows.Forms.Label()
        Me.Label_Characters = New System.Windows.Forms.Label()
        Me.Label_Label_Characters = New System.Windows.Forms.Label()
        Me.Hidden_Mobile = New System.Windows.Forms.CheckBox()
        Me.No_Mobile = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.btn_Rostered = New System.Windows.Forms.Button()
        Me.btn_Surname = New System.Windows.Forms.Button()
        Me.btn_Given = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.label_Total_Cost = New System.Windows.Forms.Label()
        Me.Tag_Amount = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label_total_txt_To_send = New System.Windows.Forms.Label()
        Me.Label_tracking_txt_To_send = New System.Windows.Forms.Label()
        Me.Label_people_txt_To_send = New System.Windows.Forms.Label()
        Me.Label_people_cost = New System.Windows.Forms.Label()
        Me.Label_tag_cost = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.label_Tagged_txt = New System.Windows.Forms.Label()
        Me.label_Tracking_txt = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.label_Total_tag_txt = New System.Windows.Forms.Label()
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape5 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape4 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ToolStrip1.SuspendLayout()
        Me.ContextMenu_Clipboard.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.Send_SMS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.No_Mobile, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton_Close, Me.ToolStripSeparator5, Me.ToolStripDropDownButton1, Me.ToolStripSeparator4, Me.ToolStripButton1_tracking, Me.ToolStripButton_Queue, Me.ToolStripSeparator2, Me.ToolStripButton_Filters, Me.ToolStripSeparator1, Me.ToolStripDropDownButton2, Me.ToolStripSeparator7, Me.ToolStripButton1_Save, Me.ToolStripButton2_Load, Me.ToolStripSeparator3, Me.ToolStripButton_Help})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(956, 54)
        Me.ToolStrip1.TabIndex = 52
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
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 54)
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
        'ToolStripButton1_Save
        '
        Me.ToolStripButton1_Save.AutoSize = False
        Me.ToolStripButton1_Save.Enabled = False
        Me.ToolStripButton1_Save.Image = CType(resources.GetObject("ToolStripButton1_Save.Image"), System.Drawing.Image)
        Me.ToolStripButton1_Save.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1_Save.Name = "ToolStripButton1_Save"
        Me.ToolStripButton1_Save.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton1_Save.Text = "Sa&ve"
        Me.ToolStripButton1_Save.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton2_Load
        '
        Me.ToolStripButton2_Load.AutoSize = False
        Me.ToolStripButton2_Load.Image = CType(resources.GetObject("ToolStripButton2_Load.Image"), System.Drawing.Image)
        Me.ToolStripButton2_Load.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2_Load.Name = "ToolStripButton2_Load"
        Me.ToolStripButton2_Load.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton2_Load.Text = "&Load"
        Me.ToolStripButton2_Load.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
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
        Me.ToolStripButton_Help.Text = "&Help"
        Me.ToolStripButton_Help.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.Images.AddRange({My.Resources.Tracking_None, My.Resources.Tracking_Active, My.Resources.Queue_None, My.Resources.Queue_Active}) ' its images (Tracking, Tracking_Active, Queue32, Queue32_Active), which Check_for_Queue_files picks by index, from the program's resources
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'Sms_Text
        '
        Me.Sms_Text.ContextMenuStrip = Me.ContextMenu_Clipboard
        Me.Sms_Text.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sms_Text.Location = New System.Drawing.Point(121, 424)
        Me.Sms_Text.Name = "Sms_Text"
        Me.Sms_Text.PageSize.Height = 1100.0R
        Me.Sms_Text.PageSize.Width = 750.0R
        Me.Sms_Text.Size = New System.Drawing.Size(583, 141)
        Me.Sms_Text.TabIndex = 10
        Me.Sms_Text.ViewMode = CType(512, TXTextControl.ViewMode)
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
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Return_Id)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(716, 499)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(226, 52)
        Me.GroupBox5.TabIndex = 129
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Return ID"
        '
        'Return_Id
        '
        Me.Return_Id.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Return_Id.Location = New System.Drawing.Point(11, 21)
        Me.Return_Id.MaxLength = 11
        Me.Return_Id.Name = "Return_Id"
        Me.Return_Id.Size = New System.Drawing.Size(206, 22)
        Me.Return_Id.TabIndex = 19
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.connection_established)
        Me.GroupBox3.Controls.Add(Me.No_Connection)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(716, 441)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(226, 52)
        Me.GroupBox3.TabIndex = 128
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Smsglobal Status"
        '
        'connection_established
        '
        Me.connection_established.Location = New System.Drawing.Point(9, 18)
        Me.connection_established.Name = "connection_established"
        Me.connection_established.Size = New System.Drawing.Size(209, 28)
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
        Me.No_Connection.Size = New System.Drawing.Size(199, 22)
        Me.No_Connection.TabIndex = 0
        Me.No_Connection.Text = "Unable to Establish Connection"
        Me.No_Connection.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.No_Connection.Visible = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Tag_label)
        Me.GroupBox4.Controls.Add(Me.Label_cost_per_txt)
        Me.GroupBox4.Controls.Add(Me.Label_Txt_available)
        Me.GroupBox4.Controls.Add(Me.Label_Available_Credit)
        Me.GroupBox4.Controls.Add(Me.Label_label_cost)
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.Controls.Add(Me.Label13)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(12, 714)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(345, 108)
        Me.GroupBox4.TabIndex = 130
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Account Details"
        '
        'Tag_label
        '
        Me.Tag_label.AutoSize = True
        Me.Tag_label.Enabled = False
        Me.Tag_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tag_label.Location = New System.Drawing.Point(51, -8)
        Me.Tag_label.Name = "Tag_label"
        Me.Tag_label.Size = New System.Drawing.Size(101, 16)
        Me.Tag_label.TabIndex = 367
        Me.Tag_label.Text = "Tagged Total ="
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
        Me.Label_Available_Credit.Size = New System.Drawing.Size(47, 16)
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
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(2, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(42, 16)
        Me.Label3.TabIndex = 351
        Me.Label3.Text = "Event"
        '
        'Project
        '
        Me.Project.CheckOnClick = True
        Me.Project.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Project.FormattingEnabled = True
        Me.Project.Location = New System.Drawing.Point(5, 31)
        Me.Project.Name = "Project"
        Me.Project.Size = New System.Drawing.Size(192, 123)
        Me.Project.TabIndex = 0
        '
        'date_label
        '
        Me.date_label.AutoSize = True
        Me.date_label.Enabled = False
        Me.date_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.date_label.Location = New System.Drawing.Point(588, 12)
        Me.date_label.Name = "date_label"
        Me.date_label.Size = New System.Drawing.Size(37, 16)
        Me.date_label.TabIndex = 353
        Me.date_label.Text = "Date"
        '
        'start
        '
        Me.start.ColumnWidth = 75
        Me.start.Enabled = False
        Me.start.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.start.FormattingEnabled = True
        Me.start.ItemHeight = 16
        Me.start.Location = New System.Drawing.Point(591, 31)
        Me.start.MultiColumn = True
        Me.start.Name = "start"
        Me.start.Size = New System.Drawing.Size(349, 116)
        Me.start.TabIndex = 4
        '
        'Duty
        '
        Me.Duty.CheckOnClick = True
        Me.Duty.Enabled = False
        Me.Duty.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Duty.FormattingEnabled = True
        Me.Duty.Location = New System.Drawing.Point(210, 31)
        Me.Duty.Name = "Duty"
        Me.Duty.Size = New System.Drawing.Size(370, 123)
        Me.Duty.TabIndex = 1
        '
        'Duty_label
        '
        Me.Duty_label.AutoSize = True
        Me.Duty_label.Enabled = False
        Me.Duty_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Duty_label.Location = New System.Drawing.Point(207, 12)
        Me.Duty_label.Name = "Duty_label"
        Me.Duty_label.Size = New System.Drawing.Size(35, 16)
        Me.Duty_label.TabIndex = 355
        Me.Duty_label.Text = "Duty"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(4, 163)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(235, 16)
        Me.Label5.TabIndex = 356
        Me.Label5.Text = "Rostered On WITH an Mobile Number"
        '
        'Send_SMS
        '
        Me.Send_SMS.AllowUserToAddRows = False
        Me.Send_SMS.AllowUserToDeleteRows = False
        Me.Send_SMS.AllowUserToResizeRows = False
        Me.Send_SMS.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Send_SMS.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.Send_SMS.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Send_SMS.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewCheckBoxColumn2, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Send_SMS.DefaultCellStyle = DataGridViewCellStyle2
        Me.Send_SMS.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Send_SMS.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.Send_SMS.Location = New System.Drawing.Point(7, 184)
        Me.Send_SMS.MultiSelect = False
        Me.Send_SMS.Name = "Send_SMS"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Send_SMS.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.Send_SMS.RowHeadersVisible = False
        Me.Send_SMS.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Send_SMS.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Send_SMS.Size = New System.Drawing.Size(573, 208)
        Me.Send_SMS.TabIndex = 5
        '
        'DataGridViewCheckBoxColumn2
        '
        Me.DataGridViewCheckBoxColumn2.Frozen = True
        Me.DataGridViewCheckBoxColumn2.HeaderText = "Tag"
        Me.DataGridViewCheckBoxColumn2.Name = "DataGridViewCheckBoxColumn2"
        Me.DataGridViewCheckBoxColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewCheckBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewCheckBoxColumn2.Width = 50
        '
        'DataGridViewTextBoxColumn4
        '
        DataGridViewCellStyle5.Format = "f"
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridViewTextBoxColumn4.HeaderText = "Surname"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 176
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "backup_date"
        Me.DataGridViewTextBoxColumn5.HeaderText = "Given"
        Me.DataGridViewTextBoxColumn5.MaxInputLength = 10
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 160
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn6.Visible = False
        '
        'Column1
        '
        Me.Column1.HeaderText = "Rosterd On"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Visible = False
        '
        'Column2
        '
        Me.Column2.HeaderText = "Mobile"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Width = 250
        '
        'Column3
        '
        Me.Column3.HeaderText = "Type"
        Me.Column3.Name = "Column3"
        Me.Column3.Visible = False
        '
        'Column4
        '
        Me.Column4.HeaderText = "Family_id"
        Me.Column4.Name = "Column4"
        Me.Column4.Visible = False
        '
        'Column5
        '
        Me.Column5.HeaderText = "duty_event"
        Me.Column5.Name = "Column5"
        Me.Column5.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Btn_Details)
        Me.Panel1.Controls.Add(Me.btn_untag)
        Me.Panel1.Controls.Add(Me.btn_tag)
        Me.Panel1.Controls.Add(Me.Unselect)
        Me.Panel1.Controls.Add(Me.Select_All)
        Me.Panel1.Controls.Add(Me.btn_date)
        Me.Panel1.Controls.Add(Me.Schedule_Pick_Time)
        Me.Panel1.Controls.Add(Me.Schedule_Pick_Date)
        Me.Panel1.Controls.Add(Me.Schedule)
        Me.Panel1.Controls.Add(Me.label_Txt)
        Me.Panel1.Controls.Add(Me.label_label_Txt)
        Me.Panel1.Controls.Add(Me.Label_Characters)
        Me.Panel1.Controls.Add(Me.Label_Label_Characters)
        Me.Panel1.Controls.Add(Me.Hidden_Mobile)
        Me.Panel1.Controls.Add(Me.No_Mobile)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.btn_Rostered)
        Me.Panel1.Controls.Add(Me.btn_Surname)
        Me.Panel1.Controls.Add(Me.btn_Given)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.label_Total_Cost)
        Me.Panel1.Controls.Add(Me.Send_SMS)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Duty_label)
        Me.Panel1.Controls.Add(Me.Duty)
        Me.Panel1.Controls.Add(Me.date_label)
        Me.Panel1.Controls.Add(Me.start)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Project)
        Me.Panel1.Controls.Add(Me.GroupBox5)
        Me.Panel1.Controls.Add(Me.GroupBox3)
        Me.Panel1.Controls.Add(Me.Sms_Text)
        Me.Panel1.Location = New System.Drawing.Point(4, 53)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(948, 610)
        Me.Panel1.TabIndex = 365
        '
        'Btn_Details
        '
        Me.Btn_Details.Enabled = False
        Me.Btn_Details.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Details.Image = CType(resources.GetObject("Btn_Details.Image"), System.Drawing.Image)
        Me.Btn_Details.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Details.Location = New System.Drawing.Point(508, 159)
        Me.Btn_Details.Name = "Btn_Details"
        Me.Btn_Details.Size = New System.Drawing.Size(24, 24)
        Me.Btn_Details.TabIndex = 6
        Me.Btn_Details.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Details.UseVisualStyleBackColor = True
        '
        'btn_untag
        '
        Me.btn_untag.Enabled = False
        Me.btn_untag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_untag.Image = CType(resources.GetObject("btn_untag.Image"), System.Drawing.Image)
        Me.btn_untag.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_untag.Location = New System.Drawing.Point(556, 159)
        Me.btn_untag.Name = "btn_untag"
        Me.btn_untag.Size = New System.Drawing.Size(24, 24)
        Me.btn_untag.TabIndex = 8
        Me.btn_untag.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_untag.UseVisualStyleBackColor = True
        '
        'btn_tag
        '
        Me.btn_tag.Enabled = False
        Me.btn_tag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_tag.Image = CType(resources.GetObject("btn_tag.Image"), System.Drawing.Image)
        Me.btn_tag.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_tag.Location = New System.Drawing.Point(532, 159)
        Me.btn_tag.Name = "btn_tag"
        Me.btn_tag.Size = New System.Drawing.Size(24, 24)
        Me.btn_tag.TabIndex = 7
        Me.btn_tag.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_tag.UseVisualStyleBackColor = True
        '
        'Unselect
        '
        Me.Unselect.Enabled = False
        Me.Unselect.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Unselect.Image = CType(resources.GetObject("Unselect.Image"), System.Drawing.Image)
        Me.Unselect.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Unselect.Location = New System.Drawing.Point(556, 5)
        Me.Unselect.Name = "Unselect"
        Me.Unselect.Size = New System.Drawing.Size(24, 24)
        Me.Unselect.TabIndex = 3
        Me.Unselect.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Unselect.UseVisualStyleBackColor = True
        '
        'Select_All
        '
        Me.Select_All.Enabled = False
        Me.Select_All.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Select_All.Image = CType(resources.GetObject("Select_All.Image"), System.Drawing.Image)
        Me.Select_All.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Select_All.Location = New System.Drawing.Point(532, 5)
        Me.Select_All.Name = "Select_All"
        Me.Select_All.Size = New System.Drawing.Size(24, 24)
        Me.Select_All.TabIndex = 2
        Me.Select_All.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Select_All.UseVisualStyleBackColor = True
        '
        'btn_date
        '
        Me.btn_date.Enabled = False
        Me.btn_date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_date.Image = CType(resources.GetObject("btn_date.Image"), System.Drawing.Image)
        Me.btn_date.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_date.Location = New System.Drawing.Point(5, 507)
        Me.btn_date.Name = "btn_date"
        Me.btn_date.Size = New System.Drawing.Size(110, 43)
        Me.btn_date.TabIndex = 13
        Me.btn_date.Text = "Date"
        Me.btn_date.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_date.UseVisualStyleBackColor = True
        '
        'Schedule_Pick_Time
        '
        Me.Schedule_Pick_Time.CustomFormat = "hh:mm tt"
        Me.Schedule_Pick_Time.Enabled = False
        Me.Schedule_Pick_Time.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Schedule_Pick_Time.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Schedule_Pick_Time.Location = New System.Drawing.Point(621, 580)
        Me.Schedule_Pick_Time.Name = "Schedule_Pick_Time"
        Me.Schedule_Pick_Time.ShowUpDown = True
        Me.Schedule_Pick_Time.Size = New System.Drawing.Size(83, 22)
        Me.Schedule_Pick_Time.TabIndex = 17
        '
        'Schedule_Pick_Date
        '
        Me.Schedule_Pick_Date.Enabled = False
        Me.Schedule_Pick_Date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Schedule_Pick_Date.Location = New System.Drawing.Point(317, 580)
        Me.Schedule_Pick_Date.Name = "Schedule_Pick_Date"
        Me.Schedule_Pick_Date.Size = New System.Drawing.Size(261, 22)
        Me.Schedule_Pick_Date.TabIndex = 16
        '
        'Schedule
        '
        Me.Schedule.AutoSize = True
        Me.Schedule.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Schedule.Location = New System.Drawing.Point(124, 580)
        Me.Schedule.Name = "Schedule"
        Me.Schedule.Size = New System.Drawing.Size(172, 20)
        Me.Schedule.TabIndex = 15
        Me.Schedule.Text = "Enable SMS Scheduling"
        Me.Schedule.UseVisualStyleBackColor = True
        '
        'label_Txt
        '
        Me.label_Txt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label_Txt.Location = New System.Drawing.Point(381, 405)
        Me.label_Txt.Name = "label_Txt"
        Me.label_Txt.Size = New System.Drawing.Size(50, 16)
        Me.label_Txt.TabIndex = 375
        Me.label_Txt.Text = "0"
        '
        'label_label_Txt
        '
        Me.label_label_Txt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label_label_Txt.Location = New System.Drawing.Point(275, 405)
        Me.label_label_Txt.Name = "label_label_Txt"
        Me.label_label_Txt.Size = New System.Drawing.Size(99, 16)
        Me.label_label_Txt.TabIndex = 373
        Me.label_label_Txt.Text = "Txt Messages :"
        Me.label_label_Txt.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label_Characters
        '
        Me.Label_Characters.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Characters.Location = New System.Drawing.Point(234, 405)
        Me.Label_Characters.Name = "Label_Characters"
        Me.Label_Characters.Size = New System.Drawing.Size(50, 16)
        Me.Label_Characters.TabIndex = 374
        Me.Label_Characters.Text = "0"
        '
        'Label_Label_Characters
        '
        Me.Label_Label_Characters.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Label_Characters.Location = New System.Drawing.Point(121, 404)
        Me.Label_Label_Characters.Name = "Label_Label_Characters"
        Me.Label_Label_Characters.Size = New System.Drawing.Size(107, 16)
        Me.Label_Label_Characters.TabIndex = 372
        Me.Label_Label_Characters.Text = "Characters :"
        Me.Label_Label_Characters.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Hidden_Mobile
        '
        Me.Hidden_Mobile.AutoSize = True
        Me.Hidden_Mobile.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Hidden_Mobile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Hidden_Mobile.Location = New System.Drawing.Point(786, 401)
        Me.Hidden_Mobile.Name = "Hidden_Mobile"
        Me.Hidden_Mobile.Size = New System.Drawing.Size(156, 20)
        Me.Hidden_Mobile.TabIndex = 18
        Me.Hidden_Mobile.Text = "Load Hidden Mobiles"
        Me.Hidden_Mobile.UseVisualStyleBackColor = True
        '
        'No_Mobile
        '
        Me.No_Mobile.AllowUserToAddRows = False
        Me.No_Mobile.AllowUserToDeleteRows = False
        Me.No_Mobile.AllowUserToResizeColumns = False
        Me.No_Mobile.AllowUserToResizeRows = False
        Me.No_Mobile.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.No_Mobile.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.No_Mobile.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.No_Mobile.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn8})
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.No_Mobile.DefaultCellStyle = DataGridViewCellStyle6
        Me.No_Mobile.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.No_Mobile.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.No_Mobile.Location = New System.Drawing.Point(591, 184)
        Me.No_Mobile.MultiSelect = False
        Me.No_Mobile.Name = "No_Mobile"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.No_Mobile.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.No_Mobile.RowHeadersVisible = False
        Me.No_Mobile.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.No_Mobile.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.No_Mobile.Size = New System.Drawing.Size(351, 208)
        Me.No_Mobile.TabIndex = 9
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewCellStyle3.Format = "f"
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn1.HeaderText = "Surname"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 163
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "backup_date"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Given"
        Me.DataGridViewTextBoxColumn2.MaxInputLength = 10
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 163
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn3.Visible = False
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "Rostered On"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Visible = False
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(551, 405)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(106, 16)
        Me.Label8.TabIndex = 116
        Me.Label8.Text = "Cost :"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btn_Rostered
        '
        Me.btn_Rostered.Enabled = False
        Me.btn_Rostered.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Rostered.Image = CType(resources.GetObject("btn_Rostered.Image"), System.Drawing.Image)
        Me.btn_Rostered.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Rostered.Location = New System.Drawing.Point(5, 556)
        Me.btn_Rostered.Name = "btn_Rostered"
        Me.btn_Rostered.Size = New System.Drawing.Size(110, 43)
        Me.btn_Rostered.TabIndex = 14
        Me.btn_Rostered.Text = "Event-Duty"
        Me.btn_Rostered.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Rostered.UseVisualStyleBackColor = True
        '
        'btn_Surname
        '
        Me.btn_Surname.Enabled = False
        Me.btn_Surname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Surname.Image = CType(resources.GetObject("btn_Surname.Image"), System.Drawing.Image)
        Me.btn_Surname.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Surname.Location = New System.Drawing.Point(5, 458)
        Me.btn_Surname.Name = "btn_Surname"
        Me.btn_Surname.Size = New System.Drawing.Size(110, 43)
        Me.btn_Surname.TabIndex = 12
        Me.btn_Surname.Text = "Surname"
        Me.btn_Surname.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Surname.UseVisualStyleBackColor = True
        '
        'btn_Given
        '
        Me.btn_Given.Enabled = False
        Me.btn_Given.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Given.Image = CType(resources.GetObject("btn_Given.Image"), System.Drawing.Image)
        Me.btn_Given.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Given.Location = New System.Drawing.Point(5, 409)
        Me.btn_Given.Name = "btn_Given"
        Me.btn_Given.Size = New System.Drawing.Size(110, 43)
        Me.btn_Given.TabIndex = 11
        Me.btn_Given.Text = "Given"
        Me.btn_Given.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Given.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(588, 163)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(213, 16)
        Me.Label2.TabIndex = 366
        Me.Label2.Text = "Rostered On WITHOUT an Mobile"
        '
        'label_Total_Cost
        '
        Me.label_Total_Cost.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label_Total_Cost.Location = New System.Drawing.Point(644, 405)
        Me.label_Total_Cost.Name = "label_Total_Cost"
        Me.label_Total_Cost.Size = New System.Drawing.Size(62, 16)
        Me.label_Total_Cost.TabIndex = 106
        Me.label_Total_Cost.Text = "$0.00"
        Me.label_Total_Cost.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Tag_Amount
        '
        Me.Tag_Amount.AutoSize = True
        Me.Tag_Amount.Enabled = False
        Me.Tag_Amount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tag_Amount.Location = New System.Drawing.Point(186, 706)
        Me.Tag_Amount.Name = "Tag_Amount"
        Me.Tag_Amount.Size = New System.Drawing.Size(15, 16)
        Me.Tag_Amount.TabIndex = 376
        Me.Tag_Amount.Text = "0"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label_total_txt_To_send)
        Me.GroupBox1.Controls.Add(Me.Label_tracking_txt_To_send)
        Me.GroupBox1.Controls.Add(Me.Label_people_txt_To_send)
        Me.GroupBox1.Controls.Add(Me.Label_people_cost)
        Me.GroupBox1.Controls.Add(Me.Label_tag_cost)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.label_Tagged_txt)
        Me.GroupBox1.Controls.Add(Me.label_Tracking_txt)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.label_Total_tag_txt)
        Me.GroupBox1.Controls.Add(Me.ShapeContainer2)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(409, 714)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(421, 164)
        Me.GroupBox1.TabIndex = 366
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
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(100, 37)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(66, 16)
        Me.Label9.TabIndex = 113
        Me.Label9.Text = "Tagged"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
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
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(6, 92)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(83, 16)
        Me.Label10.TabIndex = 109
        Me.Label10.Text = "Tracking :"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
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
        'SMS_Reminder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(956, 663)
        Me.Controls.Add(Me.Tag_Amount)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SMS_Reminder"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "176"
        Me.Text = "SMS Reminder"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ContextMenu_Clipboard.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.Send_SMS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.No_Mobile, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
