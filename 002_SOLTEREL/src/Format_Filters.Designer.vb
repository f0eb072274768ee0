Partial Class Format_Filters
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Format_Filters))
        Me.List_Or_Plus = New System.Windows.Forms.ListBox()
        Me.List_Or_Minus = New System.Windows.Forms.ListBox()
        Me.List_And_Plus = New System.Windows.Forms.ListBox()
        Me.List_And_Minus = New System.Windows.Forms.ListBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Or_Plus_Remove = New System.Windows.Forms.Button()
        Me.Filter_Help1 = New System.Windows.Forms.Button()
        Me.Btn_OR_Plus = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Or_Minus_Remove = New System.Windows.Forms.Button()
        Me.Filter_Help2 = New System.Windows.Forms.Button()
        Me.btn_Or_Minus = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.And_Minus_Remove = New System.Windows.Forms.Button()
        Me.Filter_Help4 = New System.Windows.Forms.Button()
        Me.Btn_And_Minus = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.And_Plus_Remove = New System.Windows.Forms.Button()
        Me.Filter_Help3 = New System.Windows.Forms.Button()
        Me.Btn_And_Plus = New System.Windows.Forms.Button()
        Me.Item_list = New System.Windows.Forms.ListBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton_Close = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_Load_now = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.Basic_mode = New System.Windows.Forms.ToolStripButton()
        Me.Advance_Mode = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_English = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Delete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1_Clear = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton1_Save = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_Retrieve = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Help = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Status = New System.Windows.Forms.ListBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.in_group = New System.Windows.Forms.ListBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Act_Ministry = New System.Windows.Forms.ListBox()
        Me.TabPage12 = New System.Windows.Forms.TabPage()
        Me.Pot_Ministry = New System.Windows.Forms.ListBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.In_Date_Choice3 = New System.Windows.Forms.RadioButton()
        Me.In_Date_Choice2 = New System.Windows.Forms.RadioButton()
        Me.In_Date_Choice1 = New System.Windows.Forms.RadioButton()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.In_Date = New System.Windows.Forms.ListBox()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Flexi_Choice3 = New System.Windows.Forms.RadioButton()
        Me.Flexi_Choice2 = New System.Windows.Forms.RadioButton()
        Me.Flexi_Choice1 = New System.Windows.Forms.RadioButton()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Flexi_Items = New System.Windows.Forms.ComboBox()
        Me.Flexi = New System.Windows.Forms.ListBox()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.Fm_Group = New System.Windows.Forms.ListBox()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.Fam_Date_Choice3 = New System.Windows.Forms.RadioButton()
        Me.Fam_Date_Choice2 = New System.Windows.Forms.RadioButton()
        Me.Fam_Date_Choice1 = New System.Windows.Forms.RadioButton()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Fm_Date = New System.Windows.Forms.ListBox()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.Occupation = New System.Windows.Forms.ListBox()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.Suburb = New System.Windows.Forms.ListBox()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.medical_choice3 = New System.Windows.Forms.RadioButton()
        Me.medical_choice2 = New System.Windows.Forms.RadioButton()
        Me.medical_choice1 = New System.Windows.Forms.RadioButton()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Medical = New System.Windows.Forms.ListBox()
        Me.TabPage11 = New System.Windows.Forms.TabPage()
        Me.Relationship = New System.Windows.Forms.ListBox()
        Me.TabPage13 = New System.Windows.Forms.TabPage()
        Me.In_Deceased = New System.Windows.Forms.CheckBox()
        Me.In_Contacts = New System.Windows.Forms.CheckBox()
        Me.In_Archive = New System.Windows.Forms.CheckBox()
        Me.In_Prospect = New System.Windows.Forms.CheckBox()
        Me.In_Privacy = New System.Windows.Forms.CheckBox()
        Me.In_Active = New System.Windows.Forms.CheckBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.In_Condition = New System.Windows.Forms.ListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabPage14 = New System.Windows.Forms.TabPage()
        Me.Fam_Archive = New System.Windows.Forms.CheckBox()
        Me.Fam_Prospect = New System.Windows.Forms.CheckBox()
        Me.Fam_Privacy = New System.Windows.Forms.CheckBox()
        Me.Fam_Active = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.fam_condition = New System.Windows.Forms.ListBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TabPage15 = New System.Windows.Forms.TabPage()
        Me.Sms_list = New System.Windows.Forms.ListBox()
        Me.TabPage16 = New System.Windows.Forms.TabPage()
        Me.Email_list = New System.Windows.Forms.ListBox()
        Me.Title = New System.Windows.Forms.Label()
        Me.btn_data = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Basic_platform = New System.Windows.Forms.Panel()
        Me.btn_Ok = New System.Windows.Forms.Button()
        Me.Basic_Label_6 = New System.Windows.Forms.Label()
        Me.Basic_Occupation = New System.Windows.Forms.CheckedListBox()
        Me.Basic_Label_8 = New System.Windows.Forms.Label()
        Me.Basic_Family_Group = New System.Windows.Forms.CheckedListBox()
        Me.Basic_Label_5 = New System.Windows.Forms.Label()
        Me.Basic_SMS = New System.Windows.Forms.CheckedListBox()
        Me.Basic_Label_7 = New System.Windows.Forms.Label()
        Me.Basic_Email = New System.Windows.Forms.CheckedListBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Basic_Label_4 = New System.Windows.Forms.Label()
        Me.Basic_Potential = New System.Windows.Forms.CheckedListBox()
        Me.Basic_Label_3 = New System.Windows.Forms.Label()
        Me.Basic_Status = New System.Windows.Forms.CheckedListBox()
        Me.Basic_Label_1 = New System.Windows.Forms.Label()
        Me.Basic_Group = New System.Windows.Forms.CheckedListBox()
        Me.Basic_Label_2 = New System.Windows.Forms.Label()
        Me.Basic_Active = New System.Windows.Forms.CheckedListBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage12.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.TabPage11.SuspendLayout()
        Me.TabPage13.SuspendLayout()
        Me.TabPage14.SuspendLayout()
        Me.TabPage15.SuspendLayout()
        Me.TabPage16.SuspendLayout()
        Me.Basic_platform.SuspendLayout()
        Me.SuspendLayout()
        '
        'List_Or_Plus
        '
        Me.List_Or_Plus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.List_Or_Plus.FormattingEnabled = True
        Me.List_Or_Plus.ItemHeight = 16
        Me.List_Or_Plus.Location = New System.Drawing.Point(6, 68)
        Me.List_Or_Plus.Name = "List_Or_Plus"
        Me.List_Or_Plus.Size = New System.Drawing.Size(305, 68)
        Me.List_Or_Plus.TabIndex = 42
        Me.ToolTip1.SetToolTip(Me.List_Or_Plus, "For a person to Pass through the Filters they must be in one of the 'OR+' filters")
        '
        'List_Or_Minus
        '
        Me.List_Or_Minus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.List_Or_Minus.FormattingEnabled = True
        Me.List_Or_Minus.ItemHeight = 16
        Me.List_Or_Minus.Location = New System.Drawing.Point(6, 71)
        Me.List_Or_Minus.Name = "List_Or_Minus"
        Me.List_Or_Minus.Size = New System.Drawing.Size(305, 68)
        Me.List_Or_Minus.TabIndex = 45
        Me.ToolTip1.SetToolTip(Me.List_Or_Minus, "For a person to Pass through the Filters they must NOT be in one of the 'OR-' fil" &
        "ters")
        '
        'List_And_Plus
        '
        Me.List_And_Plus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.List_And_Plus.FormattingEnabled = True
        Me.List_And_Plus.ItemHeight = 16
        Me.List_And_Plus.Location = New System.Drawing.Point(6, 71)
        Me.List_And_Plus.Name = "List_And_Plus"
        Me.List_And_Plus.Size = New System.Drawing.Size(305, 68)
        Me.List_And_Plus.TabIndex = 48
        Me.ToolTip1.SetToolTip(Me.List_And_Plus, "For a person to Pass through the Filters they must be in All of the 'And+' filters" &
        "")
        '
        'List_And_Minus
        '
        Me.List_And_Minus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.List_And_Minus.FormattingEnabled = True
        Me.List_And_Minus.ItemHeight = 16
        Me.List_And_Minus.Location = New System.Drawing.Point(6, 71)
        Me.List_And_Minus.Name = "List_And_Minus"
        Me.List_And_Minus.Size = New System.Drawing.Size(305, 68)
        Me.List_And_Minus.TabIndex = 51
        Me.ToolTip1.SetToolTip(Me.List_And_Minus, "For a person to Pass through the Filters they must NOT be in All of the 'And-' fi" &
        "lters")
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Or_Plus_Remove)
        Me.GroupBox1.Controls.Add(Me.Filter_Help1)
        Me.GroupBox1.Controls.Add(Me.List_Or_Plus)
        Me.GroupBox1.Controls.Add(Me.Btn_OR_Plus)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(594, 54)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(319, 144)
        Me.GroupBox1.TabIndex = 12
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Or + "
        '
        'Or_Plus_Remove
        '
        Me.Or_Plus_Remove.Enabled = False
        Me.Or_Plus_Remove.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Or_Plus_Remove.Image = CType(resources.GetObject("Or_Plus_Remove.Image"), System.Drawing.Image)
        Me.Or_Plus_Remove.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Or_Plus_Remove.Location = New System.Drawing.Point(271, 21)
        Me.Or_Plus_Remove.Name = "Or_Plus_Remove"
        Me.Or_Plus_Remove.Size = New System.Drawing.Size(40, 43)
        Me.Or_Plus_Remove.TabIndex = 43
        Me.Or_Plus_Remove.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Or_Plus_Remove.UseVisualStyleBackColor = True
        '
        'Filter_Help1
        '
        Me.Filter_Help1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Filter_Help1.Image = CType(resources.GetObject("Filter_Help1.Image"), System.Drawing.Image)
        Me.Filter_Help1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Filter_Help1.Location = New System.Drawing.Point(225, 21)
        Me.Filter_Help1.Name = "Filter_Help1"
        Me.Filter_Help1.Size = New System.Drawing.Size(40, 43)
        Me.Filter_Help1.TabIndex = 41
        Me.Filter_Help1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Filter_Help1.UseVisualStyleBackColor = True
        '
        'Btn_OR_Plus
        '
        Me.Btn_OR_Plus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_OR_Plus.Image = CType(resources.GetObject("Btn_OR_Plus.Image"), System.Drawing.Image)
        Me.Btn_OR_Plus.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_OR_Plus.Location = New System.Drawing.Point(6, 21)
        Me.Btn_OR_Plus.Name = "Btn_OR_Plus"
        Me.Btn_OR_Plus.Size = New System.Drawing.Size(213, 43)
        Me.Btn_OR_Plus.TabIndex = 40
        Me.Btn_OR_Plus.Text = "Must be in ANY group"
        Me.Btn_OR_Plus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_OR_Plus.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Or_Minus_Remove)
        Me.GroupBox2.Controls.Add(Me.Filter_Help2)
        Me.GroupBox2.Controls.Add(Me.btn_Or_Minus)
        Me.GroupBox2.Controls.Add(Me.List_Or_Minus)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(594, 204)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(319, 144)
        Me.GroupBox2.TabIndex = 13
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Or -"
        '
        'Or_Minus_Remove
        '
        Me.Or_Minus_Remove.Enabled = False
        Me.Or_Minus_Remove.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Or_Minus_Remove.Image = CType(resources.GetObject("Or_Minus_Remove.Image"), System.Drawing.Image)
        Me.Or_Minus_Remove.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Or_Minus_Remove.Location = New System.Drawing.Point(271, 24)
        Me.Or_Minus_Remove.Name = "Or_Minus_Remove"
        Me.Or_Minus_Remove.Size = New System.Drawing.Size(40, 43)
        Me.Or_Minus_Remove.TabIndex = 46
        Me.Or_Minus_Remove.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Or_Minus_Remove.UseVisualStyleBackColor = True
        '
        'Filter_Help2
        '
        Me.Filter_Help2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Filter_Help2.Image = CType(resources.GetObject("Filter_Help2.Image"), System.Drawing.Image)
        Me.Filter_Help2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Filter_Help2.Location = New System.Drawing.Point(225, 24)
        Me.Filter_Help2.Name = "Filter_Help2"
        Me.Filter_Help2.Size = New System.Drawing.Size(40, 43)
        Me.Filter_Help2.TabIndex = 44
        Me.Filter_Help2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Filter_Help2.UseVisualStyleBackColor = True
        '
        'btn_Or_Minus
        '
        Me.btn_Or_Minus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Or_Minus.Image = CType(resources.GetObject("btn_Or_Minus.Image"), System.Drawing.Image)
        Me.btn_Or_Minus.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Or_Minus.Location = New System.Drawing.Point(6, 24)
        Me.btn_Or_Minus.Name = "btn_Or_Minus"
        Me.btn_Or_Minus.Size = New System.Drawing.Size(213, 43)
        Me.btn_Or_Minus.TabIndex = 43
        Me.btn_Or_Minus.Text = "Must NOT be in ANY  group"
        Me.btn_Or_Minus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Or_Minus.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.And_Minus_Remove)
        Me.GroupBox3.Controls.Add(Me.Filter_Help4)
        Me.GroupBox3.Controls.Add(Me.List_And_Minus)
        Me.GroupBox3.Controls.Add(Me.Btn_And_Minus)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(594, 504)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(319, 144)
        Me.GroupBox3.TabIndex = 14
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "And -"
        '
        'And_Minus_Remove
        '
        Me.And_Minus_Remove.Enabled = False
        Me.And_Minus_Remove.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.And_Minus_Remove.Image = CType(resources.GetObject("And_Minus_Remove.Image"), System.Drawing.Image)
        Me.And_Minus_Remove.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.And_Minus_Remove.Location = New System.Drawing.Point(271, 24)
        Me.And_Minus_Remove.Name = "And_Minus_Remove"
        Me.And_Minus_Remove.Size = New System.Drawing.Size(40, 43)
        Me.And_Minus_Remove.TabIndex = 52
        Me.And_Minus_Remove.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.And_Minus_Remove.UseVisualStyleBackColor = True
        '
        'Filter_Help4
        '
        Me.Filter_Help4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Filter_Help4.Image = CType(resources.GetObject("Filter_Help4.Image"), System.Drawing.Image)
        Me.Filter_Help4.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Filter_Help4.Location = New System.Drawing.Point(225, 24)
        Me.Filter_Help4.Name = "Filter_Help4"
        Me.Filter_Help4.Size = New System.Drawing.Size(40, 43)
        Me.Filter_Help4.TabIndex = 50
        Me.Filter_Help4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Filter_Help4.UseVisualStyleBackColor = True
        '
        'Btn_And_Minus
        '
        Me.Btn_And_Minus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_And_Minus.Image = CType(resources.GetObject("Btn_And_Minus.Image"), System.Drawing.Image)
        Me.Btn_And_Minus.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_And_Minus.Location = New System.Drawing.Point(6, 24)
        Me.Btn_And_Minus.Name = "Btn_And_Minus"
        Me.Btn_And_Minus.Size = New System.Drawing.Size(213, 43)
        Me.Btn_And_Minus.TabIndex = 49
        Me.Btn_And_Minus.Text = "Must NOT be in ALL groups"
        Me.Btn_And_Minus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_And_Minus.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.And_Plus_Remove)
        Me.GroupBox4.Controls.Add(Me.Filter_Help3)
        Me.GroupBox4.Controls.Add(Me.List_And_Plus)
        Me.GroupBox4.Controls.Add(Me.Btn_And_Plus)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(594, 354)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(319, 144)
        Me.GroupBox4.TabIndex = 15
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "And +"
        '
        'And_Plus_Remove
        '
        Me.And_Plus_Remove.Enabled = False
        Me.And_Plus_Remove.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.And_Plus_Remove.Image = CType(resources.GetObject("And_Plus_Remove.Image"), System.Drawing.Image)
        Me.And_Plus_Remove.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.And_Plus_Remove.Location = New System.Drawing.Point(271, 24)
        Me.And_Plus_Remove.Name = "And_Plus_Remove"
        Me.And_Plus_Remove.Size = New System.Drawing.Size(40, 43)
        Me.And_Plus_Remove.TabIndex = 49
        Me.And_Plus_Remove.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.And_Plus_Remove.UseVisualStyleBackColor = True
        '
        'Filter_Help3
        '
        Me.Filter_Help3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Filter_Help3.Image = CType(resources.GetObject("Filter_Help3.Image"), System.Drawing.Image)
        Me.Filter_Help3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Filter_Help3.Location = New System.Drawing.Point(225, 24)
        Me.Filter_Help3.Name = "Filter_Help3"
        Me.Filter_Help3.Size = New System.Drawing.Size(40, 43)
        Me.Filter_Help3.TabIndex = 47
        Me.Filter_Help3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Filter_Help3.UseVisualStyleBackColor = True
        '
        'Btn_And_Plus
        '
        Me.Btn_And_Plus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_And_Plus.Image = CType(resources.GetObject("Btn_And_Plus.Image"), System.Drawing.Image)
        Me.Btn_And_Plus.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_And_Plus.Location = New System.Drawing.Point(6, 24)
        Me.Btn_And_Plus.Name = "Btn_And_Plus"
        Me.Btn_And_Plus.Size = New System.Drawing.Size(213, 43)
        Me.Btn_And_Plus.TabIndex = 46
        Me.Btn_And_Plus.Text = "Must be in ALL groups"
        Me.Btn_And_Plus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_And_Plus.UseVisualStyleBackColor = True
        '
        'Item_list
        '
        Me.Item_list.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Item_list.FormattingEnabled = True
        Me.Item_list.ItemHeight = 20
        Me.Item_list.Location = New System.Drawing.Point(24, 62)
        Me.Item_list.Name = "Item_list"
        Me.Item_list.Size = New System.Drawing.Size(189, 344)
        Me.Item_list.TabIndex = 0
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton_Close, Me.ToolStripButton_Load_now, Me.ToolStripSeparator5, Me.Basic_mode, Me.Advance_Mode, Me.ToolStripSeparator1, Me.ToolStripButton_English, Me.ToolStripSeparator4, Me.ToolStripButton_Delete, Me.ToolStripButton1_Clear, Me.ToolStripSeparator2, Me.ToolStripButton1_Save, Me.ToolStripButton_Retrieve, Me.ToolStripSeparator6, Me.ToolStripButton_Help})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(935, 54)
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
        'ToolStripButton_Load_now
        '
        Me.ToolStripButton_Load_now.AutoSize = False
        Me.ToolStripButton_Load_now.Image = CType(resources.GetObject("ToolStripButton_Load_now.Image"), System.Drawing.Image)
        Me.ToolStripButton_Load_now.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Load_now.Name = "ToolStripButton_Load_now"
        Me.ToolStripButton_Load_now.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Load_now.Text = "&Process"
        Me.ToolStripButton_Load_now.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 54)
        '
        'Basic_mode
        '
        Me.Basic_mode.AutoSize = False
        Me.Basic_mode.Checked = True
        Me.Basic_mode.CheckOnClick = True
        Me.Basic_mode.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Basic_mode.Image = CType(resources.GetObject("Basic_mode.Image"), System.Drawing.Image)
        Me.Basic_mode.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Basic_mode.Name = "Basic_mode"
        Me.Basic_mode.Size = New System.Drawing.Size(58, 51)
        Me.Basic_mode.Text = "Basic"
        Me.Basic_mode.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Advance_Mode
        '
        Me.Advance_Mode.AutoSize = False
        Me.Advance_Mode.CheckOnClick = True
        Me.Advance_Mode.Image = CType(resources.GetObject("Advance_Mode.Image"), System.Drawing.Image)
        Me.Advance_Mode.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Advance_Mode.Name = "Advance_Mode"
        Me.Advance_Mode.Size = New System.Drawing.Size(58, 51)
        Me.Advance_Mode.Text = "Advanced"
        Me.Advance_Mode.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripButton_English
        '
        Me.ToolStripButton_English.AutoSize = False
        Me.ToolStripButton_English.Image = CType(resources.GetObject("ToolStripButton_English.Image"), System.Drawing.Image)
        Me.ToolStripButton_English.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_English.Name = "ToolStripButton_English"
        Me.ToolStripButton_English.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_English.Text = "&English"
        Me.ToolStripButton_English.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripButton_Delete
        '
        Me.ToolStripButton_Delete.AutoSize = False
        Me.ToolStripButton_Delete.Image = CType(resources.GetObject("ToolStripButton_Delete.Image"), System.Drawing.Image)
        Me.ToolStripButton_Delete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Delete.Name = "ToolStripButton_Delete"
        Me.ToolStripButton_Delete.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Delete.Text = "&Remove"
        Me.ToolStripButton_Delete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton1_Clear
        '
        Me.ToolStripButton1_Clear.AutoSize = False
        Me.ToolStripButton1_Clear.Image = CType(resources.GetObject("ToolStripButton1_Clear.Image"), System.Drawing.Image)
        Me.ToolStripButton1_Clear.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1_Clear.Name = "ToolStripButton1_Clear"
        Me.ToolStripButton1_Clear.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton1_Clear.Text = "Rese&t"
        Me.ToolStripButton1_Clear.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripButton1_Save
        '
        Me.ToolStripButton1_Save.AutoSize = False
        Me.ToolStripButton1_Save.Image = CType(resources.GetObject("ToolStripButton1_Save.Image"), System.Drawing.Image)
        Me.ToolStripButton1_Save.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1_Save.Name = "ToolStripButton1_Save"
        Me.ToolStripButton1_Save.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton1_Save.Text = "Sa&ve"
        Me.ToolStripButton1_Save.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton_Retrieve
        '
        Me.ToolStripButton_Retrieve.AutoSize = False
        Me.ToolStripButton_Retrieve.Image = CType(resources.GetObject("ToolStripButton_Retrieve.Image"), System.Drawing.Image)
        Me.ToolStripButton_Retrieve.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Retrieve.Name = "ToolStripButton_Retrieve"
        Me.ToolStripButton_Retrieve.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Retrieve.Text = "Retrie&ve"
        Me.ToolStripButton_Retrieve.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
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
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.TabControl)
        Me.GroupBox5.Controls.Add(Me.Title)
        Me.GroupBox5.Location = New System.Drawing.Point(240, 54)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(331, 594)
        Me.GroupBox5.TabIndex = 53
        Me.GroupBox5.TabStop = False
        '
        'TabControl
        '
        Me.TabControl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TabControl.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.TabControl.Controls.Add(Me.TabPage1)
        Me.TabControl.Controls.Add(Me.TabPage2)
        Me.TabControl.Controls.Add(Me.TabPage3)
        Me.TabControl.Controls.Add(Me.TabPage12)
        Me.TabControl.Controls.Add(Me.TabPage4)
        Me.TabControl.Controls.Add(Me.TabPage5)
        Me.TabControl.Controls.Add(Me.TabPage6)
        Me.TabControl.Controls.Add(Me.TabPage7)
        Me.TabControl.Controls.Add(Me.TabPage8)
        Me.TabControl.Controls.Add(Me.TabPage9)
        Me.TabControl.Controls.Add(Me.TabPage10)
        Me.TabControl.Controls.Add(Me.TabPage11)
        Me.TabControl.Controls.Add(Me.TabPage13)
        Me.TabControl.Controls.Add(Me.TabPage14)
        Me.TabControl.Controls.Add(Me.TabPage15)
        Me.TabControl.Controls.Add(Me.TabPage16)
        Me.TabControl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl.ItemSize = New System.Drawing.Size(60, 20)
        Me.TabControl.Location = New System.Drawing.Point(8, 19)
        Me.TabControl.Multiline = True
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(320, 575)
        Me.TabControl.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl.TabIndex = 5
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Status)
        Me.TabPage1.Location = New System.Drawing.Point(4, 93)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(312, 478)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Status"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Status
        '
        Me.Status.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status.FormattingEnabled = True
        Me.Status.ItemHeight = 16
        Me.Status.Location = New System.Drawing.Point(3, 12)
        Me.Status.Name = "Status"
        Me.Status.Size = New System.Drawing.Size(301, 532)
        Me.Status.TabIndex = 1
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.in_group)
        Me.TabPage2.Location = New System.Drawing.Point(4, 93)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(312, 478)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "In Group"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'in_group
        '
        Me.in_group.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.in_group.FormattingEnabled = True
        Me.in_group.ItemHeight = 16
        Me.in_group.Location = New System.Drawing.Point(3, 12)
        Me.in_group.Name = "in_group"
        Me.in_group.Size = New System.Drawing.Size(301, 532)
        Me.in_group.TabIndex = 2
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Act_Ministry)
        Me.TabPage3.Location = New System.Drawing.Point(4, 93)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(312, 478)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Min Act"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Act_Ministry
        '
        Me.Act_Ministry.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Act_Ministry.FormattingEnabled = True
        Me.Act_Ministry.ItemHeight = 16
        Me.Act_Ministry.Location = New System.Drawing.Point(3, 12)
        Me.Act_Ministry.Name = "Act_Ministry"
        Me.Act_Ministry.Size = New System.Drawing.Size(301, 532)
        Me.Act_Ministry.TabIndex = 3
        '
        'TabPage12
        '
        Me.TabPage12.Controls.Add(Me.Pot_Ministry)
        Me.TabPage12.Location = New System.Drawing.Point(4, 93)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Size = New System.Drawing.Size(312, 478)
        Me.TabPage12.TabIndex = 13
        Me.TabPage12.Text = "Min Pot"
        Me.TabPage12.UseVisualStyleBackColor = True
        '
        'Pot_Ministry
        '
        Me.Pot_Ministry.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pot_Ministry.FormattingEnabled = True
        Me.Pot_Ministry.ItemHeight = 16
        Me.Pot_Ministry.Location = New System.Drawing.Point(3, 12)
        Me.Pot_Ministry.Name = "Pot_Ministry"
        Me.Pot_Ministry.Size = New System.Drawing.Size(301, 532)
        Me.Pot_Ministry.TabIndex = 4
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.In_Date_Choice3)
        Me.TabPage4.Controls.Add(Me.In_Date_Choice2)
        Me.TabPage4.Controls.Add(Me.In_Date_Choice1)
        Me.TabPage4.Controls.Add(Me.Panel6)
        Me.TabPage4.Controls.Add(Me.In_Date)
        Me.TabPage4.Location = New System.Drawing.Point(4, 93)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(312, 478)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "In_dat"
        '
        'In_Date_Choice3
        '
        Me.In_Date_Choice3.AutoSize = True
        Me.In_Date_Choice3.BackColor = System.Drawing.Color.White
        Me.In_Date_Choice3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.In_Date_Choice3.Location = New System.Drawing.Point(9, 61)
        Me.In_Date_Choice3.Name = "In_Date_Choice3"
        Me.In_Date_Choice3.Size = New System.Drawing.Size(200, 20)
        Me.In_Date_Choice3.TabIndex = 7
        Me.In_Date_Choice3.Text = "A part of the Group && Tagged"
        Me.In_Date_Choice3.UseVisualStyleBackColor = False
        '
        'In_Date_Choice2
        '
        Me.In_Date_Choice2.AutoSize = True
        Me.In_Date_Choice2.BackColor = System.Drawing.Color.White
        Me.In_Date_Choice2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.In_Date_Choice2.Location = New System.Drawing.Point(9, 35)
        Me.In_Date_Choice2.Name = "In_Date_Choice2"
        Me.In_Date_Choice2.Size = New System.Drawing.Size(224, 20)
        Me.In_Date_Choice2.TabIndex = 6
        Me.In_Date_Choice2.Text = "A part of the Group && Not Tagged"
        Me.In_Date_Choice2.UseVisualStyleBackColor = False
        '
        'In_Date_Choice1
        '
        Me.In_Date_Choice1.AutoSize = True
        Me.In_Date_Choice1.BackColor = System.Drawing.Color.White
        Me.In_Date_Choice1.Checked = True
        Me.In_Date_Choice1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.In_Date_Choice1.Location = New System.Drawing.Point(9, 9)
        Me.In_Date_Choice1.Name = "In_Date_Choice1"
        Me.In_Date_Choice1.Size = New System.Drawing.Size(136, 20)
        Me.In_Date_Choice1.TabIndex = 5
        Me.In_Date_Choice1.TabStop = True
        Me.In_Date_Choice1.Text = "A part of the Group"
        Me.In_Date_Choice1.UseVisualStyleBackColor = False
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.White
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Location = New System.Drawing.Point(3, 4)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(301, 81)
        Me.Panel6.TabIndex = 24
        '
        'In_Date
        '
        Me.In_Date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.In_Date.FormattingEnabled = True
        Me.In_Date.ItemHeight = 16
        Me.In_Date.Location = New System.Drawing.Point(3, 92)
        Me.In_Date.Name = "In_Date"
        Me.In_Date.Size = New System.Drawing.Size(301, 452)
        Me.In_Date.TabIndex = 8
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Flexi_Choice3)
        Me.TabPage5.Controls.Add(Me.Flexi_Choice2)
        Me.TabPage5.Controls.Add(Me.Flexi_Choice1)
        Me.TabPage5.Controls.Add(Me.Panel5)
        Me.TabPage5.Controls.Add(Me.Label2)
        Me.TabPage5.Controls.Add(Me.Flexi_Items)
        Me.TabPage5.Controls.Add(Me.Flexi)
        Me.TabPage5.Location = New System.Drawing.Point(4, 93)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(312, 478)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Flexi"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'Flexi_Choice3
        '
        Me.Flexi_Choice3.AutoSize = True
        Me.Flexi_Choice3.BackColor = System.Drawing.Color.White
        Me.Flexi_Choice3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Flexi_Choice3.Location = New System.Drawing.Point(9, 61)
        Me.Flexi_Choice3.Name = "Flexi_Choice3"
        Me.Flexi_Choice3.Size = New System.Drawing.Size(200, 20)
        Me.Flexi_Choice3.TabIndex = 11
        Me.Flexi_Choice3.Text = "A part of the Group && Tagged"
        Me.Flexi_Choice3.UseVisualStyleBackColor = False
        '
        'Flexi_Choice2
        '
        Me.Flexi_Choice2.AutoSize = True
        Me.Flexi_Choice2.BackColor = System.Drawing.Color.White
        Me.Flexi_Choice2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Flexi_Choice2.Location = New System.Drawing.Point(9, 35)
        Me.Flexi_Choice2.Name = "Flexi_Choice2"
        Me.Flexi_Choice2.Size = New System.Drawing.Size(224, 20)
        Me.Flexi_Choice2.TabIndex = 10
        Me.Flexi_Choice2.Text = "A part of the Group && Not Tagged"
        Me.Flexi_Choice2.UseVisualStyleBackColor = False
        '
        'Flexi_Choice1
        '
        Me.Flexi_Choice1.AutoSize = True
        Me.Flexi_Choice1.BackColor = System.Drawing.Color.White
        Me.Flexi_Choice1.Checked = True
        Me.Flexi_Choice1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Flexi_Choice1.Location = New System.Drawing.Point(9, 9)
        Me.Flexi_Choice1.Name = "Flexi_Choice1"
        Me.Flexi_Choice1.Size = New System.Drawing.Size(136, 20)
        Me.Flexi_Choice1.TabIndex = 9
        Me.Flexi_Choice1.TabStop = True
        Me.Flexi_Choice1.Text = "A part of the Group"
        Me.Flexi_Choice1.UseVisualStyleBackColor = False
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.White
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Location = New System.Drawing.Point(3, 4)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(301, 81)
        Me.Panel5.TabIndex = 30
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(3, 98)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(168, 16)
        Me.Label2.TabIndex = 29
        Me.Label2.Text = "Flexi Description (Optional)"
        '
        'Flexi_Items
        '
        Me.Flexi_Items.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Flexi_Items.FormattingEnabled = True
        Me.Flexi_Items.Location = New System.Drawing.Point(3, 126)
        Me.Flexi_Items.MaxLength = 30
        Me.Flexi_Items.Name = "Flexi_Items"
        Me.Flexi_Items.Size = New System.Drawing.Size(301, 24)
        Me.Flexi_Items.TabIndex = 12
        '
        'Flexi
        '
        Me.Flexi.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Flexi.FormattingEnabled = True
        Me.Flexi.ItemHeight = 16
        Me.Flexi.Location = New System.Drawing.Point(3, 156)
        Me.Flexi.Name = "Flexi"
        Me.Flexi.Size = New System.Drawing.Size(301, 388)
        Me.Flexi.TabIndex = 13
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Fm_Group)
        Me.TabPage6.Location = New System.Drawing.Point(4, 93)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(312, 478)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Fam Grp"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'Fm_Group
        '
        Me.Fm_Group.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Fm_Group.FormattingEnabled = True
        Me.Fm_Group.ItemHeight = 16
        Me.Fm_Group.Location = New System.Drawing.Point(3, 12)
        Me.Fm_Group.Name = "Fm_Group"
        Me.Fm_Group.Size = New System.Drawing.Size(301, 532)
        Me.Fm_Group.TabIndex = 14
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.Fam_Date_Choice3)
        Me.TabPage7.Controls.Add(Me.Fam_Date_Choice2)
        Me.TabPage7.Controls.Add(Me.Fam_Date_Choice1)
        Me.TabPage7.Controls.Add(Me.Panel4)
        Me.TabPage7.Controls.Add(Me.Fm_Date)
        Me.TabPage7.Location = New System.Drawing.Point(4, 93)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(312, 478)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "Fam Dt"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'Fam_Date_Choice3
        '
        Me.Fam_Date_Choice3.AutoSize = True
        Me.Fam_Date_Choice3.BackColor = System.Drawing.Color.White
        Me.Fam_Date_Choice3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Fam_Date_Choice3.Location = New System.Drawing.Point(9, 61)
        Me.Fam_Date_Choice3.Name = "Fam_Date_Choice3"
        Me.Fam_Date_Choice3.Size = New System.Drawing.Size(200, 20)
        Me.Fam_Date_Choice3.TabIndex = 17
        Me.Fam_Date_Choice3.Text = "A part of the Group && Tagged"
        Me.Fam_Date_Choice3.UseVisualStyleBackColor = False
        '
        'Fam_Date_Choice2
        '
        Me.Fam_Date_Choice2.AutoSize = True
        Me.Fam_Date_Choice2.BackColor = System.Drawing.Color.White
        Me.Fam_Date_Choice2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Fam_Date_Choice2.Location = New System.Drawing.Point(9, 35)
        Me.Fam_Date_Choice2.Name = "Fam_Date_Choice2"
        Me.Fam_Date_Choice2.Size = New System.Drawing.Size(224, 20)
        Me.Fam_Date_Choice2.TabIndex = 16
        Me.Fam_Date_Choice2.Text = "A part of the Group && Not Tagged"
        Me.Fam_Date_Choice2.UseVisualStyleBackColor = False
        '
        'Fam_Date_Choice1
        '
        Me.Fam_Date_Choice1.AutoSize = True
        Me.Fam_Date_Choice1.BackColor = System.Drawing.Color.White
        Me.Fam_Date_Choice1.Checked = True
        Me.Fam_Date_Choice1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Fam_Date_Choice1.Location = New System.Drawing.Point(9, 9)
        Me.Fam_Date_Choice1.Name = "Fam_Date_Choice1"
        Me.Fam_Date_Choice1.Size = New System.Drawing.Size(136, 20)
        Me.Fam_Date_Choice1.TabIndex = 15
        Me.Fam_Date_Choice1.TabStop = True
        Me.Fam_Date_Choice1.Text = "A part of the Group"
        Me.Fam_Date_Choice1.UseVisualStyleBackColor = False
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.White
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Location = New System.Drawing.Point(3, 5)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(301, 81)
        Me.Panel4.TabIndex = 26
        '
        'Fm_Date
        '
        Me.Fm_Date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Fm_Date.FormattingEnabled = True
        Me.Fm_Date.ItemHeight = 16
        Me.Fm_Date.Location = New System.Drawing.Point(3, 92)
        Me.Fm_Date.Name = "Fm_Date"
        Me.Fm_Date.Size = New System.Drawing.Size(301, 452)
        Me.Fm_Date.TabIndex = 18
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.Occupation)
        Me.TabPage8.Location = New System.Drawing.Point(4, 93)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(312, 478)
        Me.TabPage8.TabIndex = 8
        Me.TabPage8.Text = "Occup"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'Occupation
        '
        Me.Occupation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Occupation.FormattingEnabled = True
        Me.Occupation.ItemHeight = 16
        Me.Occupation.Location = New System.Drawing.Point(3, 12)
        Me.Occupation.Name = "Occupation"
        Me.Occupation.Size = New System.Drawing.Size(301, 532)
        Me.Occupation.TabIndex = 19
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.Suburb)
        Me.TabPage9.Location = New System.Drawing.Point(4, 93)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(312, 478)
        Me.TabPage9.TabIndex = 9
        Me.TabPage9.Text = "sub"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'Suburb
        '
        Me.Suburb.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Suburb.FormattingEnabled = True
        Me.Suburb.ItemHeight = 16
        Me.Suburb.Location = New System.Drawing.Point(3, 12)
        Me.Suburb.Name = "Suburb"
        Me.Suburb.Size = New System.Drawing.Size(301, 532)
        Me.Suburb.TabIndex = 20
        '
        'TabPage10
        '
        Me.TabPage10.Controls.Add(Me.medical_choice3)
        Me.TabPage10.Controls.Add(Me.medical_choice2)
        Me.TabPage10.Controls.Add(Me.medical_choice1)
        Me.TabPage10.Controls.Add(Me.Panel3)
        Me.TabPage10.Controls.Add(Me.Medical)
        Me.TabPage10.Location = New System.Drawing.Point(4, 93)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Size = New System.Drawing.Size(312, 478)
        Me.TabPage10.TabIndex = 10
        Me.TabPage10.Text = "Medical"
        Me.TabPage10.UseVisualStyleBackColor = True
        '
        'medical_choice3
        '
        Me.medical_choice3.AutoSize = True
        Me.medical_choice3.BackColor = System.Drawing.Color.White
        Me.medical_choice3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.medical_choice3.Location = New System.Drawing.Point(9, 61)
        Me.medical_choice3.Name = "medical_choice3"
        Me.medical_choice3.Size = New System.Drawing.Size(246, 20)
        Me.medical_choice3.TabIndex = 23
        Me.medical_choice3.Text = "A part of the group with medical notes"
        Me.medical_choice3.UseVisualStyleBackColor = False
        '
        'medical_choice2
        '
        Me.medical_choice2.AutoSize = True
        Me.medical_choice2.BackColor = System.Drawing.Color.White
        Me.medical_choice2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.medical_choice2.Location = New System.Drawing.Point(9, 35)
        Me.medical_choice2.Name = "medical_choice2"
        Me.medical_choice2.Size = New System.Drawing.Size(239, 20)
        Me.medical_choice2.TabIndex = 22
        Me.medical_choice2.Text = "A part of the group no medical notes"
        Me.medical_choice2.UseVisualStyleBackColor = False
        '
        'medical_choice1
        '
        Me.medical_choice1.AutoSize = True
        Me.medical_choice1.BackColor = System.Drawing.Color.White
        Me.medical_choice1.Checked = True
        Me.medical_choice1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.medical_choice1.Location = New System.Drawing.Point(9, 9)
        Me.medical_choice1.Name = "medical_choice1"
        Me.medical_choice1.Size = New System.Drawing.Size(136, 20)
        Me.medical_choice1.TabIndex = 21
        Me.medical_choice1.TabStop = True
        Me.medical_choice1.Text = "A part of the Group"
        Me.medical_choice1.UseVisualStyleBackColor = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.White
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Location = New System.Drawing.Point(3, 4)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(301, 81)
        Me.Panel3.TabIndex = 26
        '
        'Medical
        '
        Me.Medical.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Medical.FormattingEnabled = True
        Me.Medical.ItemHeight = 16
        Me.Medical.Location = New System.Drawing.Point(3, 92)
        Me.Medical.Name = "Medical"
        Me.Medical.Size = New System.Drawing.Size(301, 452)
        Me.Medical.TabIndex = 24
        '
        'TabPage11
        '
        Me.TabPage11.Controls.Add(Me.Relationship)
        Me.TabPage11.Location = New System.Drawing.Point(4, 93)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Size = New System.Drawing.Size(312, 478)
        Me.TabPage11.TabIndex = 11
        Me.TabPage11.Text = "Relationships"
        Me.TabPage11.UseVisualStyleBackColor = True
        '
        'Relationship
        '
        Me.Relationship.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Relationship.FormattingEnabled = True
        Me.Relationship.ItemHeight = 16
        Me.Relationship.Location = New System.Drawing.Point(3, 12)
        Me.Relationship.Name = "Relationship"
        Me.Relationship.Size = New System.Drawing.Size(301, 532)
        Me.Relationship.TabIndex = 25
        '
        'TabPage13
        '
        Me.TabPage13.Controls.Add(Me.In_Deceased)
        Me.TabPage13.Controls.Add(Me.In_Contacts)
        Me.TabPage13.Controls.Add(Me.In_Archive)
        Me.TabPage13.Controls.Add(Me.In_Prospect)
        Me.TabPage13.Controls.Add(Me.In_Privacy)
        Me.TabPage13.Controls.Add(Me.In_Active)
        Me.TabPage13.Controls.Add(Me.Panel2)
        Me.TabPage13.Controls.Add(Me.Label6)
        Me.TabPage13.Controls.Add(Me.In_Condition)
        Me.TabPage13.Controls.Add(Me.Label1)
        Me.TabPage13.Location = New System.Drawing.Point(4, 93)
        Me.TabPage13.Name = "TabPage13"
        Me.TabPage13.Size = New System.Drawing.Size(312, 478)
        Me.TabPage13.TabIndex = 12
        Me.TabPage13.Text = "In_Con"
        Me.TabPage13.UseVisualStyleBackColor = True
        '
        'In_Deceased
        '
        Me.In_Deceased.AutoSize = True
        Me.In_Deceased.BackColor = System.Drawing.Color.White
        Me.In_Deceased.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.In_Deceased.Location = New System.Drawing.Point(204, 64)
        Me.In_Deceased.Name = "In_Deceased"
        Me.In_Deceased.Size = New System.Drawing.Size(91, 20)
        Me.In_Deceased.TabIndex = 31
        Me.In_Deceased.Text = "Deceased"
        Me.In_Deceased.UseVisualStyleBackColor = False
        '
        'In_Contacts
        '
        Me.In_Contacts.AutoSize = True
        Me.In_Contacts.BackColor = System.Drawing.Color.White
        Me.In_Contacts.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.In_Contacts.Location = New System.Drawing.Point(107, 64)
        Me.In_Contacts.Name = "In_Contacts"
        Me.In_Contacts.Size = New System.Drawing.Size(79, 20)
        Me.In_Contacts.TabIndex = 30
        Me.In_Contacts.Text = "Contacts"
        Me.In_Contacts.UseVisualStyleBackColor = False
        '
        'In_Archive
        '
        Me.In_Archive.AutoSize = True
        Me.In_Archive.BackColor = System.Drawing.Color.White
        Me.In_Archive.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.In_Archive.Location = New System.Drawing.Point(14, 64)
        Me.In_Archive.Name = "In_Archive"
        Me.In_Archive.Size = New System.Drawing.Size(80, 20)
        Me.In_Archive.TabIndex = 29
        Me.In_Archive.Text = "Archived"
        Me.In_Archive.UseVisualStyleBackColor = False
        '
        'In_Prospect
        '
        Me.In_Prospect.AutoSize = True
        Me.In_Prospect.BackColor = System.Drawing.Color.White
        Me.In_Prospect.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.In_Prospect.Location = New System.Drawing.Point(204, 27)
        Me.In_Prospect.Name = "In_Prospect"
        Me.In_Prospect.Size = New System.Drawing.Size(81, 20)
        Me.In_Prospect.TabIndex = 28
        Me.In_Prospect.Text = "Prospect"
        Me.In_Prospect.UseVisualStyleBackColor = False
        '
        'In_Privacy
        '
        Me.In_Privacy.AutoSize = True
        Me.In_Privacy.BackColor = System.Drawing.Color.White
        Me.In_Privacy.Checked = True
        Me.In_Privacy.CheckState = System.Windows.Forms.CheckState.Checked
        Me.In_Privacy.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.In_Privacy.Location = New System.Drawing.Point(107, 27)
        Me.In_Privacy.Name = "In_Privacy"
        Me.In_Privacy.Size = New System.Drawing.Size(72, 20)
        Me.In_Privacy.TabIndex = 27
        Me.In_Privacy.Text = "Privacy"
        Me.In_Privacy.UseVisualStyleBackColor = False
        '
        'In_Active
        '
        Me.In_Active.AutoSize = True
        Me.In_Active.BackColor = System.Drawing.Color.White
        Me.In_Active.Checked = True
        Me.In_Active.CheckState = System.Windows.Forms.CheckState.Checked
        Me.In_Active.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.In_Active.Location = New System.Drawing.Point(14, 26)
        Me.In_Active.Name = "In_Active"
        Me.In_Active.Size = New System.Drawing.Size(64, 20)
        Me.In_Active.TabIndex = 26
        Me.In_Active.Text = "Active"
        Me.In_Active.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Location = New System.Drawing.Point(3, 19)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(301, 81)
        Me.Panel2.TabIndex = 24
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(0, 103)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(227, 16)
        Me.Label6.TabIndex = 20
        Me.Label6.Text = "Filter on chosen conditions (Optional)"
        '
        'In_Condition
        '
        Me.In_Condition.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.In_Condition.FormattingEnabled = True
        Me.In_Condition.ItemHeight = 16
        Me.In_Condition.Location = New System.Drawing.Point(3, 124)
        Me.In_Condition.Name = "In_Condition"
        Me.In_Condition.Size = New System.Drawing.Size(301, 420)
        Me.In_Condition.TabIndex = 32
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(258, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Include the Following Individual Conditions"
        '
        'TabPage14
        '
        Me.TabPage14.Controls.Add(Me.Fam_Archive)
        Me.TabPage14.Controls.Add(Me.Fam_Prospect)
        Me.TabPage14.Controls.Add(Me.Fam_Privacy)
        Me.TabPage14.Controls.Add(Me.Fam_Active)
        Me.TabPage14.Controls.Add(Me.Panel1)
        Me.TabPage14.Controls.Add(Me.Label8)
        Me.TabPage14.Controls.Add(Me.fam_condition)
        Me.TabPage14.Controls.Add(Me.Label7)
        Me.TabPage14.Location = New System.Drawing.Point(4, 93)
        Me.TabPage14.Name = "TabPage14"
        Me.TabPage14.Size = New System.Drawing.Size(312, 478)
        Me.TabPage14.TabIndex = 14
        Me.TabPage14.Text = "Fam_con"
        Me.TabPage14.UseVisualStyleBackColor = True
        '
        'Fam_Archive
        '
        Me.Fam_Archive.AutoSize = True
        Me.Fam_Archive.BackColor = System.Drawing.Color.White
        Me.Fam_Archive.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Fam_Archive.Location = New System.Drawing.Point(163, 64)
        Me.Fam_Archive.Name = "Fam_Archive"
        Me.Fam_Archive.Size = New System.Drawing.Size(80, 20)
        Me.Fam_Archive.TabIndex = 36
        Me.Fam_Archive.Text = "Archived"
        Me.Fam_Archive.UseVisualStyleBackColor = False
        '
        'Fam_Prospect
        '
        Me.Fam_Prospect.AutoSize = True
        Me.Fam_Prospect.BackColor = System.Drawing.Color.White
        Me.Fam_Prospect.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Fam_Prospect.Location = New System.Drawing.Point(62, 64)
        Me.Fam_Prospect.Name = "Fam_Prospect"
        Me.Fam_Prospect.Size = New System.Drawing.Size(81, 20)
        Me.Fam_Prospect.TabIndex = 35
        Me.Fam_Prospect.Text = "Prospect"
        Me.Fam_Prospect.UseVisualStyleBackColor = False
        '
        'Fam_Privacy
        '
        Me.Fam_Privacy.AutoSize = True
        Me.Fam_Privacy.BackColor = System.Drawing.Color.White
        Me.Fam_Privacy.Checked = True
        Me.Fam_Privacy.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Fam_Privacy.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Fam_Privacy.Location = New System.Drawing.Point(163, 26)
        Me.Fam_Privacy.Name = "Fam_Privacy"
        Me.Fam_Privacy.Size = New System.Drawing.Size(72, 20)
        Me.Fam_Privacy.TabIndex = 34
        Me.Fam_Privacy.Text = "Privacy"
        Me.Fam_Privacy.UseVisualStyleBackColor = False
        '
        'Fam_Active
        '
        Me.Fam_Active.AutoSize = True
        Me.Fam_Active.BackColor = System.Drawing.Color.White
        Me.Fam_Active.Checked = True
        Me.Fam_Active.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Fam_Active.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Fam_Active.Location = New System.Drawing.Point(62, 26)
        Me.Fam_Active.Name = "Fam_Active"
        Me.Fam_Active.Size = New System.Drawing.Size(64, 20)
        Me.Fam_Active.TabIndex = 33
        Me.Fam_Active.Text = "Active"
        Me.Fam_Active.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Location = New System.Drawing.Point(3, 19)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(301, 81)
        Me.Panel1.TabIndex = 23
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(0, 103)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(227, 16)
        Me.Label8.TabIndex = 22
        Me.Label8.Text = "Filter on chosen conditions (Optional)"
        '
        'fam_condition
        '
        Me.fam_condition.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fam_condition.FormattingEnabled = True
        Me.fam_condition.ItemHeight = 16
        Me.fam_condition.Location = New System.Drawing.Point(3, 124)
        Me.fam_condition.Name = "fam_condition"
        Me.fam_condition.Size = New System.Drawing.Size(301, 420)
        Me.fam_condition.TabIndex = 37
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(27, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(247, 16)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "Include the Following 'Family Conditions'"
        '
        'TabPage15
        '
        Me.TabPage15.Controls.Add(Me.Sms_list)
        Me.TabPage15.Location = New System.Drawing.Point(4, 93)
        Me.TabPage15.Name = "TabPage15"
        Me.TabPage15.Size = New System.Drawing.Size(312, 478)
        Me.TabPage15.TabIndex = 15
        Me.TabPage15.Text = "Sms_lst"
        Me.TabPage15.UseVisualStyleBackColor = True
        '
        'Sms_list
        '
        Me.Sms_list.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sms_list.FormattingEnabled = True
        Me.Sms_list.ItemHeight = 16
        Me.Sms_list.Location = New System.Drawing.Point(3, 12)
        Me.Sms_list.Name = "Sms_list"
        Me.Sms_list.Size = New System.Drawing.Size(301, 532)
        Me.Sms_list.Sorted = True
        Me.Sms_list.TabIndex = 38
        '
        'TabPage16
        '
        Me.TabPage16.Controls.Add(Me.Email_list)
        Me.TabPage16.Location = New System.Drawing.Point(4, 93)
        Me.TabPage16.Name = "TabPage16"
        Me.TabPage16.Size = New System.Drawing.Size(312, 478)
        Me.TabPage16.TabIndex = 16
        Me.TabPage16.Text = "Email_lst"
        Me.TabPage16.UseVisualStyleBackColor = True
        '
        'Email_list
        '
        Me.Email_list.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Email_list.FormattingEnabled = True
        Me.Email_list.ItemHeight = 16
        Me.Email_list.Location = New System.Drawing.Point(3, 12)
        Me.Email_list.Name = "Email_list"
        Me.Email_list.Size = New System.Drawing.Size(301, 532)
        Me.Email_list.Sorted = True
        Me.Email_list.TabIndex = 39
        '
        'Title
        '
        Me.Title.AutoSize = True
        Me.Title.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Title.ForeColor = System.Drawing.Color.Navy
        Me.Title.Location = New System.Drawing.Point(6, 16)
        Me.Title.Name = "Title"
        Me.Title.Size = New System.Drawing.Size(35, 18)
        Me.Title.TabIndex = 15
        Me.Title.Text = "Title"
        '
        'btn_data
        '
        Me.btn_data.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_data.Image = CType(resources.GetObject("btn_data.Image"), System.Drawing.Image)
        Me.btn_data.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_data.Location = New System.Drawing.Point(59, 514)
        Me.btn_data.Name = "btn_data"
        Me.btn_data.Size = New System.Drawing.Size(121, 43)
        Me.btn_data.TabIndex = 53
        Me.btn_data.Text = "Dat&a"
        Me.btn_data.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_data.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.Image = CType(resources.GetObject("Button6.Image"), System.Drawing.Image)
        Me.Button6.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button6.Location = New System.Drawing.Point(59, 465)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(121, 43)
        Me.Button6.TabIndex = 52
        Me.Button6.Text = "&More"
        Me.Button6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.Location = New System.Drawing.Point(59, 563)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(121, 43)
        Me.Button1.TabIndex = 54
        Me.Button1.Text = "&Tagging"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Basic_platform
        '
        Me.Basic_platform.Controls.Add(Me.btn_Ok)
        Me.Basic_platform.Controls.Add(Me.Basic_Label_6)
        Me.Basic_platform.Controls.Add(Me.Basic_Occupation)
        Me.Basic_platform.Controls.Add(Me.Basic_Label_8)
        Me.Basic_platform.Controls.Add(Me.Basic_Family_Group)
        Me.Basic_platform.Controls.Add(Me.Basic_Label_5)
        Me.Basic_platform.Controls.Add(Me.Basic_SMS)
        Me.Basic_platform.Controls.Add(Me.Basic_Label_7)
        Me.Basic_platform.Controls.Add(Me.Basic_Email)
        Me.Basic_platform.Controls.Add(Me.Label10)
        Me.Basic_platform.Controls.Add(Me.Basic_Label_4)
        Me.Basic_platform.Controls.Add(Me.Basic_Potential)
        Me.Basic_platform.Controls.Add(Me.Basic_Label_3)
        Me.Basic_platform.Controls.Add(Me.Basic_Status)
        Me.Basic_platform.Controls.Add(Me.Basic_Label_1)
        Me.Basic_platform.Controls.Add(Me.Basic_Group)
        Me.Basic_platform.Controls.Add(Me.Basic_Label_2)
        Me.Basic_platform.Controls.Add(Me.Basic_Active)
        Me.Basic_platform.Location = New System.Drawing.Point(0, 57)
        Me.Basic_platform.Name = "Basic_platform"
        Me.Basic_platform.Size = New System.Drawing.Size(935, 601)
        Me.Basic_platform.TabIndex = 55
        '
        'btn_Ok
        '
        Me.btn_Ok.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Ok.Image = CType(resources.GetObject("btn_Ok.Image"), System.Drawing.Image)
        Me.btn_Ok.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Ok.Location = New System.Drawing.Point(792, 2)
        Me.btn_Ok.Name = "btn_Ok"
        Me.btn_Ok.Size = New System.Drawing.Size(110, 43)
        Me.btn_Ok.TabIndex = 116
        Me.btn_Ok.Text = "&Configure"
        Me.btn_Ok.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Ok.UseVisualStyleBackColor = True
        '
        'Basic_Label_6
        '
        Me.Basic_Label_6.AutoSize = True
        Me.Basic_Label_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Basic_Label_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Basic_Label_6.Location = New System.Drawing.Point(823, 247)
        Me.Basic_Label_6.Name = "Basic_Label_6"
        Me.Basic_Label_6.Size = New System.Drawing.Size(76, 16)
        Me.Basic_Label_6.TabIndex = 120
        Me.Basic_Label_6.Text = "Occupation"
        '
        'Basic_Occupation
        '
        Me.Basic_Occupation.CheckOnClick = True
        Me.Basic_Occupation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Basic_Occupation.FormattingEnabled = True
        Me.Basic_Occupation.Location = New System.Drawing.Point(822, 266)
        Me.Basic_Occupation.Name = "Basic_Occupation"
        Me.Basic_Occupation.Size = New System.Drawing.Size(268, 21)
        Me.Basic_Occupation.TabIndex = 113
        '
        'Basic_Label_8
        '
        Me.Basic_Label_8.AutoSize = True
        Me.Basic_Label_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Basic_Label_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Basic_Label_8.Location = New System.Drawing.Point(819, 152)
        Me.Basic_Label_8.Name = "Basic_Label_8"
        Me.Basic_Label_8.Size = New System.Drawing.Size(65, 16)
        Me.Basic_Label_8.TabIndex = 118
        Me.Basic_Label_8.Text = "Email List"
        '
        'Basic_Family_Group
        '
        Me.Basic_Family_Group.CheckOnClick = True
        Me.Basic_Family_Group.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Basic_Family_Group.FormattingEnabled = True
        Me.Basic_Family_Group.Location = New System.Drawing.Point(822, 309)
        Me.Basic_Family_Group.Name = "Basic_Family_Group"
        Me.Basic_Family_Group.Size = New System.Drawing.Size(268, 21)
        Me.Basic_Family_Group.TabIndex = 112
        '
        'Basic_Label_5
        '
        Me.Basic_Label_5.AutoSize = True
        Me.Basic_Label_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Basic_Label_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Basic_Label_5.Location = New System.Drawing.Point(819, 290)
        Me.Basic_Label_5.Name = "Basic_Label_5"
        Me.Basic_Label_5.Size = New System.Drawing.Size(88, 16)
        Me.Basic_Label_5.TabIndex = 116
        Me.Basic_Label_5.Text = "Family Group"
        '
        'Basic_SMS
        '
        Me.Basic_SMS.CheckOnClick = True
        Me.Basic_SMS.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Basic_SMS.FormattingEnabled = True
        Me.Basic_SMS.Location = New System.Drawing.Point(826, 223)
        Me.Basic_SMS.Name = "Basic_SMS"
        Me.Basic_SMS.Size = New System.Drawing.Size(208, 21)
        Me.Basic_SMS.TabIndex = 114
        '
        'Basic_Label_7
        '
        Me.Basic_Label_7.AutoSize = True
        Me.Basic_Label_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Basic_Label_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Basic_Label_7.Location = New System.Drawing.Point(823, 201)
        Me.Basic_Label_7.Name = "Basic_Label_7"
        Me.Basic_Label_7.Size = New System.Drawing.Size(60, 16)
        Me.Basic_Label_7.TabIndex = 115
        Me.Basic_Label_7.Text = "SMS List"
        '
        'Basic_Email
        '
        Me.Basic_Email.CheckOnClick = True
        Me.Basic_Email.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Basic_Email.FormattingEnabled = True
        Me.Basic_Email.Location = New System.Drawing.Point(826, 177)
        Me.Basic_Email.Name = "Basic_Email"
        Me.Basic_Email.Size = New System.Drawing.Size(208, 21)
        Me.Basic_Email.TabIndex = 115
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(12, 12)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(641, 26)
        Me.Label10.TabIndex = 112
        Me.Label10.Text = "A person who is a part of at least one or more groups ticked will pass through th" &
        "e filters.."
        '
        'Basic_Label_4
        '
        Me.Basic_Label_4.AutoSize = True
        Me.Basic_Label_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Basic_Label_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Basic_Label_4.Location = New System.Drawing.Point(691, 51)
        Me.Basic_Label_4.Name = "Basic_Label_4"
        Me.Basic_Label_4.Size = New System.Drawing.Size(108, 16)
        Me.Basic_Label_4.TabIndex = 111
        Me.Basic_Label_4.Text = "Potential Ministry"
        '
        'Basic_Potential
        '
        Me.Basic_Potential.CheckOnClick = True
        Me.Basic_Potential.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Basic_Potential.FormattingEnabled = True
        Me.Basic_Potential.Location = New System.Drawing.Point(694, 71)
        Me.Basic_Potential.Name = "Basic_Potential"
        Me.Basic_Potential.Size = New System.Drawing.Size(208, 514)
        Me.Basic_Potential.TabIndex = 111
        '
        'Basic_Label_3
        '
        Me.Basic_Label_3.AutoSize = True
        Me.Basic_Label_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Basic_Label_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Basic_Label_3.Location = New System.Drawing.Point(472, 51)
        Me.Basic_Label_3.Name = "Basic_Label_3"
        Me.Basic_Label_3.Size = New System.Drawing.Size(93, 16)
        Me.Basic_Label_3.TabIndex = 109
        Me.Basic_Label_3.Text = "Active Ministry"
        '
        'Basic_Status
        '
        Me.Basic_Status.CheckOnClick = True
        Me.Basic_Status.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Basic_Status.FormattingEnabled = True
        Me.Basic_Status.Location = New System.Drawing.Point(31, 71)
        Me.Basic_Status.Name = "Basic_Status"
        Me.Basic_Status.Size = New System.Drawing.Size(208, 514)
        Me.Basic_Status.TabIndex = 108
        '
        'Basic_Label_1
        '
        Me.Basic_Label_1.AutoSize = True
        Me.Basic_Label_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Basic_Label_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Basic_Label_1.Location = New System.Drawing.Point(28, 51)
        Me.Basic_Label_1.Name = "Basic_Label_1"
        Me.Basic_Label_1.Size = New System.Drawing.Size(45, 16)
        Me.Basic_Label_1.TabIndex = 107
        Me.Basic_Label_1.Text = "Status"
        '
        'Basic_Group
        '
        Me.Basic_Group.CheckOnClick = True
        Me.Basic_Group.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Basic_Group.FormattingEnabled = True
        Me.Basic_Group.Location = New System.Drawing.Point(252, 71)
        Me.Basic_Group.Name = "Basic_Group"
        Me.Basic_Group.Size = New System.Drawing.Size(208, 514)
        Me.Basic_Group.TabIndex = 109
        '
        'Basic_Label_2
        '
        Me.Basic_Label_2.AutoSize = True
        Me.Basic_Label_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Basic_Label_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Basic_Label_2.Location = New System.Drawing.Point(249, 51)
        Me.Basic_Label_2.Name = "Basic_Label_2"
        Me.Basic_Label_2.Size = New System.Drawing.Size(105, 16)
        Me.Basic_Label_2.TabIndex = 106
        Me.Basic_Label_2.Text = "Individual Group"
        '
        'Basic_Active
        '
        Me.Basic_Active.CheckOnClick = True
        Me.Basic_Active.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Basic_Active.FormattingEnabled = True
        Me.Basic_Active.Location = New System.Drawing.Point(473, 71)
        Me.Basic_Active.Name = "Basic_Active"
        Me.Basic_Active.Size = New System.Drawing.Size(208, 514)
        Me.Basic_Active.TabIndex = 110
        '
        'Format_Filters
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(935, 656)
        Me.ControlBox = False
        Me.Controls.Add(Me.Basic_platform)
        Me.Controls.Add(Me.btn_data)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Item_list)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Format_Filters"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "32"
        Me.Text = "Filters"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage12.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage10.ResumeLayout(False)
        Me.TabPage10.PerformLayout()
        Me.TabPage11.ResumeLayout(False)
        Me.TabPage13.ResumeLayout(False)
        Me.TabPage13.PerformLayout()
        Me.TabPage14.ResumeLayout(False)
        Me.TabPage14.PerformLayout()
        Me.TabPage15.ResumeLayout(False)
        Me.TabPage16.ResumeLayout(False)
        Me.Basic_platform.ResumeLayout(False)
        Me.Basic_platform.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
