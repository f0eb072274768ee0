Partial Class Make_Booking
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Make_Booking))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Room_list = New System.Windows.Forms.CheckedListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Event_List = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Administrator_List = New System.Windows.Forms.ComboBox()
        Me.Booking_Date = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Booking_Time = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Booking_Period = New System.Windows.Forms.DateTimePicker()
        Me.Btn_Add_Administrator = New System.Windows.Forms.Button()
        Me.Btn_Add_Event = New System.Windows.Forms.Button()
        Me.Btn_Add_Room = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Contact_Surname = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Contact_Phone = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Contact_Mobile = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Contact_Email = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Contact_Notes = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Finished_Time = New System.Windows.Forms.Label()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Date_Book = New System.Windows.Forms.RadioButton()
        Me.Pattern_Book1 = New System.Windows.Forms.RadioButton()
        Me.Pattern1_panel = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Pattern_Available_Day = New System.Windows.Forms.ComboBox()
        Me.Bk5 = New System.Windows.Forms.CheckBox()
        Me.Bk4 = New System.Windows.Forms.CheckBox()
        Me.Bk3 = New System.Windows.Forms.CheckBox()
        Me.Bk2 = New System.Windows.Forms.CheckBox()
        Me.Bk1 = New System.Windows.Forms.CheckBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Created_Date = New System.Windows.Forms.DateTimePicker()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btn_Share = New System.Windows.Forms.Button()
        Me.Btn_check_Conflict = New System.Windows.Forms.Button()
        Me.Btn_Booking_Pattern = New System.Windows.Forms.Button()
        Me.Btn_Find_People = New System.Windows.Forms.Button()
        Me.Btn_Default_Period = New System.Windows.Forms.Button()
        Me.Btn_Default_Time = New System.Windows.Forms.Button()
        Me.Btn_help = New System.Windows.Forms.Button()
        Me.Btn_Book = New System.Windows.Forms.Button()
        Me.Exclusion_Dates = New System.Windows.Forms.DataGridView()
        Me.Date_C = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.where_c = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Contact_Given = New System.Windows.Forms.TextBox()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.btn_address_email = New System.Windows.Forms.Button()
        Me.btn_address_sms = New System.Windows.Forms.Button()
        Me.Btn_New = New System.Windows.Forms.Button()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Pattern_Book2 = New System.Windows.Forms.RadioButton()
        Me.Pattern2_Week = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Pattern2_Day = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Pattern2_Start = New System.Windows.Forms.DateTimePicker()
        Me.Pattern2_panel = New System.Windows.Forms.Panel()
        Me.Pattern2_Finish = New System.Windows.Forms.DateTimePicker()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Btn_Delete = New System.Windows.Forms.Button()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Reminder = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Unselect = New System.Windows.Forms.Button()
        Me.Select_All = New System.Windows.Forms.Button()
        Me.Booking_Date_to = New System.Windows.Forms.DateTimePicker()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Pattern1_panel.SuspendLayout()
        CType(Me.Exclusion_Dates, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Pattern2_panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'Room_list
        '
        Me.Room_list.CheckOnClick = True
        Me.Room_list.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Room_list.FormattingEnabled = True
        Me.Room_list.Location = New System.Drawing.Point(455, 249)
        Me.Room_list.Name = "Room_list"
        Me.Room_list.Size = New System.Drawing.Size(260, 225)
        Me.Room_list.TabIndex = 29
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(437, 221)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(68, 18)
        Me.Label2.TabIndex = 580
        Me.Label2.Text = "* Rooms"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(17, 222)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(114, 18)
        Me.Label3.TabIndex = 581
        Me.Label3.Text = "* Event"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Event_List
        '
        Me.Event_List.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Event_List.FormattingEnabled = True
        Me.Event_List.Location = New System.Drawing.Point(132, 219)
        Me.Event_List.MaxLength = 40
        Me.Event_List.Name = "Event_List"
        Me.Event_List.Size = New System.Drawing.Size(257, 24)
        Me.Event_List.TabIndex = 20
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(17, 252)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(114, 18)
        Me.Label4.TabIndex = 583
        Me.Label4.Text = "* Administrator"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Administrator_List
        '
        Me.Administrator_List.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Administrator_List.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Administrator_List.FormattingEnabled = True
        Me.Administrator_List.Location = New System.Drawing.Point(132, 249)
        Me.Administrator_List.Name = "Administrator_List"
        Me.Administrator_List.Size = New System.Drawing.Size(257, 24)
        Me.Administrator_List.TabIndex = 21
        '
        'Booking_Date
        '
        Me.Booking_Date.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Booking_Date.Location = New System.Drawing.Point(132, 59)
        Me.Booking_Date.Name = "Booking_Date"
        Me.Booking_Date.Size = New System.Drawing.Size(276, 26)
        Me.Booking_Date.TabIndex = 8
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(43, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 20)
        Me.Label1.TabIndex = 588
        Me.Label1.Text = "Start Time"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Booking_Time
        '
        Me.Booking_Time.CustomFormat = "hh:mm tt"
        Me.Booking_Time.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Booking_Time.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Booking_Time.Location = New System.Drawing.Point(132, 10)
        Me.Booking_Time.Name = "Booking_Time"
        Me.Booking_Time.ShowUpDown = True
        Me.Booking_Time.Size = New System.Drawing.Size(99, 26)
        Me.Booking_Time.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(279, 13)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(55, 20)
        Me.Label6.TabIndex = 591
        Me.Label6.Text = "Period"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Booking_Period
        '
        Me.Booking_Period.CustomFormat = "HH:mm"
        Me.Booking_Period.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Booking_Period.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Booking_Period.Location = New System.Drawing.Point(335, 10)
        Me.Booking_Period.Name = "Booking_Period"
        Me.Booking_Period.ShowUpDown = True
        Me.Booking_Period.Size = New System.Drawing.Size(99, 26)
        Me.Booking_Period.TabIndex = 3
        '
        'Btn_Add_Administrator
        '
        Me.Btn_Add_Administrator.Location = New System.Drawing.Point(399, 249)
        Me.Btn_Add_Administrator.Name = "Btn_Add_Administrator"
        Me.Btn_Add_Administrator.Size = New System.Drawing.Size(35, 24)
        Me.Btn_Add_Administrator.TabIndex = 43
        Me.Btn_Add_Administrator.Text = "..."
        Me.Btn_Add_Administrator.UseVisualStyleBackColor = True
        '
        'Btn_Add_Event
        '
        Me.Btn_Add_Event.Location = New System.Drawing.Point(399, 218)
        Me.Btn_Add_Event.Name = "Btn_Add_Event"
        Me.Btn_Add_Event.Size = New System.Drawing.Size(35, 24)
        Me.Btn_Add_Event.TabIndex = 42
        Me.Btn_Add_Event.Text = "..."
        Me.Btn_Add_Event.UseVisualStyleBackColor = True
        '
        'Btn_Add_Room
        '
        Me.Btn_Add_Room.Location = New System.Drawing.Point(680, 219)
        Me.Btn_Add_Room.Name = "Btn_Add_Room"
        Me.Btn_Add_Room.Size = New System.Drawing.Size(35, 24)
        Me.Btn_Add_Room.TabIndex = 47
        Me.Btn_Add_Room.Text = "..."
        Me.Btn_Add_Room.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(17, 311)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(114, 18)
        Me.Label7.TabIndex = 601
        Me.Label7.Text = "Contact Surname"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Contact_Surname
        '
        Me.Contact_Surname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Contact_Surname.Location = New System.Drawing.Point(132, 308)
        Me.Contact_Surname.MaxLength = 30
        Me.Contact_Surname.Name = "Contact_Surname"
        Me.Contact_Surname.Size = New System.Drawing.Size(257, 22)
        Me.Contact_Surname.TabIndex = 23
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(17, 366)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(114, 18)
        Me.Label8.TabIndex = 603
        Me.Label8.Text = "Contact Phone"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Contact_Phone
        '
        Me.Contact_Phone.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Contact_Phone.Location = New System.Drawing.Point(132, 364)
        Me.Contact_Phone.MaxLength = 30
        Me.Contact_Phone.Name = "Contact_Phone"
        Me.Contact_Phone.Size = New System.Drawing.Size(257, 22)
        Me.Contact_Phone.TabIndex = 25
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(17, 395)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(114, 18)
        Me.Label9.TabIndex = 605
        Me.Label9.Text = "Contact Mobile"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Contact_Mobile
        '
        Me.Contact_Mobile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Contact_Mobile.Location = New System.Drawing.Point(132, 392)
        Me.Contact_Mobile.MaxLength = 30
        Me.Contact_Mobile.Name = "Contact_Mobile"
        Me.Contact_Mobile.Size = New System.Drawing.Size(257, 22)
        Me.Contact_Mobile.TabIndex = 26
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(17, 424)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(114, 18)
        Me.Label10.TabIndex = 607
        Me.Label10.Text = "Contact Email"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Contact_Email
        '
        Me.Contact_Email.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Contact_Email.Location = New System.Drawing.Point(132, 422)
        Me.Contact_Email.MaxLength = 80
        Me.Contact_Email.Name = "Contact_Email"
        Me.Contact_Email.Size = New System.Drawing.Size(257, 22)
        Me.Contact_Email.TabIndex = 27
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(17, 504)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(114, 18)
        Me.Label11.TabIndex = 608
        Me.Label11.Text = "Notes"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Contact_Notes
        '
        Me.Contact_Notes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Contact_Notes.Location = New System.Drawing.Point(132, 505)
        Me.Contact_Notes.MaxLength = 5000
        Me.Contact_Notes.Multiline = True
        Me.Contact_Notes.Name = "Contact_Notes"
        Me.Contact_Notes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Contact_Notes.Size = New System.Drawing.Size(583, 154)
        Me.Contact_Notes.TabIndex = 30
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(485, 13)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(102, 20)
        Me.Label12.TabIndex = 613
        Me.Label12.Text = "Finish Time:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Finished_Time
        '
        Me.Finished_Time.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Finished_Time.ForeColor = System.Drawing.Color.Navy
        Me.Finished_Time.Location = New System.Drawing.Point(590, 13)
        Me.Finished_Time.Name = "Finished_Time"
        Me.Finished_Time.Size = New System.Drawing.Size(116, 20)
        Me.Finished_Time.TabIndex = 614
        Me.Finished_Time.Text = "Booking Time"
        '
        'GroupBox8
        '
        Me.GroupBox8.Location = New System.Drawing.Point(0, 206)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(731, 2)
        Me.GroupBox8.TabIndex = 615
        Me.GroupBox8.TabStop = False
        '
        'Date_Book
        '
        Me.Date_Book.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Date_Book.Checked = True
        Me.Date_Book.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_Book.Location = New System.Drawing.Point(13, 60)
        Me.Date_Book.Name = "Date_Book"
        Me.Date_Book.Size = New System.Drawing.Size(104, 24)
        Me.Date_Book.TabIndex = 5
        Me.Date_Book.TabStop = True
        Me.Date_Book.Text = "By Date"
        Me.Date_Book.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Date_Book.UseVisualStyleBackColor = True
        '
        'Pattern_Book1
        '
        Me.Pattern_Book1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Pattern_Book1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pattern_Book1.Location = New System.Drawing.Point(3, 97)
        Me.Pattern_Book1.Name = "Pattern_Book1"
        Me.Pattern_Book1.Size = New System.Drawing.Size(114, 24)
        Me.Pattern_Book1.TabIndex = 6
        Me.Pattern_Book1.Text = "By Pattern 1"
        Me.Pattern_Book1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Pattern_Book1.UseVisualStyleBackColor = True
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
        Me.Pattern1_panel.Location = New System.Drawing.Point(123, 91)
        Me.Pattern1_panel.Name = "Pattern1_panel"
        Me.Pattern1_panel.Size = New System.Drawing.Size(577, 38)
        Me.Pattern1_panel.TabIndex = 618
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(439, 6)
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
        Me.Pattern_Available_Day.Location = New System.Drawing.Point(318, 2)
        Me.Pattern_Available_Day.Name = "Pattern_Available_Day"
        Me.Pattern_Available_Day.Size = New System.Drawing.Size(117, 28)
        Me.Pattern_Available_Day.TabIndex = 15
        '
        'Bk5
        '
        Me.Bk5.AutoSize = True
        Me.Bk5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bk5.Location = New System.Drawing.Point(234, 6)
        Me.Bk5.Name = "Bk5"
        Me.Bk5.Size = New System.Drawing.Size(51, 24)
        Me.Bk5.TabIndex = 14
        Me.Bk5.Text = "5th"
        Me.Bk5.UseVisualStyleBackColor = True
        '
        'Bk4
        '
        Me.Bk4.AutoSize = True
        Me.Bk4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bk4.Location = New System.Drawing.Point(180, 6)
        Me.Bk4.Name = "Bk4"
        Me.Bk4.Size = New System.Drawing.Size(51, 24)
        Me.Bk4.TabIndex = 13
        Me.Bk4.Text = "4th"
        Me.Bk4.UseVisualStyleBackColor = True
        '
        'Bk3
        '
        Me.Bk3.AutoSize = True
        Me.Bk3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bk3.Location = New System.Drawing.Point(125, 6)
        Me.Bk3.Name = "Bk3"
        Me.Bk3.Size = New System.Drawing.Size(51, 24)
        Me.Bk3.TabIndex = 12
        Me.Bk3.Text = "3rd"
        Me.Bk3.UseVisualStyleBackColor = True
        '
        'Bk2
        '
        Me.Bk2.AutoSize = True
        Me.Bk2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bk2.Location = New System.Drawing.Point(66, 6)
        Me.Bk2.Name = "Bk2"
        Me.Bk2.Size = New System.Drawing.Size(55, 24)
        Me.Bk2.TabIndex = 11
        Me.Bk2.Text = "2nd"
        Me.Bk2.UseVisualStyleBackColor = True
        '
        'Bk1
        '
        Me.Bk1.AutoSize = True
        Me.Bk1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bk1.Location = New System.Drawing.Point(9, 6)
        Me.Bk1.Name = "Bk1"
        Me.Bk1.Size = New System.Drawing.Size(50, 24)
        Me.Bk1.TabIndex = 10
        Me.Bk1.Text = "1st"
        Me.Bk1.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(17, 282)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(114, 18)
        Me.Label13.TabIndex = 619
        Me.Label13.Text = "Booking Created"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Created_Date
        '
        Me.Created_Date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Created_Date.Location = New System.Drawing.Point(132, 279)
        Me.Created_Date.Name = "Created_Date"
        Me.Created_Date.Size = New System.Drawing.Size(257, 22)
        Me.Created_Date.TabIndex = 22
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(729, -10)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(2, 700)
        Me.GroupBox1.TabIndex = 622
        Me.GroupBox1.TabStop = False
        '
        'btn_Share
        '
        Me.btn_Share.Enabled = False
        Me.btn_Share.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Share.Image = CType(resources.GetObject("btn_Share.Image"), System.Drawing.Image)
        Me.btn_Share.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Share.Location = New System.Drawing.Point(745, 203)
        Me.btn_Share.Name = "btn_Share"
        Me.btn_Share.Size = New System.Drawing.Size(110, 43)
        Me.btn_Share.TabIndex = 35
        Me.btn_Share.Text = "Shared" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "&Venue"
        Me.btn_Share.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Share.UseVisualStyleBackColor = True
        '
        'Btn_check_Conflict
        '
        Me.Btn_check_Conflict.Enabled = False
        Me.Btn_check_Conflict.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_check_Conflict.Image = CType(resources.GetObject("Btn_check_Conflict.Image"), System.Drawing.Image)
        Me.Btn_check_Conflict.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_check_Conflict.Location = New System.Drawing.Point(745, 154)
        Me.Btn_check_Conflict.Name = "Btn_check_Conflict"
        Me.Btn_check_Conflict.Size = New System.Drawing.Size(110, 43)
        Me.Btn_check_Conflict.TabIndex = 34
        Me.Btn_check_Conflict.Text = "Chec&k" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Conflict"
        Me.Btn_check_Conflict.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_check_Conflict.UseVisualStyleBackColor = True
        '
        'Btn_Booking_Pattern
        '
        Me.Btn_Booking_Pattern.Enabled = False
        Me.Btn_Booking_Pattern.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Booking_Pattern.Image = CType(resources.GetObject("Btn_Booking_Pattern.Image"), System.Drawing.Image)
        Me.Btn_Booking_Pattern.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Booking_Pattern.Location = New System.Drawing.Point(745, 105)
        Me.Btn_Booking_Pattern.Name = "Btn_Booking_Pattern"
        Me.Btn_Booking_Pattern.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Booking_Pattern.TabIndex = 33
        Me.Btn_Booking_Pattern.Text = "E&xclusion Dates"
        Me.Btn_Booking_Pattern.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Booking_Pattern.UseVisualStyleBackColor = True
        '
        'Btn_Find_People
        '
        Me.Btn_Find_People.Image = CType(resources.GetObject("Btn_Find_People.Image"), System.Drawing.Image)
        Me.Btn_Find_People.Location = New System.Drawing.Point(399, 307)
        Me.Btn_Find_People.Name = "Btn_Find_People"
        Me.Btn_Find_People.Size = New System.Drawing.Size(35, 24)
        Me.Btn_Find_People.TabIndex = 44
        Me.Btn_Find_People.UseVisualStyleBackColor = True
        '
        'Btn_Default_Period
        '
        Me.Btn_Default_Period.Image = CType(resources.GetObject("Btn_Default_Period.Image"), System.Drawing.Image)
        Me.Btn_Default_Period.Location = New System.Drawing.Point(440, 8)
        Me.Btn_Default_Period.Name = "Btn_Default_Period"
        Me.Btn_Default_Period.Size = New System.Drawing.Size(35, 31)
        Me.Btn_Default_Period.TabIndex = 4
        Me.Btn_Default_Period.Text = "DF"
        Me.Btn_Default_Period.UseVisualStyleBackColor = True
        '
        'Btn_Default_Time
        '
        Me.Btn_Default_Time.Image = CType(resources.GetObject("Btn_Default_Time.Image"), System.Drawing.Image)
        Me.Btn_Default_Time.Location = New System.Drawing.Point(237, 8)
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
        Me.Btn_help.Location = New System.Drawing.Point(745, 568)
        Me.Btn_help.Name = "Btn_help"
        Me.Btn_help.Size = New System.Drawing.Size(110, 43)
        Me.Btn_help.TabIndex = 40
        Me.Btn_help.Text = "&Help"
        Me.Btn_help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_help.UseVisualStyleBackColor = True
        '
        'Btn_Book
        '
        Me.Btn_Book.Enabled = False
        Me.Btn_Book.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Book.Image = CType(resources.GetObject("Btn_Book.Image"), System.Drawing.Image)
        Me.Btn_Book.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Book.Location = New System.Drawing.Point(745, 8)
        Me.Btn_Book.Name = "Btn_Book"
        Me.Btn_Book.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Book.TabIndex = 31
        Me.Btn_Book.Text = "&Book"
        Me.Btn_Book.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Book.UseVisualStyleBackColor = True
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
        Me.Exclusion_Dates.Location = New System.Drawing.Point(186, 687)
        Me.Exclusion_Dates.MultiSelect = False
        Me.Exclusion_Dates.Name = "Exclusion_Dates"
        Me.Exclusion_Dates.ReadOnly = True
        Me.Exclusion_Dates.RowHeadersVisible = False
        Me.Exclusion_Dates.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Exclusion_Dates.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Exclusion_Dates.Size = New System.Drawing.Size(431, 104)
        Me.Exclusion_Dates.TabIndex = 623
        '
        'Date_C
        '
        Me.Date_C.DataPropertyName = "backup_date"
        DataGridViewCellStyle1.Format = "f"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.Date_C.DefaultCellStyle = DataGridViewCellStyle1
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
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(17, 338)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(114, 18)
        Me.Label14.TabIndex = 624
        Me.Label14.Text = "Contact Name"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Contact_Given
        '
        Me.Contact_Given.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Contact_Given.Location = New System.Drawing.Point(132, 336)
        Me.Contact_Given.MaxLength = 30
        Me.Contact_Given.Name = "Contact_Given"
        Me.Contact_Given.Size = New System.Drawing.Size(257, 22)
        Me.Contact_Given.TabIndex = 24
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(745, 617)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 41
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'btn_address_email
        '
        Me.btn_address_email.Enabled = False
        Me.btn_address_email.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_address_email.Image = CType(resources.GetObject("btn_address_email.Image"), System.Drawing.Image)
        Me.btn_address_email.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_address_email.Location = New System.Drawing.Point(745, 479)
        Me.btn_address_email.Name = "btn_address_email"
        Me.btn_address_email.Size = New System.Drawing.Size(110, 43)
        Me.btn_address_email.TabIndex = 39
        Me.btn_address_email.Text = "&Email"
        Me.btn_address_email.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_address_email.UseVisualStyleBackColor = True
        '
        'btn_address_sms
        '
        Me.btn_address_sms.Enabled = False
        Me.btn_address_sms.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_address_sms.Image = CType(resources.GetObject("btn_address_sms.Image"), System.Drawing.Image)
        Me.btn_address_sms.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_address_sms.Location = New System.Drawing.Point(745, 430)
        Me.btn_address_sms.Name = "btn_address_sms"
        Me.btn_address_sms.Size = New System.Drawing.Size(110, 43)
        Me.btn_address_sms.TabIndex = 38
        Me.btn_address_sms.Text = "&SMS"
        Me.btn_address_sms.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_address_sms.UseVisualStyleBackColor = True
        '
        'Btn_New
        '
        Me.Btn_New.Enabled = False
        Me.Btn_New.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_New.Image = CType(resources.GetObject("Btn_New.Image"), System.Drawing.Image)
        Me.Btn_New.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_New.Location = New System.Drawing.Point(745, 57)
        Me.Btn_New.Name = "Btn_New"
        Me.Btn_New.Size = New System.Drawing.Size(110, 43)
        Me.Btn_New.TabIndex = 32
        Me.Btn_New.Text = "&New"
        Me.Btn_New.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_New.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(-1, 640)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(128, 18)
        Me.Label15.TabIndex = 626
        Me.Label15.Text = "* = Required Fields"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Pattern_Book2
        '
        Me.Pattern_Book2.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Pattern_Book2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pattern_Book2.Location = New System.Drawing.Point(3, 136)
        Me.Pattern_Book2.Name = "Pattern_Book2"
        Me.Pattern_Book2.Size = New System.Drawing.Size(114, 24)
        Me.Pattern_Book2.TabIndex = 7
        Me.Pattern_Book2.Text = "By Pattern 2"
        Me.Pattern_Book2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Pattern_Book2.UseVisualStyleBackColor = True
        '
        'Pattern2_Week
        '
        Me.Pattern2_Week.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Pattern2_Week.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pattern2_Week.FormattingEnabled = True
        Me.Pattern2_Week.Location = New System.Drawing.Point(66, 4)
        Me.Pattern2_Week.Name = "Pattern2_Week"
        Me.Pattern2_Week.Size = New System.Drawing.Size(117, 28)
        Me.Pattern2_Week.TabIndex = 16
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(35, 41)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(30, 22)
        Me.Label16.TabIndex = 629
        Me.Label16.Text = "on"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Pattern2_Day
        '
        Me.Pattern2_Day.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Pattern2_Day.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pattern2_Day.FormattingEnabled = True
        Me.Pattern2_Day.Location = New System.Drawing.Point(66, 38)
        Me.Pattern2_Day.Name = "Pattern2_Day"
        Me.Pattern2_Day.Size = New System.Drawing.Size(117, 28)
        Me.Pattern2_Day.TabIndex = 17
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(266, 6)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(50, 22)
        Me.Label17.TabIndex = 631
        Me.Label17.Text = "Start"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Pattern2_Start
        '
        Me.Pattern2_Start.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pattern2_Start.Location = New System.Drawing.Point(317, 3)
        Me.Pattern2_Start.Name = "Pattern2_Start"
        Me.Pattern2_Start.Size = New System.Drawing.Size(277, 26)
        Me.Pattern2_Start.TabIndex = 18
        '
        'Pattern2_panel
        '
        Me.Pattern2_panel.Controls.Add(Me.Pattern2_Finish)
        Me.Pattern2_panel.Controls.Add(Me.Label19)
        Me.Pattern2_panel.Controls.Add(Me.Pattern2_Start)
        Me.Pattern2_panel.Controls.Add(Me.Label17)
        Me.Pattern2_panel.Controls.Add(Me.Pattern2_Day)
        Me.Pattern2_panel.Controls.Add(Me.Label16)
        Me.Pattern2_panel.Controls.Add(Me.Pattern2_Week)
        Me.Pattern2_panel.Controls.Add(Me.Label18)
        Me.Pattern2_panel.Enabled = False
        Me.Pattern2_panel.Location = New System.Drawing.Point(123, 130)
        Me.Pattern2_panel.Name = "Pattern2_panel"
        Me.Pattern2_panel.Size = New System.Drawing.Size(600, 73)
        Me.Pattern2_panel.TabIndex = 633
        '
        'Pattern2_Finish
        '
        Me.Pattern2_Finish.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pattern2_Finish.Location = New System.Drawing.Point(317, 36)
        Me.Pattern2_Finish.Name = "Pattern2_Finish"
        Me.Pattern2_Finish.Size = New System.Drawing.Size(277, 26)
        Me.Pattern2_Finish.TabIndex = 19
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(253, 39)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(63, 22)
        Me.Label19.TabIndex = 634
        Me.Label19.Text = "Finish"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(11, 7)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(54, 22)
        Me.Label18.TabIndex = 633
        Me.Label18.Text = "Every"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GroupBox2
        '
        Me.GroupBox2.Location = New System.Drawing.Point(0, 46)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(731, 2)
        Me.GroupBox2.TabIndex = 634
        Me.GroupBox2.TabStop = False
        '
        'Btn_Delete
        '
        Me.Btn_Delete.Enabled = False
        Me.Btn_Delete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Delete.Image = CType(resources.GetObject("Btn_Delete.Image"), System.Drawing.Image)
        Me.Btn_Delete.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Delete.Location = New System.Drawing.Point(746, 301)
        Me.Btn_Delete.Name = "Btn_Delete"
        Me.Btn_Delete.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Delete.TabIndex = 37
        Me.Btn_Delete.Text = "&Delete"
        Me.Btn_Delete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Delete.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(17, 452)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(114, 18)
        Me.Label20.TabIndex = 636
        Me.Label20.Text = "Alert Reminder"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Reminder
        '
        Me.Reminder.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Reminder.Location = New System.Drawing.Point(132, 450)
        Me.Reminder.MaxLength = 2
        Me.Reminder.Name = "Reminder"
        Me.Reminder.Size = New System.Drawing.Size(41, 22)
        Me.Reminder.TabIndex = 28
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(178, 452)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(255, 18)
        Me.Label21.TabIndex = 638
        Me.Label21.Text = "Days before Booking Date"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox3
        '
        Me.GroupBox3.Location = New System.Drawing.Point(441, 201)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(2, 289)
        Me.GroupBox3.TabIndex = 639
        Me.GroupBox3.TabStop = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Location = New System.Drawing.Point(0, 487)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(731, 2)
        Me.GroupBox4.TabIndex = 640
        Me.GroupBox4.TabStop = False
        '
        'Unselect
        '
        Me.Unselect.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Unselect.Image = CType(resources.GetObject("Unselect.Image"), System.Drawing.Image)
        Me.Unselect.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Unselect.Location = New System.Drawing.Point(654, 219)
        Me.Unselect.Name = "Unselect"
        Me.Unselect.Size = New System.Drawing.Size(24, 24)
        Me.Unselect.TabIndex = 46
        Me.Unselect.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Unselect.UseVisualStyleBackColor = True
        '
        'Select_All
        '
        Me.Select_All.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Select_All.Image = CType(resources.GetObject("Select_All.Image"), System.Drawing.Image)
        Me.Select_All.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Select_All.Location = New System.Drawing.Point(631, 219)
        Me.Select_All.Name = "Select_All"
        Me.Select_All.Size = New System.Drawing.Size(24, 24)
        Me.Select_All.TabIndex = 45
        Me.Select_All.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Select_All.UseVisualStyleBackColor = True
        '
        'Booking_Date_to
        '
        Me.Booking_Date_to.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Booking_Date_to.Location = New System.Drawing.Point(441, 59)
        Me.Booking_Date_to.Name = "Booking_Date_to"
        Me.Booking_Date_to.Size = New System.Drawing.Size(276, 26)
        Me.Booking_Date_to.TabIndex = 9
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(410, 61)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(26, 22)
        Me.Label22.TabIndex = 644
        Me.Label22.Text = "to"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Make_Booking
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(868, 675)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Booking_Date_to)
        Me.Controls.Add(Me.Unselect)
        Me.Controls.Add(Me.Select_All)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Reminder)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Btn_Delete)
        Me.Controls.Add(Me.Pattern2_panel)
        Me.Controls.Add(Me.Pattern_Book2)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Btn_New)
        Me.Controls.Add(Me.btn_address_email)
        Me.Controls.Add(Me.btn_address_sms)
        Me.Controls.Add(Me.Btn_Close)
        Me.Controls.Add(Me.Contact_Given)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Exclusion_Dates)
        Me.Controls.Add(Me.btn_Share)
        Me.Controls.Add(Me.Created_Date)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Pattern1_panel)
        Me.Controls.Add(Me.Pattern_Book1)
        Me.Controls.Add(Me.Date_Book)
        Me.Controls.Add(Me.Finished_Time)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Btn_check_Conflict)
        Me.Controls.Add(Me.Btn_Booking_Pattern)
        Me.Controls.Add(Me.Btn_Find_People)
        Me.Controls.Add(Me.Contact_Notes)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Contact_Email)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Contact_Mobile)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Contact_Phone)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Contact_Surname)
        Me.Controls.Add(Me.Btn_Default_Period)
        Me.Controls.Add(Me.Btn_Default_Time)
        Me.Controls.Add(Me.Btn_Add_Room)
        Me.Controls.Add(Me.Btn_Add_Event)
        Me.Controls.Add(Me.Btn_Add_Administrator)
        Me.Controls.Add(Me.Booking_Period)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Booking_Time)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Booking_Date)
        Me.Controls.Add(Me.Room_list)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Event_List)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Administrator_List)
        Me.Controls.Add(Me.Btn_help)
        Me.Controls.Add(Me.Btn_Book)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Label2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Make_Booking"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "268"
        Me.Text = "Make New Booking"
        Me.Pattern1_panel.ResumeLayout(False)
        Me.Pattern1_panel.PerformLayout()
        CType(Me.Exclusion_Dates, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Pattern2_panel.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
