Partial Class Editor
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Editor))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Ministry_Panel.Controls.Add(Me.Label18)
        Me.Ministry_Panel.Controls.Add(Me.btn_ministry_add)
        Me.Ministry_Panel.Controls.Add(Me.btn_ministry_delete)
        Me.Ministry_Panel.Controls.Add(Me.btn_ministry_down)
        Me.Ministry_Panel.Controls.Add(Me.btn_ministry_up)
        Me.Ministry_Panel.Controls.Add(Me.Available_Ministry)
        Me.Ministry_Panel.Controls.Add(Me.Active_list)
        Me.Ministry_Panel.Location = New System.Drawing.Point(0, 0)
        Me.Ministry_Panel.Name = "Ministry_Panel"
        Me.Ministry_Panel.Size = New System.Drawing.Size(783, 569)
        Me.Ministry_Panel.TabIndex = 36
        '
        'btn_ministry_members
        '
        Me.btn_ministry_members.Enabled = False
        Me.btn_ministry_members.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ministry_members.Image = CType(resources.GetObject("btn_ministry_members.Image"), System.Drawing.Image)
        Me.btn_ministry_members.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ministry_members.Location = New System.Drawing.Point(340, 461)
        Me.btn_ministry_members.Name = "btn_ministry_members"
        Me.btn_ministry_members.Size = New System.Drawing.Size(110, 43)
        Me.btn_ministry_members.TabIndex = 76
        Me.btn_ministry_members.Text = "Members"
        Me.btn_ministry_members.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ministry_members.UseVisualStyleBackColor = True
        '
        'Active_Image
        '
        Me.Active_Image.Image = CType(resources.GetObject("Active_Image.Image"), System.Drawing.Image)
        Me.Active_Image.Location = New System.Drawing.Point(514, 228)
        Me.Active_Image.Name = "Active_Image"
        Me.Active_Image.Size = New System.Drawing.Size(49, 62)
        Me.Active_Image.TabIndex = 41
        Me.Active_Image.TabStop = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(475, 292)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(162, 16)
        Me.Label19.TabIndex = 40
        Me.Label19.Text = "Current Potential Ministry..."
        '
        'Potential_Choice
        '
        Me.Potential_Choice.AutoSize = True
        Me.Potential_Choice.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Potential_Choice.Location = New System.Drawing.Point(584, 262)
        Me.Potential_Choice.Name = "Potential_Choice"
        Me.Potential_Choice.Size = New System.Drawing.Size(172, 20)
        Me.Potential_Choice.TabIndex = 79
        Me.Potential_Choice.Text = "Add as Potential Ministry"
        Me.Potential_Choice.UseVisualStyleBackColor = True
        '
        'Active_Choice
        '
        Me.Active_Choice.AutoSize = True
        Me.Active_Choice.Checked = True
        Me.Active_Choice.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Active_Choice.Location = New System.Drawing.Point(584, 226)
        Me.Active_Choice.Name = "Active_Choice"
        Me.Active_Choice.Size = New System.Drawing.Size(157, 20)
        Me.Active_Choice.TabIndex = 78
        Me.Active_Choice.TabStop = True
        Me.Active_Choice.Text = "Add as Active Ministry"
        Me.Active_Choice.UseVisualStyleBackColor = True
        '
        'Potential_Image
        '
        Me.Potential_Image.Image = CType(resources.GetObject("Potential_Image.Image"), System.Drawing.Image)
        Me.Potential_Image.Location = New System.Drawing.Point(514, 228)
        Me.Potential_Image.Name = "Potential_Image"
        Me.Potential_Image.Size = New System.Drawing.Size(49, 54)
        Me.Potential_Image.TabIndex = 37
        Me.Potential_Image.TabStop = False
        Me.Potential_Image.Visible = False
        '
        'Potential_list
        '
        Me.Potential_list.BackColor = System.Drawing.Color.LightGray
        Me.Potential_list.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Potential_list.FormattingEnabled = True
        Me.Potential_list.ItemHeight = 16
        Me.Potential_list.Location = New System.Drawing.Point(478, 310)
        Me.Potential_list.Name = "Potential_list"
        Me.Potential_list.Size = New System.Drawing.Size(293, 196)
        Me.Potential_list.TabIndex = 80
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(475, 1)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(147, 16)
        Me.Label17.TabIndex = 35
        Me.Label17.Text = "Current Active Ministry..."
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(10, 1)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(122, 16)
        Me.Label18.TabIndex = 34
        Me.Label18.Text = "Available Ministry..."
        '
        'btn_ministry_add
        '
        Me.btn_ministry_add.Enabled = False
        Me.btn_ministry_add.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ministry_add.Image = CType(resources.GetObject("btn_ministry_add.Image"), System.Drawing.Image)
        Me.btn_ministry_add.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ministry_add.Location = New System.Drawing.Point(340, 20)
        Me.btn_ministry_add.Name = "btn_ministry_add"
        Me.btn_ministry_add.Size = New System.Drawing.Size(110, 43)
        Me.btn_ministry_add.TabIndex = 72
        Me.btn_ministry_add.Text = "Add"
        Me.btn_ministry_add.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ministry_add.UseVisualStyleBackColor = True
        '
        'btn_ministry_delete
        '
        Me.btn_ministry_delete.Enabled = False
        Me.btn_ministry_delete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ministry_delete.Image = CType(resources.GetObject("btn_ministry_delete.Image"), System.Drawing.Image)
        Me.btn_ministry_delete.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ministry_delete.Location = New System.Drawing.Point(340, 69)
        Me.btn_ministry_delete.Name = "btn_ministry_delete"
        Me.btn_ministry_delete.Size = New System.Drawing.Size(110, 43)
        Me.btn_ministry_delete.TabIndex = 75
        Me.btn_ministry_delete.Text = "Remove"
        Me.btn_ministry_delete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ministry_delete.UseVisualStyleBackColor = True
        '
        'btn_ministry_down
        '
        Me.btn_ministry_down.Enabled = False
        Me.btn_ministry_down.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ministry_down.Image = CType(resources.GetObject("btn_ministry_down.Image"), System.Drawing.Image)
        Me.btn_ministry_down.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ministry_down.Location = New System.Drawing.Point(340, 167)
        Me.btn_ministry_down.Name = "btn_ministry_down"
        Me.btn_ministry_down.Size = New System.Drawing.Size(110, 43)
        Me.btn_ministry_down.TabIndex = 74
        Me.btn_ministry_down.Text = "Down"
        Me.btn_ministry_down.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ministry_down.UseVisualStyleBackColor = True
        '
        'btn_ministry_up
        '
        Me.btn_ministry_up.Enabled = False
        Me.btn_ministry_up.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ministry_up.Image = CType(resources.GetObject("btn_ministry_up.Image"), System.Drawing.Image)
        Me.btn_ministry_up.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ministry_up.Location = New System.Drawing.Point(340, 118)
        Me.btn_ministry_up.Name = "btn_ministry_up"
        Me.btn_ministry_up.Size = New System.Drawing.Size(110, 43)
        Me.btn_ministry_up.TabIndex = 73
        Me.btn_ministry_up.Text = "Up"
        Me.btn_ministry_up.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ministry_up.UseVisualStyleBackColor = True
        '
        'Available_Ministry
        '
        Me.Available_Ministry.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Available_Ministry.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Available_Ministry.FormattingEnabled = True
        Me.Available_Ministry.ItemHeight = 16
        Me.Available_Ministry.Location = New System.Drawing.Point(13, 20)
        Me.Available_Ministry.Name = "Available_Ministry"
        Me.Available_Ministry.Size = New System.Drawing.Size(293, 468)
        Me.Available_Ministry.TabIndex = 71
        '
        'Active_list
        '
        Me.Active_list.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Active_list.FormattingEnabled = True
        Me.Active_list.ItemHeight = 16
        Me.Active_list.Location = New System.Drawing.Point(478, 20)
        Me.Active_list.Name = "Active_list"
        Me.Active_list.Size = New System.Drawing.Size(293, 196)
        Me.Active_list.TabIndex = 77
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Medical_panel)
        Me.TabPage6.Location = New System.Drawing.Point(4, 47)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(791, 521)
        Me.TabPage6.TabIndex = 4
        Me.TabPage6.Text = "Medical"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'Medical_panel
        '
        Me.Medical_panel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Medical_panel.Controls.Add(Me.btn_medical_members)
        Me.Medical_panel.Controls.Add(Me.medical_label)
        Me.Medical_panel.Controls.Add(Me.Medical_Notes)
        Me.Medical_panel.Controls.Add(Me.Label20)
        Me.Medical_panel.Controls.Add(Me.Label21)
        Me.Medical_panel.Controls.Add(Me.Btn_medical_add)
        Me.Medical_panel.Controls.Add(Me.Btn_medical_delete)
        Me.Medical_panel.Controls.Add(Me.Btn_medical_down)
        Me.Medical_panel.Controls.Add(Me.Btn_medical_up)
        Me.Medical_panel.Controls.Add(Me.Available_Medical)
        Me.Medical_panel.Controls.Add(Me.Medical_list)
        Me.Medical_panel.Location = New System.Drawing.Point(0, 0)
        Me.Medical_panel.Name = "Medical_panel"
        Me.Medical_panel.Size = New System.Drawing.Size(783, 569)
        Me.Medical_panel.TabIndex = 36
        '
        'btn_medical_members
        '
        Me.btn_medical_members.Enabled = False
        Me.btn_medical_members.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_medical_members.Image = CType(resources.GetObject("btn_medical_members.Image"), System.Drawing.Image)
        Me.btn_medical_members.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_medical_members.Location = New System.Drawing.Point(340, 216)
        Me.btn_medical_members.Name = "btn_medical_members"
        Me.btn_medical_members.Size = New System.Drawing.Size(110, 43)
        Me.btn_medical_members.TabIndex = 86
        Me.btn_medical_members.Text = "Members"
        Me.btn_medical_members.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_medical_members.UseVisualStyleBackColor = True
        '
        'medical_label
        '
        Me.medical_label.AutoSize = True
        Me.medical_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.medical_label.Location = New System.Drawing.Point(667, 243)
        Me.medical_label.Name = "medical_label"
        Me.medical_label.Size = New System.Drawing.Size(104, 16)
        Me.medical_label.TabIndex = 37
        Me.medical_label.Text = "Medical Notes..."
        '
        'Medical_Notes
        '
        Me.Medical_Notes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Medical_Notes.BackColor = System.Drawing.Color.LightGray
        Me.Medical_Notes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Medical_Notes.Location = New System.Drawing.Point(340, 275)
        Me.Medical_Notes.MaxLength = 5000
        Me.Medical_Notes.Multiline = True
        Me.Medical_Notes.Name = "Medical_Notes"
        Me.Medical_Notes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Medical_Notes.Size = New System.Drawing.Size(431, 213)
        Me.Medical_Notes.TabIndex = 88
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(475, 1)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(157, 16)
        Me.Label20.TabIndex = 35
        Me.Label20.Text = "Current Medical Groups..."
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(10, 1)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(172, 16)
        Me.Label21.TabIndex = 34
        Me.Label21.Text = "Available Medical Groups..."
        '
        'Btn_medical_add
        '
        Me.Btn_medical_add.Enabled = False
        Me.Btn_medical_add.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_medical_add.Image = CType(resources.GetObject("Btn_medical_add.Image"), System.Drawing.Image)
        Me.Btn_medical_add.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_medical_add.Location = New System.Drawing.Point(340, 20)
        Me.Btn_medical_add.Name = "Btn_medical_add"
        Me.Btn_medical_add.Size = New System.Drawing.Size(110, 43)
        Me.Btn_medical_add.TabIndex = 82
        Me.Btn_medical_add.Text = "Add"
        Me.Btn_medical_add.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_medical_add.UseVisualStyleBackColor = True
        '
        'Btn_medical_delete
        '
        Me.Btn_medical_delete.Enabled = False
        Me.Btn_medical_delete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_medical_delete.Image = CType(resources.GetObject("Btn_medical_delete.Image"), System.Drawing.Image)
        Me.Btn_medical_delete.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_medical_delete.Location = New System.Drawing.Point(340, 69)
        Me.Btn_medical_delete.Name = "Btn_medical_delete"
        Me.Btn_medical_delete.Size = New System.Drawing.Size(110, 43)
        Me.Btn_medical_delete.TabIndex = 85
        Me.Btn_medical_delete.Text = "Remove"
        Me.Btn_medical_delete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_medical_delete.UseVisualStyleBackColor = True
        '
        'Btn_medical_down
        '
        Me.Btn_medical_down.Enabled = False
        Me.Btn_medical_down.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_medical_down.Image = CType(resources.GetObject("Btn_medical_down.Image"), System.Drawing.Image)
        Me.Btn_medical_down.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_medical_down.Location = New System.Drawing.Point(340, 167)
        Me.Btn_medical_down.Name = "Btn_medical_down"
        Me.Btn_medical_down.Size = New System.Drawing.Size(110, 43)
        Me.Btn_medical_down.TabIndex = 84
        Me.Btn_medical_down.Text = "Down"
        Me.Btn_medical_down.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_medical_down.UseVisualStyleBackColor = True
        '
        'Btn_medical_up
        '
        Me.Btn_medical_up.Enabled = False
        Me.Btn_medical_up.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_medical_up.Image = CType(resources.GetObject("Btn_medical_up.Image"), System.Drawing.Image)
        Me.Btn_medical_up.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_medical_up.Location = New System.Drawing.Point(340, 118)
        Me.Btn_medical_up.Name = "Btn_medical_up"
        Me.Btn_medical_up.Size = New System.Drawing.Size(110, 43)
        Me.Btn_medical_up.TabIndex = 83
        Me.Btn_medical_up.Text = "Up"
        Me.Btn_medical_up.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_medical_up.UseVisualStyleBackColor = True
        '
        'Available_Medical
        '
        Me.Available_Medical.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Available_Medical.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Available_Medical.FormattingEnabled = True
        Me.Available_Medical.ItemHeight = 16
        Me.Available_Medical.Location = New System.Drawing.Point(13, 20)
        Me.Available_Medical.Name = "Available_Medical"
        Me.Available_Medical.Size = New System.Drawing.Size(293, 468)
        Me.Available_Medical.TabIndex = 81
        '
        'Medical_list
        '
        Me.Medical_list.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Medical_list.FormattingEnabled = True
        Me.Medical_list.ItemHeight = 16
        Me.Medical_list.Location = New System.Drawing.Point(478, 20)
        Me.Medical_list.Name = "Medical_list"
        Me.Medical_list.Size = New System.Drawing.Size(293, 196)
        Me.Medical_list.TabIndex = 87
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.Relationship_Panel)
        Me.TabPage7.Location = New System.Drawing.Point(4, 47)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(791, 521)
        Me.TabPage7.TabIndex = 5
        Me.TabPage7.Text = "Relationship"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'Relationship_Panel
        '
        Me.Relationship_Panel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Relationship_Panel.Controls.Add(Me.btn_relationship_members)
        Me.Relationship_Panel.Controls.Add(Me.btn_relationship_jump)
        Me.Relationship_Panel.Controls.Add(Me.Relationship_To)
        Me.Relationship_Panel.Controls.Add(Me.Btn_Add_relationship)
        Me.Relationship_Panel.Controls.Add(Me.relationship_label)
        Me.Relationship_Panel.Controls.Add(Me.Label23)
        Me.Relationship_Panel.Controls.Add(Me.Label24)
        Me.Relationship_Panel.Controls.Add(Me.Btn_Relationship_add)
        Me.Relationship_Panel.Controls.Add(Me.Btn_Relationship_delete)
        Me.Relationship_Panel.Controls.Add(Me.Btn_Relationship_down)
        Me.Relationship_Panel.Controls.Add(Me.Btn_Relationship_up)
        Me.Relationship_Panel.Controls.Add(Me.Available_Relationship)
        Me.Relationship_Panel.Controls.Add(Me.Relationship_list)
        Me.Relationship_Panel.Location = New System.Drawing.Point(0, 0)
        Me.Relationship_Panel.Name = "Relationship_Panel"
        Me.Relationship_Panel.Size = New System.Drawing.Size(783, 569)
        Me.Relationship_Panel.TabIndex = 37
        '
        'btn_relationship_members
        '
        Me.btn_relationship_members.Enabled = False
        Me.btn_relationship_members.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_relationship_members.Image = CType(resources.GetObject("btn_relationship_members.Image"), System.Drawing.Image)
        Me.btn_relationship_members.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_relationship_members.Location = New System.Drawing.Point(340, 461)
        Me.btn_relationship_members.Name = "btn_relationship_members"
        Me.btn_relationship_members.Size = New System.Drawing.Size(110, 43)
        Me.btn_relationship_members.TabIndex = 95
        Me.btn_relationship_members.Text = "Members"
        Me.btn_relationship_members.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_relationship_members.UseVisualStyleBackColor = True
        '
        'btn_relationship_jump
        '
        Me.btn_relationship_jump.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_relationship_jump.Image = CType(resources.GetObject("btn_relationship_jump.Image"), System.Drawing.Image)
        Me.btn_relationship_jump.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_relationship_jump.Location = New System.Drawing.Point(340, 364)
        Me.btn_relationship_jump.Name = "btn_relationship_jump"
        Me.btn_relationship_jump.Size = New System.Drawing.Size(110, 43)
        Me.btn_relationship_jump.TabIndex = 94
        Me.btn_relationship_jump.Text = "File Jump"
        Me.btn_relationship_jump.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_relationship_jump.UseVisualStyleBackColor = True
        '
        'Relationship_To
        '
        Me.Relationship_To.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Relationship_To.BackColor = System.Drawing.Color.LightGray
        Me.Relationship_To.Enabled = False
        Me.Relationship_To.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Relationship_To.FormattingEnabled = True
        Me.Relationship_To.ItemHeight = 16
        Me.Relationship_To.Location = New System.Drawing.Point(478, 388)
        Me.Relationship_To.Name = "Relationship_To"
        Me.Relationship_To.Size = New System.Drawing.Size(293, 100)
        Me.Relationship_To.TabIndex = 98
        '
        'Btn_Add_relationship
        '
        Me.Btn_Add_relationship.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Add_relationship.Image = CType(resources.GetObject("Btn_Add_relationship.Image"), System.Drawing.Image)
        Me.Btn_Add_relationship.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Add_relationship.Location = New System.Drawing.Point(478, 318)
        Me.Btn_Add_relationship.Name = "Btn_Add_relationship"
        Me.Btn_Add_relationship.Size = New System.Drawing.Size(217, 43)
        Me.Btn_Add_relationship.TabIndex = 97
        Me.Btn_Add_relationship.Text = "Add / Delete Relationship"
        Me.Btn_Add_relationship.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Add_relationship.UseVisualStyleBackColor = True
        '
        'relationship_label
        '
        Me.relationship_label.AutoSize = True
        Me.relationship_label.Enabled = False
        Me.relationship_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.relationship_label.Location = New System.Drawing.Point(475, 364)
        Me.relationship_label.Name = "relationship_label"
        Me.relationship_label.Size = New System.Drawing.Size(112, 16)
        Me.relationship_label.TabIndex = 37
        Me.relationship_label.Text = "Relationship To..."
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(475, 1)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(137, 16)
        Me.Label23.TabIndex = 35
        Me.Label23.Text = "Current Relationship..."
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(10, 1)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(159, 16)
        Me.Label24.TabIndex = 34
        Me.Label24.Text = "Available Relationships..."
        '
        'Btn_Relationship_add
        '
        Me.Btn_Relationship_add.Enabled = False
        Me.Btn_Relationship_add.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Relationship_add.Image = CType(resources.GetObject("Btn_Relationship_add.Image"), System.Drawing.Image)
        Me.Btn_Relationship_add.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Relationship_add.Location = New System.Drawing.Point(340, 20)
        Me.Btn_Relationship_add.Name = "Btn_Relationship_add"
        Me.Btn_Relationship_add.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Relationship_add.TabIndex = 90
        Me.Btn_Relationship_add.Text = "Add"
        Me.Btn_Relationship_add.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Relationship_add.UseVisualStyleBackColor = True
        '
        'Btn_Relationship_delete
        '
        Me.Btn_Relationship_delete.Enabled = False
        Me.Btn_Relationship_delete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Relationship_delete.Image = CType(resources.GetObject("Btn_Relationship_delete.Image"), System.Drawing.Image)
        Me.Btn_Relationship_delete.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Relationship_delete.Location = New System.Drawing.Point(340, 69)
        Me.Btn_Relationship_delete.Name = "Btn_Relationship_delete"
        Me.Btn_Relationship_delete.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Relationship_delete.TabIndex = 93
        Me.Btn_Relationship_delete.Text = "Remove"
        Me.Btn_Relationship_delete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Relationship_delete.UseVisualStyleBackColor = True
        '
        'Btn_Relationship_down
        '
        Me.Btn_Relationship_down.Enabled = False
        Me.Btn_Relationship_down.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Relationship_down.Image = CType(resources.GetObject("Btn_Relationship_down.Image"), System.Drawing.Image)
        Me.Btn_Relationship_down.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Relationship_down.Location = New System.Drawing.Point(340, 167)
        Me.Btn_Relationship_down.Name = "Btn_Relationship_down"
        Me.Btn_Relationship_down.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Relationship_down.TabIndex = 92
        Me.Btn_Relationship_down.Text = "Down"
        Me.Btn_Relationship_down.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Relationship_down.UseVisualStyleBackColor = True
        '
        'Btn_Relationship_up
        '
        Me.Btn_Relationship_up.Enabled = False
        Me.Btn_Relationship_up.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Relationship_up.Image = CType(resources.GetObject("Btn_Relationship_up.Image"), System.Drawing.Image)
        Me.Btn_Relationship_up.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Relationship_up.Location = New System.Drawing.Point(340, 118)
        Me.Btn_Relationship_up.Name = "Btn_Relationship_up"
        Me.Btn_Relationship_up.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Relationship_up.TabIndex = 91
        Me.Btn_Relationship_up.Text = "Up"
        Me.Btn_Relationship_up.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Relationship_up.UseVisualStyleBackColor = True
        '
        'Available_Relationship
        '
        Me.Available_Relationship.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Available_Relationship.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Available_Relationship.FormattingEnabled = True
        Me.Available_Relationship.ItemHeight = 16
        Me.Available_Relationship.Location = New System.Drawing.Point(13, 20)
        Me.Available_Relationship.Name = "Available_Relationship"
        Me.Available_Relationship.Size = New System.Drawing.Size(293, 468)
        Me.Available_Relationship.TabIndex = 89
        '
        'Relationship_list
        '
        Me.Relationship_list.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Relationship_list.FormattingEnabled = True
        Me.Relationship_list.ItemHeight = 16
        Me.Relationship_list.Location = New System.Drawing.Point(478, 20)
        Me.Relationship_list.Name = "Relationship_list"
        Me.Relationship_list.Size = New System.Drawing.Size(293, 292)
        Me.Relationship_list.TabIndex = 96
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.In_date_panel)
        Me.TabPage8.Location = New System.Drawing.Point(4, 47)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(791, 521)
        Me.TabPage8.TabIndex = 6
        Me.TabPage8.Text = "In_Date"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'In_date_panel
        '
        Me.In_date_panel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.In_date_panel.Controls.Add(Me.btn_in_date_members)
        Me.In_date_panel.Controls.Add(Me.Label28)
        Me.In_date_panel.Controls.Add(Me.date_label)
        Me.In_date_panel.Controls.Add(Me.In_Date_Filter)
        Me.In_date_panel.Controls.Add(Me.In_date_list)
        Me.In_date_panel.Controls.Add(Me.Label26)
        Me.In_date_panel.Controls.Add(Me.Btn_in_date_add)
        Me.In_date_panel.Controls.Add(Me.Btn_in_date_delete)
        Me.In_date_panel.Controls.Add(Me.Available_in_date_list)
        Me.In_date_panel.Location = New System.Drawing.Point(0, 0)
        Me.In_date_panel.Name = "In_date_panel"
        Me.In_date_panel.Size = New System.Drawing.Size(783, 569)
        Me.In_date_panel.TabIndex = 38
        '
        'btn_in_date_members
        '
        Me.btn_in_date_members.Enabled = False
        Me.btn_in_date_members.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_in_date_members.Image = CType(resources.GetObject("btn_in_date_members.Image"), System.Drawing.Image)
        Me.btn_in_date_members.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_in_date_members.Location = New System.Drawing.Point(516, 69)
        Me.btn_in_date_members.Name = "btn_in_date_members"
        Me.btn_in_date_members.Size = New System.Drawing.Size(110, 43)
        Me.btn_in_date_members.TabIndex = 101
        Me.btn_in_date_members.Text = "Members"
        Me.btn_in_date_members.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_in_date_members.UseVisualStyleBackColor = True
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(172, 205)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(158, 16)
        Me.Label28.TabIndex = 40
        Me.Label28.Text = "Current Individual Dates..."
        '
        'date_label
        '
        Me.date_label.AutoSize = True
        Me.date_label.Enabled = False
        Me.date_label.Location = New System.Drawing.Point(484, 208)
        Me.date_label.Name = "date_label"
        Me.date_label.Size = New System.Drawing.Size(172, 13)
        Me.date_label.TabIndex = 37
        Me.date_label.Text = "Click on the Date cell for edit mode"
        '
        'In_Date_Filter
        '
        Me.In_Date_Filter.Location = New System.Drawing.Point(34, 134)
        Me.In_Date_Filter.MaxLength = 10
        Me.In_Date_Filter.Name = "In_Date_Filter"
        Me.In_Date_Filter.Size = New System.Drawing.Size(119, 20)
        Me.In_Date_Filter.TabIndex = 36
        Me.In_Date_Filter.Visible = False
        '
        'In_date_list
        '
        Me.In_date_list.AllowUserToAddRows = False
        Me.In_date_list.AllowUserToDeleteRows = False
        Me.In_date_list.AllowUserToResizeColumns = False
        Me.In_date_list.AllowUserToResizeRows = False
        Me.In_date_list.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.In_date_list.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.In_date_list.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.In_date_list.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.In_date_list.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Group_Name, Me.In_date, Me.Out_Date, Me.Column1})
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle21.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle21.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.In_date_list.DefaultCellStyle = DataGridViewCellStyle21
        Me.In_date_list.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.In_date_list.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.In_date_list.Location = New System.Drawing.Point(175, 224)
        Me.In_date_list.MultiSelect = False
        Me.In_date_list.Name = "In_date_list"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.In_date_list.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.In_date_list.RowHeadersVisible = False
        Me.In_date_list.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.In_date_list.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.In_date_list.Size = New System.Drawing.Size(481, 263)
        Me.In_date_list.TabIndex = 102
        '
        'Group_Name
        '
        DataGridViewCellStyle5.Format = "f"
        Me.Group_Name.DefaultCellStyle = DataGridViewCellStyle5
        Me.Group_Name.HeaderText = "Individual Date"
        Me.Group_Name.Name = "Group_Name"
        Me.Group_Name.ReadOnly = True
        Me.Group_Name.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Group_Name.Width = 300
        '
        'In_date
        '
        Me.In_date.HeaderText = "Tag"
        Me.In_date.Name = "In_date"
        Me.In_date.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.In_date.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.In_date.Width = 50
        '
        'Out_Date
        '
        Me.Out_Date.DataPropertyName = "backup_date"
        Me.Out_Date.HeaderText = "Date"
        Me.Out_Date.MaxInputLength = 10
        Me.Out_Date.Name = "Out_Date"
        Me.Out_Date.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'Column1
        '
        Me.Column1.HeaderText = "ID"
        Me.Column1.Name = "Column1"
        Me.Column1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column1.Visible = False
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(214, 1)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(173, 16)
        Me.Label26.TabIndex = 34
        Me.Label26.Text = "Available Individual Dates..."
        '
        'Btn_in_date_add
        '
        Me.Btn_in_date_add.Enabled = False
        Me.Btn_in_date_add.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_in_date_add.Image = CType(resources.GetObject("Btn_in_date_add.Image"), System.Drawing.Image)
        Me.Btn_in_date_add.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_in_date_add.Location = New System.Drawing.Point(516, 20)
        Me.Btn_in_date_add.Name = "Btn_in_date_add"
        Me.Btn_in_date_add.Size = New System.Drawing.Size(110, 43)
        Me.Btn_in_date_add.TabIndex = 100
        Me.Btn_in_date_add.Text = "Add"
        Me.Btn_in_date_add.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_in_date_add.UseVisualStyleBackColor = True
        '
        'Btn_in_date_delete
        '
        Me.Btn_in_date_delete.Enabled = False
        Me.Btn_in_date_delete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_in_date_delete.Image = CType(resources.GetObject("Btn_in_date_delete.Image"), System.Drawing.Image)
        Me.Btn_in_date_delete.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_in_date_delete.Location = New System.Drawing.Point(59, 224)
        Me.Btn_in_date_delete.Name = "Btn_in_date_delete"
        Me.Btn_in_date_delete.Size = New System.Drawing.Size(110, 43)
        Me.Btn_in_date_delete.TabIndex = 103
        Me.Btn_in_date_delete.Text = "Delete"
        Me.Btn_in_date_delete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_in_date_delete.UseVisualStyleBackColor = True
        '
        'Available_in_date_list
        '
        Me.Available_in_date_list.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Available_in_date_list.FormattingEnabled = True
        Me.Available_in_date_list.ItemHeight = 16
        Me.Available_in_date_list.Location = New System.Drawing.Point(217, 20)
        Me.Available_in_date_list.Name = "Available_in_date_list"
        Me.Available_in_date_list.Size = New System.Drawing.Size(293, 164)
        Me.Available_in_date_list.TabIndex = 99
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.Flexi_panel)
        Me.TabPage9.Location = New System.Drawing.Point(4, 47)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(791, 521)
        Me.TabPage9.TabIndex = 7
        Me.TabPage9.Text = "Flexi Field"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'Flexi_panel
        '
        Me.Flexi_panel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Flexi_panel.Controls.Add(Me.btn_flexi_members)
        Me.Flexi_panel.Controls.Add(Me.btn_add_predefined)
        Me.Flexi_panel.Controls.Add(Me.Predefined_label)
        Me.Flexi_panel.Controls.Add(Me.Label27)
        Me.Flexi_panel.Controls.Add(Me.Flexi_Predefined)
        Me.Flexi_panel.Controls.Add(Me.flexi_label)
        Me.Flexi_panel.Controls.Add(Me.Flexi_List)
        Me.Flexi_panel.Controls.Add(Me.Label25)
        Me.Flexi_panel.Controls.Add(Me.Btn_flexi_add)
        Me.Flexi_panel.Controls.Add(Me.Btn_flexi_Delete)
        Me.Flexi_panel.Controls.Add(Me.Available_Flexi_list)
        Me.Flexi_panel.Location = New System.Drawing.Point(0, 0)
        Me.Flexi_panel.Name = "Flexi_panel"
        Me.Flexi_panel.Size = New System.Drawing.Size(783, 569)
        Me.Flexi_panel.TabIndex = 39
        '
        'btn_flexi_members
        '
        Me.btn_flexi_members.Enabled = False
        Me.btn_flexi_members.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_flexi_members.Image = CType(resources.GetObject("btn_flexi_members.Image"), System.Drawing.Image)
        Me.btn_flexi_members.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_flexi_members.Location = New System.Drawing.Point(516, 69)
        Me.btn_flexi_members.Name = "btn_flexi_members"
        Me.btn_flexi_members.Size = New System.Drawing.Size(110, 43)
        Me.btn_flexi_members.TabIndex = 106
        Me.btn_flexi_members.Text = "Members"
        Me.btn_flexi_members.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_flexi_members.UseVisualStyleBackColor = True
        '
        'btn_add_predefined
        '
        Me.btn_add_predefined.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_add_predefined.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_add_predefined.Image = CType(resources.GetObject("btn_add_predefined.Image"), System.Drawing.Image)
        Me.btn_add_predefined.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_add_predefined.Location = New System.Drawing.Point(586, 442)
        Me.btn_add_predefined.Name = "btn_add_predefined"
        Me.btn_add_predefined.Size = New System.Drawing.Size(110, 43)
        Me.btn_add_predefined.TabIndex = 112
        Me.btn_add_predefined.Text = "Add"
        Me.btn_add_predefined.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_add_predefined.UseVisualStyleBackColor = True
        '
        'Predefined_label
        '
        Me.Predefined_label.AutoSize = True
        Me.Predefined_label.Enabled = False
        Me.Predefined_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Predefined_label.Location = New System.Drawing.Point(582, 205)
        Me.Predefined_label.Name = "Predefined_label"
        Me.Predefined_label.Size = New System.Drawing.Size(114, 16)
        Me.Predefined_label.TabIndex = 41
        Me.Predefined_label.Text = "Predefined Fields"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(6, 205)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(130, 16)
        Me.Label27.TabIndex = 39
        Me.Label27.Text = "Current Flexi Fields..."
        '
        'Flexi_Predefined
        '
        Me.Flexi_Predefined.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Flexi_Predefined.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Flexi_Predefined.FormattingEnabled = True
        Me.Flexi_Predefined.ItemHeight = 16
        Me.Flexi_Predefined.Location = New System.Drawing.Point(585, 224)
        Me.Flexi_Predefined.Name = "Flexi_Predefined"
        Me.Flexi_Predefined.Size = New System.Drawing.Size(198, 212)
        Me.Flexi_Predefined.TabIndex = 108
        '
        'flexi_label
        '
        Me.flexi_label.AutoSize = True
        Me.flexi_label.Enabled = False
        Me.flexi_label.Location = New System.Drawing.Point(350, 208)
        Me.flexi_label.Name = "flexi_label"
        Me.flexi_label.Size = New System.Drawing.Size(226, 13)
        Me.flexi_label.TabIndex = 37
        Me.flexi_label.Text = "Click on the Flexi Description cell for edit mode"
        '
        'Flexi_List
        '
        Me.Flexi_List.AllowUserToAddRows = False
        Me.Flexi_List.AllowUserToDeleteRows = False
        Me.Flexi_List.AllowUserToResizeColumns = False
        Me.Flexi_List.AllowUserToResizeRows = False
        Me.Flexi_List.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Flexi_List.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle22.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle22.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Flexi_List.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle22
        Me.Flexi_List.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Flexi_List.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewCheckBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3})
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle23.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle23.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Flexi_List.DefaultCellStyle = DataGridViewCellStyle23
        Me.Flexi_List.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Flexi_List.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.Flexi_List.Location = New System.Drawing.Point(6, 224)
        Me.Flexi_List.MultiSelect = False
        Me.Flexi_List.Name = "Flexi_List"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle24.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle24.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle24.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Flexi_List.RowHeadersDefaultCellStyle = DataGridViewCellStyle24
        Me.Flexi_List.RowHeadersVisible = False
        Me.Flexi_List.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Flexi_List.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Flexi_List.Size = New System.Drawing.Size(570, 212)
        Me.Flexi_List.TabIndex = 107
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(214, 1)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(145, 16)
        Me.Label25.TabIndex = 34
        Me.Label25.Text = "Available Flexi Fields..."
        '
        'Btn_flexi_add
        '
        Me.Btn_flexi_add.Enabled = False
        Me.Btn_flexi_add.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_flexi_add.Image = CType(resources.GetObject("Btn_flexi_add.Image"), System.Drawing.Image)
        Me.Btn_flexi_add.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_flexi_add.Location = New System.Drawing.Point(516, 20)
        Me.Btn_flexi_add.Name = "Btn_flexi_add"
        Me.Btn_flexi_add.Size = New System.Drawing.Size(110, 43)
        Me.Btn_flexi_add.TabIndex = 105
        Me.Btn_flexi_add.Text = "Add"
        Me.Btn_flexi_add.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_flexi_add.UseVisualStyleBackColor = True
        '
        'Btn_flexi_Delete
        '
        Me.Btn_flexi_Delete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Btn_flexi_Delete.Enabled = False
        Me.Btn_flexi_Delete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_flexi_Delete.Image = CType(resources.GetObject("Btn_flexi_Delete.Image"), System.Drawing.Image)
        Me.Btn_flexi_Delete.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_flexi_Delete.Location = New System.Drawing.Point(6, 442)
        Me.Btn_flexi_Delete.Name = "Btn_flexi_Delete"
        Me.Btn_flexi_Delete.Size = New System.Drawing.Size(110, 43)
        Me.Btn_flexi_Delete.TabIndex = 109
        Me.Btn_flexi_Delete.Text = "Delete"
        Me.Btn_flexi_Delete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_flexi_Delete.UseVisualStyleBackColor = True
        '
        'Available_Flexi_list
        '
        Me.Available_Flexi_list.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Available_Flexi_list.FormattingEnabled = True
        Me.Available_Flexi_list.ItemHeight = 16
        Me.Available_Flexi_list.Location = New System.Drawing.Point(217, 20)
        Me.Available_Flexi_list.Name = "Available_Flexi_list"
        Me.Available_Flexi_list.Size = New System.Drawing.Size(293, 164)
        Me.Available_Flexi_list.TabIndex = 104
        '
        'TabPage10
        '
        Me.TabPage10.Controls.Add(Me.Sms_panel)
        Me.TabPage10.Location = New System.Drawing.Point(4, 47)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Size = New System.Drawing.Size(791, 521)
        Me.TabPage10.TabIndex = 8
        Me.TabPage10.Text = "SMS List"
        Me.TabPage10.UseVisualStyleBackColor = True
        '
        'Sms_panel
        '
        Me.Sms_panel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Sms_panel.Controls.Add(Me.Btn_Sms_members)
        Me.Sms_panel.Controls.Add(Me.Label22)
        Me.Sms_panel.Controls.Add(Me.Label29)
        Me.Sms_panel.Controls.Add(Me.Btn_Sms_add)
        Me.Sms_panel.Controls.Add(Me.Btn_Sms_delete)
        Me.Sms_panel.Controls.Add(Me.Available_sms)
        Me.Sms_panel.Controls.Add(Me.Sms_list)
        Me.Sms_panel.Location = New System.Drawing.Point(0, 0)
        Me.Sms_panel.Name = "Sms_panel"
        Me.Sms_panel.Size = New System.Drawing.Size(783, 569)
        Me.Sms_panel.TabIndex = 35
        '
        'Btn_Sms_members
        '
        Me.Btn_Sms_members.Enabled = False
        Me.Btn_Sms_members.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Sms_members.Image = CType(resources.GetObject("Btn_Sms_members.Image"), System.Drawing.Image)
        Me.Btn_Sms_members.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Sms_members.Location = New System.Drawing.Point(340, 461)
        Me.Btn_Sms_members.Name = "Btn_Sms_members"
        Me.Btn_Sms_members.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Sms_members.TabIndex = 116
        Me.Btn_Sms_members.Text = "Members"
        Me.Btn_Sms_members.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Sms_members.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(475, 1)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(110, 16)
        Me.Label22.TabIndex = 35
        Me.Label22.Text = "Current SMS list..."
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(10, 1)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(129, 16)
        Me.Label29.TabIndex = 34
        Me.Label29.Text = "Available SMS List..."
        '
        'Btn_Sms_add
        '
        Me.Btn_Sms_add.Enabled = False
        Me.Btn_Sms_add.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Sms_add.Image = CType(resources.GetObject("Btn_Sms_add.Image"), System.Drawing.Image)
        Me.Btn_Sms_add.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Sms_add.Location = New System.Drawing.Point(340, 20)
        Me.Btn_Sms_add.Name = "Btn_Sms_add"
        Me.Btn_Sms_add.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Sms_add.TabIndex = 114
        Me.Btn_Sms_add.Text = "Add"
        Me.Btn_Sms_add.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Sms_add.UseVisualStyleBackColor = True
        '
        'Btn_Sms_delete
        '
        Me.Btn_Sms_delete.Enabled = False
        Me.Btn_Sms_delete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Sms_delete.Image = CType(resources.GetObject("Btn_Sms_delete.Image"), System.Drawing.Image)
        Me.Btn_Sms_delete.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Sms_delete.Location = New System.Drawing.Point(340, 69)
        Me.Btn_Sms_delete.Name = "Btn_Sms_delete"
        Me.Btn_Sms_delete.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Sms_delete.TabIndex = 115
        Me.Btn_Sms_delete.Text = "Remove"
        Me.Btn_Sms_delete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Sms_delete.UseVisualStyleBackColor = True
        '
        'Available_sms
        '
        Me.Available_sms.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Available_sms.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Available_sms.FormattingEnabled = True
        Me.Available_sms.ItemHeight = 16
        Me.Available_sms.Location = New System.Drawing.Point(13, 20)
        Me.Available_sms.Name = "Available_sms"
        Me.Available_sms.Size = New System.Drawing.Size(293, 468)
        Me.Available_sms.TabIndex = 113
        '
        'Sms_list
        '
        Me.Sms_list.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Sms_list.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sms_list.FormattingEnabled = True
        Me.Sms_list.ItemHeight = 16
        Me.Sms_list.Location = New System.Drawing.Point(478, 20)
        Me.Sms_list.Name = "Sms_list"
        Me.Sms_list.Size = New System.Drawing.Size(293, 468)
        Me.Sms_list.Sorted = True
        Me.Sms_list.TabIndex = 117
        '
        'TabPage11
        '
        Me.TabPage11.Controls.Add(Me.Email_panel)
        Me.TabPage11.Location = New System.Drawing.Point(4, 47)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Size = New System.Drawing.Size(791, 521)
        Me.TabPage11.TabIndex = 9
        Me.TabPage11.Text = "Email List"
        Me.TabPage11.UseVisualStyleBackColor = True
        '
        'Email_panel
        '
        Me.Email_panel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Email_panel.Controls.Add(Me.Btn_email_members)
        Me.Email_panel.Controls.Add(Me.Label30)
        Me.Email_panel.Controls.Add(Me.Label31)
        Me.Email_panel.Controls.Add(Me.Btn_email_add)
        Me.Email_panel.Controls.Add(Me.Btn_email_delete)
        Me.Email_panel.Controls.Add(Me.Available_email)
        Me.Email_panel.Controls.Add(Me.Email_list)
        Me.Email_panel.Location = New System.Drawing.Point(0, 0)
        Me.Email_panel.Name = "Email_panel"
        Me.Email_panel.Size = New System.Drawing.Size(783, 569)
        Me.Email_panel.TabIndex = 35
        '
        'Btn_email_members
        '
        Me.Btn_email_members.Enabled = False
        Me.Btn_email_members.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_email_members.Image = CType(resources.GetObject("Btn_email_members.Image"), System.Drawing.Image)
        Me.Btn_email_members.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_email_members.Location = New System.Drawing.Point(340, 461)
        Me.Btn_email_members.Name = "Btn_email_members"
        Me.Btn_email_members.Size = New System.Drawing.Size(110, 43)
        Me.Btn_email_members.TabIndex = 121
        Me.Btn_email_members.Text = "Members"
        Me.Btn_email_members.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_email_members.UseVisualStyleBackColor = True
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(475, 1)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(119, 16)
        Me.Label30.TabIndex = 35
        Me.Label30.Text = "Current Email List..."
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(10, 1)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(134, 16)
        Me.Label31.TabIndex = 34
        Me.Label31.Text = "Available Email List..."
        '
        'Btn_email_add
        '
        Me.Btn_email_add.Enabled = False
        Me.Btn_email_add.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_email_add.Image = CType(resources.GetObject("Btn_email_add.Image"), System.Drawing.Image)
        Me.Btn_email_add.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
    End Sub

End Class
