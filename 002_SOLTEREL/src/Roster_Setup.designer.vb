<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Roster_Setup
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Roster_Setup))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Btn_Delete = New System.Windows.Forms.Button()
        Me.btn_down = New System.Windows.Forms.Button()
        Me.btn_up = New System.Windows.Forms.Button()
        Me.Btn_help = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Roster_In = New System.Windows.Forms.TextBox()
        Me.Roster_Project = New System.Windows.Forms.ListBox()
        Me.Roster_E_add = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Duties_M_add = New System.Windows.Forms.Button()
        Me.Duties_in = New System.Windows.Forms.TextBox()
        Me.Duties = New System.Windows.Forms.CheckedListBox()
        Me.Roster_Store = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Comments = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.duty_m = New System.Windows.Forms.ComboBox()
        Me.teams_m = New System.Windows.Forms.ComboBox()
        Me.pattern1 = New System.Windows.Forms.RadioButton()
        Me.pattern2 = New System.Windows.Forms.RadioButton()
        Me.frequency = New System.Windows.Forms.ComboBox()
        Me.freq_start = New System.Windows.Forms.DateTimePicker()
        Me.pattern3 = New System.Windows.Forms.RadioButton()
        Me.avail_day = New System.Windows.Forms.ComboBox()
        Me.ab1 = New System.Windows.Forms.CheckBox()
        Me.ab2 = New System.Windows.Forms.CheckBox()
        Me.ab3 = New System.Windows.Forms.CheckBox()
        Me.ab4 = New System.Windows.Forms.CheckBox()
        Me.ab5 = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Properties_panel = New System.Windows.Forms.Panel()
        Me.frequency_panel = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Regular_panel = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Duties_Panel = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        CType(Me.Roster_Store, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Properties_panel.SuspendLayout()
        Me.frequency_panel.SuspendLayout()
        Me.Regular_panel.SuspendLayout()
        Me.Duties_Panel.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Btn_Delete
        '
        Me.Btn_Delete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Delete.Image = CType(resources.GetObject("Btn_Delete.Image"), System.Drawing.Image)
        Me.Btn_Delete.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Delete.Location = New System.Drawing.Point(869, 159)
        Me.Btn_Delete.Name = "Btn_Delete"
        Me.Btn_Delete.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Delete.TabIndex = 21
        Me.Btn_Delete.Text = "Delete"
        Me.Btn_Delete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Delete.UseVisualStyleBackColor = True
        '
        'btn_down
        '
        Me.btn_down.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_down.Image = CType(resources.GetObject("btn_down.Image"), System.Drawing.Image)
        Me.btn_down.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_down.Location = New System.Drawing.Point(869, 61)
        Me.btn_down.Name = "btn_down"
        Me.btn_down.Size = New System.Drawing.Size(110, 43)
        Me.btn_down.TabIndex = 20
        Me.btn_down.Text = "Down"
        Me.btn_down.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_down.UseVisualStyleBackColor = True
        '
        'btn_up
        '
        Me.btn_up.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_up.Image = CType(resources.GetObject("btn_up.Image"), System.Drawing.Image)
        Me.btn_up.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_up.Location = New System.Drawing.Point(869, 12)
        Me.btn_up.Name = "btn_up"
        Me.btn_up.Size = New System.Drawing.Size(110, 43)
        Me.btn_up.TabIndex = 19
        Me.btn_up.Text = "Up"
        Me.btn_up.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_up.UseVisualStyleBackColor = True
        '
        'Btn_help
        '
        Me.Btn_help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_help.Image = CType(resources.GetObject("Btn_help.Image"), System.Drawing.Image)
        Me.Btn_help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_help.Location = New System.Drawing.Point(869, 279)
        Me.Btn_help.Name = "Btn_help"
        Me.Btn_help.Size = New System.Drawing.Size(110, 43)
        Me.Btn_help.TabIndex = 24
        Me.Btn_help.Text = "&Help"
        Me.Btn_help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_help.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.Location = New System.Drawing.Point(869, 328)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(110, 43)
        Me.Button2.TabIndex = 23
        Me.Button2.Text = "C&ancel"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(869, 377)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 22
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(9, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(85, 16)
        Me.Label2.TabIndex = 61
        Me.Label2.Text = "Roster Event"
        '
        'Roster_In
        '
        Me.Roster_In.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Roster_In.Location = New System.Drawing.Point(12, 42)
        Me.Roster_In.MaxLength = 30
        Me.Roster_In.Name = "Roster_In"
        Me.Roster_In.Size = New System.Drawing.Size(160, 22)
        Me.Roster_In.TabIndex = 0
        '
        'Roster_Project
        '
        Me.Roster_Project.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Roster_Project.FormattingEnabled = True
        Me.Roster_Project.ItemHeight = 16
        Me.Roster_Project.Location = New System.Drawing.Point(12, 73)
        Me.Roster_Project.Name = "Roster_Project"
        Me.Roster_Project.Size = New System.Drawing.Size(195, 324)
        Me.Roster_Project.TabIndex = 2
        '
        'Roster_E_add
        '
        Me.Roster_E_add.Enabled = False
        Me.Roster_E_add.Image = CType(resources.GetObject("Roster_E_add.Image"), System.Drawing.Image)
        Me.Roster_E_add.Location = New System.Drawing.Point(178, 38)
        Me.Roster_E_add.Name = "Roster_E_add"
        Me.Roster_E_add.Size = New System.Drawing.Size(30, 30)
        Me.Roster_E_add.TabIndex = 1
        Me.Roster_E_add.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(46, 16)
        Me.Label3.TabIndex = 66
        Me.Label3.Text = "Duties"
        '
        'Duties_M_add
        '
        Me.Duties_M_add.Enabled = False
        Me.Duties_M_add.Image = CType(resources.GetObject("Duties_M_add.Image"), System.Drawing.Image)
        Me.Duties_M_add.Location = New System.Drawing.Point(291, 26)
        Me.Duties_M_add.Name = "Duties_M_add"
        Me.Duties_M_add.Size = New System.Drawing.Size(30, 30)
        Me.Duties_M_add.TabIndex = 4
        Me.Duties_M_add.UseVisualStyleBackColor = True
        '
        'Duties_in
        '
        Me.Duties_in.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Duties_in.Location = New System.Drawing.Point(11, 30)
        Me.Duties_in.MaxLength = 30
        Me.Duties_in.Name = "Duties_in"
        Me.Duties_in.Size = New System.Drawing.Size(274, 22)
        Me.Duties_in.TabIndex = 3
        '
        'Duties
        '
        Me.Duties.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Duties.FormattingEnabled = True
        Me.Duties.Location = New System.Drawing.Point(11, 60)
        Me.Duties.Name = "Duties"
        Me.Duties.Size = New System.Drawing.Size(310, 344)
        Me.Duties.TabIndex = 5
        '
        'Roster_Store
        '
        Me.Roster_Store.AllowUserToAddRows = False
        Me.Roster_Store.AllowUserToDeleteRows = False
        Me.Roster_Store.AllowUserToResizeColumns = False
        Me.Roster_Store.AllowUserToResizeRows = False
        Me.Roster_Store.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Roster_Store.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.Roster_Store.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Roster_Store.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn7, Me.Column3, Me.Column12, Me.Column7, Me.Comments, Me.Column6, Me.Column5, Me.Column1, Me.Column2, Me.Column4, Me.Column8, Me.Column9, Me.Column10, Me.Column11})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Roster_Store.DefaultCellStyle = DataGridViewCellStyle2
        Me.Roster_Store.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Roster_Store.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.Roster_Store.Location = New System.Drawing.Point(54, 504)
        Me.Roster_Store.MultiSelect = False
        Me.Roster_Store.Name = "Roster_Store"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Roster_Store.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.Roster_Store.RowHeadersVisible = False
        Me.Roster_Store.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Roster_Store.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Roster_Store.Size = New System.Drawing.Size(700, 179)
        Me.Roster_Store.TabIndex = 68
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "backup_date"
        Me.DataGridViewTextBoxColumn7.HeaderText = "1"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn7.Width = 50
        '
        'Column3
        '
        Me.Column3.HeaderText = "2"
        Me.Column3.Name = "Column3"
        Me.Column3.Width = 50
        '
        'Column12
        '
        Me.Column12.HeaderText = "3"
        Me.Column12.Name = "Column12"
        Me.Column12.Width = 50
        '
        'Column7
        '
        Me.Column7.HeaderText = "4"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        Me.Column7.Width = 50
        '
        'Comments
        '
        Me.Comments.HeaderText = "5"
        Me.Comments.MaxInputLength = 80
        Me.Comments.Name = "Comments"
        Me.Comments.ReadOnly = True
        Me.Comments.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Comments.Width = 50
        '
        'Column6
        '
        Me.Column6.HeaderText = "6"
        Me.Column6.Name = "Column6"
        Me.Column6.Visible = False
        Me.Column6.Width = 50
        '
        'Column5
        '
        Me.Column5.HeaderText = "7"
        Me.Column5.Name = "Column5"
        Me.Column5.Visible = False
        Me.Column5.Width = 50
        '
        'Column1
        '
        Me.Column1.HeaderText = "8"
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 50
        '
        'Column2
        '
        Me.Column2.HeaderText = "9"
        Me.Column2.Name = "Column2"
        Me.Column2.Width = 50
        '
        'Column4
        '
        Me.Column4.HeaderText = "10"
        Me.Column4.Name = "Column4"
        Me.Column4.Width = 50
        '
        'Column8
        '
        Me.Column8.HeaderText = "11"
        Me.Column8.Name = "Column8"
        Me.Column8.Width = 50
        '
        'Column9
        '
        Me.Column9.HeaderText = "12"
        Me.Column9.Name = "Column9"
        Me.Column9.Width = 50
        '
        'Column10
        '
        Me.Column10.HeaderText = "13"
        Me.Column10.Name = "Column10"
        Me.Column10.Width = 50
        '
        'Column11
        '
        Me.Column11.HeaderText = "14"
        Me.Column11.Name = "Column11"
        '
        'duty_m
        '
        Me.duty_m.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.duty_m.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.duty_m.FormattingEnabled = True
        Me.duty_m.Location = New System.Drawing.Point(150, 33)
        Me.duty_m.Name = "duty_m"
        Me.duty_m.Size = New System.Drawing.Size(55, 24)
        Me.duty_m.TabIndex = 6
        '
        'teams_m
        '
        Me.teams_m.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.teams_m.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.teams_m.FormattingEnabled = True
        Me.teams_m.Location = New System.Drawing.Point(150, 67)
        Me.teams_m.Name = "teams_m"
        Me.teams_m.Size = New System.Drawing.Size(55, 24)
        Me.teams_m.TabIndex = 7
        '
        'pattern1
        '
        Me.pattern1.AutoSize = True
        Me.pattern1.Checked = True
        Me.pattern1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pattern1.Location = New System.Drawing.Point(44, 149)
        Me.pattern1.Name = "pattern1"
        Me.pattern1.Size = New System.Drawing.Size(143, 20)
        Me.pattern1.TabIndex = 8
        Me.pattern1.TabStop = True
        Me.pattern1.Text = "Every Date Entered"
        Me.pattern1.UseVisualStyleBackColor = True
        '
        'pattern2
        '
        Me.pattern2.AutoSize = True
        Me.pattern2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pattern2.Location = New System.Drawing.Point(44, 175)
        Me.pattern2.Name = "pattern2"
        Me.pattern2.Size = New System.Drawing.Size(90, 20)
        Me.pattern2.TabIndex = 9
        Me.pattern2.Text = "Frequency"
        Me.pattern2.UseVisualStyleBackColor = True
        '
        'frequency
        '
        Me.frequency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.frequency.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frequency.FormattingEnabled = True
        Me.frequency.Location = New System.Drawing.Point(96, 3)
        Me.frequency.Name = "frequency"
        Me.frequency.Size = New System.Drawing.Size(109, 24)
        Me.frequency.TabIndex = 10
        '
        'freq_start
        '
        Me.freq_start.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.freq_start.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.freq_start.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.freq_start.Location = New System.Drawing.Point(96, 33)
        Me.freq_start.Name = "freq_start"
        Me.freq_start.Size = New System.Drawing.Size(109, 22)
        Me.freq_start.TabIndex = 11
        '
        'pattern3
        '
        Me.pattern3.AutoSize = True
        Me.pattern3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pattern3.Location = New System.Drawing.Point(44, 266)
        Me.pattern3.Name = "pattern3"
        Me.pattern3.Size = New System.Drawing.Size(119, 20)
        Me.pattern3.TabIndex = 12
        Me.pattern3.Text = "Regular Pattern"
        Me.pattern3.UseVisualStyleBackColor = True
        '
        'avail_day
        '
        Me.avail_day.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.avail_day.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.avail_day.FormattingEnabled = True
        Me.avail_day.Location = New System.Drawing.Point(13, 70)
        Me.avail_day.Name = "avail_day"
        Me.avail_day.Size = New System.Drawing.Size(98, 24)
        Me.avail_day.TabIndex = 18
        '
        'ab1
        '
        Me.ab1.AutoSize = True
        Me.ab1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ab1.Location = New System.Drawing.Point(14, 6)
        Me.ab1.Name = "ab1"
        Me.ab1.Size = New System.Drawing.Size(44, 20)
        Me.ab1.TabIndex = 13
        Me.ab1.Text = "1st"
        Me.ab1.UseVisualStyleBackColor = True
        '
        'ab2
        '
        Me.ab2.AutoSize = True
        Me.ab2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ab2.Location = New System.Drawing.Point(67, 6)
        Me.ab2.Name = "ab2"
        Me.ab2.Size = New System.Drawing.Size(49, 20)
        Me.ab2.TabIndex = 14
        Me.ab2.Text = "2nd"
        Me.ab2.UseVisualStyleBackColor = True
        '
        'ab3
        '
        Me.ab3.AutoSize = True
        Me.ab3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ab3.Location = New System.Drawing.Point(122, 6)
        Me.ab3.Name = "ab3"
        Me.ab3.Size = New System.Drawing.Size(46, 20)
        Me.ab3.TabIndex = 15
        Me.ab3.Text = "3rd"
        Me.ab3.UseVisualStyleBackColor = True
        '
        'ab4
        '
        Me.ab4.AutoSize = True
        Me.ab4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ab4.Location = New System.Drawing.Point(14, 32)
        Me.ab4.Name = "ab4"
        Me.ab4.Size = New System.Drawing.Size(44, 20)
        Me.ab4.TabIndex = 16
        Me.ab4.Text = "4th"
        Me.ab4.UseVisualStyleBackColor = True
        '
        'ab5
        '
        Me.ab5.AutoSize = True
        Me.ab5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ab5.Location = New System.Drawing.Point(67, 32)
        Me.ab5.Name = "ab5"
        Me.ab5.Size = New System.Drawing.Size(44, 20)
        Me.ab5.TabIndex = 17
        Me.ab5.Text = "5th"
        Me.ab5.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(80, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 19)
        Me.Label1.TabIndex = 82
        Me.Label1.Text = "People"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(80, 70)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(63, 19)
        Me.Label4.TabIndex = 83
        Me.Label4.Text = "Teams"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(14, 6)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(200, 19)
        Me.Label5.TabIndex = 84
        Me.Label5.Text = "Maximum Amounts within Duty"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(14, 127)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(200, 19)
        Me.Label6.TabIndex = 85
        Me.Label6.Text = "Duty Pattern for Auto Build"
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(17, 104)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(242, 3)
        Me.GroupBox1.TabIndex = 86
        Me.GroupBox1.TabStop = False
        '
        'Properties_panel
        '
        Me.Properties_panel.Controls.Add(Me.frequency_panel)
        Me.Properties_panel.Controls.Add(Me.Regular_panel)
        Me.Properties_panel.Controls.Add(Me.GroupBox1)
        Me.Properties_panel.Controls.Add(Me.Label6)
        Me.Properties_panel.Controls.Add(Me.Label5)
        Me.Properties_panel.Controls.Add(Me.Label4)
        Me.Properties_panel.Controls.Add(Me.Label1)
        Me.Properties_panel.Controls.Add(Me.pattern3)
        Me.Properties_panel.Controls.Add(Me.pattern2)
        Me.Properties_panel.Controls.Add(Me.pattern1)
        Me.Properties_panel.Controls.Add(Me.teams_m)
        Me.Properties_panel.Controls.Add(Me.duty_m)
        Me.Properties_panel.Enabled = False
        Me.Properties_panel.Location = New System.Drawing.Point(347, 9)
        Me.Properties_panel.Name = "Properties_panel"
        Me.Properties_panel.Size = New System.Drawing.Size(283, 402)
        Me.Properties_panel.TabIndex = 87
        '
        'frequency_panel
        '
        Me.frequency_panel.Controls.Add(Me.Label8)
        Me.frequency_panel.Controls.Add(Me.Label7)
        Me.frequency_panel.Controls.Add(Me.freq_start)
        Me.frequency_panel.Controls.Add(Me.frequency)
        Me.frequency_panel.Enabled = False
        Me.frequency_panel.Location = New System.Drawing.Point(54, 196)
        Me.frequency_panel.Name = "frequency_panel"
        Me.frequency_panel.Size = New System.Drawing.Size(221, 70)
        Me.frequency_panel.TabIndex = 91
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(0, 36)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(90, 19)
        Me.Label8.TabIndex = 88
        Me.Label8.Text = "Starting From"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(26, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(63, 19)
        Me.Label7.TabIndex = 87
        Me.Label7.Text = "Every"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Regular_panel
        '
        Me.Regular_panel.Controls.Add(Me.ab5)
        Me.Regular_panel.Controls.Add(Me.Label9)
        Me.Regular_panel.Controls.Add(Me.ab4)
        Me.Regular_panel.Controls.Add(Me.ab3)
        Me.Regular_panel.Controls.Add(Me.ab2)
        Me.Regular_panel.Controls.Add(Me.ab1)
        Me.Regular_panel.Controls.Add(Me.avail_day)
        Me.Regular_panel.Enabled = False
        Me.Regular_panel.Location = New System.Drawing.Point(57, 292)
        Me.Regular_panel.Name = "Regular_panel"
        Me.Regular_panel.Size = New System.Drawing.Size(223, 103)
        Me.Regular_panel.TabIndex = 90
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(116, 72)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(98, 19)
        Me.Label9.TabIndex = 89
        Me.Label9.Text = "of Every Month"
        '
        'Duties_Panel
        '
        Me.Duties_Panel.Controls.Add(Me.Label11)
        Me.Duties_Panel.Controls.Add(Me.Duties)
        Me.Duties_Panel.Controls.Add(Me.Label3)
        Me.Duties_Panel.Controls.Add(Me.Duties_M_add)
        Me.Duties_Panel.Controls.Add(Me.Duties_in)
        Me.Duties_Panel.Enabled = False
        Me.Duties_Panel.Location = New System.Drawing.Point(6, 9)
        Me.Duties_Panel.Name = "Duties_Panel"
        Me.Duties_Panel.Size = New System.Drawing.Size(324, 402)
        Me.Duties_Panel.TabIndex = 88
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(118, 6)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(167, 16)
        Me.Label11.TabIndex = 67
        Me.Label11.Text = "% =  Break over more lines"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Properties_panel)
        Me.GroupBox2.Controls.Add(Me.Duties_Panel)
        Me.GroupBox2.Location = New System.Drawing.Point(220, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(643, 417)
        Me.GroupBox2.TabIndex = 89
        Me.GroupBox2.TabStop = False
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(12, 427)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(964, 57)
        Me.Label10.TabIndex = 90
        Me.Label10.Text = resources.GetString("Label10.Text")
        '
        'Roster_Setup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(988, 484)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Roster_Store)
        Me.Controls.Add(Me.Roster_E_add)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Roster_In)
        Me.Controls.Add(Me.Roster_Project)
        Me.Controls.Add(Me.Btn_Delete)
        Me.Controls.Add(Me.btn_down)
        Me.Controls.Add(Me.btn_up)
        Me.Controls.Add(Me.Btn_help)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Btn_Close)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Roster_Setup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "157"
        Me.Text = "Roster Setup"
        CType(Me.Roster_Store, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Properties_panel.ResumeLayout(False)
        Me.Properties_panel.PerformLayout()
        Me.frequency_panel.ResumeLayout(False)
        Me.Regular_panel.ResumeLayout(False)
        Me.Regular_panel.PerformLayout()
        Me.Duties_Panel.ResumeLayout(False)
        Me.Duties_Panel.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Btn_Delete As Button
    Friend WithEvents btn_down As Button
    Friend WithEvents btn_up As Button
    Friend WithEvents Btn_help As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents Btn_Close As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents Roster_In As TextBox
    Friend WithEvents Roster_Project As ListBox
    Friend WithEvents Roster_E_add As Button
    Friend WithEvents Label3 As Label
    Friend WithEvents Duties_M_add As Button
    Friend WithEvents Duties_in As TextBox
    Friend WithEvents Duties As CheckedListBox
    Private WithEvents Roster_Store As DataGridView
    Friend WithEvents duty_m As ComboBox
    Friend WithEvents teams_m As ComboBox
    Friend WithEvents pattern1 As RadioButton
    Friend WithEvents pattern2 As RadioButton
    Friend WithEvents frequency As ComboBox
    Friend WithEvents freq_start As DateTimePicker
    Friend WithEvents pattern3 As RadioButton
    Friend WithEvents avail_day As ComboBox
    Friend WithEvents ab1 As CheckBox
    Friend WithEvents ab2 As CheckBox
    Friend WithEvents ab3 As CheckBox
    Friend WithEvents ab4 As CheckBox
    Friend WithEvents ab5 As CheckBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Properties_panel As Panel
    Friend WithEvents Duties_Panel As Panel
    Friend WithEvents DataGridViewTextBoxColumn7 As DataGridViewTextBoxColumn
    Friend WithEvents Column3 As DataGridViewTextBoxColumn
    Friend WithEvents Column12 As DataGridViewTextBoxColumn
    Friend WithEvents Column7 As DataGridViewTextBoxColumn
    Friend WithEvents Comments As DataGridViewTextBoxColumn
    Friend WithEvents Column6 As DataGridViewTextBoxColumn
    Friend WithEvents Column5 As DataGridViewTextBoxColumn
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents Column2 As DataGridViewTextBoxColumn
    Friend WithEvents Column4 As DataGridViewTextBoxColumn
    Friend WithEvents Column8 As DataGridViewTextBoxColumn
    Friend WithEvents Column9 As DataGridViewTextBoxColumn
    Friend WithEvents Column10 As DataGridViewTextBoxColumn
    Friend WithEvents Column11 As DataGridViewTextBoxColumn
    Friend WithEvents Label9 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents frequency_panel As Panel
    Friend WithEvents Regular_panel As Panel
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents Label10 As Label
    Friend WithEvents Label11 As Label
End Class
