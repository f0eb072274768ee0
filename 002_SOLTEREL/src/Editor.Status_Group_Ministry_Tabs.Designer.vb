Partial Class Editor
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Editor))
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Btn_email_add.Location = New System.Drawing.Point(340, 20)
        Me.Btn_email_add.Name = "Btn_email_add"
        Me.Btn_email_add.Size = New System.Drawing.Size(110, 43)
        Me.Btn_email_add.TabIndex = 119
        Me.Btn_email_add.Text = "Add"
        Me.Btn_email_add.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_email_add.UseVisualStyleBackColor = True
        '
        'Btn_email_delete
        '
        Me.Btn_email_delete.Enabled = False
        Me.Btn_email_delete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_email_delete.Image = CType(resources.GetObject("Btn_email_delete.Image"), System.Drawing.Image)
        Me.Btn_email_delete.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_email_delete.Location = New System.Drawing.Point(340, 69)
        Me.Btn_email_delete.Name = "Btn_email_delete"
        Me.Btn_email_delete.Size = New System.Drawing.Size(110, 43)
        Me.Btn_email_delete.TabIndex = 120
        Me.Btn_email_delete.Text = "Remove"
        Me.Btn_email_delete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_email_delete.UseVisualStyleBackColor = True
        '
        'Available_email
        '
        Me.Available_email.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Available_email.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Available_email.FormattingEnabled = True
        Me.Available_email.ItemHeight = 16
        Me.Available_email.Location = New System.Drawing.Point(13, 20)
        Me.Available_email.Name = "Available_email"
        Me.Available_email.Size = New System.Drawing.Size(293, 468)
        Me.Available_email.TabIndex = 118
        '
        'Email_list
        '
        Me.Email_list.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Email_list.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Email_list.FormattingEnabled = True
        Me.Email_list.ItemHeight = 16
        Me.Email_list.Location = New System.Drawing.Point(478, 20)
        Me.Email_list.Name = "Email_list"
        Me.Email_list.Size = New System.Drawing.Size(293, 468)
        Me.Email_list.TabIndex = 122
        '
        'TabPage12
        '
        Me.TabPage12.Controls.Add(Me.Address_panel)
        Me.TabPage12.Location = New System.Drawing.Point(4, 47)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Size = New System.Drawing.Size(791, 521)
        Me.TabPage12.TabIndex = 10
        Me.TabPage12.Text = "Address"
        Me.TabPage12.UseVisualStyleBackColor = True
        '
        'Address_panel
        '
        Me.Address_panel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Address_panel.Controls.Add(Me.Postal_Hidden)
        Me.Address_panel.Controls.Add(Me.Postal_suburb_add)
        Me.Address_panel.Controls.Add(Me.Label67)
        Me.Address_panel.Controls.Add(Me.Residential_Hidden)
        Me.Address_panel.Controls.Add(Me.Family_mobile_hidden)
        Me.Address_panel.Controls.Add(Me.Family_email_hidden)
        Me.Address_panel.Controls.Add(Me.Family_fax_hidden)
        Me.Address_panel.Controls.Add(Me.Family_Mobile)
        Me.Address_panel.Controls.Add(Me.Label65)
        Me.Address_panel.Controls.Add(Me.Family_email_description)
        Me.Address_panel.Controls.Add(Me.Label64)
        Me.Address_panel.Controls.Add(Me.Family_email)
        Me.Address_panel.Controls.Add(Me.Label59)
        Me.Address_panel.Controls.Add(Me.Family_fax)
        Me.Address_panel.Controls.Add(Me.Label58)
        Me.Address_panel.Controls.Add(Me.GroupBox4)
        Me.Address_panel.Controls.Add(Me.Postal_country)
        Me.Address_panel.Controls.Add(Me.Postal_state)
        Me.Address_panel.Controls.Add(Me.Label9)
        Me.Address_panel.Controls.Add(Me.Label60)
        Me.Address_panel.Controls.Add(Me.Label61)
        Me.Address_panel.Controls.Add(Me.Label62)
        Me.Address_panel.Controls.Add(Me.Label63)
        Me.Address_panel.Controls.Add(Me.Postal_suburb)
        Me.Address_panel.Controls.Add(Me.Postal_postcode)
        Me.Address_panel.Controls.Add(Me.Postal_street2)
        Me.Address_panel.Controls.Add(Me.Postal_street)
        Me.Address_panel.Controls.Add(Me.Residential_suburb_add)
        Me.Address_panel.Controls.Add(Me.Residential_country)
        Me.Address_panel.Controls.Add(Me.Residential_state)
        Me.Address_panel.Controls.Add(Me.Label57)
        Me.Address_panel.Controls.Add(Me.Residential_ref)
        Me.Address_panel.Controls.Add(Me.Label56)
        Me.Address_panel.Controls.Add(Me.Residential_map)
        Me.Address_panel.Controls.Add(Me.Label55)
        Me.Address_panel.Controls.Add(Me.Label54)
        Me.Address_panel.Controls.Add(Me.Label8)
        Me.Address_panel.Controls.Add(Me.Label10)
        Me.Address_panel.Controls.Add(Me.Label11)
        Me.Address_panel.Controls.Add(Me.Label12)
        Me.Address_panel.Controls.Add(Me.Residential_suburb)
        Me.Address_panel.Controls.Add(Me.Residential_postcode)
        Me.Address_panel.Controls.Add(Me.Residential_street2)
        Me.Address_panel.Controls.Add(Me.Residential_street)
        Me.Address_panel.Location = New System.Drawing.Point(0, 0)
        Me.Address_panel.Name = "Address_panel"
        Me.Address_panel.Size = New System.Drawing.Size(792, 569)
        Me.Address_panel.TabIndex = 202
        '
        'Postal_Hidden
        '
        Me.Postal_Hidden.AutoSize = True
        Me.Postal_Hidden.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Postal_Hidden.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Postal_Hidden.Location = New System.Drawing.Point(700, 21)
        Me.Postal_Hidden.Name = "Postal_Hidden"
        Me.Postal_Hidden.Size = New System.Drawing.Size(71, 20)
        Me.Postal_Hidden.TabIndex = 140
        Me.Postal_Hidden.Text = "Hidden"
        Me.Postal_Hidden.UseVisualStyleBackColor = True
        '
        'Postal_suburb_add
        '
        Me.Postal_suburb_add.Location = New System.Drawing.Point(740, 110)
        Me.Postal_suburb_add.Name = "Postal_suburb_add"
        Me.Postal_suburb_add.Size = New System.Drawing.Size(31, 24)
        Me.Postal_suburb_add.TabIndex = 136
        Me.Postal_suburb_add.Text = "- - -"
        Me.Postal_suburb_add.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Postal_suburb_add.UseVisualStyleBackColor = True
        '
        'Label67
        '
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.ForeColor = System.Drawing.Color.Navy
        Me.Label67.Location = New System.Drawing.Point(475, 22)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(104, 21)
        Me.Label67.TabIndex = 244
        Me.Label67.Text = "Postal Address"
        '
        'Residential_Hidden
        '
        Me.Residential_Hidden.AutoSize = True
        Me.Residential_Hidden.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Residential_Hidden.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Residential_Hidden.Location = New System.Drawing.Point(304, 21)
        Me.Residential_Hidden.Name = "Residential_Hidden"
        Me.Residential_Hidden.Size = New System.Drawing.Size(71, 20)
        Me.Residential_Hidden.TabIndex = 132
        Me.Residential_Hidden.Text = "Hidden"
        Me.Residential_Hidden.UseVisualStyleBackColor = True
        '
        'Family_mobile_hidden
        '
        Me.Family_mobile_hidden.AutoSize = True
        Me.Family_mobile_hidden.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Family_mobile_hidden.Location = New System.Drawing.Point(586, 314)
        Me.Family_mobile_hidden.Name = "Family_mobile_hidden"
        Me.Family_mobile_hidden.Size = New System.Drawing.Size(71, 20)
        Me.Family_mobile_hidden.TabIndex = 142
        Me.Family_mobile_hidden.Text = "Hidden"
        Me.Family_mobile_hidden.UseVisualStyleBackColor = True
        '
        'Family_email_hidden
        '
        Me.Family_email_hidden.AutoSize = True
        Me.Family_email_hidden.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Family_email_hidden.Location = New System.Drawing.Point(586, 343)
        Me.Family_email_hidden.Name = "Family_email_hidden"
        Me.Family_email_hidden.Size = New System.Drawing.Size(71, 20)
        Me.Family_email_hidden.TabIndex = 144
        Me.Family_email_hidden.Text = "Hidden"
        Me.Family_email_hidden.UseVisualStyleBackColor = True
        '
        'Family_fax_hidden
        '
        Me.Family_fax_hidden.AutoSize = True
        Me.Family_fax_hidden.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Family_fax_hidden.Location = New System.Drawing.Point(586, 399)
        Me.Family_fax_hidden.Name = "Family_fax_hidden"
        Me.Family_fax_hidden.Size = New System.Drawing.Size(71, 20)
        Me.Family_fax_hidden.TabIndex = 147
        Me.Family_fax_hidden.Text = "Hidden"
        Me.Family_fax_hidden.UseVisualStyleBackColor = True
        '
        'Family_Mobile
        '
        Me.Family_Mobile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Family_Mobile.Location = New System.Drawing.Point(238, 313)
        Me.Family_Mobile.MaxLength = 20
        Me.Family_Mobile.Name = "Family_Mobile"
        Me.Family_Mobile.Size = New System.Drawing.Size(339, 22)
        Me.Family_Mobile.TabIndex = 141
        '
        'Label65
        '
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(65, 316)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(167, 21)
        Me.Label65.TabIndex = 237
        Me.Label65.Text = "Family Mobile"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Family_email_description
        '
        Me.Family_email_description.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Family_email_description.Location = New System.Drawing.Point(238, 369)
        Me.Family_email_description.MaxLength = 80
        Me.Family_email_description.Name = "Family_email_description"
        Me.Family_email_description.Size = New System.Drawing.Size(339, 22)
        Me.Family_email_description.TabIndex = 145
        '
        'Label64
        '
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(26, 372)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(206, 21)
        Me.Label64.TabIndex = 235
        Me.Label64.Text = "Description for Email Address"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Family_email
        '
        Me.Family_email.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Family_email.Location = New System.Drawing.Point(238, 341)
        Me.Family_email.MaxLength = 80
        Me.Family_email.Name = "Family_email"
        Me.Family_email.Size = New System.Drawing.Size(339, 22)
        Me.Family_email.TabIndex = 143
        '
        'Label59
        '
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(65, 344)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(167, 21)
        Me.Label59.TabIndex = 233
        Me.Label59.Text = "Family Email Address"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Family_fax
        '
        Me.Family_fax.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Family_fax.Location = New System.Drawing.Point(238, 397)
        Me.Family_fax.MaxLength = 20
        Me.Family_fax.Name = "Family_fax"
        Me.Family_fax.Size = New System.Drawing.Size(339, 22)
        Me.Family_fax.TabIndex = 146
        '
        'Label58
        '
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(140, 400)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(92, 21)
        Me.Label58.TabIndex = 231
        Me.Label58.Text = "Family Fax"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Location = New System.Drawing.Point(5, 247)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(775, 3)
        Me.GroupBox4.TabIndex = 230
        Me.GroupBox4.TabStop = False
        '
        'Postal_country
        '
        Me.Postal_country.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Postal_country.FormattingEnabled = True
        Me.Postal_country.Location = New System.Drawing.Point(477, 197)
        Me.Postal_country.MaxLength = 30
        Me.Postal_country.Name = "Postal_country"
        Me.Postal_country.Size = New System.Drawing.Size(293, 24)
        Me.Postal_country.TabIndex = 139
        '
        'Postal_state
        '
        Me.Postal_state.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Postal_state.FormattingEnabled = True
        Me.Postal_state.Location = New System.Drawing.Point(477, 167)
        Me.Postal_state.MaxLength = 30
        Me.Postal_state.Name = "Postal_state"
        Me.Postal_state.Size = New System.Drawing.Size(293, 24)
        Me.Postal_state.TabIndex = 138
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(392, 200)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(79, 21)
        Me.Label9.TabIndex = 227
        Me.Label9.Text = "Country"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label60
        '
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(393, 171)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(79, 21)
        Me.Label60.TabIndex = 226
        Me.Label60.Text = "State"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label61
        '
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.Location = New System.Drawing.Point(417, 113)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(55, 21)
        Me.Label61.TabIndex = 225
        Me.Label61.Text = "Suburb"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label62
        '
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(396, 142)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(76, 21)
        Me.Label62.TabIndex = 224
        Me.Label62.Text = "Postcode"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label63
        '
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(419, 52)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(52, 21)
        Me.Label63.TabIndex = 223
        Me.Label63.Text = "Street"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Postal_suburb
        '
        Me.Postal_suburb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Postal_suburb.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Postal_suburb.FormattingEnabled = True
        Me.Postal_suburb.Location = New System.Drawing.Point(477, 109)
        Me.Postal_suburb.MaxLength = 30
        Me.Postal_suburb.Name = "Postal_suburb"
        Me.Postal_suburb.Size = New System.Drawing.Size(241, 24)
        Me.Postal_suburb.TabIndex = 135
        '
        'Postal_postcode
        '
        Me.Postal_postcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Postal_postcode.Location = New System.Drawing.Point(477, 139)
        Me.Postal_postcode.MaxLength = 20
        Me.Postal_postcode.Name = "Postal_postcode"
        Me.Postal_postcode.Size = New System.Drawing.Size(100, 22)
        Me.Postal_postcode.TabIndex = 137
        '
        'Postal_street2
        '
        Me.Postal_street2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Postal_street2.Location = New System.Drawing.Point(477, 80)
        Me.Postal_street2.MaxLength = 50
        Me.Postal_street2.Name = "Postal_street2"
        Me.Postal_street2.Size = New System.Drawing.Size(293, 22)
        Me.Postal_street2.TabIndex = 134
        '
        'Postal_street
        '
        Me.Postal_street.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Postal_street.Location = New System.Drawing.Point(477, 49)
        Me.Postal_street.MaxLength = 50
        Me.Postal_street.Name = "Postal_street"
        Me.Postal_street.Size = New System.Drawing.Size(294, 22)
        Me.Postal_street.TabIndex = 133
        '
        'Residential_suburb_add
        '
        Me.Residential_suburb_add.Location = New System.Drawing.Point(344, 110)
        Me.Residential_suburb_add.Name = "Residential_suburb_add"
        Me.Residential_suburb_add.Size = New System.Drawing.Size(31, 24)
        Me.Residential_suburb_add.TabIndex = 126
        Me.Residential_suburb_add.Text = "- - -"
        Me.Residential_suburb_add.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Residential_suburb_add.UseVisualStyleBackColor = True
        '
        'Residential_country
        '
        Me.Residential_country.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Residential_country.FormattingEnabled = True
        Me.Residential_country.Location = New System.Drawing.Point(81, 197)
        Me.Residential_country.MaxLength = 30
        Me.Residential_country.Name = "Residential_country"
        Me.Residential_country.Size = New System.Drawing.Size(293, 24)
        Me.Residential_country.TabIndex = 131
        '
        'Residential_state
        '
        Me.Residential_state.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Residential_state.FormattingEnabled = True
        Me.Residential_state.Location = New System.Drawing.Point(81, 167)
        Me.Residential_state.MaxLength = 30
        Me.Residential_state.Name = "Residential_state"
        Me.Residential_state.Size = New System.Drawing.Size(293, 24)
        Me.Residential_state.TabIndex = 130
        '
        'Label57
        '
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(-3, 200)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(79, 21)
        Me.Label57.TabIndex = 215
        Me.Label57.Text = "Country"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Residential_ref
        '
        Me.Residential_ref.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Residential_ref.Location = New System.Drawing.Point(326, 139)
        Me.Residential_ref.MaxLength = 3
        Me.Residential_ref.Name = "Residential_ref"
        Me.Residential_ref.Size = New System.Drawing.Size(49, 22)
        Me.Residential_ref.TabIndex = 129
        '
        'Label56
        '
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(284, 142)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(39, 21)
        Me.Label56.TabIndex = 213
        Me.Label56.Text = "Ref"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Residential_map
        '
        Me.Residential_map.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Residential_map.Location = New System.Drawing.Point(229, 139)
        Me.Residential_map.MaxLength = 3
        Me.Residential_map.Name = "Residential_map"
        Me.Residential_map.Size = New System.Drawing.Size(49, 22)
        Me.Residential_map.TabIndex = 128
        '
        'Label55
        '
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(188, 142)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(35, 21)
        Me.Label55.TabIndex = 211
        Me.Label55.Text = "Map"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label54
        '
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.ForeColor = System.Drawing.Color.Navy
        Me.Label54.Location = New System.Drawing.Point(79, 22)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(136, 21)
        Me.Label54.TabIndex = 210
        Me.Label54.Text = "Residential Address"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(-3, 171)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(79, 21)
        Me.Label8.TabIndex = 209
        Me.Label8.Text = "State"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(21, 113)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(55, 21)
        Me.Label10.TabIndex = 208
        Me.Label10.Text = "Suburb"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(0, 142)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(76, 21)
        Me.Label11.TabIndex = 207
        Me.Label11.Text = "Postcode"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(23, 52)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(52, 21)
        Me.Label12.TabIndex = 206
        Me.Label12.Text = "Street"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Residential_suburb
        '
        Me.Residential_suburb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Residential_suburb.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Residential_suburb.FormattingEnabled = True
        Me.Residential_suburb.Location = New System.Drawing.Point(81, 109)
        Me.Residential_suburb.MaxLength = 30
        Me.Residential_suburb.Name = "Residential_suburb"
        Me.Residential_suburb.Size = New System.Drawing.Size(241, 24)
        Me.Residential_suburb.TabIndex = 125
        '
        'Residential_postcode
        '
        Me.Residential_postcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Residential_postcode.Location = New System.Drawing.Point(81, 139)
        Me.Residential_postcode.MaxLength = 20
        Me.Residential_postcode.Name = "Residential_postcode"
        Me.Residential_postcode.Size = New System.Drawing.Size(100, 22)
        Me.Residential_postcode.TabIndex = 127
        '
        'Residential_street2
        '
        Me.Residential_street2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Residential_street2.Location = New System.Drawing.Point(81, 80)
        Me.Residential_street2.MaxLength = 50
        Me.Residential_street2.Name = "Residential_street2"
        Me.Residential_street2.Size = New System.Drawing.Size(293, 22)
        Me.Residential_street2.TabIndex = 124
        '
        'Residential_street
        '
        Me.Residential_street.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Residential_street.Location = New System.Drawing.Point(81, 49)
        Me.Residential_street.MaxLength = 50
        Me.Residential_street.Name = "Residential_street"
        Me.Residential_street.Size = New System.Drawing.Size(294, 22)
        Me.Residential_street.TabIndex = 123
        '
        'TabPage13
        '
        Me.TabPage13.Controls.Add(Me.Other_contact_Panel)
        Me.TabPage13.Location = New System.Drawing.Point(4, 47)
        Me.TabPage13.Name = "TabPage13"
        Me.TabPage13.Size = New System.Drawing.Size(791, 521)
        Me.TabPage13.TabIndex = 11
        Me.TabPage13.Text = "Oth Contact"
        Me.TabPage13.UseVisualStyleBackColor = True
        '
        'Other_contact_Panel
        '
        Me.Other_contact_Panel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Other_contact_Panel.Controls.Add(Me.Label52)
        Me.Other_contact_Panel.Controls.Add(Me.Other_contacts_label)
        Me.Other_contact_Panel.Controls.Add(Me.btn_other_contact_new)
        Me.Other_contact_Panel.Controls.Add(Me.btn_other_contact_delete)
        Me.Other_contact_Panel.Controls.Add(Me.btn_other_contact_down)
        Me.Other_contact_Panel.Controls.Add(Me.btn_other_contact_up)
        Me.Other_contact_Panel.Controls.Add(Me.Other_Contacts)
        Me.Other_contact_Panel.Location = New System.Drawing.Point(0, 0)
        Me.Other_contact_Panel.Name = "Other_contact_Panel"
        Me.Other_contact_Panel.Size = New System.Drawing.Size(783, 523)
        Me.Other_contact_Panel.TabIndex = 57
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(14, 78)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(97, 16)
        Me.Label52.TabIndex = 64
        Me.Label52.Text = "Other Contact..."
        '
        'Other_contacts_label
        '
        Me.Other_contacts_label.AutoSize = True
        Me.Other_contacts_label.Enabled = False
        Me.Other_contacts_label.Location = New System.Drawing.Point(586, 78)
        Me.Other_contacts_label.Name = "Other_contacts_label"
        Me.Other_contacts_label.Size = New System.Drawing.Size(182, 13)
        Me.Other_contacts_label.TabIndex = 62
        Me.Other_contacts_label.Text = "Click on a cell to add/edit information"
        '
        'btn_other_contact_new
        '
        Me.btn_other_contact_new.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_other_contact_new.Image = CType(resources.GetObject("btn_other_contact_new.Image"), System.Drawing.Image)
        Me.btn_other_contact_new.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_other_contact_new.Location = New System.Drawing.Point(17, 19)
        Me.btn_other_contact_new.Name = "btn_other_contact_new"
        Me.btn_other_contact_new.Size = New System.Drawing.Size(110, 43)
        Me.btn_other_contact_new.TabIndex = 148
        Me.btn_other_contact_new.Text = "New"
        Me.btn_other_contact_new.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_other_contact_new.UseVisualStyleBackColor = True
        '
        'btn_other_contact_delete
        '
        Me.btn_other_contact_delete.Enabled = False
        Me.btn_other_contact_delete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_other_contact_delete.Image = CType(resources.GetObject("btn_other_contact_delete.Image"), System.Drawing.Image)
        Me.btn_other_contact_delete.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_other_contact_delete.Location = New System.Drawing.Point(365, 19)
        Me.btn_other_contact_delete.Name = "btn_other_contact_delete"
        Me.btn_other_contact_delete.Size = New System.Drawing.Size(110, 43)
        Me.btn_other_contact_delete.TabIndex = 151
        Me.btn_other_contact_delete.Text = "Delete"
        Me.btn_other_contact_delete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_other_contact_delete.UseVisualStyleBackColor = True
        '
        'btn_other_contact_down
        '
        Me.btn_other_contact_down.Enabled = False
        Me.btn_other_contact_down.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_other_contact_down.Image = CType(resources.GetObject("btn_other_contact_down.Image"), System.Drawing.Image)
        Me.btn_other_contact_down.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_other_contact_down.Location = New System.Drawing.Point(249, 19)
        Me.btn_other_contact_down.Name = "btn_other_contact_down"
        Me.btn_other_contact_down.Size = New System.Drawing.Size(110, 43)
        Me.btn_other_contact_down.TabIndex = 150
        Me.btn_other_contact_down.Text = "Down"
        Me.btn_other_contact_down.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_other_contact_down.UseVisualStyleBackColor = True
        '
        'btn_other_contact_up
        '
        Me.btn_other_contact_up.Enabled = False
        Me.btn_other_contact_up.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_other_contact_up.Image = CType(resources.GetObject("btn_other_contact_up.Image"), System.Drawing.Image)
        Me.btn_other_contact_up.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_other_contact_up.Location = New System.Drawing.Point(133, 19)
        Me.btn_other_contact_up.Name = "btn_other_contact_up"
        Me.btn_other_contact_up.Size = New System.Drawing.Size(110, 43)
        Me.btn_other_contact_up.TabIndex = 149
        Me.btn_other_contact_up.Text = "Up"
        Me.btn_other_contact_up.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_other_contact_up.UseVisualStyleBackColor = True
        '
        'Other_Contacts
        '
        Me.Other_Contacts.AllowUserToAddRows = False
        Me.Other_Contacts.AllowUserToDeleteRows = False
        Me.Other_Contacts.AllowUserToResizeColumns = False
        Me.Other_Contacts.AllowUserToResizeRows = False
        Me.Other_Contacts.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Other_Contacts.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Other_Contacts.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.Other_Contacts.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Other_Contacts.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn10})
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Other_Contacts.DefaultCellStyle = DataGridViewCellStyle12
        Me.Other_Contacts.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Other_Contacts.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.Other_Contacts.Location = New System.Drawing.Point(17, 97)
        Me.Other_Contacts.MultiSelect = False
        Me.Other_Contacts.Name = "Other_Contacts"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Other_Contacts.RowHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.Other_Contacts.RowHeadersVisible = False
        Me.Other_Contacts.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Other_Contacts.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Other_Contacts.Size = New System.Drawing.Size(751, 390)
        Me.Other_Contacts.TabIndex = 152
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "backup_date"
        Me.DataGridViewTextBoxColumn9.HeaderText = "Contact Method"
        Me.DataGridViewTextBoxColumn9.MaxInputLength = 80
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn9.Width = 580
        '
        'DataGridViewTextBoxColumn10
        '
        DataGridViewCellStyle14.Format = "f"
        Me.DataGridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle14
        Me.DataGridViewTextBoxColumn10.HeaderText = "Phone"
        Me.DataGridViewTextBoxColumn10.MaxInputLength = 20
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn10.Width = 150
        '
        'TabPage14
        '
        Me.TabPage14.Controls.Add(Me.Family_group_panel)
        Me.TabPage14.Location = New System.Drawing.Point(4, 47)
        Me.TabPage14.Name = "TabPage14"
        Me.TabPage14.Size = New System.Drawing.Size(791, 521)
        Me.TabPage14.TabIndex = 12
        Me.TabPage14.Text = "Family Group"
        Me.TabPage14.UseVisualStyleBackColor = True
        '
        'Family_group_panel
        '
        Me.Family_group_panel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Family_group_panel.Controls.Add(Me.btn_family_group_members)
        Me.Family_group_panel.Controls.Add(Me.Label47)
        Me.Family_group_panel.Controls.Add(Me.Label48)
        Me.Family_group_panel.Controls.Add(Me.btn_family_group_add)
        Me.Family_group_panel.Controls.Add(Me.btn_family_group_delete)
        Me.Family_group_panel.Controls.Add(Me.btn_family_group_down)
        Me.Family_group_panel.Controls.Add(Me.btn_family_group_up)
        Me.Family_group_panel.Controls.Add(Me.Available_Family_group)
        Me.Family_group_panel.Controls.Add(Me.Family_group_list)
        Me.Family_group_panel.Location = New System.Drawing.Point(0, 0)
        Me.Family_group_panel.Name = "Family_group_panel"
        Me.Family_group_panel.Size = New System.Drawing.Size(783, 523)
        Me.Family_group_panel.TabIndex = 35
        '
        'btn_family_group_members
        '
        Me.btn_family_group_members.Enabled = False
        Me.btn_family_group_members.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_family_group_members.Image = CType(resources.GetObject("btn_family_group_members.Image"), System.Drawing.Image)
        Me.btn_family_group_members.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_family_group_members.Location = New System.Drawing.Point(340, 461)
        Me.btn_family_group_members.Name = "btn_family_group_members"
        Me.btn_family_group_members.Size = New System.Drawing.Size(110, 43)
        Me.btn_family_group_members.TabIndex = 158
        Me.btn_family_group_members.Text = "Members"
        Me.btn_family_group_members.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_family_group_members.UseVisualStyleBackColor = True
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(475, 1)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(149, 16)
        Me.Label47.TabIndex = 35
        Me.Label47.Text = "Current Family Groups..."
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(10, 1)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(164, 16)
        Me.Label48.TabIndex = 34
        Me.Label48.Text = "Available Family Groups..."
        '
        'btn_family_group_add
        '
        Me.btn_family_group_add.Enabled = False
        Me.btn_family_group_add.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_family_group_add.Image = CType(resources.GetObject("btn_family_group_add.Image"), System.Drawing.Image)
        Me.btn_family_group_add.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_family_group_add.Location = New System.Drawing.Point(340, 20)
        Me.btn_family_group_add.Name = "btn_family_group_add"
        Me.btn_family_group_add.Size = New System.Drawing.Size(110, 43)
        Me.btn_family_group_add.TabIndex = 154
        Me.btn_family_group_add.Text = "Add"
        Me.btn_family_group_add.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_family_group_add.UseVisualStyleBackColor = True
        '
        'btn_family_group_delete
        '
        Me.btn_family_group_delete.Enabled = False
        Me.btn_family_group_delete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_family_group_delete.Image = CType(resources.GetObject("btn_family_group_delete.Image"), System.Drawing.Image)
        Me.btn_family_group_delete.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_family_group_delete.Location = New System.Drawing.Point(340, 69)
        Me.btn_family_group_delete.Name = "btn_family_group_delete"
        Me.btn_family_group_delete.Size = New System.Drawing.Size(110, 43)
        Me.btn_family_group_delete.TabIndex = 157
        Me.btn_family_group_delete.Text = "Remove"
        Me.btn_family_group_delete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_family_group_delete.UseVisualStyleBackColor = True
        '
        'btn_family_group_down
        '
        Me.btn_family_group_down.Enabled = False
        Me.btn_family_group_down.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_family_group_down.Image = CType(resources.GetObject("btn_family_group_down.Image"), System.Drawing.Image)
        Me.btn_family_group_down.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_family_group_down.Location = New System.Drawing.Point(340, 167)
        Me.btn_family_group_down.Name = "btn_family_group_down"
        Me.btn_family_group_down.Size = New System.Drawing.Size(110, 43)
        Me.btn_family_group_down.TabIndex = 156
        Me.btn_family_group_down.Text = "Down"
        Me.btn_family_group_down.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_family_group_down.UseVisualStyleBackColor = True
        '
        'btn_family_group_up
        '
        Me.btn_family_group_up.Enabled = False
        Me.btn_family_group_up.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_family_group_up.Image = CType(resources.GetObject("btn_family_group_up.Image"), System.Drawing.Image)
        Me.btn_family_group_up.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_family_group_up.Location = New System.Drawing.Point(340, 118)
        Me.btn_family_group_up.Name = "btn_family_group_up"
        Me.btn_family_group_up.Size = New System.Drawing.Size(110, 43)
        Me.btn_family_group_up.TabIndex = 155
        Me.btn_family_group_up.Text = "Up"
        Me.btn_family_group_up.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_family_group_up.UseVisualStyleBackColor = True
        '
        'Available_Family_group
        '
        Me.Available_Family_group.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Available_Family_group.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Available_Family_group.FormattingEnabled = True
        Me.Available_Family_group.ItemHeight = 16
        Me.Available_Family_group.Location = New System.Drawing.Point(13, 20)
        Me.Available_Family_group.Name = "Available_Family_group"
        Me.Available_Family_group.Size = New System.Drawing.Size(293, 468)
        Me.Available_Family_group.TabIndex = 153
        '
        'Family_group_list
        '
        Me.Family_group_list.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Family_group_list.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Family_group_list.FormattingEnabled = True
        Me.Family_group_list.ItemHeight = 16
        Me.Family_group_list.Location = New System.Drawing.Point(478, 20)
        Me.Family_group_list.Name = "Family_group_list"
        Me.Family_group_list.Size = New System.Drawing.Size(293, 468)
        Me.Family_group_list.TabIndex = 159
        '
        'TabPage15
        '
        Me.TabPage15.Controls.Add(Me.Event_date_panel)
        Me.TabPage15.Location = New System.Drawing.Point(4, 47)
        Me.TabPage15.Name = "TabPage15"
        Me.TabPage15.Size = New System.Drawing.Size(791, 521)
        Me.TabPage15.TabIndex = 13
        Me.TabPage15.Text = "Family Events"
        Me.TabPage15.UseVisualStyleBackColor = True
        '
        'Event_date_panel
        '
        Me.Event_date_panel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Event_date_panel.Controls.Add(Me.family_event)
        Me.Event_date_panel.Controls.Add(Me.Label50)
        Me.Event_date_panel.Controls.Add(Me.family_event_Filter)
        Me.Event_date_panel.Controls.Add(Me.event_label)
        Me.Event_date_panel.Controls.Add(Me.Btn_Family_event_new)
        Me.Event_date_panel.Controls.Add(Me.Btn_Family_event_delete)
        Me.Event_date_panel.Controls.Add(Me.Btn_Family_event_down)
        Me.Event_date_panel.Controls.Add(Me.Btn_Family_event_up)
        Me.Event_date_panel.Location = New System.Drawing.Point(0, 0)
        Me.Event_date_panel.Name = "Event_date_panel"
        Me.Event_date_panel.Size = New System.Drawing.Size(783, 523)
        Me.Event_date_panel.TabIndex = 41
        '
        'family_event
        '
        Me.family_event.AllowUserToAddRows = False
        Me.family_event.AllowUserToDeleteRows = False
        Me.family_event.AllowUserToResizeColumns = False
        Me.family_event.AllowUserToResizeRows = False
        Me.family_event.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.family_event.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.family_event.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.family_event.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.family_event.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn11, Me.DataGridViewTextBoxColumn12})
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.family_event.DefaultCellStyle = DataGridViewCellStyle16
        Me.family_event.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.family_event.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.family_event.Location = New System.Drawing.Point(174, 20)
        Me.family_event.MultiSelect = False
        Me.family_event.Name = "family_event"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.family_event.RowHeadersDefaultCellStyle = DataGridViewCellStyle17
        Me.family_event.RowHeadersVisible = False
        Me.family_event.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.family_event.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.family_event.Size = New System.Drawing.Size(419, 467)
        Me.family_event.TabIndex = 164
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "backup_date"
        Me.DataGridViewTextBoxColumn11.HeaderText = "Date"
        Me.DataGridViewTextBoxColumn11.MaxInputLength = 10
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'DataGridViewTextBoxColumn12
        '
        DataGridViewCellStyle18.Format = "f"
        Me.DataGridViewTextBoxColumn12.DefaultCellStyle = DataGridViewCellStyle18
        Me.DataGridViewTextBoxColumn12.HeaderText = "Family Event"
        Me.DataGridViewTextBoxColumn12.MaxInputLength = 40
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn12.Width = 300
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(171, 1)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(146, 16)
        Me.Label50.TabIndex = 48
        Me.Label50.Text = "Current Family Events..."
        '
        'family_event_Filter
        '
        Me.family_event_Filter.Location = New System.Drawing.Point(613, 291)
        Me.family_event_Filter.MaxLength = 10
        Me.family_event_Filter.Name = "family_event_Filter"
        Me.family_event_Filter.Size = New System.Drawing.Size(119, 20)
        Me.family_event_Filter.TabIndex = 47
        Me.family_event_Filter.Visible = False
        '
        'event_label
        '
        Me.event_label.AutoSize = True
        Me.event_label.Enabled = False
        Me.event_label.Location = New System.Drawing.Point(411, 3)
        Me.event_label.Name = "event_label"
        Me.event_label.Size = New System.Drawing.Size(182, 13)
        Me.event_label.TabIndex = 46
        Me.event_label.Text = "Click on a cell to add/edit information"
        '
        'Btn_Family_event_new
        '
        Me.Btn_Family_event_new.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Family_event_new.Image = CType(resources.GetObject("Btn_Family_event_new.Image"), System.Drawing.Image)
        Me.Btn_Family_event_new.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Family_event_new.Location = New System.Drawing.Point(55, 20)
        Me.Btn_Family_event_new.Name = "Btn_Family_event_new"
        Me.Btn_Family_event_new.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Family_event_new.TabIndex = 160
        Me.Btn_Family_event_new.Text = "New"
        Me.Btn_Family_event_new.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Family_event_new.UseVisualStyleBackColor = True
        '
        'Btn_Family_event_delete
        '
        Me.Btn_Family_event_delete.Enabled = False
        Me.Btn_Family_event_delete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Family_event_delete.Image = CType(resources.GetObject("Btn_Family_event_delete.Image"), System.Drawing.Image)
        Me.Btn_Family_event_delete.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Family_event_delete.Location = New System.Drawing.Point(55, 167)
        Me.Btn_Family_event_delete.Name = "Btn_Family_event_delete"
        Me.Btn_Family_event_delete.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Family_event_delete.TabIndex = 163
        Me.Btn_Family_event_delete.Text = "Delete"
        Me.Btn_Family_event_delete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Family_event_delete.UseVisualStyleBackColor = True
        '
        'Btn_Family_event_down
        '
        Me.Btn_Family_event_down.Enabled = False
        Me.Btn_Family_event_down.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Family_event_down.Image = CType(resources.GetObject("Btn_Family_event_down.Image"), System.Drawing.Image)
        Me.Btn_Family_event_down.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Family_event_down.Location = New System.Drawing.Point(55, 118)
        Me.Btn_Family_event_down.Name = "Btn_Family_event_down"
        Me.Btn_Family_event_down.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Family_event_down.TabIndex = 162
        Me.Btn_Family_event_down.Text = "Down"
        Me.Btn_Family_event_down.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Family_event_down.UseVisualStyleBackColor = True
        '
        'Btn_Family_event_up
        '
        Me.Btn_Family_event_up.Enabled = False
        Me.Btn_Family_event_up.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Family_event_up.Image = CType(resources.GetObject("Btn_Family_event_up.Image"), System.Drawing.Image)
        Me.Btn_Family_event_up.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Family_event_up.Location = New System.Drawing.Point(55, 69)
        Me.Btn_Family_event_up.Name = "Btn_Family_event_up"
        Me.Btn_Family_event_up.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Family_event_up.TabIndex = 161
        Me.Btn_Family_event_up.Text = "Up"
        Me.Btn_Family_event_up.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Family_event_up.UseVisualStyleBackColor = True
        '
        'TabPage16
        '
        Me.TabPage16.Controls.Add(Me.Family_date_Panel)
        Me.TabPage16.Location = New System.Drawing.Point(4, 47)
        Me.TabPage16.Name = "TabPage16"
        Me.TabPage16.Size = New System.Drawing.Size(791, 521)
        Me.TabPage16.TabIndex = 14
        Me.TabPage16.Text = "Family Dates"
        Me.TabPage16.UseVisualStyleBackColor = True
        '
        'Family_date_Panel
        '
        Me.Family_date_Panel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Family_date_Panel.Controls.Add(Me.btn_family_date_members)
        Me.Family_date_Panel.Controls.Add(Me.Label49)
        Me.Family_date_Panel.Controls.Add(Me.family_date_label)
        Me.Family_date_Panel.Controls.Add(Me.Family_Date_Filter)
        Me.Family_date_Panel.Controls.Add(Me.Family_date_list)
        Me.Family_date_Panel.Controls.Add(Me.Label51)
        Me.Family_date_Panel.Controls.Add(Me.Btn_family_date_add)
        Me.Family_date_Panel.Controls.Add(Me.Btn_family_date_delete)
        Me.Family_date_Panel.Controls.Add(Me.Available_family_date_list)
        Me.Family_date_Panel.Location = New System.Drawing.Point(0, 0)
        Me.Family_date_Panel.Name = "Family_date_Panel"
        Me.Family_date_Panel.Size = New System.Drawing.Size(783, 523)
        Me.Family_date_Panel.TabIndex = 39
        '
        'btn_family_date_members
        '
        Me.btn_family_date_members.Enabled = False
        Me.btn_family_date_members.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_family_date_members.Image = CType(resources.GetObject("btn_family_date_members.Image"), System.Drawing.Image)
        Me.btn_family_date_members.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_family_date_members.Location = New System.Drawing.Point(516, 69)
        Me.btn_family_date_members.Name = "btn_family_date_members"
        Me.btn_family_date_members.Size = New System.Drawing.Size(110, 43)
        Me.btn_family_date_members.TabIndex = 167
        Me.btn_family_date_members.Text = "Members"
        Me.btn_family_date_members.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_family_date_members.UseVisualStyleBackColor = True
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(172, 205)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(141, 16)
        Me.Label49.TabIndex = 40
        Me.Label49.Text = "Current Family Dates..."
        '
        'family_date_label
        '
        Me.family_date_label.AutoSize = True
        Me.family_date_label.Enabled = False
        Me.family_date_label.Location = New System.Drawing.Point(484, 208)
        Me.family_date_label.Name = "family_date_label"
        Me.family_date_label.Size = New System.Drawing.Size(172, 13)
        Me.family_date_label.TabIndex = 37
        Me.family_date_label.Text = "Click on the Date cell for edit mode"
        '
        'Family_Date_Filter
        '
        Me.Family_Date_Filter.Location = New System.Drawing.Point(34, 134)
        Me.Family_Date_Filter.MaxLength = 10
        Me.Family_Date_Filter.Name = "Family_Date_Filter"
        Me.Family_Date_Filter.Size = New System.Drawing.Size(119, 20)
        Me.Family_Date_Filter.TabIndex = 36
        Me.Family_Date_Filter.Visible = False
        '
        'Family_date_list
        '
        Me.Family_date_list.AllowUserToAddRows = False
        Me.Family_date_list.AllowUserToDeleteRows = False
        Me.Family_date_list.AllowUserToResizeColumns = False
        Me.Family_date_list.AllowUserToResizeRows = False
        Me.Family_date_list.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Family_date_list.BorderStyle = System.Windows.Forms.BorderStyle.None
    End Sub
End Class
