Partial Class Report_Sub_Reports
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Report_Sub_Reports))
        Me.V_Scroll = New System.Windows.Forms.VScrollBar()
        Me.Ruler = New System.Windows.Forms.PictureBox()
        Me.Work_page = New System.Windows.Forms.Panel()
        Me.Work_Area = New System.Windows.Forms.Panel()
        Me.sub60 = New System.Windows.Forms.Label()
        Me.sub59 = New System.Windows.Forms.Label()
        Me.sub58 = New System.Windows.Forms.Label()
        Me.sub57 = New System.Windows.Forms.Label()
        Me.sub56 = New System.Windows.Forms.Label()
        Me.Sub30 = New System.Windows.Forms.Label()
        Me.Sub29 = New System.Windows.Forms.Label()
        Me.Sub28 = New System.Windows.Forms.Label()
        Me.Sub27 = New System.Windows.Forms.Label()
        Me.Sub26 = New System.Windows.Forms.Label()
        Me.sub81 = New System.Windows.Forms.Label()
        Me.Sub55 = New System.Windows.Forms.Label()
        Me.Sub54 = New System.Windows.Forms.Label()
        Me.Sub53 = New System.Windows.Forms.Label()
        Me.Sub52 = New System.Windows.Forms.Label()
        Me.Sub51 = New System.Windows.Forms.Label()
        Me.Sub50 = New System.Windows.Forms.Label()
        Me.Sub49 = New System.Windows.Forms.Label()
        Me.Sub48 = New System.Windows.Forms.Label()
        Me.Sub47 = New System.Windows.Forms.Label()
        Me.Sub46 = New System.Windows.Forms.Label()
        Me.Sub45 = New System.Windows.Forms.Label()
        Me.Sub44 = New System.Windows.Forms.Label()
        Me.Sub43 = New System.Windows.Forms.Label()
        Me.Sub42 = New System.Windows.Forms.Label()
        Me.Sub41 = New System.Windows.Forms.Label()
        Me.Sub40 = New System.Windows.Forms.Label()
        Me.Sub39 = New System.Windows.Forms.Label()
        Me.Sub38 = New System.Windows.Forms.Label()
        Me.Sub37 = New System.Windows.Forms.Label()
        Me.Sub36 = New System.Windows.Forms.Label()
        Me.Sub25 = New System.Windows.Forms.Label()
        Me.Sub24 = New System.Windows.Forms.Label()
        Me.Sub23 = New System.Windows.Forms.Label()
        Me.Sub22 = New System.Windows.Forms.Label()
        Me.Sub21 = New System.Windows.Forms.Label()
        Me.Sub20 = New System.Windows.Forms.Label()
        Me.Sub19 = New System.Windows.Forms.Label()
        Me.Sub18 = New System.Windows.Forms.Label()
        Me.Sub17 = New System.Windows.Forms.Label()
        Me.Sub16 = New System.Windows.Forms.Label()
        Me.Sub15 = New System.Windows.Forms.Label()
        Me.Sub14 = New System.Windows.Forms.Label()
        Me.Sub13 = New System.Windows.Forms.Label()
        Me.Sub12 = New System.Windows.Forms.Label()
        Me.Sub11 = New System.Windows.Forms.Label()
        Me.Sub10 = New System.Windows.Forms.Label()
        Me.Sub9 = New System.Windows.Forms.Label()
        Me.Sub8 = New System.Windows.Forms.Label()
        Me.Sub7 = New System.Windows.Forms.Label()
        Me.Sub6 = New System.Windows.Forms.Label()
        Me.Sub5 = New System.Windows.Forms.Label()
        Me.Sub4 = New System.Windows.Forms.Label()
        Me.Sub3 = New System.Windows.Forms.Label()
        Me.Sub2 = New System.Windows.Forms.Label()
        Me.sub65 = New System.Windows.Forms.Label()
        Me.sub63 = New System.Windows.Forms.Label()
        Me.sub64 = New System.Windows.Forms.Label()
        Me.snap_live_H = New System.Windows.Forms.Label()
        Me.snap_live_V = New System.Windows.Forms.Label()
        Me.sub62 = New System.Windows.Forms.Label()
        Me.Sub35 = New System.Windows.Forms.Label()
        Me.Sub34 = New System.Windows.Forms.Label()
        Me.Sub33 = New System.Windows.Forms.Label()
        Me.Sub32 = New System.Windows.Forms.Label()
        Me.Sub31 = New System.Windows.Forms.Label()
        Me.sub61 = New System.Windows.Forms.Label()
        Me.sub80 = New System.Windows.Forms.Label()
        Me.sub79 = New System.Windows.Forms.Label()
        Me.sub78 = New System.Windows.Forms.Label()
        Me.sub77 = New System.Windows.Forms.Label()
        Me.sub76 = New System.Windows.Forms.Label()
        Me.sub75 = New System.Windows.Forms.Label()
        Me.sub74 = New System.Windows.Forms.Label()
        Me.sub73 = New System.Windows.Forms.Label()
        Me.sub72 = New System.Windows.Forms.Label()
        Me.sub70 = New System.Windows.Forms.Label()
        Me.sub69 = New System.Windows.Forms.Label()
        Me.sub68 = New System.Windows.Forms.Label()
        Me.sub67 = New System.Windows.Forms.Label()
        Me.sub71 = New System.Windows.Forms.Label()
        Me.Sub1 = New System.Windows.Forms.Label()
        Me.sub66 = New System.Windows.Forms.Label()
        Me.H_Scroll = New System.Windows.Forms.HScrollBar()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Ignore_Family = New System.Windows.Forms.CheckBox()
        Me.If_Data_Exists = New System.Windows.Forms.CheckBox()
        Me.Btn_move_down = New System.Windows.Forms.Button()
        Me.btn_move_up = New System.Windows.Forms.Button()
        Me.Z_Order = New System.Windows.Forms.ListBox()
        Me.Available_Subs = New System.Windows.Forms.CheckedListBox()
        Me.btn_object = New System.Windows.Forms.Button()
        Me.btn_label = New System.Windows.Forms.Button()
        Me.btn_Vline = New System.Windows.Forms.Button()
        Me.btn_Hline = New System.Windows.Forms.Button()
        Me.Btn_Border = New System.Windows.Forms.Button()
        Me.btn_properties = New System.Windows.Forms.Button()
        Me.btn_remove = New System.Windows.Forms.Button()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton_Close = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Help = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator_Alignment = New System.Windows.Forms.ToolStripSeparator()
        Me.tool_send_to_front = New System.Windows.Forms.ToolStripButton()
        Me.tool_send_to_back = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tool_location = New System.Windows.Forms.ToolStripButton()
        Me.Tool_Alignment = New System.Windows.Forms.ToolStripButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Refresh_button = New System.Windows.Forms.Button()
        Me.Btn_left = New System.Windows.Forms.Button()
        Me.Btn_right = New System.Windows.Forms.Button()
        Me.Btn_down = New System.Windows.Forms.Button()
        Me.btn_up = New System.Windows.Forms.Button()
        Me.Co_ordinate_label = New System.Windows.Forms.Label()
        CType(Me.Ruler, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Work_page.SuspendLayout()
        Me.Work_Area.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'V_Scroll
        '
        Me.V_Scroll.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.V_Scroll.Enabled = False
        Me.V_Scroll.Location = New System.Drawing.Point(969, 54)
        Me.V_Scroll.Maximum = 1000
        Me.V_Scroll.Name = "V_Scroll"
        Me.V_Scroll.Size = New System.Drawing.Size(21, 603)
        Me.V_Scroll.SmallChange = 10
        Me.V_Scroll.TabIndex = 16
        '
        'Ruler
        '
        Me.Ruler.BackColor = System.Drawing.Color.White
        Me.Ruler.Image = CType(resources.GetObject("Ruler.Image"), System.Drawing.Image)
        Me.Ruler.Location = New System.Drawing.Point(165, 53)
        Me.Ruler.Name = "Ruler"
        Me.Ruler.Size = New System.Drawing.Size(3103, 16)
        Me.Ruler.TabIndex = 65
        Me.Ruler.TabStop = False
        '
        'Work_page
        '
        Me.Work_page.BackColor = System.Drawing.Color.LightGray
        Me.Work_page.Controls.Add(Me.Work_Area)
        Me.Work_page.Location = New System.Drawing.Point(165, 68)
        Me.Work_page.Name = "Work_page"
        Me.Work_page.Size = New System.Drawing.Size(844, 617)
        Me.Work_page.TabIndex = 68
        '
        'Work_Area
        '
        Me.Work_Area.BackColor = System.Drawing.Color.White
        Me.Work_Area.Controls.Add(Me.sub60)
        Me.Work_Area.Controls.Add(Me.sub59)
        Me.Work_Area.Controls.Add(Me.sub58)
        Me.Work_Area.Controls.Add(Me.sub57)
        Me.Work_Area.Controls.Add(Me.sub56)
        Me.Work_Area.Controls.Add(Me.Sub30)
        Me.Work_Area.Controls.Add(Me.Sub29)
        Me.Work_Area.Controls.Add(Me.Sub28)
        Me.Work_Area.Controls.Add(Me.Sub27)
        Me.Work_Area.Controls.Add(Me.Sub26)
        Me.Work_Area.Controls.Add(Me.sub81)
        Me.Work_Area.Controls.Add(Me.Sub55)
        Me.Work_Area.Controls.Add(Me.Sub54)
        Me.Work_Area.Controls.Add(Me.Sub53)
        Me.Work_Area.Controls.Add(Me.Sub52)
        Me.Work_Area.Controls.Add(Me.Sub51)
        Me.Work_Area.Controls.Add(Me.Sub50)
        Me.Work_Area.Controls.Add(Me.Sub49)
        Me.Work_Area.Controls.Add(Me.Sub48)
        Me.Work_Area.Controls.Add(Me.Sub47)
        Me.Work_Area.Controls.Add(Me.Sub46)
        Me.Work_Area.Controls.Add(Me.Sub45)
        Me.Work_Area.Controls.Add(Me.Sub44)
        Me.Work_Area.Controls.Add(Me.Sub43)
        Me.Work_Area.Controls.Add(Me.Sub42)
        Me.Work_Area.Controls.Add(Me.Sub41)
        Me.Work_Area.Controls.Add(Me.Sub40)
        Me.Work_Area.Controls.Add(Me.Sub39)
        Me.Work_Area.Controls.Add(Me.Sub38)
        Me.Work_Area.Controls.Add(Me.Sub37)
        Me.Work_Area.Controls.Add(Me.Sub36)
        Me.Work_Area.Controls.Add(Me.Sub25)
        Me.Work_Area.Controls.Add(Me.Sub24)
        Me.Work_Area.Controls.Add(Me.Sub23)
        Me.Work_Area.Controls.Add(Me.Sub22)
        Me.Work_Area.Controls.Add(Me.Sub21)
        Me.Work_Area.Controls.Add(Me.Sub20)
        Me.Work_Area.Controls.Add(Me.Sub19)
        Me.Work_Area.Controls.Add(Me.Sub18)
        Me.Work_Area.Controls.Add(Me.Sub17)
        Me.Work_Area.Controls.Add(Me.Sub16)
        Me.Work_Area.Controls.Add(Me.Sub15)
        Me.Work_Area.Controls.Add(Me.Sub14)
        Me.Work_Area.Controls.Add(Me.Sub13)
        Me.Work_Area.Controls.Add(Me.Sub12)
        Me.Work_Area.Controls.Add(Me.Sub11)
        Me.Work_Area.Controls.Add(Me.Sub10)
        Me.Work_Area.Controls.Add(Me.Sub9)
        Me.Work_Area.Controls.Add(Me.Sub8)
        Me.Work_Area.Controls.Add(Me.Sub7)
        Me.Work_Area.Controls.Add(Me.Sub6)
        Me.Work_Area.Controls.Add(Me.Sub5)
        Me.Work_Area.Controls.Add(Me.Sub4)
        Me.Work_Area.Controls.Add(Me.Sub3)
        Me.Work_Area.Controls.Add(Me.Sub2)
        Me.Work_Area.Controls.Add(Me.sub65)
        Me.Work_Area.Controls.Add(Me.sub63)
        Me.Work_Area.Controls.Add(Me.sub64)
        Me.Work_Area.Controls.Add(Me.snap_live_H)
        Me.Work_Area.Controls.Add(Me.snap_live_V)
        Me.Work_Area.Controls.Add(Me.sub62)
        Me.Work_Area.Controls.Add(Me.Sub35)
        Me.Work_Area.Controls.Add(Me.Sub34)
        Me.Work_Area.Controls.Add(Me.Sub33)
        Me.Work_Area.Controls.Add(Me.Sub32)
        Me.Work_Area.Controls.Add(Me.Sub31)
        Me.Work_Area.Controls.Add(Me.sub61)
        Me.Work_Area.Controls.Add(Me.sub80)
        Me.Work_Area.Controls.Add(Me.sub79)
        Me.Work_Area.Controls.Add(Me.sub78)
        Me.Work_Area.Controls.Add(Me.sub77)
        Me.Work_Area.Controls.Add(Me.sub76)
        Me.Work_Area.Controls.Add(Me.sub75)
        Me.Work_Area.Controls.Add(Me.sub74)
        Me.Work_Area.Controls.Add(Me.sub73)
        Me.Work_Area.Controls.Add(Me.sub72)
        Me.Work_Area.Controls.Add(Me.sub70)
        Me.Work_Area.Controls.Add(Me.sub69)
        Me.Work_Area.Controls.Add(Me.sub68)
        Me.Work_Area.Controls.Add(Me.sub67)
        Me.Work_Area.Controls.Add(Me.sub71)
        Me.Work_Area.Controls.Add(Me.Sub1)
        Me.Work_Area.Controls.Add(Me.sub66)
        Me.Work_Area.Location = New System.Drawing.Point(28, 54)
        Me.Work_Area.Name = "Work_Area"
        Me.Work_Area.Size = New System.Drawing.Size(844, 413)
        Me.Work_Area.TabIndex = 65
        '
        'sub60
        '
        Me.sub60.BackColor = System.Drawing.Color.White
        Me.sub60.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sub60.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sub60.Location = New System.Drawing.Point(394, 218)
        Me.sub60.Name = "sub60"
        Me.sub60.Size = New System.Drawing.Size(146, 22)
        Me.sub60.TabIndex = 147
        Me.sub60.Tag = "LABEL"
        Me.sub60.Visible = False
        '
        'sub59
        '
        Me.sub59.BackColor = System.Drawing.Color.White
        Me.sub59.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sub59.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sub59.Location = New System.Drawing.Point(394, 195)
        Me.sub59.Name = "sub59"
        Me.sub59.Size = New System.Drawing.Size(146, 22)
        Me.sub59.TabIndex = 146
        Me.sub59.Tag = "LABEL"
        Me.sub59.Visible = False
        '
        'sub58
        '
        Me.sub58.BackColor = System.Drawing.Color.White
        Me.sub58.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sub58.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sub58.Location = New System.Drawing.Point(394, 172)
        Me.sub58.Name = "sub58"
        Me.sub58.Size = New System.Drawing.Size(146, 22)
        Me.sub58.TabIndex = 145
        Me.sub58.Tag = "LABEL"
        Me.sub58.Visible = False
        '
        'sub57
        '
        Me.sub57.BackColor = System.Drawing.Color.White
        Me.sub57.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sub57.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sub57.Location = New System.Drawing.Point(394, 148)
        Me.sub57.Name = "sub57"
        Me.sub57.Size = New System.Drawing.Size(146, 22)
        Me.sub57.TabIndex = 144
        Me.sub57.Tag = "LABEL"
        Me.sub57.Visible = False
        '
        'sub56
        '
        Me.sub56.BackColor = System.Drawing.Color.White
        Me.sub56.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sub56.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sub56.Location = New System.Drawing.Point(394, 124)
        Me.sub56.Name = "sub56"
        Me.sub56.Size = New System.Drawing.Size(146, 22)
        Me.sub56.TabIndex = 143
        Me.sub56.Tag = "LABEL"
        Me.sub56.Visible = False
        '
        'Sub30
        '
        Me.Sub30.BackColor = System.Drawing.Color.White
        Me.Sub30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Sub30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sub30.Location = New System.Drawing.Point(108, 220)
        Me.Sub30.Name = "Sub30"
        Me.Sub30.Size = New System.Drawing.Size(184, 20)
        Me.Sub30.TabIndex = 142
        Me.Sub30.Tag = "25"
        Me.Sub30.Visible = False
        '
        'Sub29
        '
        Me.Sub29.BackColor = System.Drawing.Color.White
        Me.Sub29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Sub29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sub29.Location = New System.Drawing.Point(108, 195)
        Me.Sub29.Name = "Sub29"
        Me.Sub29.Size = New System.Drawing.Size(184, 20)
        Me.Sub29.TabIndex = 141
        Me.Sub29.Tag = "24"
        Me.Sub29.Visible = False
        '
        'Sub28
        '
        Me.Sub28.BackColor = System.Drawing.Color.White
        Me.Sub28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Sub28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sub28.Location = New System.Drawing.Point(108, 172)
        Me.Sub28.Name = "Sub28"
        Me.Sub28.Size = New System.Drawing.Size(184, 20)
        Me.Sub28.TabIndex = 140
        Me.Sub28.Tag = "23"
        Me.Sub28.Visible = False
        '
        'Sub27
        '
        Me.Sub27.BackColor = System.Drawing.Color.White
        Me.Sub27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Sub27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sub27.Location = New System.Drawing.Point(108, 148)
        Me.Sub27.Name = "Sub27"
        Me.Sub27.Size = New System.Drawing.Size(184, 20)
        Me.Sub27.TabIndex = 139
        Me.Sub27.Tag = "22"
        Me.Sub27.Visible = False
        '
        'Sub26
        '
        Me.Sub26.BackColor = System.Drawing.Color.White
        Me.Sub26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Sub26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sub26.Location = New System.Drawing.Point(108, 124)
        Me.Sub26.Name = "Sub26"
        Me.Sub26.Size = New System.Drawing.Size(184, 20)
        Me.Sub26.TabIndex = 138
        Me.Sub26.Tag = "21"
        Me.Sub26.Visible = False
        '
        'sub81
        '
        Me.sub81.BackColor = System.Drawing.Color.Black
        Me.sub81.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sub81.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sub81.Location = New System.Drawing.Point(735, 255)
        Me.sub81.Name = "sub81"
        Me.sub81.Size = New System.Drawing.Size(5, 120)
        Me.sub81.TabIndex = 137
        Me.sub81.Tag = "VLINE"
        Me.sub81.Visible = False
        '
        'Sub55
        '
        Me.Sub55.BackColor = System.Drawing.Color.White
        Me.Sub55.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Sub55.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sub55.Location = New System.Drawing.Point(394, 99)
        Me.Sub55.Name = "Sub55"
        Me.Sub55.Size = New System.Drawing.Size(146, 22)
        Me.Sub55.TabIndex = 136
        Me.Sub55.Tag = "LABEL"
        Me.Sub55.Visible = False
        '
        'Sub54
        '
        Me.Sub54.BackColor = System.Drawing.Color.White
        Me.Sub54.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Sub54.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sub54.Location = New System.Drawing.Point(394, 74)
        Me.Sub54.Name = "Sub54"
        Me.Sub54.Size = New System.Drawing.Size(146, 22)
        Me.Sub54.TabIndex = 135
        Me.Sub54.Tag = "LABEL"
        Me.Sub54.Visible = False
        '
        'Sub53
        '
        Me.Sub53.BackColor = System.Drawing.Color.White
        Me.Sub53.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Sub53.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sub53.Location = New System.Drawing.Point(394, 51)
        Me.Sub53.Name = "Sub53"
        Me.Sub53.Size = New System.Drawing.Size(146, 22)
        Me.Sub53.TabIndex = 134
        Me.Sub53.Tag = "LABEL"
        Me.Sub53.Visible = False
        '
        'Sub52
        '
        Me.Sub52.BackColor = System.Drawing.Color.White
        Me.Sub52.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Sub52.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sub52.Location = New System.Drawing.Point(394, 27)
        Me.Sub52.Name = "Sub52"
        Me.Sub52.Size = New System.Drawing.Size(146, 22)
        Me.Sub52.TabIndex = 133
        Me.Sub52.Tag = "LABEL"
        Me.Sub52.Visible = False
        '
        'Sub51
        '
        Me.Sub51.BackColor = System.Drawing.Color.White
        Me.Sub51.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Sub51.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sub51.Location = New System.Drawing.Point(394, 3)
        Me.Sub51.Name = "Sub51"
        Me.Sub51.Size = New System.Drawing.Size(146, 22)
        Me.Sub51.TabIndex = 132
        Me.Sub51.Tag = "LABEL"
        Me.Sub51.Visible = False
        '
        'Sub50
        '
        Me.Sub50.BackColor = System.Drawing.Color.White
        Me.Sub50.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Sub50.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sub50.Location = New System.Drawing.Point(369, 220)
        Me.Sub50.Name = "Sub50"
        Me.Sub50.Size = New System.Drawing.Size(146, 22)
        Me.Sub50.TabIndex = 131
        Me.Sub50.Tag = "LABEL"
        Me.Sub50.Visible = False
        '
        'Sub49
        '
        Me.Sub49.BackColor = System.Drawing.Color.White
        Me.Sub49.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Sub49.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sub49.Location = New System.Drawing.Point(369, 195)
        Me.Sub49.Name = "Sub49"
        Me.Sub49.Size = New System.Drawing.Size(146, 22)
        Me.Sub49.TabIndex = 130
        Me.Sub49.Tag = "LABEL"
        Me.Sub49.Visible = False
        '
        'Sub48
        '
        Me.Sub48.BackColor = System.Drawing.Color.White
        Me.Sub48.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Sub48.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sub48.Location = New System.Drawing.Point(369, 172)
        Me.Sub48.Name = "Sub48"
        Me.Sub48.Size = New System.Drawing.Size(146, 22)
        Me.Sub48.TabIndex = 129
        Me.Sub48.Tag = "LABEL"
        Me.Sub48.Visible = False
        '
        'Sub47
        '
        Me.Sub47.BackColor = System.Drawing.Color.White
        Me.Sub47.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Sub47.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sub47.Location = New System.Drawing.Point(369, 148)
        Me.Sub47.Name = "Sub47"
        Me.Sub47.Size = New System.Drawing.Size(146, 22)
        Me.Sub47.TabIndex = 128
        Me.Sub47.Tag = "LABEL"
        Me.Sub47.Visible = False
        '
        'Sub46
        '
        Me.Sub46.BackColor = System.Drawing.Color.White
        Me.Sub46.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Sub46.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sub46.Location = New System.Drawing.Point(369, 124)
        Me.Sub46.Name = "Sub46"
        Me.Sub46.Size = New System.Drawing.Size(146, 22)
        Me.Sub46.TabIndex = 127
        Me.Sub46.Tag = "LABEL"
        Me.Sub46.Visible = False
        '
        'Sub45
        '
        Me.Sub45.BackColor = System.Drawing.Color.White
        Me.Sub45.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Sub45.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sub45.Location = New System.Drawing.Point(369, 99)
        Me.Sub45.Name = "Sub45"
        Me.Sub45.Size = New System.Drawing.Size(146, 22)
        Me.Sub45.TabIndex = 126
        Me.Sub45.Tag = "LABEL"
        Me.Sub45.Visible = False
        '
        'Sub44
        '
        Me.Sub44.BackColor = System.Drawing.Color.White
        Me.Sub44.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Sub44.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sub44.Location = New System.Drawing.Point(369, 74)
        Me.Sub44.Name = "Sub44"
        Me.Sub44.Size = New System.Drawing.Size(146, 22)
        Me.Sub44.TabIndex = 125
        Me.Sub44.Tag = "LABEL"
        Me.Sub44.Visible = False
        '
        'Sub43
        '
        Me.Sub43.BackColor = System.Drawing.Color.White
        Me.Sub43.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Sub43.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sub43.Location = New System.Drawing.Point(369, 51)
        Me.Sub43.Name = "Sub43"
        Me.Sub43.Size = New System.Drawing.Size(146, 22)
        Me.Sub43.TabIndex = 124
        Me.Sub43.Tag = "LABEL"
        Me.Sub43.Visible = False
        '
        'Sub42
        '
        Me.Sub42.BackColor = System.Drawing.Color.White
        Me.Sub42.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Sub42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sub42.Location = New System.Drawing.Point(369, 27)
        Me.Sub42.Name = "Sub42"
        Me.Sub42.Size = New System.Drawing.Size(146, 22)
        Me.Sub42.TabIndex = 123
        Me.Sub42.Tag = "LABEL"
        Me.Sub42.Visible = False
        '
        'Sub41
        '
        Me.Sub41.BackColor = System.Drawing.Color.White
        Me.Sub41.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Sub41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sub41.Location = New System.Drawing.Point(369, 3)
        Me.Sub41.Name = "Sub41"
        Me.Sub41.Size = New System.Drawing.Size(146, 22)
        Me.Sub41.TabIndex = 122
        Me.Sub41.Tag = "LABEL"
        Me.Sub41.Visible = False
        '
        'Sub40
        '
        Me.Sub40.BackColor = System.Drawing.Color.White
        Me.Sub40.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Sub40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sub40.Location = New System.Drawing.Point(330, 220)
        Me.Sub40.Name = "Sub40"
        Me.Sub40.Size = New System.Drawing.Size(146, 22)
        Me.Sub40.TabIndex = 121
        Me.Sub40.Tag = "LABEL"
        Me.Sub40.Visible = False
        '
        'Sub39
        '
        Me.Sub39.BackColor = System.Drawing.Color.White
        Me.Sub39.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Sub39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sub39.Location = New System.Drawing.Point(330, 195)
        Me.Sub39.Name = "Sub39"
        Me.Sub39.Size = New System.Drawing.Size(146, 22)
        Me.Sub39.TabIndex = 120
        Me.Sub39.Tag = "LABEL"
        Me.Sub39.Visible = False
        '
        'Sub38
        '
        Me.Sub38.BackColor = System.Drawing.Color.White
        Me.Sub38.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Sub38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sub38.Location = New System.Drawing.Point(330, 172)
        Me.Sub38.Name = "Sub38"
        Me.Sub38.Size = New System.Drawing.Size(146, 22)
        Me.Sub38.TabIndex = 119
        Me.Sub38.Tag = "LABEL"
        Me.Sub38.Visible = False
        '
        'Sub37
        '
        Me.Sub37.BackColor = System.Drawing.Color.White
        Me.Sub37.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Sub37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sub37.Location = New System.Drawing.Point(330, 148)
        Me.Sub37.Name = "Sub37"
        Me.Sub37.Size = New System.Drawing.Size(146, 22)
        Me.Sub37.TabIndex = 118
        Me.Sub37.Tag = "LABEL"
        Me.Sub37.Visible = False
        '
        'Sub36
        '
        Me.Sub36.BackColor = System.Drawing.Color.White
        Me.Sub36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Sub36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sub36.Location = New System.Drawing.Point(330, 124)
        Me.Sub36.Name = "Sub36"
        Me.Sub36.Size = New System.Drawing.Size(146, 22)
        Me.Sub36.TabIndex = 117
        Me.Sub36.Tag = "LABEL"
        Me.Sub36.Visible = False
        '
        'Sub25
        '
        Me.Sub25.BackColor = System.Drawing.Color.White
        Me.Sub25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Sub25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sub25.Location = New System.Drawing.Point(108, 99)
        Me.Sub25.Name = "Sub25"
        Me.Sub25.Size = New System.Drawing.Size(184, 20)
        Me.Sub25.TabIndex = 116
        Me.Sub25.Tag = "25"
        Me.Sub25.Visible = False
        '
        'Sub24
        '
        Me.Sub24.BackColor = System.Drawing.Color.White
        Me.Sub24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Sub24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sub24.Location = New System.Drawing.Point(108, 74)
        Me.Sub24.Name = "Sub24"
        Me.Sub24.Size = New System.Drawing.Size(184, 20)
        Me.Sub24.TabIndex = 115
        Me.Sub24.Tag = "24"
        Me.Sub24.Visible = False
        '
        'Sub23
        '
        Me.Sub23.BackColor = System.Drawing.Color.White
        Me.Sub23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Sub23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sub23.Location = New System.Drawing.Point(108, 51)
        Me.Sub23.Name = "Sub23"
        Me.Sub23.Size = New System.Drawing.Size(184, 20)
        Me.Sub23.TabIndex = 114
        Me.Sub23.Tag = "23"
        Me.Sub23.Visible = False
        '
        'Sub22
        '
        Me.Sub22.BackColor = System.Drawing.Color.White
        Me.Sub22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Sub22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sub22.Location = New System.Drawing.Point(108, 27)
        Me.Sub22.Name = "Sub22"
        Me.Sub22.Size = New System.Drawing.Size(184, 20)
        Me.Sub22.TabIndex = 113
        Me.Sub22.Tag = "22"
        Me.Sub22.Visible = False
        '
        'Sub21
        '
        Me.Sub21.BackColor = System.Drawing.Color.White
        Me.Sub21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Sub21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sub21.Location = New System.Drawing.Point(108, 3)
        Me.Sub21.Name = "Sub21"
        Me.Sub21.Size = New System.Drawing.Size(184, 20)
        Me.Sub21.TabIndex = 112
        Me.Sub21.Tag = "21"
        Me.Sub21.Visible = False
        '
        'Sub20
        '
        Me.Sub20.BackColor = System.Drawing.Color.White
        Me.Sub20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Sub20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sub20.Location = New System.Drawing.Point(63, 220)
        Me.Sub20.Name = "Sub20"
        Me.Sub20.Size = New System.Drawing.Size(184, 20)
        Me.Sub20.TabIndex = 111
        Me.Sub20.Tag = "20"
        Me.Sub20.Visible = False
        '
        'Sub19
        '
        Me.Sub19.BackColor = System.Drawing.Color.White
        Me.Sub19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Sub19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sub19.Location = New System.Drawing.Point(63, 195)
        Me.Sub19.Name = "Sub19"
        Me.Sub19.Size = New System.Drawing.Size(184, 20)
        Me.Sub19.TabIndex = 110
        Me.Sub19.Tag = "19"
        Me.Sub19.Visible = False
        '
        'Sub18
        '
        Me.Sub18.BackColor = System.Drawing.Color.White
        Me.Sub18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Sub18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sub18.Location = New System.Drawing.Point(63, 172)
        Me.Sub18.Name = "Sub18"
        Me.Sub18.Size = New System.Drawing.Size(184, 20)
        Me.Sub18.TabIndex = 109
        Me.Sub18.Tag = "18"
        Me.Sub18.Visible = False
        '
        'Sub17
        '
        Me.Sub17.BackColor = System.Drawing.Color.White
        Me.Sub17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Sub17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sub17.Location = New System.Drawing.Point(63, 148)
        Me.Sub17.Name = "Sub17"
        Me.Sub17.Size = New System.Drawing.Size(184, 20)
        Me.Sub17.TabIndex = 108
        Me.Sub17.Tag = "17"
        Me.Sub17.Visible = False
        '
        'Sub16
        '
        Me.Sub16.BackColor = System.Drawing.Color.White
        Me.Sub16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Sub16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sub16.Location = New System.Drawing.Point(63, 124)
        Me.Sub16.Name = "Sub16"
        Me.Sub16.Size = New System.Drawing.Size(184, 20)
        Me.Sub16.TabIndex = 107
        Me.Sub16.Tag = "16"
        Me.Sub16.Visible = False
        '
        'Sub15
        '
        Me.Sub15.BackColor = System.Drawing.Color.White
        Me.Sub15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Sub15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sub15.Location = New System.Drawing.Point(63, 99)
        Me.Sub15.Name = "Sub15"
        Me.Sub15.Size = New System.Drawing.Size(184, 20)
        Me.Sub15.TabIndex = 106
        Me.Sub15.Tag = "15"
        Me.Sub15.Visible = False
        '
        'Sub14
        '
        Me.Sub14.BackColor = System.Drawing.Color.White
        Me.Sub14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Sub14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sub14.Location = New System.Drawing.Point(63, 74)
        Me.Sub14.Name = "Sub14"
        Me.Sub14.Size = New System.Drawing.Size(184, 20)
        Me.Sub14.TabIndex = 105
        Me.Sub14.Tag = "14"
        Me.Sub14.Visible = False
        '
        'Sub13
        '
        Me.Sub13.BackColor = System.Drawing.Color.White
        Me.Sub13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Sub13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sub13.Location = New System.Drawing.Point(63, 51)
        Me.Sub13.Name = "Sub13"
        Me.Sub13.Size = New System.Drawing.Size(184, 20)
        Me.Sub13.TabIndex = 104
        Me.Sub13.Tag = "13"
        Me.Sub13.Visible = False
        '
        'Sub12
        '
        Me.Sub12.BackColor = System.Drawing.Color.White
        Me.Sub12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Sub12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sub12.Location = New System.Drawing.Point(63, 27)
        Me.Sub12.Name = "Sub12"
        Me.Sub12.Size = New System.Drawing.Size(184, 20)
        Me.Sub12.TabIndex = 103
        Me.Sub12.Tag = "12"
        Me.Sub12.Visible = False
        '
        'Sub11
        '
        Me.Sub11.BackColor = System.Drawing.Color.White
        Me.Sub11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Sub11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sub11.Location = New System.Drawing.Point(63, 3)
        Me.Sub11.Name = "Sub11"
        Me.Sub11.Size = New System.Drawing.Size(184, 20)
        Me.Sub11.TabIndex = 102
        Me.Sub11.Tag = "11"
        Me.Sub11.Visible = False
        '
        'Sub10
        '
        Me.Sub10.BackColor = System.Drawing.Color.White
        Me.Sub10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Sub10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sub10.Location = New System.Drawing.Point(6, 220)
        Me.Sub10.Name = "Sub10"
        Me.Sub10.Size = New System.Drawing.Size(184, 20)
        Me.Sub10.TabIndex = 101
        Me.Sub10.Tag = "10"
        Me.Sub10.Visible = False
        '
        'Sub9
        '
        Me.Sub9.BackColor = System.Drawing.Color.White
        Me.Sub9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Sub9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sub9.Location = New System.Drawing.Point(6, 195)
        Me.Sub9.Name = "Sub9"
        Me.Sub9.Size = New System.Drawing.Size(184, 20)
        Me.Sub9.TabIndex = 100
        Me.Sub9.Tag = "9"
        Me.Sub9.Visible = False
        '
        'Sub8
        '
        Me.Sub8.BackColor = System.Drawing.Color.White
        Me.Sub8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Sub8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sub8.Location = New System.Drawing.Point(6, 172)
        Me.Sub8.Name = "Sub8"
        Me.Sub8.Size = New System.Drawing.Size(184, 20)
        Me.Sub8.TabIndex = 99
        Me.Sub8.Tag = "8"
        Me.Sub8.Visible = False
        '
        'Sub7
        '
        Me.Sub7.BackColor = System.Drawing.Color.White
        Me.Sub7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Sub7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sub7.Location = New System.Drawing.Point(6, 148)
        Me.Sub7.Name = "Sub7"
        Me.Sub7.Size = New System.Drawing.Size(184, 20)
        Me.Sub7.TabIndex = 98
        Me.Sub7.Tag = "7"
        Me.Sub7.Visible = False
        '
        'Sub6
        '
        Me.Sub6.BackColor = System.Drawing.Color.White
        Me.Sub6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Sub6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sub6.Location = New System.Drawing.Point(6, 124)
        Me.Sub6.Name = "Sub6"
        Me.Sub6.Size = New System.Drawing.Size(184, 20)
        Me.Sub6.TabIndex = 97
        Me.Sub6.Tag = "6"
        Me.Sub6.Visible = False
        '
        'Sub5
        '
        Me.Sub5.BackColor = System.Drawing.Color.White
        Me.Sub5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Sub5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sub5.Location = New System.Drawing.Point(6, 99)
        Me.Sub5.Name = "Sub5"
        Me.Sub5.Size = New System.Drawing.Size(184, 20)
        Me.Sub5.TabIndex = 96
        Me.Sub5.Tag = "5"
        Me.Sub5.Visible = False
        '
        'Sub4
        '
        Me.Sub4.BackColor = System.Drawing.Color.White
        Me.Sub4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Sub4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sub4.Location = New System.Drawing.Point(6, 74)
        Me.Sub4.Name = "Sub4"
        Me.Sub4.Size = New System.Drawing.Size(184, 20)
        Me.Sub4.TabIndex = 95
        Me.Sub4.Tag = "4"
        Me.Sub4.Visible = False
        '
        'Sub3
        '
        Me.Sub3.BackColor = System.Drawing.Color.White
        Me.Sub3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Sub3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sub3.Location = New System.Drawing.Point(6, 51)
        Me.Sub3.Name = "Sub3"
        Me.Sub3.Size = New System.Drawing.Size(184, 20)
        Me.Sub3.TabIndex = 56
        Me.Sub3.Tag = "3"
        Me.Sub3.Visible = False
        '
        'Sub2
        '
        Me.Sub2.BackColor = System.Drawing.Color.White
        Me.Sub2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Sub2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sub2.Location = New System.Drawing.Point(6, 27)
        Me.Sub2.Name = "Sub2"
        Me.Sub2.Size = New System.Drawing.Size(184, 20)
        Me.Sub2.TabIndex = 15
        Me.Sub2.Tag = "2"
        Me.Sub2.Visible = False
        '
        'sub65
        '
        Me.sub65.BackColor = System.Drawing.Color.White
        Me.sub65.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sub65.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sub65.Location = New System.Drawing.Point(10, 357)
        Me.sub65.Name = "sub65"
        Me.sub65.Size = New System.Drawing.Size(200, 20)
        Me.sub65.TabIndex = 43
        Me.sub65.Tag = "FRAME"
        Me.sub65.Visible = False
        '
        'sub63
        '
        Me.sub63.BackColor = System.Drawing.Color.White
        Me.sub63.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sub63.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sub63.Location = New System.Drawing.Point(10, 306)
        Me.sub63.Name = "sub63"
        Me.sub63.Size = New System.Drawing.Size(200, 20)
        Me.sub63.TabIndex = 41
        Me.sub63.Tag = "FRAME"
        Me.sub63.Visible = False
        '
        'sub64
        '
        Me.sub64.BackColor = System.Drawing.Color.White
        Me.sub64.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sub64.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sub64.Location = New System.Drawing.Point(10, 334)
        Me.sub64.Name = "sub64"
        Me.sub64.Size = New System.Drawing.Size(200, 20)
        Me.sub64.TabIndex = 44
        Me.sub64.Tag = "FRAME"
        Me.sub64.Visible = False
        '
        'snap_live_H
        '
        Me.snap_live_H.BackColor = System.Drawing.Color.Navy
        Me.snap_live_H.Location = New System.Drawing.Point(691, 105)
        Me.snap_live_H.Name = "snap_live_H"
        Me.snap_live_H.Size = New System.Drawing.Size(98, 1)
        Me.snap_live_H.TabIndex = 94
        Me.snap_live_H.Text = "Label1"
        Me.snap_live_H.Visible = False
        '
        'snap_live_V
        '
        Me.snap_live_V.BackColor = System.Drawing.Color.Navy
        Me.snap_live_V.Location = New System.Drawing.Point(749, 18)
        Me.snap_live_V.Name = "snap_live_V"
        Me.snap_live_V.Size = New System.Drawing.Size(1, 126)
        Me.snap_live_V.TabIndex = 93
        Me.snap_live_V.Text = "Label1"
        Me.snap_live_V.Visible = False
        '
        'sub62
        '
        Me.sub62.BackColor = System.Drawing.Color.White
        Me.sub62.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sub62.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sub62.Location = New System.Drawing.Point(10, 283)
        Me.sub62.Name = "sub62"
        Me.sub62.Size = New System.Drawing.Size(200, 20)
        Me.sub62.TabIndex = 57
        Me.sub62.Tag = "FRAME"
        Me.sub62.Text = " "
        Me.sub62.Visible = False
        '
        'Sub35
        '
        Me.Sub35.BackColor = System.Drawing.Color.White
        Me.Sub35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Sub35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sub35.Location = New System.Drawing.Point(330, 99)
        Me.Sub35.Name = "Sub35"
        Me.Sub35.Size = New System.Drawing.Size(146, 22)
        Me.Sub35.TabIndex = 49
        Me.Sub35.Tag = "LABEL"
        Me.Sub35.Visible = False
        '
        'Sub34
        '
        Me.Sub34.BackColor = System.Drawing.Color.White
        Me.Sub34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Sub34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sub34.Location = New System.Drawing.Point(330, 74)
        Me.Sub34.Name = "Sub34"
        Me.Sub34.Size = New System.Drawing.Size(146, 22)
        Me.Sub34.TabIndex = 48
        Me.Sub34.Tag = "LABEL"
        Me.Sub34.Visible = False
        '
        'Sub33
        '
        Me.Sub33.BackColor = System.Drawing.Color.White
        Me.Sub33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Sub33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sub33.Location = New System.Drawing.Point(330, 51)
        Me.Sub33.Name = "Sub33"
        Me.Sub33.Size = New System.Drawing.Size(146, 22)
        Me.Sub33.TabIndex = 47
        Me.Sub33.Tag = "LABEL"
        Me.Sub33.Visible = False
        '
        'Sub32
        '
        Me.Sub32.BackColor = System.Drawing.Color.White
        Me.Sub32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Sub32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sub32.Location = New System.Drawing.Point(330, 27)
        Me.Sub32.Name = "Sub32"
        Me.Sub32.Size = New System.Drawing.Size(146, 22)
        Me.Sub32.TabIndex = 46
        Me.Sub32.Tag = "LABEL"
        Me.Sub32.Visible = False
        '
        'Sub31
        '
        Me.Sub31.BackColor = System.Drawing.Color.White
        Me.Sub31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Sub31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sub31.Location = New System.Drawing.Point(330, 3)
        Me.Sub31.Name = "Sub31"
        Me.Sub31.Size = New System.Drawing.Size(146, 22)
        Me.Sub31.TabIndex = 45
        Me.Sub31.Tag = "LABEL"
        Me.Sub31.Visible = False
        '
        'sub61
        '
        Me.sub61.BackColor = System.Drawing.Color.White
        Me.sub61.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sub61.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sub61.Location = New System.Drawing.Point(10, 255)
        Me.sub61.Name = "sub61"
        Me.sub61.Size = New System.Drawing.Size(200, 20)
        Me.sub61.TabIndex = 42
        Me.sub61.Tag = "FRAME"
        Me.sub61.Visible = False
        '
        'sub80
        '
        Me.sub80.BackColor = System.Drawing.Color.Black
        Me.sub80.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sub80.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sub80.Location = New System.Drawing.Point(724, 255)
        Me.sub80.Name = "sub80"
        Me.sub80.Size = New System.Drawing.Size(5, 120)
        Me.sub80.TabIndex = 38
        Me.sub80.Tag = "VLINE"
        Me.sub80.Visible = False
        '
        'sub79
        '
        Me.sub79.BackColor = System.Drawing.Color.Black
        Me.sub79.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sub79.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sub79.Location = New System.Drawing.Point(713, 255)
        Me.sub79.Name = "sub79"
        Me.sub79.Size = New System.Drawing.Size(5, 120)
        Me.sub79.TabIndex = 37
        Me.sub79.Tag = "VLINE"
        Me.sub79.Visible = False
        '
        'sub78
        '
        Me.sub78.BackColor = System.Drawing.Color.Black
        Me.sub78.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sub78.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sub78.Location = New System.Drawing.Point(702, 255)
        Me.sub78.Name = "sub78"
        Me.sub78.Size = New System.Drawing.Size(5, 120)
        Me.sub78.TabIndex = 36
        Me.sub78.Tag = "VLINE"
        Me.sub78.Visible = False
        '
        'sub77
        '
        Me.sub77.BackColor = System.Drawing.Color.Black
        Me.sub77.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sub77.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sub77.Location = New System.Drawing.Point(691, 255)
        Me.sub77.Name = "sub77"
        Me.sub77.Size = New System.Drawing.Size(5, 120)
        Me.sub77.TabIndex = 35
        Me.sub77.Tag = "VLINE"
        Me.sub77.Visible = False
        '
        'sub76
        '
        Me.sub76.BackColor = System.Drawing.Color.Black
        Me.sub76.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sub76.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sub76.Location = New System.Drawing.Point(680, 255)
        Me.sub76.Name = "sub76"
        Me.sub76.Size = New System.Drawing.Size(5, 120)
        Me.sub76.TabIndex = 34
        Me.sub76.Tag = "VLINE"
        Me.sub76.Visible = False
        '
        'sub75
        '
        Me.sub75.BackColor = System.Drawing.Color.Black
        Me.sub75.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sub75.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sub75.Location = New System.Drawing.Point(669, 255)
        Me.sub75.Name = "sub75"
        Me.sub75.Size = New System.Drawing.Size(5, 120)
        Me.sub75.TabIndex = 33
        Me.sub75.Tag = "VLINE"
        Me.sub75.Visible = False
        '
        'sub74
        '
        Me.sub74.BackColor = System.Drawing.Color.Black
        Me.sub74.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sub74.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sub74.Location = New System.Drawing.Point(658, 255)
        Me.sub74.Name = "sub74"
        Me.sub74.Size = New System.Drawing.Size(5, 120)
        Me.sub74.TabIndex = 32
        Me.sub74.Tag = "VLINE"
        Me.sub74.Visible = False
        '
        'sub73
        '
        Me.sub73.BackColor = System.Drawing.Color.Black
        Me.sub73.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sub73.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sub73.Location = New System.Drawing.Point(647, 255)
        Me.sub73.Name = "sub73"
        Me.sub73.Size = New System.Drawing.Size(5, 120)
        Me.sub73.TabIndex = 31
        Me.sub73.Tag = "VLINE"
        Me.sub73.Visible = False
        '
        'sub72
        '
        Me.sub72.BackColor = System.Drawing.Color.Black
        Me.sub72.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sub72.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sub72.Location = New System.Drawing.Point(633, 255)
        Me.sub72.Name = "sub72"
        Me.sub72.Size = New System.Drawing.Size(5, 120)
        Me.sub72.TabIndex = 30
        Me.sub72.Tag = "VLINE"
        Me.sub72.Visible = False
        '
        'sub70
        '
        Me.sub70.BackColor = System.Drawing.Color.Black
        Me.sub70.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sub70.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sub70.Location = New System.Drawing.Point(342, 349)
        Me.sub70.Name = "sub70"
        Me.sub70.Size = New System.Drawing.Size(219, 5)
        Me.sub70.TabIndex = 24
        Me.sub70.Tag = "HLINE"
        Me.sub70.Visible = False
        '
        'sub69
        '
        Me.sub69.BackColor = System.Drawing.Color.Black
        Me.sub69.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sub69.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sub69.Location = New System.Drawing.Point(342, 336)
        Me.sub69.Name = "sub69"
        Me.sub69.Size = New System.Drawing.Size(219, 5)
        Me.sub69.TabIndex = 23
        Me.sub69.Tag = "HLINE"
        Me.sub69.Visible = False
        '
        'sub68
        '
        Me.sub68.BackColor = System.Drawing.Color.Black
        Me.sub68.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sub68.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sub68.Location = New System.Drawing.Point(342, 319)
        Me.sub68.Name = "sub68"
        Me.sub68.Size = New System.Drawing.Size(219, 5)
        Me.sub68.TabIndex = 22
        Me.sub68.Tag = "HLINE"
        Me.sub68.Visible = False
        '
        'sub67
        '
        Me.sub67.BackColor = System.Drawing.Color.Black
        Me.sub67.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sub67.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sub67.Location = New System.Drawing.Point(342, 303)
        Me.sub67.Name = "sub67"
        Me.sub67.Size = New System.Drawing.Size(219, 5)
        Me.sub67.TabIndex = 21
        Me.sub67.Tag = "HLINE"
        Me.sub67.Visible = False
        '
        'sub71
        '
        Me.sub71.BackColor = System.Drawing.Color.Black
        Me.sub71.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sub71.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sub71.Location = New System.Drawing.Point(622, 255)
        Me.sub71.Name = "sub71"
        Me.sub71.Size = New System.Drawing.Size(5, 120)
        Me.sub71.TabIndex = 14
        Me.sub71.Tag = "VLINE"
        Me.sub71.Visible = False
        '
        'Sub1
        '
        Me.Sub1.BackColor = System.Drawing.Color.White
        Me.Sub1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Sub1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sub1.Location = New System.Drawing.Point(6, 3)
        Me.Sub1.Name = "Sub1"
        Me.Sub1.Size = New System.Drawing.Size(184, 20)
        Me.Sub1.TabIndex = 13
        Me.Sub1.Tag = "1"
        Me.Sub1.Visible = False
        '
        'sub66
        '
        Me.sub66.BackColor = System.Drawing.Color.Black
        Me.sub66.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sub66.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sub66.Location = New System.Drawing.Point(342, 283)
        Me.sub66.Name = "sub66"
        Me.sub66.Size = New System.Drawing.Size(219, 5)
        Me.sub66.TabIndex = 12
        Me.sub66.Tag = "HLINE"
        Me.sub66.Visible = False
        '
        'H_Scroll
        '
        Me.H_Scroll.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.H_Scroll.Enabled = False
        Me.H_Scroll.Location = New System.Drawing.Point(0, 2)
        Me.H_Scroll.Name = "H_Scroll"
        Me.H_Scroll.Size = New System.Drawing.Size(825, 21)
        Me.H_Scroll.TabIndex = 17
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.H_Scroll)
        Me.Panel1.Location = New System.Drawing.Point(165, 655)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(825, 37)
        Me.Panel1.TabIndex = 71
        '
        'Ignore_Family
        '
        Me.Ignore_Family.AutoSize = True
        Me.Ignore_Family.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Ignore_Family.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ignore_Family.Location = New System.Drawing.Point(186, 29)
        Me.Ignore_Family.Name = "Ignore_Family"
        Me.Ignore_Family.Size = New System.Drawing.Size(322, 20)
        Me.Ignore_Family.TabIndex = 15
        Me.Ignore_Family.Text = "Ignore family record if no data exists within this sub"
        Me.Ignore_Family.UseVisualStyleBackColor = False
        '
        'If_Data_Exists
        '
        Me.If_Data_Exists.AutoSize = True
        Me.If_Data_Exists.BackColor = System.Drawing.Color.WhiteSmoke
        Me.If_Data_Exists.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.If_Data_Exists.Location = New System.Drawing.Point(186, 6)
        Me.If_Data_Exists.Name = "If_Data_Exists"
        Me.If_Data_Exists.Size = New System.Drawing.Size(294, 20)
        Me.If_Data_Exists.TabIndex = 14
        Me.If_Data_Exists.Text = "Only activate sub for the data that exists within"
        Me.If_Data_Exists.UseVisualStyleBackColor = False
        '
        'Btn_move_down
        '
        Me.Btn_move_down.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_move_down.Image = CType(resources.GetObject("Btn_move_down.Image"), System.Drawing.Image)
        Me.Btn_move_down.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_move_down.Location = New System.Drawing.Point(88, 228)
        Me.Btn_move_down.Name = "Btn_move_down"
        Me.Btn_move_down.Size = New System.Drawing.Size(70, 35)
        Me.Btn_move_down.TabIndex = 2
        Me.Btn_move_down.Text = "&Down"
        Me.Btn_move_down.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_move_down.UseVisualStyleBackColor = True
        '
        'btn_move_up
        '
        Me.btn_move_up.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_move_up.Image = CType(resources.GetObject("btn_move_up.Image"), System.Drawing.Image)
        Me.btn_move_up.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_move_up.Location = New System.Drawing.Point(12, 228)
        Me.btn_move_up.Name = "btn_move_up"
        Me.btn_move_up.Size = New System.Drawing.Size(70, 35)
        Me.btn_move_up.TabIndex = 1
        Me.btn_move_up.Text = "&Up"
        Me.btn_move_up.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_move_up.UseVisualStyleBackColor = True
        '
        'Z_Order
        '
        Me.Z_Order.FormattingEnabled = True
        Me.Z_Order.Location = New System.Drawing.Point(84, 426)
        Me.Z_Order.Name = "Z_Order"
        Me.Z_Order.Size = New System.Drawing.Size(83, 43)
        Me.Z_Order.Sorted = True
        Me.Z_Order.TabIndex = 113
        Me.Z_Order.Visible = False
        '
        'Available_Subs
        '
        Me.Available_Subs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Available_Subs.FormattingEnabled = True
        Me.Available_Subs.Location = New System.Drawing.Point(8, 117)
        Me.Available_Subs.Name = "Available_Subs"
        Me.Available_Subs.Size = New System.Drawing.Size(153, 106)
        Me.Available_Subs.TabIndex = 0
        '
        'btn_object
        '
        Me.btn_object.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_object.Image = CType(resources.GetObject("btn_object.Image"), System.Drawing.Image)
        Me.btn_object.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_object.Location = New System.Drawing.Point(31, 274)
        Me.btn_object.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_object.Name = "btn_object"
        Me.btn_object.Size = New System.Drawing.Size(110, 43)
        Me.btn_object.TabIndex = 3
        Me.btn_object.Text = "Objects"
        Me.btn_object.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_object.UseVisualStyleBackColor = True
        '
        'btn_label
        '
        Me.btn_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_label.Image = CType(resources.GetObject("btn_label.Image"), System.Drawing.Image)
        Me.btn_label.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_label.Location = New System.Drawing.Point(31, 325)
        Me.btn_label.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_label.Name = "btn_label"
        Me.btn_label.Size = New System.Drawing.Size(110, 43)
        Me.btn_label.TabIndex = 4
        Me.btn_label.Text = "Label"
        Me.btn_label.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_label.UseVisualStyleBackColor = True
        '
        'btn_Vline
        '
        Me.btn_Vline.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Vline.Image = CType(resources.GetObject("btn_Vline.Image"), System.Drawing.Image)
        Me.btn_Vline.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Vline.Location = New System.Drawing.Point(31, 376)
        Me.btn_Vline.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_Vline.Name = "btn_Vline"
        Me.btn_Vline.Size = New System.Drawing.Size(110, 43)
        Me.btn_Vline.TabIndex = 5
        Me.btn_Vline.Text = "V Line"
        Me.btn_Vline.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Vline.UseVisualStyleBackColor = True
        '
        'btn_Hline
        '
        Me.btn_Hline.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Hline.Image = CType(resources.GetObject("btn_Hline.Image"), System.Drawing.Image)
        Me.btn_Hline.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Hline.Location = New System.Drawing.Point(31, 427)
        Me.btn_Hline.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_Hline.Name = "btn_Hline"
        Me.btn_Hline.Size = New System.Drawing.Size(110, 43)
        Me.btn_Hline.TabIndex = 6
        Me.btn_Hline.Text = "H Line"
        Me.btn_Hline.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Hline.UseVisualStyleBackColor = True
        '
        'Btn_Border
        '
        Me.Btn_Border.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Border.Image = CType(resources.GetObject("Btn_Border.Image"), System.Drawing.Image)
        Me.Btn_Border.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Border.Location = New System.Drawing.Point(31, 478)
        Me.Btn_Border.Margin = New System.Windows.Forms.Padding(4)
        Me.Btn_Border.Name = "Btn_Border"
        Me.Btn_Border.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Border.TabIndex = 7
        Me.Btn_Border.Text = "Frame"
        Me.Btn_Border.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Border.UseVisualStyleBackColor = True
        '
        'btn_properties
        '
        Me.btn_properties.Enabled = False
        Me.btn_properties.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_properties.Image = CType(resources.GetObject("btn_properties.Image"), System.Drawing.Image)
        Me.btn_properties.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_properties.Location = New System.Drawing.Point(31, 529)
        Me.btn_properties.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_properties.Name = "btn_properties"
        Me.btn_properties.Size = New System.Drawing.Size(110, 43)
        Me.btn_properties.TabIndex = 8
        Me.btn_properties.Text = "Properties"
        Me.btn_properties.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_properties.UseVisualStyleBackColor = True
        '
        'btn_remove
        '
        Me.btn_remove.Enabled = False
        Me.btn_remove.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_remove.Image = CType(resources.GetObject("btn_remove.Image"), System.Drawing.Image)
        Me.btn_remove.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_remove.Location = New System.Drawing.Point(31, 580)
        Me.btn_remove.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_remove.Name = "btn_remove"
        Me.btn_remove.Size = New System.Drawing.Size(110, 43)
        Me.btn_remove.TabIndex = 9
        Me.btn_remove.Text = "Remove"
        Me.btn_remove.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_remove.UseVisualStyleBackColor = True
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton_Close, Me.ToolStripSeparator5, Me.ToolStripButton_Help, Me.ToolStripSeparator_Alignment, Me.tool_send_to_front, Me.tool_send_to_back, Me.ToolStripSeparator3, Me.tool_location, Me.Tool_Alignment})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(990, 54)
        Me.ToolStrip1.TabIndex = 72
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
        'ToolStripSeparator_Alignment
        '
        Me.ToolStripSeparator_Alignment.Margin = New System.Windows.Forms.Padding(560, 0, 0, 0)
        Me.ToolStripSeparator_Alignment.Name = "ToolStripSeparator_Alignment"
        Me.ToolStripSeparator_Alignment.Size = New System.Drawing.Size(6, 54)
        '
        'tool_send_to_front
        '
        Me.tool_send_to_front.AutoSize = False
        Me.tool_send_to_front.Enabled = False
        Me.tool_send_to_front.Image = CType(resources.GetObject("tool_send_to_front.Image"), System.Drawing.Image)
        Me.tool_send_to_front.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tool_send_to_front.Name = "tool_send_to_front"
        Me.tool_send_to_front.Size = New System.Drawing.Size(58, 51)
        Me.tool_send_to_front.Text = "&Front"
        Me.tool_send_to_front.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tool_send_to_front.ToolTipText = "Bring object to front"
        '
        'tool_send_to_back
        '
        Me.tool_send_to_back.AutoSize = False
        Me.tool_send_to_back.Enabled = False
        Me.tool_send_to_back.Image = CType(resources.GetObject("tool_send_to_back.Image"), System.Drawing.Image)
        Me.tool_send_to_back.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tool_send_to_back.Name = "tool_send_to_back"
        Me.tool_send_to_back.Size = New System.Drawing.Size(58, 51)
        Me.tool_send_to_back.Text = "Bac&k"
        Me.tool_send_to_back.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tool_send_to_back.ToolTipText = "Send object to back"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 54)
        '
        'tool_location
        '
        Me.tool_location.AutoSize = False
        Me.tool_location.Enabled = False
        Me.tool_location.Image = CType(resources.GetObject("tool_location.Image"), System.Drawing.Image)
        Me.tool_location.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tool_location.Name = "tool_location"
        Me.tool_location.Size = New System.Drawing.Size(58, 51)
        Me.tool_location.Text = "&Location"
        Me.tool_location.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tool_location.ToolTipText = "Data entry to set object position"
        '
        'Tool_Alignment
        '
        Me.Tool_Alignment.AutoSize = False
        Me.Tool_Alignment.Enabled = False
        Me.Tool_Alignment.Image = CType(resources.GetObject("Tool_Alignment.Image"), System.Drawing.Image)
        Me.Tool_Alignment.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tool_Alignment.Name = "Tool_Alignment"
        Me.Tool_Alignment.Size = New System.Drawing.Size(62, 51)
        Me.Tool_Alignment.Text = "&Alignment"
        Me.Tool_Alignment.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Tool_Alignment.ToolTipText = "Align ojects to a selected object"
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Controls.Add(Me.Refresh_button)
        Me.Panel2.Controls.Add(Me.Btn_Border)
        Me.Panel2.Controls.Add(Me.Z_Order)
        Me.Panel2.Controls.Add(Me.btn_remove)
        Me.Panel2.Controls.Add(Me.btn_Hline)
        Me.Panel2.Controls.Add(Me.Btn_move_down)
        Me.Panel2.Controls.Add(Me.Btn_left)
        Me.Panel2.Controls.Add(Me.btn_move_up)
        Me.Panel2.Controls.Add(Me.btn_Vline)
        Me.Panel2.Controls.Add(Me.Available_Subs)
        Me.Panel2.Controls.Add(Me.btn_properties)
        Me.Panel2.Controls.Add(Me.btn_label)
        Me.Panel2.Controls.Add(Me.Btn_right)
        Me.Panel2.Controls.Add(Me.Btn_down)
        Me.Panel2.Controls.Add(Me.btn_up)
        Me.Panel2.Controls.Add(Me.Co_ordinate_label)
        Me.Panel2.Controls.Add(Me.btn_object)
        Me.Panel2.Location = New System.Drawing.Point(-4, 48)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(170, 637)
        Me.Panel2.TabIndex = 73
        '
        'Panel3
        '
        Me.Panel3.Location = New System.Drawing.Point(111, 89)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(48, 20)
        Me.Panel3.TabIndex = 116
        '
        'Refresh_button
        '
        Me.Refresh_button.Location = New System.Drawing.Point(120, 89)
        Me.Refresh_button.Name = "Refresh_button"
        Me.Refresh_button.Size = New System.Drawing.Size(38, 20)
        Me.Refresh_button.TabIndex = 115
        Me.Refresh_button.Text = "Class Refresh"
        Me.Refresh_button.UseVisualStyleBackColor = True
        '
        'Btn_left
        '
        Me.Btn_left.Enabled = False
        Me.Btn_left.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_left.Image = CType(resources.GetObject("Btn_left.Image"), System.Drawing.Image)
        Me.Btn_left.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_left.Location = New System.Drawing.Point(31, 50)
        Me.Btn_left.Name = "Btn_left"
        Me.Btn_left.Size = New System.Drawing.Size(33, 35)
        Me.Btn_left.TabIndex = 12
        Me.Btn_left.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_left.UseVisualStyleBackColor = True
        '
        'Btn_right
        '
        Me.Btn_right.Enabled = False
        Me.Btn_right.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_right.Image = CType(resources.GetObject("Btn_right.Image"), System.Drawing.Image)
        Me.Btn_right.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_right.Location = New System.Drawing.Point(108, 50)
        Me.Btn_right.Name = "Btn_right"
        Me.Btn_right.Size = New System.Drawing.Size(33, 35)
        Me.Btn_right.TabIndex = 13
        Me.Btn_right.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_right.UseVisualStyleBackColor = True
        '
        'Btn_down
        '
        Me.Btn_down.Enabled = False
        Me.Btn_down.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_down.Image = CType(resources.GetObject("Btn_down.Image"), System.Drawing.Image)
        Me.Btn_down.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_down.Location = New System.Drawing.Point(70, 74)
        Me.Btn_down.Name = "Btn_down"
        Me.Btn_down.Size = New System.Drawing.Size(33, 35)
        Me.Btn_down.TabIndex = 11
        Me.Btn_down.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_down.UseVisualStyleBackColor = True
        '
        'btn_up
        '
        Me.btn_up.Enabled = False
        Me.btn_up.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_up.Image = CType(resources.GetObject("btn_up.Image"), System.Drawing.Image)
        Me.btn_up.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_up.Location = New System.Drawing.Point(70, 33)
        Me.btn_up.Name = "btn_up"
        Me.btn_up.Size = New System.Drawing.Size(33, 35)
        Me.btn_up.TabIndex = 10
        Me.btn_up.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_up.UseVisualStyleBackColor = True
        '
        'Co_ordinate_label
        '
        Me.Co_ordinate_label.BackColor = System.Drawing.SystemColors.Control
        Me.Co_ordinate_label.Location = New System.Drawing.Point(34, 11)
        Me.Co_ordinate_label.Name = "Co_ordinate_label"
        Me.Co_ordinate_label.Size = New System.Drawing.Size(109, 16)
        Me.Co_ordinate_label.TabIndex = 70
        Me.Co_ordinate_label.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Report_Sub_Reports
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkCyan
        Me.ClientSize = New System.Drawing.Size(990, 682)
        Me.Controls.Add(Me.V_Scroll)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Ignore_Family)
        Me.Controls.Add(Me.If_Data_Exists)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Ruler)
        Me.Controls.Add(Me.Work_page)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "Report_Sub_Reports"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "84"
        Me.Text = "Sub Reports at End of Section"
        CType(Me.Ruler, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Work_page.ResumeLayout(False)
        Me.Work_Area.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
