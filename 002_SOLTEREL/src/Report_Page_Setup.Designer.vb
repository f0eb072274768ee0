Partial Class Report_Page_Setup
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Report_Page_Setup))
        Me.Label2 = New System.Windows.Forms.Label()
        Me.m_left = New System.Windows.Forms.TextBox()
        Me.m_top = New System.Windows.Forms.TextBox()
        Me.m_bottom = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.alpha_panel = New System.Windows.Forms.Panel()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Alpha_Background_colour = New System.Windows.Forms.ComboBox()
        Me.Alpha_Underline = New System.Windows.Forms.CheckBox()
        Me.Alpha_Italic = New System.Windows.Forms.CheckBox()
        Me.Colour_Alpha = New System.Windows.Forms.ComboBox()
        Me.Font_Display = New System.Windows.Forms.ComboBox()
        Me.alpha_bold = New System.Windows.Forms.CheckBox()
        Me.alpha_middle = New System.Windows.Forms.RadioButton()
        Me.alpha_right = New System.Windows.Forms.RadioButton()
        Me.alpha_font = New System.Windows.Forms.ComboBox()
        Me.alpha_left = New System.Windows.Forms.RadioButton()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Add_Alphabetical = New System.Windows.Forms.CheckBox()
        Me.after_alpha = New System.Windows.Forms.RadioButton()
        Me.After_record = New System.Windows.Forms.RadioButton()
        Me.force_break_between_records = New System.Windows.Forms.CheckBox()
        Me.Include_page_break = New System.Windows.Forms.CheckBox()
        Me.Include_Title = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.grid_lines = New System.Windows.Forms.RadioButton()
        Me.grid_dots = New System.Windows.Forms.RadioButton()
        Me.grid_none = New System.Windows.Forms.RadioButton()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.grid_spacing = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.columns = New System.Windows.Forms.ComboBox()
        Me.Alignment_bars = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Across_Columns = New System.Windows.Forms.RadioButton()
        Me.Down_Columns = New System.Windows.Forms.RadioButton()
        Me.Gutter = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Mirror_Margins = New System.Windows.Forms.CheckBox()
        Me.Column_spacing = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.m_right = New System.Windows.Forms.TextBox()
        Me.custom_panel = New System.Windows.Forms.Panel()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.custom_height = New System.Windows.Forms.TextBox()
        Me.custom_width = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.label = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Landscape = New System.Windows.Forms.RadioButton()
        Me.Portrait = New System.Windows.Forms.RadioButton()
        Me.Page_size = New System.Windows.Forms.ComboBox()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape4 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.Spacing_panel = New System.Windows.Forms.Panel()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.numbering_panel = New System.Windows.Forms.Panel()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.number_underline = New System.Windows.Forms.CheckBox()
        Me.Number_italic = New System.Windows.Forms.CheckBox()
        Me.number_bold = New System.Windows.Forms.CheckBox()
        Me.number_alternate = New System.Windows.Forms.CheckBox()
        Me.number_colour = New System.Windows.Forms.ComboBox()
        Me.number_font = New System.Windows.Forms.ComboBox()
        Me.number_location_middle = New System.Windows.Forms.RadioButton()
        Me.number_location_right = New System.Windows.Forms.RadioButton()
        Me.number_font_size = New System.Windows.Forms.ComboBox()
        Me.number_location_left = New System.Windows.Forms.RadioButton()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.activate_page_numbering = New System.Windows.Forms.CheckBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Page_line_panel = New System.Windows.Forms.Panel()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.ShapeContainer4 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.Line_sample2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.line_page_colour = New System.Windows.Forms.ComboBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.line_page_weight = New System.Windows.Forms.ComboBox()
        Me.Records_line_panel = New System.Windows.Forms.Panel()
        Me.Sample = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ShapeContainer3 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.line_sample1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.line_records_colour = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.line_records_weight = New System.Windows.Forms.ComboBox()
        Me.line_page = New System.Windows.Forms.CheckBox()
        Me.line_records = New System.Windows.Forms.CheckBox()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.Individual_mode = New System.Windows.Forms.CheckBox()
        Me.Family_mode = New System.Windows.Forms.CheckBox()
        Me.Title = New System.Windows.Forms.Label()
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Item_list = New System.Windows.Forms.ListBox()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.alpha_panel.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.custom_panel.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.Spacing_panel.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.numbering_panel.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.Page_line_panel.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Records_line_panel.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(38, 183)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 16)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Margins"
        '
        'm_left
        '
        Me.m_left.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.m_left.Location = New System.Drawing.Point(110, 213)
        Me.m_left.MaxLength = 5
        Me.m_left.Name = "m_left"
        Me.m_left.Size = New System.Drawing.Size(55, 22)
        Me.m_left.TabIndex = 6
        '
        'm_top
        '
        Me.m_top.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.m_top.Location = New System.Drawing.Point(110, 241)
        Me.m_top.MaxLength = 5
        Me.m_top.Name = "m_top"
        Me.m_top.Size = New System.Drawing.Size(55, 22)
        Me.m_top.TabIndex = 8
        '
        'm_bottom
        '
        Me.m_bottom.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.m_bottom.Location = New System.Drawing.Point(277, 241)
        Me.m_bottom.MaxLength = 5
        Me.m_bottom.Name = "m_bottom"
        Me.m_bottom.Size = New System.Drawing.Size(55, 22)
        Me.m_bottom.TabIndex = 9
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(232, 216)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(39, 16)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Right"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(72, 244)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(33, 16)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Top"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(221, 244)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(50, 16)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Bottom"
        '
        'alpha_panel
        '
        Me.alpha_panel.Controls.Add(Me.Label26)
        Me.alpha_panel.Controls.Add(Me.Label25)
        Me.alpha_panel.Controls.Add(Me.Alpha_Background_colour)
        Me.alpha_panel.Controls.Add(Me.Alpha_Underline)
        Me.alpha_panel.Controls.Add(Me.Alpha_Italic)
        Me.alpha_panel.Controls.Add(Me.Colour_Alpha)
        Me.alpha_panel.Controls.Add(Me.Font_Display)
        Me.alpha_panel.Controls.Add(Me.alpha_bold)
        Me.alpha_panel.Controls.Add(Me.alpha_middle)
        Me.alpha_panel.Controls.Add(Me.alpha_right)
        Me.alpha_panel.Controls.Add(Me.alpha_font)
        Me.alpha_panel.Controls.Add(Me.alpha_left)
        Me.alpha_panel.Controls.Add(Me.Label22)
        Me.alpha_panel.Enabled = False
        Me.alpha_panel.Location = New System.Drawing.Point(20, 75)
        Me.alpha_panel.Name = "alpha_panel"
        Me.alpha_panel.Size = New System.Drawing.Size(383, 303)
        Me.alpha_panel.TabIndex = 88
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(14, 187)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(81, 16)
        Me.Label26.TabIndex = 93
        Me.Label26.Text = "Back Colour"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(19, 139)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(76, 16)
        Me.Label25.TabIndex = 92
        Me.Label25.Text = "Text Colour"
        '
        'Alpha_Background_colour
        '
        Me.Alpha_Background_colour.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.Alpha_Background_colour.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Alpha_Background_colour.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Alpha_Background_colour.FormattingEnabled = True
        Me.Alpha_Background_colour.Location = New System.Drawing.Point(97, 183)
        Me.Alpha_Background_colour.Name = "Alpha_Background_colour"
        Me.Alpha_Background_colour.Size = New System.Drawing.Size(187, 23)
        Me.Alpha_Background_colour.TabIndex = 43
        '
        'Alpha_Underline
        '
        Me.Alpha_Underline.AutoSize = True
        Me.Alpha_Underline.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Alpha_Underline.Location = New System.Drawing.Point(236, 50)
        Me.Alpha_Underline.Name = "Alpha_Underline"
        Me.Alpha_Underline.Size = New System.Drawing.Size(85, 20)
        Me.Alpha_Underline.TabIndex = 38
        Me.Alpha_Underline.Text = "Underline"
        Me.Alpha_Underline.UseVisualStyleBackColor = True
        '
        'Alpha_Italic
        '
        Me.Alpha_Italic.AutoSize = True
        Me.Alpha_Italic.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Alpha_Italic.Location = New System.Drawing.Point(167, 50)
        Me.Alpha_Italic.Name = "Alpha_Italic"
        Me.Alpha_Italic.Size = New System.Drawing.Size(54, 20)
        Me.Alpha_Italic.TabIndex = 37
        Me.Alpha_Italic.Text = "Italic"
        Me.Alpha_Italic.UseVisualStyleBackColor = True
        '
        'Colour_Alpha
        '
        Me.Colour_Alpha.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.Colour_Alpha.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Colour_Alpha.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Colour_Alpha.FormattingEnabled = True
        Me.Colour_Alpha.Location = New System.Drawing.Point(97, 135)
        Me.Colour_Alpha.Name = "Colour_Alpha"
        Me.Colour_Alpha.Size = New System.Drawing.Size(187, 23)
        Me.Colour_Alpha.TabIndex = 42
        '
        'Font_Display
        '
        Me.Font_Display.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.Font_Display.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Font_Display.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Font_Display.FormattingEnabled = True
        Me.Font_Display.Location = New System.Drawing.Point(97, 11)
        Me.Font_Display.Name = "Font_Display"
        Me.Font_Display.Size = New System.Drawing.Size(187, 23)
        Me.Font_Display.TabIndex = 34
        '
        'alpha_bold
        '
        Me.alpha_bold.AutoSize = True
        Me.alpha_bold.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.alpha_bold.Location = New System.Drawing.Point(101, 50)
        Me.alpha_bold.Name = "alpha_bold"
        Me.alpha_bold.Size = New System.Drawing.Size(55, 20)
        Me.alpha_bold.TabIndex = 36
        Me.alpha_bold.Text = "Bold"
        Me.alpha_bold.UseVisualStyleBackColor = True
        '
        'alpha_middle
        '
        Me.alpha_middle.AutoSize = True
        Me.alpha_middle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.alpha_middle.Location = New System.Drawing.Point(167, 90)
        Me.alpha_middle.Name = "alpha_middle"
        Me.alpha_middle.Size = New System.Drawing.Size(67, 20)
        Me.alpha_middle.TabIndex = 40
        Me.alpha_middle.Text = "Middle"
        Me.alpha_middle.UseVisualStyleBackColor = True
        '
        'alpha_right
        '
        Me.alpha_right.AutoSize = True
        Me.alpha_right.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.alpha_right.Location = New System.Drawing.Point(236, 90)
        Me.alpha_right.Name = "alpha_right"
        Me.alpha_right.Size = New System.Drawing.Size(57, 20)
        Me.alpha_right.TabIndex = 41
        Me.alpha_right.Text = "Right"
        Me.alpha_right.UseVisualStyleBackColor = True
        '
        'alpha_font
        '
        Me.alpha_font.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.alpha_font.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.alpha_font.FormattingEnabled = True
        Me.alpha_font.Location = New System.Drawing.Point(290, 11)
        Me.alpha_font.Name = "alpha_font"
        Me.alpha_font.Size = New System.Drawing.Size(56, 24)
        Me.alpha_font.TabIndex = 35
        '
        'alpha_left
        '
        Me.alpha_left.AutoSize = True
        Me.alpha_left.Checked = True
        Me.alpha_left.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.alpha_left.Location = New System.Drawing.Point(101, 90)
        Me.alpha_left.Name = "alpha_left"
        Me.alpha_left.Size = New System.Drawing.Size(43, 20)
        Me.alpha_left.TabIndex = 39
        Me.alpha_left.TabStop = True
        Me.alpha_left.Text = "left"
        Me.alpha_left.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(40, 91)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(55, 16)
        Me.Label22.TabIndex = 76
        Me.Label22.Text = "location"
        '
        'Add_Alphabetical
        '
        Me.Add_Alphabetical.AutoSize = True
        Me.Add_Alphabetical.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Add_Alphabetical.Location = New System.Drawing.Point(20, 26)
        Me.Add_Alphabetical.Name = "Add_Alphabetical"
        Me.Add_Alphabetical.Size = New System.Drawing.Size(229, 20)
        Me.Add_Alphabetical.TabIndex = 33
        Me.Add_Alphabetical.Text = "Add alphabetical letter separators"
        Me.Add_Alphabetical.UseVisualStyleBackColor = True
        '
        'after_alpha
        '
        Me.after_alpha.AutoSize = True
        Me.after_alpha.Enabled = False
        Me.after_alpha.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.after_alpha.Location = New System.Drawing.Point(211, 99)
        Me.after_alpha.Name = "after_alpha"
        Me.after_alpha.Size = New System.Drawing.Size(178, 20)
        Me.after_alpha.TabIndex = 54
        Me.after_alpha.Text = "After alphabetical change"
        Me.after_alpha.UseVisualStyleBackColor = True
        '
        'After_record
        '
        Me.After_record.AutoSize = True
        Me.After_record.Checked = True
        Me.After_record.Enabled = False
        Me.After_record.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.After_record.Location = New System.Drawing.Point(84, 99)
        Me.After_record.Name = "After_record"
        Me.After_record.Size = New System.Drawing.Size(106, 20)
        Me.After_record.TabIndex = 53
        Me.After_record.TabStop = True
        Me.After_record.Text = "After a record"
        Me.After_record.UseVisualStyleBackColor = True
        '
        'force_break_between_records
        '
        Me.force_break_between_records.AutoSize = True
        Me.force_break_between_records.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.force_break_between_records.Location = New System.Drawing.Point(31, 73)
        Me.force_break_between_records.Name = "force_break_between_records"
        Me.force_break_between_records.Size = New System.Drawing.Size(135, 20)
        Me.force_break_between_records.TabIndex = 52
        Me.force_break_between_records.Text = "Force page break"
        Me.force_break_between_records.UseVisualStyleBackColor = True
        '
        'Include_page_break
        '
        Me.Include_page_break.AutoSize = True
        Me.Include_page_break.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Include_page_break.Location = New System.Drawing.Point(31, 47)
        Me.Include_page_break.Name = "Include_page_break"
        Me.Include_page_break.Size = New System.Drawing.Size(380, 20)
        Me.Include_page_break.TabIndex = 51
        Me.Include_page_break.Text = "Allow Page Break if all the family details don't fit on the page"
        Me.Include_page_break.UseVisualStyleBackColor = True
        '
        'Include_Title
        '
        Me.Include_Title.AutoSize = True
        Me.Include_Title.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Include_Title.Location = New System.Drawing.Point(31, 21)
        Me.Include_Title.Name = "Include_Title"
        Me.Include_Title.Size = New System.Drawing.Size(168, 20)
        Me.Include_Title.TabIndex = 50
        Me.Include_Title.Text = "Add Title to given name"
        Me.Include_Title.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(171, 216)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(27, 16)
        Me.Label7.TabIndex = 91
        Me.Label7.Text = "cm"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(171, 244)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(27, 16)
        Me.Label8.TabIndex = 92
        Me.Label8.Text = "cm"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(338, 216)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(27, 16)
        Me.Label9.TabIndex = 93
        Me.Label9.Text = "cm"
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(338, 244)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(27, 16)
        Me.Label10.TabIndex = 94
        Me.Label10.Text = "cm"
        '
        'grid_lines
        '
        Me.grid_lines.AutoSize = True
        Me.grid_lines.Checked = True
        Me.grid_lines.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grid_lines.Location = New System.Drawing.Point(107, 94)
        Me.grid_lines.Name = "grid_lines"
        Me.grid_lines.Size = New System.Drawing.Size(58, 20)
        Me.grid_lines.TabIndex = 17
        Me.grid_lines.TabStop = True
        Me.grid_lines.Text = "Lines"
        Me.grid_lines.UseVisualStyleBackColor = True
        '
        'grid_dots
        '
        Me.grid_dots.AutoSize = True
        Me.grid_dots.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grid_dots.Location = New System.Drawing.Point(183, 94)
        Me.grid_dots.Name = "grid_dots"
        Me.grid_dots.Size = New System.Drawing.Size(54, 20)
        Me.grid_dots.TabIndex = 18
        Me.grid_dots.Text = "Dots"
        Me.grid_dots.UseVisualStyleBackColor = True
        '
        'grid_none
        '
        Me.grid_none.AutoSize = True
        Me.grid_none.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grid_none.Location = New System.Drawing.Point(254, 94)
        Me.grid_none.Name = "grid_none"
        Me.grid_none.Size = New System.Drawing.Size(59, 20)
        Me.grid_none.TabIndex = 19
        Me.grid_none.Text = "None"
        Me.grid_none.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(6, 11)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(58, 16)
        Me.Label11.TabIndex = 100
        Me.Label11.Text = "Spacing"
        '
        'grid_spacing
        '
        Me.grid_spacing.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.grid_spacing.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grid_spacing.FormattingEnabled = True
        Me.grid_spacing.Location = New System.Drawing.Point(70, 8)
        Me.grid_spacing.Name = "grid_spacing"
        Me.grid_spacing.Size = New System.Drawing.Size(56, 24)
        Me.grid_spacing.TabIndex = 20
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(132, 11)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(26, 16)
        Me.Label12.TabIndex = 102
        Me.Label12.Text = "cm"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(38, 308)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(60, 16)
        Me.Label13.TabIndex = 103
        Me.Label13.Text = "Columns"
        '
        'columns
        '
        Me.columns.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.columns.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.columns.FormattingEnabled = True
        Me.columns.Location = New System.Drawing.Point(108, 304)
        Me.columns.Name = "columns"
        Me.columns.Size = New System.Drawing.Size(55, 24)
        Me.columns.TabIndex = 10
        '
        'Alignment_bars
        '
        Me.Alignment_bars.AutoSize = True
        Me.Alignment_bars.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Alignment_bars.Location = New System.Drawing.Point(82, 236)
        Me.Alignment_bars.Name = "Alignment_bars"
        Me.Alignment_bars.Size = New System.Drawing.Size(242, 20)
        Me.Alignment_bars.TabIndex = 21
        Me.Alignment_bars.Text = "Activate Alignment Bars with Snap to"
        Me.Alignment_bars.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TabControl)
        Me.GroupBox1.Controls.Add(Me.Title)
        Me.GroupBox1.Controls.Add(Me.ShapeContainer2)
        Me.GroupBox1.Location = New System.Drawing.Point(294, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(449, 487)
        Me.GroupBox1.TabIndex = 106
        Me.GroupBox1.TabStop = False
        '
        'TabControl
        '
        Me.TabControl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TabControl.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.TabControl.Controls.Add(Me.TabPage1)
        Me.TabControl.Controls.Add(Me.TabPage7)
        Me.TabControl.Controls.Add(Me.TabPage2)
        Me.TabControl.Controls.Add(Me.TabPage3)
        Me.TabControl.Controls.Add(Me.TabPage5)
        Me.TabControl.Controls.Add(Me.TabPage6)
        Me.TabControl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl.ItemSize = New System.Drawing.Size(60, 20)
        Me.TabControl.Location = New System.Drawing.Point(8, 19)
        Me.TabControl.Multiline = True
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(435, 462)
        Me.TabControl.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl.TabIndex = 5
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Panel3)
        Me.TabPage1.Controls.Add(Me.Across_Columns)
        Me.TabPage1.Controls.Add(Me.Down_Columns)
        Me.TabPage1.Controls.Add(Me.Gutter)
        Me.TabPage1.Controls.Add(Me.Label23)
        Me.TabPage1.Controls.Add(Me.Label24)
        Me.TabPage1.Controls.Add(Me.Mirror_Margins)
        Me.TabPage1.Controls.Add(Me.Column_spacing)
        Me.TabPage1.Controls.Add(Me.Label19)
        Me.TabPage1.Controls.Add(Me.Label20)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.columns)
        Me.TabPage1.Controls.Add(Me.m_right)
        Me.TabPage1.Controls.Add(Me.custom_panel)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.Page_size)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.m_left)
        Me.TabPage1.Controls.Add(Me.m_top)
        Me.TabPage1.Controls.Add(Me.m_bottom)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.ShapeContainer1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(427, 434)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Size"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Across_Columns
        '
        Me.Across_Columns.AutoSize = True
        Me.Across_Columns.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Across_Columns.Location = New System.Drawing.Point(269, 339)
        Me.Across_Columns.Name = "Across_Columns"
        Me.Across_Columns.Size = New System.Drawing.Size(152, 20)
        Me.Across_Columns.TabIndex = 13
        Me.Across_Columns.Text = "Print Across Columns"
        Me.Across_Columns.UseVisualStyleBackColor = True
        '
        'Down_Columns
        '
        Me.Down_Columns.AutoSize = True
        Me.Down_Columns.Checked = True
        Me.Down_Columns.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Down_Columns.Location = New System.Drawing.Point(110, 339)
        Me.Down_Columns.Name = "Down_Columns"
        Me.Down_Columns.Size = New System.Drawing.Size(144, 20)
        Me.Down_Columns.TabIndex = 12
        Me.Down_Columns.TabStop = True
        Me.Down_Columns.Text = "Print Down Columns"
        Me.Down_Columns.UseVisualStyleBackColor = True
        '
        'Gutter
        '
        Me.Gutter.Enabled = False
        Me.Gutter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Gutter.Location = New System.Drawing.Point(277, 394)
        Me.Gutter.MaxLength = 5
        Me.Gutter.Name = "Gutter"
        Me.Gutter.Size = New System.Drawing.Size(55, 22)
        Me.Gutter.TabIndex = 15
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Enabled = False
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(228, 397)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(43, 16)
        Me.Label23.TabIndex = 111
        Me.Label23.Text = "Gutter"
        '
        'Label24
        '
        Me.Label24.Enabled = False
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(338, 397)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(27, 16)
        Me.Label24.TabIndex = 112
        Me.Label24.Text = "cm"
        '
        'Mirror_Margins
        '
        Me.Mirror_Margins.AutoSize = True
        Me.Mirror_Margins.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mirror_Margins.Location = New System.Drawing.Point(67, 396)
        Me.Mirror_Margins.Name = "Mirror_Margins"
        Me.Mirror_Margins.Size = New System.Drawing.Size(112, 20)
        Me.Mirror_Margins.TabIndex = 14
        Me.Mirror_Margins.Text = "Mirror Margins"
        Me.Mirror_Margins.UseVisualStyleBackColor = True
        '
        'Column_spacing
        '
        Me.Column_spacing.Enabled = False
        Me.Column_spacing.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column_spacing.Location = New System.Drawing.Point(277, 305)
        Me.Column_spacing.MaxLength = 5
        Me.Column_spacing.Name = "Column_spacing"
        Me.Column_spacing.Size = New System.Drawing.Size(55, 22)
        Me.Column_spacing.TabIndex = 11
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Enabled = False
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(213, 308)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(58, 16)
        Me.Label19.TabIndex = 107
        Me.Label19.Text = "Spacing"
        '
        'Label20
        '
        Me.Label20.Enabled = False
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(338, 308)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(27, 16)
        Me.Label20.TabIndex = 108
        Me.Label20.Text = "cm"
        '
        'm_right
        '
        Me.m_right.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.m_right.Location = New System.Drawing.Point(277, 213)
        Me.m_right.MaxLength = 5
        Me.m_right.Name = "m_right"
        Me.m_right.Size = New System.Drawing.Size(55, 22)
        Me.m_right.TabIndex = 7
        '
        'custom_panel
        '
        Me.custom_panel.Controls.Add(Me.Label18)
        Me.custom_panel.Controls.Add(Me.Label17)
        Me.custom_panel.Controls.Add(Me.custom_height)
        Me.custom_panel.Controls.Add(Me.custom_width)
        Me.custom_panel.Controls.Add(Me.Label15)
        Me.custom_panel.Controls.Add(Me.Label3)
        Me.custom_panel.Controls.Add(Me.label)
        Me.custom_panel.Enabled = False
        Me.custom_panel.Location = New System.Drawing.Point(28, 83)
        Me.custom_panel.Name = "custom_panel"
        Me.custom_panel.Size = New System.Drawing.Size(349, 74)
        Me.custom_panel.TabIndex = 104
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(310, 45)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(27, 16)
        Me.Label18.TabIndex = 105
        Me.Label18.Text = "cm"
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(143, 48)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(27, 16)
        Me.Label17.TabIndex = 104
        Me.Label17.Text = "cm"
        '
        'custom_height
        '
        Me.custom_height.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.custom_height.Location = New System.Drawing.Point(249, 42)
        Me.custom_height.MaxLength = 5
        Me.custom_height.Name = "custom_height"
        Me.custom_height.Size = New System.Drawing.Size(55, 22)
        Me.custom_height.TabIndex = 5
        '
        'custom_width
        '
        Me.custom_width.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.custom_width.Location = New System.Drawing.Point(82, 42)
        Me.custom_width.MaxLength = 5
        Me.custom_width.Name = "custom_width"
        Me.custom_width.Size = New System.Drawing.Size(55, 22)
        Me.custom_width.TabIndex = 4
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(36, 45)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(42, 16)
        Me.Label15.TabIndex = 100
        Me.Label15.Text = "Width"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(196, 45)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 16)
        Me.Label3.TabIndex = 99
        Me.Label3.Text = "Height"
        '
        'label
        '
        Me.label.AutoSize = True
        Me.label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label.Location = New System.Drawing.Point(35, 13)
        Me.label.Name = "label"
        Me.label.Size = New System.Drawing.Size(115, 16)
        Me.label.TabIndex = 98
        Me.label.Text = "Custom page size"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(75, 216)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(29, 16)
        Me.Label16.TabIndex = 101
        Me.Label16.Text = "Left"
        '
        'Landscape
        '
        Me.Landscape.AutoSize = True
        Me.Landscape.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Landscape.Location = New System.Drawing.Point(113, 3)
        Me.Landscape.Name = "Landscape"
        Me.Landscape.Size = New System.Drawing.Size(94, 20)
        Me.Landscape.TabIndex = 3
        Me.Landscape.Text = "Landscape"
        Me.Landscape.UseVisualStyleBackColor = True
        '
        'Portrait
        '
        Me.Portrait.AutoSize = True
        Me.Portrait.Checked = True
        Me.Portrait.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Portrait.Location = New System.Drawing.Point(19, 3)
        Me.Portrait.Name = "Portrait"
        Me.Portrait.Size = New System.Drawing.Size(68, 20)
        Me.Portrait.TabIndex = 2
        Me.Portrait.TabStop = True
        Me.Portrait.Text = "Portrait"
        Me.Portrait.UseVisualStyleBackColor = True
        '
        'Page_size
        '
        Me.Page_size.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Page_size.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Page_size.FormattingEnabled = True
        Me.Page_size.Location = New System.Drawing.Point(110, 21)
        Me.Page_size.Name = "Page_size"
        Me.Page_size.Size = New System.Drawing.Size(178, 24)
        Me.Page_size.TabIndex = 1
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape4, Me.LineShape2, Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(427, 434)
        Me.ShapeContainer1.TabIndex = 106
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape4
        '
        Me.LineShape4.Name = "LineShape4"
        Me.LineShape4.X1 = 21
        Me.LineShape4.X2 = 406
        Me.LineShape4.Y1 = 371
        Me.LineShape4.Y2 = 371
        '
        'LineShape2
        '
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 21
        Me.LineShape2.X2 = 406
        Me.LineShape2.Y1 = 282
        Me.LineShape2.Y2 = 282
        '
        'LineShape1
        '
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 20
        Me.LineShape1.X2 = 405
        Me.LineShape1.Y1 = 168
        Me.LineShape1.Y2 = 168
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.Spacing_panel)
        Me.TabPage7.Controls.Add(Me.Alignment_bars)
        Me.TabPage7.Controls.Add(Me.grid_dots)
        Me.TabPage7.Controls.Add(Me.grid_none)
        Me.TabPage7.Controls.Add(Me.grid_lines)
        Me.TabPage7.Location = New System.Drawing.Point(4, 24)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(427, 434)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "Work_area"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'Spacing_panel
        '
        Me.Spacing_panel.Controls.Add(Me.Label11)
        Me.Spacing_panel.Controls.Add(Me.Label12)
        Me.Spacing_panel.Controls.Add(Me.grid_spacing)
        Me.Spacing_panel.Location = New System.Drawing.Point(119, 155)
        Me.Spacing_panel.Name = "Spacing_panel"
        Me.Spacing_panel.Size = New System.Drawing.Size(176, 46)
        Me.Spacing_panel.TabIndex = 103
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.numbering_panel)
        Me.TabPage2.Controls.Add(Me.activate_page_numbering)
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(427, 434)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Numbering"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'numbering_panel
        '
        Me.numbering_panel.Controls.Add(Me.Label31)
        Me.numbering_panel.Controls.Add(Me.number_underline)
        Me.numbering_panel.Controls.Add(Me.Number_italic)
        Me.numbering_panel.Controls.Add(Me.number_bold)
        Me.numbering_panel.Controls.Add(Me.number_alternate)
        Me.numbering_panel.Controls.Add(Me.number_colour)
        Me.numbering_panel.Controls.Add(Me.number_font)
        Me.numbering_panel.Controls.Add(Me.number_location_middle)
        Me.numbering_panel.Controls.Add(Me.number_location_right)
        Me.numbering_panel.Controls.Add(Me.number_font_size)
        Me.numbering_panel.Controls.Add(Me.number_location_left)
        Me.numbering_panel.Controls.Add(Me.Label14)
        Me.numbering_panel.Enabled = False
        Me.numbering_panel.Location = New System.Drawing.Point(20, 75)
        Me.numbering_panel.Name = "numbering_panel"
        Me.numbering_panel.Size = New System.Drawing.Size(383, 303)
        Me.numbering_panel.TabIndex = 81
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(19, 139)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(76, 16)
        Me.Label31.TabIndex = 93
        Me.Label31.Text = "Text Colour"
        '
        'number_underline
        '
        Me.number_underline.AutoSize = True
        Me.number_underline.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.number_underline.Location = New System.Drawing.Point(236, 50)
        Me.number_underline.Name = "number_underline"
        Me.number_underline.Size = New System.Drawing.Size(85, 20)
        Me.number_underline.TabIndex = 27
        Me.number_underline.Text = "Underline"
        Me.number_underline.UseVisualStyleBackColor = True
        '
        'Number_italic
        '
        Me.Number_italic.AutoSize = True
        Me.Number_italic.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Number_italic.Location = New System.Drawing.Point(167, 50)
        Me.Number_italic.Name = "Number_italic"
        Me.Number_italic.Size = New System.Drawing.Size(54, 20)
        Me.Number_italic.TabIndex = 26
        Me.Number_italic.Text = "Italic"
        Me.Number_italic.UseVisualStyleBackColor = True
        '
        'number_bold
        '
        Me.number_bold.AutoSize = True
        Me.number_bold.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.number_bold.Location = New System.Drawing.Point(101, 50)
        Me.number_bold.Name = "number_bold"
        Me.number_bold.Size = New System.Drawing.Size(55, 20)
        Me.number_bold.TabIndex = 25
        Me.number_bold.Text = "Bold"
        Me.number_bold.UseVisualStyleBackColor = True
        '
        'number_alternate
        '
        Me.number_alternate.AutoSize = True
        Me.number_alternate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.number_alternate.Location = New System.Drawing.Point(104, 189)
        Me.number_alternate.Name = "number_alternate"
        Me.number_alternate.Size = New System.Drawing.Size(145, 20)
        Me.number_alternate.TabIndex = 32
        Me.number_alternate.Text = "Alternate Right / Left"
        Me.number_alternate.UseVisualStyleBackColor = True
        '
        'number_colour
        '
        Me.number_colour.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.number_colour.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.number_colour.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.number_colour.FormattingEnabled = True
        Me.number_colour.Location = New System.Drawing.Point(97, 135)
        Me.number_colour.Name = "number_colour"
        Me.number_colour.Size = New System.Drawing.Size(187, 23)
        Me.number_colour.TabIndex = 31
        '
        'number_font
        '
        Me.number_font.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.number_font.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.number_font.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.number_font.FormattingEnabled = True
        Me.number_font.Location = New System.Drawing.Point(97, 11)
        Me.number_font.Name = "number_font"
        Me.number_font.Size = New System.Drawing.Size(187, 23)
        Me.number_font.TabIndex = 23
        '
        'number_location_middle
        '
        Me.number_location_middle.AutoSize = True
        Me.number_location_middle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.number_location_middle.Location = New System.Drawing.Point(167, 90)
        Me.number_location_middle.Name = "number_location_middle"
        Me.number_location_middle.Size = New System.Drawing.Size(67, 20)
        Me.number_location_middle.TabIndex = 29
        Me.number_location_middle.Text = "Middle"
        Me.number_location_middle.UseVisualStyleBackColor = True
        '
        'number_location_right
        '
        Me.number_location_right.AutoSize = True
        Me.number_location_right.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.number_location_right.Location = New System.Drawing.Point(236, 90)
        Me.number_location_right.Name = "number_location_right"
        Me.number_location_right.Size = New System.Drawing.Size(57, 20)
        Me.number_location_right.TabIndex = 30
        Me.number_location_right.Text = "Right"
        Me.number_location_right.UseVisualStyleBackColor = True
        '
        'number_font_size
        '
        Me.number_font_size.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.number_font_size.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.number_font_size.FormattingEnabled = True
        Me.number_font_size.Location = New System.Drawing.Point(290, 11)
        Me.number_font_size.Name = "number_font_size"
        Me.number_font_size.Size = New System.Drawing.Size(56, 24)
        Me.number_font_size.TabIndex = 24
        '
        'number_location_left
        '
        Me.number_location_left.AutoSize = True
        Me.number_location_left.Checked = True
        Me.number_location_left.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.number_location_left.Location = New System.Drawing.Point(101, 90)
        Me.number_location_left.Name = "number_location_left"
        Me.number_location_left.Size = New System.Drawing.Size(43, 20)
        Me.number_location_left.TabIndex = 28
        Me.number_location_left.TabStop = True
        Me.number_location_left.Text = "left"
        Me.number_location_left.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(40, 91)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(55, 16)
        Me.Label14.TabIndex = 76
        Me.Label14.Text = "location"
        '
        'activate_page_numbering
        '
        Me.activate_page_numbering.AutoSize = True
        Me.activate_page_numbering.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.activate_page_numbering.Location = New System.Drawing.Point(20, 26)
        Me.activate_page_numbering.Name = "activate_page_numbering"
        Me.activate_page_numbering.Size = New System.Drawing.Size(180, 20)
        Me.activate_page_numbering.TabIndex = 22
        Me.activate_page_numbering.Text = "Activate Page Numbering"
        Me.activate_page_numbering.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Add_Alphabetical)
        Me.TabPage3.Controls.Add(Me.alpha_panel)
        Me.TabPage3.Location = New System.Drawing.Point(4, 24)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(427, 434)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Alpha"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Page_line_panel)
        Me.TabPage5.Controls.Add(Me.Records_line_panel)
        Me.TabPage5.Controls.Add(Me.line_page)
        Me.TabPage5.Controls.Add(Me.line_records)
        Me.TabPage5.Location = New System.Drawing.Point(4, 24)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(427, 434)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Divider"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'Page_line_panel
        '
        Me.Page_line_panel.Controls.Add(Me.Label28)
        Me.Page_line_panel.Controls.Add(Me.Panel2)
        Me.Page_line_panel.Controls.Add(Me.Label29)
        Me.Page_line_panel.Controls.Add(Me.line_page_colour)
        Me.Page_line_panel.Controls.Add(Me.Label30)
        Me.Page_line_panel.Controls.Add(Me.line_page_weight)
        Me.Page_line_panel.Enabled = False
        Me.Page_line_panel.Location = New System.Drawing.Point(50, 256)
        Me.Page_line_panel.Name = "Page_line_panel"
        Me.Page_line_panel.Size = New System.Drawing.Size(342, 155)
        Me.Page_line_panel.TabIndex = 33
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(93, 81)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(55, 16)
        Me.Label28.TabIndex = 31
        Me.Label28.Text = "Sample"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.ShapeContainer4)
        Me.Panel2.Location = New System.Drawing.Point(96, 100)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(226, 43)
        Me.Panel2.TabIndex = 30
        '
        'ShapeContainer4
        '
        Me.ShapeContainer4.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer4.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer4.Name = "ShapeContainer4"
        Me.ShapeContainer4.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.Line_sample2})
        Me.ShapeContainer4.Size = New System.Drawing.Size(224, 41)
        Me.ShapeContainer4.TabIndex = 0
        Me.ShapeContainer4.TabStop = False
        '
        'Line_sample2
        '
        Me.Line_sample2.Name = "Line_sample2"
        Me.Line_sample2.X1 = 19
        Me.Line_sample2.X2 = 200
        Me.Line_sample2.Y1 = 22
        Me.Line_sample2.Y2 = 22
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(12, 48)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(75, 16)
        Me.Label29.TabIndex = 29
        Me.Label29.Text = "Line Colour"
        '
        'line_page_colour
        '
        Me.line_page_colour.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.line_page_colour.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.line_page_colour.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.line_page_colour.FormattingEnabled = True
        Me.line_page_colour.Location = New System.Drawing.Point(96, 46)
        Me.line_page_colour.Name = "line_page_colour"
        Me.line_page_colour.Size = New System.Drawing.Size(225, 23)
        Me.line_page_colour.TabIndex = 49
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(12, 18)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(78, 16)
        Me.Label30.TabIndex = 27
        Me.Label30.Text = "Line Weight"
        '
        'line_page_weight
        '
        Me.line_page_weight.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.line_page_weight.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.line_page_weight.FormattingEnabled = True
        Me.line_page_weight.Location = New System.Drawing.Point(96, 15)
        Me.line_page_weight.Name = "line_page_weight"
        Me.line_page_weight.Size = New System.Drawing.Size(89, 24)
        Me.line_page_weight.TabIndex = 48
        '
        'Records_line_panel
        '
        Me.Records_line_panel.Controls.Add(Me.Sample)
        Me.Records_line_panel.Controls.Add(Me.Panel1)
        Me.Records_line_panel.Controls.Add(Me.Label1)
        Me.Records_line_panel.Controls.Add(Me.line_records_colour)
        Me.Records_line_panel.Controls.Add(Me.Label27)
        Me.Records_line_panel.Controls.Add(Me.line_records_weight)
        Me.Records_line_panel.Enabled = False
        Me.Records_line_panel.Location = New System.Drawing.Point(51, 49)
        Me.Records_line_panel.Name = "Records_line_panel"
        Me.Records_line_panel.Size = New System.Drawing.Size(353, 158)
        Me.Records_line_panel.TabIndex = 32
        '
        'Sample
        '
        Me.Sample.AutoSize = True
        Me.Sample.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sample.Location = New System.Drawing.Point(91, 85)
        Me.Sample.Name = "Sample"
        Me.Sample.Size = New System.Drawing.Size(55, 16)
        Me.Sample.TabIndex = 25
        Me.Sample.Text = "Sample"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.ShapeContainer3)
        Me.Panel1.Location = New System.Drawing.Point(94, 104)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(226, 43)
        Me.Panel1.TabIndex = 24
        '
        'ShapeContainer3
        '
        Me.ShapeContainer3.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer3.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer3.Name = "ShapeContainer3"
        Me.ShapeContainer3.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.line_sample1})
        Me.ShapeContainer3.Size = New System.Drawing.Size(224, 41)
        Me.ShapeContainer3.TabIndex = 0
        Me.ShapeContainer3.TabStop = False
        '
        'line_sample1
        '
        Me.line_sample1.Name = "line_sample1"
        Me.line_sample1.X1 = 19
        Me.line_sample1.X2 = 200
        Me.line_sample1.Y1 = 22
        Me.line_sample1.Y2 = 22
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(10, 52)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(75, 16)
        Me.Label1.TabIndex = 23
        Me.Label1.Text = "Line Colour"
        '
        'line_records_colour
        '
        Me.line_records_colour.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.line_records_colour.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.line_records_colour.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.line_records_colour.FormattingEnabled = True
        Me.line_records_colour.Location = New System.Drawing.Point(94, 50)
        Me.line_records_colour.Name = "line_records_colour"
        Me.line_records_colour.Size = New System.Drawing.Size(225, 23)
        Me.line_records_colour.TabIndex = 46
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(10, 22)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(78, 16)
        Me.Label27.TabIndex = 21
        Me.Label27.Text = "Line Weight"
        '
        'line_records_weight
        '
        Me.line_records_weight.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.line_records_weight.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.line_records_weight.FormattingEnabled = True
        Me.line_records_weight.Location = New System.Drawing.Point(94, 19)
        Me.line_records_weight.Name = "line_records_weight"
        Me.line_records_weight.Size = New System.Drawing.Size(89, 24)
        Me.line_records_weight.TabIndex = 45
        '
        'line_page
        '
        Me.line_page.AutoSize = True
        Me.line_page.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.line_page.Location = New System.Drawing.Point(26, 227)
        Me.line_page.Name = "line_page"
        Me.line_page.Size = New System.Drawing.Size(254, 20)
        Me.line_page.TabIndex = 47
        Me.line_page.Text = "Draw a line at the bottom of each page"
        Me.line_page.UseVisualStyleBackColor = True
        '
        'line_records
        '
        Me.line_records.AutoSize = True
        Me.line_records.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.line_records.Location = New System.Drawing.Point(26, 24)
        Me.line_records.Name = "line_records"
        Me.line_records.Size = New System.Drawing.Size(196, 20)
        Me.line_records.TabIndex = 44
        Me.line_records.Text = "Draw a line between records"
        Me.line_records.UseVisualStyleBackColor = True
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Individual_mode)
        Me.TabPage6.Controls.Add(Me.Family_mode)
        Me.TabPage6.Controls.Add(Me.Include_Title)
        Me.TabPage6.Controls.Add(Me.Include_page_break)
        Me.TabPage6.Controls.Add(Me.force_break_between_records)
        Me.TabPage6.Controls.Add(Me.After_record)
        Me.TabPage6.Controls.Add(Me.after_alpha)
        Me.TabPage6.Location = New System.Drawing.Point(4, 24)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(427, 434)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Misc"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'Individual_mode
        '
        Me.Individual_mode.AutoSize = True
        Me.Individual_mode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Individual_mode.Location = New System.Drawing.Point(31, 156)
        Me.Individual_mode.Name = "Individual_mode"
        Me.Individual_mode.Size = New System.Drawing.Size(263, 20)
        Me.Individual_mode.TabIndex = 56
        Me.Individual_mode.Text = "Always run this report in Individual mode"
        Me.Individual_mode.UseVisualStyleBackColor = True
        '
        'Family_mode
        '
        Me.Family_mode.AutoSize = True
        Me.Family_mode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Family_mode.Location = New System.Drawing.Point(31, 130)
        Me.Family_mode.Name = "Family_mode"
        Me.Family_mode.Size = New System.Drawing.Size(246, 20)
        Me.Family_mode.TabIndex = 55
        Me.Family_mode.Text = "Always run this report in Family mode"
        Me.Family_mode.UseVisualStyleBackColor = True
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
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(3, 16)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape3})
        Me.ShapeContainer2.Size = New System.Drawing.Size(443, 468)
        Me.ShapeContainer2.TabIndex = 6
        Me.ShapeContainer2.TabStop = False
        '
        'LineShape3
        '
        Me.LineShape3.BorderColor = System.Drawing.Color.Navy
        Me.LineShape3.Cursor = System.Windows.Forms.Cursors.Default
        Me.LineShape3.Name = "LineShape2"
        Me.LineShape3.X1 = 4
        Me.LineShape3.X2 = 198
        Me.LineShape3.Y1 = 20
        Me.LineShape3.Y2 = 20
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Navy
        Me.Label21.Location = New System.Drawing.Point(23, 12)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(190, 18)
        Me.Label21.TabIndex = 108
        Me.Label21.Text = "Custom Report Page Setup"
        '
        'Item_list
        '
        Me.Item_list.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Item_list.FormattingEnabled = True
        Me.Item_list.ItemHeight = 20
        Me.Item_list.Location = New System.Drawing.Point(26, 33)
        Me.Item_list.Name = "Item_list"
        Me.Item_list.Size = New System.Drawing.Size(248, 184)
        Me.Item_list.TabIndex = 0
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Text = "NotifyIcon1"
        Me.NotifyIcon1.Visible = True
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button3.Location = New System.Drawing.Point(406, 505)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(105, 43)
        Me.Button3.TabIndex = 18
        Me.Button3.Text = "&Help"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.Location = New System.Drawing.Point(517, 505)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(110, 43)
        Me.Button2.TabIndex = 17
        Me.Button2.Text = "C&ancel"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(633, 505)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 16
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Portrait)
        Me.Panel3.Controls.Add(Me.Landscape)
        Me.Panel3.Location = New System.Drawing.Point(90, 51)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(223, 25)
        Me.Panel3.TabIndex = 113
        '
        'Report_Page_Setup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(761, 556)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Item_list)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Btn_Close)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Report_Page_Setup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "74"
        Me.Text = "Page Properties"
        Me.alpha_panel.ResumeLayout(False)
        Me.alpha_panel.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.custom_panel.ResumeLayout(False)
        Me.custom_panel.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.Spacing_panel.ResumeLayout(False)
        Me.Spacing_panel.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.numbering_panel.ResumeLayout(False)
        Me.numbering_panel.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.Page_line_panel.ResumeLayout(False)
        Me.Page_line_panel.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Records_line_panel.ResumeLayout(False)
        Me.Records_line_panel.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
