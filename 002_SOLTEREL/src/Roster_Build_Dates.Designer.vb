<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Roster_Build_Dates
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Roster_Build_Dates))
        Me.btn_Build = New System.Windows.Forms.Button()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.btn_Help = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ab4 = New System.Windows.Forms.CheckBox()
        Me.ab3 = New System.Windows.Forms.CheckBox()
        Me.ab2 = New System.Windows.Forms.CheckBox()
        Me.ab1 = New System.Windows.Forms.CheckBox()
        Me.ab5 = New System.Windows.Forms.CheckBox()
        Me.avail_day = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.separator = New System.Windows.Forms.NumericUpDown()
        Me.date_2 = New System.Windows.Forms.RadioButton()
        Me.date_1 = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.roster_date_end = New System.Windows.Forms.DateTimePicker()
        Me.roster_date_Start = New System.Windows.Forms.DateTimePicker()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.Date_to_make = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.MonthView1 = New System.Windows.Forms.MonthCalendar()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.rn5 = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.rn4 = New System.Windows.Forms.CheckBox()
        Me.rn2 = New System.Windows.Forms.CheckBox()
        Me.rn1 = New System.Windows.Forms.CheckBox()
        Me.rn3 = New System.Windows.Forms.CheckBox()
        Me.range_day = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.range2 = New System.Windows.Forms.RadioButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Separator2 = New System.Windows.Forms.NumericUpDown()
        Me.range1 = New System.Windows.Forms.RadioButton()
        Me.date_finished = New System.Windows.Forms.ComboBox()
        Me.date_started = New System.Windows.Forms.ComboBox()
        Me.Date_Replace = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Project = New System.Windows.Forms.CheckedListBox()
        Me.TabControl1.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.separator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage6.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.Separator2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btn_Build
        '
        Me.btn_Build.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Build.Image = CType(resources.GetObject("btn_Build.Image"), System.Drawing.Image)
        Me.btn_Build.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Build.Location = New System.Drawing.Point(629, 275)
        Me.btn_Build.Name = "btn_Build"
        Me.btn_Build.Size = New System.Drawing.Size(110, 43)
        Me.btn_Build.TabIndex = 26
        Me.btn_Build.Text = "Build"
        Me.btn_Build.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Build.UseVisualStyleBackColor = True
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(745, 275)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 25
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'btn_Help
        '
        Me.btn_Help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Help.Image = CType(resources.GetObject("btn_Help.Image"), System.Drawing.Image)
        Me.btn_Help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Help.Location = New System.Drawing.Point(513, 275)
        Me.btn_Help.Name = "btn_Help"
        Me.btn_Help.Size = New System.Drawing.Size(110, 43)
        Me.btn_Help.TabIndex = 27
        Me.btn_Help.Text = "&Help"
        Me.btn_Help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Help.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.ItemSize = New System.Drawing.Size(170, 25)
        Me.TabControl1.Location = New System.Drawing.Point(267, 13)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(591, 257)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl1.TabIndex = 176
        '
        'TabPage8
        '
        Me.TabPage8.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage8.Controls.Add(Me.Panel1)
        Me.TabPage8.Controls.Add(Me.Label2)
        Me.TabPage8.Controls.Add(Me.separator)
        Me.TabPage8.Controls.Add(Me.date_2)
        Me.TabPage8.Controls.Add(Me.date_1)
        Me.TabPage8.Controls.Add(Me.Label1)
        Me.TabPage8.Controls.Add(Me.roster_date_end)
        Me.TabPage8.Controls.Add(Me.roster_date_Start)
        Me.TabPage8.Location = New System.Drawing.Point(4, 29)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(583, 224)
        Me.TabPage8.TabIndex = 3
        Me.TabPage8.Text = "Build a Date Range"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.ab4)
        Me.Panel1.Controls.Add(Me.ab3)
        Me.Panel1.Controls.Add(Me.ab2)
        Me.Panel1.Controls.Add(Me.ab1)
        Me.Panel1.Controls.Add(Me.ab5)
        Me.Panel1.Controls.Add(Me.avail_day)
        Me.Panel1.Enabled = False
        Me.Panel1.Location = New System.Drawing.Point(299, 127)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(276, 86)
        Me.Panel1.TabIndex = 198
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(140, 43)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(98, 19)
        Me.Label9.TabIndex = 193
        Me.Label9.Text = "of Every Month"
        '
        'ab4
        '
        Me.ab4.AutoSize = True
        Me.ab4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ab4.Location = New System.Drawing.Point(179, 14)
        Me.ab4.Name = "ab4"
        Me.ab4.Size = New System.Drawing.Size(44, 20)
        Me.ab4.TabIndex = 9
        Me.ab4.Text = "4th"
        Me.ab4.UseVisualStyleBackColor = True
        '
        'ab3
        '
        Me.ab3.AutoSize = True
        Me.ab3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ab3.Location = New System.Drawing.Point(127, 14)
        Me.ab3.Name = "ab3"
        Me.ab3.Size = New System.Drawing.Size(46, 20)
        Me.ab3.TabIndex = 8
        Me.ab3.Text = "3rd"
        Me.ab3.UseVisualStyleBackColor = True
        '
        'ab2
        '
        Me.ab2.AutoSize = True
        Me.ab2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ab2.Location = New System.Drawing.Point(72, 14)
        Me.ab2.Name = "ab2"
        Me.ab2.Size = New System.Drawing.Size(49, 20)
        Me.ab2.TabIndex = 7
        Me.ab2.Text = "2nd"
        Me.ab2.UseVisualStyleBackColor = True
        '
        'ab1
        '
        Me.ab1.AutoSize = True
        Me.ab1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ab1.Location = New System.Drawing.Point(22, 14)
        Me.ab1.Name = "ab1"
        Me.ab1.Size = New System.Drawing.Size(44, 20)
        Me.ab1.TabIndex = 6
        Me.ab1.Text = "1st"
        Me.ab1.UseVisualStyleBackColor = True
        '
        'ab5
        '
        Me.ab5.AutoSize = True
        Me.ab5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ab5.Location = New System.Drawing.Point(229, 14)
        Me.ab5.Name = "ab5"
        Me.ab5.Size = New System.Drawing.Size(44, 20)
        Me.ab5.TabIndex = 10
        Me.ab5.Text = "5th"
        Me.ab5.UseVisualStyleBackColor = True
        '
        'avail_day
        '
        Me.avail_day.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.avail_day.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.avail_day.FormattingEnabled = True
        Me.avail_day.Location = New System.Drawing.Point(21, 40)
        Me.avail_day.Name = "avail_day"
        Me.avail_day.Size = New System.Drawing.Size(111, 24)
        Me.avail_day.TabIndex = 11
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Enabled = False
        Me.Label2.Location = New System.Drawing.Point(379, 84)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 16)
        Me.Label2.TabIndex = 197
        Me.Label2.Text = "Days"
        '
        'separator
        '
        Me.separator.Enabled = False
        Me.separator.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.separator.Location = New System.Drawing.Point(319, 79)
        Me.separator.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.separator.Name = "separator"
        Me.separator.Size = New System.Drawing.Size(54, 26)
        Me.separator.TabIndex = 4
        Me.separator.Value = New Decimal(New Integer() {7, 0, 0, 0})
        '
        'date_2
        '
        Me.date_2.AutoSize = True
        Me.date_2.Location = New System.Drawing.Point(96, 136)
        Me.date_2.Name = "date_2"
        Me.date_2.Size = New System.Drawing.Size(170, 20)
        Me.date_2.TabIndex = 5
        Me.date_2.Text = "Build by Regular Pattern"
        Me.date_2.UseVisualStyleBackColor = True
        '
        'date_1
        '
        Me.date_1.AutoSize = True
        Me.date_1.Checked = True
        Me.date_1.Location = New System.Drawing.Point(96, 82)
        Me.date_1.Name = "date_1"
        Me.date_1.Size = New System.Drawing.Size(171, 20)
        Me.date_1.TabIndex = 3
        Me.date_1.TabStop = True
        Me.date_1.Text = "Build by Day Separation"
        Me.date_1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(276, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 18)
        Me.Label1.TabIndex = 186
        Me.Label1.Text = "To"
        '
        'roster_date_end
        '
        Me.roster_date_end.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.roster_date_end.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.roster_date_end.Location = New System.Drawing.Point(318, 30)
        Me.roster_date_end.Name = "roster_date_end"
        Me.roster_date_end.Size = New System.Drawing.Size(233, 22)
        Me.roster_date_end.TabIndex = 2
        '
        'roster_date_Start
        '
        Me.roster_date_Start.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.roster_date_Start.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.roster_date_Start.Location = New System.Drawing.Point(33, 30)
        Me.roster_date_Start.Name = "roster_date_Start"
        Me.roster_date_Start.Size = New System.Drawing.Size(233, 22)
        Me.roster_date_Start.TabIndex = 1
        '
        'TabPage6
        '
        Me.TabPage6.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage6.Controls.Add(Me.Date_to_make)
        Me.TabPage6.Controls.Add(Me.Label4)
        Me.TabPage6.Controls.Add(Me.MonthView1)
        Me.TabPage6.Location = New System.Drawing.Point(4, 29)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(583, 224)
        Me.TabPage6.TabIndex = 1
        Me.TabPage6.Text = "Build a Single Date"
        '
        'Date_to_make
        '
        Me.Date_to_make.Location = New System.Drawing.Point(426, 99)
        Me.Date_to_make.Name = "Date_to_make"
        Me.Date_to_make.Size = New System.Drawing.Size(137, 16)
        Me.Date_to_make.TabIndex = 2
        Me.Date_to_make.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(426, 72)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(137, 16)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Chosen Date to Make"
        '
        'MonthView1
        '
        Me.MonthView1.Location = New System.Drawing.Point(176, 34)
        Me.MonthView1.Name = "MonthView1"
        Me.MonthView1.TabIndex = 12
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.Panel2)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.range2)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.Separator2)
        Me.TabPage1.Controls.Add(Me.range1)
        Me.TabPage1.Controls.Add(Me.date_finished)
        Me.TabPage1.Controls.Add(Me.date_started)
        Me.TabPage1.Controls.Add(Me.Date_Replace)
        Me.TabPage1.Location = New System.Drawing.Point(4, 29)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(583, 224)
        Me.TabPage1.TabIndex = 4
        Me.TabPage1.Text = "Replace a Date Range"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.rn5)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.rn4)
        Me.Panel2.Controls.Add(Me.rn2)
        Me.Panel2.Controls.Add(Me.rn1)
        Me.Panel2.Controls.Add(Me.rn3)
        Me.Panel2.Controls.Add(Me.range_day)
        Me.Panel2.Enabled = False
        Me.Panel2.Location = New System.Drawing.Point(351, 113)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(229, 99)
        Me.Panel2.TabIndex = 331
        '
        'rn5
        '
        Me.rn5.AutoSize = True
        Me.rn5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rn5.Location = New System.Drawing.Point(57, 34)
        Me.rn5.Name = "rn5"
        Me.rn5.Size = New System.Drawing.Size(44, 20)
        Me.rn5.TabIndex = 23
        Me.rn5.Text = "5th"
        Me.rn5.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(124, 71)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(98, 19)
        Me.Label6.TabIndex = 326
        Me.Label6.Text = "of Every Month"
        '
        'rn4
        '
        Me.rn4.AutoSize = True
        Me.rn4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rn4.Location = New System.Drawing.Point(7, 34)
        Me.rn4.Name = "rn4"
        Me.rn4.Size = New System.Drawing.Size(44, 20)
        Me.rn4.TabIndex = 22
        Me.rn4.Text = "4th"
        Me.rn4.UseVisualStyleBackColor = True
        '
        'rn2
        '
        Me.rn2.AutoSize = True
        Me.rn2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rn2.Location = New System.Drawing.Point(57, 8)
        Me.rn2.Name = "rn2"
        Me.rn2.Size = New System.Drawing.Size(49, 20)
        Me.rn2.TabIndex = 20
        Me.rn2.Text = "2nd"
        Me.rn2.UseVisualStyleBackColor = True
        '
        'rn1
        '
        Me.rn1.AutoSize = True
        Me.rn1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rn1.Location = New System.Drawing.Point(7, 8)
        Me.rn1.Name = "rn1"
        Me.rn1.Size = New System.Drawing.Size(44, 20)
        Me.rn1.TabIndex = 19
        Me.rn1.Text = "1st"
        Me.rn1.UseVisualStyleBackColor = True
        '
        'rn3
        '
        Me.rn3.AutoSize = True
        Me.rn3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rn3.Location = New System.Drawing.Point(108, 8)
        Me.rn3.Name = "rn3"
        Me.rn3.Size = New System.Drawing.Size(46, 20)
        Me.rn3.TabIndex = 21
        Me.rn3.Text = "3rd"
        Me.rn3.UseVisualStyleBackColor = True
        '
        'range_day
        '
        Me.range_day.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.range_day.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.range_day.FormattingEnabled = True
        Me.range_day.Location = New System.Drawing.Point(7, 69)
        Me.range_day.Name = "range_day"
        Me.range_day.Size = New System.Drawing.Size(111, 24)
        Me.range_day.TabIndex = 24
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(169, 15)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(233, 18)
        Me.Label10.TabIndex = 330
        Me.Label10.Text = "Replace with"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(14, 73)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(116, 18)
        Me.Label8.TabIndex = 329
        Me.Label8.Text = "Finish Build Date"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(14, 15)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(129, 18)
        Me.Label7.TabIndex = 328
        Me.Label7.Text = "Start Build Date"
        '
        'range2
        '
        Me.range2.AutoSize = True
        Me.range2.Location = New System.Drawing.Point(172, 113)
        Me.range2.Name = "range2"
        Me.range2.Size = New System.Drawing.Size(170, 20)
        Me.range2.TabIndex = 18
        Me.range2.Text = "Build by Regular Pattern"
        Me.range2.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Enabled = False
        Me.Label5.Location = New System.Drawing.Point(423, 77)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(40, 16)
        Me.Label5.TabIndex = 319
        Me.Label5.Text = "Days"
        '
        'Separator2
        '
        Me.Separator2.Enabled = False
        Me.Separator2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Separator2.Location = New System.Drawing.Point(356, 73)
        Me.Separator2.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Separator2.Name = "Separator2"
        Me.Separator2.Size = New System.Drawing.Size(54, 26)
        Me.Separator2.TabIndex = 17
        Me.Separator2.Value = New Decimal(New Integer() {7, 0, 0, 0})
        '
        'range1
        '
        Me.range1.AutoSize = True
        Me.range1.Checked = True
        Me.range1.Location = New System.Drawing.Point(172, 75)
        Me.range1.Name = "range1"
        Me.range1.Size = New System.Drawing.Size(171, 20)
        Me.range1.TabIndex = 16
        Me.range1.TabStop = True
        Me.range1.Text = "Build by Day Separation"
        Me.range1.UseVisualStyleBackColor = True
        '
        'date_finished
        '
        Me.date_finished.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.date_finished.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.date_finished.FormattingEnabled = True
        Me.date_finished.Location = New System.Drawing.Point(17, 94)
        Me.date_finished.Name = "date_finished"
        Me.date_finished.Size = New System.Drawing.Size(113, 24)
        Me.date_finished.TabIndex = 15
        '
        'date_started
        '
        Me.date_started.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.date_started.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.date_started.FormattingEnabled = True
        Me.date_started.Location = New System.Drawing.Point(17, 36)
        Me.date_started.Name = "date_started"
        Me.date_started.Size = New System.Drawing.Size(113, 24)
        Me.date_started.TabIndex = 13
        '
        'Date_Replace
        '
        Me.Date_Replace.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_Replace.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_Replace.Location = New System.Drawing.Point(172, 36)
        Me.Date_Replace.Name = "Date_Replace"
        Me.Date_Replace.Size = New System.Drawing.Size(238, 22)
        Me.Date_Replace.TabIndex = 14
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(9, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(95, 18)
        Me.Label3.TabIndex = 185
        Me.Label3.Text = "Event"
        '
        'Project
        '
        Me.Project.CheckOnClick = True
        Me.Project.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Project.FormattingEnabled = True
        Me.Project.Location = New System.Drawing.Point(12, 41)
        Me.Project.Name = "Project"
        Me.Project.Size = New System.Drawing.Size(249, 225)
        Me.Project.TabIndex = 0
        '
        'Roster_Build_Dates
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(867, 324)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Project)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.btn_Build)
        Me.Controls.Add(Me.Btn_Close)
        Me.Controls.Add(Me.btn_Help)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Roster_Build_Dates"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "169"
        Me.Text = "Build Dates"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.separator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.Separator2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btn_Build As System.Windows.Forms.Button
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
    Friend WithEvents btn_Help As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Project As System.Windows.Forms.CheckedListBox
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents roster_date_end As System.Windows.Forms.DateTimePicker
    Friend WithEvents roster_date_Start As System.Windows.Forms.DateTimePicker
    Friend WithEvents date_2 As System.Windows.Forms.RadioButton
    Friend WithEvents date_1 As System.Windows.Forms.RadioButton
    Friend WithEvents ab5 As System.Windows.Forms.CheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ab4 As System.Windows.Forms.CheckBox
    Friend WithEvents ab3 As System.Windows.Forms.CheckBox
    Friend WithEvents ab2 As System.Windows.Forms.CheckBox
    Friend WithEvents ab1 As System.Windows.Forms.CheckBox
    Friend WithEvents avail_day As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents separator As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents MonthView1 As System.Windows.Forms.MonthCalendar
    Friend WithEvents Date_Replace As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents range2 As System.Windows.Forms.RadioButton
    Friend WithEvents rn5 As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents rn4 As System.Windows.Forms.CheckBox
    Friend WithEvents rn3 As System.Windows.Forms.CheckBox
    Friend WithEvents rn2 As System.Windows.Forms.CheckBox
    Friend WithEvents rn1 As System.Windows.Forms.CheckBox
    Friend WithEvents range_day As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Separator2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents range1 As System.Windows.Forms.RadioButton
    Friend WithEvents date_finished As System.Windows.Forms.ComboBox
    Friend WithEvents date_started As System.Windows.Forms.ComboBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Date_to_make As System.Windows.Forms.Label
End Class
