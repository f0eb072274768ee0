Partial Class Editor
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Editor))
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle43 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle44 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle45 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle46 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle47 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle48 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle29.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle29.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle29.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle29.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle29.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Family_date_list.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle29
        Me.Family_date_list.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Family_date_list.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn4, Me.DataGridViewCheckBoxColumn2, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6})
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle30.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle30.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle30.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle30.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle30.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Family_date_list.DefaultCellStyle = DataGridViewCellStyle30
        Me.Family_date_list.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Family_date_list.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.Family_date_list.Location = New System.Drawing.Point(175, 224)
        Me.Family_date_list.MultiSelect = False
        Me.Family_date_list.Name = "Family_date_list"
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle31.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle31.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle31.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle31.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle31.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Family_date_list.RowHeadersDefaultCellStyle = DataGridViewCellStyle31
        Me.Family_date_list.RowHeadersVisible = False
        Me.Family_date_list.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Family_date_list.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Family_date_list.Size = New System.Drawing.Size(481, 263)
        Me.Family_date_list.TabIndex = 168
        DataGridViewCellStyle32.Format = "f"
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle32
        Me.DataGridViewTextBoxColumn4.HeaderText = "Family Date"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn4.Width = 300
        '
        'DataGridViewCheckBoxColumn2
        '
        Me.DataGridViewCheckBoxColumn2.HeaderText = "Tag"
        Me.DataGridViewCheckBoxColumn2.Name = "DataGridViewCheckBoxColumn2"
        Me.DataGridViewCheckBoxColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewCheckBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewCheckBoxColumn2.Width = 50
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "backup_date"
        Me.DataGridViewTextBoxColumn5.HeaderText = "Date"
        Me.DataGridViewTextBoxColumn5.MaxInputLength = 10
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn6.Visible = False
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(214, 1)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(156, 16)
        Me.Label51.TabIndex = 34
        Me.Label51.Text = "Available Family Dates..."
        '
        'Btn_family_date_add
        '
        Me.Btn_family_date_add.Enabled = False
        Me.Btn_family_date_add.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_family_date_add.Image = CType(resources.GetObject("Btn_family_date_add.Image"), System.Drawing.Image)
        Me.Btn_family_date_add.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_family_date_add.Location = New System.Drawing.Point(516, 20)
        Me.Btn_family_date_add.Name = "Btn_family_date_add"
        Me.Btn_family_date_add.Size = New System.Drawing.Size(110, 43)
        Me.Btn_family_date_add.TabIndex = 166
        Me.Btn_family_date_add.Text = "Add"
        Me.Btn_family_date_add.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_family_date_add.UseVisualStyleBackColor = True
        '
        'Btn_family_date_delete
        '
        Me.Btn_family_date_delete.Enabled = False
        Me.Btn_family_date_delete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_family_date_delete.Image = CType(resources.GetObject("Btn_family_date_delete.Image"), System.Drawing.Image)
        Me.Btn_family_date_delete.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_family_date_delete.Location = New System.Drawing.Point(59, 224)
        Me.Btn_family_date_delete.Name = "Btn_family_date_delete"
        Me.Btn_family_date_delete.Size = New System.Drawing.Size(110, 43)
        Me.Btn_family_date_delete.TabIndex = 169
        Me.Btn_family_date_delete.Text = "Delete"
        Me.Btn_family_date_delete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_family_date_delete.UseVisualStyleBackColor = True
        '
        'Available_family_date_list
        '
        Me.Available_family_date_list.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Available_family_date_list.FormattingEnabled = True
        Me.Available_family_date_list.ItemHeight = 16
        Me.Available_family_date_list.Location = New System.Drawing.Point(217, 20)
        Me.Available_family_date_list.Name = "Available_family_date_list"
        Me.Available_family_date_list.Size = New System.Drawing.Size(293, 164)
        Me.Available_family_date_list.TabIndex = 165
        '
        'TabPage17
        '
        Me.TabPage17.Controls.Add(Me.Visitation_panel)
        Me.TabPage17.Location = New System.Drawing.Point(4, 47)
        Me.TabPage17.Name = "TabPage17"
        Me.TabPage17.Size = New System.Drawing.Size(791, 521)
        Me.TabPage17.TabIndex = 15
        Me.TabPage17.Text = "Visitation"
        Me.TabPage17.UseVisualStyleBackColor = True
        '
        'Visitation_panel
        '
        Me.Visitation_panel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Visitation_panel.Controls.Add(Me.Visit_Decending)
        Me.Visitation_panel.Controls.Add(Me.Visit_Ascending)
        Me.Visitation_panel.Controls.Add(Me.btn_visit_view)
        Me.Visitation_panel.Controls.Add(Me.Visit_Target)
        Me.Visitation_panel.Controls.Add(Me.Label73)
        Me.Visitation_panel.Controls.Add(Me.Label72)
        Me.Visitation_panel.Controls.Add(Me.Label53)
        Me.Visitation_panel.Controls.Add(Me.Post_Visit_Note)
        Me.Visitation_panel.Controls.Add(Me.Pre_Visit_Note)
        Me.Visitation_panel.Controls.Add(Me.Visitation_date_Filter)
        Me.Visitation_panel.Controls.Add(Me.visitation_label)
        Me.Visitation_panel.Controls.Add(Me.btn_visitation_new)
        Me.Visitation_panel.Controls.Add(Me.btn_visitation_delete)
        Me.Visitation_panel.Controls.Add(Me.btn_visitation_down)
        Me.Visitation_panel.Controls.Add(Me.btn_visitation_up)
        Me.Visitation_panel.Controls.Add(Me.visitation_list)
        Me.Visitation_panel.Location = New System.Drawing.Point(0, 0)
        Me.Visitation_panel.Name = "Visitation_panel"
        Me.Visitation_panel.Size = New System.Drawing.Size(783, 523)
        Me.Visitation_panel.TabIndex = 58
        '
        'Visit_Decending
        '
        Me.Visit_Decending.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Visit_Decending.Image = CType(resources.GetObject("Visit_Decending.Image"), System.Drawing.Image)
        Me.Visit_Decending.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Visit_Decending.Location = New System.Drawing.Point(554, 331)
        Me.Visit_Decending.Name = "Visit_Decending"
        Me.Visit_Decending.Size = New System.Drawing.Size(110, 33)
        Me.Visit_Decending.TabIndex = 180
        Me.Visit_Decending.Text = "Decending"
        Me.Visit_Decending.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Visit_Decending.UseVisualStyleBackColor = True
        '
        'Visit_Ascending
        '
        Me.Visit_Ascending.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Visit_Ascending.Image = CType(resources.GetObject("Visit_Ascending.Image"), System.Drawing.Image)
        Me.Visit_Ascending.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Visit_Ascending.Location = New System.Drawing.Point(670, 331)
        Me.Visit_Ascending.Name = "Visit_Ascending"
        Me.Visit_Ascending.Size = New System.Drawing.Size(110, 33)
        Me.Visit_Ascending.TabIndex = 179
        Me.Visit_Ascending.Text = "Ascending"
        Me.Visit_Ascending.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Visit_Ascending.UseVisualStyleBackColor = True
        '
        'btn_visit_view
        '
        Me.btn_visit_view.Enabled = False
        Me.btn_visit_view.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_visit_view.Image = CType(resources.GetObject("btn_visit_view.Image"), System.Drawing.Image)
        Me.btn_visit_view.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_visit_view.Location = New System.Drawing.Point(351, 10)
        Me.btn_visit_view.Name = "btn_visit_view"
        Me.btn_visit_view.Size = New System.Drawing.Size(110, 43)
        Me.btn_visit_view.TabIndex = 178
        Me.btn_visit_view.Text = "View"
        Me.btn_visit_view.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_visit_view.UseVisualStyleBackColor = True
        '
        'Visit_Target
        '
        Me.Visit_Target.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Visit_Target.Location = New System.Drawing.Point(733, 25)
        Me.Visit_Target.MaxLength = 3
        Me.Visit_Target.Name = "Visit_Target"
        Me.Visit_Target.Size = New System.Drawing.Size(47, 22)
        Me.Visit_Target.TabIndex = 174
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.Location = New System.Drawing.Point(597, 6)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(186, 16)
        Me.Label73.TabIndex = 83
        Me.Label73.Text = "Visitation Target for each year"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.Location = New System.Drawing.Point(403, 355)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(124, 16)
        Me.Label72.TabIndex = 69
        Me.Label72.Text = "Post Visitation Note"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(3, 355)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(118, 16)
        Me.Label53.TabIndex = 68
        Me.Label53.Text = "Pre Visitation Note"
        '
        'Post_Visit_Note
        '
        Me.Post_Visit_Note.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Post_Visit_Note.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Post_Visit_Note.Location = New System.Drawing.Point(406, 374)
        Me.Post_Visit_Note.MaxLength = 5000
        Me.Post_Visit_Note.Multiline = True
        Me.Post_Visit_Note.Name = "Post_Visit_Note"
        Me.Post_Visit_Note.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Post_Visit_Note.Size = New System.Drawing.Size(374, 113)
        Me.Post_Visit_Note.TabIndex = 177
        '
        'Pre_Visit_Note
        '
        Me.Pre_Visit_Note.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Pre_Visit_Note.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pre_Visit_Note.Location = New System.Drawing.Point(3, 374)
        Me.Pre_Visit_Note.MaxLength = 5000
        Me.Pre_Visit_Note.Multiline = True
        Me.Pre_Visit_Note.Name = "Pre_Visit_Note"
        Me.Pre_Visit_Note.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Pre_Visit_Note.Size = New System.Drawing.Size(374, 113)
        Me.Pre_Visit_Note.TabIndex = 176
        '
        'Visitation_date_Filter
        '
        Me.Visitation_date_Filter.Location = New System.Drawing.Point(623, 22)
        Me.Visitation_date_Filter.MaxLength = 10
        Me.Visitation_date_Filter.Name = "Visitation_date_Filter"
        Me.Visitation_date_Filter.Size = New System.Drawing.Size(119, 20)
        Me.Visitation_date_Filter.TabIndex = 65
        Me.Visitation_date_Filter.Visible = False
        '
        'visitation_label
        '
        Me.visitation_label.AutoSize = True
        Me.visitation_label.Location = New System.Drawing.Point(462, 61)
        Me.visitation_label.Name = "visitation_label"
        Me.visitation_label.Size = New System.Drawing.Size(321, 13)
        Me.visitation_label.TabIndex = 62
        Me.visitation_label.Text = "Click on the Date, Request By or Visitor cell to add/edit information"
        '
        'btn_visitation_new
        '
        Me.btn_visitation_new.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_visitation_new.Image = CType(resources.GetObject("btn_visitation_new.Image"), System.Drawing.Image)
        Me.btn_visitation_new.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_visitation_new.Location = New System.Drawing.Point(3, 10)
        Me.btn_visitation_new.Name = "btn_visitation_new"
        Me.btn_visitation_new.Size = New System.Drawing.Size(110, 43)
        Me.btn_visitation_new.TabIndex = 170
        Me.btn_visitation_new.Text = "New"
        Me.btn_visitation_new.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_visitation_new.UseVisualStyleBackColor = True
        '
        'btn_visitation_delete
        '
        Me.btn_visitation_delete.Enabled = False
        Me.btn_visitation_delete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_visitation_delete.Image = CType(resources.GetObject("btn_visitation_delete.Image"), System.Drawing.Image)
        Me.btn_visitation_delete.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_visitation_delete.Location = New System.Drawing.Point(467, 10)
        Me.btn_visitation_delete.Name = "btn_visitation_delete"
        Me.btn_visitation_delete.Size = New System.Drawing.Size(110, 43)
        Me.btn_visitation_delete.TabIndex = 173
        Me.btn_visitation_delete.Text = "Delete"
        Me.btn_visitation_delete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_visitation_delete.UseVisualStyleBackColor = True
        '
        'btn_visitation_down
        '
        Me.btn_visitation_down.Enabled = False
        Me.btn_visitation_down.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_visitation_down.Image = CType(resources.GetObject("btn_visitation_down.Image"), System.Drawing.Image)
        Me.btn_visitation_down.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_visitation_down.Location = New System.Drawing.Point(235, 10)
        Me.btn_visitation_down.Name = "btn_visitation_down"
        Me.btn_visitation_down.Size = New System.Drawing.Size(110, 43)
        Me.btn_visitation_down.TabIndex = 172
        Me.btn_visitation_down.Text = "Down"
        Me.btn_visitation_down.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_visitation_down.UseVisualStyleBackColor = True
        '
        'btn_visitation_up
        '
        Me.btn_visitation_up.Enabled = False
        Me.btn_visitation_up.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_visitation_up.Image = CType(resources.GetObject("btn_visitation_up.Image"), System.Drawing.Image)
        Me.btn_visitation_up.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_visitation_up.Location = New System.Drawing.Point(119, 10)
        Me.btn_visitation_up.Name = "btn_visitation_up"
        Me.btn_visitation_up.Size = New System.Drawing.Size(110, 43)
        Me.btn_visitation_up.TabIndex = 171
        Me.btn_visitation_up.Text = "Up"
        Me.btn_visitation_up.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_visitation_up.UseVisualStyleBackColor = True
        '
        'visitation_list
        '
        Me.visitation_list.AllowUserToAddRows = False
        Me.visitation_list.AllowUserToDeleteRows = False
        Me.visitation_list.AllowUserToResizeColumns = False
        Me.visitation_list.AllowUserToResizeRows = False
        Me.visitation_list.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle33.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle33.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle33.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle33.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle33.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.visitation_list.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle33
        Me.visitation_list.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.visitation_list.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn7, Me.Column3, Me.DataGridViewTextBoxColumn8, Me.Column7, Me.Comments, Me.Column6, Me.Column5, Me.Column4})
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle34.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle34.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle34.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle34.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle34.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.visitation_list.DefaultCellStyle = DataGridViewCellStyle34
        Me.visitation_list.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.visitation_list.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.visitation_list.Location = New System.Drawing.Point(3, 77)
        Me.visitation_list.MultiSelect = False
        Me.visitation_list.Name = "visitation_list"
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle35.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle35.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle35.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle35.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle35.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.visitation_list.RowHeadersDefaultCellStyle = DataGridViewCellStyle35
        Me.visitation_list.RowHeadersVisible = False
        Me.visitation_list.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.visitation_list.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.visitation_list.Size = New System.Drawing.Size(777, 248)
        Me.visitation_list.TabIndex = 175
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "backup_date"
        Me.DataGridViewTextBoxColumn7.HeaderText = "Date"
        Me.DataGridViewTextBoxColumn7.MaxInputLength = 10
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'Column3
        '
        Me.Column3.HeaderText = "Requested By..."
        Me.Column3.MaxInputLength = 35
        Me.Column3.Name = "Column3"
        Me.Column3.Width = 228
        '
        'DataGridViewTextBoxColumn8
        '
        DataGridViewCellStyle36.Format = "f"
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle36
        Me.DataGridViewTextBoxColumn8.HeaderText = "Visitation Assigned To..."
        Me.DataGridViewTextBoxColumn8.MaxInputLength = 35
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn8.Width = 228
        '
        'Column7
        '
        Me.Column7.HeaderText = "Pre Note"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        '
        'Comments
        '
        Me.Comments.HeaderText = "Post Note"
        Me.Comments.MaxInputLength = 80
        Me.Comments.Name = "Comments"
        Me.Comments.ReadOnly = True
        Me.Comments.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'Column6
        '
        Me.Column6.HeaderText = "Pre_Notes_Hidden"
        Me.Column6.Name = "Column6"
        Me.Column6.Visible = False
        '
        'Column5
        '
        Me.Column5.HeaderText = "Post_Notes_Hidden"
        Me.Column5.Name = "Column5"
        Me.Column5.Visible = False
        '
        'Column4
        '
        Me.Column4.HeaderText = "Sort"
        Me.Column4.Name = "Column4"
        Me.Column4.Visible = False
        '
        'User_Family_Members
        '
        Me.User_Family_Members.AllowUserToAddRows = False
        Me.User_Family_Members.AllowUserToDeleteRows = False
        Me.User_Family_Members.AllowUserToResizeColumns = False
        Me.User_Family_Members.AllowUserToResizeRows = False
        Me.User_Family_Members.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle37.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle37.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle37.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle37.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle37.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.User_Family_Members.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle37
        Me.User_Family_Members.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.User_Family_Members.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn14, Me.Family_selection_grid, Me.DataGridViewTextBoxColumn17})
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle38.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle38.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle38.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle38.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle38.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.User_Family_Members.DefaultCellStyle = DataGridViewCellStyle38
        Me.User_Family_Members.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.User_Family_Members.Enabled = False
        Me.User_Family_Members.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.User_Family_Members.Location = New System.Drawing.Point(8, 127)
        Me.User_Family_Members.MultiSelect = False
        Me.User_Family_Members.Name = "User_Family_Members"
        Me.User_Family_Members.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle39.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle39.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle39.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle39.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle39.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.User_Family_Members.RowHeadersDefaultCellStyle = DataGridViewCellStyle39
        Me.User_Family_Members.RowHeadersVisible = False
        Me.User_Family_Members.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.User_Family_Members.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.User_Family_Members.Size = New System.Drawing.Size(185, 168)
        Me.User_Family_Members.TabIndex = 22
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.HeaderText = "C"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.ReadOnly = True
        Me.DataGridViewTextBoxColumn14.Width = 20
        '
        'Family_selection_grid
        '
        DataGridViewCellStyle40.Format = "f"
        Me.Family_selection_grid.DefaultCellStyle = DataGridViewCellStyle40
        Me.Family_selection_grid.FillWeight = 50.0!
        Me.Family_selection_grid.HeaderText = "Family Data Areas"
        Me.Family_selection_grid.Name = "Family_selection_grid"
        Me.Family_selection_grid.ReadOnly = True
        Me.Family_selection_grid.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Family_selection_grid.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.Family_selection_grid.Width = 162
        '
        'DataGridViewTextBoxColumn17
        '
        Me.DataGridViewTextBoxColumn17.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.Visible = False
        '
        'Family_Members
        '
        Me.Family_Members.BackColor = System.Drawing.Color.LightGray
        Me.Family_Members.Enabled = False
        Me.Family_Members.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Family_Members.ForeColor = System.Drawing.Color.Navy
        Me.Family_Members.FormattingEnabled = True
        Me.Family_Members.ItemHeight = 16
        Me.Family_Members.Location = New System.Drawing.Point(19, 128)
        Me.Family_Members.Name = "Family_Members"
        Me.Family_Members.Size = New System.Drawing.Size(174, 52)
        Me.Family_Members.TabIndex = 65
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 119)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(990, 2)
        Me.GroupBox1.TabIndex = 65
        Me.GroupBox1.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Location = New System.Drawing.Point(10, 78)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(990, 2)
        Me.GroupBox2.TabIndex = 67
        Me.GroupBox2.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Location = New System.Drawing.Point(201, 121)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(2, 569)
        Me.GroupBox3.TabIndex = 66
        Me.GroupBox3.TabStop = False
        '
        'Description
        '
        Me.Description.AutoSize = True
        Me.Description.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Description.ForeColor = System.Drawing.Color.Navy
        Me.Description.Location = New System.Drawing.Point(209, 127)
        Me.Description.Name = "Description"
        Me.Description.Size = New System.Drawing.Size(35, 18)
        Me.Description.TabIndex = 69
        Me.Description.Text = "Title"
        '
        'StatusStrip
        '
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStrip_created_date, Me.ToolStrip_Edit_Date, Me.ToolStripStatus_Notes, Me.ToolStripStatus_Portrait, Me.ToolStripStatus_Library})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 669)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Size = New System.Drawing.Size(1008, 22)
        Me.StatusStrip.TabIndex = 70
        Me.StatusStrip.Text = "StatusStrip1"
        '
        'ToolStrip_created_date
        '
        Me.ToolStrip_created_date.AutoSize = False
        Me.ToolStrip_created_date.Name = "ToolStrip_created_date"
        Me.ToolStrip_created_date.Size = New System.Drawing.Size(150, 17)
        Me.ToolStrip_created_date.Text = "        "
        '
        'ToolStrip_Edit_Date
        '
        Me.ToolStrip_Edit_Date.AutoSize = False
        Me.ToolStrip_Edit_Date.Name = "ToolStrip_Edit_Date"
        Me.ToolStrip_Edit_Date.Size = New System.Drawing.Size(150, 17)
        Me.ToolStrip_Edit_Date.Text = "         "
        '
        'ToolStripStatus_Notes
        '
        Me.ToolStripStatus_Notes.AutoSize = False
        Me.ToolStripStatus_Notes.Name = "ToolStripStatus_Notes"
        Me.ToolStripStatus_Notes.Size = New System.Drawing.Size(150, 17)
        '
        'ToolStripStatus_Portrait
        '
        Me.ToolStripStatus_Portrait.AutoSize = False
        Me.ToolStripStatus_Portrait.Name = "ToolStripStatus_Portrait"
        Me.ToolStripStatus_Portrait.Size = New System.Drawing.Size(150, 17)
        '
        'ToolStripStatus_Library
        '
        Me.ToolStripStatus_Library.AutoSize = False
        Me.ToolStripStatus_Library.Name = "ToolStripStatus_Library"
        Me.ToolStripStatus_Library.Size = New System.Drawing.Size(150, 17)
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.ForeColor = System.Drawing.Color.Navy
        Me.Label70.Location = New System.Drawing.Point(5, 299)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(76, 16)
        Me.Label70.TabIndex = 207
        Me.Label70.Text = "Data Areas"
        '
        'Grid_Master_Menu
        '
        Me.Grid_Master_Menu.AllowUserToAddRows = False
        Me.Grid_Master_Menu.AllowUserToDeleteRows = False
        Me.Grid_Master_Menu.AllowUserToResizeColumns = False
        Me.Grid_Master_Menu.AllowUserToResizeRows = False
        Me.Grid_Master_Menu.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle41.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle41.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle41.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle41.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle41.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle41.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid_Master_Menu.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle41
        Me.Grid_Master_Menu.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid_Master_Menu.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column2, Me.DataGridViewTextBoxColumn13, Me.DataGridViewTextBoxColumn15})
        DataGridViewCellStyle42.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle42.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle42.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle42.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle42.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle42.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Grid_Master_Menu.DefaultCellStyle = DataGridViewCellStyle42
        Me.Grid_Master_Menu.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Grid_Master_Menu.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.Grid_Master_Menu.Location = New System.Drawing.Point(8, 318)
        Me.Grid_Master_Menu.MultiSelect = False
        Me.Grid_Master_Menu.Name = "Grid_Master_Menu"
        Me.Grid_Master_Menu.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle43.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle43.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle43.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle43.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle43.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid_Master_Menu.RowHeadersDefaultCellStyle = DataGridViewCellStyle43
        Me.Grid_Master_Menu.RowHeadersVisible = False
        Me.Grid_Master_Menu.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Grid_Master_Menu.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid_Master_Menu.Size = New System.Drawing.Size(185, 344)
        Me.Grid_Master_Menu.TabIndex = 23
        '
        'Column2
        '
        Me.Column2.HeaderText = "C"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column2.Width = 20
        '
        'DataGridViewTextBoxColumn13
        '
        DataGridViewCellStyle44.Format = "f"
        Me.DataGridViewTextBoxColumn13.DefaultCellStyle = DataGridViewCellStyle44
        Me.DataGridViewTextBoxColumn13.FillWeight = 50.0!
        Me.DataGridViewTextBoxColumn13.HeaderText = "Family Data Areas"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = True
        Me.DataGridViewTextBoxColumn13.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn13.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn13.Width = 162
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.Visible = False
        '
        'btn_address
        '
        Me.btn_address.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_address.Image = CType(resources.GetObject("btn_address.Image"), System.Drawing.Image)
        Me.btn_address.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_address.Location = New System.Drawing.Point(92, 82)
        Me.btn_address.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_address.Name = "btn_address"
        Me.btn_address.Size = New System.Drawing.Size(33, 34)
        Me.btn_address.TabIndex = 26
        Me.btn_address.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_address.UseVisualStyleBackColor = True
        '
        'btn_personal
        '
        Me.btn_personal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_personal.Image = CType(resources.GetObject("btn_personal.Image"), System.Drawing.Image)
        Me.btn_personal.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_personal.Location = New System.Drawing.Point(51, 82)
        Me.btn_personal.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_personal.Name = "btn_personal"
        Me.btn_personal.Size = New System.Drawing.Size(33, 34)
        Me.btn_personal.TabIndex = 24
        Me.btn_personal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_personal.UseVisualStyleBackColor = True
        '
        'btn_home
        '
        Me.btn_home.Enabled = False
        Me.btn_home.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_home.Image = CType(resources.GetObject("btn_home.Image"), System.Drawing.Image)
        Me.btn_home.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_home.Location = New System.Drawing.Point(10, 82)
        Me.btn_home.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_home.Name = "btn_home"
        Me.btn_home.Size = New System.Drawing.Size(33, 34)
        Me.btn_home.TabIndex = 24
        Me.btn_home.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_home.UseVisualStyleBackColor = True
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewCellStyle45.Format = "f"
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle45
        Me.DataGridViewTextBoxColumn1.HeaderText = "Flexi Field"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn1.Width = 250
        '
        'DataGridViewCheckBoxColumn1
        '
        Me.DataGridViewCheckBoxColumn1.HeaderText = "Tag"
        Me.DataGridViewCheckBoxColumn1.Name = "DataGridViewCheckBoxColumn1"
        Me.DataGridViewCheckBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewCheckBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewCheckBoxColumn1.Width = 50
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "backup_date"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Flexi Description"
        Me.DataGridViewTextBoxColumn2.MaxInputLength = 100
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn2.Width = 700
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn3.Visible = False
        '
        'Editor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 691)
        Me.Controls.Add(Me.Surname)
        Me.Controls.Add(Me.Family_Phone)
        Me.Controls.Add(Me.Family_Condition)
        Me.Controls.Add(Me.btn_address)
        Me.Controls.Add(Me.btn_personal)
        Me.Controls.Add(Me.btn_home)
        Me.Controls.Add(Me.User_Family_Members)
        Me.Controls.Add(Me.Grid_Master_Menu)
        Me.Controls.Add(Me.Label70)
        Me.Controls.Add(Me.StatusStrip)
        Me.Controls.Add(Me.Description)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Main_Tab)
        Me.Controls.Add(Me.Family_Members)
        Me.Controls.Add(Me.Phone_hidden)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Name = "Editor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Tag = "38"
        Me.Text = "Editor"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Main_Tab.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Portrait_box.ResumeLayout(False)
        Me.Details_Tab.ResumeLayout(False)
        Me.Tab_Portrait.ResumeLayout(False)
        CType(Me.Family_Portrait, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_FileMemo.ResumeLayout(False)
        Me.Tab_FileMemo.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.Detail_panel.ResumeLayout(False)
        Me.Detail_panel.PerformLayout()
        Me.Financer_cover.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.Status_Panel.ResumeLayout(False)
        Me.Status_Panel.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.In_Group_Panel.ResumeLayout(False)
        Me.In_Group_Panel.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.Ministry_Panel.ResumeLayout(False)
        Me.Ministry_Panel.PerformLayout()
        CType(Me.Active_Image, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Potential_Image, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        Me.Medical_panel.ResumeLayout(False)
        Me.Medical_panel.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.Relationship_Panel.ResumeLayout(False)
        Me.Relationship_Panel.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.In_date_panel.ResumeLayout(False)
        Me.In_date_panel.PerformLayout()
        CType(Me.In_date_list, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage9.ResumeLayout(False)
        Me.Flexi_panel.ResumeLayout(False)
        Me.Flexi_panel.PerformLayout()
        CType(Me.Flexi_List, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage10.ResumeLayout(False)
        Me.Sms_panel.ResumeLayout(False)
        Me.Sms_panel.PerformLayout()
        Me.TabPage11.ResumeLayout(False)
        Me.Email_panel.ResumeLayout(False)
        Me.Email_panel.PerformLayout()
        Me.TabPage12.ResumeLayout(False)
        Me.Address_panel.ResumeLayout(False)
        Me.Address_panel.PerformLayout()
        Me.TabPage13.ResumeLayout(False)
        Me.Other_contact_Panel.ResumeLayout(False)
        Me.Other_contact_Panel.PerformLayout()
        CType(Me.Other_Contacts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage14.ResumeLayout(False)
        Me.Family_group_panel.ResumeLayout(False)
        Me.Family_group_panel.PerformLayout()
        Me.TabPage15.ResumeLayout(False)
        Me.Event_date_panel.ResumeLayout(False)
        Me.Event_date_panel.PerformLayout()
        CType(Me.family_event, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage16.ResumeLayout(False)
        Me.Family_date_Panel.ResumeLayout(False)
        Me.Family_date_Panel.PerformLayout()
        CType(Me.Family_date_list, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage17.ResumeLayout(False)
        Me.Visitation_panel.ResumeLayout(False)
        Me.Visitation_panel.PerformLayout()
        CType(Me.visitation_list, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.User_Family_Members, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        CType(Me.Grid_Master_Menu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
