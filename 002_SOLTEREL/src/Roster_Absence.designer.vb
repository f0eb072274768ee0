<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Roster_Absence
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Roster_Absence))
        Me.people_avail = New System.Windows.Forms.ListBox()
        Me.Avail_Duties = New System.Windows.Forms.ListBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Availability_panel = New System.Windows.Forms.Panel()
        Me.absence_label = New System.Windows.Forms.Label()
        Me.Absence2_panel = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.every_day = New System.Windows.Forms.ComboBox()
        Me.Absence1_panel = New System.Windows.Forms.Panel()
        Me.every_start = New System.Windows.Forms.DateTimePicker()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.every_Sunday = New System.Windows.Forms.CheckBox()
        Me.every_Wednesday = New System.Windows.Forms.CheckBox()
        Me.every_Saturday = New System.Windows.Forms.CheckBox()
        Me.every_Friday = New System.Windows.Forms.CheckBox()
        Me.every_Thursday = New System.Windows.Forms.CheckBox()
        Me.every_Tuesday = New System.Windows.Forms.CheckBox()
        Me.every_monday = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.every_week = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ab5 = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ab4 = New System.Windows.Forms.CheckBox()
        Me.ab3 = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ab2 = New System.Windows.Forms.CheckBox()
        Me.btn_Single = New System.Windows.Forms.Button()
        Me.ab1 = New System.Windows.Forms.CheckBox()
        Me.avail_day = New System.Windows.Forms.ComboBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton_Close = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_Copy = New System.Windows.Forms.ToolStripButton()
        Me.btn_review = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Help = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.Project = New System.Windows.Forms.ToolStripComboBox()
        Me.Focus_object = New System.Windows.Forms.TextBox()
        Me.Availability_panel.SuspendLayout()
        Me.Absence2_panel.SuspendLayout()
        Me.Absence1_panel.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'people_avail
        '
        Me.people_avail.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.people_avail.FormattingEnabled = True
        Me.people_avail.ItemHeight = 16
        Me.people_avail.Location = New System.Drawing.Point(250, 82)
        Me.people_avail.Name = "people_avail"
        Me.people_avail.Size = New System.Drawing.Size(240, 452)
        Me.people_avail.TabIndex = 1
        '
        'Avail_Duties
        '
        Me.Avail_Duties.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Avail_Duties.FormattingEnabled = True
        Me.Avail_Duties.ItemHeight = 16
        Me.Avail_Duties.Location = New System.Drawing.Point(6, 82)
        Me.Avail_Duties.Name = "Avail_Duties"
        Me.Avail_Duties.Size = New System.Drawing.Size(229, 452)
        Me.Avail_Duties.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(247, 63)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(155, 16)
        Me.Label4.TabIndex = 88
        Me.Label4.Text = "Available Duty Members"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(3, 63)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 16)
        Me.Label3.TabIndex = 87
        Me.Label3.Text = "Duty"
        '
        'Availability_panel
        '
        Me.Availability_panel.Controls.Add(Me.absence_label)
        Me.Availability_panel.Controls.Add(Me.Absence2_panel)
        Me.Availability_panel.Controls.Add(Me.Absence1_panel)
        Me.Availability_panel.Controls.Add(Me.every_week)
        Me.Availability_panel.Controls.Add(Me.Label5)
        Me.Availability_panel.Controls.Add(Me.GroupBox2)
        Me.Availability_panel.Controls.Add(Me.ab5)
        Me.Availability_panel.Controls.Add(Me.Label2)
        Me.Availability_panel.Controls.Add(Me.Label9)
        Me.Availability_panel.Controls.Add(Me.GroupBox1)
        Me.Availability_panel.Controls.Add(Me.ab4)
        Me.Availability_panel.Controls.Add(Me.ab3)
        Me.Availability_panel.Controls.Add(Me.Label1)
        Me.Availability_panel.Controls.Add(Me.ab2)
        Me.Availability_panel.Controls.Add(Me.btn_Single)
        Me.Availability_panel.Controls.Add(Me.ab1)
        Me.Availability_panel.Controls.Add(Me.avail_day)
        Me.Availability_panel.Enabled = False
        Me.Availability_panel.Location = New System.Drawing.Point(496, 78)
        Me.Availability_panel.Name = "Availability_panel"
        Me.Availability_panel.Size = New System.Drawing.Size(420, 367)
        Me.Availability_panel.TabIndex = 91
        '
        'absence_label
        '
        Me.absence_label.AutoSize = True
        Me.absence_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.absence_label.ForeColor = System.Drawing.Color.Navy
        Me.absence_label.Location = New System.Drawing.Point(258, 20)
        Me.absence_label.Name = "absence_label"
        Me.absence_label.Size = New System.Drawing.Size(93, 16)
        Me.absence_label.TabIndex = 111
        Me.absence_label.Text = "Absence Exist"
        Me.absence_label.Visible = False
        '
        'Absence2_panel
        '
        Me.Absence2_panel.Controls.Add(Me.Label6)
        Me.Absence2_panel.Controls.Add(Me.every_day)
        Me.Absence2_panel.Enabled = False
        Me.Absence2_panel.Location = New System.Drawing.Point(250, 162)
        Me.Absence2_panel.Name = "Absence2_panel"
        Me.Absence2_panel.Size = New System.Drawing.Size(151, 35)
        Me.Absence2_panel.TabIndex = 110
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(0, 7)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(28, 16)
        Me.Label6.TabIndex = 98
        Me.Label6.Text = "For"
        '
        'every_day
        '
        Me.every_day.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.every_day.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.every_day.FormattingEnabled = True
        Me.every_day.Location = New System.Drawing.Point(34, 4)
        Me.every_day.Name = "every_day"
        Me.every_day.Size = New System.Drawing.Size(110, 24)
        Me.every_day.TabIndex = 10
        '
        'Absence1_panel
        '
        Me.Absence1_panel.Controls.Add(Me.every_start)
        Me.Absence1_panel.Controls.Add(Me.Label8)
        Me.Absence1_panel.Controls.Add(Me.every_Sunday)
        Me.Absence1_panel.Controls.Add(Me.every_Wednesday)
        Me.Absence1_panel.Controls.Add(Me.every_Saturday)
        Me.Absence1_panel.Controls.Add(Me.every_Friday)
        Me.Absence1_panel.Controls.Add(Me.every_Thursday)
        Me.Absence1_panel.Controls.Add(Me.every_Tuesday)
        Me.Absence1_panel.Controls.Add(Me.every_monday)
        Me.Absence1_panel.Controls.Add(Me.Label7)
        Me.Absence1_panel.Enabled = False
        Me.Absence1_panel.Location = New System.Drawing.Point(121, 198)
        Me.Absence1_panel.Name = "Absence1_panel"
        Me.Absence1_panel.Size = New System.Drawing.Size(307, 169)
        Me.Absence1_panel.TabIndex = 109
        '
        'every_start
        '
        Me.every_start.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.every_start.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.every_start.Location = New System.Drawing.Point(15, 132)
        Me.every_start.Name = "every_start"
        Me.every_start.Size = New System.Drawing.Size(233, 22)
        Me.every_start.TabIndex = 18
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(14, 113)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(87, 16)
        Me.Label8.TabIndex = 107
        Me.Label8.Text = "Starting From"
        '
        'every_Sunday
        '
        Me.every_Sunday.AutoSize = True
        Me.every_Sunday.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.every_Sunday.Location = New System.Drawing.Point(16, 81)
        Me.every_Sunday.Name = "every_Sunday"
        Me.every_Sunday.Size = New System.Drawing.Size(73, 20)
        Me.every_Sunday.TabIndex = 17
        Me.every_Sunday.Text = "Sunday"
        Me.every_Sunday.UseVisualStyleBackColor = True
        '
        'every_Wednesday
        '
        Me.every_Wednesday.AutoSize = True
        Me.every_Wednesday.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.every_Wednesday.Location = New System.Drawing.Point(194, 29)
        Me.every_Wednesday.Name = "every_Wednesday"
        Me.every_Wednesday.Size = New System.Drawing.Size(101, 20)
        Me.every_Wednesday.TabIndex = 13
        Me.every_Wednesday.Text = "Wednesday"
        Me.every_Wednesday.UseVisualStyleBackColor = True
        '
        'every_Saturday
        '
        Me.every_Saturday.AutoSize = True
        Me.every_Saturday.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.every_Saturday.Location = New System.Drawing.Point(194, 55)
        Me.every_Saturday.Name = "every_Saturday"
        Me.every_Saturday.Size = New System.Drawing.Size(81, 20)
        Me.every_Saturday.TabIndex = 16
        Me.every_Saturday.Text = "Saturday"
        Me.every_Saturday.UseVisualStyleBackColor = True
        '
        'every_Friday
        '
        Me.every_Friday.AutoSize = True
        Me.every_Friday.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.every_Friday.Location = New System.Drawing.Point(107, 55)
        Me.every_Friday.Name = "every_Friday"
        Me.every_Friday.Size = New System.Drawing.Size(65, 20)
        Me.every_Friday.TabIndex = 15
        Me.every_Friday.Text = "Friday"
        Me.every_Friday.UseVisualStyleBackColor = True
        '
        'every_Thursday
        '
        Me.every_Thursday.AutoSize = True
        Me.every_Thursday.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.every_Thursday.Location = New System.Drawing.Point(16, 55)
        Me.every_Thursday.Name = "every_Thursday"
        Me.every_Thursday.Size = New System.Drawing.Size(84, 20)
        Me.every_Thursday.TabIndex = 14
        Me.every_Thursday.Text = "Thursday"
        Me.every_Thursday.UseVisualStyleBackColor = True
        '
        'every_Tuesday
        '
        Me.every_Tuesday.AutoSize = True
        Me.every_Tuesday.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.every_Tuesday.Location = New System.Drawing.Point(107, 29)
        Me.every_Tuesday.Name = "every_Tuesday"
        Me.every_Tuesday.Size = New System.Drawing.Size(81, 20)
        Me.every_Tuesday.TabIndex = 12
        Me.every_Tuesday.Text = "Tuesday"
        Me.every_Tuesday.UseVisualStyleBackColor = True
        '
        'every_monday
        '
        Me.every_monday.AutoSize = True
        Me.every_monday.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.every_monday.Location = New System.Drawing.Point(16, 29)
        Me.every_monday.Name = "every_monday"
        Me.every_monday.Size = New System.Drawing.Size(76, 20)
        Me.every_monday.TabIndex = 11
        Me.every_monday.Text = "Monday"
        Me.every_monday.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(12, 6)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(145, 16)
        Me.Label7.TabIndex = 99
        Me.Label7.Text = "This person is away on"
        '
        'every_week
        '
        Me.every_week.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.every_week.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.every_week.FormattingEnabled = True
        Me.every_week.Location = New System.Drawing.Point(135, 166)
        Me.every_week.Name = "every_week"
        Me.every_week.Size = New System.Drawing.Size(110, 24)
        Me.every_week.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(41, 169)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(88, 16)
        Me.Label5.TabIndex = 95
        Me.Label5.Text = "Absent Every"
        '
        'GroupBox2
        '
        Me.GroupBox2.Location = New System.Drawing.Point(19, 146)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(384, 3)
        Me.GroupBox2.TabIndex = 94
        Me.GroupBox2.TabStop = False
        '
        'ab5
        '
        Me.ab5.AutoSize = True
        Me.ab5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ab5.Location = New System.Drawing.Point(346, 82)
        Me.ab5.Name = "ab5"
        Me.ab5.Size = New System.Drawing.Size(44, 20)
        Me.ab5.TabIndex = 7
        Me.ab5.Text = "5th"
        Me.ab5.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(16, 83)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(113, 16)
        Me.Label2.TabIndex = 93
        Me.Label2.Text = "Regular Absence"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(253, 111)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(98, 19)
        Me.Label9.TabIndex = 89
        Me.Label9.Text = "of Every Month"
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(19, 62)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(384, 3)
        Me.GroupBox1.TabIndex = 92
        Me.GroupBox1.TabStop = False
        '
        'ab4
        '
        Me.ab4.AutoSize = True
        Me.ab4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ab4.Location = New System.Drawing.Point(292, 82)
        Me.ab4.Name = "ab4"
        Me.ab4.Size = New System.Drawing.Size(44, 20)
        Me.ab4.TabIndex = 6
        Me.ab4.Text = "4th"
        Me.ab4.UseVisualStyleBackColor = True
        '
        'ab3
        '
        Me.ab3.AutoSize = True
        Me.ab3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ab3.Location = New System.Drawing.Point(240, 82)
        Me.ab3.Name = "ab3"
        Me.ab3.Size = New System.Drawing.Size(46, 20)
        Me.ab3.TabIndex = 5
        Me.ab3.Text = "3rd"
        Me.ab3.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(26, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(103, 16)
        Me.Label1.TabIndex = 88
        Me.Label1.Text = "Single Absence"
        '
        'ab2
        '
        Me.ab2.AutoSize = True
        Me.ab2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ab2.Location = New System.Drawing.Point(185, 82)
        Me.ab2.Name = "ab2"
        Me.ab2.Size = New System.Drawing.Size(49, 20)
        Me.ab2.TabIndex = 4
        Me.ab2.Text = "2nd"
        Me.ab2.UseVisualStyleBackColor = True
        '
        'btn_Single
        '
        Me.btn_Single.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Single.Image = CType(resources.GetObject("btn_Single.Image"), System.Drawing.Image)
        Me.btn_Single.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Single.Location = New System.Drawing.Point(135, 7)
        Me.btn_Single.Name = "btn_Single"
        Me.btn_Single.Size = New System.Drawing.Size(110, 43)
        Me.btn_Single.TabIndex = 2
        Me.btn_Single.Text = "Add/View"
        Me.btn_Single.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Single.UseVisualStyleBackColor = True
        '
        'ab1
        '
        Me.ab1.AutoSize = True
        Me.ab1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ab1.Location = New System.Drawing.Point(135, 82)
        Me.ab1.Name = "ab1"
        Me.ab1.Size = New System.Drawing.Size(44, 20)
        Me.ab1.TabIndex = 3
        Me.ab1.Text = "1st"
        Me.ab1.UseVisualStyleBackColor = True
        '
        'avail_day
        '
        Me.avail_day.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.avail_day.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.avail_day.FormattingEnabled = True
        Me.avail_day.Location = New System.Drawing.Point(134, 108)
        Me.avail_day.Name = "avail_day"
        Me.avail_day.Size = New System.Drawing.Size(111, 24)
        Me.avail_day.TabIndex = 8
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton_Close, Me.ToolStripSeparator5, Me.btn_Copy, Me.btn_review, Me.ToolStripSeparator3, Me.ToolStripButton_Help, Me.ToolStripLabel2, Me.ToolStripLabel1, Me.Project})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(922, 54)
        Me.ToolStrip1.TabIndex = 319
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
        'btn_Copy
        '
        Me.btn_Copy.AutoSize = False
        Me.btn_Copy.Enabled = False
        Me.btn_Copy.Image = CType(resources.GetObject("btn_Copy.Image"), System.Drawing.Image)
        Me.btn_Copy.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_Copy.Name = "btn_Copy"
        Me.btn_Copy.Size = New System.Drawing.Size(58, 51)
        Me.btn_Copy.Text = "Co&py"
        Me.btn_Copy.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btn_review
        '
        Me.btn_review.AutoSize = False
        Me.btn_review.Enabled = False
        Me.btn_review.Image = CType(resources.GetObject("btn_review.Image"), System.Drawing.Image)
        Me.btn_review.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_review.Name = "btn_review"
        Me.btn_review.Size = New System.Drawing.Size(58, 51)
        Me.btn_review.Text = "&Review"
        Me.btn_review.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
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
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.AutoSize = False
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(44, 51)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(50, 51)
        Me.ToolStripLabel1.Text = "Event"
        '
        'Project
        '
        Me.Project.AutoSize = False
        Me.Project.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Project.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Project.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Project.Name = "Project"
        Me.Project.Size = New System.Drawing.Size(240, 24)
        '
        'Focus_object
        '
        Me.Focus_object.Location = New System.Drawing.Point(344, 462)
        Me.Focus_object.Name = "Focus_object"
        Me.Focus_object.Size = New System.Drawing.Size(124, 20)
        Me.Focus_object.TabIndex = 320
        '
        'Roster_Absence
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(922, 543)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Availability_panel)
        Me.Controls.Add(Me.people_avail)
        Me.Controls.Add(Me.Avail_Duties)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Focus_object)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Roster_Absence"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "159"
        Me.Text = "Roster Absences"
        Me.Availability_panel.ResumeLayout(False)
        Me.Availability_panel.PerformLayout()
        Me.Absence2_panel.ResumeLayout(False)
        Me.Absence2_panel.PerformLayout()
        Me.Absence1_panel.ResumeLayout(False)
        Me.Absence1_panel.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents people_avail As System.Windows.Forms.ListBox
    Friend WithEvents Avail_Duties As System.Windows.Forms.ListBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Availability_panel As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btn_Single As System.Windows.Forms.Button
    Friend WithEvents ab5 As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ab4 As System.Windows.Forms.CheckBox
    Friend WithEvents ab3 As System.Windows.Forms.CheckBox
    Friend WithEvents ab2 As System.Windows.Forms.CheckBox
    Friend WithEvents ab1 As System.Windows.Forms.CheckBox
    Friend WithEvents avail_day As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents every_Sunday As System.Windows.Forms.CheckBox
    Friend WithEvents every_Saturday As System.Windows.Forms.CheckBox
    Friend WithEvents every_Friday As System.Windows.Forms.CheckBox
    Friend WithEvents every_Thursday As System.Windows.Forms.CheckBox
    Friend WithEvents every_Wednesday As System.Windows.Forms.CheckBox
    Friend WithEvents every_Tuesday As System.Windows.Forms.CheckBox
    Friend WithEvents every_monday As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents every_day As System.Windows.Forms.ComboBox
    Friend WithEvents every_week As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents every_start As System.Windows.Forms.DateTimePicker
    Friend WithEvents Absence2_panel As System.Windows.Forms.Panel
    Friend WithEvents Absence1_panel As System.Windows.Forms.Panel
    Friend WithEvents absence_label As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton_Close As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_Copy As System.Windows.Forms.ToolStripButton
    Friend WithEvents btn_review As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_Help As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Project As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents Focus_object As System.Windows.Forms.TextBox
End Class
