Partial Class Dashboard
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle43 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle47 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle48 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle51 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle49 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle52 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle50 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle53 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewTextBoxColumn9.Width = 50
        '
        'In_Condition
        '
        In_Condition.AllowUserToAddRows = False
        In_Condition.AllowUserToDeleteRows = False
        In_Condition.AllowUserToResizeColumns = False
        In_Condition.AllowUserToResizeRows = False
        In_Condition.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        In_Condition.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        In_Condition.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6})
        In_Condition.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        In_Condition.ImeMode = System.Windows.Forms.ImeMode.Close
        In_Condition.Location = New System.Drawing.Point(576, 83)
        In_Condition.MultiSelect = False
        In_Condition.Name = "In_Condition"
        In_Condition.ReadOnly = True
        In_Condition.RowHeadersVisible = False
        In_Condition.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        In_Condition.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        In_Condition.Size = New System.Drawing.Size(287, 158)
        In_Condition.TabIndex = 3
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "backup_date"
        DataGridViewCellStyle39.Format = "f"
        DataGridViewCellStyle39.NullValue = Nothing
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle39
        Me.DataGridViewTextBoxColumn4.HeaderText = "Individual Condition"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn4.Width = 160
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "backup_where"
        Me.DataGridViewTextBoxColumn5.HeaderText = "Total"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn5.Width = 70
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "%"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn6.Width = 50
        '
        'Age_info
        '
        Me.Age_info.AllowUserToAddRows = False
        Me.Age_info.AllowUserToDeleteRows = False
        Me.Age_info.AllowUserToResizeColumns = False
        Me.Age_info.AllowUserToResizeRows = False
        Me.Age_info.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Age_info.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Age_info.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3})
        Me.Age_info.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Age_info.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.Age_info.Location = New System.Drawing.Point(354, 83)
        Me.Age_info.MultiSelect = False
        Me.Age_info.Name = "Age_info"
        Me.Age_info.ReadOnly = True
        Me.Age_info.RowHeadersVisible = False
        Me.Age_info.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Age_info.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Age_info.Size = New System.Drawing.Size(208, 400)
        Me.Age_info.TabIndex = 2
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "backup_date"
        DataGridViewCellStyle40.Format = "f"
        DataGridViewCellStyle40.NullValue = Nothing
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle40
        Me.DataGridViewTextBoxColumn1.HeaderText = "Age"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn1.Width = 80
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "backup_where"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Total"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn2.Width = 70
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "%"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn3.Width = 50
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.In_Surname2)
        Me.TabPage7.Controls.Add(Me.GroupBox6)
        Me.TabPage7.Controls.Add(Me.Label11)
        Me.TabPage7.Controls.Add(Me.Label10)
        Me.TabPage7.Controls.Add(Me.Label47)
        Me.TabPage7.Controls.Add(Me.Date_Tab_Todays_Date)
        Me.TabPage7.Controls.Add(Me.fam_average)
        Me.TabPage7.Controls.Add(Me.Label14)
        Me.TabPage7.Controls.Add(Me.fam_date)
        Me.TabPage7.Controls.Add(Me.in_average)
        Me.TabPage7.Controls.Add(Me.Label13)
        Me.TabPage7.Controls.Add(Me.GroupBox3)
        Me.TabPage7.Controls.Add(Me.Label7)
        Me.TabPage7.Controls.Add(Me.Button1)
        Me.TabPage7.Controls.Add(Me.In_group)
        Me.TabPage7.Controls.Add(Me.fam_group)
        Me.TabPage7.Controls.Add(Me.In_date)
        Me.TabPage7.ImageIndex = 6
        Me.TabPage7.Location = New System.Drawing.Point(4, 28)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(878, 635)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "Dates"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'In_Surname2
        '
        Me.In_Surname2.AutoSize = True
        Me.In_Surname2.Location = New System.Drawing.Point(553, 29)
        Me.In_Surname2.Name = "In_Surname2"
        Me.In_Surname2.Size = New System.Drawing.Size(194, 20)
        Me.In_Surname2.TabIndex = 429
        Me.In_Surname2.Text = "Enable Individual Surnames"
        Me.In_Surname2.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Location = New System.Drawing.Point(7, 69)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(889, 2)
        Me.GroupBox6.TabIndex = 423
        Me.GroupBox6.TabStop = False
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(452, 89)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(118, 20)
        Me.Label11.TabIndex = 65
        Me.Label11.Text = "Family Date"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(8, 89)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(118, 20)
        Me.Label10.TabIndex = 64
        Me.Label10.Text = "Individual Date"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label47
        '
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.Navy
        Me.Label47.Location = New System.Drawing.Point(8, 26)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(165, 36)
        Me.Label47.TabIndex = 63
        Me.Label47.Text = "Date Analysis"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Date_Tab_Todays_Date
        '
        Me.Date_Tab_Todays_Date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_Tab_Todays_Date.Location = New System.Drawing.Point(469, 568)
        Me.Date_Tab_Todays_Date.Name = "Date_Tab_Todays_Date"
        Me.Date_Tab_Todays_Date.Size = New System.Drawing.Size(216, 22)
        Me.Date_Tab_Todays_Date.TabIndex = 12
        '
        'fam_average
        '
        Me.fam_average.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fam_average.Location = New System.Drawing.Point(795, 89)
        Me.fam_average.Name = "fam_average"
        Me.fam_average.Size = New System.Drawing.Size(70, 20)
        Me.fam_average.TabIndex = 35
        Me.fam_average.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(669, 89)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(120, 20)
        Me.Label14.TabIndex = 34
        Me.Label14.Text = "Average (Years) ="
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'fam_date
        '
        Me.fam_date.AllowUserToAddRows = False
        Me.fam_date.AllowUserToDeleteRows = False
        Me.fam_date.AllowUserToResizeColumns = False
        Me.fam_date.AllowUserToResizeRows = False
        Me.fam_date.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.fam_date.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.fam_date.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn15, Me.DataGridViewTextBoxColumn16, Me.DataGridViewTextBoxColumn17})
        Me.fam_date.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.fam_date.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.fam_date.Location = New System.Drawing.Point(677, 113)
        Me.fam_date.MultiSelect = False
        Me.fam_date.Name = "fam_date"
        Me.fam_date.ReadOnly = True
        Me.fam_date.RowHeadersVisible = False
        Me.fam_date.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.fam_date.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.fam_date.Size = New System.Drawing.Size(186, 419)
        Me.fam_date.TabIndex = 11
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.DataPropertyName = "backup_date"
        DataGridViewCellStyle41.Format = "f"
        DataGridViewCellStyle41.NullValue = Nothing
        Me.DataGridViewTextBoxColumn15.DefaultCellStyle = DataGridViewCellStyle41
        Me.DataGridViewTextBoxColumn15.HeaderText = "Period"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.ReadOnly = True
        Me.DataGridViewTextBoxColumn15.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn15.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn15.Width = 60
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.DataPropertyName = "backup_where"
        Me.DataGridViewTextBoxColumn16.HeaderText = "Total"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.ReadOnly = True
        Me.DataGridViewTextBoxColumn16.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn16.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn16.Width = 70
        '
        'DataGridViewTextBoxColumn17
        '
        Me.DataGridViewTextBoxColumn17.HeaderText = "%"
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.ReadOnly = True
        Me.DataGridViewTextBoxColumn17.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn17.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn17.Width = 50
        '
        'in_average
        '
        Me.in_average.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.in_average.Location = New System.Drawing.Point(351, 89)
        Me.in_average.Name = "in_average"
        Me.in_average.Size = New System.Drawing.Size(90, 20)
        Me.in_average.TabIndex = 32
        Me.in_average.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(227, 89)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(118, 20)
        Me.Label13.TabIndex = 31
        Me.Label13.Text = "Average (Years) ="
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox3
        '
        Me.GroupBox3.Location = New System.Drawing.Point(435, 89)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(2, 455)
        Me.GroupBox3.TabIndex = 30
        Me.GroupBox3.TabStop = False
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(362, 571)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(101, 20)
        Me.Label7.TabIndex = 26
        Me.Label7.Text = "Analysis Date"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'In_group
        '
        Me.In_group.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.In_group.FormattingEnabled = True
        Me.In_group.ItemHeight = 16
        Me.In_group.Location = New System.Drawing.Point(11, 115)
        Me.In_group.Name = "In_group"
        Me.In_group.Size = New System.Drawing.Size(208, 420)
        Me.In_group.TabIndex = 8
        '
        'fam_group
        '
        Me.fam_group.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fam_group.FormattingEnabled = True
        Me.fam_group.ItemHeight = 16
        Me.fam_group.Location = New System.Drawing.Point(455, 112)
        Me.fam_group.Name = "fam_group"
        Me.fam_group.Size = New System.Drawing.Size(208, 420)
        Me.fam_group.TabIndex = 10
        '
        'In_date
        '
        Me.In_date.AllowUserToAddRows = False
        Me.In_date.AllowUserToDeleteRows = False
        Me.In_date.AllowUserToResizeColumns = False
        Me.In_date.AllowUserToResizeRows = False
        Me.In_date.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.In_date.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.In_date.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn12, Me.DataGridViewTextBoxColumn13, Me.DataGridViewTextBoxColumn14})
        Me.In_date.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.In_date.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.In_date.Location = New System.Drawing.Point(231, 114)
        Me.In_date.MultiSelect = False
        Me.In_date.Name = "In_date"
        Me.In_date.ReadOnly = True
        Me.In_date.RowHeadersVisible = False
        Me.In_date.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.In_date.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.In_date.Size = New System.Drawing.Size(187, 420)
        Me.In_date.TabIndex = 9
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "backup_date"
        DataGridViewCellStyle43.Format = "f"
        DataGridViewCellStyle43.NullValue = Nothing
        Me.DataGridViewTextBoxColumn12.DefaultCellStyle = DataGridViewCellStyle43
        Me.DataGridViewTextBoxColumn12.HeaderText = "Period"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        Me.DataGridViewTextBoxColumn12.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn12.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn12.Width = 60
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.DataPropertyName = "backup_where"
        Me.DataGridViewTextBoxColumn13.HeaderText = "Total"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = True
        Me.DataGridViewTextBoxColumn13.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn13.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn13.Width = 70
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.HeaderText = "%"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.ReadOnly = True
        Me.DataGridViewTextBoxColumn14.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn14.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn14.Width = 50
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.In_Surname3)
        Me.TabPage2.Controls.Add(Me.GroupBox5)
        Me.TabPage2.Controls.Add(Me.Label48)
        Me.TabPage2.Controls.Add(Me.Order_alpha)
        Me.TabPage2.Controls.Add(Me.By_enter)
        Me.TabPage2.Controls.Add(Me.group_total_grid)
        Me.TabPage2.Controls.Add(Me.Group_Grid)
        Me.TabPage2.Controls.Add(Me.Button2)
        Me.TabPage2.Controls.Add(Me.Group_Choice)
        Me.TabPage2.ImageIndex = 1
        Me.TabPage2.Location = New System.Drawing.Point(4, 28)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(878, 635)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Groups"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'In_Surname3
        '
        Me.In_Surname3.AutoSize = True
        Me.In_Surname3.Location = New System.Drawing.Point(553, 29)
        Me.In_Surname3.Name = "In_Surname3"
        Me.In_Surname3.Size = New System.Drawing.Size(194, 20)
        Me.In_Surname3.TabIndex = 429
        Me.In_Surname3.Text = "Enable Individual Surnames"
        Me.In_Surname3.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Location = New System.Drawing.Point(7, 69)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(889, 2)
        Me.GroupBox5.TabIndex = 423
        Me.GroupBox5.TabStop = False
        '
        'Label48
        '
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ForeColor = System.Drawing.Color.Navy
        Me.Label48.Location = New System.Drawing.Point(8, 26)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(344, 36)
        Me.Label48.TabIndex = 64
        Me.Label48.Text = "Group Analysis"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Order_alpha
        '
        Me.Order_alpha.AutoSize = True
        Me.Order_alpha.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Order_alpha.Location = New System.Drawing.Point(148, 559)
        Me.Order_alpha.Name = "Order_alpha"
        Me.Order_alpha.Size = New System.Drawing.Size(148, 20)
        Me.Order_alpha.TabIndex = 16
        Me.Order_alpha.Text = "Order Alphabetically"
        Me.Order_alpha.UseVisualStyleBackColor = True
        '
        'By_enter
        '
        Me.By_enter.AutoSize = True
        Me.By_enter.Checked = True
        Me.By_enter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.By_enter.Location = New System.Drawing.Point(148, 533)
        Me.By_enter.Name = "By_enter"
        Me.By_enter.Size = New System.Drawing.Size(185, 20)
        Me.By_enter.TabIndex = 15
        Me.By_enter.TabStop = True
        Me.By_enter.Text = "Order by User Setup Order"
        Me.By_enter.UseVisualStyleBackColor = True
        '
        'group_total_grid
        '
        Me.group_total_grid.AllowUserToAddRows = False
        Me.group_total_grid.AllowUserToDeleteRows = False
        Me.group_total_grid.AllowUserToResizeColumns = False
        Me.group_total_grid.AllowUserToResizeRows = False
        Me.group_total_grid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.group_total_grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.group_total_grid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn21, Me.DataGridViewTextBoxColumn22, Me.DataGridViewTextBoxColumn23})
        Me.group_total_grid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.group_total_grid.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.group_total_grid.Location = New System.Drawing.Point(379, 507)
        Me.group_total_grid.MultiSelect = False
        Me.group_total_grid.Name = "group_total_grid"
        Me.group_total_grid.ReadOnly = True
        Me.group_total_grid.RowHeadersVisible = False
        Me.group_total_grid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.group_total_grid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.group_total_grid.Size = New System.Drawing.Size(375, 93)
        Me.group_total_grid.TabIndex = 14
        '
        'DataGridViewTextBoxColumn21
        '
        Me.DataGridViewTextBoxColumn21.DataPropertyName = "backup_date"
        DataGridViewCellStyle47.Format = "f"
        DataGridViewCellStyle47.NullValue = Nothing
        Me.DataGridViewTextBoxColumn21.DefaultCellStyle = DataGridViewCellStyle47
        Me.DataGridViewTextBoxColumn21.HeaderText = ""
        Me.DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
        Me.DataGridViewTextBoxColumn21.ReadOnly = True
        Me.DataGridViewTextBoxColumn21.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn21.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn21.Width = 230
        '
        'DataGridViewTextBoxColumn22
        '
        Me.DataGridViewTextBoxColumn22.DataPropertyName = "backup_where"
        Me.DataGridViewTextBoxColumn22.HeaderText = "Total"
        Me.DataGridViewTextBoxColumn22.Name = "DataGridViewTextBoxColumn22"
        Me.DataGridViewTextBoxColumn22.ReadOnly = True
        Me.DataGridViewTextBoxColumn22.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn22.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn22.Width = 70
        '
        'DataGridViewTextBoxColumn23
        '
        Me.DataGridViewTextBoxColumn23.HeaderText = "%"
        Me.DataGridViewTextBoxColumn23.Name = "DataGridViewTextBoxColumn23"
        Me.DataGridViewTextBoxColumn23.ReadOnly = True
        Me.DataGridViewTextBoxColumn23.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn23.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn23.Width = 50
        '
        'Group_Grid
        '
        Me.Group_Grid.AllowUserToAddRows = False
        Me.Group_Grid.AllowUserToDeleteRows = False
        Me.Group_Grid.AllowUserToResizeColumns = False
        Me.Group_Grid.AllowUserToResizeRows = False
        Me.Group_Grid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Group_Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Group_Grid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn18, Me.DataGridViewTextBoxColumn19, Me.DataGridViewTextBoxColumn20, Me.Group_Id})
        Me.Group_Grid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Group_Grid.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.Group_Grid.Location = New System.Drawing.Point(379, 88)
        Me.Group_Grid.MultiSelect = False
        Me.Group_Grid.Name = "Group_Grid"
        Me.Group_Grid.ReadOnly = True
        Me.Group_Grid.RowHeadersVisible = False
        Me.Group_Grid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Group_Grid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Group_Grid.Size = New System.Drawing.Size(375, 404)
        Me.Group_Grid.TabIndex = 13
        '
        'DataGridViewTextBoxColumn18
        '
        Me.DataGridViewTextBoxColumn18.DataPropertyName = "backup_date"
        DataGridViewCellStyle48.Format = "f"
        DataGridViewCellStyle48.NullValue = Nothing
        Me.DataGridViewTextBoxColumn18.DefaultCellStyle = DataGridViewCellStyle48
        Me.DataGridViewTextBoxColumn18.HeaderText = "Group"
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        Me.DataGridViewTextBoxColumn18.ReadOnly = True
        Me.DataGridViewTextBoxColumn18.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn18.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn18.Width = 230
        '
        'DataGridViewTextBoxColumn19
        '
        Me.DataGridViewTextBoxColumn19.DataPropertyName = "backup_where"
        Me.DataGridViewTextBoxColumn19.HeaderText = "Total"
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        Me.DataGridViewTextBoxColumn19.ReadOnly = True
        Me.DataGridViewTextBoxColumn19.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn19.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn19.Width = 70
        '
        'DataGridViewTextBoxColumn20
        '
        Me.DataGridViewTextBoxColumn20.HeaderText = "%"
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        Me.DataGridViewTextBoxColumn20.ReadOnly = True
        Me.DataGridViewTextBoxColumn20.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn20.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn20.Width = 50
        '
        'Group_Id
        '
        Me.Group_Id.HeaderText = "Group_id"
        Me.Group_Id.Name = "Group_Id"
        Me.Group_Id.ReadOnly = True
        Me.Group_Id.Visible = False
        '
        'Group_Choice
        '
        Me.Group_Choice.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Group_Choice.FormattingEnabled = True
        Me.Group_Choice.ItemHeight = 20
        Me.Group_Choice.Location = New System.Drawing.Point(108, 88)
        Me.Group_Choice.Name = "Group_Choice"
        Me.Group_Choice.Size = New System.Drawing.Size(256, 404)
        Me.Group_Choice.TabIndex = 12
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.In_Surname4)
        Me.TabPage3.Controls.Add(Me.GroupBox15)
        Me.TabPage3.Controls.Add(Me.Label1)
        Me.TabPage3.Controls.Add(Me.dummy_combo)
        Me.TabPage3.Controls.Add(Me.Roll_Analysis_to)
        Me.TabPage3.Controls.Add(Me.Label26)
        Me.TabPage3.Controls.Add(Me.Roll_Analysis_from)
        Me.TabPage3.Controls.Add(Me.Label24)
        Me.TabPage3.Controls.Add(Me.Average_Label)
        Me.TabPage3.Controls.Add(Me.Label22)
        Me.TabPage3.Controls.Add(Me.GroupBox4)
        Me.TabPage3.Controls.Add(Me.Day_Label)
        Me.TabPage3.Controls.Add(Me.Label20)
        Me.TabPage3.Controls.Add(Me.Label19)
        Me.TabPage3.Controls.Add(Me.Button3)
        Me.TabPage3.Controls.Add(Me.attendance)
        Me.TabPage3.Controls.Add(Me.Label17)
        Me.TabPage3.Controls.Add(Me.lookback)
        Me.TabPage3.Controls.Add(Me.Label18)
        Me.TabPage3.Controls.Add(Me.Roll_Analysis)
        Me.TabPage3.Controls.Add(Me.Roll_Day_Other)
        Me.TabPage3.Controls.Add(Me.Roll_Day_Absent)
        Me.TabPage3.Controls.Add(Me.Roll_Day_Event)
        Me.TabPage3.Controls.Add(Me.Roll_Date)
        Me.TabPage3.Controls.Add(Me.Label16)
        Me.TabPage3.Controls.Add(Me.Label15)
        Me.TabPage3.Controls.Add(Me.Roll_Project)
        Me.TabPage3.ImageIndex = 2
        Me.TabPage3.Location = New System.Drawing.Point(4, 28)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(878, 635)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Roll"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'In_Surname4
        '
        Me.In_Surname4.AutoSize = True
        Me.In_Surname4.Location = New System.Drawing.Point(11, 76)
        Me.In_Surname4.Name = "In_Surname4"
        Me.In_Surname4.Size = New System.Drawing.Size(194, 20)
        Me.In_Surname4.TabIndex = 429
        Me.In_Surname4.Text = "Enable Individual Surnames"
        Me.In_Surname4.UseVisualStyleBackColor = True
        '
        'GroupBox15
        '
        Me.GroupBox15.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox15.Location = New System.Drawing.Point(7, 69)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(889, 2)
        Me.GroupBox15.TabIndex = 422
        Me.GroupBox15.TabStop = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(8, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(189, 36)
        Me.Label1.TabIndex = 355
        Me.Label1.Text = "Roll Analysis"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dummy_combo
        '
        Me.dummy_combo.FormattingEnabled = True
        Me.dummy_combo.Location = New System.Drawing.Point(17, 443)
        Me.dummy_combo.Name = "dummy_combo"
        Me.dummy_combo.Size = New System.Drawing.Size(71, 55)
        Me.dummy_combo.TabIndex = 353
        Me.dummy_combo.Visible = False
        '
        'Roll_Analysis_to
        '
        Me.Roll_Analysis_to.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Roll_Analysis_to.Location = New System.Drawing.Point(696, 497)
        Me.Roll_Analysis_to.Name = "Roll_Analysis_to"
        Me.Roll_Analysis_to.Size = New System.Drawing.Size(129, 17)
        Me.Roll_Analysis_to.TabIndex = 352
        Me.Roll_Analysis_to.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(695, 474)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(129, 17)
        Me.Label26.TabIndex = 351
        Me.Label26.Text = "To"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Roll_Analysis_from
        '
        Me.Roll_Analysis_from.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Roll_Analysis_from.Location = New System.Drawing.Point(696, 454)
        Me.Roll_Analysis_from.Name = "Roll_Analysis_from"
        Me.Roll_Analysis_from.Size = New System.Drawing.Size(129, 17)
        Me.Roll_Analysis_from.TabIndex = 350
        Me.Roll_Analysis_from.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(696, 432)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(129, 17)
        Me.Label24.TabIndex = 349
        Me.Label24.Text = "Analysis Date From"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Average_Label
        '
        Me.Average_Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Average_Label.Location = New System.Drawing.Point(797, 399)
        Me.Average_Label.Name = "Average_Label"
        Me.Average_Label.Size = New System.Drawing.Size(51, 17)
        Me.Average_Label.TabIndex = 348
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(650, 399)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(145, 17)
        Me.Label22.TabIndex = 345
        Me.Label22.Text = "Average Attendance ="
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GroupBox4
        '
        Me.GroupBox4.Location = New System.Drawing.Point(441, 103)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(2, 471)
        Me.GroupBox4.TabIndex = 344
        Me.GroupBox4.TabStop = False
        '
        'Day_Label
        '
        Me.Day_Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Day_Label.ForeColor = System.Drawing.Color.Black
        Me.Day_Label.Location = New System.Drawing.Point(20, 101)
        Me.Day_Label.Name = "Day_Label"
        Me.Day_Label.Size = New System.Drawing.Size(358, 26)
        Me.Day_Label.TabIndex = 343
        Me.Day_Label.Text = "Specific Day Record"
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(660, 104)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(188, 28)
        Me.Label20.TabIndex = 342
        Me.Label20.Text = "Roll Attendance Analysis"
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(650, 182)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(174, 17)
        Me.Label19.TabIndex = 341
        Me.Label19.Text = "Attendance for Analysis"
        '
        'attendance
        '
        Me.attendance.CheckOnClick = True
        Me.attendance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.attendance.FormattingEnabled = True
        Me.attendance.Location = New System.Drawing.Point(653, 202)
        Me.attendance.Name = "attendance"
        Me.attendance.Size = New System.Drawing.Size(213, 174)
        Me.attendance.TabIndex = 24
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(785, 148)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(95, 16)
        Me.Label17.TabIndex = 339
        Me.Label17.Text = "Records"
        '
        'lookback
        '
        Me.lookback.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lookback.Location = New System.Drawing.Point(725, 145)
        Me.lookback.MaxLength = 3
        Me.lookback.Name = "lookback"
        Me.lookback.Size = New System.Drawing.Size(54, 22)
        Me.lookback.TabIndex = 337
        Me.lookback.Text = "23"
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(642, 148)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(77, 16)
        Me.Label18.TabIndex = 338
        Me.Label18.Text = "Look back"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Roll_Analysis
        '
        Me.Roll_Analysis.AllowUserToAddRows = False
        Me.Roll_Analysis.AllowUserToDeleteRows = False
        Me.Roll_Analysis.AllowUserToResizeColumns = False
        Me.Roll_Analysis.AllowUserToResizeRows = False
        Me.Roll_Analysis.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Roll_Analysis.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Roll_Analysis.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn30, Me.DataGridViewTextBoxColumn31, Me.DataGridViewTextBoxColumn32, Me.Given_id})
        Me.Roll_Analysis.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Roll_Analysis.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.Roll_Analysis.Location = New System.Drawing.Point(455, 108)
        Me.Roll_Analysis.MultiSelect = False
        Me.Roll_Analysis.Name = "Roll_Analysis"
        Me.Roll_Analysis.ReadOnly = True
        Me.Roll_Analysis.RowHeadersVisible = False
        Me.Roll_Analysis.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Roll_Analysis.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Roll_Analysis.Size = New System.Drawing.Size(186, 466)
        Me.Roll_Analysis.TabIndex = 22
        '
        'DataGridViewTextBoxColumn30
        '
        Me.DataGridViewTextBoxColumn30.DataPropertyName = "backup_date"
        DataGridViewCellStyle49.Format = "f"
        DataGridViewCellStyle49.NullValue = Nothing
        Me.DataGridViewTextBoxColumn30.DefaultCellStyle = DataGridViewCellStyle49
        Me.DataGridViewTextBoxColumn30.HeaderText = "Percentage"
        Me.DataGridViewTextBoxColumn30.Name = "DataGridViewTextBoxColumn30"
        Me.DataGridViewTextBoxColumn30.ReadOnly = True
        Me.DataGridViewTextBoxColumn30.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn30.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'DataGridViewTextBoxColumn31
        '
        Me.DataGridViewTextBoxColumn31.DataPropertyName = "backup_where"
        Me.DataGridViewTextBoxColumn31.HeaderText = "People"
        Me.DataGridViewTextBoxColumn31.Name = "DataGridViewTextBoxColumn31"
        Me.DataGridViewTextBoxColumn31.ReadOnly = True
        Me.DataGridViewTextBoxColumn31.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn31.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn31.Width = 80
        '
        'DataGridViewTextBoxColumn32
        '
        Me.DataGridViewTextBoxColumn32.HeaderText = "Surname_id"
        Me.DataGridViewTextBoxColumn32.Name = "DataGridViewTextBoxColumn32"
        Me.DataGridViewTextBoxColumn32.ReadOnly = True
        Me.DataGridViewTextBoxColumn32.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn32.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn32.Visible = False
        Me.DataGridViewTextBoxColumn32.Width = 50
        '
        'Given_id
        '
        Me.Given_id.HeaderText = "Column1"
        Me.Given_id.Name = "Given_id"
        Me.Given_id.ReadOnly = True
        Me.Given_id.Visible = False
        '
        'Roll_Day_Other
        '
        Me.Roll_Day_Other.AllowUserToAddRows = False
        Me.Roll_Day_Other.AllowUserToDeleteRows = False
        Me.Roll_Day_Other.AllowUserToResizeColumns = False
        Me.Roll_Day_Other.AllowUserToResizeRows = False
        Me.Roll_Day_Other.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Roll_Day_Other.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Roll_Day_Other.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn28, Me.DataGridViewTextBoxColumn29})
        Me.Roll_Day_Other.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Roll_Day_Other.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.Roll_Day_Other.Location = New System.Drawing.Point(87, 473)
        Me.Roll_Day_Other.MultiSelect = False
        Me.Roll_Day_Other.Name = "Roll_Day_Other"
        Me.Roll_Day_Other.ReadOnly = True
        Me.Roll_Day_Other.RowHeadersVisible = False
        Me.Roll_Day_Other.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Roll_Day_Other.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Roll_Day_Other.Size = New System.Drawing.Size(282, 91)
        Me.Roll_Day_Other.TabIndex = 21
        '
        'DataGridViewTextBoxColumn28
        '
        Me.DataGridViewTextBoxColumn28.DataPropertyName = "backup_date"
        DataGridViewCellStyle50.Format = "f"
        DataGridViewCellStyle50.NullValue = Nothing
        Me.DataGridViewTextBoxColumn28.DefaultCellStyle = DataGridViewCellStyle50
        Me.DataGridViewTextBoxColumn28.HeaderText = ""
        Me.DataGridViewTextBoxColumn28.Name = "DataGridViewTextBoxColumn28"
        Me.DataGridViewTextBoxColumn28.ReadOnly = True
        Me.DataGridViewTextBoxColumn28.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn28.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn28.Width = 200
        '
        'DataGridViewTextBoxColumn29
        '
        Me.DataGridViewTextBoxColumn29.DataPropertyName = "backup_where"
        Me.DataGridViewTextBoxColumn29.HeaderText = "Total"
        Me.DataGridViewTextBoxColumn29.Name = "DataGridViewTextBoxColumn29"
        Me.DataGridViewTextBoxColumn29.ReadOnly = True
        Me.DataGridViewTextBoxColumn29.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn29.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn29.Width = 75
        '
        'Roll_Day_Absent
        '
        Me.Roll_Day_Absent.AllowUserToAddRows = False
        Me.Roll_Day_Absent.AllowUserToDeleteRows = False
        Me.Roll_Day_Absent.AllowUserToResizeColumns = False
        Me.Roll_Day_Absent.AllowUserToResizeRows = False
        Me.Roll_Day_Absent.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Roll_Day_Absent.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Roll_Day_Absent.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn26, Me.DataGridViewTextBoxColumn27, Me.DataGridViewTextBoxColumn33})
        Me.Roll_Day_Absent.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Roll_Day_Absent.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.Roll_Day_Absent.Location = New System.Drawing.Point(87, 341)
        Me.Roll_Day_Absent.MultiSelect = False
        Me.Roll_Day_Absent.Name = "Roll_Day_Absent"
        Me.Roll_Day_Absent.ReadOnly = True
        Me.Roll_Day_Absent.RowHeadersVisible = False
        Me.Roll_Day_Absent.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Roll_Day_Absent.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Roll_Day_Absent.Size = New System.Drawing.Size(282, 115)
        Me.Roll_Day_Absent.TabIndex = 20
        '
        'DataGridViewTextBoxColumn26
        '
        Me.DataGridViewTextBoxColumn26.DataPropertyName = "backup_date"
        DataGridViewCellStyle51.Format = "f"
        DataGridViewCellStyle51.NullValue = Nothing
        Me.DataGridViewTextBoxColumn26.DefaultCellStyle = DataGridViewCellStyle51
        Me.DataGridViewTextBoxColumn26.HeaderText = "Absent State"
        Me.DataGridViewTextBoxColumn26.Name = "DataGridViewTextBoxColumn26"
        Me.DataGridViewTextBoxColumn26.ReadOnly = True
        Me.DataGridViewTextBoxColumn26.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn26.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn26.Width = 200
        '
        'DataGridViewTextBoxColumn27
        '
        Me.DataGridViewTextBoxColumn27.DataPropertyName = "backup_where"
        Me.DataGridViewTextBoxColumn27.HeaderText = "Total"
        Me.DataGridViewTextBoxColumn27.Name = "DataGridViewTextBoxColumn27"
        Me.DataGridViewTextBoxColumn27.ReadOnly = True
        Me.DataGridViewTextBoxColumn27.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn27.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn27.Width = 75
        '
        'DataGridViewTextBoxColumn33
        '
        Me.DataGridViewTextBoxColumn33.HeaderText = "attend_type"
        Me.DataGridViewTextBoxColumn33.Name = "DataGridViewTextBoxColumn33"
        Me.DataGridViewTextBoxColumn33.ReadOnly = True
        Me.DataGridViewTextBoxColumn33.Visible = False
        '
        'Roll_Day_Event
        '
        Me.Roll_Day_Event.AllowUserToAddRows = False
        Me.Roll_Day_Event.AllowUserToDeleteRows = False
        Me.Roll_Day_Event.AllowUserToResizeColumns = False
        Me.Roll_Day_Event.AllowUserToResizeRows = False
        Me.Roll_Day_Event.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Roll_Day_Event.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Roll_Day_Event.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn24, Me.DataGridViewTextBoxColumn25, Me.vis, Me.tl, Me.type})
        Me.Roll_Day_Event.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Roll_Day_Event.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.Roll_Day_Event.Location = New System.Drawing.Point(24, 128)
        Me.Roll_Day_Event.MultiSelect = False
        Me.Roll_Day_Event.Name = "Roll_Day_Event"
        Me.Roll_Day_Event.ReadOnly = True
        Me.Roll_Day_Event.RowHeadersVisible = False
        Me.Roll_Day_Event.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Roll_Day_Event.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Roll_Day_Event.Size = New System.Drawing.Size(397, 188)
        Me.Roll_Day_Event.TabIndex = 19
        '
        'DataGridViewTextBoxColumn24
        '
        Me.DataGridViewTextBoxColumn24.DataPropertyName = "backup_date"
        DataGridViewCellStyle52.Format = "f"
        DataGridViewCellStyle52.NullValue = Nothing
        Me.DataGridViewTextBoxColumn24.DefaultCellStyle = DataGridViewCellStyle52
        Me.DataGridViewTextBoxColumn24.HeaderText = "Event"
        Me.DataGridViewTextBoxColumn24.Name = "DataGridViewTextBoxColumn24"
        Me.DataGridViewTextBoxColumn24.ReadOnly = True
        Me.DataGridViewTextBoxColumn24.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn24.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn24.Width = 180
        '
        'DataGridViewTextBoxColumn25
        '
        Me.DataGridViewTextBoxColumn25.DataPropertyName = "backup_where"
        Me.DataGridViewTextBoxColumn25.HeaderText = "Attend"
        Me.DataGridViewTextBoxColumn25.Name = "DataGridViewTextBoxColumn25"
        Me.DataGridViewTextBoxColumn25.ReadOnly = True
        Me.DataGridViewTextBoxColumn25.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn25.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn25.Width = 65
        '
        'vis
        '
        Me.vis.HeaderText = "Visitors"
        Me.vis.Name = "vis"
        Me.vis.ReadOnly = True
        Me.vis.Width = 65
        '
        'tl
        '
        Me.tl.HeaderText = "Total"
        Me.tl.Name = "tl"
        Me.tl.ReadOnly = True
        Me.tl.Width = 80
        '
        'type
        '
        Me.type.HeaderText = "attend_type"
        Me.type.Name = "type"
        Me.type.ReadOnly = True
        Me.type.Visible = False
        '
        'Roll_Date
        '
        Me.Roll_Date.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Roll_Date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Roll_Date.FormattingEnabled = True
        Me.Roll_Date.Location = New System.Drawing.Point(496, 34)
        Me.Roll_Date.Name = "Roll_Date"
        Me.Roll_Date.Size = New System.Drawing.Size(111, 24)
        Me.Roll_Date.TabIndex = 18
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(493, 15)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(37, 16)
        Me.Label16.TabIndex = 4
        Me.Label16.Text = "Date"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(251, 15)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(77, 16)
        Me.Label15.TabIndex = 3
        Me.Label15.Text = "Roll Project"
        '
        'Roll_Project
        '
        Me.Roll_Project.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Roll_Project.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Roll_Project.FormattingEnabled = True
        Me.Roll_Project.Location = New System.Drawing.Point(254, 34)
        Me.Roll_Project.Name = "Roll_Project"
        Me.Roll_Project.Size = New System.Drawing.Size(227, 24)
        Me.Roll_Project.TabIndex = 17
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.In_Surname5)
        Me.TabPage4.Controls.Add(Me.GroupBox14)
        Me.TabPage4.Controls.Add(Me.Label12)
        Me.TabPage4.Controls.Add(Me.Finance_Records)
        Me.TabPage4.Controls.Add(Me.GroupBox7)
        Me.TabPage4.Controls.Add(Me.Highest)
        Me.TabPage4.Controls.Add(Me.lowest)
        Me.TabPage4.Controls.Add(Me.Average_received)
        Me.TabPage4.Controls.Add(Me.Total_received)
        Me.TabPage4.Controls.Add(Me.Label31)
        Me.TabPage4.Controls.Add(Me.Label30)
        Me.TabPage4.Controls.Add(Me.Label29)
        Me.TabPage4.Controls.Add(Me.Label28)
        Me.TabPage4.Controls.Add(Me.A_To)
        Me.TabPage4.Controls.Add(Me.Label27)
        Me.TabPage4.Controls.Add(Me.a_From)
        Me.TabPage4.Controls.Add(Me.Label21)
        Me.TabPage4.Controls.Add(Me.Label25)
        Me.TabPage4.Controls.Add(Me.Finance_project)
        Me.TabPage4.ImageIndex = 3
        Me.TabPage4.Location = New System.Drawing.Point(4, 28)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(878, 635)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Financial"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'In_Surname5
        '
        Me.In_Surname5.AutoSize = True
        Me.In_Surname5.Location = New System.Drawing.Point(7, 149)
        Me.In_Surname5.Name = "In_Surname5"
        Me.In_Surname5.Size = New System.Drawing.Size(194, 20)
        Me.In_Surname5.TabIndex = 428
        Me.In_Surname5.Text = "Enable Individual Surnames"
        Me.In_Surname5.UseVisualStyleBackColor = True
        '
        'GroupBox14
        '
        Me.GroupBox14.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox14.Location = New System.Drawing.Point(7, 69)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(889, 2)
        Me.GroupBox14.TabIndex = 422
        Me.GroupBox14.TabStop = False
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Navy
        Me.Label12.Location = New System.Drawing.Point(8, 26)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(205, 36)
        Me.Label12.TabIndex = 364
        Me.Label12.Text = "Financial Analysis"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Finance_Records
        '
        Me.Finance_Records.AllowUserToAddRows = False
        Me.Finance_Records.AllowUserToDeleteRows = False
        Me.Finance_Records.AllowUserToResizeColumns = False
        Me.Finance_Records.AllowUserToResizeRows = False
        Me.Finance_Records.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Finance_Records.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Finance_Records.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Finance_Records.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn34, Me.DataGridViewTextBoxColumn35, Me.DataGridViewTextBoxColumn36, Me.Column1, Me.Column2, Me.Column3, Me.Column4})
        Me.Finance_Records.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Finance_Records.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.Finance_Records.Location = New System.Drawing.Point(7, 175)
        Me.Finance_Records.MultiSelect = False
        Me.Finance_Records.Name = "Finance_Records"
        Me.Finance_Records.ReadOnly = True
        Me.Finance_Records.RowHeadersVisible = False
        Me.Finance_Records.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Finance_Records.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Finance_Records.Size = New System.Drawing.Size(862, 414)
        Me.Finance_Records.TabIndex = 28
        '
        'DataGridViewTextBoxColumn34
        '
        Me.DataGridViewTextBoxColumn34.DataPropertyName = "backup_date"
        DataGridViewCellStyle53.Format = "f"
        DataGridViewCellStyle53.NullValue = Nothing
        Me.DataGridViewTextBoxColumn34.DefaultCellStyle = DataGridViewCellStyle53
        Me.DataGridViewTextBoxColumn34.HeaderText = "P.I.N."
        Me.DataGridViewTextBoxColumn34.Name = "DataGridViewTextBoxColumn34"
        Me.DataGridViewTextBoxColumn34.ReadOnly = True
        Me.DataGridViewTextBoxColumn34.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn34.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn34.Width = 50
        '
        'DataGridViewTextBoxColumn35
        '
        Me.DataGridViewTextBoxColumn35.DataPropertyName = "backup_where"
        Me.DataGridViewTextBoxColumn35.HeaderText = "Surname"
        Me.DataGridViewTextBoxColumn35.Name = "DataGridViewTextBoxColumn35"
        Me.DataGridViewTextBoxColumn35.ReadOnly = True
        Me.DataGridViewTextBoxColumn35.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn35.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn35.Width = 235
        '
        'DataGridViewTextBoxColumn36
        '
        Me.DataGridViewTextBoxColumn36.HeaderText = "Given"
        Me.DataGridViewTextBoxColumn36.Name = "DataGridViewTextBoxColumn36"
        Me.DataGridViewTextBoxColumn36.ReadOnly = True
        Me.DataGridViewTextBoxColumn36.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn36.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn36.Width = 235
        '
        'Column1
        '
        Me.Column1.HeaderText = "Total"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column1.Width = 120
        '
        'Column2
        '
        Me.Column2.HeaderText = "Average"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column2.Width = 120
        '
        'Column3
        '
        Me.Column3.HeaderText = "Records"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column3.Width = 80
        '
        'Column4
        '
        Me.Column4.HeaderText = "person_id"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        '
    End Sub

End Class
