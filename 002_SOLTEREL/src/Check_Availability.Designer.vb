<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Check_Availability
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
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Check_Availability))
        Me.Pattern1_panel = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Pattern_Available_Day = New System.Windows.Forms.ComboBox()
        Me.Bk5 = New System.Windows.Forms.CheckBox()
        Me.Bk4 = New System.Windows.Forms.CheckBox()
        Me.Bk3 = New System.Windows.Forms.CheckBox()
        Me.Bk2 = New System.Windows.Forms.CheckBox()
        Me.Bk1 = New System.Windows.Forms.CheckBox()
        Me.Pattern_Book1 = New System.Windows.Forms.RadioButton()
        Me.Date_Book = New System.Windows.Forms.RadioButton()
        Me.Booking_Date = New System.Windows.Forms.DateTimePicker()
        Me.Finished_Time = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Booking_Period = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Booking_Time = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Room_list = New System.Windows.Forms.CheckedListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Exclusion_Dates = New System.Windows.Forms.DataGridView()
        Me.Date_C = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.where_c = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.Btn_Default_Period = New System.Windows.Forms.Button()
        Me.Btn_Default_Time = New System.Windows.Forms.Button()
        Me.Btn_help = New System.Windows.Forms.Button()
        Me.Btn_Book = New System.Windows.Forms.Button()
        Me.Venue_Project = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btn_Share = New System.Windows.Forms.Button()
        Me.Pattern2_panel = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Pattern2_Finish = New System.Windows.Forms.DateTimePicker()
        Me.Pattern2_Start = New System.Windows.Forms.DateTimePicker()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Pattern2_Day = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Pattern2_Week = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Pattern_Book2 = New System.Windows.Forms.RadioButton()
        Me.Booking_Date_to = New System.Windows.Forms.DateTimePicker()
        Me.Booking_label = New System.Windows.Forms.Label()
        Me.Unselect = New System.Windows.Forms.Button()
        Me.Select_All = New System.Windows.Forms.Button()
        Me.Pattern1_panel.SuspendLayout()
        CType(Me.Exclusion_Dates, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Pattern2_panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'Pattern1_panel
        '
        Me.Pattern1_panel.Controls.Add(Me.Label5)
        Me.Pattern1_panel.Controls.Add(Me.Pattern_Available_Day)
        Me.Pattern1_panel.Controls.Add(Me.Bk5)
        Me.Pattern1_panel.Controls.Add(Me.Bk4)
        Me.Pattern1_panel.Controls.Add(Me.Bk3)
        Me.Pattern1_panel.Controls.Add(Me.Bk2)
        Me.Pattern1_panel.Controls.Add(Me.Bk1)
        Me.Pattern1_panel.Enabled = False
        Me.Pattern1_panel.Location = New System.Drawing.Point(124, 116)
        Me.Pattern1_panel.Name = "Pattern1_panel"
        Me.Pattern1_panel.Size = New System.Drawing.Size(579, 41)
        Me.Pattern1_panel.TabIndex = 622
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(444, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(122, 22)
        Me.Label5.TabIndex = 121
        Me.Label5.Text = "of Every Month"
        '
        'Pattern_Available_Day
        '
        Me.Pattern_Available_Day.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Pattern_Available_Day.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pattern_Available_Day.FormattingEnabled = True
        Me.Pattern_Available_Day.Location = New System.Drawing.Point(322, 5)
        Me.Pattern_Available_Day.Name = "Pattern_Available_Day"
        Me.Pattern_Available_Day.Size = New System.Drawing.Size(117, 28)
        Me.Pattern_Available_Day.TabIndex = 13
        '
        'Bk5
        '
        Me.Bk5.AutoSize = True
        Me.Bk5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bk5.Location = New System.Drawing.Point(229, 6)
        Me.Bk5.Name = "Bk5"
        Me.Bk5.Size = New System.Drawing.Size(51, 24)
        Me.Bk5.TabIndex = 12
        Me.Bk5.Text = "5th"
        Me.Bk5.UseVisualStyleBackColor = True
        '
        'Bk4
        '
        Me.Bk4.AutoSize = True
        Me.Bk4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bk4.Location = New System.Drawing.Point(175, 6)
        Me.Bk4.Name = "Bk4"
        Me.Bk4.Size = New System.Drawing.Size(51, 24)
        Me.Bk4.TabIndex = 11
        Me.Bk4.Text = "4th"
        Me.Bk4.UseVisualStyleBackColor = True
        '
        'Bk3
        '
        Me.Bk3.AutoSize = True
        Me.Bk3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bk3.Location = New System.Drawing.Point(120, 6)
        Me.Bk3.Name = "Bk3"
        Me.Bk3.Size = New System.Drawing.Size(51, 24)
        Me.Bk3.TabIndex = 10
        Me.Bk3.Text = "3rd"
        Me.Bk3.UseVisualStyleBackColor = True
        '
        'Bk2
        '
        Me.Bk2.AutoSize = True
        Me.Bk2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bk2.Location = New System.Drawing.Point(61, 6)
        Me.Bk2.Name = "Bk2"
        Me.Bk2.Size = New System.Drawing.Size(55, 24)
        Me.Bk2.TabIndex = 9
        Me.Bk2.Text = "2nd"
        Me.Bk2.UseVisualStyleBackColor = True
        '
        'Bk1
        '
        Me.Bk1.AutoSize = True
        Me.Bk1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bk1.Location = New System.Drawing.Point(4, 6)
        Me.Bk1.Name = "Bk1"
        Me.Bk1.Size = New System.Drawing.Size(50, 24)
        Me.Bk1.TabIndex = 8
        Me.Bk1.Text = "1st"
        Me.Bk1.UseVisualStyleBackColor = True
        '
        'Pattern_Book1
        '
        Me.Pattern_Book1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Pattern_Book1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pattern_Book1.Location = New System.Drawing.Point(-30, 121)
        Me.Pattern_Book1.Name = "Pattern_Book1"
        Me.Pattern_Book1.Size = New System.Drawing.Size(151, 25)
        Me.Pattern_Book1.TabIndex = 7
        Me.Pattern_Book1.Text = "By Pattern 1"
        Me.Pattern_Book1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Pattern_Book1.UseVisualStyleBackColor = True
        '
        'Date_Book
        '
        Me.Date_Book.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Date_Book.Checked = True
        Me.Date_Book.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_Book.Location = New System.Drawing.Point(-30, 80)
        Me.Date_Book.Name = "Date_Book"
        Me.Date_Book.Size = New System.Drawing.Size(151, 25)
        Me.Date_Book.TabIndex = 5
        Me.Date_Book.TabStop = True
        Me.Date_Book.Text = "By Date"
        Me.Date_Book.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Date_Book.UseVisualStyleBackColor = True
        '
        'Booking_Date
        '
        Me.Booking_Date.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Booking_Date.Location = New System.Drawing.Point(128, 79)
        Me.Booking_Date.Name = "Booking_Date"
        Me.Booking_Date.Size = New System.Drawing.Size(276, 26)
        Me.Booking_Date.TabIndex = 6
        '
        'Finished_Time
        '
        Me.Finished_Time.AutoSize = True
        Me.Finished_Time.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Finished_Time.ForeColor = System.Drawing.Color.Navy
        Me.Finished_Time.Location = New System.Drawing.Point(585, 50)
        Me.Finished_Time.Name = "Finished_Time"
        Me.Finished_Time.Size = New System.Drawing.Size(105, 20)
        Me.Finished_Time.TabIndex = 630
        Me.Finished_Time.Text = "Booking Time"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(487, 50)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(101, 20)
        Me.Label12.TabIndex = 629
        Me.Label12.Text = "Finish Time:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Booking_Period
        '
        Me.Booking_Period.CustomFormat = "HH:mm"
        Me.Booking_Period.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Booking_Period.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Booking_Period.Location = New System.Drawing.Point(340, 48)
        Me.Booking_Period.Name = "Booking_Period"
        Me.Booking_Period.ShowUpDown = True
        Me.Booking_Period.Size = New System.Drawing.Size(64, 26)
        Me.Booking_Period.TabIndex = 3
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(275, 50)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(58, 20)
        Me.Label6.TabIndex = 625
        Me.Label6.Text = "Period"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Booking_Time
        '
        Me.Booking_Time.CustomFormat = "hh:mm tt"
        Me.Booking_Time.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Booking_Time.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Booking_Time.Location = New System.Drawing.Point(128, 46)
        Me.Booking_Time.Name = "Booking_Time"
        Me.Booking_Time.ShowUpDown = True
        Me.Booking_Time.Size = New System.Drawing.Size(99, 26)
        Me.Booking_Time.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(-29, 49)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(151, 20)
        Me.Label1.TabIndex = 623
        Me.Label1.Text = "Time"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Room_list
        '
        Me.Room_list.CheckOnClick = True
        Me.Room_list.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Room_list.FormattingEnabled = True
        Me.Room_list.Location = New System.Drawing.Point(129, 235)
        Me.Room_list.Name = "Room_list"
        Me.Room_list.Size = New System.Drawing.Size(280, 151)
        Me.Room_list.TabIndex = 19
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(-28, 235)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(151, 20)
        Me.Label2.TabIndex = 631
        Me.Label2.Text = "Rooms"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(-195, 395)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(999, 2)
        Me.GroupBox1.TabIndex = 633
        Me.GroupBox1.TabStop = False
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
        Me.Exclusion_Dates.Location = New System.Drawing.Point(12, 414)
        Me.Exclusion_Dates.MultiSelect = False
        Me.Exclusion_Dates.Name = "Exclusion_Dates"
        Me.Exclusion_Dates.ReadOnly = True
        Me.Exclusion_Dates.RowHeadersVisible = False
        Me.Exclusion_Dates.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Exclusion_Dates.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Exclusion_Dates.Size = New System.Drawing.Size(124, 104)
        Me.Exclusion_Dates.TabIndex = 635
        Me.Exclusion_Dates.Visible = False
        '
        'Date_C
        '
        Me.Date_C.DataPropertyName = "backup_date"
        DataGridViewCellStyle5.Format = "f"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.Date_C.DefaultCellStyle = DataGridViewCellStyle5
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
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(615, 403)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 20
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'Btn_Default_Period
        '
        Me.Btn_Default_Period.Image = CType(resources.GetObject("Btn_Default_Period.Image"), System.Drawing.Image)
        Me.Btn_Default_Period.Location = New System.Drawing.Point(446, 46)
        Me.Btn_Default_Period.Name = "Btn_Default_Period"
        Me.Btn_Default_Period.Size = New System.Drawing.Size(35, 31)
        Me.Btn_Default_Period.TabIndex = 4
        Me.Btn_Default_Period.Text = "DF"
        Me.Btn_Default_Period.UseVisualStyleBackColor = True
        '
        'Btn_Default_Time
        '
        Me.Btn_Default_Time.Image = CType(resources.GetObject("Btn_Default_Time.Image"), System.Drawing.Image)
        Me.Btn_Default_Time.Location = New System.Drawing.Point(233, 44)
        Me.Btn_Default_Time.Name = "Btn_Default_Time"
        Me.Btn_Default_Time.Size = New System.Drawing.Size(35, 31)
        Me.Btn_Default_Time.TabIndex = 2
        Me.Btn_Default_Time.Text = "DF"
        Me.Btn_Default_Time.UseVisualStyleBackColor = True
        '
        'Btn_help
        '
        Me.Btn_help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_help.Image = CType(resources.GetObject("Btn_help.Image"), System.Drawing.Image)
        Me.Btn_help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_help.Location = New System.Drawing.Point(267, 403)
        Me.Btn_help.Name = "Btn_help"
        Me.Btn_help.Size = New System.Drawing.Size(110, 43)
        Me.Btn_help.TabIndex = 23
        Me.Btn_help.Text = "&Help"
        Me.Btn_help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_help.UseVisualStyleBackColor = True
        '
        'Btn_Book
        '
        Me.Btn_Book.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Book.Image = CType(resources.GetObject("Btn_Book.Image"), System.Drawing.Image)
        Me.Btn_Book.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Book.Location = New System.Drawing.Point(499, 403)
        Me.Btn_Book.Name = "Btn_Book"
        Me.Btn_Book.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Book.TabIndex = 21
        Me.Btn_Book.Text = "Chec&k" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Availability"
        Me.Btn_Book.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Book.UseVisualStyleBackColor = True
        '
        'Venue_Project
        '
        Me.Venue_Project.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Venue_Project.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Venue_Project.FormattingEnabled = True
        Me.Venue_Project.Location = New System.Drawing.Point(128, 12)
        Me.Venue_Project.Name = "Venue_Project"
        Me.Venue_Project.Size = New System.Drawing.Size(276, 28)
        Me.Venue_Project.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(-29, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(151, 20)
        Me.Label3.TabIndex = 643
        Me.Label3.Text = "Venue"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btn_Share
        '
        Me.btn_Share.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Share.Image = CType(resources.GetObject("btn_Share.Image"), System.Drawing.Image)
        Me.btn_Share.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Share.Location = New System.Drawing.Point(383, 403)
        Me.btn_Share.Name = "btn_Share"
        Me.btn_Share.Size = New System.Drawing.Size(110, 43)
        Me.btn_Share.TabIndex = 22
        Me.btn_Share.Text = "Shared" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "&Venue"
        Me.btn_Share.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Share.UseVisualStyleBackColor = True
        '
        'Pattern2_panel
        '
        Me.Pattern2_panel.Controls.Add(Me.Label4)
        Me.Pattern2_panel.Controls.Add(Me.Pattern2_Finish)
        Me.Pattern2_panel.Controls.Add(Me.Pattern2_Start)
        Me.Pattern2_panel.Controls.Add(Me.Label17)
        Me.Pattern2_panel.Controls.Add(Me.Pattern2_Day)
        Me.Pattern2_panel.Controls.Add(Me.Label16)
        Me.Pattern2_panel.Controls.Add(Me.Pattern2_Week)
        Me.Pattern2_panel.Controls.Add(Me.Label18)
        Me.Pattern2_panel.Enabled = False
        Me.Pattern2_panel.Location = New System.Drawing.Point(128, 160)
        Me.Pattern2_panel.Name = "Pattern2_panel"
        Me.Pattern2_panel.Size = New System.Drawing.Size(621, 69)
        Me.Pattern2_panel.TabIndex = 645
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(213, 38)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(98, 22)
        Me.Label4.TabIndex = 635
        Me.Label4.Text = "Finish"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Pattern2_Finish
        '
        Me.Pattern2_Finish.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pattern2_Finish.Location = New System.Drawing.Point(318, 36)
        Me.Pattern2_Finish.Name = "Pattern2_Finish"
        Me.Pattern2_Finish.Size = New System.Drawing.Size(276, 26)
        Me.Pattern2_Finish.TabIndex = 18
        '
        'Pattern2_Start
        '
        Me.Pattern2_Start.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pattern2_Start.Location = New System.Drawing.Point(318, 6)
        Me.Pattern2_Start.Name = "Pattern2_Start"
        Me.Pattern2_Start.Size = New System.Drawing.Size(276, 26)
        Me.Pattern2_Start.TabIndex = 17
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(265, 9)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(46, 22)
        Me.Label17.TabIndex = 631
        Me.Label17.Text = "Start"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Pattern2_Day
        '
        Me.Pattern2_Day.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Pattern2_Day.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pattern2_Day.FormattingEnabled = True
        Me.Pattern2_Day.Location = New System.Drawing.Point(57, 38)
        Me.Pattern2_Day.Name = "Pattern2_Day"
        Me.Pattern2_Day.Size = New System.Drawing.Size(117, 28)
        Me.Pattern2_Day.TabIndex = 16
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(21, 41)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(30, 22)
        Me.Label16.TabIndex = 629
        Me.Label16.Text = "on"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Pattern2_Week
        '
        Me.Pattern2_Week.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Pattern2_Week.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pattern2_Week.FormattingEnabled = True
        Me.Pattern2_Week.Location = New System.Drawing.Point(57, 4)
        Me.Pattern2_Week.Name = "Pattern2_Week"
        Me.Pattern2_Week.Size = New System.Drawing.Size(117, 28)
        Me.Pattern2_Week.TabIndex = 15
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(1, 7)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(52, 22)
        Me.Label18.TabIndex = 633
        Me.Label18.Text = "Every"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Pattern_Book2
        '
        Me.Pattern_Book2.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Pattern_Book2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pattern_Book2.Location = New System.Drawing.Point(7, 166)
        Me.Pattern_Book2.Name = "Pattern_Book2"
        Me.Pattern_Book2.Size = New System.Drawing.Size(114, 25)
        Me.Pattern_Book2.TabIndex = 14
        Me.Pattern_Book2.Text = "By Pattern 2"
        Me.Pattern_Book2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Pattern_Book2.UseVisualStyleBackColor = True
        '
        'Booking_Date_to
        '
        Me.Booking_Date_to.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Booking_Date_to.Location = New System.Drawing.Point(446, 79)
        Me.Booking_Date_to.Name = "Booking_Date_to"
        Me.Booking_Date_to.Size = New System.Drawing.Size(276, 26)
        Me.Booking_Date_to.TabIndex = 646
        '
        'Booking_label
        '
        Me.Booking_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Booking_label.Location = New System.Drawing.Point(409, 82)
        Me.Booking_label.Name = "Booking_label"
        Me.Booking_label.Size = New System.Drawing.Size(30, 22)
        Me.Booking_label.TabIndex = 647
        Me.Booking_label.Text = "To"
        Me.Booking_label.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Unselect
        '
        Me.Unselect.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Unselect.Image = CType(resources.GetObject("Unselect.Image"), System.Drawing.Image)
        Me.Unselect.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Unselect.Location = New System.Drawing.Point(436, 234)
        Me.Unselect.Name = "Unselect"
        Me.Unselect.Size = New System.Drawing.Size(24, 24)
        Me.Unselect.TabIndex = 649
        Me.Unselect.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Unselect.UseVisualStyleBackColor = True
        '
        'Select_All
        '
        Me.Select_All.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Select_All.Image = CType(resources.GetObject("Select_All.Image"), System.Drawing.Image)
        Me.Select_All.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Select_All.Location = New System.Drawing.Point(413, 234)
        Me.Select_All.Name = "Select_All"
        Me.Select_All.Size = New System.Drawing.Size(24, 24)
        Me.Select_All.TabIndex = 648
        Me.Select_All.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Select_All.UseVisualStyleBackColor = True
        '
        'Check_Availability
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(739, 456)
        Me.Controls.Add(Me.Unselect)
        Me.Controls.Add(Me.Select_All)
        Me.Controls.Add(Me.Booking_label)
        Me.Controls.Add(Me.Booking_Date_to)
        Me.Controls.Add(Me.Pattern_Book2)
        Me.Controls.Add(Me.Pattern2_panel)
        Me.Controls.Add(Me.btn_Share)
        Me.Controls.Add(Me.Venue_Project)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Exclusion_Dates)
        Me.Controls.Add(Me.Btn_Close)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Room_list)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Finished_Time)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Btn_Default_Period)
        Me.Controls.Add(Me.Btn_Default_Time)
        Me.Controls.Add(Me.Booking_Period)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Booking_Time)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Pattern1_panel)
        Me.Controls.Add(Me.Pattern_Book1)
        Me.Controls.Add(Me.Date_Book)
        Me.Controls.Add(Me.Booking_Date)
        Me.Controls.Add(Me.Btn_help)
        Me.Controls.Add(Me.Btn_Book)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Check_Availability"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "274"
        Me.Text = "Check Booking Availability"
        Me.Pattern1_panel.ResumeLayout(False)
        Me.Pattern1_panel.PerformLayout()
        CType(Me.Exclusion_Dates, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Pattern2_panel.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Btn_Book As System.Windows.Forms.Button
    Friend WithEvents Btn_help As System.Windows.Forms.Button
    Friend WithEvents Pattern1_panel As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Pattern_Available_Day As System.Windows.Forms.ComboBox
    Friend WithEvents Bk5 As System.Windows.Forms.CheckBox
    Friend WithEvents Bk4 As System.Windows.Forms.CheckBox
    Friend WithEvents Bk3 As System.Windows.Forms.CheckBox
    Friend WithEvents Bk2 As System.Windows.Forms.CheckBox
    Friend WithEvents Bk1 As System.Windows.Forms.CheckBox
    Friend WithEvents Pattern_Book1 As System.Windows.Forms.RadioButton
    Friend WithEvents Date_Book As System.Windows.Forms.RadioButton
    Friend WithEvents Booking_Date As System.Windows.Forms.DateTimePicker
    Friend WithEvents Finished_Time As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Btn_Default_Period As System.Windows.Forms.Button
    Friend WithEvents Btn_Default_Time As System.Windows.Forms.Button
    Friend WithEvents Booking_Period As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Booking_Time As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Room_list As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
    Public WithEvents Exclusion_Dates As System.Windows.Forms.DataGridView
    Friend WithEvents Date_C As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents where_c As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Venue_Project As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btn_Share As System.Windows.Forms.Button
    Friend WithEvents Pattern2_panel As System.Windows.Forms.Panel
    Friend WithEvents Pattern2_Start As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Pattern2_Day As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Pattern2_Week As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Pattern_Book2 As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Pattern2_Finish As System.Windows.Forms.DateTimePicker
    Friend WithEvents Booking_Date_to As System.Windows.Forms.DateTimePicker
    Friend WithEvents Booking_label As System.Windows.Forms.Label
    Friend WithEvents Unselect As Button
    Friend WithEvents Select_All As Button
End Class
