Partial Class Dashboard
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim DataGridViewCellStyle155 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle156 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle157 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle158 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle159 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle160 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle161 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle162 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Dashboard))
        Me.Label63.TabIndex = 596
        Me.Label63.Text = "Venue"
        Me.Venue_project.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Venue_project.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Venue_project.FormattingEnabled = True
        Me.Venue_project.Location = New System.Drawing.Point(254, 34)
        Me.Venue_project.Name = "Venue_project"
        Me.Venue_project.Size = New System.Drawing.Size(227, 24)
        Me.Venue_project.TabIndex = 1
        Me.Booking_Type_Grid.AllowUserToAddRows = False
        Me.Booking_Type_Grid.AllowUserToDeleteRows = False
        Me.Booking_Type_Grid.AllowUserToResizeColumns = False
        Me.Booking_Type_Grid.AllowUserToResizeRows = False
        Me.Booking_Type_Grid.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Booking_Type_Grid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Booking_Type_Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Booking_Type_Grid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn143, Me.DataGridViewTextBoxColumn144, Me.DataGridViewTextBoxColumn145})
        Me.Booking_Type_Grid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Booking_Type_Grid.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.Booking_Type_Grid.Location = New System.Drawing.Point(451, 444)
        Me.Booking_Type_Grid.MultiSelect = False
        Me.Booking_Type_Grid.Name = "Booking_Type_Grid"
        Me.Booking_Type_Grid.ReadOnly = True
        Me.Booking_Type_Grid.RowHeadersVisible = False
        Me.Booking_Type_Grid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Booking_Type_Grid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Booking_Type_Grid.Size = New System.Drawing.Size(348, 141)
        Me.Booking_Type_Grid.TabIndex = 5
        '
        'DataGridViewTextBoxColumn143
        '
        Me.DataGridViewTextBoxColumn143.DataPropertyName = "backup_date"
        DataGridViewCellStyle155.Format = "f"
        DataGridViewCellStyle155.NullValue = Nothing
        Me.DataGridViewTextBoxColumn143.DefaultCellStyle = DataGridViewCellStyle155
        Me.DataGridViewTextBoxColumn143.HeaderText = "Global Booking Statistic"
        Me.DataGridViewTextBoxColumn143.Name = "DataGridViewTextBoxColumn143"
        Me.DataGridViewTextBoxColumn143.ReadOnly = True
        Me.DataGridViewTextBoxColumn143.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn143.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn143.Width = 250
        '
        'DataGridViewTextBoxColumn144
        '
        Me.DataGridViewTextBoxColumn144.DataPropertyName = "backup_where"
        Me.DataGridViewTextBoxColumn144.HeaderText = "Total"
        Me.DataGridViewTextBoxColumn144.Name = "DataGridViewTextBoxColumn144"
        Me.DataGridViewTextBoxColumn144.ReadOnly = True
        Me.DataGridViewTextBoxColumn144.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn144.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn144.Width = 75
        '
        'DataGridViewTextBoxColumn145
        '
        Me.DataGridViewTextBoxColumn145.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn145.Name = "DataGridViewTextBoxColumn145"
        Me.DataGridViewTextBoxColumn145.ReadOnly = True
        Me.DataGridViewTextBoxColumn145.Visible = False
        '
        'Room_Grid
        '
        Me.Room_Grid.AllowUserToAddRows = False
        Me.Room_Grid.AllowUserToDeleteRows = False
        Me.Room_Grid.AllowUserToResizeColumns = False
        Me.Room_Grid.AllowUserToResizeRows = False
        Me.Room_Grid.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Room_Grid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Room_Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Room_Grid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn140, Me.DataGridViewTextBoxColumn141, Me.DataGridViewTextBoxColumn142})
        Me.Room_Grid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Room_Grid.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.Room_Grid.Location = New System.Drawing.Point(84, 444)
        Me.Room_Grid.MultiSelect = False
        Me.Room_Grid.Name = "Room_Grid"
        Me.Room_Grid.ReadOnly = True
        Me.Room_Grid.RowHeadersVisible = False
        Me.Room_Grid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Room_Grid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Room_Grid.Size = New System.Drawing.Size(348, 141)
        Me.Room_Grid.TabIndex = 4
        '
        'DataGridViewTextBoxColumn140
        '
        Me.DataGridViewTextBoxColumn140.DataPropertyName = "backup_date"
        DataGridViewCellStyle156.Format = "f"
        DataGridViewCellStyle156.NullValue = Nothing
        Me.DataGridViewTextBoxColumn140.DefaultCellStyle = DataGridViewCellStyle156
        Me.DataGridViewTextBoxColumn140.HeaderText = "Room"
        Me.DataGridViewTextBoxColumn140.Name = "DataGridViewTextBoxColumn140"
        Me.DataGridViewTextBoxColumn140.ReadOnly = True
        Me.DataGridViewTextBoxColumn140.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn140.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn140.Width = 250
        '
        'DataGridViewTextBoxColumn141
        '
        Me.DataGridViewTextBoxColumn141.DataPropertyName = "backup_where"
        Me.DataGridViewTextBoxColumn141.HeaderText = "Total"
        Me.DataGridViewTextBoxColumn141.Name = "DataGridViewTextBoxColumn141"
        Me.DataGridViewTextBoxColumn141.ReadOnly = True
        Me.DataGridViewTextBoxColumn141.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn141.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn141.Width = 75
        '
        'DataGridViewTextBoxColumn142
        '
        Me.DataGridViewTextBoxColumn142.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn142.Name = "DataGridViewTextBoxColumn142"
        Me.DataGridViewTextBoxColumn142.ReadOnly = True
        Me.DataGridViewTextBoxColumn142.Visible = False
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(607, 37)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(25, 16)
        Me.Label62.TabIndex = 591
        Me.Label62.Text = "To"
        '
        'Booking_Date_From
        '
        Me.Booking_Date_From.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Booking_Date_From.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Booking_Date_From.Location = New System.Drawing.Point(496, 34)
        Me.Booking_Date_From.Name = "Booking_Date_From"
        Me.Booking_Date_From.Size = New System.Drawing.Size(111, 22)
        Me.Booking_Date_From.TabIndex = 2
        '
        'GroupBox21
        '
        Me.GroupBox21.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox21.Location = New System.Drawing.Point(7, 69)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(889, 2)
        Me.GroupBox21.TabIndex = 588
        Me.GroupBox21.TabStop = False
        '
        'Label61
        '
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.ForeColor = System.Drawing.Color.Navy
        Me.Label61.Location = New System.Drawing.Point(8, 26)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(201, 36)
        Me.Label61.TabIndex = 586
        Me.Label61.Text = "Venue Booking"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPage12
        '
        Me.TabPage12.Controls.Add(Me.CarePlus_Comment)
        Me.TabPage12.Controls.Add(Me.CarePlus_Event)
        Me.TabPage12.Controls.Add(Me.CarePlus_Procedure)
        Me.TabPage12.Controls.Add(Me.CarePlus_Status)
        Me.TabPage12.Controls.Add(Me.CarePlus_Risk)
        Me.TabPage12.Controls.Add(Me.CarePlus_Review)
        Me.TabPage12.Controls.Add(Me.GroupBox19)
        Me.TabPage12.Controls.Add(Me.Label56)
        Me.TabPage12.Controls.Add(Me.Label57)
        Me.TabPage12.Controls.Add(Me.CarePlus_Project)
        Me.TabPage12.Location = New System.Drawing.Point(4, 28)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Size = New System.Drawing.Size(878, 635)
        Me.TabPage12.TabIndex = 11
        Me.TabPage12.Text = "ChildSafe"
        Me.TabPage12.UseVisualStyleBackColor = True
        '
        'CarePlus_Comment
        '
        Me.CarePlus_Comment.AllowUserToAddRows = False
        Me.CarePlus_Comment.AllowUserToDeleteRows = False
        Me.CarePlus_Comment.AllowUserToResizeColumns = False
        Me.CarePlus_Comment.AllowUserToResizeRows = False
        Me.CarePlus_Comment.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CarePlus_Comment.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.CarePlus_Comment.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn114, Me.DataGridViewTextBoxColumn115, Me.DataGridViewTextBoxColumn116})
        Me.CarePlus_Comment.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.CarePlus_Comment.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.CarePlus_Comment.Location = New System.Drawing.Point(455, 432)
        Me.CarePlus_Comment.MultiSelect = False
        Me.CarePlus_Comment.Name = "CarePlus_Comment"
        Me.CarePlus_Comment.ReadOnly = True
        Me.CarePlus_Comment.RowHeadersVisible = False
        Me.CarePlus_Comment.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.CarePlus_Comment.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.CarePlus_Comment.Size = New System.Drawing.Size(372, 162)
        Me.CarePlus_Comment.TabIndex = 434
        '
        'DataGridViewTextBoxColumn114
        '
        Me.DataGridViewTextBoxColumn114.DataPropertyName = "backup_date"
        DataGridViewCellStyle157.Format = "f"
        DataGridViewCellStyle157.NullValue = Nothing
        Me.DataGridViewTextBoxColumn114.DefaultCellStyle = DataGridViewCellStyle157
        Me.DataGridViewTextBoxColumn114.HeaderText = "Comment"
        Me.DataGridViewTextBoxColumn114.Name = "DataGridViewTextBoxColumn114"
        Me.DataGridViewTextBoxColumn114.ReadOnly = True
        Me.DataGridViewTextBoxColumn114.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn114.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn114.Width = 300
        '
        'DataGridViewTextBoxColumn115
        '
        Me.DataGridViewTextBoxColumn115.DataPropertyName = "backup_where"
        Me.DataGridViewTextBoxColumn115.HeaderText = "Total"
        Me.DataGridViewTextBoxColumn115.Name = "DataGridViewTextBoxColumn115"
        Me.DataGridViewTextBoxColumn115.ReadOnly = True
        Me.DataGridViewTextBoxColumn115.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn115.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn115.Width = 50
        '
        'DataGridViewTextBoxColumn116
        '
        Me.DataGridViewTextBoxColumn116.HeaderText = "Group_id"
        Me.DataGridViewTextBoxColumn116.Name = "DataGridViewTextBoxColumn116"
        Me.DataGridViewTextBoxColumn116.ReadOnly = True
        Me.DataGridViewTextBoxColumn116.Visible = False
        '
        'CarePlus_Event
        '
        Me.CarePlus_Event.AllowUserToAddRows = False
        Me.CarePlus_Event.AllowUserToDeleteRows = False
        Me.CarePlus_Event.AllowUserToResizeColumns = False
        Me.CarePlus_Event.AllowUserToResizeRows = False
        Me.CarePlus_Event.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CarePlus_Event.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.CarePlus_Event.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn111, Me.DataGridViewTextBoxColumn112, Me.DataGridViewTextBoxColumn113})
        Me.CarePlus_Event.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.CarePlus_Event.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.CarePlus_Event.Location = New System.Drawing.Point(54, 432)
        Me.CarePlus_Event.MultiSelect = False
        Me.CarePlus_Event.Name = "CarePlus_Event"
        Me.CarePlus_Event.ReadOnly = True
        Me.CarePlus_Event.RowHeadersVisible = False
        Me.CarePlus_Event.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.CarePlus_Event.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.CarePlus_Event.Size = New System.Drawing.Size(372, 162)
        Me.CarePlus_Event.TabIndex = 433
        '
        'DataGridViewTextBoxColumn111
        '
        Me.DataGridViewTextBoxColumn111.DataPropertyName = "backup_date"
        DataGridViewCellStyle158.Format = "f"
        DataGridViewCellStyle158.NullValue = Nothing
        Me.DataGridViewTextBoxColumn111.DefaultCellStyle = DataGridViewCellStyle158
        Me.DataGridViewTextBoxColumn111.HeaderText = "Event"
        Me.DataGridViewTextBoxColumn111.Name = "DataGridViewTextBoxColumn111"
        Me.DataGridViewTextBoxColumn111.ReadOnly = True
        Me.DataGridViewTextBoxColumn111.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn111.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn111.Width = 300
        '
        'DataGridViewTextBoxColumn112
        '
        Me.DataGridViewTextBoxColumn112.DataPropertyName = "backup_where"
        Me.DataGridViewTextBoxColumn112.HeaderText = "Total"
        Me.DataGridViewTextBoxColumn112.Name = "DataGridViewTextBoxColumn112"
        Me.DataGridViewTextBoxColumn112.ReadOnly = True
        Me.DataGridViewTextBoxColumn112.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn112.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn112.Width = 50
        '
        'DataGridViewTextBoxColumn113
        '
        Me.DataGridViewTextBoxColumn113.HeaderText = "Group_id"
        Me.DataGridViewTextBoxColumn113.Name = "DataGridViewTextBoxColumn113"
        Me.DataGridViewTextBoxColumn113.ReadOnly = True
        Me.DataGridViewTextBoxColumn113.Visible = False
        '
        'CarePlus_Procedure
        '
        Me.CarePlus_Procedure.AllowUserToAddRows = False
        Me.CarePlus_Procedure.AllowUserToDeleteRows = False
        Me.CarePlus_Procedure.AllowUserToResizeColumns = False
        Me.CarePlus_Procedure.AllowUserToResizeRows = False
        Me.CarePlus_Procedure.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CarePlus_Procedure.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.CarePlus_Procedure.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn108, Me.DataGridViewTextBoxColumn109, Me.DataGridViewTextBoxColumn110})
        Me.CarePlus_Procedure.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.CarePlus_Procedure.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.CarePlus_Procedure.Location = New System.Drawing.Point(455, 264)
        Me.CarePlus_Procedure.MultiSelect = False
        Me.CarePlus_Procedure.Name = "CarePlus_Procedure"
        Me.CarePlus_Procedure.ReadOnly = True
        Me.CarePlus_Procedure.RowHeadersVisible = False
        Me.CarePlus_Procedure.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.CarePlus_Procedure.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.CarePlus_Procedure.Size = New System.Drawing.Size(371, 162)
        Me.CarePlus_Procedure.TabIndex = 432
        '
        'DataGridViewTextBoxColumn108
        '
        Me.DataGridViewTextBoxColumn108.DataPropertyName = "backup_date"
        DataGridViewCellStyle159.Format = "f"
        DataGridViewCellStyle159.NullValue = Nothing
        Me.DataGridViewTextBoxColumn108.DefaultCellStyle = DataGridViewCellStyle159
        Me.DataGridViewTextBoxColumn108.HeaderText = "Procedure"
        Me.DataGridViewTextBoxColumn108.Name = "DataGridViewTextBoxColumn108"
        Me.DataGridViewTextBoxColumn108.ReadOnly = True
        Me.DataGridViewTextBoxColumn108.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn108.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn108.Width = 300
        '
        'DataGridViewTextBoxColumn109
        '
        Me.DataGridViewTextBoxColumn109.DataPropertyName = "backup_where"
        Me.DataGridViewTextBoxColumn109.HeaderText = "Total"
        Me.DataGridViewTextBoxColumn109.Name = "DataGridViewTextBoxColumn109"
        Me.DataGridViewTextBoxColumn109.ReadOnly = True
        Me.DataGridViewTextBoxColumn109.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn109.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn109.Width = 50
        '
        'DataGridViewTextBoxColumn110
        '
        Me.DataGridViewTextBoxColumn110.HeaderText = "Group_id"
        Me.DataGridViewTextBoxColumn110.Name = "DataGridViewTextBoxColumn110"
        Me.DataGridViewTextBoxColumn110.ReadOnly = True
        Me.DataGridViewTextBoxColumn110.Visible = False
        '
        'CarePlus_Status
        '
        Me.CarePlus_Status.AllowUserToAddRows = False
        Me.CarePlus_Status.AllowUserToDeleteRows = False
        Me.CarePlus_Status.AllowUserToResizeColumns = False
        Me.CarePlus_Status.AllowUserToResizeRows = False
        Me.CarePlus_Status.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CarePlus_Status.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.CarePlus_Status.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn95, Me.DataGridViewTextBoxColumn96, Me.DataGridViewTextBoxColumn98})
        Me.CarePlus_Status.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.CarePlus_Status.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.CarePlus_Status.Location = New System.Drawing.Point(455, 96)
        Me.CarePlus_Status.MultiSelect = False
        Me.CarePlus_Status.Name = "CarePlus_Status"
        Me.CarePlus_Status.ReadOnly = True
        Me.CarePlus_Status.RowHeadersVisible = False
        Me.CarePlus_Status.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.CarePlus_Status.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.CarePlus_Status.Size = New System.Drawing.Size(371, 162)
        Me.CarePlus_Status.TabIndex = 430
        '
        'DataGridViewTextBoxColumn95
        '
        Me.DataGridViewTextBoxColumn95.DataPropertyName = "backup_date"
        DataGridViewCellStyle160.Format = "f"
        DataGridViewCellStyle160.NullValue = Nothing
        Me.DataGridViewTextBoxColumn95.DefaultCellStyle = DataGridViewCellStyle160
        Me.DataGridViewTextBoxColumn95.HeaderText = "Current Status"
        Me.DataGridViewTextBoxColumn95.Name = "DataGridViewTextBoxColumn95"
        Me.DataGridViewTextBoxColumn95.ReadOnly = True
        Me.DataGridViewTextBoxColumn95.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn95.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn95.Width = 300
        '
        'DataGridViewTextBoxColumn96
        '
        Me.DataGridViewTextBoxColumn96.DataPropertyName = "backup_where"
        Me.DataGridViewTextBoxColumn96.HeaderText = "Total"
        Me.DataGridViewTextBoxColumn96.Name = "DataGridViewTextBoxColumn96"
        Me.DataGridViewTextBoxColumn96.ReadOnly = True
        Me.DataGridViewTextBoxColumn96.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn96.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn96.Width = 50
        '
        'DataGridViewTextBoxColumn98
        '
        Me.DataGridViewTextBoxColumn98.HeaderText = "Group_id"
        Me.DataGridViewTextBoxColumn98.Name = "DataGridViewTextBoxColumn98"
        Me.DataGridViewTextBoxColumn98.ReadOnly = True
        Me.DataGridViewTextBoxColumn98.Visible = False
        '
        'CarePlus_Risk
        '
        Me.CarePlus_Risk.AllowUserToAddRows = False
        Me.CarePlus_Risk.AllowUserToDeleteRows = False
        Me.CarePlus_Risk.AllowUserToResizeColumns = False
        Me.CarePlus_Risk.AllowUserToResizeRows = False
        Me.CarePlus_Risk.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CarePlus_Risk.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.CarePlus_Risk.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn102, Me.DataGridViewTextBoxColumn103, Me.DataGridViewTextBoxColumn104})
        Me.CarePlus_Risk.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.CarePlus_Risk.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.CarePlus_Risk.Location = New System.Drawing.Point(54, 96)
        Me.CarePlus_Risk.MultiSelect = False
        Me.CarePlus_Risk.Name = "CarePlus_Risk"
        Me.CarePlus_Risk.ReadOnly = True
        Me.CarePlus_Risk.RowHeadersVisible = False
        Me.CarePlus_Risk.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.CarePlus_Risk.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.CarePlus_Risk.Size = New System.Drawing.Size(372, 162)
        Me.CarePlus_Risk.TabIndex = 429
        '
        'DataGridViewTextBoxColumn102
        '
        Me.DataGridViewTextBoxColumn102.DataPropertyName = "backup_date"
        DataGridViewCellStyle161.Format = "f"
        DataGridViewCellStyle161.NullValue = Nothing
        Me.DataGridViewTextBoxColumn102.DefaultCellStyle = DataGridViewCellStyle161
        Me.DataGridViewTextBoxColumn102.HeaderText = "Risk Rating"
        Me.DataGridViewTextBoxColumn102.Name = "DataGridViewTextBoxColumn102"
        Me.DataGridViewTextBoxColumn102.ReadOnly = True
        Me.DataGridViewTextBoxColumn102.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn102.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn102.Width = 300
        '
        'DataGridViewTextBoxColumn103
        '
        Me.DataGridViewTextBoxColumn103.DataPropertyName = "backup_where"
        Me.DataGridViewTextBoxColumn103.HeaderText = "Total"
        Me.DataGridViewTextBoxColumn103.Name = "DataGridViewTextBoxColumn103"
        Me.DataGridViewTextBoxColumn103.ReadOnly = True
        Me.DataGridViewTextBoxColumn103.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn103.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn103.Width = 50
        '
        'DataGridViewTextBoxColumn104
        '
        Me.DataGridViewTextBoxColumn104.HeaderText = "Group_id"
        Me.DataGridViewTextBoxColumn104.Name = "DataGridViewTextBoxColumn104"
        Me.DataGridViewTextBoxColumn104.ReadOnly = True
        Me.DataGridViewTextBoxColumn104.Visible = False
        '
        'CarePlus_Review
        '
        Me.CarePlus_Review.AllowUserToAddRows = False
        Me.CarePlus_Review.AllowUserToDeleteRows = False
        Me.CarePlus_Review.AllowUserToResizeColumns = False
        Me.CarePlus_Review.AllowUserToResizeRows = False
        Me.CarePlus_Review.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CarePlus_Review.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.CarePlus_Review.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn105, Me.DataGridViewTextBoxColumn106, Me.DataGridViewTextBoxColumn107})
        Me.CarePlus_Review.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.CarePlus_Review.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.CarePlus_Review.Location = New System.Drawing.Point(54, 264)
        Me.CarePlus_Review.MultiSelect = False
        Me.CarePlus_Review.Name = "CarePlus_Review"
        Me.CarePlus_Review.ReadOnly = True
        Me.CarePlus_Review.RowHeadersVisible = False
        Me.CarePlus_Review.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.CarePlus_Review.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.CarePlus_Review.Size = New System.Drawing.Size(372, 162)
        Me.CarePlus_Review.TabIndex = 431
        '
        'DataGridViewTextBoxColumn105
        '
        Me.DataGridViewTextBoxColumn105.DataPropertyName = "backup_date"
        DataGridViewCellStyle162.Format = "f"
        DataGridViewCellStyle162.NullValue = Nothing
        Me.DataGridViewTextBoxColumn105.DefaultCellStyle = DataGridViewCellStyle162
        Me.DataGridViewTextBoxColumn105.HeaderText = "Review"
        Me.DataGridViewTextBoxColumn105.Name = "DataGridViewTextBoxColumn105"
        Me.DataGridViewTextBoxColumn105.ReadOnly = True
        Me.DataGridViewTextBoxColumn105.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn105.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn105.Width = 300
        '
        'DataGridViewTextBoxColumn106
        '
        Me.DataGridViewTextBoxColumn106.DataPropertyName = "backup_where"
        Me.DataGridViewTextBoxColumn106.HeaderText = "Total"
        Me.DataGridViewTextBoxColumn106.Name = "DataGridViewTextBoxColumn106"
        Me.DataGridViewTextBoxColumn106.ReadOnly = True
        Me.DataGridViewTextBoxColumn106.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn106.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn106.Width = 50
        '
        'DataGridViewTextBoxColumn107
        '
        Me.DataGridViewTextBoxColumn107.HeaderText = "Group_id"
        Me.DataGridViewTextBoxColumn107.Name = "DataGridViewTextBoxColumn107"
        Me.DataGridViewTextBoxColumn107.ReadOnly = True
        Me.DataGridViewTextBoxColumn107.Visible = False
        '
        'GroupBox19
        '
        Me.GroupBox19.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox19.Location = New System.Drawing.Point(7, 69)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(889, 2)
        Me.GroupBox19.TabIndex = 427
        Me.GroupBox19.TabStop = False
        '
        'Label56
        '
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.ForeColor = System.Drawing.Color.Navy
        Me.Label56.Location = New System.Drawing.Point(8, 26)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(211, 36)
        Me.Label56.TabIndex = 426
        Me.Label56.Text = "Child Safe"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(256, 15)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(115, 16)
        Me.Label57.TabIndex = 424
        Me.Label57.Text = "Compliance Type"
        '
        'CarePlus_Project
        '
        Me.CarePlus_Project.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CarePlus_Project.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CarePlus_Project.FormattingEnabled = True
        Me.CarePlus_Project.Location = New System.Drawing.Point(259, 34)
        Me.CarePlus_Project.Name = "CarePlus_Project"
        Me.CarePlus_Project.Size = New System.Drawing.Size(227, 24)
        Me.CarePlus_Project.TabIndex = 425
        '
        'TabPage13
        '
        Me.TabPage13.Location = New System.Drawing.Point(4, 28)
        Me.TabPage13.Name = "TabPage13"
        Me.TabPage13.Size = New System.Drawing.Size(878, 635)
        Me.TabPage13.TabIndex = 12
        Me.TabPage13.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 83)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1000, 2)
        Me.GroupBox1.TabIndex = 58
        Me.GroupBox1.TabStop = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1008, 24)
        Me.MenuStrip1.TabIndex = 59
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(92, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem, Me.HelpContentsToolStripMenuItem, Me.HelpIndexToolStripMenuItem, Me.Getting_Started_Menu, Me.FenviVioManualToolStripMenuItem, Me.ToolStripSeparator13, Me.AboutFenviVioToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.AboutToolStripMenuItem.Text = "Help Context"
        '
        'HelpContentsToolStripMenuItem
        '
        Me.HelpContentsToolStripMenuItem.Name = "HelpContentsToolStripMenuItem"
        Me.HelpContentsToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.HelpContentsToolStripMenuItem.Text = "Help Contents"
        '
        'HelpIndexToolStripMenuItem
        '
        Me.HelpIndexToolStripMenuItem.Name = "HelpIndexToolStripMenuItem"
        Me.HelpIndexToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.HelpIndexToolStripMenuItem.Text = "Help Index"
        '
        'Getting_Started_Menu
        '
        Me.Getting_Started_Menu.Name = "Getting_Started_Menu"
        Me.Getting_Started_Menu.Size = New System.Drawing.Size(203, 22)
        Me.Getting_Started_Menu.Text = "Getting Started"
        '
        'FenviVioManualToolStripMenuItem
        '
        Me.FenviVioManualToolStripMenuItem.Name = "FenviVioManualToolStripMenuItem"
        Me.FenviVioManualToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.FenviVioManualToolStripMenuItem.Text = "Pastoral Care User Guide"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(200, 6)
        '
        'AboutFenviVioToolStripMenuItem
        '
        Me.AboutFenviVioToolStripMenuItem.Name = "AboutFenviVioToolStripMenuItem"
        Me.AboutFenviVioToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.AboutFenviVioToolStripMenuItem.Text = "About Pastoral Care..."
        '
        'GroupBox11
        '
        Me.GroupBox11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox11.Location = New System.Drawing.Point(120, 81)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(2, 627)
        Me.GroupBox11.TabIndex = 69
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "GroupBox11"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.Controls.Add(Me.Menu12)
        Me.Panel1.Controls.Add(Me.Menu10)
        Me.Panel1.Controls.Add(Me.Menu11)
        Me.Panel1.Controls.Add(Me.Menu9)
        Me.Panel1.Controls.Add(Me.Menu7)
        Me.Panel1.Controls.Add(Me.Menu8)
        Me.Panel1.Controls.Add(Me.Menu6)
        Me.Panel1.Controls.Add(Me.Menu4)
        Me.Panel1.Controls.Add(Me.Menu5)
        Me.Panel1.Controls.Add(Me.Menu3)
        Me.Panel1.Controls.Add(Me.Menu1)
        Me.Panel1.Controls.Add(Me.Menu2)
        Me.Panel1.Location = New System.Drawing.Point(-3, 86)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(125, 607)
        Me.Panel1.TabIndex = 72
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
        'ToolStripButton1
        '
        Me.ToolStripButton1.AutoSize = False
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton1.Text = "&Default"
        Me.ToolStripButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton_Filters
        '
        Me.ToolStripButton_Filters.AutoSize = False
        Me.ToolStripButton_Filters.Image = CType(resources.GetObject("ToolStripButton_Filters.Image"), System.Drawing.Image)
        Me.ToolStripButton_Filters.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Filters.Name = "ToolStripButton_Filters"
        Me.ToolStripButton_Filters.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Filters.Text = "&Filters"
        Me.ToolStripButton_Filters.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripDropDownButton_Toolbox
        '
        Me.ToolStripDropDownButton_Toolbox.AutoSize = False
        Me.ToolStripDropDownButton_Toolbox.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_Family, Me.ToolStripMenuItem_Groups, Me.ToolStripMenuItem_QuickDate, Me.ToolStripSeparator9, Me.ToolStripMenuItem4, Me.ToolStripSeparator2, Me.ToolStripMenuItem_Scribble, Me.ToolStripSeparator10, Me.ToolStripMenuItem_Manual, Me.ToolStripMenuItem6, Me.ToolStripSeparator12, Me.ToolStripMenuItem_Navigate, Me.ToolStripMenuItem_Exit})
        Me.ToolStripDropDownButton_Toolbox.Image = CType(resources.GetObject("ToolStripDropDownButton_Toolbox.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton_Toolbox.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton_Toolbox.Name = "ToolStripDropDownButton_Toolbox"
        Me.ToolStripDropDownButton_Toolbox.ShowDropDownArrow = False
        Me.ToolStripDropDownButton_Toolbox.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripDropDownButton_Toolbox.Text = "Tool&Box"
        Me.ToolStripDropDownButton_Toolbox.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripMenuItem_Family
        '
        Me.ToolStripMenuItem_Family.Image = CType(resources.GetObject("ToolStripMenuItem_Family.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem_Family.Name = "ToolStripMenuItem_Family"
        Me.ToolStripMenuItem_Family.Size = New System.Drawing.Size(203, 22)
        Me.ToolStripMenuItem_Family.Text = "Family "
        '
        'ToolStripMenuItem_Groups
        '
        Me.ToolStripMenuItem_Groups.Image = CType(resources.GetObject("ToolStripMenuItem_Groups.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem_Groups.Name = "ToolStripMenuItem_Groups"
        Me.ToolStripMenuItem_Groups.Size = New System.Drawing.Size(203, 22)
        Me.ToolStripMenuItem_Groups.Text = "Groups"
        '
        'ToolStripMenuItem_QuickDate
        '
        Me.ToolStripMenuItem_QuickDate.Image = CType(resources.GetObject("ToolStripMenuItem_QuickDate.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem_QuickDate.Name = "ToolStripMenuItem_QuickDate"
        Me.ToolStripMenuItem_QuickDate.Size = New System.Drawing.Size(203, 22)
        Me.ToolStripMenuItem_QuickDate.Text = "Quick Date"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(200, 6)
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Image = CType(resources.GetObject("ToolStripMenuItem4.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(203, 22)
        Me.ToolStripMenuItem4.Text = "Venue Booking Calendar"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(200, 6)
        '
        'ToolStripMenuItem_Scribble
        '
        Me.ToolStripMenuItem_Scribble.Image = CType(resources.GetObject("ToolStripMenuItem_Scribble.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem_Scribble.Name = "ToolStripMenuItem_Scribble"
        Me.ToolStripMenuItem_Scribble.Size = New System.Drawing.Size(203, 22)
        Me.ToolStripMenuItem_Scribble.Text = "Scribble Pad"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(200, 6)
        '
        'ToolStripMenuItem_Manual
        '
        Me.ToolStripMenuItem_Manual.Image = CType(resources.GetObject("ToolStripMenuItem_Manual.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem_Manual.Name = "ToolStripMenuItem_Manual"
        Me.ToolStripMenuItem_Manual.Size = New System.Drawing.Size(203, 22)
        Me.ToolStripMenuItem_Manual.Text = "Manual"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Image = CType(resources.GetObject("ToolStripMenuItem6.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(203, 22)
        Me.ToolStripMenuItem6.Text = "Tutor"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(200, 6)
        '
        'ToolStripMenuItem_Navigate
        '
        Me.ToolStripMenuItem_Navigate.Image = CType(resources.GetObject("ToolStripMenuItem_Navigate.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem_Navigate.Name = "ToolStripMenuItem_Navigate"
        Me.ToolStripMenuItem_Navigate.Size = New System.Drawing.Size(203, 22)
        Me.ToolStripMenuItem_Navigate.Text = "Navigate"
        '
        'ToolStripMenuItem_Exit
        '
        Me.ToolStripMenuItem_Exit.Image = CType(resources.GetObject("ToolStripMenuItem_Exit.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem_Exit.Name = "ToolStripMenuItem_Exit"
        Me.ToolStripMenuItem_Exit.Size = New System.Drawing.Size(203, 22)
        Me.ToolStripMenuItem_Exit.Text = "Exit Pastoral Care"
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
        'btn_History
        '
        Me.btn_History.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_History.Image = CType(resources.GetObject("btn_History.Image"), System.Drawing.Image)
        Me.btn_History.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_History.Location = New System.Drawing.Point(521, 17)
        Me.btn_History.Name = "btn_History"
        Me.btn_History.Size = New System.Drawing.Size(110, 43)
        Me.btn_History.TabIndex = 424
        Me.btn_History.Text = "Bac&kup" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "History"
        Me.btn_History.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_History.UseVisualStyleBackColor = True
        '
        'btn_Chart1
        '
        Me.btn_Chart1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Chart1.Image = CType(resources.GetObject("btn_Chart1.Image"), System.Drawing.Image)
        Me.btn_Chart1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Chart1.Location = New System.Drawing.Point(753, 17)
        Me.btn_Chart1.Name = "btn_Chart1"
        Me.btn_Chart1.Size = New System.Drawing.Size(110, 43)
        Me.btn_Chart1.TabIndex = 61
        Me.btn_Chart1.Text = "&Chart"
        Me.btn_Chart1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Chart1.UseVisualStyleBackColor = True
        '
        'btn_Gauge1
        '
        Me.btn_Gauge1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Gauge1.Image = CType(resources.GetObject("btn_Gauge1.Image"), System.Drawing.Image)
        Me.btn_Gauge1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Gauge1.Location = New System.Drawing.Point(637, 17)
        Me.btn_Gauge1.Name = "btn_Gauge1"
        Me.btn_Gauge1.Size = New System.Drawing.Size(110, 43)
        Me.btn_Gauge1.TabIndex = 60
        Me.btn_Gauge1.Text = "&Gauge"
        Me.btn_Gauge1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Gauge1.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.Location = New System.Drawing.Point(753, 17)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(110, 43)
        Me.Button1.TabIndex = 62
        Me.Button1.Text = "Cha&rt"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.Location = New System.Drawing.Point(753, 17)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(110, 43)
        Me.Button2.TabIndex = 62
        Me.Button2.Text = "Cha&rt"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button3.Location = New System.Drawing.Point(753, 17)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(110, 43)
        Me.Button3.TabIndex = 354
        Me.Button3.Text = "Cha&rt"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button4.Location = New System.Drawing.Point(753, 17)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(110, 43)
        Me.Button4.TabIndex = 419
        Me.Button4.Text = "Cha&rt"
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Btn_Date_Notes
        '
        Me.Btn_Date_Notes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Date_Notes.Image = CType(resources.GetObject("Btn_Date_Notes.Image"), System.Drawing.Image)
        Me.Btn_Date_Notes.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Date_Notes.Location = New System.Drawing.Point(7, 552)
        Me.Btn_Date_Notes.Name = "Btn_Date_Notes"
        Me.Btn_Date_Notes.Size = New System.Drawing.Size(96, 43)
        Me.Btn_Date_Notes.TabIndex = 35
        Me.Btn_Date_Notes.Text = "&Notes"
        Me.Btn_Date_Notes.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Date_Notes.UseVisualStyleBackColor = True
        '
        'Btn_Asset
        '
        Me.Btn_Asset.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Asset.Image = CType(resources.GetObject("Btn_Asset.Image"), System.Drawing.Image)
        Me.Btn_Asset.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Asset.Location = New System.Drawing.Point(157, 17)
        Me.Btn_Asset.Name = "Btn_Asset"
        Me.Btn_Asset.Size = New System.Drawing.Size(96, 43)
        Me.Btn_Asset.TabIndex = 449
        Me.Btn_Asset.Text = "&View" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Assets"
        Me.Btn_Asset.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Asset.UseVisualStyleBackColor = True
        '
        'btn_Open_Booking
        '
        Me.btn_Open_Booking.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Open_Booking.Image = CType(resources.GetObject("btn_Open_Booking.Image"), System.Drawing.Image)
        Me.btn_Open_Booking.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Open_Booking.Location = New System.Drawing.Point(361, 17)
        Me.btn_Open_Booking.Name = "btn_Open_Booking"
        Me.btn_Open_Booking.Size = New System.Drawing.Size(96, 43)
        Me.btn_Open_Booking.TabIndex = 447
        Me.btn_Open_Booking.Text = "Open" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Booking"
        Me.btn_Open_Booking.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Open_Booking.UseVisualStyleBackColor = True
        '
        'Btn_Conflict
        '
        Me.Btn_Conflict.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Conflict.Image = CType(resources.GetObject("Btn_Conflict.Image"), System.Drawing.Image)
        Me.Btn_Conflict.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Conflict.Location = New System.Drawing.Point(259, 17)
        Me.Btn_Conflict.Name = "Btn_Conflict"
        Me.Btn_Conflict.Size = New System.Drawing.Size(96, 43)
        Me.Btn_Conflict.TabIndex = 4
        Me.Btn_Conflict.Text = "&View" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Conflict"
        Me.Btn_Conflict.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Conflict.UseVisualStyleBackColor = True
        '
        'Btn_Family_Visitation
        '
        Me.Btn_Family_Visitation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Family_Visitation.Image = CType(resources.GetObject("Btn_Family_Visitation.Image"), System.Drawing.Image)
        Me.Btn_Family_Visitation.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Family_Visitation.Location = New System.Drawing.Point(209, 7)
        Me.Btn_Family_Visitation.Margin = New System.Windows.Forms.Padding(4)
        Me.Btn_Family_Visitation.Name = "Btn_Family_Visitation"
        Me.Btn_Family_Visitation.Size = New System.Drawing.Size(96, 43)
        Me.Btn_Family_Visitation.TabIndex = 8
        Me.Btn_Family_Visitation.Text = "&Visitation"
        Me.Btn_Family_Visitation.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Family_Visitation.UseVisualStyleBackColor = True
        '
        'btn_group_email
        '
        Me.btn_group_email.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_group_email.Image = CType(resources.GetObject("btn_group_email.Image"), System.Drawing.Image)
        Me.btn_group_email.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_group_email.Location = New System.Drawing.Point(106, 7)
        Me.btn_group_email.Name = "btn_group_email"
        Me.btn_group_email.Size = New System.Drawing.Size(96, 43)
        Me.btn_group_email.TabIndex = 6
        Me.btn_group_email.Text = "&Email"
        Me.btn_group_email.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_group_email.UseVisualStyleBackColor = True
        '
        'btn_group_sms
        '
        Me.btn_group_sms.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_group_sms.Image = CType(resources.GetObject("btn_group_sms.Image"), System.Drawing.Image)
        Me.btn_group_sms.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_group_sms.Location = New System.Drawing.Point(4, 7)
        Me.btn_group_sms.Name = "btn_group_sms"
        Me.btn_group_sms.Size = New System.Drawing.Size(96, 43)
        Me.btn_group_sms.TabIndex = 5
        Me.btn_group_sms.Text = "&SMS"
        Me.btn_group_sms.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_group_sms.UseVisualStyleBackColor = True
        '
    End Sub
End Class
