<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Booking_Conflict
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Booking_Conflict))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.Btn_help = New System.Windows.Forms.Button()
        Me.Conflict_Grid = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Venue_Project = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Booking_Period = New System.Windows.Forms.DateTimePicker()
        Me.Pattern_Available_Day = New System.Windows.Forms.ComboBox()
        Me.Bk5 = New System.Windows.Forms.CheckBox()
        Me.Bk4 = New System.Windows.Forms.CheckBox()
        Me.Bk3 = New System.Windows.Forms.CheckBox()
        Me.Bk2 = New System.Windows.Forms.CheckBox()
        Me.Bk1 = New System.Windows.Forms.CheckBox()
        Me.Booking_Time = New System.Windows.Forms.DateTimePicker()
        Me.Booking_Date = New System.Windows.Forms.DateTimePicker()
        Me.Room_list = New System.Windows.Forms.CheckedListBox()
        Me.Exclusion_Dates = New System.Windows.Forms.DataGridView()
        Me.Date_C = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.where_c = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Dummy_Background = New System.Windows.Forms.DataGridView()
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Pattern_Book1 = New System.Windows.Forms.RadioButton()
        Me.Date_Book = New System.Windows.Forms.RadioButton()
        Me.Btn_Edit = New System.Windows.Forms.Button()
        Me.Btn_Conflict = New System.Windows.Forms.Button()
        Me.load_Decending = New System.Windows.Forms.RadioButton()
        Me.R_Edit = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Pattern2_Start = New System.Windows.Forms.DateTimePicker()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Pattern2_Day = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Pattern2_Week = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Pattern_Book2 = New System.Windows.Forms.RadioButton()
        Me.Pattern2_Finish = New System.Windows.Forms.DateTimePicker()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Booking_Date_to = New System.Windows.Forms.DateTimePicker()
        CType(Me.Conflict_Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Exclusion_Dates, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Dummy_Background, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(842, 26)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 1
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'Btn_help
        '
        Me.Btn_help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_help.Image = CType(resources.GetObject("Btn_help.Image"), System.Drawing.Image)
        Me.Btn_help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_help.Location = New System.Drawing.Point(726, 26)
        Me.Btn_help.Name = "Btn_help"
        Me.Btn_help.Size = New System.Drawing.Size(110, 43)
        Me.Btn_help.TabIndex = 2
        Me.Btn_help.Text = "&Help"
        Me.Btn_help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_help.UseVisualStyleBackColor = True
        '
        'Conflict_Grid
        '
        Me.Conflict_Grid.AllowUserToAddRows = False
        Me.Conflict_Grid.AllowUserToDeleteRows = False
        Me.Conflict_Grid.AllowUserToResizeColumns = False
        Me.Conflict_Grid.AllowUserToResizeRows = False
        Me.Conflict_Grid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Conflict_Grid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.Conflict_Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Conflict_Grid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column14, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn16, Me.Column2})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Conflict_Grid.DefaultCellStyle = DataGridViewCellStyle2
        Me.Conflict_Grid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Conflict_Grid.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.Conflict_Grid.Location = New System.Drawing.Point(0, 89)
        Me.Conflict_Grid.MultiSelect = False
        Me.Conflict_Grid.Name = "Conflict_Grid"
        Me.Conflict_Grid.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Conflict_Grid.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.Conflict_Grid.RowHeadersVisible = False
        Me.Conflict_Grid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Conflict_Grid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Conflict_Grid.Size = New System.Drawing.Size(965, 476)
        Me.Conflict_Grid.TabIndex = 0
        '
        'Column1
        '
        Me.Column1.HeaderText = "Conflicts"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 70
        '
        'Column14
        '
        Me.Column14.HeaderText = "Booking"
        Me.Column14.Name = "Column14"
        Me.Column14.ReadOnly = True
        Me.Column14.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.Column14.Width = 270
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Start"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn2.Width = 75
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Finish"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn3.Width = 75
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Room"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn5.Width = 200
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "Event"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn6.Width = 250
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.HeaderText = "Booking_Id"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.ReadOnly = True
        Me.DataGridViewTextBoxColumn16.Visible = False
        '
        'Column2
        '
        Me.Column2.HeaderText = "conflicts"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Visible = False
        '
        'Venue_Project
        '
        Me.Venue_Project.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Venue_Project.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Venue_Project.FormattingEnabled = True
        Me.Venue_Project.Location = New System.Drawing.Point(105, 18)
        Me.Venue_Project.Name = "Venue_Project"
        Me.Venue_Project.Size = New System.Drawing.Size(243, 24)
        Me.Venue_Project.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(50, 21)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 16)
        Me.Label3.TabIndex = 645
        Me.Label3.Text = "Venue"
        '
        'Booking_Period
        '
        Me.Booking_Period.CustomFormat = "HH:mm"
        Me.Booking_Period.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Booking_Period.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Booking_Period.Location = New System.Drawing.Point(481, 638)
        Me.Booking_Period.Name = "Booking_Period"
        Me.Booking_Period.ShowUpDown = True
        Me.Booking_Period.Size = New System.Drawing.Size(99, 26)
        Me.Booking_Period.TabIndex = 656
        '
        'Pattern_Available_Day
        '
        Me.Pattern_Available_Day.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Pattern_Available_Day.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pattern_Available_Day.FormattingEnabled = True
        Me.Pattern_Available_Day.Location = New System.Drawing.Point(166, 667)
        Me.Pattern_Available_Day.Name = "Pattern_Available_Day"
        Me.Pattern_Available_Day.Size = New System.Drawing.Size(126, 28)
        Me.Pattern_Available_Day.TabIndex = 654
        '
        'Bk5
        '
        Me.Bk5.AutoSize = True
        Me.Bk5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bk5.Location = New System.Drawing.Point(391, 637)
        Me.Bk5.Name = "Bk5"
        Me.Bk5.Size = New System.Drawing.Size(51, 24)
        Me.Bk5.TabIndex = 653
        Me.Bk5.Text = "5th"
        Me.Bk5.UseVisualStyleBackColor = True
        '
        'Bk4
        '
        Me.Bk4.AutoSize = True
        Me.Bk4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bk4.Location = New System.Drawing.Point(337, 637)
        Me.Bk4.Name = "Bk4"
        Me.Bk4.Size = New System.Drawing.Size(51, 24)
        Me.Bk4.TabIndex = 652
        Me.Bk4.Text = "4th"
        Me.Bk4.UseVisualStyleBackColor = True
        '
        'Bk3
        '
        Me.Bk3.AutoSize = True
        Me.Bk3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bk3.Location = New System.Drawing.Point(282, 637)
        Me.Bk3.Name = "Bk3"
        Me.Bk3.Size = New System.Drawing.Size(51, 24)
        Me.Bk3.TabIndex = 651
        Me.Bk3.Text = "3rd"
        Me.Bk3.UseVisualStyleBackColor = True
        '
        'Bk2
        '
        Me.Bk2.AutoSize = True
        Me.Bk2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bk2.Location = New System.Drawing.Point(223, 637)
        Me.Bk2.Name = "Bk2"
        Me.Bk2.Size = New System.Drawing.Size(55, 24)
        Me.Bk2.TabIndex = 650
        Me.Bk2.Text = "2nd"
        Me.Bk2.UseVisualStyleBackColor = True
        '
        'Bk1
        '
        Me.Bk1.AutoSize = True
        Me.Bk1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bk1.Location = New System.Drawing.Point(166, 637)
        Me.Bk1.Name = "Bk1"
        Me.Bk1.Size = New System.Drawing.Size(50, 24)
        Me.Bk1.TabIndex = 649
        Me.Bk1.Text = "1st"
        Me.Bk1.UseVisualStyleBackColor = True
        '
        'Booking_Time
        '
        Me.Booking_Time.CustomFormat = "hh:mm tt"
        Me.Booking_Time.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Booking_Time.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Booking_Time.Location = New System.Drawing.Point(481, 606)
        Me.Booking_Time.Name = "Booking_Time"
        Me.Booking_Time.ShowUpDown = True
        Me.Booking_Time.Size = New System.Drawing.Size(99, 26)
        Me.Booking_Time.TabIndex = 655
        '
        'Booking_Date
        '
        Me.Booking_Date.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Booking_Date.Location = New System.Drawing.Point(166, 606)
        Me.Booking_Date.Name = "Booking_Date"
        Me.Booking_Date.Size = New System.Drawing.Size(280, 26)
        Me.Booking_Date.TabIndex = 648
        '
        'Room_list
        '
        Me.Room_list.CheckOnClick = True
        Me.Room_list.FormattingEnabled = True
        Me.Room_list.Location = New System.Drawing.Point(688, 585)
        Me.Room_list.Name = "Room_list"
        Me.Room_list.Size = New System.Drawing.Size(251, 79)
        Me.Room_list.TabIndex = 657
        '
        'Exclusion_Dates
        '
        Me.Exclusion_Dates.AllowUserToAddRows = False
        Me.Exclusion_Dates.AllowUserToDeleteRows = False
        Me.Exclusion_Dates.AllowUserToResizeColumns = False
        Me.Exclusion_Dates.AllowUserToResizeRows = False
        Me.Exclusion_Dates.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Exclusion_Dates.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Exclusion_Dates.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Date_C, Me.where_c})
        Me.Exclusion_Dates.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Exclusion_Dates.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.Exclusion_Dates.Location = New System.Drawing.Point(347, 741)
        Me.Exclusion_Dates.MultiSelect = False
        Me.Exclusion_Dates.Name = "Exclusion_Dates"
        Me.Exclusion_Dates.ReadOnly = True
        Me.Exclusion_Dates.RowHeadersVisible = False
        Me.Exclusion_Dates.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Exclusion_Dates.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Exclusion_Dates.Size = New System.Drawing.Size(431, 104)
        Me.Exclusion_Dates.TabIndex = 658
        '
        'Date_C
        '
        Me.Date_C.DataPropertyName = "backup_date"
        DataGridViewCellStyle4.Format = "f"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.Date_C.DefaultCellStyle = DataGridViewCellStyle4
        Me.Date_C.HeaderText = "Start_Date"
        Me.Date_C.Name = "Date_C"
        Me.Date_C.ReadOnly = True
        Me.Date_C.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Date_C.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.Date_C.Width = 200
        '
        'where_c
        '
        Me.where_c.DataPropertyName = "backup_where"
        Me.where_c.HeaderText = "End_date"
        Me.where_c.Name = "where_c"
        Me.where_c.ReadOnly = True
        Me.where_c.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.where_c.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.where_c.Width = 200
        '
        'Dummy_Background
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Dummy_Background.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.Dummy_Background.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Dummy_Background.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column13})
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Dummy_Background.DefaultCellStyle = DataGridViewCellStyle6
        Me.Dummy_Background.Location = New System.Drawing.Point(817, 741)
        Me.Dummy_Background.Name = "Dummy_Background"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Dummy_Background.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.Dummy_Background.Size = New System.Drawing.Size(103, 73)
        Me.Dummy_Background.TabIndex = 659
        Me.Dummy_Background.Visible = False
        '
        'Column13
        '
        Me.Column13.HeaderText = "Column13"
        Me.Column13.Name = "Column13"
        '
        'Pattern_Book1
        '
        Me.Pattern_Book1.AutoSize = True
        Me.Pattern_Book1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Pattern_Book1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pattern_Book1.Location = New System.Drawing.Point(-3, 647)
        Me.Pattern_Book1.Name = "Pattern_Book1"
        Me.Pattern_Book1.Size = New System.Drawing.Size(141, 24)
        Me.Pattern_Book1.TabIndex = 661
        Me.Pattern_Book1.Text = "Booking Pattern"
        Me.Pattern_Book1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Pattern_Book1.UseVisualStyleBackColor = True
        '
        'Date_Book
        '
        Me.Date_Book.AutoSize = True
        Me.Date_Book.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Date_Book.Checked = True
        Me.Date_Book.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_Book.Location = New System.Drawing.Point(14, 609)
        Me.Date_Book.Name = "Date_Book"
        Me.Date_Book.Size = New System.Drawing.Size(124, 24)
        Me.Date_Book.TabIndex = 660
        Me.Date_Book.TabStop = True
        Me.Date_Book.Text = "Booking Date"
        Me.Date_Book.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Date_Book.UseVisualStyleBackColor = True
        '
        'Btn_Edit
        '
        Me.Btn_Edit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Edit.Image = CType(resources.GetObject("Btn_Edit.Image"), System.Drawing.Image)
        Me.Btn_Edit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Edit.Location = New System.Drawing.Point(494, 26)
        Me.Btn_Edit.Name = "Btn_Edit"
        Me.Btn_Edit.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Edit.TabIndex = 4
        Me.Btn_Edit.Text = "&Edit" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Booking"
        Me.Btn_Edit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Edit.UseVisualStyleBackColor = True
        '
        'Btn_Conflict
        '
        Me.Btn_Conflict.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Conflict.Image = CType(resources.GetObject("Btn_Conflict.Image"), System.Drawing.Image)
        Me.Btn_Conflict.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Conflict.Location = New System.Drawing.Point(610, 26)
        Me.Btn_Conflict.Name = "Btn_Conflict"
        Me.Btn_Conflict.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Conflict.TabIndex = 3
        Me.Btn_Conflict.Text = "&View" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Conflict"
        Me.Btn_Conflict.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Conflict.UseVisualStyleBackColor = True
        '
        'load_Decending
        '
        Me.load_Decending.AutoSize = True
        Me.load_Decending.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.load_Decending.Location = New System.Drawing.Point(118, 5)
        Me.load_Decending.Name = "load_Decending"
        Me.load_Decending.Size = New System.Drawing.Size(108, 20)
        Me.load_Decending.TabIndex = 7
        Me.load_Decending.Text = "View Conflicts"
        Me.load_Decending.UseVisualStyleBackColor = True
        '
        'R_Edit
        '
        Me.R_Edit.AutoSize = True
        Me.R_Edit.Checked = True
        Me.R_Edit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.R_Edit.Location = New System.Drawing.Point(10, 5)
        Me.R_Edit.Name = "R_Edit"
        Me.R_Edit.Size = New System.Drawing.Size(102, 20)
        Me.R_Edit.TabIndex = 6
        Me.R_Edit.TabStop = True
        Me.R_Edit.Text = "Edit Booking"
        Me.R_Edit.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(13, 59)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 16)
        Me.Label1.TabIndex = 666
        Me.Label1.Text = "Double Click"
        '
        'Pattern2_Start
        '
        Me.Pattern2_Start.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pattern2_Start.Location = New System.Drawing.Point(542, 673)
        Me.Pattern2_Start.Name = "Pattern2_Start"
        Me.Pattern2_Start.Size = New System.Drawing.Size(266, 26)
        Me.Pattern2_Start.TabIndex = 669
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(426, 673)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(110, 22)
        Me.Label17.TabIndex = 671
        Me.Label17.Text = "Starting From"
        '
        'Pattern2_Day
        '
        Me.Pattern2_Day.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Pattern2_Day.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pattern2_Day.FormattingEnabled = True
        Me.Pattern2_Day.Location = New System.Drawing.Point(299, 706)
        Me.Pattern2_Day.Name = "Pattern2_Day"
        Me.Pattern2_Day.Size = New System.Drawing.Size(110, 28)
        Me.Pattern2_Day.TabIndex = 668
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(267, 709)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(30, 22)
        Me.Label16.TabIndex = 670
        Me.Label16.Text = "on"
        '
        'Pattern2_Week
        '
        Me.Pattern2_Week.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Pattern2_Week.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pattern2_Week.FormattingEnabled = True
        Me.Pattern2_Week.Location = New System.Drawing.Point(155, 707)
        Me.Pattern2_Week.Name = "Pattern2_Week"
        Me.Pattern2_Week.Size = New System.Drawing.Size(110, 28)
        Me.Pattern2_Week.TabIndex = 667
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(103, 710)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(54, 22)
        Me.Label18.TabIndex = 672
        Me.Label18.Text = "Every"
        '
        'Pattern_Book2
        '
        Me.Pattern_Book2.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Pattern_Book2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pattern_Book2.Location = New System.Drawing.Point(-3, 709)
        Me.Pattern_Book2.Name = "Pattern_Book2"
        Me.Pattern_Book2.Size = New System.Drawing.Size(114, 24)
        Me.Pattern_Book2.TabIndex = 673
        Me.Pattern_Book2.Text = "By Pattern 2"
        Me.Pattern_Book2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Pattern_Book2.UseVisualStyleBackColor = True
        '
        'Pattern2_Finish
        '
        Me.Pattern2_Finish.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pattern2_Finish.Location = New System.Drawing.Point(542, 708)
        Me.Pattern2_Finish.Name = "Pattern2_Finish"
        Me.Pattern2_Finish.Size = New System.Drawing.Size(275, 26)
        Me.Pattern2_Finish.TabIndex = 675
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(474, 713)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(63, 22)
        Me.Label19.TabIndex = 674
        Me.Label19.Text = "Finish"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.load_Decending)
        Me.Panel1.Controls.Add(Me.R_Edit)
        Me.Panel1.Location = New System.Drawing.Point(95, 52)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(252, 31)
        Me.Panel1.TabIndex = 676
        '
        'Booking_Date_to
        '
        Me.Booking_Date_to.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Booking_Date_to.Location = New System.Drawing.Point(452, 585)
        Me.Booking_Date_to.Name = "Booking_Date_to"
        Me.Booking_Date_to.Size = New System.Drawing.Size(276, 26)
        Me.Booking_Date_to.TabIndex = 677
        '
        'Booking_Conflict
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(964, 564)
        Me.Controls.Add(Me.Booking_Date_to)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Pattern2_Finish)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Pattern_Book2)
        Me.Controls.Add(Me.Pattern2_Start)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Pattern2_Day)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Pattern2_Week)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Btn_Conflict)
        Me.Controls.Add(Me.Btn_Edit)
        Me.Controls.Add(Me.Pattern_Book1)
        Me.Controls.Add(Me.Date_Book)
        Me.Controls.Add(Me.Dummy_Background)
        Me.Controls.Add(Me.Exclusion_Dates)
        Me.Controls.Add(Me.Room_list)
        Me.Controls.Add(Me.Booking_Period)
        Me.Controls.Add(Me.Pattern_Available_Day)
        Me.Controls.Add(Me.Bk5)
        Me.Controls.Add(Me.Bk4)
        Me.Controls.Add(Me.Bk3)
        Me.Controls.Add(Me.Bk2)
        Me.Controls.Add(Me.Bk1)
        Me.Controls.Add(Me.Booking_Time)
        Me.Controls.Add(Me.Booking_Date)
        Me.Controls.Add(Me.Venue_Project)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Conflict_Grid)
        Me.Controls.Add(Me.Btn_Close)
        Me.Controls.Add(Me.Btn_help)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Booking_Conflict"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "277"
        Me.Text = "Booking Conflicts"
        CType(Me.Conflict_Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Exclusion_Dates, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Dummy_Background, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Btn_Close As System.Windows.Forms.Button
    Friend WithEvents Btn_help As System.Windows.Forms.Button
    Public WithEvents Conflict_Grid As System.Windows.Forms.DataGridView
    Friend WithEvents Venue_Project As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Booking_Period As System.Windows.Forms.DateTimePicker
    Friend WithEvents Pattern_Available_Day As System.Windows.Forms.ComboBox
    Friend WithEvents Bk5 As System.Windows.Forms.CheckBox
    Friend WithEvents Bk4 As System.Windows.Forms.CheckBox
    Friend WithEvents Bk3 As System.Windows.Forms.CheckBox
    Friend WithEvents Bk2 As System.Windows.Forms.CheckBox
    Friend WithEvents Bk1 As System.Windows.Forms.CheckBox
    Friend WithEvents Booking_Time As System.Windows.Forms.DateTimePicker
    Friend WithEvents Booking_Date As System.Windows.Forms.DateTimePicker
    Friend WithEvents Room_list As System.Windows.Forms.CheckedListBox
    Public WithEvents Exclusion_Dates As System.Windows.Forms.DataGridView
    Friend WithEvents Date_C As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents where_c As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Dummy_Background As System.Windows.Forms.DataGridView
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Pattern_Book1 As System.Windows.Forms.RadioButton
    Friend WithEvents Date_Book As System.Windows.Forms.RadioButton
    Friend WithEvents Btn_Edit As System.Windows.Forms.Button
    Friend WithEvents Btn_Conflict As System.Windows.Forms.Button
    Friend WithEvents load_Decending As System.Windows.Forms.RadioButton
    Friend WithEvents R_Edit As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Pattern2_Start As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Pattern2_Day As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Pattern2_Week As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Pattern_Book2 As System.Windows.Forms.RadioButton
    Friend WithEvents Pattern2_Finish As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Booking_Date_to As System.Windows.Forms.DateTimePicker
End Class
