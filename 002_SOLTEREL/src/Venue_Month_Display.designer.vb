Partial Class Venue_Month_Display
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Venue_Month_Display))
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Venue_Project = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Chosen_Date_From = New System.Windows.Forms.DateTimePicker()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.D1 = New System.Windows.Forms.Label()
        Me.D2 = New System.Windows.Forms.Label()
        Me.D3 = New System.Windows.Forms.Label()
        Me.D4 = New System.Windows.Forms.Label()
        Me.D5 = New System.Windows.Forms.Label()
        Me.D6 = New System.Windows.Forms.Label()
        Me.D7 = New System.Windows.Forms.Label()
        Me.D8 = New System.Windows.Forms.Label()
        Me.D9 = New System.Windows.Forms.Label()
        Me.D10 = New System.Windows.Forms.Label()
        Me.D11 = New System.Windows.Forms.Label()
        Me.D12 = New System.Windows.Forms.Label()
        Me.D13 = New System.Windows.Forms.Label()
        Me.D14 = New System.Windows.Forms.Label()
        Me.D15 = New System.Windows.Forms.Label()
        Me.D16 = New System.Windows.Forms.Label()
        Me.D17 = New System.Windows.Forms.Label()
        Me.D18 = New System.Windows.Forms.Label()
        Me.D19 = New System.Windows.Forms.Label()
        Me.D20 = New System.Windows.Forms.Label()
        Me.D21 = New System.Windows.Forms.Label()
        Me.D22 = New System.Windows.Forms.Label()
        Me.D23 = New System.Windows.Forms.Label()
        Me.D24 = New System.Windows.Forms.Label()
        Me.D25 = New System.Windows.Forms.Label()
        Me.D26 = New System.Windows.Forms.Label()
        Me.D27 = New System.Windows.Forms.Label()
        Me.D28 = New System.Windows.Forms.Label()
        Me.D29 = New System.Windows.Forms.Label()
        Me.D30 = New System.Windows.Forms.Label()
        Me.D31 = New System.Windows.Forms.Label()
        Me.D32 = New System.Windows.Forms.Label()
        Me.D33 = New System.Windows.Forms.Label()
        Me.D34 = New System.Windows.Forms.Label()
        Me.D35 = New System.Windows.Forms.Label()
        Me.D36 = New System.Windows.Forms.Label()
        Me.D37 = New System.Windows.Forms.Label()
        Me.D38 = New System.Windows.Forms.Label()
        Me.D39 = New System.Windows.Forms.Label()
        Me.D40 = New System.Windows.Forms.Label()
        Me.D41 = New System.Windows.Forms.Label()
        Me.D42 = New System.Windows.Forms.Label()
        Me.Data1 = New System.Windows.Forms.Label()
        Me.Data2 = New System.Windows.Forms.Label()
        Me.Data3 = New System.Windows.Forms.Label()
        Me.Data4 = New System.Windows.Forms.Label()
        Me.Data5 = New System.Windows.Forms.Label()
        Me.Data6 = New System.Windows.Forms.Label()
        Me.Data7 = New System.Windows.Forms.Label()
        Me.Data8 = New System.Windows.Forms.Label()
        Me.Data9 = New System.Windows.Forms.Label()
        Me.Data10 = New System.Windows.Forms.Label()
        Me.Data11 = New System.Windows.Forms.Label()
        Me.Data12 = New System.Windows.Forms.Label()
        Me.Data13 = New System.Windows.Forms.Label()
        Me.Data14 = New System.Windows.Forms.Label()
        Me.Data15 = New System.Windows.Forms.Label()
        Me.Data16 = New System.Windows.Forms.Label()
        Me.Data17 = New System.Windows.Forms.Label()
        Me.Data18 = New System.Windows.Forms.Label()
        Me.Data19 = New System.Windows.Forms.Label()
        Me.Data20 = New System.Windows.Forms.Label()
        Me.Data21 = New System.Windows.Forms.Label()
        Me.Data22 = New System.Windows.Forms.Label()
        Me.Data23 = New System.Windows.Forms.Label()
        Me.Data24 = New System.Windows.Forms.Label()
        Me.Data25 = New System.Windows.Forms.Label()
        Me.Data26 = New System.Windows.Forms.Label()
        Me.Data27 = New System.Windows.Forms.Label()
        Me.Data28 = New System.Windows.Forms.Label()
        Me.Data29 = New System.Windows.Forms.Label()
        Me.Data30 = New System.Windows.Forms.Label()
        Me.Data31 = New System.Windows.Forms.Label()
        Me.Data32 = New System.Windows.Forms.Label()
        Me.Data33 = New System.Windows.Forms.Label()
        Me.Data34 = New System.Windows.Forms.Label()
        Me.Data35 = New System.Windows.Forms.Label()
        Me.Data36 = New System.Windows.Forms.Label()
        Me.Data37 = New System.Windows.Forms.Label()
        Me.Data38 = New System.Windows.Forms.Label()
        Me.Data39 = New System.Windows.Forms.Label()
        Me.Data40 = New System.Windows.Forms.Label()
        Me.Data41 = New System.Windows.Forms.Label()
        Me.Data42 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.report_Grid1 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn23 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn24 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn25 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn26 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn27 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn28 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn29 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn31 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn32 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn33 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Alert_No = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Month_backward = New System.Windows.Forms.Button()
        Me.Month_forward = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Hover_Label = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.Tool_Close = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.Tool_Filters = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.Tool_New = New System.Windows.Forms.ToolStripButton()
        Me.Tool_Availability = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.Tool_Help = New System.Windows.Forms.ToolStripButton()
        Me.auto_Start = New System.Windows.Forms.CheckBox()
        CType(Me.report_Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(361, 68)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(102, 16)
        Me.Label6.TabIndex = 625
        Me.Label6.Text = "Calendar Month"
        '
        'Venue_Project
        '
        Me.Venue_Project.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Venue_Project.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Venue_Project.FormattingEnabled = True
        Me.Venue_Project.Location = New System.Drawing.Point(19, 87)
        Me.Venue_Project.Name = "Venue_Project"
        Me.Venue_Project.Size = New System.Drawing.Size(258, 24)
        Me.Venue_Project.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 68)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 16)
        Me.Label1.TabIndex = 615
        Me.Label1.Text = "Venue"
        '
        'Chosen_Date_From
        '
        Me.Chosen_Date_From.CustomFormat = "MMMM yyyy"
        Me.Chosen_Date_From.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chosen_Date_From.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Chosen_Date_From.Location = New System.Drawing.Point(364, 87)
        Me.Chosen_Date_From.Name = "Chosen_Date_From"
        Me.Chosen_Date_From.Size = New System.Drawing.Size(166, 26)
        Me.Chosen_Date_From.TabIndex = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(19, 153)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(898, 2)
        Me.GroupBox1.TabIndex = 627
        Me.GroupBox1.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Location = New System.Drawing.Point(19, 232)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(898, 2)
        Me.GroupBox2.TabIndex = 628
        Me.GroupBox2.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Location = New System.Drawing.Point(19, 311)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(898, 2)
        Me.GroupBox3.TabIndex = 629
        Me.GroupBox3.TabStop = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Location = New System.Drawing.Point(19, 469)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(898, 2)
        Me.GroupBox4.TabIndex = 630
        Me.GroupBox4.TabStop = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Location = New System.Drawing.Point(19, 390)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(898, 2)
        Me.GroupBox5.TabIndex = 631
        Me.GroupBox5.TabStop = False
        '
        'GroupBox6
        '
        Me.GroupBox6.Location = New System.Drawing.Point(19, 628)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(898, 2)
        Me.GroupBox6.TabIndex = 4
        Me.GroupBox6.TabStop = False
        '
        'GroupBox7
        '
        Me.GroupBox7.Location = New System.Drawing.Point(19, 548)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(898, 2)
        Me.GroupBox7.TabIndex = 633
        Me.GroupBox7.TabStop = False
        '
        'GroupBox8
        '
        Me.GroupBox8.Location = New System.Drawing.Point(19, 149)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(2, 481)
        Me.GroupBox8.TabIndex = 635
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "GroupBox8"
        '
        'GroupBox9
        '
        Me.GroupBox9.Location = New System.Drawing.Point(147, 148)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(2, 482)
        Me.GroupBox9.TabIndex = 642
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "GroupBox9"
        '
        'GroupBox10
        '
        Me.GroupBox10.Location = New System.Drawing.Point(275, 148)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(2, 482)
        Me.GroupBox10.TabIndex = 643
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "GroupBox10"
        '
        'GroupBox11
        '
        Me.GroupBox11.Location = New System.Drawing.Point(403, 148)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(2, 482)
        Me.GroupBox11.TabIndex = 644
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "GroupBox11"
        '
        'GroupBox12
        '
        Me.GroupBox12.Location = New System.Drawing.Point(531, 148)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(2, 482)
        Me.GroupBox12.TabIndex = 645
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "GroupBox12"
        '
        'GroupBox13
        '
        Me.GroupBox13.Location = New System.Drawing.Point(659, 148)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(2, 482)
        Me.GroupBox13.TabIndex = 646
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "GroupBox13"
        '
        'GroupBox14
        '
        Me.GroupBox14.Location = New System.Drawing.Point(787, 148)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(2, 481)
        Me.GroupBox14.TabIndex = 647
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "GroupBox14"
        '
        'GroupBox15
        '
        Me.GroupBox15.Location = New System.Drawing.Point(915, 148)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(2, 481)
        Me.GroupBox15.TabIndex = 648
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "GroupBox15"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(20, 131)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(129, 20)
        Me.Label2.TabIndex = 649
        Me.Label2.Text = "Sunday"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(148, 131)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(129, 20)
        Me.Label7.TabIndex = 650
        Me.Label7.Text = "Monday"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(276, 131)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(129, 20)
        Me.Label8.TabIndex = 651
        Me.Label8.Text = "Tuesday"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(404, 131)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(129, 20)
        Me.Label9.TabIndex = 652
        Me.Label9.Text = "Wednesday"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(532, 131)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(129, 20)
        Me.Label10.TabIndex = 653
        Me.Label10.Text = "Thursday"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(660, 131)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(129, 20)
        Me.Label11.TabIndex = 654
        Me.Label11.Text = "Friday"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(788, 131)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(129, 20)
        Me.Label12.TabIndex = 655
        Me.Label12.Text = "Saturday"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'D1
        '
        Me.D1.AutoSize = True
        Me.D1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.D1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.D1.ForeColor = System.Drawing.Color.Navy
        Me.D1.Location = New System.Drawing.Point(23, 158)
        Me.D1.Name = "D1"
        Me.D1.Size = New System.Drawing.Size(0, 13)
        Me.D1.TabIndex = 659
        '
        'D2
        '
        Me.D2.AutoSize = True
        Me.D2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.D2.ForeColor = System.Drawing.Color.Navy
        Me.D2.Location = New System.Drawing.Point(151, 158)
        Me.D2.Name = "D2"
        Me.D2.Size = New System.Drawing.Size(0, 13)
        Me.D2.TabIndex = 660
        '
        'D3
        '
        Me.D3.AutoSize = True
        Me.D3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.D3.ForeColor = System.Drawing.Color.Navy
        Me.D3.Location = New System.Drawing.Point(279, 158)
        Me.D3.Name = "D3"
        Me.D3.Size = New System.Drawing.Size(0, 13)
        Me.D3.TabIndex = 661
        '
        'D4
        '
        Me.D4.AutoSize = True
        Me.D4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.D4.ForeColor = System.Drawing.Color.Navy
        Me.D4.Location = New System.Drawing.Point(407, 158)
        Me.D4.Name = "D4"
        Me.D4.Size = New System.Drawing.Size(0, 13)
        Me.D4.TabIndex = 662
        '
        'D5
        '
        Me.D5.AutoSize = True
        Me.D5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.D5.ForeColor = System.Drawing.Color.Navy
        Me.D5.Location = New System.Drawing.Point(535, 158)
        Me.D5.Name = "D5"
        Me.D5.Size = New System.Drawing.Size(0, 13)
        Me.D5.TabIndex = 663
        '
        'D6
        '
        Me.D6.AutoSize = True
        Me.D6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.D6.ForeColor = System.Drawing.Color.Navy
        Me.D6.Location = New System.Drawing.Point(663, 158)
        Me.D6.Name = "D6"
        Me.D6.Size = New System.Drawing.Size(0, 13)
        Me.D6.TabIndex = 664
        '
        'D7
        '
        Me.D7.AutoSize = True
        Me.D7.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.D7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.D7.ForeColor = System.Drawing.Color.Navy
        Me.D7.Location = New System.Drawing.Point(791, 158)
        Me.D7.Name = "D7"
        Me.D7.Size = New System.Drawing.Size(0, 13)
        Me.D7.TabIndex = 665
        '
        'D8
        '
        Me.D8.AutoSize = True
        Me.D8.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.D8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.D8.ForeColor = System.Drawing.Color.Navy
        Me.D8.Location = New System.Drawing.Point(23, 237)
        Me.D8.Name = "D8"
        Me.D8.Size = New System.Drawing.Size(0, 13)
        Me.D8.TabIndex = 666
        '
        'D9
        '
        Me.D9.AutoSize = True
        Me.D9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.D9.ForeColor = System.Drawing.Color.Navy
        Me.D9.Location = New System.Drawing.Point(151, 237)
        Me.D9.Name = "D9"
        Me.D9.Size = New System.Drawing.Size(0, 13)
        Me.D9.TabIndex = 667
        '
        'D10
        '
        Me.D10.AutoSize = True
        Me.D10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.D10.ForeColor = System.Drawing.Color.Navy
        Me.D10.Location = New System.Drawing.Point(279, 237)
        Me.D10.Name = "D10"
        Me.D10.Size = New System.Drawing.Size(0, 13)
        Me.D10.TabIndex = 668
        '
        'D11
        '
        Me.D11.AutoSize = True
        Me.D11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.D11.ForeColor = System.Drawing.Color.Navy
        Me.D11.Location = New System.Drawing.Point(407, 237)
        Me.D11.Name = "D11"
        Me.D11.Size = New System.Drawing.Size(0, 13)
        Me.D11.TabIndex = 669
        '
        'D12
        '
        Me.D12.AutoSize = True
        Me.D12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.D12.ForeColor = System.Drawing.Color.Navy
        Me.D12.Location = New System.Drawing.Point(535, 237)
        Me.D12.Name = "D12"
        Me.D12.Size = New System.Drawing.Size(0, 13)
        Me.D12.TabIndex = 670
        '
        'D13
        '
        Me.D13.AutoSize = True
        Me.D13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.D13.ForeColor = System.Drawing.Color.Navy
        Me.D13.Location = New System.Drawing.Point(663, 237)
        Me.D13.Name = "D13"
        Me.D13.Size = New System.Drawing.Size(0, 13)
        Me.D13.TabIndex = 671
        '
        'D14
        '
        Me.D14.AutoSize = True
        Me.D14.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.D14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.D14.ForeColor = System.Drawing.Color.Navy
        Me.D14.Location = New System.Drawing.Point(791, 237)
        Me.D14.Name = "D14"
        Me.D14.Size = New System.Drawing.Size(0, 13)
        Me.D14.TabIndex = 672
        '
        'D15
        '
        Me.D15.AutoSize = True
        Me.D15.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.D15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.D15.ForeColor = System.Drawing.Color.Navy
        Me.D15.Location = New System.Drawing.Point(23, 316)
        Me.D15.Name = "D15"
        Me.D15.Size = New System.Drawing.Size(0, 13)
        Me.D15.TabIndex = 673
        '
        'D16
        '
        Me.D16.AutoSize = True
        Me.D16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.D16.ForeColor = System.Drawing.Color.Navy
        Me.D16.Location = New System.Drawing.Point(151, 316)
        Me.D16.Name = "D16"
        Me.D16.Size = New System.Drawing.Size(0, 13)
        Me.D16.TabIndex = 674
        '
        'D17
        '
        Me.D17.AutoSize = True
        Me.D17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.D17.ForeColor = System.Drawing.Color.Navy
        Me.D17.Location = New System.Drawing.Point(279, 316)
        Me.D17.Name = "D17"
        Me.D17.Size = New System.Drawing.Size(0, 13)
        Me.D17.TabIndex = 675
        '
        'D18
        '
        Me.D18.AutoSize = True
        Me.D18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.D18.ForeColor = System.Drawing.Color.Navy
        Me.D18.Location = New System.Drawing.Point(407, 316)
        Me.D18.Name = "D18"
        Me.D18.Size = New System.Drawing.Size(0, 13)
        Me.D18.TabIndex = 676
        '
        'D19
        '
        Me.D19.AutoSize = True
        Me.D19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.D19.ForeColor = System.Drawing.Color.Navy
        Me.D19.Location = New System.Drawing.Point(535, 316)
        Me.D19.Name = "D19"
        Me.D19.Size = New System.Drawing.Size(0, 13)
        Me.D19.TabIndex = 677
        '
        'D20
        '
        Me.D20.AutoSize = True
        Me.D20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.D20.ForeColor = System.Drawing.Color.Navy
        Me.D20.Location = New System.Drawing.Point(663, 316)
        Me.D20.Name = "D20"
        Me.D20.Size = New System.Drawing.Size(0, 13)
        Me.D20.TabIndex = 678
        '
        'D21
        '
        Me.D21.AutoSize = True
        Me.D21.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.D21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.D21.ForeColor = System.Drawing.Color.Navy
        Me.D21.Location = New System.Drawing.Point(791, 316)
        Me.D21.Name = "D21"
        Me.D21.Size = New System.Drawing.Size(0, 13)
        Me.D21.TabIndex = 679
        '
        'D22
        '
        Me.D22.AutoSize = True
        Me.D22.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.D22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.D22.ForeColor = System.Drawing.Color.Navy
        Me.D22.Location = New System.Drawing.Point(23, 395)
        Me.D22.Name = "D22"
        Me.D22.Size = New System.Drawing.Size(0, 13)
        Me.D22.TabIndex = 680
        '
        'D23
        '
        Me.D23.AutoSize = True
        Me.D23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.D23.ForeColor = System.Drawing.Color.Navy
        Me.D23.Location = New System.Drawing.Point(151, 395)
        Me.D23.Name = "D23"
        Me.D23.Size = New System.Drawing.Size(0, 13)
        Me.D23.TabIndex = 681
        '
        'D24
        '
        Me.D24.AutoSize = True
        Me.D24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.D24.ForeColor = System.Drawing.Color.Navy
        Me.D24.Location = New System.Drawing.Point(279, 395)
        Me.D24.Name = "D24"
        Me.D24.Size = New System.Drawing.Size(0, 13)
        Me.D24.TabIndex = 682
        '
        'D25
        '
        Me.D25.AutoSize = True
        Me.D25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.D25.ForeColor = System.Drawing.Color.Navy
        Me.D25.Location = New System.Drawing.Point(407, 395)
        Me.D25.Name = "D25"
        Me.D25.Size = New System.Drawing.Size(0, 13)
        Me.D25.TabIndex = 683
        '
        'D26
        '
        Me.D26.AutoSize = True
        Me.D26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.D26.ForeColor = System.Drawing.Color.Navy
        Me.D26.Location = New System.Drawing.Point(535, 395)
        Me.D26.Name = "D26"
        Me.D26.Size = New System.Drawing.Size(0, 13)
        Me.D26.TabIndex = 684
        '
        'D27
        '
        Me.D27.AutoSize = True
        Me.D27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.D27.ForeColor = System.Drawing.Color.Navy
        Me.D27.Location = New System.Drawing.Point(663, 395)
        Me.D27.Name = "D27"
        Me.D27.Size = New System.Drawing.Size(0, 13)
        Me.D27.TabIndex = 685
        '
        'D28
        '
        Me.D28.AutoSize = True
        Me.D28.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.D28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.D28.ForeColor = System.Drawing.Color.Navy
        Me.D28.Location = New System.Drawing.Point(791, 395)
        Me.D28.Name = "D28"
        Me.D28.Size = New System.Drawing.Size(0, 13)
        Me.D28.TabIndex = 686
        '
        'D29
        '
        Me.D29.AutoSize = True
        Me.D29.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.D29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.D29.ForeColor = System.Drawing.Color.Navy
        Me.D29.Location = New System.Drawing.Point(23, 474)
        Me.D29.Name = "D29"
        Me.D29.Size = New System.Drawing.Size(0, 13)
        Me.D29.TabIndex = 687
        '
        'D30
        '
        Me.D30.AutoSize = True
        Me.D30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.D30.ForeColor = System.Drawing.Color.Navy
        Me.D30.Location = New System.Drawing.Point(151, 474)
        Me.D30.Name = "D30"
        Me.D30.Size = New System.Drawing.Size(0, 13)
        Me.D30.TabIndex = 688
        '
        'D31
        '
        Me.D31.AutoSize = True
        Me.D31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.D31.ForeColor = System.Drawing.Color.Navy
        Me.D31.Location = New System.Drawing.Point(279, 474)
        Me.D31.Name = "D31"
        Me.D31.Size = New System.Drawing.Size(0, 13)
        Me.D31.TabIndex = 689
        '
        'D32
        '
        Me.D32.AutoSize = True
        Me.D32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.D32.ForeColor = System.Drawing.Color.Navy
        Me.D32.Location = New System.Drawing.Point(407, 474)
        Me.D32.Name = "D32"
        Me.D32.Size = New System.Drawing.Size(0, 13)
        Me.D32.TabIndex = 690
        '
        'D33
        '
        Me.D33.AutoSize = True
        Me.D33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.D33.ForeColor = System.Drawing.Color.Navy
        Me.D33.Location = New System.Drawing.Point(535, 474)
        Me.D33.Name = "D33"
        Me.D33.Size = New System.Drawing.Size(0, 13)
        Me.D33.TabIndex = 691
        '
        'D34
        '
        Me.D34.AutoSize = True
        Me.D34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.D34.ForeColor = System.Drawing.Color.Navy
        Me.D34.Location = New System.Drawing.Point(663, 474)
        Me.D34.Name = "D34"
        Me.D34.Size = New System.Drawing.Size(0, 13)
        Me.D34.TabIndex = 692
        '
        'D35
        '
        Me.D35.AutoSize = True
        Me.D35.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.D35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.D35.ForeColor = System.Drawing.Color.Navy
        Me.D35.Location = New System.Drawing.Point(791, 474)
        Me.D35.Name = "D35"
        Me.D35.Size = New System.Drawing.Size(0, 13)
        Me.D35.TabIndex = 693
        '
        'D36
        '
        Me.D36.AutoSize = True
        Me.D36.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.D36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.D36.ForeColor = System.Drawing.Color.Navy
        Me.D36.Location = New System.Drawing.Point(23, 553)
        Me.D36.Name = "D36"
        Me.D36.Size = New System.Drawing.Size(0, 13)
        Me.D36.TabIndex = 694
        '
        'D37
        '
        Me.D37.AutoSize = True
        Me.D37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.D37.ForeColor = System.Drawing.Color.Navy
        Me.D37.Location = New System.Drawing.Point(151, 553)
        Me.D37.Name = "D37"
        Me.D37.Size = New System.Drawing.Size(0, 13)
        Me.D37.TabIndex = 695
        '
        'D38
        '
        Me.D38.AutoSize = True
        Me.D38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.D38.ForeColor = System.Drawing.Color.Navy
        Me.D38.Location = New System.Drawing.Point(279, 553)
        Me.D38.Name = "D38"
        Me.D38.Size = New System.Drawing.Size(0, 13)
        Me.D38.TabIndex = 696
        '
        'D39
        '
        Me.D39.AutoSize = True
        Me.D39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.D39.ForeColor = System.Drawing.Color.Navy
        Me.D39.Location = New System.Drawing.Point(407, 553)
        Me.D39.Name = "D39"
        Me.D39.Size = New System.Drawing.Size(0, 13)
        Me.D39.TabIndex = 697
        '
        'D40
        '
        Me.D40.AutoSize = True
        Me.D40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.D40.ForeColor = System.Drawing.Color.Navy
        Me.D40.Location = New System.Drawing.Point(535, 553)
        Me.D40.Name = "D40"
        Me.D40.Size = New System.Drawing.Size(0, 13)
        Me.D40.TabIndex = 698
        '
        'D41
        '
        Me.D41.AutoSize = True
        Me.D41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.D41.ForeColor = System.Drawing.Color.Navy
        Me.D41.Location = New System.Drawing.Point(663, 553)
        Me.D41.Name = "D41"
        Me.D41.Size = New System.Drawing.Size(0, 13)
        Me.D41.TabIndex = 699
        '
        'D42
        '
        Me.D42.AutoSize = True
        Me.D42.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.D42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.D42.ForeColor = System.Drawing.Color.Navy
        Me.D42.Location = New System.Drawing.Point(791, 553)
        Me.D42.Name = "D42"
        Me.D42.Size = New System.Drawing.Size(0, 13)
        Me.D42.TabIndex = 700
        '
        'Data1
        '
        Me.Data1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Data1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Data1.Location = New System.Drawing.Point(27, 159)
        Me.Data1.Name = "Data1"
        Me.Data1.Size = New System.Drawing.Size(116, 66)
        Me.Data1.TabIndex = 701
        Me.Data1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Data2
        '
        Me.Data2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Data2.Location = New System.Drawing.Point(156, 163)
        Me.Data2.Name = "Data2"
        Me.Data2.Size = New System.Drawing.Size(116, 66)
        Me.Data2.TabIndex = 702
        '
        'Data3
        '
        Me.Data3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Data3.Location = New System.Drawing.Point(283, 163)
        Me.Data3.Name = "Data3"
        Me.Data3.Size = New System.Drawing.Size(116, 66)
        Me.Data3.TabIndex = 703
        '
        'Data4
        '
        Me.Data4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Data4.Location = New System.Drawing.Point(411, 163)
        Me.Data4.Name = "Data4"
        Me.Data4.Size = New System.Drawing.Size(116, 66)
        Me.Data4.TabIndex = 704
        '
        'Data5
        '
        Me.Data5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Data5.Location = New System.Drawing.Point(539, 163)
        Me.Data5.Name = "Data5"
        Me.Data5.Size = New System.Drawing.Size(116, 66)
        Me.Data5.TabIndex = 705
        '
        'Data6
        '
        Me.Data6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Data6.Location = New System.Drawing.Point(667, 163)
        Me.Data6.Name = "Data6"
        Me.Data6.Size = New System.Drawing.Size(116, 66)
        Me.Data6.TabIndex = 706
        '
        'Data7
        '
        Me.Data7.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Data7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Data7.Location = New System.Drawing.Point(795, 163)
        Me.Data7.Name = "Data7"
        Me.Data7.Size = New System.Drawing.Size(116, 66)
        Me.Data7.TabIndex = 707
        '
        'Data8
        '
        Me.Data8.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Data8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Data8.Location = New System.Drawing.Point(27, 242)
        Me.Data8.Name = "Data8"
        Me.Data8.Size = New System.Drawing.Size(116, 66)
        Me.Data8.TabIndex = 708
        '
        'Data9
        '
        Me.Data9.BackColor = System.Drawing.SystemColors.Control
        Me.Data9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Data9.Location = New System.Drawing.Point(155, 242)
        Me.Data9.Name = "Data9"
        Me.Data9.Size = New System.Drawing.Size(116, 66)
        Me.Data9.TabIndex = 709
        '
        'Data10
        '
        Me.Data10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Data10.Location = New System.Drawing.Point(283, 242)
        Me.Data10.Name = "Data10"
        Me.Data10.Size = New System.Drawing.Size(116, 66)
        Me.Data10.TabIndex = 710
        '
        'Data11
        '
        Me.Data11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Data11.Location = New System.Drawing.Point(411, 242)
        Me.Data11.Name = "Data11"
        Me.Data11.Size = New System.Drawing.Size(116, 66)
        Me.Data11.TabIndex = 711
        '
        'Data12
        '
        Me.Data12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Data12.Location = New System.Drawing.Point(539, 242)
        Me.Data12.Name = "Data12"
        Me.Data12.Size = New System.Drawing.Size(116, 66)
        Me.Data12.TabIndex = 712
        '
        'Data13
        '
        Me.Data13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Data13.Location = New System.Drawing.Point(667, 242)
        Me.Data13.Name = "Data13"
        Me.Data13.Size = New System.Drawing.Size(116, 66)
        Me.Data13.TabIndex = 713
        '
        'Data14
        '
        Me.Data14.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Data14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Data14.Location = New System.Drawing.Point(795, 242)
        Me.Data14.Name = "Data14"
        Me.Data14.Size = New System.Drawing.Size(116, 66)
        Me.Data14.TabIndex = 714
        '
        'Data15
        '
        Me.Data15.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Data15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Data15.Location = New System.Drawing.Point(27, 321)
        Me.Data15.Name = "Data15"
        Me.Data15.Size = New System.Drawing.Size(116, 66)
        Me.Data15.TabIndex = 715
        '
        'Data16
        '
        Me.Data16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Data16.Location = New System.Drawing.Point(155, 321)
        Me.Data16.Name = "Data16"
        Me.Data16.Size = New System.Drawing.Size(116, 66)
        Me.Data16.TabIndex = 716
        '
        'Data17
        '
        Me.Data17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Data17.Location = New System.Drawing.Point(283, 321)
        Me.Data17.Name = "Data17"
        Me.Data17.Size = New System.Drawing.Size(116, 66)
        Me.Data17.TabIndex = 717
        '
        'Data18
        '
        Me.Data18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Data18.Location = New System.Drawing.Point(411, 321)
        Me.Data18.Name = "Data18"
        Me.Data18.Size = New System.Drawing.Size(116, 66)
        Me.Data18.TabIndex = 718
        '
        'Data19
        '
        Me.Data19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Data19.Location = New System.Drawing.Point(539, 321)
        Me.Data19.Name = "Data19"
        Me.Data19.Size = New System.Drawing.Size(116, 66)
        Me.Data19.TabIndex = 719
        '
        'Data20
        '
        Me.Data20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Data20.Location = New System.Drawing.Point(667, 321)
        Me.Data20.Name = "Data20"
        Me.Data20.Size = New System.Drawing.Size(116, 66)
        Me.Data20.TabIndex = 720
        '
        'Data21
        '
        Me.Data21.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Data21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Data21.Location = New System.Drawing.Point(795, 321)
        Me.Data21.Name = "Data21"
        Me.Data21.Size = New System.Drawing.Size(116, 66)
        Me.Data21.TabIndex = 721
        '
        'Data22
        '
        Me.Data22.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Data22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Data22.Location = New System.Drawing.Point(27, 400)
        Me.Data22.Name = "Data22"
        Me.Data22.Size = New System.Drawing.Size(116, 66)
        Me.Data22.TabIndex = 722
        '
        'Data23
        '
        Me.Data23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Data23.Location = New System.Drawing.Point(155, 400)
        Me.Data23.Name = "Data23"
        Me.Data23.Size = New System.Drawing.Size(116, 66)
        Me.Data23.TabIndex = 723
        '
        'Data24
        '
        Me.Data24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Data24.Location = New System.Drawing.Point(283, 400)
        Me.Data24.Name = "Data24"
        Me.Data24.Size = New System.Drawing.Size(116, 66)
        Me.Data24.TabIndex = 724
        '
        'Data25
        '
        Me.Data25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Data25.Location = New System.Drawing.Point(411, 400)
        Me.Data25.Name = "Data25"
        Me.Data25.Size = New System.Drawing.Size(116, 66)
        Me.Data25.TabIndex = 725
        '
        'Data26
        '
        Me.Data26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Data26.Location = New System.Drawing.Point(539, 400)
        Me.Data26.Name = "Data26"
        Me.Data26.Size = New System.Drawing.Size(116, 66)
        Me.Data26.TabIndex = 726
        '
        'Data27
        '
        Me.Data27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Data27.Location = New System.Drawing.Point(667, 400)
        Me.Data27.Name = "Data27"
        Me.Data27.Size = New System.Drawing.Size(116, 66)
        Me.Data27.TabIndex = 727
        '
        'Data28
        '
        Me.Data28.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Data28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Data28.Location = New System.Drawing.Point(795, 400)
        Me.Data28.Name = "Data28"
        Me.Data28.Size = New System.Drawing.Size(116, 66)
        Me.Data28.TabIndex = 728
        '
        'Data29
        '
        Me.Data29.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Data29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Data29.Location = New System.Drawing.Point(27, 479)
        Me.Data29.Name = "Data29"
        Me.Data29.Size = New System.Drawing.Size(116, 66)
        Me.Data29.TabIndex = 729
        '
        'Data30
        '
        Me.Data30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Data30.Location = New System.Drawing.Point(155, 479)
        Me.Data30.Name = "Data30"
        Me.Data30.Size = New System.Drawing.Size(116, 66)
        Me.Data30.TabIndex = 730
        '
        'Data31
        '
        Me.Data31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Data31.Location = New System.Drawing.Point(283, 479)
        Me.Data31.Name = "Data31"
        Me.Data31.Size = New System.Drawing.Size(116, 66)
        Me.Data31.TabIndex = 731
        '
        'Data32
        '
        Me.Data32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Data32.Location = New System.Drawing.Point(411, 479)
        Me.Data32.Name = "Data32"
        Me.Data32.Size = New System.Drawing.Size(116, 66)
        Me.Data32.TabIndex = 732
        '
        'Data33
        '
        Me.Data33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Data33.Location = New System.Drawing.Point(539, 479)
        Me.Data33.Name = "Data33"
        Me.Data33.Size = New System.Drawing.Size(116, 66)
        Me.Data33.TabIndex = 733
        '
        'Data34
        '
        Me.Data34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Data34.Location = New System.Drawing.Point(667, 479)
        Me.Data34.Name = "Data34"
        Me.Data34.Size = New System.Drawing.Size(116, 66)
        Me.Data34.TabIndex = 734
        '
        'Data35
        '
        Me.Data35.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Data35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Data35.Location = New System.Drawing.Point(795, 479)
        Me.Data35.Name = "Data35"
        Me.Data35.Size = New System.Drawing.Size(116, 66)
        Me.Data35.TabIndex = 735
        '
        'Data36
        '
        Me.Data36.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Data36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Data36.Location = New System.Drawing.Point(27, 558)
        Me.Data36.Name = "Data36"
        Me.Data36.Size = New System.Drawing.Size(116, 66)
        Me.Data36.TabIndex = 736
        '
        'Data37
        '
        Me.Data37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Data37.Location = New System.Drawing.Point(155, 558)
        Me.Data37.Name = "Data37"
        Me.Data37.Size = New System.Drawing.Size(116, 66)
        Me.Data37.TabIndex = 737
        '
        'Data38
        '
        Me.Data38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Data38.Location = New System.Drawing.Point(283, 558)
        Me.Data38.Name = "Data38"
        Me.Data38.Size = New System.Drawing.Size(116, 66)
        Me.Data38.TabIndex = 738
        '
        'Data39
        '
        Me.Data39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Data39.Location = New System.Drawing.Point(411, 558)
        Me.Data39.Name = "Data39"
        Me.Data39.Size = New System.Drawing.Size(116, 66)
        Me.Data39.TabIndex = 739
        '
        'Data40
        '
        Me.Data40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Data40.Location = New System.Drawing.Point(539, 558)
        Me.Data40.Name = "Data40"
        Me.Data40.Size = New System.Drawing.Size(116, 66)
        Me.Data40.TabIndex = 740
        '
        'Data41
        '
        Me.Data41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Data41.Location = New System.Drawing.Point(667, 558)
        Me.Data41.Name = "Data41"
        Me.Data41.Size = New System.Drawing.Size(116, 66)
        Me.Data41.TabIndex = 741
        '
        'Data42
        '
        Me.Data42.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Data42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Data42.Location = New System.Drawing.Point(795, 558)
        Me.Data42.Name = "Data42"
        Me.Data42.Size = New System.Drawing.Size(116, 66)
        Me.Data42.TabIndex = 742
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(16, 641)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(309, 16)
        Me.Label13.TabIndex = 743
        Me.Label13.Text = "Double Click on days to View / Edit / Add Bookings"
        '
        'report_Grid1
        '
        Me.report_Grid1.AllowUserToAddRows = False
        Me.report_Grid1.AllowUserToDeleteRows = False
        Me.report_Grid1.AllowUserToResizeColumns = False
        Me.report_Grid1.AllowUserToResizeRows = False
        Me.report_Grid1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.report_Grid1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.report_Grid1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.report_Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.report_Grid1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn10, Me.DataGridViewTextBoxColumn17, Me.DataGridViewTextBoxColumn19, Me.DataGridViewTextBoxColumn21, Me.DataGridViewTextBoxColumn22, Me.DataGridViewTextBoxColumn23, Me.DataGridViewTextBoxColumn24, Me.DataGridViewTextBoxColumn25, Me.DataGridViewTextBoxColumn26, Me.DataGridViewTextBoxColumn27, Me.DataGridViewTextBoxColumn28, Me.DataGridViewTextBoxColumn29, Me.DataGridViewTextBoxColumn31, Me.DataGridViewTextBoxColumn32, Me.DataGridViewTextBoxColumn33, Me.Alert_No})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.report_Grid1.DefaultCellStyle = DataGridViewCellStyle3
        Me.report_Grid1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.report_Grid1.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.report_Grid1.Location = New System.Drawing.Point(703, 67)
        Me.report_Grid1.MultiSelect = False
        Me.report_Grid1.Name = "report_Grid1"
        Me.report_Grid1.ReadOnly = True
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.report_Grid1.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.report_Grid1.RowHeadersVisible = False
        Me.report_Grid1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.report_Grid1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.report_Grid1.Size = New System.Drawing.Size(185, 46)
        Me.report_Grid1.TabIndex = 744
        Me.report_Grid1.Visible = False
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "backup_date"
        DataGridViewCellStyle2.Format = "f"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewTextBoxColumn4.Frozen = True
        Me.DataGridViewTextBoxColumn4.HeaderText = "Date"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.Frozen = True
        Me.DataGridViewTextBoxColumn9.HeaderText = "Start"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn9.Width = 75
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.Frozen = True
        Me.DataGridViewTextBoxColumn10.HeaderText = "Finish"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn10.Width = 75
        '
        'DataGridViewTextBoxColumn17
        '
        Me.DataGridViewTextBoxColumn17.HeaderText = "Sort"
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.ReadOnly = True
        Me.DataGridViewTextBoxColumn17.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn17.Visible = False
        Me.DataGridViewTextBoxColumn17.Width = 200
        '
        'DataGridViewTextBoxColumn19
        '
        Me.DataGridViewTextBoxColumn19.HeaderText = "Room"
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        Me.DataGridViewTextBoxColumn19.ReadOnly = True
        Me.DataGridViewTextBoxColumn19.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn19.Width = 230
        '
        'DataGridViewTextBoxColumn21
        '
        Me.DataGridViewTextBoxColumn21.HeaderText = "Event"
        Me.DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
        Me.DataGridViewTextBoxColumn21.ReadOnly = True
        Me.DataGridViewTextBoxColumn21.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn21.Width = 280
        '
        'DataGridViewTextBoxColumn22
        '
        Me.DataGridViewTextBoxColumn22.HeaderText = "Contact Person"
        Me.DataGridViewTextBoxColumn22.Name = "DataGridViewTextBoxColumn22"
        Me.DataGridViewTextBoxColumn22.ReadOnly = True
        Me.DataGridViewTextBoxColumn22.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn22.Width = 230
        '
        'DataGridViewTextBoxColumn23
        '
        Me.DataGridViewTextBoxColumn23.HeaderText = "Administrator"
        Me.DataGridViewTextBoxColumn23.Name = "DataGridViewTextBoxColumn23"
        Me.DataGridViewTextBoxColumn23.ReadOnly = True
        Me.DataGridViewTextBoxColumn23.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn23.Width = 230
        '
        'DataGridViewTextBoxColumn24
        '
        Me.DataGridViewTextBoxColumn24.HeaderText = "Created"
        Me.DataGridViewTextBoxColumn24.Name = "DataGridViewTextBoxColumn24"
        Me.DataGridViewTextBoxColumn24.ReadOnly = True
        Me.DataGridViewTextBoxColumn24.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'DataGridViewTextBoxColumn25
        '
        Me.DataGridViewTextBoxColumn25.HeaderText = "Type"
        Me.DataGridViewTextBoxColumn25.Name = "DataGridViewTextBoxColumn25"
        Me.DataGridViewTextBoxColumn25.ReadOnly = True
        Me.DataGridViewTextBoxColumn25.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn25.Width = 75
        '
        'DataGridViewTextBoxColumn26
        '
        Me.DataGridViewTextBoxColumn26.HeaderText = "Phone"
        Me.DataGridViewTextBoxColumn26.Name = "DataGridViewTextBoxColumn26"
        Me.DataGridViewTextBoxColumn26.ReadOnly = True
        Me.DataGridViewTextBoxColumn26.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn26.Width = 180
        '
        'DataGridViewTextBoxColumn27
        '
        Me.DataGridViewTextBoxColumn27.HeaderText = "Mobile"
        Me.DataGridViewTextBoxColumn27.Name = "DataGridViewTextBoxColumn27"
        Me.DataGridViewTextBoxColumn27.ReadOnly = True
        Me.DataGridViewTextBoxColumn27.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn27.Width = 180
        '
        'DataGridViewTextBoxColumn28
        '
        Me.DataGridViewTextBoxColumn28.HeaderText = "Email"
        Me.DataGridViewTextBoxColumn28.Name = "DataGridViewTextBoxColumn28"
        Me.DataGridViewTextBoxColumn28.ReadOnly = True
        Me.DataGridViewTextBoxColumn28.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn28.Width = 400
        '
        'DataGridViewTextBoxColumn29
        '
        Me.DataGridViewTextBoxColumn29.HeaderText = "Surname"
        Me.DataGridViewTextBoxColumn29.Name = "DataGridViewTextBoxColumn29"
        Me.DataGridViewTextBoxColumn29.ReadOnly = True
        Me.DataGridViewTextBoxColumn29.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn29.Visible = False
        '
        'DataGridViewTextBoxColumn31
        '
        Me.DataGridViewTextBoxColumn31.HeaderText = "Given"
        Me.DataGridViewTextBoxColumn31.Name = "DataGridViewTextBoxColumn31"
        Me.DataGridViewTextBoxColumn31.ReadOnly = True
        Me.DataGridViewTextBoxColumn31.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn31.Visible = False
        '
        'DataGridViewTextBoxColumn32
        '
        Me.DataGridViewTextBoxColumn32.HeaderText = "Booking_Id"
        Me.DataGridViewTextBoxColumn32.Name = "DataGridViewTextBoxColumn32"
        Me.DataGridViewTextBoxColumn32.ReadOnly = True
        Me.DataGridViewTextBoxColumn32.Visible = False
        '
        'DataGridViewTextBoxColumn33
        '
        Me.DataGridViewTextBoxColumn33.HeaderText = "Notes for Reports"
        Me.DataGridViewTextBoxColumn33.Name = "DataGridViewTextBoxColumn33"
        Me.DataGridViewTextBoxColumn33.ReadOnly = True
        Me.DataGridViewTextBoxColumn33.Visible = False
        '
        'Alert_No
        '
        Me.Alert_No.HeaderText = "Alert_No"
        Me.Alert_No.Name = "Alert_No"
        Me.Alert_No.ReadOnly = True
        '
        'Month_backward
        '
        Me.Month_backward.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Month_backward.Image = CType(resources.GetObject("Month_backward.Image"), System.Drawing.Image)
        Me.Month_backward.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Month_backward.Location = New System.Drawing.Point(327, 85)
        Me.Month_backward.Name = "Month_backward"
        Me.Month_backward.Size = New System.Drawing.Size(35, 29)
        Me.Month_backward.TabIndex = 2
        Me.Month_backward.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Month_backward.UseVisualStyleBackColor = True
        '
        'Month_forward
        '
        Me.Month_forward.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Month_forward.Image = CType(resources.GetObject("Month_forward.Image"), System.Drawing.Image)
        Me.Month_forward.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Month_forward.Location = New System.Drawing.Point(532, 85)
        Me.Month_forward.Name = "Month_forward"
        Me.Month_forward.Size = New System.Drawing.Size(35, 29)
        Me.Month_forward.TabIndex = 3
        Me.Month_forward.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Month_forward.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(21, 155)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(128, 475)
        Me.Label14.TabIndex = 745
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(788, 154)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(128, 475)
        Me.Label15.TabIndex = 746
        '
        'Hover_Label
        '
        Me.Hover_Label.AutoSize = True
        Me.Hover_Label.BackColor = System.Drawing.Color.LightYellow
        Me.Hover_Label.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Hover_Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Hover_Label.Location = New System.Drawing.Point(612, 65)
        Me.Hover_Label.Name = "Hover_Label"
        Me.Hover_Label.Size = New System.Drawing.Size(58, 18)
        Me.Hover_Label.TabIndex = 747
        Me.Hover_Label.Text = "Label16"
        Me.Hover_Label.Visible = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tool_Close, Me.ToolStripSeparator5, Me.Tool_Filters, Me.ToolStripSeparator1, Me.Tool_New, Me.Tool_Availability, Me.ToolStripSeparator7, Me.Tool_Help})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(932, 54)
        Me.ToolStrip1.TabIndex = 748
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'Tool_Close
        '
        Me.Tool_Close.AutoSize = False
        Me.Tool_Close.Image = CType(resources.GetObject("Tool_Close.Image"), System.Drawing.Image)
        Me.Tool_Close.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tool_Close.Name = "Tool_Close"
        Me.Tool_Close.Size = New System.Drawing.Size(58, 51)
        Me.Tool_Close.Text = "&Close"
        Me.Tool_Close.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 54)
        '
        'Tool_Filters
        '
        Me.Tool_Filters.AutoSize = False
        Me.Tool_Filters.Image = CType(resources.GetObject("Tool_Filters.Image"), System.Drawing.Image)
        Me.Tool_Filters.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tool_Filters.Name = "Tool_Filters"
        Me.Tool_Filters.Size = New System.Drawing.Size(58, 51)
        Me.Tool_Filters.Text = "&Filters"
        Me.Tool_Filters.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 54)
        '
        'Tool_New
        '
        Me.Tool_New.AutoSize = False
        Me.Tool_New.Image = CType(resources.GetObject("Tool_New.Image"), System.Drawing.Image)
        Me.Tool_New.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tool_New.Name = "Tool_New"
        Me.Tool_New.Size = New System.Drawing.Size(64, 51)
        Me.Tool_New.Text = "&New Book"
        Me.Tool_New.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Tool_Availability
        '
        Me.Tool_Availability.AutoSize = False
        Me.Tool_Availability.Image = CType(resources.GetObject("Tool_Availability.Image"), System.Drawing.Image)
        Me.Tool_Availability.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tool_Availability.Name = "Tool_Availability"
        Me.Tool_Availability.Size = New System.Drawing.Size(64, 51)
        Me.Tool_Availability.Text = "&Availability"
        Me.Tool_Availability.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 54)
        '
        'Tool_Help
        '
        Me.Tool_Help.AutoSize = False
        Me.Tool_Help.Image = CType(resources.GetObject("Tool_Help.Image"), System.Drawing.Image)
        Me.Tool_Help.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tool_Help.Name = "Tool_Help"
        Me.Tool_Help.Size = New System.Drawing.Size(58, 51)
        Me.Tool_Help.Text = "&Help"
        Me.Tool_Help.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'auto_Start
        '
        Me.auto_Start.AutoSize = True
        Me.auto_Start.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.auto_Start.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.auto_Start.Location = New System.Drawing.Point(610, 641)
        Me.auto_Start.Name = "auto_Start"
        Me.auto_Start.Size = New System.Drawing.Size(306, 20)
        Me.auto_Start.TabIndex = 749
        Me.auto_Start.Text = "Show Monthly Display on Pastoral Care Startup"
        Me.auto_Start.UseVisualStyleBackColor = True
        '
        'Venue_Month_Display
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(932, 667)
        Me.Controls.Add(Me.auto_Start)
        Me.Controls.Add(Me.Hover_Label)
        Me.Controls.Add(Me.D7)
        Me.Controls.Add(Me.D6)
        Me.Controls.Add(Me.D5)
        Me.Controls.Add(Me.D4)
        Me.Controls.Add(Me.D3)
        Me.Controls.Add(Me.D2)
        Me.Controls.Add(Me.D1)
        Me.Controls.Add(Me.D42)
        Me.Controls.Add(Me.D41)
        Me.Controls.Add(Me.D40)
        Me.Controls.Add(Me.D39)
        Me.Controls.Add(Me.D38)
        Me.Controls.Add(Me.D37)
        Me.Controls.Add(Me.D36)
        Me.Controls.Add(Me.D35)
        Me.Controls.Add(Me.D34)
        Me.Controls.Add(Me.D33)
        Me.Controls.Add(Me.D32)
        Me.Controls.Add(Me.D31)
        Me.Controls.Add(Me.D30)
        Me.Controls.Add(Me.D29)
        Me.Controls.Add(Me.D28)
        Me.Controls.Add(Me.D27)
        Me.Controls.Add(Me.D26)
        Me.Controls.Add(Me.D25)
        Me.Controls.Add(Me.D24)
        Me.Controls.Add(Me.D23)
        Me.Controls.Add(Me.D22)
        Me.Controls.Add(Me.D21)
        Me.Controls.Add(Me.D20)
        Me.Controls.Add(Me.D19)
        Me.Controls.Add(Me.D18)
        Me.Controls.Add(Me.D17)
        Me.Controls.Add(Me.D16)
        Me.Controls.Add(Me.D15)
        Me.Controls.Add(Me.D14)
        Me.Controls.Add(Me.D13)
        Me.Controls.Add(Me.D12)
        Me.Controls.Add(Me.D11)
        Me.Controls.Add(Me.D10)
        Me.Controls.Add(Me.D9)
        Me.Controls.Add(Me.D8)
        Me.Controls.Add(Me.Data1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Month_forward)
        Me.Controls.Add(Me.Month_backward)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.GroupBox15)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.report_Grid1)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Data42)
        Me.Controls.Add(Me.Data41)
        Me.Controls.Add(Me.Data40)
        Me.Controls.Add(Me.Data39)
        Me.Controls.Add(Me.Data38)
        Me.Controls.Add(Me.Data37)
        Me.Controls.Add(Me.Data36)
        Me.Controls.Add(Me.Data35)
        Me.Controls.Add(Me.Data34)
        Me.Controls.Add(Me.Data33)
        Me.Controls.Add(Me.Data32)
        Me.Controls.Add(Me.Data31)
        Me.Controls.Add(Me.Data30)
        Me.Controls.Add(Me.Data29)
        Me.Controls.Add(Me.Data28)
        Me.Controls.Add(Me.Data27)
        Me.Controls.Add(Me.Data26)
        Me.Controls.Add(Me.Data25)
        Me.Controls.Add(Me.Data24)
        Me.Controls.Add(Me.Data23)
        Me.Controls.Add(Me.Data22)
        Me.Controls.Add(Me.Data21)
        Me.Controls.Add(Me.Data20)
        Me.Controls.Add(Me.Data19)
        Me.Controls.Add(Me.Data18)
        Me.Controls.Add(Me.Data17)
        Me.Controls.Add(Me.Data16)
        Me.Controls.Add(Me.Data15)
        Me.Controls.Add(Me.Data14)
        Me.Controls.Add(Me.Data13)
        Me.Controls.Add(Me.Data12)
        Me.Controls.Add(Me.Data11)
        Me.Controls.Add(Me.Data10)
        Me.Controls.Add(Me.Data9)
        Me.Controls.Add(Me.Data8)
        Me.Controls.Add(Me.Data7)
        Me.Controls.Add(Me.Data6)
        Me.Controls.Add(Me.Data5)
        Me.Controls.Add(Me.Data4)
        Me.Controls.Add(Me.Data3)
        Me.Controls.Add(Me.Data2)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.GroupBox14)
        Me.Controls.Add(Me.GroupBox13)
        Me.Controls.Add(Me.GroupBox12)
        Me.Controls.Add(Me.GroupBox11)
        Me.Controls.Add(Me.GroupBox10)
        Me.Controls.Add(Me.GroupBox9)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Venue_Project)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Chosen_Date_From)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label15)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Venue_Month_Display"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "291"
        Me.Text = "Venue Booking Monthly Display"
        CType(Me.report_Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
