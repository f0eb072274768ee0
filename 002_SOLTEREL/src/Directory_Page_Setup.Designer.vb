<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Directory_Page_Setup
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Directory_Page_Setup))
        Me.A4P = New System.Windows.Forms.RadioButton()
        Me.A4L = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.m_left = New System.Windows.Forms.TextBox()
        Me.m_top = New System.Windows.Forms.TextBox()
        Me.m_right = New System.Windows.Forms.TextBox()
        Me.m_bottom = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.alpha_panel = New System.Windows.Forms.Panel()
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
        Me.suppress_page_numbering = New System.Windows.Forms.CheckBox()
        Me.force_break_between_records = New System.Windows.Forms.CheckBox()
        Me.Include_page_break = New System.Windows.Forms.CheckBox()
        Me.Include_Title = New System.Windows.Forms.CheckBox()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Grid_display = New System.Windows.Forms.Label()
        Me.grid_lines = New System.Windows.Forms.RadioButton()
        Me.grid_dots = New System.Windows.Forms.RadioButton()
        Me.grid_none = New System.Windows.Forms.RadioButton()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.grid_spacing = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.columns = New System.Windows.Forms.ComboBox()
        Me.Alignment_bars = New System.Windows.Forms.CheckBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Gutter = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Mirror_Margins = New System.Windows.Forms.CheckBox()
        Me.number_alternate = New System.Windows.Forms.CheckBox()
        Me.alpha_panel.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'A4P
        '
        Me.A4P.AutoSize = True
        Me.A4P.Checked = True
        Me.A4P.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.A4P.Location = New System.Drawing.Point(4, 12)
        Me.A4P.Name = "A4P"
        Me.A4P.Size = New System.Drawing.Size(87, 20)
        Me.A4P.TabIndex = 0
        Me.A4P.TabStop = True
        Me.A4P.Text = "A4 Portrait"
        Me.A4P.UseVisualStyleBackColor = True
        '
        'A4L
        '
        Me.A4L.AutoSize = True
        Me.A4L.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.A4L.Location = New System.Drawing.Point(4, 38)
        Me.A4L.Name = "A4L"
        Me.A4L.Size = New System.Drawing.Size(113, 20)
        Me.A4L.TabIndex = 1
        Me.A4L.Text = "A4 Landscape"
        Me.A4L.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(44, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 16)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Paper size"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(430, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 16)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Margins"
        '
        'm_left
        '
        Me.m_left.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.m_left.Location = New System.Drawing.Point(529, 31)
        Me.m_left.MaxLength = 5
        Me.m_left.Name = "m_left"
        Me.m_left.Size = New System.Drawing.Size(55, 22)
        Me.m_left.TabIndex = 5
        '
        'm_top
        '
        Me.m_top.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.m_top.Location = New System.Drawing.Point(529, 59)
        Me.m_top.MaxLength = 5
        Me.m_top.Name = "m_top"
        Me.m_top.Size = New System.Drawing.Size(55, 22)
        Me.m_top.TabIndex = 7
        '
        'm_right
        '
        Me.m_right.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.m_right.Location = New System.Drawing.Point(696, 31)
        Me.m_right.MaxLength = 5
        Me.m_right.Name = "m_right"
        Me.m_right.Size = New System.Drawing.Size(55, 22)
        Me.m_right.TabIndex = 6
        '
        'm_bottom
        '
        Me.m_bottom.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.m_bottom.Location = New System.Drawing.Point(696, 59)
        Me.m_bottom.MaxLength = 5
        Me.m_bottom.Name = "m_bottom"
        Me.m_bottom.Size = New System.Drawing.Size(55, 22)
        Me.m_bottom.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(490, 34)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 16)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Left"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(640, 34)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(39, 16)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Right"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(491, 62)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(33, 16)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Top"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(640, 62)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(50, 16)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Bottom"
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.Location = New System.Drawing.Point(549, 500)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(110, 43)
        Me.Button2.TabIndex = 31
        Me.Button2.Text = "C&ancel"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(665, 500)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 30
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'alpha_panel
        '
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
        Me.alpha_panel.Location = New System.Drawing.Point(201, 308)
        Me.alpha_panel.Name = "alpha_panel"
        Me.alpha_panel.Size = New System.Drawing.Size(525, 91)
        Me.alpha_panel.TabIndex = 88
        '
        'Alpha_Underline
        '
        Me.Alpha_Underline.AutoSize = True
        Me.Alpha_Underline.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Alpha_Underline.Location = New System.Drawing.Point(397, 5)
        Me.Alpha_Underline.Name = "Alpha_Underline"
        Me.Alpha_Underline.Size = New System.Drawing.Size(85, 20)
        Me.Alpha_Underline.TabIndex = 20
        Me.Alpha_Underline.Text = "Underline"
        Me.Alpha_Underline.UseVisualStyleBackColor = True
        '
        'Alpha_Italic
        '
        Me.Alpha_Italic.AutoSize = True
        Me.Alpha_Italic.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Alpha_Italic.Location = New System.Drawing.Point(337, 5)
        Me.Alpha_Italic.Name = "Alpha_Italic"
        Me.Alpha_Italic.Size = New System.Drawing.Size(54, 20)
        Me.Alpha_Italic.TabIndex = 19
        Me.Alpha_Italic.Text = "Italic"
        Me.Alpha_Italic.UseVisualStyleBackColor = True
        '
        'Colour_Alpha
        '
        Me.Colour_Alpha.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.Colour_Alpha.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Colour_Alpha.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Colour_Alpha.FormattingEnabled = True
        Me.Colour_Alpha.Location = New System.Drawing.Point(4, 61)
        Me.Colour_Alpha.Name = "Colour_Alpha"
        Me.Colour_Alpha.Size = New System.Drawing.Size(187, 23)
        Me.Colour_Alpha.TabIndex = 24
        '
        'Font_Display
        '
        Me.Font_Display.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.Font_Display.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Font_Display.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Font_Display.FormattingEnabled = True
        Me.Font_Display.Location = New System.Drawing.Point(4, 5)
        Me.Font_Display.Name = "Font_Display"
        Me.Font_Display.Size = New System.Drawing.Size(187, 23)
        Me.Font_Display.TabIndex = 16
        '
        'alpha_bold
        '
        Me.alpha_bold.AutoSize = True
        Me.alpha_bold.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.alpha_bold.Location = New System.Drawing.Point(276, 5)
        Me.alpha_bold.Name = "alpha_bold"
        Me.alpha_bold.Size = New System.Drawing.Size(55, 20)
        Me.alpha_bold.TabIndex = 18
        Me.alpha_bold.Text = "Bold"
        Me.alpha_bold.UseVisualStyleBackColor = True
        '
        'alpha_middle
        '
        Me.alpha_middle.AutoSize = True
        Me.alpha_middle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.alpha_middle.Location = New System.Drawing.Point(124, 35)
        Me.alpha_middle.Name = "alpha_middle"
        Me.alpha_middle.Size = New System.Drawing.Size(67, 20)
        Me.alpha_middle.TabIndex = 22
        Me.alpha_middle.Text = "Middle"
        Me.alpha_middle.UseVisualStyleBackColor = True
        '
        'alpha_right
        '
        Me.alpha_right.AutoSize = True
        Me.alpha_right.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.alpha_right.Location = New System.Drawing.Point(197, 35)
        Me.alpha_right.Name = "alpha_right"
        Me.alpha_right.Size = New System.Drawing.Size(57, 20)
        Me.alpha_right.TabIndex = 23
        Me.alpha_right.Text = "Right"
        Me.alpha_right.UseVisualStyleBackColor = True
        '
        'alpha_font
        '
        Me.alpha_font.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.alpha_font.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.alpha_font.FormattingEnabled = True
        Me.alpha_font.Location = New System.Drawing.Point(197, 3)
        Me.alpha_font.Name = "alpha_font"
        Me.alpha_font.Size = New System.Drawing.Size(56, 24)
        Me.alpha_font.TabIndex = 17
        '
        'alpha_left
        '
        Me.alpha_left.AutoSize = True
        Me.alpha_left.Checked = True
        Me.alpha_left.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.alpha_left.Location = New System.Drawing.Point(75, 35)
        Me.alpha_left.Name = "alpha_left"
        Me.alpha_left.Size = New System.Drawing.Size(43, 20)
        Me.alpha_left.TabIndex = 21
        Me.alpha_left.TabStop = True
        Me.alpha_left.Text = "left"
        Me.alpha_left.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(19, 37)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(55, 16)
        Me.Label22.TabIndex = 76
        Me.Label22.Text = "location"
        '
        'Add_Alphabetical
        '
        Me.Add_Alphabetical.AutoSize = True
        Me.Add_Alphabetical.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Add_Alphabetical.Location = New System.Drawing.Point(125, 282)
        Me.Add_Alphabetical.Name = "Add_Alphabetical"
        Me.Add_Alphabetical.Size = New System.Drawing.Size(229, 20)
        Me.Add_Alphabetical.TabIndex = 15
        Me.Add_Alphabetical.Text = "Add alphabetical letter separators"
        Me.Add_Alphabetical.UseVisualStyleBackColor = True
        '
        'after_alpha
        '
        Me.after_alpha.AutoSize = True
        Me.after_alpha.Enabled = False
        Me.after_alpha.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.after_alpha.Location = New System.Drawing.Point(160, 7)
        Me.after_alpha.Name = "after_alpha"
        Me.after_alpha.Size = New System.Drawing.Size(178, 20)
        Me.after_alpha.TabIndex = 13
        Me.after_alpha.Text = "After alphabetical change"
        Me.after_alpha.UseVisualStyleBackColor = True
        '
        'After_record
        '
        Me.After_record.AutoSize = True
        Me.After_record.Enabled = False
        Me.After_record.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.After_record.Location = New System.Drawing.Point(12, 7)
        Me.After_record.Name = "After_record"
        Me.After_record.Size = New System.Drawing.Size(106, 20)
        Me.After_record.TabIndex = 12
        Me.After_record.Text = "After a record"
        Me.After_record.UseVisualStyleBackColor = True
        '
        'suppress_page_numbering
        '
        Me.suppress_page_numbering.AutoSize = True
        Me.suppress_page_numbering.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.suppress_page_numbering.Location = New System.Drawing.Point(125, 230)
        Me.suppress_page_numbering.Name = "suppress_page_numbering"
        Me.suppress_page_numbering.Size = New System.Drawing.Size(186, 20)
        Me.suppress_page_numbering.TabIndex = 14
        Me.suppress_page_numbering.Text = "Suppress page numbering"
        Me.suppress_page_numbering.UseVisualStyleBackColor = True
        '
        'force_break_between_records
        '
        Me.force_break_between_records.AutoSize = True
        Me.force_break_between_records.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.force_break_between_records.Location = New System.Drawing.Point(125, 178)
        Me.force_break_between_records.Name = "force_break_between_records"
        Me.force_break_between_records.Size = New System.Drawing.Size(135, 20)
        Me.force_break_between_records.TabIndex = 11
        Me.force_break_between_records.Text = "Force page break"
        Me.force_break_between_records.UseVisualStyleBackColor = True
        '
        'Include_page_break
        '
        Me.Include_page_break.AutoSize = True
        Me.Include_page_break.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Include_page_break.Location = New System.Drawing.Point(125, 152)
        Me.Include_page_break.Name = "Include_page_break"
        Me.Include_page_break.Size = New System.Drawing.Size(380, 20)
        Me.Include_page_break.TabIndex = 10
        Me.Include_page_break.Text = "Allow Page Break if all the family details don't fit on the page"
        Me.Include_page_break.UseVisualStyleBackColor = True
        '
        'Include_Title
        '
        Me.Include_Title.AutoSize = True
        Me.Include_Title.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Include_Title.Location = New System.Drawing.Point(125, 126)
        Me.Include_Title.Name = "Include_Title"
        Me.Include_Title.Size = New System.Drawing.Size(168, 20)
        Me.Include_Title.TabIndex = 9
        Me.Include_Title.Text = "Add Title to given name"
        Me.Include_Title.UseVisualStyleBackColor = True
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape2, Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(787, 553)
        Me.ShapeContainer1.TabIndex = 89
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape2
        '
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 12
        Me.LineShape2.X2 = 775
        Me.LineShape2.Y1 = 411
        Me.LineShape2.Y2 = 411
        '
        'LineShape1
        '
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 10
        Me.LineShape1.X2 = 774
        Me.LineShape1.Y1 = 115
        Me.LineShape1.Y2 = 115
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.A4L)
        Me.Panel1.Controls.Add(Me.A4P)
        Me.Panel1.Location = New System.Drawing.Point(121, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(134, 69)
        Me.Panel1.TabIndex = 90
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(590, 34)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(27, 16)
        Me.Label7.TabIndex = 91
        Me.Label7.Text = "cm"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(590, 62)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(27, 16)
        Me.Label8.TabIndex = 92
        Me.Label8.Text = "cm"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(757, 34)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(27, 16)
        Me.Label9.TabIndex = 93
        Me.Label9.Text = "cm"
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(757, 62)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(27, 16)
        Me.Label10.TabIndex = 94
        Me.Label10.Text = "cm"
        '
        'Grid_display
        '
        Me.Grid_display.AutoSize = True
        Me.Grid_display.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid_display.Location = New System.Drawing.Point(22, 431)
        Me.Grid_display.Name = "Grid_display"
        Me.Grid_display.Size = New System.Drawing.Size(97, 16)
        Me.Grid_display.TabIndex = 96
        Me.Grid_display.Text = "Work area grid"
        '
        'grid_lines
        '
        Me.grid_lines.AutoSize = True
        Me.grid_lines.Checked = True
        Me.grid_lines.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grid_lines.Location = New System.Drawing.Point(125, 429)
        Me.grid_lines.Name = "grid_lines"
        Me.grid_lines.Size = New System.Drawing.Size(58, 20)
        Me.grid_lines.TabIndex = 25
        Me.grid_lines.TabStop = True
        Me.grid_lines.Text = "Lines"
        Me.grid_lines.UseVisualStyleBackColor = True
        '
        'grid_dots
        '
        Me.grid_dots.AutoSize = True
        Me.grid_dots.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grid_dots.Location = New System.Drawing.Point(201, 429)
        Me.grid_dots.Name = "grid_dots"
        Me.grid_dots.Size = New System.Drawing.Size(54, 20)
        Me.grid_dots.TabIndex = 26
        Me.grid_dots.Text = "Dots"
        Me.grid_dots.UseVisualStyleBackColor = True
        '
        'grid_none
        '
        Me.grid_none.AutoSize = True
        Me.grid_none.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grid_none.Location = New System.Drawing.Point(276, 429)
        Me.grid_none.Name = "grid_none"
        Me.grid_none.Size = New System.Drawing.Size(59, 20)
        Me.grid_none.TabIndex = 27
        Me.grid_none.Text = "None"
        Me.grid_none.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(362, 431)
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
        Me.grid_spacing.Location = New System.Drawing.Point(426, 428)
        Me.grid_spacing.Name = "grid_spacing"
        Me.grid_spacing.Size = New System.Drawing.Size(56, 24)
        Me.grid_spacing.TabIndex = 28
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(491, 431)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(26, 16)
        Me.Label12.TabIndex = 102
        Me.Label12.Text = "cm"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(261, 12)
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
        Me.columns.Location = New System.Drawing.Point(327, 29)
        Me.columns.Name = "columns"
        Me.columns.Size = New System.Drawing.Size(56, 24)
        Me.columns.TabIndex = 3
        '
        'Alignment_bars
        '
        Me.Alignment_bars.AutoSize = True
        Me.Alignment_bars.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Alignment_bars.Location = New System.Drawing.Point(125, 469)
        Me.Alignment_bars.Name = "Alignment_bars"
        Me.Alignment_bars.Size = New System.Drawing.Size(242, 20)
        Me.Alignment_bars.TabIndex = 29
        Me.Alignment_bars.Text = "Activate Alignment Bars with Snap to"
        Me.Alignment_bars.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button3.Location = New System.Drawing.Point(438, 500)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(105, 43)
        Me.Button3.TabIndex = 32
        Me.Button3.Text = "&Help"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.after_alpha)
        Me.Panel2.Controls.Add(Me.After_record)
        Me.Panel2.Location = New System.Drawing.Point(157, 197)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(374, 33)
        Me.Panel2.TabIndex = 104
        '
        'Gutter
        '
        Me.Gutter.Enabled = False
        Me.Gutter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Gutter.Location = New System.Drawing.Point(328, 83)
        Me.Gutter.MaxLength = 5
        Me.Gutter.Name = "Gutter"
        Me.Gutter.Size = New System.Drawing.Size(55, 22)
        Me.Gutter.TabIndex = 4
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Enabled = False
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(279, 86)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(43, 16)
        Me.Label23.TabIndex = 115
        Me.Label23.Text = "Gutter"
        '
        'Label24
        '
        Me.Label24.Enabled = False
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(389, 86)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(27, 16)
        Me.Label24.TabIndex = 116
        Me.Label24.Text = "cm"
        '
        'Mirror_Margins
        '
        Me.Mirror_Margins.AutoSize = True
        Me.Mirror_Margins.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mirror_Margins.Location = New System.Drawing.Point(125, 85)
        Me.Mirror_Margins.Name = "Mirror_Margins"
        Me.Mirror_Margins.Size = New System.Drawing.Size(112, 20)
        Me.Mirror_Margins.TabIndex = 2
        Me.Mirror_Margins.Text = "Mirror Margins"
        Me.Mirror_Margins.UseVisualStyleBackColor = True
        '
        'number_alternate
        '
        Me.number_alternate.AutoSize = True
        Me.number_alternate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.number_alternate.Location = New System.Drawing.Point(169, 256)
        Me.number_alternate.Name = "number_alternate"
        Me.number_alternate.Size = New System.Drawing.Size(145, 20)
        Me.number_alternate.TabIndex = 117
        Me.number_alternate.Text = "Alternate Right / Left"
        Me.number_alternate.UseVisualStyleBackColor = True
        '
        'Directory_Page_Setup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(787, 553)
        Me.ControlBox = False
        Me.Controls.Add(Me.number_alternate)
        Me.Controls.Add(Me.Gutter)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Mirror_Margins)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Alignment_bars)
        Me.Controls.Add(Me.columns)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.grid_spacing)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.grid_none)
        Me.Controls.Add(Me.grid_dots)
        Me.Controls.Add(Me.grid_lines)
        Me.Controls.Add(Me.Grid_display)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.alpha_panel)
        Me.Controls.Add(Me.Add_Alphabetical)
        Me.Controls.Add(Me.suppress_page_numbering)
        Me.Controls.Add(Me.force_break_between_records)
        Me.Controls.Add(Me.Include_page_break)
        Me.Controls.Add(Me.Include_Title)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Btn_Close)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.m_bottom)
        Me.Controls.Add(Me.m_right)
        Me.Controls.Add(Me.m_top)
        Me.Controls.Add(Me.m_left)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Directory_Page_Setup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "72"
        Me.Text = "Page Properties"
        Me.alpha_panel.ResumeLayout(False)
        Me.alpha_panel.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents A4P As System.Windows.Forms.RadioButton
    Friend WithEvents A4L As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents m_left As System.Windows.Forms.TextBox
    Friend WithEvents m_top As System.Windows.Forms.TextBox
    Friend WithEvents m_right As System.Windows.Forms.TextBox
    Friend WithEvents m_bottom As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
    Friend WithEvents alpha_panel As System.Windows.Forms.Panel
    Friend WithEvents alpha_bold As System.Windows.Forms.CheckBox
    Friend WithEvents alpha_middle As System.Windows.Forms.RadioButton
    Friend WithEvents alpha_right As System.Windows.Forms.RadioButton
    Friend WithEvents alpha_font As System.Windows.Forms.ComboBox
    Friend WithEvents alpha_left As System.Windows.Forms.RadioButton
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Add_Alphabetical As System.Windows.Forms.CheckBox
    Friend WithEvents after_alpha As System.Windows.Forms.RadioButton
    Friend WithEvents After_record As System.Windows.Forms.RadioButton
    Friend WithEvents suppress_page_numbering As System.Windows.Forms.CheckBox
    Friend WithEvents force_break_between_records As System.Windows.Forms.CheckBox
    Friend WithEvents Include_page_break As System.Windows.Forms.CheckBox
    Friend WithEvents Include_Title As System.Windows.Forms.CheckBox
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Grid_display As System.Windows.Forms.Label
    Friend WithEvents grid_lines As System.Windows.Forms.RadioButton
    Friend WithEvents grid_dots As System.Windows.Forms.RadioButton
    Friend WithEvents grid_none As System.Windows.Forms.RadioButton
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents grid_spacing As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Font_Display As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents columns As System.Windows.Forms.ComboBox
    Friend WithEvents Alignment_bars As System.Windows.Forms.CheckBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Colour_Alpha As System.Windows.Forms.ComboBox
    Friend WithEvents Alpha_Underline As System.Windows.Forms.CheckBox
    Friend WithEvents Alpha_Italic As System.Windows.Forms.CheckBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Gutter As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Mirror_Margins As System.Windows.Forms.CheckBox
    Friend WithEvents number_alternate As System.Windows.Forms.CheckBox
End Class
