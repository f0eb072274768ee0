<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pre_Flight_Roster_Setup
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Pre_Flight_Roster_Setup))
        Me.Alternate_Date = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Title_Right = New System.Windows.Forms.RadioButton()
        Me.Title_Centre = New System.Windows.Forms.RadioButton()
        Me.Title_Left = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.v_centre = New System.Windows.Forms.CheckBox()
        Me.broad = New System.Windows.Forms.CheckBox()
        Me.substitute = New System.Windows.Forms.CheckBox()
        Me.Include_comment = New System.Windows.Forms.CheckBox()
        Me.side_fill = New System.Windows.Forms.CheckBox()
        Me.Duty_Fill = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.roster_page_margin = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cell_amount = New System.Windows.Forms.ComboBox()
        Me.Grid_Font_Size = New System.Windows.Forms.ComboBox()
        Me.Grid_Font = New System.Windows.Forms.ComboBox()
        Me.Grid_Bold = New System.Windows.Forms.CheckBox()
        Me.Grid_Italic = New System.Windows.Forms.CheckBox()
        Me.Grid_underline = New System.Windows.Forms.CheckBox()
        Me.Grid_color = New System.Windows.Forms.ComboBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Title_Font_size = New System.Windows.Forms.ComboBox()
        Me.Title_font = New System.Windows.Forms.ComboBox()
        Me.title_Bold = New System.Windows.Forms.CheckBox()
        Me.Title_Italic = New System.Windows.Forms.CheckBox()
        Me.Title_Underline = New System.Windows.Forms.CheckBox()
        Me.Title_colour = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Grid_right = New System.Windows.Forms.RadioButton()
        Me.Grid_centre = New System.Windows.Forms.RadioButton()
        Me.Grid_left = New System.Windows.Forms.RadioButton()
        Me.Duty_Shading_Colour = New System.Windows.Forms.ComboBox()
        Me.Event_Shading_Colour = New System.Windows.Forms.ComboBox()
        Me.Grid_fill = New System.Windows.Forms.CheckBox()
        Me.Grid_Shading_Colour = New System.Windows.Forms.ComboBox()
        Me.Alternate_Shading_Colour = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Date_Format = New System.Windows.Forms.ComboBox()
        Me.Name_Format = New System.Windows.Forms.ComboBox()
        Me.Cell_sizing = New System.Windows.Forms.ComboBox()
        Me.Page_Layout = New System.Windows.Forms.ComboBox()
        Me.message = New System.Windows.Forms.TextBox()
        Me.O_Right = New System.Windows.Forms.RadioButton()
        Me.O_middle = New System.Windows.Forms.RadioButton()
        Me.O_left = New System.Windows.Forms.RadioButton()
        Me.Personal_Highlight = New System.Windows.Forms.ComboBox()
        Me.Btn_Reset = New System.Windows.Forms.Button()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.btn_Help = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Enable_Highlight_Colour = New System.Windows.Forms.CheckBox()
        Me.Disable_Event = New System.Windows.Forms.CheckBox()
        Me.Split_Duty = New System.Windows.Forms.CheckBox()
        Me.Panel1.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Alternate_Date
        '
        Me.Alternate_Date.AutoSize = True
        Me.Alternate_Date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Alternate_Date.Location = New System.Drawing.Point(52, 28)
        Me.Alternate_Date.Name = "Alternate_Date"
        Me.Alternate_Date.Size = New System.Drawing.Size(204, 20)
        Me.Alternate_Date.TabIndex = 21
        Me.Alternate_Date.Text = "Enable Shade Alternate Days"
        Me.Alternate_Date.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Title_Right)
        Me.Panel1.Controls.Add(Me.Title_Centre)
        Me.Panel1.Controls.Add(Me.Title_Left)
        Me.Panel1.Location = New System.Drawing.Point(64, 149)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(229, 36)
        Me.Panel1.TabIndex = 375
        '
        'Title_Right
        '
        Me.Title_Right.AutoSize = True
        Me.Title_Right.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Title_Right.Location = New System.Drawing.Point(159, 3)
        Me.Title_Right.Name = "Title_Right"
        Me.Title_Right.Size = New System.Drawing.Size(57, 20)
        Me.Title_Right.TabIndex = 11
        Me.Title_Right.Text = "Right"
        Me.Title_Right.UseVisualStyleBackColor = True
        '
        'Title_Centre
        '
        Me.Title_Centre.AutoSize = True
        Me.Title_Centre.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Title_Centre.Location = New System.Drawing.Point(84, 3)
        Me.Title_Centre.Name = "Title_Centre"
        Me.Title_Centre.Size = New System.Drawing.Size(65, 20)
        Me.Title_Centre.TabIndex = 10
        Me.Title_Centre.Text = "Centre"
        Me.Title_Centre.UseVisualStyleBackColor = True
        '
        'Title_Left
        '
        Me.Title_Left.AutoSize = True
        Me.Title_Left.Checked = True
        Me.Title_Left.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Title_Left.Location = New System.Drawing.Point(11, 3)
        Me.Title_Left.Name = "Title_Left"
        Me.Title_Left.Size = New System.Drawing.Size(47, 20)
        Me.Title_Left.TabIndex = 9
        Me.Title_Left.TabStop = True
        Me.Title_Left.Text = "Left"
        Me.Title_Left.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(707, 87)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 16)
        Me.Label3.TabIndex = 369
        Me.Label3.Text = "Name Format"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(707, 34)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(82, 16)
        Me.Label4.TabIndex = 377
        Me.Label4.Text = "Date Format"
        '
        'v_centre
        '
        Me.v_centre.AutoSize = True
        Me.v_centre.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.v_centre.Location = New System.Drawing.Point(710, 264)
        Me.v_centre.Name = "v_centre"
        Me.v_centre.Size = New System.Drawing.Size(230, 20)
        Me.v_centre.TabIndex = 38
        Me.v_centre.Text = "Allow Vertical Centering within Grid"
        Me.v_centre.UseVisualStyleBackColor = True
        '
        'broad
        '
        Me.broad.AutoSize = True
        Me.broad.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.broad.Location = New System.Drawing.Point(710, 316)
        Me.broad.Name = "broad"
        Me.broad.Size = New System.Drawing.Size(240, 20)
        Me.broad.TabIndex = 40
        Me.broad.Text = "Darken line between Different Dates"
        Me.broad.UseVisualStyleBackColor = True
        '
        'substitute
        '
        Me.substitute.AutoSize = True
        Me.substitute.Checked = True
        Me.substitute.CheckState = System.Windows.Forms.CheckState.Checked
        Me.substitute.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.substitute.Location = New System.Drawing.Point(710, 290)
        Me.substitute.Name = "substitute"
        Me.substitute.Size = New System.Drawing.Size(149, 20)
        Me.substitute.TabIndex = 39
        Me.substitute.Text = "Allow Substitute Text"
        Me.substitute.UseVisualStyleBackColor = True
        '
        'Include_comment
        '
        Me.Include_comment.AutoSize = True
        Me.Include_comment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Include_comment.Location = New System.Drawing.Point(15, 19)
        Me.Include_comment.Name = "Include_comment"
        Me.Include_comment.Size = New System.Drawing.Size(130, 20)
        Me.Include_comment.TabIndex = 29
        Me.Include_comment.Text = "Include Message"
        Me.Include_comment.UseVisualStyleBackColor = True
        '
        'side_fill
        '
        Me.side_fill.AutoSize = True
        Me.side_fill.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.side_fill.Location = New System.Drawing.Point(52, 98)
        Me.side_fill.Name = "side_fill"
        Me.side_fill.Size = New System.Drawing.Size(268, 20)
        Me.side_fill.TabIndex = 25
        Me.side_fill.Text = "Enable  Event Title Background Shading"
        Me.side_fill.UseVisualStyleBackColor = True
        '
        'Duty_Fill
        '
        Me.Duty_Fill.AutoSize = True
        Me.Duty_Fill.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Duty_Fill.Location = New System.Drawing.Point(389, 98)
        Me.Duty_Fill.Name = "Duty_Fill"
        Me.Duty_Fill.Size = New System.Drawing.Size(258, 20)
        Me.Duty_Fill.TabIndex = 27
        Me.Duty_Fill.Text = "Enable Duty Title Background Shading"
        Me.Duty_Fill.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(707, 138)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 16)
        Me.Label1.TabIndex = 391
        Me.Label1.Text = "Cell Sizing"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(713, 442)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(84, 16)
        Me.Label6.TabIndex = 400
        Me.Label6.Text = "Page Layout"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(842, 504)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(28, 16)
        Me.Label5.TabIndex = 408
        Me.Label5.Text = "CM"
        '
        'roster_page_margin
        '
        Me.roster_page_margin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.roster_page_margin.Location = New System.Drawing.Point(788, 501)
        Me.roster_page_margin.MaxLength = 2
        Me.roster_page_margin.Name = "roster_page_margin"
        Me.roster_page_margin.Size = New System.Drawing.Size(48, 22)
        Me.roster_page_margin.TabIndex = 45
        Me.roster_page_margin.Text = "0"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(709, 504)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(73, 16)
        Me.Label7.TabIndex = 406
        Me.Label7.Text = "Left Margin"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(707, 345)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(189, 16)
        Me.Label8.TabIndex = 407
        Me.Label8.Text = "Names total per line within cell "
        '
        'cell_amount
        '
        Me.cell_amount.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cell_amount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cell_amount.FormattingEnabled = True
        Me.cell_amount.Location = New System.Drawing.Point(898, 341)
        Me.cell_amount.Name = "cell_amount"
        Me.cell_amount.Size = New System.Drawing.Size(50, 24)
        Me.cell_amount.TabIndex = 41
        '
        'Grid_Font_Size
        '
        Me.Grid_Font_Size.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Grid_Font_Size.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid_Font_Size.FormattingEnabled = True
        Me.Grid_Font_Size.Location = New System.Drawing.Point(603, 48)
        Me.Grid_Font_Size.Name = "Grid_Font_Size"
        Me.Grid_Font_Size.Size = New System.Drawing.Size(50, 24)
        Me.Grid_Font_Size.TabIndex = 13
        '
        'Grid_Font
        '
        Me.Grid_Font.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.Grid_Font.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Grid_Font.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid_Font.FormattingEnabled = True
        Me.Grid_Font.Location = New System.Drawing.Point(410, 49)
        Me.Grid_Font.Name = "Grid_Font"
        Me.Grid_Font.Size = New System.Drawing.Size(187, 23)
        Me.Grid_Font.TabIndex = 12
        '
        'Grid_Bold
        '
        Me.Grid_Bold.AutoSize = True
        Me.Grid_Bold.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid_Bold.Location = New System.Drawing.Point(411, 78)
        Me.Grid_Bold.Name = "Grid_Bold"
        Me.Grid_Bold.Size = New System.Drawing.Size(55, 20)
        Me.Grid_Bold.TabIndex = 14
        Me.Grid_Bold.Text = "Bold"
        Me.Grid_Bold.UseVisualStyleBackColor = True
        '
        'Grid_Italic
        '
        Me.Grid_Italic.AutoSize = True
        Me.Grid_Italic.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid_Italic.Location = New System.Drawing.Point(484, 78)
        Me.Grid_Italic.Name = "Grid_Italic"
        Me.Grid_Italic.Size = New System.Drawing.Size(54, 20)
        Me.Grid_Italic.TabIndex = 15
        Me.Grid_Italic.Text = "Italic"
        Me.Grid_Italic.UseVisualStyleBackColor = True
        '
        'Grid_underline
        '
        Me.Grid_underline.AutoSize = True
        Me.Grid_underline.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid_underline.Location = New System.Drawing.Point(559, 78)
        Me.Grid_underline.Name = "Grid_underline"
        Me.Grid_underline.Size = New System.Drawing.Size(85, 20)
        Me.Grid_underline.TabIndex = 16
        Me.Grid_underline.Text = "Underline"
        Me.Grid_underline.UseVisualStyleBackColor = True
        '
        'Grid_color
        '
        Me.Grid_color.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.Grid_color.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Grid_color.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid_color.FormattingEnabled = True
        Me.Grid_color.Location = New System.Drawing.Point(411, 104)
        Me.Grid_color.Name = "Grid_color"
        Me.Grid_color.Size = New System.Drawing.Size(187, 23)
        Me.Grid_color.TabIndex = 17
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(370, 52)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(34, 16)
        Me.Label45.TabIndex = 416
        Me.Label45.Text = "Font"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(359, 108)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(47, 16)
        Me.Label46.TabIndex = 417
        Me.Label46.Text = "Colour"
        '
        'Title_Font_size
        '
        Me.Title_Font_size.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Title_Font_size.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Title_Font_size.FormattingEnabled = True
        Me.Title_Font_size.Location = New System.Drawing.Point(271, 48)
        Me.Title_Font_size.Name = "Title_Font_size"
        Me.Title_Font_size.Size = New System.Drawing.Size(50, 24)
        Me.Title_Font_size.TabIndex = 4
        '
        'Title_font
        '
        Me.Title_font.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.Title_font.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Title_font.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Title_font.FormattingEnabled = True
        Me.Title_font.Location = New System.Drawing.Point(78, 49)
        Me.Title_font.Name = "Title_font"
        Me.Title_font.Size = New System.Drawing.Size(187, 23)
        Me.Title_font.TabIndex = 3
        '
        'title_Bold
        '
        Me.title_Bold.AutoSize = True
        Me.title_Bold.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.title_Bold.Location = New System.Drawing.Point(79, 78)
        Me.title_Bold.Name = "title_Bold"
        Me.title_Bold.Size = New System.Drawing.Size(55, 20)
        Me.title_Bold.TabIndex = 5
        Me.title_Bold.Text = "Bold"
        Me.title_Bold.UseVisualStyleBackColor = True
        '
        'Title_Italic
        '
        Me.Title_Italic.AutoSize = True
        Me.Title_Italic.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Title_Italic.Location = New System.Drawing.Point(151, 78)
        Me.Title_Italic.Name = "Title_Italic"
        Me.Title_Italic.Size = New System.Drawing.Size(54, 20)
        Me.Title_Italic.TabIndex = 6
        Me.Title_Italic.Text = "Italic"
        Me.Title_Italic.UseVisualStyleBackColor = True
        '
        'Title_Underline
        '
        Me.Title_Underline.AutoSize = True
        Me.Title_Underline.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Title_Underline.Location = New System.Drawing.Point(226, 78)
        Me.Title_Underline.Name = "Title_Underline"
        Me.Title_Underline.Size = New System.Drawing.Size(85, 20)
        Me.Title_Underline.TabIndex = 7
        Me.Title_Underline.Text = "Underline"
        Me.Title_Underline.UseVisualStyleBackColor = True
        '
        'Title_colour
        '
        Me.Title_colour.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.Title_colour.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Title_colour.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Title_colour.FormattingEnabled = True
        Me.Title_colour.Location = New System.Drawing.Point(79, 104)
        Me.Title_colour.Name = "Title_colour"
        Me.Title_colour.Size = New System.Drawing.Size(187, 23)
        Me.Title_colour.TabIndex = 8
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(38, 52)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(34, 16)
        Me.Label11.TabIndex = 425
        Me.Label11.Text = "Font"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(27, 108)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(47, 16)
        Me.Label12.TabIndex = 426
        Me.Label12.Text = "Colour"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(346, 25)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(105, 16)
        Me.Label13.TabIndex = 428
        Me.Label13.Text = "Roster Grid Font"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(22, 25)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(160, 16)
        Me.Label14.TabIndex = 429
        Me.Label14.Text = "Column && Row Titles Font"
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.Grid_right)
        Me.Panel9.Controls.Add(Me.Grid_centre)
        Me.Panel9.Controls.Add(Me.Grid_left)
        Me.Panel9.Location = New System.Drawing.Point(400, 149)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(229, 36)
        Me.Panel9.TabIndex = 430
        '
        'Grid_right
        '
        Me.Grid_right.AutoSize = True
        Me.Grid_right.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid_right.Location = New System.Drawing.Point(159, 3)
        Me.Grid_right.Name = "Grid_right"
        Me.Grid_right.Size = New System.Drawing.Size(57, 20)
        Me.Grid_right.TabIndex = 20
        Me.Grid_right.Text = "Right"
        Me.Grid_right.UseVisualStyleBackColor = True
        '
        'Grid_centre
        '
        Me.Grid_centre.AutoSize = True
        Me.Grid_centre.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid_centre.Location = New System.Drawing.Point(84, 3)
        Me.Grid_centre.Name = "Grid_centre"
        Me.Grid_centre.Size = New System.Drawing.Size(65, 20)
        Me.Grid_centre.TabIndex = 19
        Me.Grid_centre.Text = "Centre"
        Me.Grid_centre.UseVisualStyleBackColor = True
        '
        'Grid_left
        '
        Me.Grid_left.AutoSize = True
        Me.Grid_left.Checked = True
        Me.Grid_left.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid_left.Location = New System.Drawing.Point(11, 3)
        Me.Grid_left.Name = "Grid_left"
        Me.Grid_left.Size = New System.Drawing.Size(47, 20)
        Me.Grid_left.TabIndex = 18
        Me.Grid_left.TabStop = True
        Me.Grid_left.Text = "Left"
        Me.Grid_left.UseVisualStyleBackColor = True
        '
        'Duty_Shading_Colour
        '
        Me.Duty_Shading_Colour.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.Duty_Shading_Colour.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Duty_Shading_Colour.Enabled = False
        Me.Duty_Shading_Colour.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Duty_Shading_Colour.FormattingEnabled = True
        Me.Duty_Shading_Colour.Location = New System.Drawing.Point(411, 124)
        Me.Duty_Shading_Colour.Name = "Duty_Shading_Colour"
        Me.Duty_Shading_Colour.Size = New System.Drawing.Size(187, 23)
        Me.Duty_Shading_Colour.TabIndex = 28
        '
        'Event_Shading_Colour
        '
        Me.Event_Shading_Colour.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.Event_Shading_Colour.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Event_Shading_Colour.Enabled = False
        Me.Event_Shading_Colour.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Event_Shading_Colour.FormattingEnabled = True
        Me.Event_Shading_Colour.Location = New System.Drawing.Point(78, 124)
        Me.Event_Shading_Colour.Name = "Event_Shading_Colour"
        Me.Event_Shading_Colour.Size = New System.Drawing.Size(187, 23)
        Me.Event_Shading_Colour.TabIndex = 26
        '
        'Grid_fill
        '
        Me.Grid_fill.AutoSize = True
        Me.Grid_fill.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid_fill.Location = New System.Drawing.Point(389, 28)
        Me.Grid_fill.Name = "Grid_fill"
        Me.Grid_fill.Size = New System.Drawing.Size(227, 20)
        Me.Grid_fill.TabIndex = 23
        Me.Grid_fill.Text = "Enable Grid Background Shading"
        Me.Grid_fill.UseVisualStyleBackColor = True
        '
        'Grid_Shading_Colour
        '
        Me.Grid_Shading_Colour.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.Grid_Shading_Colour.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Grid_Shading_Colour.Enabled = False
        Me.Grid_Shading_Colour.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid_Shading_Colour.FormattingEnabled = True
        Me.Grid_Shading_Colour.Location = New System.Drawing.Point(411, 55)
        Me.Grid_Shading_Colour.Name = "Grid_Shading_Colour"
        Me.Grid_Shading_Colour.Size = New System.Drawing.Size(187, 23)
        Me.Grid_Shading_Colour.TabIndex = 24
        '
        'Alternate_Shading_Colour
        '
        Me.Alternate_Shading_Colour.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.Alternate_Shading_Colour.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Alternate_Shading_Colour.Enabled = False
        Me.Alternate_Shading_Colour.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Alternate_Shading_Colour.FormattingEnabled = True
        Me.Alternate_Shading_Colour.Location = New System.Drawing.Point(79, 54)
        Me.Alternate_Shading_Colour.Name = "Alternate_Shading_Colour"
        Me.Alternate_Shading_Colour.Size = New System.Drawing.Size(187, 23)
        Me.Alternate_Shading_Colour.TabIndex = 22
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Panel9)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Title_Font_size)
        Me.GroupBox1.Controls.Add(Me.Title_font)
        Me.GroupBox1.Controls.Add(Me.title_Bold)
        Me.GroupBox1.Controls.Add(Me.Title_Italic)
        Me.GroupBox1.Controls.Add(Me.Title_Underline)
        Me.GroupBox1.Controls.Add(Me.Title_colour)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Grid_Font_Size)
        Me.GroupBox1.Controls.Add(Me.Grid_Font)
        Me.GroupBox1.Controls.Add(Me.Grid_Bold)
        Me.GroupBox1.Controls.Add(Me.Grid_Italic)
        Me.GroupBox1.Controls.Add(Me.Grid_underline)
        Me.GroupBox1.Controls.Add(Me.Grid_color)
        Me.GroupBox1.Controls.Add(Me.Label45)
        Me.GroupBox1.Controls.Add(Me.Label46)
        Me.GroupBox1.Controls.Add(Me.Panel1)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 9)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(675, 205)
        Me.GroupBox1.TabIndex = 441
        Me.GroupBox1.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Alternate_Shading_Colour)
        Me.GroupBox2.Controls.Add(Me.Grid_Shading_Colour)
        Me.GroupBox2.Controls.Add(Me.Grid_fill)
        Me.GroupBox2.Controls.Add(Me.Event_Shading_Colour)
        Me.GroupBox2.Controls.Add(Me.Duty_Shading_Colour)
        Me.GroupBox2.Controls.Add(Me.side_fill)
        Me.GroupBox2.Controls.Add(Me.Alternate_Date)
        Me.GroupBox2.Controls.Add(Me.Duty_Fill)
        Me.GroupBox2.Location = New System.Drawing.Point(10, 217)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(675, 171)
        Me.GroupBox2.TabIndex = 442
        Me.GroupBox2.TabStop = False
        '
        'Date_Format
        '
        Me.Date_Format.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Date_Format.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_Format.FormattingEnabled = True
        Me.Date_Format.Location = New System.Drawing.Point(710, 53)
        Me.Date_Format.Name = "Date_Format"
        Me.Date_Format.Size = New System.Drawing.Size(238, 24)
        Me.Date_Format.TabIndex = 34
        '
        'Name_Format
        '
        Me.Name_Format.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Name_Format.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name_Format.FormattingEnabled = True
        Me.Name_Format.Location = New System.Drawing.Point(710, 106)
        Me.Name_Format.Name = "Name_Format"
        Me.Name_Format.Size = New System.Drawing.Size(238, 24)
        Me.Name_Format.TabIndex = 35
        '
        'Cell_sizing
        '
        Me.Cell_sizing.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cell_sizing.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cell_sizing.FormattingEnabled = True
        Me.Cell_sizing.Location = New System.Drawing.Point(710, 157)
        Me.Cell_sizing.Name = "Cell_sizing"
        Me.Cell_sizing.Size = New System.Drawing.Size(238, 24)
        Me.Cell_sizing.TabIndex = 36
        '
        'Page_Layout
        '
        Me.Page_Layout.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Page_Layout.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Page_Layout.FormattingEnabled = True
        Me.Page_Layout.Location = New System.Drawing.Point(712, 461)
        Me.Page_Layout.Name = "Page_Layout"
        Me.Page_Layout.Size = New System.Drawing.Size(238, 24)
        Me.Page_Layout.TabIndex = 44
        '
        'message
        '
        Me.message.Enabled = False
        Me.message.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.message.Location = New System.Drawing.Point(15, 46)
        Me.message.MaxLength = 2000
        Me.message.Multiline = True
        Me.message.Name = "message"
        Me.message.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.message.Size = New System.Drawing.Size(581, 83)
        Me.message.TabIndex = 30
        '
        'O_Right
        '
        Me.O_Right.AutoSize = True
        Me.O_Right.Enabled = False
        Me.O_Right.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.O_Right.Location = New System.Drawing.Point(607, 99)
        Me.O_Right.Name = "O_Right"
        Me.O_Right.Size = New System.Drawing.Size(57, 20)
        Me.O_Right.TabIndex = 33
        Me.O_Right.Text = "Right"
        Me.O_Right.UseVisualStyleBackColor = True
        '
        'O_middle
        '
        Me.O_middle.AutoSize = True
        Me.O_middle.Enabled = False
        Me.O_middle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.O_middle.Location = New System.Drawing.Point(607, 73)
        Me.O_middle.Name = "O_middle"
        Me.O_middle.Size = New System.Drawing.Size(67, 20)
        Me.O_middle.TabIndex = 32
        Me.O_middle.Text = "Middle"
        Me.O_middle.UseVisualStyleBackColor = True
        '
        'O_left
        '
        Me.O_left.AutoSize = True
        Me.O_left.Checked = True
        Me.O_left.Enabled = False
        Me.O_left.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.O_left.Location = New System.Drawing.Point(607, 47)
        Me.O_left.Name = "O_left"
        Me.O_left.Size = New System.Drawing.Size(47, 20)
        Me.O_left.TabIndex = 31
        Me.O_left.TabStop = True
        Me.O_left.Text = "Left"
        Me.O_left.UseVisualStyleBackColor = True
        '
        'Personal_Highlight
        '
        Me.Personal_Highlight.Cursor = System.Windows.Forms.Cursors.Default
        Me.Personal_Highlight.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.Personal_Highlight.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Personal_Highlight.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Personal_Highlight.FormattingEnabled = True
        Me.Personal_Highlight.Location = New System.Drawing.Point(738, 407)
        Me.Personal_Highlight.Name = "Personal_Highlight"
        Me.Personal_Highlight.Size = New System.Drawing.Size(187, 23)
        Me.Personal_Highlight.TabIndex = 43
        '
        'Btn_Reset
        '
        Me.Btn_Reset.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Reset.Image = CType(resources.GetObject("Btn_Reset.Image"), System.Drawing.Image)
        Me.Btn_Reset.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Reset.Location = New System.Drawing.Point(722, 545)
        Me.Btn_Reset.Name = "Btn_Reset"
        Me.Btn_Reset.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Reset.TabIndex = 1
        Me.Btn_Reset.Text = "Reset"
        Me.Btn_Reset.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Reset.UseVisualStyleBackColor = True
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(838, 545)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 0
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'btn_Help
        '
        Me.btn_Help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Help.Image = CType(resources.GetObject("btn_Help.Image"), System.Drawing.Image)
        Me.btn_Help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Help.Location = New System.Drawing.Point(606, 545)
        Me.btn_Help.Name = "btn_Help"
        Me.btn_Help.Size = New System.Drawing.Size(110, 43)
        Me.btn_Help.TabIndex = 2
        Me.btn_Help.Text = "&Help"
        Me.btn_Help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Help.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.O_Right)
        Me.GroupBox3.Controls.Add(Me.O_left)
        Me.GroupBox3.Controls.Add(Me.message)
        Me.GroupBox3.Controls.Add(Me.Include_comment)
        Me.GroupBox3.Controls.Add(Me.O_middle)
        Me.GroupBox3.Location = New System.Drawing.Point(10, 392)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(675, 145)
        Me.GroupBox3.TabIndex = 455
        Me.GroupBox3.TabStop = False
        '
        'Enable_Highlight_Colour
        '
        Me.Enable_Highlight_Colour.AutoSize = True
        Me.Enable_Highlight_Colour.Checked = True
        Me.Enable_Highlight_Colour.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Enable_Highlight_Colour.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Enable_Highlight_Colour.Location = New System.Drawing.Point(710, 381)
        Me.Enable_Highlight_Colour.Name = "Enable_Highlight_Colour"
        Me.Enable_Highlight_Colour.Size = New System.Drawing.Size(250, 20)
        Me.Enable_Highlight_Colour.TabIndex = 42
        Me.Enable_Highlight_Colour.Text = "Enable Highlight for Personal Rosters"
        Me.Enable_Highlight_Colour.UseVisualStyleBackColor = True
        '
        'Disable_Event
        '
        Me.Disable_Event.AutoSize = True
        Me.Disable_Event.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Disable_Event.Location = New System.Drawing.Point(710, 196)
        Me.Disable_Event.Name = "Disable_Event"
        Me.Disable_Event.Size = New System.Drawing.Size(234, 20)
        Me.Disable_Event.TabIndex = 37
        Me.Disable_Event.Text = "Disable Displaying Event in Roster"
        Me.Disable_Event.UseVisualStyleBackColor = True
        '
        'Split_Duty
        '
        Me.Split_Duty.AutoSize = True
        Me.Split_Duty.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Split_Duty.Location = New System.Drawing.Point(710, 221)
        Me.Split_Duty.Name = "Split_Duty"
        Me.Split_Duty.Size = New System.Drawing.Size(236, 36)
        Me.Split_Duty.TabIndex = 456
        Me.Split_Duty.Text = "Split Duty title over more lines using" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the % symbol as the divder"
        Me.Split_Duty.UseVisualStyleBackColor = True
        '
        'Pre_Flight_Roster_Setup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(960, 596)
        Me.ControlBox = False
        Me.Controls.Add(Me.Split_Duty)
        Me.Controls.Add(Me.Disable_Event)
        Me.Controls.Add(Me.Enable_Highlight_Colour)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Btn_Reset)
        Me.Controls.Add(Me.Btn_Close)
        Me.Controls.Add(Me.btn_Help)
        Me.Controls.Add(Me.Personal_Highlight)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Page_Layout)
        Me.Controls.Add(Me.roster_page_margin)
        Me.Controls.Add(Me.Cell_sizing)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Name_Format)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Date_Format)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cell_amount)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.substitute)
        Me.Controls.Add(Me.broad)
        Me.Controls.Add(Me.v_centre)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Pre_Flight_Roster_Setup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "183"
        Me.Text = "Roster Design"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Alternate_Date As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Title_Right As System.Windows.Forms.RadioButton
    Friend WithEvents Title_Centre As System.Windows.Forms.RadioButton
    Friend WithEvents Title_Left As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents v_centre As System.Windows.Forms.CheckBox
    Friend WithEvents broad As System.Windows.Forms.CheckBox
    Friend WithEvents substitute As System.Windows.Forms.CheckBox
    Friend WithEvents Include_comment As System.Windows.Forms.CheckBox
    Friend WithEvents side_fill As System.Windows.Forms.CheckBox
    Friend WithEvents Duty_Fill As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents roster_page_margin As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cell_amount As System.Windows.Forms.ComboBox
    Friend WithEvents Grid_Font_Size As System.Windows.Forms.ComboBox
    Friend WithEvents Grid_Font As System.Windows.Forms.ComboBox
    Friend WithEvents Grid_Bold As System.Windows.Forms.CheckBox
    Friend WithEvents Grid_Italic As System.Windows.Forms.CheckBox
    Friend WithEvents Grid_underline As System.Windows.Forms.CheckBox
    Friend WithEvents Grid_color As System.Windows.Forms.ComboBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Title_Font_size As System.Windows.Forms.ComboBox
    Friend WithEvents Title_font As System.Windows.Forms.ComboBox
    Friend WithEvents title_Bold As System.Windows.Forms.CheckBox
    Friend WithEvents Title_Italic As System.Windows.Forms.CheckBox
    Friend WithEvents Title_Underline As System.Windows.Forms.CheckBox
    Friend WithEvents Title_colour As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Grid_right As System.Windows.Forms.RadioButton
    Friend WithEvents Grid_centre As System.Windows.Forms.RadioButton
    Friend WithEvents Grid_left As System.Windows.Forms.RadioButton
    Friend WithEvents Duty_Shading_Colour As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Event_Shading_Colour As System.Windows.Forms.ComboBox
    Friend WithEvents Grid_fill As System.Windows.Forms.CheckBox
    Friend WithEvents Grid_Shading_Colour As System.Windows.Forms.ComboBox
    Friend WithEvents Alternate_Shading_Colour As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Date_Format As System.Windows.Forms.ComboBox
    Friend WithEvents Name_Format As System.Windows.Forms.ComboBox
    Friend WithEvents Cell_sizing As System.Windows.Forms.ComboBox
    Friend WithEvents Page_Layout As System.Windows.Forms.ComboBox
    Friend WithEvents message As System.Windows.Forms.TextBox
    Friend WithEvents O_Right As System.Windows.Forms.RadioButton
    Friend WithEvents O_middle As System.Windows.Forms.RadioButton
    Friend WithEvents O_left As System.Windows.Forms.RadioButton
    Friend WithEvents Personal_Highlight As System.Windows.Forms.ComboBox
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
    Friend WithEvents btn_Help As System.Windows.Forms.Button
    Friend WithEvents Btn_Reset As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Enable_Highlight_Colour As System.Windows.Forms.CheckBox
    Friend WithEvents Disable_Event As System.Windows.Forms.CheckBox
    Friend WithEvents Split_Duty As CheckBox
End Class
