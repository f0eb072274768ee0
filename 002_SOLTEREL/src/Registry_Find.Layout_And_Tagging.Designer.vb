Partial Class Registry_Find
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Registry_Find))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Find_Tab = New System.Windows.Forms.TabControl()
        Me.Tab_Commitment = New System.Windows.Forms.TabPage()
        Me.btn_untag = New System.Windows.Forms.Button()
        Me.btn_tag = New System.Windows.Forms.Button()
        Me.Comm_Search = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Commitment_Order_Date = New System.Windows.Forms.RadioButton()
        Me.Commitment_Order_Surname = New System.Windows.Forms.RadioButton()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.c_Year_record = New System.Windows.Forms.ComboBox()
        Me.C_Date = New System.Windows.Forms.RadioButton()
        Me.C_Year = New System.Windows.Forms.RadioButton()
        Me.btn_Commitment_findagain = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Commitment_Date_to = New System.Windows.Forms.DateTimePicker()
        Me.Commitment_Date_From = New System.Windows.Forms.DateTimePicker()
        Me.Commitment_find = New System.Windows.Forms.DataGridView()
        Me.Column2 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.history_surname_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Sponsor_list = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Comittment_Officiating = New System.Windows.Forms.ComboBox()
        Me.Commitment_Location = New System.Windows.Forms.ComboBox()
        Me.Commitment_Type = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Tab_Marriage = New System.Windows.Forms.TabPage()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Marriage_Search = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Marriage_Order_Surname = New System.Windows.Forms.RadioButton()
        Me.Marriage_Order_Date = New System.Windows.Forms.RadioButton()
        Me.M_Date = New System.Windows.Forms.RadioButton()
        Me.M_Year_record = New System.Windows.Forms.ComboBox()
        Me.M_Year = New System.Windows.Forms.RadioButton()
        Me.Btn_Marriage_Find_Again = New System.Windows.Forms.Button()
        Me.Marriage_Find = New System.Windows.Forms.DataGridView()
        Me.DataGridViewCheckBoxColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Marriage_Date_to = New System.Windows.Forms.DateTimePicker()
        Me.Marriage_Date_From = New System.Windows.Forms.DateTimePicker()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Marriage_Officiating = New System.Windows.Forms.ComboBox()
        Me.Marriage_Location = New System.Windows.Forms.ComboBox()
        Me.Tab_Funeral = New System.Windows.Forms.TabPage()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Funeral_Search = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Funeral_Order_Surname = New System.Windows.Forms.RadioButton()
        Me.Funeral_Order_Date = New System.Windows.Forms.RadioButton()
        Me.F_Date = New System.Windows.Forms.RadioButton()
        Me.F_Year_record = New System.Windows.Forms.ComboBox()
        Me.F_Year = New System.Windows.Forms.RadioButton()
        Me.Btn_Funeral_Find_Again = New System.Windows.Forms.Button()
        Me.Funeral_Find = New System.Windows.Forms.DataGridView()
        Me.DataGridViewCheckBoxColumn2 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Funeral_Date_to = New System.Windows.Forms.DateTimePicker()
        Me.Funeral_Date_From = New System.Windows.Forms.DateTimePicker()
        Me.Funeral_Interment = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Directors = New System.Windows.Forms.ComboBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Funeral_Officiating = New System.Windows.Forms.ComboBox()
        Me.Funeral_Location = New System.Windows.Forms.ComboBox()
        Me.btn_address_map = New System.Windows.Forms.Button()
        Me.btn_address_email = New System.Windows.Forms.Button()
        Me.btn_address_sms = New System.Windows.Forms.Button()
        Me.btn_address_open = New System.Windows.Forms.Button()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.Btn_help = New System.Windows.Forms.Button()
        Me.Find_Tab.SuspendLayout()
        Me.Tab_Commitment.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.Commitment_find, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_Marriage.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.Marriage_Find, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_Funeral.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.Funeral_Find, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Find_Tab
        '
        Me.Find_Tab.Controls.Add(Me.Tab_Commitment)
        Me.Find_Tab.Controls.Add(Me.Tab_Marriage)
        Me.Find_Tab.Controls.Add(Me.Tab_Funeral)
        Me.Find_Tab.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Find_Tab.ItemSize = New System.Drawing.Size(130, 30)
        Me.Find_Tab.Location = New System.Drawing.Point(7, 9)
        Me.Find_Tab.Name = "Find_Tab"
        Me.Find_Tab.SelectedIndex = 0
        Me.Find_Tab.Size = New System.Drawing.Size(971, 606)
        Me.Find_Tab.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.Find_Tab.TabIndex = 501
        '
        'Tab_Commitment
        '
        Me.Tab_Commitment.BackColor = System.Drawing.SystemColors.Control
        Me.Tab_Commitment.Controls.Add(Me.btn_untag)
        Me.Tab_Commitment.Controls.Add(Me.btn_tag)
        Me.Tab_Commitment.Controls.Add(Me.Comm_Search)
        Me.Tab_Commitment.Controls.Add(Me.Label10)
        Me.Tab_Commitment.Controls.Add(Me.Panel1)
        Me.Tab_Commitment.Controls.Add(Me.c_Year_record)
        Me.Tab_Commitment.Controls.Add(Me.C_Date)
        Me.Tab_Commitment.Controls.Add(Me.C_Year)
        Me.Tab_Commitment.Controls.Add(Me.btn_Commitment_findagain)
        Me.Tab_Commitment.Controls.Add(Me.Label7)
        Me.Tab_Commitment.Controls.Add(Me.Label4)
        Me.Tab_Commitment.Controls.Add(Me.Commitment_Date_to)
        Me.Tab_Commitment.Controls.Add(Me.Commitment_Date_From)
        Me.Tab_Commitment.Controls.Add(Me.Commitment_find)
        Me.Tab_Commitment.Controls.Add(Me.Sponsor_list)
        Me.Tab_Commitment.Controls.Add(Me.Label15)
        Me.Tab_Commitment.Controls.Add(Me.Label2)
        Me.Tab_Commitment.Controls.Add(Me.Label1)
        Me.Tab_Commitment.Controls.Add(Me.Comittment_Officiating)
        Me.Tab_Commitment.Controls.Add(Me.Commitment_Location)
        Me.Tab_Commitment.Controls.Add(Me.Commitment_Type)
        Me.Tab_Commitment.Controls.Add(Me.Label3)
        Me.Tab_Commitment.Location = New System.Drawing.Point(4, 34)
        Me.Tab_Commitment.Name = "Tab_Commitment"
        Me.Tab_Commitment.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Commitment.Size = New System.Drawing.Size(963, 568)
        Me.Tab_Commitment.TabIndex = 0
        Me.Tab_Commitment.Text = "Commitment"
        '
        'btn_untag
        '
        Me.btn_untag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_untag.Image = CType(resources.GetObject("btn_untag.Image"), System.Drawing.Image)
        Me.btn_untag.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_untag.Location = New System.Drawing.Point(934, 139)
        Me.btn_untag.Name = "btn_untag"
        Me.btn_untag.Size = New System.Drawing.Size(24, 24)
        Me.btn_untag.TabIndex = 562
        Me.btn_untag.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_untag.UseVisualStyleBackColor = True
        '
        'btn_tag
        '
        Me.btn_tag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_tag.Image = CType(resources.GetObject("btn_tag.Image"), System.Drawing.Image)
        Me.btn_tag.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_tag.Location = New System.Drawing.Point(911, 139)
        Me.btn_tag.Name = "btn_tag"
        Me.btn_tag.Size = New System.Drawing.Size(24, 24)
        Me.btn_tag.TabIndex = 561
        Me.btn_tag.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_tag.UseVisualStyleBackColor = True
        '
        'Comm_Search
        '
        Me.Comm_Search.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Comm_Search.Location = New System.Drawing.Point(272, 132)
        Me.Comm_Search.MaxLength = 50
        Me.Comm_Search.Name = "Comm_Search"
        Me.Comm_Search.Size = New System.Drawing.Size(260, 22)
        Me.Comm_Search.TabIndex = 5
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(133, 135)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(133, 16)
        Me.Label10.TabIndex = 560
        Me.Label10.Text = "Text Search"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Commitment_Order_Date)
        Me.Panel1.Controls.Add(Me.Commitment_Order_Surname)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Location = New System.Drawing.Point(591, 79)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(363, 35)
        Me.Panel1.TabIndex = 559
        '
        'Commitment_Order_Date
        '
        Me.Commitment_Order_Date.AutoSize = True
        Me.Commitment_Order_Date.Location = New System.Drawing.Point(226, 7)
        Me.Commitment_Order_Date.Name = "Commitment_Order_Date"
        Me.Commitment_Order_Date.Size = New System.Drawing.Size(132, 20)
        Me.Commitment_Order_Date.TabIndex = 12
        Me.Commitment_Order_Date.Text = "Commitment Date"
        Me.Commitment_Order_Date.UseVisualStyleBackColor = True
        '
        'Commitment_Order_Surname
        '
        Me.Commitment_Order_Surname.AutoSize = True
        Me.Commitment_Order_Surname.Checked = True
        Me.Commitment_Order_Surname.Location = New System.Drawing.Point(84, 7)
        Me.Commitment_Order_Surname.Name = "Commitment_Order_Surname"
        Me.Commitment_Order_Surname.Size = New System.Drawing.Size(80, 20)
        Me.Commitment_Order_Surname.TabIndex = 11
        Me.Commitment_Order_Surname.TabStop = True
        Me.Commitment_Order_Surname.Text = "Surname"
        Me.Commitment_Order_Surname.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(6, 9)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(72, 16)
        Me.Label8.TabIndex = 336
        Me.Label8.Text = "Order By.."
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'c_Year_record
        '
        Me.c_Year_record.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c_Year_record.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_Year_record.FormattingEnabled = True
        Me.c_Year_record.Location = New System.Drawing.Point(675, 14)
        Me.c_Year_record.Name = "c_Year_record"
        Me.c_Year_record.Size = New System.Drawing.Size(103, 24)
        Me.c_Year_record.TabIndex = 7
        '
        'C_Date
        '
        Me.C_Date.AutoSize = True
        Me.C_Date.Location = New System.Drawing.Point(566, 45)
        Me.C_Date.Name = "C_Date"
        Me.C_Date.Size = New System.Drawing.Size(105, 20)
        Me.C_Date.TabIndex = 8
        Me.C_Date.Text = "Filter by Date"
        Me.C_Date.UseVisualStyleBackColor = True
        '
        'C_Year
        '
        Me.C_Year.AutoSize = True
        Me.C_Year.Checked = True
        Me.C_Year.Location = New System.Drawing.Point(566, 16)
        Me.C_Year.Name = "C_Year"
        Me.C_Year.Size = New System.Drawing.Size(105, 20)
        Me.C_Year.TabIndex = 6
        Me.C_Year.TabStop = True
        Me.C_Year.Text = "Filter by Year"
        Me.C_Year.UseVisualStyleBackColor = True
        '
        'btn_Commitment_findagain
        '
        Me.btn_Commitment_findagain.Enabled = False
        Me.btn_Commitment_findagain.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Commitment_findagain.Image = CType(resources.GetObject("btn_Commitment_findagain.Image"), System.Drawing.Image)
        Me.btn_Commitment_findagain.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Commitment_findagain.Location = New System.Drawing.Point(16, 32)
        Me.btn_Commitment_findagain.Name = "btn_Commitment_findagain"
        Me.btn_Commitment_findagain.Size = New System.Drawing.Size(110, 43)
        Me.btn_Commitment_findagain.TabIndex = 13
        Me.btn_Commitment_findagain.Text = "&Search"
        Me.btn_Commitment_findagain.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Commitment_findagain.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(133, 17)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(133, 16)
        Me.Label7.TabIndex = 335
        Me.Label7.Text = "Commitment Type"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Enabled = False
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(786, 46)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(25, 16)
        Me.Label4.TabIndex = 334
        Me.Label4.Text = "To"
        '
        'Commitment_Date_to
        '
        Me.Commitment_Date_to.Enabled = False
        Me.Commitment_Date_to.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Commitment_Date_to.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Commitment_Date_to.Location = New System.Drawing.Point(817, 43)
        Me.Commitment_Date_to.Name = "Commitment_Date_to"
        Me.Commitment_Date_to.Size = New System.Drawing.Size(105, 22)
        Me.Commitment_Date_to.TabIndex = 10
        '
        'Commitment_Date_From
        '
        Me.Commitment_Date_From.Enabled = False
        Me.Commitment_Date_From.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Commitment_Date_From.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Commitment_Date_From.Location = New System.Drawing.Point(675, 43)
        Me.Commitment_Date_From.Name = "Commitment_Date_From"
        Me.Commitment_Date_From.Size = New System.Drawing.Size(105, 22)
        Me.Commitment_Date_From.TabIndex = 9
        '
        'Commitment_find
        '
        Me.Commitment_find.AllowUserToAddRows = False
        Me.Commitment_find.AllowUserToDeleteRows = False
        Me.Commitment_find.AllowUserToResizeColumns = False
        Me.Commitment_find.AllowUserToResizeRows = False
        Me.Commitment_find.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Commitment_find.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Commitment_find.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column2, Me.DataGridViewTextBoxColumn11, Me.Column5, Me.DataGridViewTextBoxColumn12, Me.Column1, Me.history_surname_id})
        Me.Commitment_find.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Commitment_find.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.Commitment_find.Location = New System.Drawing.Point(6, 164)
        Me.Commitment_find.MultiSelect = False
        Me.Commitment_find.Name = "Commitment_find"
        Me.Commitment_find.RowHeadersVisible = False
        Me.Commitment_find.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Commitment_find.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Commitment_find.Size = New System.Drawing.Size(951, 398)
        Me.Commitment_find.TabIndex = 0
        '
        'Column2
        '
        Me.Column2.HeaderText = "Select"
        Me.Column2.Name = "Column2"
        Me.Column2.Width = 70
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "backup_date"
        Me.DataGridViewTextBoxColumn11.HeaderText = "Date"
        Me.DataGridViewTextBoxColumn11.MaxInputLength = 10
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'Column5
        '
        Me.Column5.HeaderText = "Commitment Type"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Width = 230
        '
        'DataGridViewTextBoxColumn12
        '
        DataGridViewCellStyle1.Format = "f"
        Me.DataGridViewTextBoxColumn12.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewTextBoxColumn12.HeaderText = "Surname"
        Me.DataGridViewTextBoxColumn12.MaxInputLength = 40
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        Me.DataGridViewTextBoxColumn12.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn12.Width = 265
        '
        'Column1
        '
        Me.Column1.HeaderText = "Given"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 265
        '
        'history_surname_id
        '
        Me.history_surname_id.HeaderText = "Commitment_id"
        Me.history_surname_id.Name = "history_surname_id"
        Me.history_surname_id.Visible = False
        '
        'Sponsor_list
        '
        Me.Sponsor_list.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Sponsor_list.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sponsor_list.FormattingEnabled = True
        Me.Sponsor_list.Location = New System.Drawing.Point(272, 102)
        Me.Sponsor_list.Name = "Sponsor_list"
        Me.Sponsor_list.Size = New System.Drawing.Size(260, 24)
        Me.Sponsor_list.TabIndex = 4
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(133, 105)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(133, 16)
        Me.Label15.TabIndex = 329
        Me.Label15.Text = "Sponsor Type"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(149, 75)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(117, 16)
        Me.Label2.TabIndex = 305
        Me.Label2.Text = "Officiating Person"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(149, 45)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(117, 16)
        Me.Label1.TabIndex = 304
        Me.Label1.Text = "Location"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Comittment_Officiating
        '
        Me.Comittment_Officiating.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Comittment_Officiating.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Comittment_Officiating.FormattingEnabled = True
        Me.Comittment_Officiating.Location = New System.Drawing.Point(272, 72)
        Me.Comittment_Officiating.Name = "Comittment_Officiating"
        Me.Comittment_Officiating.Size = New System.Drawing.Size(260, 24)
        Me.Comittment_Officiating.TabIndex = 3
        '
        'Commitment_Location
        '
        Me.Commitment_Location.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Commitment_Location.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Commitment_Location.FormattingEnabled = True
        Me.Commitment_Location.Location = New System.Drawing.Point(272, 42)
        Me.Commitment_Location.Name = "Commitment_Location"
        Me.Commitment_Location.Size = New System.Drawing.Size(260, 24)
        Me.Commitment_Location.TabIndex = 2
        '
        'Commitment_Type
        '
        Me.Commitment_Type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Commitment_Type.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Commitment_Type.FormattingEnabled = True
        Me.Commitment_Type.Location = New System.Drawing.Point(272, 12)
        Me.Commitment_Type.Name = "Commitment_Type"
        Me.Commitment_Type.Size = New System.Drawing.Size(260, 24)
        Me.Commitment_Type.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(11, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(0, 0)
        Me.Label3.TabIndex = 303
        Me.Label3.Text = "Commitment Type"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Tab_Marriage
        '
        Me.Tab_Marriage.BackColor = System.Drawing.SystemColors.Control
        Me.Tab_Marriage.Controls.Add(Me.Button1)
        Me.Tab_Marriage.Controls.Add(Me.Button2)
        Me.Tab_Marriage.Controls.Add(Me.Marriage_Search)
        Me.Tab_Marriage.Controls.Add(Me.Label12)
        Me.Tab_Marriage.Controls.Add(Me.Panel2)
        Me.Tab_Marriage.Controls.Add(Me.M_Date)
        Me.Tab_Marriage.Controls.Add(Me.M_Year_record)
        Me.Tab_Marriage.Controls.Add(Me.M_Year)
        Me.Tab_Marriage.Controls.Add(Me.Btn_Marriage_Find_Again)
        Me.Tab_Marriage.Controls.Add(Me.Marriage_Find)
        Me.Tab_Marriage.Controls.Add(Me.Label5)
        Me.Tab_Marriage.Controls.Add(Me.Marriage_Date_to)
        Me.Tab_Marriage.Controls.Add(Me.Marriage_Date_From)
        Me.Tab_Marriage.Controls.Add(Me.Label35)
        Me.Tab_Marriage.Controls.Add(Me.Label36)
        Me.Tab_Marriage.Controls.Add(Me.Marriage_Officiating)
        Me.Tab_Marriage.Controls.Add(Me.Marriage_Location)
        Me.Tab_Marriage.Location = New System.Drawing.Point(4, 34)
        Me.Tab_Marriage.Name = "Tab_Marriage"
        Me.Tab_Marriage.Size = New System.Drawing.Size(963, 568)
        Me.Tab_Marriage.TabIndex = 3
        Me.Tab_Marriage.Text = "Weddings"
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.Location = New System.Drawing.Point(933, 110)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(24, 24)
        Me.Button1.TabIndex = 565
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.Location = New System.Drawing.Point(910, 110)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(24, 24)
        Me.Button2.TabIndex = 564
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Marriage_Search
        '
        Me.Marriage_Search.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Marriage_Search.Location = New System.Drawing.Point(272, 72)
        Me.Marriage_Search.MaxLength = 50
        Me.Marriage_Search.Name = "Marriage_Search"
        Me.Marriage_Search.Size = New System.Drawing.Size(260, 22)
        Me.Marriage_Search.TabIndex = 25
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(133, 75)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(133, 16)
        Me.Label12.TabIndex = 563
        Me.Label12.Text = "Text Search"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.Marriage_Order_Surname)
        Me.Panel2.Controls.Add(Me.Marriage_Order_Date)
        Me.Panel2.Location = New System.Drawing.Point(591, 79)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(363, 29)
        Me.Panel2.TabIndex = 562
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(6, 9)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(72, 16)
        Me.Label11.TabIndex = 336
        Me.Label11.Text = "Order By.."
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Marriage_Order_Surname
        '
        Me.Marriage_Order_Surname.AutoSize = True
        Me.Marriage_Order_Surname.Checked = True
        Me.Marriage_Order_Surname.Location = New System.Drawing.Point(84, 7)
        Me.Marriage_Order_Surname.Name = "Marriage_Order_Surname"
        Me.Marriage_Order_Surname.Size = New System.Drawing.Size(80, 20)
        Me.Marriage_Order_Surname.TabIndex = 31
        Me.Marriage_Order_Surname.TabStop = True
        Me.Marriage_Order_Surname.Text = "Surname"
        Me.Marriage_Order_Surname.UseVisualStyleBackColor = True
        '
        'Marriage_Order_Date
        '
        Me.Marriage_Order_Date.AutoSize = True
        Me.Marriage_Order_Date.Location = New System.Drawing.Point(226, 7)
        Me.Marriage_Order_Date.Name = "Marriage_Order_Date"
        Me.Marriage_Order_Date.Size = New System.Drawing.Size(113, 20)
        Me.Marriage_Order_Date.TabIndex = 32
        Me.Marriage_Order_Date.Text = "Wedding Date"
        Me.Marriage_Order_Date.UseVisualStyleBackColor = True
        '
        'M_Date
        '
        Me.M_Date.AutoSize = True
        Me.M_Date.Location = New System.Drawing.Point(566, 45)
        Me.M_Date.Name = "M_Date"
        Me.M_Date.Size = New System.Drawing.Size(105, 20)
        Me.M_Date.TabIndex = 28
        Me.M_Date.Text = "Filter by Date"
        Me.M_Date.UseVisualStyleBackColor = True
        '
        'M_Year_record
        '
        Me.M_Year_record.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.M_Year_record.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.M_Year_record.FormattingEnabled = True
        Me.M_Year_record.Location = New System.Drawing.Point(675, 14)
        Me.M_Year_record.Name = "M_Year_record"
        Me.M_Year_record.Size = New System.Drawing.Size(103, 24)
        Me.M_Year_record.TabIndex = 27
        '
        'M_Year
        '
        Me.M_Year.AutoSize = True
        Me.M_Year.Checked = True
        Me.M_Year.Location = New System.Drawing.Point(566, 16)
        Me.M_Year.Name = "M_Year"
        Me.M_Year.Size = New System.Drawing.Size(105, 20)
        Me.M_Year.TabIndex = 26
        Me.M_Year.TabStop = True
        Me.M_Year.Text = "Filter by Year"
        Me.M_Year.UseVisualStyleBackColor = True
        '
        'Btn_Marriage_Find_Again
        '
        Me.Btn_Marriage_Find_Again.Enabled = False
        Me.Btn_Marriage_Find_Again.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Marriage_Find_Again.Image = CType(resources.GetObject("Btn_Marriage_Find_Again.Image"), System.Drawing.Image)
        Me.Btn_Marriage_Find_Again.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Marriage_Find_Again.Location = New System.Drawing.Point(16, 32)
        Me.Btn_Marriage_Find_Again.Name = "Btn_Marriage_Find_Again"
        Me.Btn_Marriage_Find_Again.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Marriage_Find_Again.TabIndex = 33
        Me.Btn_Marriage_Find_Again.Text = "&Search"
        Me.Btn_Marriage_Find_Again.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Marriage_Find_Again.UseVisualStyleBackColor = True
        '
        'Marriage_Find
        '
        Me.Marriage_Find.AllowUserToAddRows = False
        Me.Marriage_Find.AllowUserToDeleteRows = False
        Me.Marriage_Find.AllowUserToResizeColumns = False
        Me.Marriage_Find.AllowUserToResizeRows = False
        Me.Marriage_Find.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Marriage_Find.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Marriage_Find.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewCheckBoxColumn1, Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.Column3, Me.DataGridViewTextBoxColumn5})
        Me.Marriage_Find.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Marriage_Find.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.Marriage_Find.Location = New System.Drawing.Point(6, 138)
        Me.Marriage_Find.MultiSelect = False
        Me.Marriage_Find.Name = "Marriage_Find"
        Me.Marriage_Find.RowHeadersVisible = False
        Me.Marriage_Find.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Marriage_Find.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Marriage_Find.Size = New System.Drawing.Size(951, 424)
        Me.Marriage_Find.TabIndex = 22
        '
        'DataGridViewCheckBoxColumn1
        '
        Me.DataGridViewCheckBoxColumn1.HeaderText = "Select"
        Me.DataGridViewCheckBoxColumn1.Name = "DataGridViewCheckBoxColumn1"
        Me.DataGridViewCheckBoxColumn1.Width = 70
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "backup_date"
        Me.DataGridViewTextBoxColumn1.HeaderText = "Date"
        Me.DataGridViewTextBoxColumn1.MaxInputLength = 10
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Groom Surname"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 190
        '
        'DataGridViewTextBoxColumn3
        '
        DataGridViewCellStyle2.Format = "f"
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewTextBoxColumn3.HeaderText = "Groom Given"
        Me.DataGridViewTextBoxColumn3.MaxInputLength = 40
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn3.Width = 190
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Bride Surname"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 190
        '
        'Column3
        '
        Me.Column3.HeaderText = "Bride Given"
        Me.Column3.Name = "Column3"
        Me.Column3.Width = 190
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Marriage_id"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Enabled = False
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(786, 46)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(25, 16)
        Me.Label5.TabIndex = 499
        Me.Label5.Text = "To"
        '
        'Marriage_Date_to
        '
        Me.Marriage_Date_to.Enabled = False
        Me.Marriage_Date_to.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Marriage_Date_to.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Marriage_Date_to.Location = New System.Drawing.Point(817, 43)
        Me.Marriage_Date_to.Name = "Marriage_Date_to"
        Me.Marriage_Date_to.Size = New System.Drawing.Size(105, 22)
        Me.Marriage_Date_to.TabIndex = 30
        '
        'Marriage_Date_From
        '
        Me.Marriage_Date_From.Enabled = False
        Me.Marriage_Date_From.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Marriage_Date_From.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Marriage_Date_From.Location = New System.Drawing.Point(675, 43)
        Me.Marriage_Date_From.Name = "Marriage_Date_From"
        Me.Marriage_Date_From.Size = New System.Drawing.Size(105, 22)
        Me.Marriage_Date_From.TabIndex = 29
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(149, 45)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(117, 16)
        Me.Label35.TabIndex = 436
        Me.Label35.Text = "Officiating Person"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(149, 15)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(117, 16)
        Me.Label36.TabIndex = 435
        Me.Label36.Text = "Location"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Marriage_Officiating
        '
        Me.Marriage_Officiating.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Marriage_Officiating.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Marriage_Officiating.FormattingEnabled = True
        Me.Marriage_Officiating.Location = New System.Drawing.Point(272, 42)
        Me.Marriage_Officiating.Name = "Marriage_Officiating"
        Me.Marriage_Officiating.Size = New System.Drawing.Size(260, 24)
        Me.Marriage_Officiating.TabIndex = 24
        '
        'Marriage_Location
        '
        Me.Marriage_Location.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Marriage_Location.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Marriage_Location.FormattingEnabled = True
        Me.Marriage_Location.Location = New System.Drawing.Point(272, 12)
        Me.Marriage_Location.Name = "Marriage_Location"
        Me.Marriage_Location.Size = New System.Drawing.Size(260, 24)
        Me.Marriage_Location.TabIndex = 23
        '
        'Tab_Funeral
        '
        Me.Tab_Funeral.BackColor = System.Drawing.SystemColors.Control
        Me.Tab_Funeral.Controls.Add(Me.Button3)
        Me.Tab_Funeral.Controls.Add(Me.Button4)
        Me.Tab_Funeral.Controls.Add(Me.Funeral_Search)
        Me.Tab_Funeral.Controls.Add(Me.Label13)
        Me.Tab_Funeral.Controls.Add(Me.Panel3)
        Me.Tab_Funeral.Controls.Add(Me.F_Date)
        Me.Tab_Funeral.Controls.Add(Me.F_Year_record)
        Me.Tab_Funeral.Controls.Add(Me.F_Year)
        Me.Tab_Funeral.Controls.Add(Me.Btn_Funeral_Find_Again)
        Me.Tab_Funeral.Controls.Add(Me.Funeral_Find)
        Me.Tab_Funeral.Controls.Add(Me.Label6)
        Me.Tab_Funeral.Controls.Add(Me.Funeral_Date_to)
        Me.Tab_Funeral.Controls.Add(Me.Funeral_Date_From)
        Me.Tab_Funeral.Controls.Add(Me.Funeral_Interment)
        Me.Tab_Funeral.Controls.Add(Me.Label23)
        Me.Tab_Funeral.Controls.Add(Me.Label44)
        Me.Tab_Funeral.Controls.Add(Me.Directors)
        Me.Tab_Funeral.Controls.Add(Me.Label57)
        Me.Tab_Funeral.Controls.Add(Me.Label58)
        Me.Tab_Funeral.Controls.Add(Me.Funeral_Officiating)
        Me.Tab_Funeral.Controls.Add(Me.Funeral_Location)
        Me.Tab_Funeral.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Tab_Funeral.Location = New System.Drawing.Point(4, 34)
        Me.Tab_Funeral.Name = "Tab_Funeral"
        Me.Tab_Funeral.Size = New System.Drawing.Size(963, 568)
        Me.Tab_Funeral.TabIndex = 4
        Me.Tab_Funeral.Text = "Funerals"
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button3.Location = New System.Drawing.Point(934, 139)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(24, 24)
        Me.Button3.TabIndex = 567
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button4.Location = New System.Drawing.Point(911, 139)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(24, 24)
        Me.Button4.TabIndex = 566
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Funeral_Search
        '
        Me.Funeral_Search.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Funeral_Search.Location = New System.Drawing.Point(272, 132)
        Me.Funeral_Search.MaxLength = 50
        Me.Funeral_Search.Name = "Funeral_Search"
        Me.Funeral_Search.Size = New System.Drawing.Size(260, 22)
        Me.Funeral_Search.TabIndex = 39
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(133, 135)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(133, 16)
        Me.Label13.TabIndex = 565
        Me.Label13.Text = "Text Search"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Label9)
        Me.Panel3.Controls.Add(Me.Funeral_Order_Surname)
        Me.Panel3.Controls.Add(Me.Funeral_Order_Date)
        Me.Panel3.Location = New System.Drawing.Point(591, 79)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(363, 35)
        Me.Panel3.TabIndex = 564
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(6, 9)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(72, 16)
        Me.Label9.TabIndex = 336
        Me.Label9.Text = "Order By.."
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Funeral_Order_Surname
        '
        Me.Funeral_Order_Surname.AutoSize = True
        Me.Funeral_Order_Surname.Checked = True
        Me.Funeral_Order_Surname.Location = New System.Drawing.Point(84, 7)
        Me.Funeral_Order_Surname.Name = "Funeral_Order_Surname"
        Me.Funeral_Order_Surname.Size = New System.Drawing.Size(80, 20)
        Me.Funeral_Order_Surname.TabIndex = 45
        Me.Funeral_Order_Surname.TabStop = True
        Me.Funeral_Order_Surname.Text = "Surname"
        Me.Funeral_Order_Surname.UseVisualStyleBackColor = True
        '
        'Funeral_Order_Date
        '
        Me.Funeral_Order_Date.AutoSize = True
        Me.Funeral_Order_Date.Location = New System.Drawing.Point(226, 7)
        Me.Funeral_Order_Date.Name = "Funeral_Order_Date"
        Me.Funeral_Order_Date.Size = New System.Drawing.Size(103, 20)
        Me.Funeral_Order_Date.TabIndex = 46
        Me.Funeral_Order_Date.Text = "Funeral Date"
        Me.Funeral_Order_Date.UseVisualStyleBackColor = True
        '
        'F_Date
        '
        Me.F_Date.AutoSize = True
        Me.F_Date.Location = New System.Drawing.Point(566, 45)
        Me.F_Date.Name = "F_Date"
        Me.F_Date.Size = New System.Drawing.Size(105, 20)
        Me.F_Date.TabIndex = 42
        Me.F_Date.Text = "Filter by Date"
        Me.F_Date.UseVisualStyleBackColor = True
        '
        'F_Year_record
        '
        Me.F_Year_record.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.F_Year_record.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.F_Year_record.FormattingEnabled = True
        Me.F_Year_record.Location = New System.Drawing.Point(675, 14)
        Me.F_Year_record.Name = "F_Year_record"
        Me.F_Year_record.Size = New System.Drawing.Size(103, 24)
        Me.F_Year_record.TabIndex = 41
        '
        'F_Year
        '
        Me.F_Year.AutoSize = True
        Me.F_Year.Checked = True
        Me.F_Year.Location = New System.Drawing.Point(566, 16)
        Me.F_Year.Name = "F_Year"
        Me.F_Year.Size = New System.Drawing.Size(105, 20)
        Me.F_Year.TabIndex = 40
        Me.F_Year.TabStop = True
        Me.F_Year.Text = "Filter by Year"
        Me.F_Year.UseVisualStyleBackColor = True
        '
        'Btn_Funeral_Find_Again
        '
        Me.Btn_Funeral_Find_Again.Enabled = False
        Me.Btn_Funeral_Find_Again.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Funeral_Find_Again.Image = CType(resources.GetObject("Btn_Funeral_Find_Again.Image"), System.Drawing.Image)
        Me.Btn_Funeral_Find_Again.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Funeral_Find_Again.Location = New System.Drawing.Point(16, 32)
        Me.Btn_Funeral_Find_Again.Name = "Btn_Funeral_Find_Again"
        Me.Btn_Funeral_Find_Again.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Funeral_Find_Again.TabIndex = 47
        Me.Btn_Funeral_Find_Again.Text = "&Search"
        Me.Btn_Funeral_Find_Again.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Funeral_Find_Again.UseVisualStyleBackColor = True
        '
        'Funeral_Find
        '
        Me.Funeral_Find.AllowUserToAddRows = False
        Me.Funeral_Find.AllowUserToDeleteRows = False
        Me.Funeral_Find.AllowUserToResizeColumns = False
        Me.Funeral_Find.AllowUserToResizeRows = False
        Me.Funeral_Find.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Funeral_Find.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Funeral_Find.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewCheckBoxColumn2, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn10})
        Me.Funeral_Find.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Funeral_Find.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.Funeral_Find.Location = New System.Drawing.Point(6, 164)
        Me.Funeral_Find.MultiSelect = False
        Me.Funeral_Find.Name = "Funeral_Find"
        Me.Funeral_Find.RowHeadersVisible = False
        Me.Funeral_Find.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Funeral_Find.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Funeral_Find.Size = New System.Drawing.Size(951, 398)
        Me.Funeral_Find.TabIndex = 34
        '
        'DataGridViewCheckBoxColumn2
        '
        Me.DataGridViewCheckBoxColumn2.HeaderText = "Select"
        Me.DataGridViewCheckBoxColumn2.Name = "DataGridViewCheckBoxColumn2"
        Me.DataGridViewCheckBoxColumn2.Width = 70
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "backup_date"
        Me.DataGridViewTextBoxColumn6.HeaderText = "Date"
        Me.DataGridViewTextBoxColumn6.MaxInputLength = 10
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'DataGridViewTextBoxColumn8
        '
        DataGridViewCellStyle3.Format = "f"
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn8.HeaderText = "Surname"
        Me.DataGridViewTextBoxColumn8.MaxInputLength = 40
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn8.Width = 230
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.HeaderText = "Given"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.Width = 230
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "Funeral Directors"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Width = 300
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.HeaderText = "Funeral_id"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Enabled = False
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(786, 46)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(25, 16)
        Me.Label6.TabIndex = 546
        Me.Label6.Text = "To"
        '
        'Funeral_Date_to
        '
        Me.Funeral_Date_to.Enabled = False
        Me.Funeral_Date_to.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Funeral_Date_to.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Funeral_Date_to.Location = New System.Drawing.Point(817, 43)
        Me.Funeral_Date_to.Name = "Funeral_Date_to"
        Me.Funeral_Date_to.Size = New System.Drawing.Size(105, 22)
        Me.Funeral_Date_to.TabIndex = 44
        '
        'Funeral_Date_From
        '
        Me.Funeral_Date_From.Enabled = False
        Me.Funeral_Date_From.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Funeral_Date_From.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Funeral_Date_From.Location = New System.Drawing.Point(675, 43)
        Me.Funeral_Date_From.Name = "Funeral_Date_From"
        Me.Funeral_Date_From.Size = New System.Drawing.Size(105, 22)
        Me.Funeral_Date_From.TabIndex = 43
        '
        'Funeral_Interment
        '
        Me.Funeral_Interment.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Funeral_Interment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Funeral_Interment.FormattingEnabled = True
        Me.Funeral_Interment.Location = New System.Drawing.Point(272, 102)
        Me.Funeral_Interment.Name = "Funeral_Interment"
        Me.Funeral_Interment.Size = New System.Drawing.Size(260, 24)
        Me.Funeral_Interment.TabIndex = 38
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(141, 105)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(125, 16)
        Me.Label23.TabIndex = 541
        Me.Label23.Text = "Interment Location"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label44
        '
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(149, 75)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(117, 16)
        Me.Label44.TabIndex = 539
        Me.Label44.Text = "Funeral Directors"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Directors
        '
        Me.Directors.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Directors.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Directors.FormattingEnabled = True
        Me.Directors.Location = New System.Drawing.Point(272, 72)
        Me.Directors.Name = "Directors"
        Me.Directors.Size = New System.Drawing.Size(260, 24)
        Me.Directors.TabIndex = 37
        '
        'Label57
        '
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(149, 45)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(117, 16)
        Me.Label57.TabIndex = 538
        Me.Label57.Text = "Officiating Person"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label58
        '
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(149, 17)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(117, 16)
        Me.Label58.TabIndex = 537
        Me.Label58.Text = "Location"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Funeral_Officiating
        '
        Me.Funeral_Officiating.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Funeral_Officiating.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Funeral_Officiating.FormattingEnabled = True
        Me.Funeral_Officiating.Location = New System.Drawing.Point(272, 42)
        Me.Funeral_Officiating.Name = "Funeral_Officiating"
        Me.Funeral_Officiating.Size = New System.Drawing.Size(260, 24)
        Me.Funeral_Officiating.TabIndex = 36
        '
        'Funeral_Location
        '
        Me.Funeral_Location.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Funeral_Location.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Funeral_Location.FormattingEnabled = True
        Me.Funeral_Location.Location = New System.Drawing.Point(272, 12)
        Me.Funeral_Location.Name = "Funeral_Location"
        Me.Funeral_Location.Size = New System.Drawing.Size(260, 24)
        Me.Funeral_Location.TabIndex = 35
        '
        'btn_address_map
        '
        Me.btn_address_map.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_address_map.Image = CType(resources.GetObject("btn_address_map.Image"), System.Drawing.Image)
        Me.btn_address_map.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_address_map.Location = New System.Drawing.Point(518, 621)
        Me.btn_address_map.Name = "btn_address_map"
        Me.btn_address_map.Size = New System.Drawing.Size(105, 43)
        Me.btn_address_map.TabIndex = 17
        Me.btn_address_map.Text = "&Map"
        Me.btn_address_map.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_address_map.UseVisualStyleBackColor = True
        '
        'btn_address_email
        '
        Me.btn_address_email.Enabled = False
        Me.btn_address_email.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_address_email.Image = CType(resources.GetObject("btn_address_email.Image"), System.Drawing.Image)
        Me.btn_address_email.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_address_email.Location = New System.Drawing.Point(407, 621)
        Me.btn_address_email.Name = "btn_address_email"
        Me.btn_address_email.Size = New System.Drawing.Size(105, 43)
        Me.btn_address_email.TabIndex = 18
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
        Me.btn_address_sms.Location = New System.Drawing.Point(296, 621)
        Me.btn_address_sms.Name = "btn_address_sms"
        Me.btn_address_sms.Size = New System.Drawing.Size(105, 43)
        Me.btn_address_sms.TabIndex = 19
        Me.btn_address_sms.Text = "&SMS"
        Me.btn_address_sms.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_address_sms.UseVisualStyleBackColor = True
        '
        'btn_address_open
        '
        Me.btn_address_open.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_address_open.Image = CType(resources.GetObject("btn_address_open.Image"), System.Drawing.Image)
        Me.btn_address_open.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_address_open.Location = New System.Drawing.Point(745, 621)
        Me.btn_address_open.Name = "btn_address_open"
        Me.btn_address_open.Size = New System.Drawing.Size(107, 43)
        Me.btn_address_open.TabIndex = 15
        Me.btn_address_open.Text = "&Open File"
        Me.btn_address_open.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_address_open.UseVisualStyleBackColor = True
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(858, 621)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 14
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'Btn_help
        '
        Me.Btn_help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_help.Image = CType(resources.GetObject("Btn_help.Image"), System.Drawing.Image)
        Me.Btn_help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_help.Location = New System.Drawing.Point(629, 621)
        Me.Btn_help.Name = "Btn_help"
        Me.Btn_help.Size = New System.Drawing.Size(110, 43)
        Me.Btn_help.TabIndex = 16
        Me.Btn_help.Text = "&Help"
        Me.Btn_help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_help.UseVisualStyleBackColor = True
        '
        'Registry_Find
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(981, 676)
        Me.Controls.Add(Me.Find_Tab)
        Me.Controls.Add(Me.btn_address_map)
        Me.Controls.Add(Me.btn_address_email)
        Me.Controls.Add(Me.btn_address_sms)
        Me.Controls.Add(Me.btn_address_open)
        Me.Controls.Add(Me.Btn_Close)
        Me.Controls.Add(Me.Btn_help)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Registry_Find"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "249"
        Me.Text = "Registry Find"
        Me.Find_Tab.ResumeLayout(False)
        Me.Tab_Commitment.ResumeLayout(False)
        Me.Tab_Commitment.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.Commitment_find, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_Marriage.ResumeLayout(False)
        Me.Tab_Marriage.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.Marriage_Find, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_Funeral.ResumeLayout(False)
        Me.Tab_Funeral.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.Funeral_Find, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
