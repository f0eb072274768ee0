Partial Class Editor
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Editor))
        Me.Portrait_down.Size = New System.Drawing.Size(76, 34)
        Me.Portrait_down.TabIndex = 18
        Me.Portrait_down.Text = "Down"
        Me.Portrait_down.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Portrait_down.UseVisualStyleBackColor = True
        '
        'Portrait_up
        '
        Me.Portrait_up.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Portrait_up.Image = CType(resources.GetObject("Portrait_up.Image"), System.Drawing.Image)
        Me.Portrait_up.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Portrait_up.Location = New System.Drawing.Point(14, 2)
        Me.Portrait_up.Margin = New System.Windows.Forms.Padding(4)
        Me.Portrait_up.Name = "Portrait_up"
        Me.Portrait_up.Size = New System.Drawing.Size(76, 34)
        Me.Portrait_up.TabIndex = 17
        Me.Portrait_up.Text = "Up"
        Me.Portrait_up.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Portrait_up.UseVisualStyleBackColor = True
        '
        'portrait_name_label
        '
        Me.portrait_name_label.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.portrait_name_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.portrait_name_label.Location = New System.Drawing.Point(301, 473)
        Me.portrait_name_label.Name = "portrait_name_label"
        Me.portrait_name_label.Size = New System.Drawing.Size(277, 15)
        Me.portrait_name_label.TabIndex = 158
        '
        'Details_Tab
        '
        Me.Details_Tab.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Details_Tab.Controls.Add(Me.Tab_Portrait)
        Me.Details_Tab.Controls.Add(Me.Tab_FileMemo)
        Me.Details_Tab.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Details_Tab.ImageList = Me.ImageList3
        Me.Details_Tab.ItemSize = New System.Drawing.Size(130, 30)
        Me.Details_Tab.Location = New System.Drawing.Point(299, 3)
        Me.Details_Tab.Name = "Details_Tab"
        Me.Details_Tab.SelectedIndex = 0
        Me.Details_Tab.Size = New System.Drawing.Size(483, 431)
        Me.Details_Tab.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.Details_Tab.TabIndex = 153
        '
        'Tab_Portrait
        '
        Me.Tab_Portrait.BackColor = System.Drawing.SystemColors.Control
        Me.Tab_Portrait.Controls.Add(Me.Load_File_events)
        Me.Tab_Portrait.Controls.Add(Me.Label69)
        Me.Tab_Portrait.Controls.Add(Me.Label71)
        Me.Tab_Portrait.Controls.Add(Me.Family_Portrait)
        Me.Tab_Portrait.ImageIndex = 0
        Me.Tab_Portrait.Location = New System.Drawing.Point(4, 34)
        Me.Tab_Portrait.Name = "Tab_Portrait"
        Me.Tab_Portrait.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Portrait.Size = New System.Drawing.Size(475, 393)
        Me.Tab_Portrait.TabIndex = 0
        Me.Tab_Portrait.Text = "Family Portrait"
        '
        'Load_File_events
        '
        Me.Load_File_events.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Load_File_events.Location = New System.Drawing.Point(26, 22)
        Me.Load_File_events.Name = "Load_File_events"
        Me.Load_File_events.Size = New System.Drawing.Size(274, 23)
        Me.Load_File_events.TabIndex = 151
        Me.Load_File_events.Text = "Click here for Loading a family file"
        Me.Load_File_events.Visible = False
        '
        'Label69
        '
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.Location = New System.Drawing.Point(26, 61)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(274, 23)
        Me.Label69.TabIndex = 161
        Me.Label69.Text = "Click here for Saving a family file"
        Me.Label69.Visible = False
        '
        'Label71
        '
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.Location = New System.Drawing.Point(26, 95)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(274, 23)
        Me.Label71.TabIndex = 165
        Me.Label71.Text = "Click here for Transfer"
        Me.Label71.Visible = False
        '
        'Family_Portrait
        '
        Me.Family_Portrait.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Family_Portrait.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Family_Portrait.Location = New System.Drawing.Point(0, 0)
        Me.Family_Portrait.Name = "Family_Portrait"
        Me.Family_Portrait.Size = New System.Drawing.Size(475, 393)
        Me.Family_Portrait.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Family_Portrait.TabIndex = 86
        Me.Family_Portrait.TabStop = False
        '
        'Tab_FileMemo
        '
        Me.Tab_FileMemo.BackColor = System.Drawing.SystemColors.Control
        Me.Tab_FileMemo.Controls.Add(Me.Memo_Opening)
        Me.Tab_FileMemo.Controls.Add(Me.File_Memo)
        Me.Tab_FileMemo.ImageIndex = 2
        Me.Tab_FileMemo.Location = New System.Drawing.Point(4, 34)
        Me.Tab_FileMemo.Name = "Tab_FileMemo"
        Me.Tab_FileMemo.Size = New System.Drawing.Size(475, 393)
        Me.Tab_FileMemo.TabIndex = 3
        Me.Tab_FileMemo.Text = "File Memo"
        '
        'Memo_Opening
        '
        Me.Memo_Opening.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Memo_Opening.AutoSize = True
        Me.Memo_Opening.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Memo_Opening.Enabled = False
        Me.Memo_Opening.Location = New System.Drawing.Point(268, 370)
        Me.Memo_Opening.Name = "Memo_Opening"
        Me.Memo_Opening.Size = New System.Drawing.Size(204, 20)
        Me.Memo_Opening.TabIndex = 21
        Me.Memo_Opening.Text = "Display Memo on opening file"
        Me.Memo_Opening.UseVisualStyleBackColor = True
        '
        'File_Memo
        '
        Me.File_Memo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.File_Memo.Location = New System.Drawing.Point(0, 3)
        Me.File_Memo.MaxLength = 5000
        Me.File_Memo.Multiline = True
        Me.File_Memo.Name = "File_Memo"
        Me.File_Memo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.File_Memo.Size = New System.Drawing.Size(472, 364)
        Me.File_Memo.TabIndex = 0
        '
        'ImageList3
        '
        Me.ImageList3.ImageStream = CType(resources.GetObject("ImageList3.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList3.TransparentColor = System.Drawing.Color.Transparent
        '
        'btn_Play_audio_Note
        '
        Me.btn_Play_audio_Note.Enabled = False
        Me.btn_Play_audio_Note.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Play_audio_Note.Image = CType(resources.GetObject("btn_Play_audio_Note.Image"), System.Drawing.Image)
        Me.btn_Play_audio_Note.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Play_audio_Note.Location = New System.Drawing.Point(149, 376)
        Me.btn_Play_audio_Note.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_Play_audio_Note.Name = "btn_Play_audio_Note"
        Me.btn_Play_audio_Note.Size = New System.Drawing.Size(115, 43)
        Me.btn_Play_audio_Note.TabIndex = 16
        Me.btn_Play_audio_Note.Text = "Play Audio"
        Me.btn_Play_audio_Note.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Play_audio_Note.UseVisualStyleBackColor = True
        '
        'Btn_Family_Edit
        '
        Me.Btn_Family_Edit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Family_Edit.Image = CType(resources.GetObject("Btn_Family_Edit.Image"), System.Drawing.Image)
        Me.Btn_Family_Edit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Family_Edit.Location = New System.Drawing.Point(213, 97)
        Me.Btn_Family_Edit.Margin = New System.Windows.Forms.Padding(4)
        Me.Btn_Family_Edit.Name = "Btn_Family_Edit"
        Me.Btn_Family_Edit.Size = New System.Drawing.Size(76, 34)
        Me.Btn_Family_Edit.TabIndex = 8
        Me.Btn_Family_Edit.Text = "Edit"
        Me.Btn_Family_Edit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Family_Edit.UseVisualStyleBackColor = True
        '
        'Btn_Family_Add
        '
        Me.Btn_Family_Add.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Family_Add.Image = CType(resources.GetObject("Btn_Family_Add.Image"), System.Drawing.Image)
        Me.Btn_Family_Add.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Family_Add.Location = New System.Drawing.Point(213, 55)
        Me.Btn_Family_Add.Name = "Btn_Family_Add"
        Me.Btn_Family_Add.Size = New System.Drawing.Size(76, 35)
        Me.Btn_Family_Add.TabIndex = 7
        Me.Btn_Family_Add.Text = "Add"
        Me.Btn_Family_Add.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Family_Add.UseVisualStyleBackColor = True
        '
        'Btn_Family_Audio_Note
        '
        Me.Btn_Family_Audio_Note.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Family_Audio_Note.Image = CType(resources.GetObject("Btn_Family_Audio_Note.Image"), System.Drawing.Image)
        Me.Btn_Family_Audio_Note.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Family_Audio_Note.Location = New System.Drawing.Point(26, 376)
        Me.Btn_Family_Audio_Note.Margin = New System.Windows.Forms.Padding(4)
        Me.Btn_Family_Audio_Note.Name = "Btn_Family_Audio_Note"
        Me.Btn_Family_Audio_Note.Size = New System.Drawing.Size(115, 43)
        Me.Btn_Family_Audio_Note.TabIndex = 15
        Me.Btn_Family_Audio_Note.Text = "Add Audio"
        Me.Btn_Family_Audio_Note.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Family_Audio_Note.UseVisualStyleBackColor = True
        '
        'Btn_Family_Delete
        '
        Me.Btn_Family_Delete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Family_Delete.Image = CType(resources.GetObject("Btn_Family_Delete.Image"), System.Drawing.Image)
        Me.Btn_Family_Delete.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Family_Delete.Location = New System.Drawing.Point(213, 138)
        Me.Btn_Family_Delete.Name = "Btn_Family_Delete"
        Me.Btn_Family_Delete.Size = New System.Drawing.Size(76, 35)
        Me.Btn_Family_Delete.TabIndex = 9
        Me.Btn_Family_Delete.Text = "Delete"
        Me.Btn_Family_Delete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Family_Delete.UseVisualStyleBackColor = True
        '
        'Btn_Family_down
        '
        Me.Btn_Family_down.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Family_down.Image = CType(resources.GetObject("Btn_Family_down.Image"), System.Drawing.Image)
        Me.Btn_Family_down.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Family_down.Location = New System.Drawing.Point(213, 220)
        Me.Btn_Family_down.Name = "Btn_Family_down"
        Me.Btn_Family_down.Size = New System.Drawing.Size(76, 35)
        Me.Btn_Family_down.TabIndex = 11
        Me.Btn_Family_down.Text = "Down"
        Me.Btn_Family_down.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Family_down.UseVisualStyleBackColor = True
        '
        'Btn_Family_up
        '
        Me.Btn_Family_up.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Family_up.Image = CType(resources.GetObject("Btn_Family_up.Image"), System.Drawing.Image)
        Me.Btn_Family_up.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Family_up.Location = New System.Drawing.Point(213, 179)
        Me.Btn_Family_up.Name = "Btn_Family_up"
        Me.Btn_Family_up.Size = New System.Drawing.Size(76, 35)
        Me.Btn_Family_up.TabIndex = 10
        Me.Btn_Family_up.Text = "Up"
        Me.Btn_Family_up.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Family_up.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(2, 146)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(38, 16)
        Me.Label7.TabIndex = 84
        Me.Label7.Text = "Child"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(3, 84)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(38, 16)
        Me.Label6.TabIndex = 83
        Me.Label6.Text = "Adult"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(2, 36)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(108, 16)
        Me.Label5.TabIndex = 82
        Me.Label5.Text = "New Name Entry"
        '
        'Enter_Name
        '
        Me.Enter_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Enter_Name.Location = New System.Drawing.Point(3, 55)
        Me.Enter_Name.MaxLength = 30
        Me.Enter_Name.Name = "Enter_Name"
        Me.Enter_Name.Size = New System.Drawing.Size(195, 22)
        Me.Enter_Name.TabIndex = 4
        '
        'Child_list
        '
        Me.Child_list.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Child_list.FormattingEnabled = True
        Me.Child_list.ItemHeight = 16
        Me.Child_list.Location = New System.Drawing.Point(3, 164)
        Me.Child_list.Name = "Child_list"
        Me.Child_list.Size = New System.Drawing.Size(195, 132)
        Me.Child_list.TabIndex = 6
        '
        'Adult_list
        '
        Me.Adult_list.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Adult_list.FormattingEnabled = True
        Me.Adult_list.ItemHeight = 16
        Me.Adult_list.Location = New System.Drawing.Point(3, 102)
        Me.Adult_list.Name = "Adult_list"
        Me.Adult_list.Size = New System.Drawing.Size(195, 36)
        Me.Adult_list.TabIndex = 5
        '
        'Portrait_listbox
        '
        Me.Portrait_listbox.FormattingEnabled = True
        Me.Portrait_listbox.Location = New System.Drawing.Point(224, 445)
        Me.Portrait_listbox.Name = "Portrait_listbox"
        Me.Portrait_listbox.Size = New System.Drawing.Size(56, 56)
        Me.Portrait_listbox.TabIndex = 156
        Me.Portrait_listbox.Visible = False
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Detail_panel)
        Me.TabPage2.Location = New System.Drawing.Point(4, 47)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(791, 521)
        Me.TabPage2.TabIndex = 0
        Me.TabPage2.Text = "Details"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Detail_panel
        '
        Me.Detail_panel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Detail_panel.Controls.Add(Me.Label42)
        Me.Detail_panel.Controls.Add(Me.Cloud_pin_label)
        Me.Detail_panel.Controls.Add(Me.GroupBox6)
        Me.Detail_panel.Controls.Add(Me.Financer_cover)
        Me.Detail_panel.Controls.Add(Me.BirthDate_cover)
        Me.Detail_panel.Controls.Add(Me.Label68)
        Me.Detail_panel.Controls.Add(Me.School_year)
        Me.Detail_panel.Controls.Add(Me.Btn_View)
        Me.Detail_panel.Controls.Add(Me.Btn_test)
        Me.Detail_panel.Controls.Add(Me.btn_Select)
        Me.Detail_panel.Controls.Add(Me.btn_Occupation_build)
        Me.Detail_panel.Controls.Add(Me.Label41)
        Me.Detail_panel.Controls.Add(Me.Hidden_Business_email)
        Me.Detail_panel.Controls.Add(Me.Hidden_business_fax)
        Me.Detail_panel.Controls.Add(Me.Hidden_Business_phone)
        Me.Detail_panel.Controls.Add(Me.Hidden_personal_email)
        Me.Detail_panel.Controls.Add(Me.Hidden_personal_mobile)
        Me.Detail_panel.Controls.Add(Me.Hidden_other_surname)
        Me.Detail_panel.Controls.Add(Me.Hidden_Birthdate)
        Me.Detail_panel.Controls.Add(Me.Hidden_Middle_name)
        Me.Detail_panel.Controls.Add(Me.Hidden_preferred_name)
        Me.Detail_panel.Controls.Add(Me.Hidden_Title)
        Me.Detail_panel.Controls.Add(Me.Hidden_occupation)
        Me.Detail_panel.Controls.Add(Me.Birth_Age)
        Me.Detail_panel.Controls.Add(Me.Label40)
        Me.Detail_panel.Controls.Add(Me.Label43)
        Me.Detail_panel.Controls.Add(Me.Label44)
        Me.Detail_panel.Controls.Add(Me.Label35)
        Me.Detail_panel.Controls.Add(Me.Label36)
        Me.Detail_panel.Controls.Add(Me.Label37)
        Me.Detail_panel.Controls.Add(Me.Label38)
        Me.Detail_panel.Controls.Add(Me.Label39)
        Me.Detail_panel.Controls.Add(Me.Label34)
        Me.Detail_panel.Controls.Add(Me.Middle_Name)
        Me.Detail_panel.Controls.Add(Me.Pin)
        Me.Detail_panel.Controls.Add(Me.Business_Email)
        Me.Detail_panel.Controls.Add(Me.Business_Fax)
        Me.Detail_panel.Controls.Add(Me.Business_phone)
        Me.Detail_panel.Controls.Add(Me.Personal_Email)
        Me.Detail_panel.Controls.Add(Me.Mobile_Phone)
        Me.Detail_panel.Controls.Add(Me.Other_Surname)
        Me.Detail_panel.Controls.Add(Me.BirthDate)
        Me.Detail_panel.Controls.Add(Me.Occupation)
        Me.Detail_panel.Controls.Add(Me.Label33)
        Me.Detail_panel.Controls.Add(Me.Title)
        Me.Detail_panel.Controls.Add(Me.Label32)
        Me.Detail_panel.Controls.Add(Me.Preffered_Name)
        Me.Detail_panel.Controls.Add(Me.Gender_label)
        Me.Detail_panel.Controls.Add(Me.Gender)
        Me.Detail_panel.Controls.Add(Me.Individual_Condition)
        Me.Detail_panel.Controls.Add(Me.Label4)
        Me.Detail_panel.Location = New System.Drawing.Point(0, 0)
        Me.Detail_panel.Name = "Detail_panel"
        Me.Detail_panel.Size = New System.Drawing.Size(783, 569)
        Me.Detail_panel.TabIndex = 127
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(161, 455)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(96, 16)
        Me.Label42.TabIndex = 153
        Me.Label42.Text = "Financial P.I.N."
        '
        'Cloud_pin_label
        '
        Me.Cloud_pin_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cloud_pin_label.ForeColor = System.Drawing.Color.Navy
        Me.Cloud_pin_label.Location = New System.Drawing.Point(9, 434)
        Me.Cloud_pin_label.Name = "Cloud_pin_label"
        Me.Cloud_pin_label.Size = New System.Drawing.Size(133, 55)
        Me.Cloud_pin_label.TabIndex = 175
        Me.Cloud_pin_label.Text = "P.I.N's are created at the Church Office, not in Cloud mode"
        Me.Cloud_pin_label.Visible = False
        '
        'GroupBox6
        '
        Me.GroupBox6.Location = New System.Drawing.Point(64, 425)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(663, 3)
        Me.GroupBox6.TabIndex = 177
        Me.GroupBox6.TabStop = False
        '
        'Financer_cover
        '
        Me.Financer_cover.Controls.Add(Me.Label74)
        Me.Financer_cover.Location = New System.Drawing.Point(259, 447)
        Me.Financer_cover.Name = "Financer_cover"
        Me.Financer_cover.Size = New System.Drawing.Size(403, 44)
        Me.Financer_cover.TabIndex = 176
        Me.Financer_cover.Visible = False
        '
        'Label74
        '
        Me.Label74.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.ForeColor = System.Drawing.Color.Navy
        Me.Label74.Location = New System.Drawing.Point(-1, 8)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(354, 21)
        Me.Label74.TabIndex = 175
        Me.Label74.Text = "Security access denies you access to Financial P.I.N"
        '
        'BirthDate_cover
        '
        Me.BirthDate_cover.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BirthDate_cover.ForeColor = System.Drawing.Color.Navy
        Me.BirthDate_cover.Location = New System.Drawing.Point(263, 215)
        Me.BirthDate_cover.Name = "BirthDate_cover"
        Me.BirthDate_cover.Size = New System.Drawing.Size(391, 23)
        Me.BirthDate_cover.TabIndex = 174
        Me.BirthDate_cover.Text = "Security access denies you access to birth date"
        Me.BirthDate_cover.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BirthDate_cover.Visible = False
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.Location = New System.Drawing.Point(175, 245)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(82, 16)
        Me.Label68.TabIndex = 173
        Me.Label68.Text = "School Year"
        '
        'School_year
        '
        Me.School_year.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.School_year.Location = New System.Drawing.Point(263, 242)
        Me.School_year.MaxLength = 4
        Me.School_year.Name = "School_year"
        Me.School_year.Size = New System.Drawing.Size(94, 22)
        Me.School_year.TabIndex = 40
        '
        'Btn_View
        '
        Me.Btn_View.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_View.Image = CType(resources.GetObject("Btn_View.Image"), System.Drawing.Image)
        Me.Btn_View.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_View.Location = New System.Drawing.Point(527, 451)
        Me.Btn_View.Name = "Btn_View"
        Me.Btn_View.Size = New System.Drawing.Size(76, 35)
        Me.Btn_View.TabIndex = 54
        Me.Btn_View.Text = "View"
        Me.Btn_View.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_View.UseVisualStyleBackColor = True
        '
        'Btn_test
        '
        Me.Btn_test.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_test.Image = CType(resources.GetObject("Btn_test.Image"), System.Drawing.Image)
        Me.Btn_test.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_test.Location = New System.Drawing.Point(445, 451)
        Me.Btn_test.Name = "Btn_test"
        Me.Btn_test.Size = New System.Drawing.Size(76, 35)
        Me.Btn_test.TabIndex = 53
        Me.Btn_test.Text = "Test"
        Me.Btn_test.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_test.UseVisualStyleBackColor = True
        '
        'btn_Select
        '
        Me.btn_Select.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Select.Image = CType(resources.GetObject("btn_Select.Image"), System.Drawing.Image)
        Me.btn_Select.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Select.Location = New System.Drawing.Point(363, 451)
        Me.btn_Select.Name = "btn_Select"
        Me.btn_Select.Size = New System.Drawing.Size(76, 35)
        Me.btn_Select.TabIndex = 52
        Me.btn_Select.Text = "Auto"
        Me.btn_Select.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Select.UseVisualStyleBackColor = True
        '
        'btn_Occupation_build
        '
        Me.btn_Occupation_build.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Occupation_build.Location = New System.Drawing.Point(514, 71)
        Me.btn_Occupation_build.Name = "btn_Occupation_build"
        Me.btn_Occupation_build.Size = New System.Drawing.Size(31, 24)
        Me.btn_Occupation_build.TabIndex = 30
        Me.btn_Occupation_build.Text = "- - -"
        Me.btn_Occupation_build.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn_Occupation_build.UseVisualStyleBackColor = True
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(602, 53)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(52, 16)
        Me.Label41.TabIndex = 167
        Me.Label41.Text = "Hidden"
        '
        'Hidden_Business_email
        '
        Me.Hidden_Business_email.AutoSize = True
        Me.Hidden_Business_email.Location = New System.Drawing.Point(619, 387)
        Me.Hidden_Business_email.Name = "Hidden_Business_email"
        Me.Hidden_Business_email.Size = New System.Drawing.Size(15, 14)
        Me.Hidden_Business_email.TabIndex = 50
        Me.Hidden_Business_email.UseVisualStyleBackColor = True
        '
        'Hidden_business_fax
        '
        Me.Hidden_business_fax.AutoSize = True
        Me.Hidden_business_fax.Location = New System.Drawing.Point(619, 359)
        Me.Hidden_business_fax.Name = "Hidden_business_fax"
        Me.Hidden_business_fax.Size = New System.Drawing.Size(15, 14)
        Me.Hidden_business_fax.TabIndex = 48
        Me.Hidden_business_fax.UseVisualStyleBackColor = True
        '
        'Hidden_Business_phone
        '
        Me.Hidden_Business_phone.AutoSize = True
        Me.Hidden_Business_phone.Location = New System.Drawing.Point(619, 331)
        Me.Hidden_Business_phone.Name = "Hidden_Business_phone"
        Me.Hidden_Business_phone.Size = New System.Drawing.Size(15, 14)
        Me.Hidden_Business_phone.TabIndex = 46
        Me.Hidden_Business_phone.UseVisualStyleBackColor = True
        '
        'Hidden_personal_email
        '
        Me.Hidden_personal_email.AutoSize = True
        Me.Hidden_personal_email.Location = New System.Drawing.Point(619, 304)
        Me.Hidden_personal_email.Name = "Hidden_personal_email"
        Me.Hidden_personal_email.Size = New System.Drawing.Size(15, 14)
        Me.Hidden_personal_email.TabIndex = 44
        Me.Hidden_personal_email.UseVisualStyleBackColor = True
        '
        'Hidden_personal_mobile
        '
        Me.Hidden_personal_mobile.AutoSize = True
        Me.Hidden_personal_mobile.Location = New System.Drawing.Point(619, 275)
        Me.Hidden_personal_mobile.Name = "Hidden_personal_mobile"
        Me.Hidden_personal_mobile.Size = New System.Drawing.Size(15, 14)
        Me.Hidden_personal_mobile.TabIndex = 42
        Me.Hidden_personal_mobile.UseVisualStyleBackColor = True
        '
        'Hidden_other_surname
        '
        Me.Hidden_other_surname.AutoSize = True
        Me.Hidden_other_surname.Location = New System.Drawing.Point(619, 192)
        Me.Hidden_other_surname.Name = "Hidden_other_surname"
        Me.Hidden_other_surname.Size = New System.Drawing.Size(15, 14)
        Me.Hidden_other_surname.TabIndex = 38
        Me.Hidden_other_surname.UseVisualStyleBackColor = True
        '
        'Hidden_Birthdate
        '
        Me.Hidden_Birthdate.AutoSize = True
        Me.Hidden_Birthdate.Location = New System.Drawing.Point(619, 221)
        Me.Hidden_Birthdate.Name = "Hidden_Birthdate"
        Me.Hidden_Birthdate.Size = New System.Drawing.Size(15, 14)
        Me.Hidden_Birthdate.TabIndex = 142
        Me.Hidden_Birthdate.UseVisualStyleBackColor = True
        '
        'Hidden_Middle_name
        '
        Me.Hidden_Middle_name.AutoSize = True
        Me.Hidden_Middle_name.Location = New System.Drawing.Point(619, 164)
        Me.Hidden_Middle_name.Name = "Hidden_Middle_name"
        Me.Hidden_Middle_name.Size = New System.Drawing.Size(15, 14)
        Me.Hidden_Middle_name.TabIndex = 36
        Me.Hidden_Middle_name.UseVisualStyleBackColor = True
        '
        'Hidden_preferred_name
        '
        Me.Hidden_preferred_name.AutoSize = True
        Me.Hidden_preferred_name.Location = New System.Drawing.Point(619, 136)
        Me.Hidden_preferred_name.Name = "Hidden_preferred_name"
        Me.Hidden_preferred_name.Size = New System.Drawing.Size(15, 14)
        Me.Hidden_preferred_name.TabIndex = 34
        Me.Hidden_preferred_name.UseVisualStyleBackColor = True
        '
        'Hidden_Title
        '
        Me.Hidden_Title.AutoSize = True
        Me.Hidden_Title.Location = New System.Drawing.Point(619, 106)
        Me.Hidden_Title.Name = "Hidden_Title"
        Me.Hidden_Title.Size = New System.Drawing.Size(15, 14)
        Me.Hidden_Title.TabIndex = 134
        Me.Hidden_Title.UseVisualStyleBackColor = True
        '
        'Hidden_occupation
        '
        Me.Hidden_occupation.AutoSize = True
        Me.Hidden_occupation.Location = New System.Drawing.Point(619, 76)
        Me.Hidden_occupation.Name = "Hidden_occupation"
        Me.Hidden_occupation.Size = New System.Drawing.Size(15, 14)
        Me.Hidden_occupation.TabIndex = 31
        Me.Hidden_occupation.UseVisualStyleBackColor = True
        '
        'Birth_Age
        '
        Me.Birth_Age.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Birth_Age.Location = New System.Drawing.Point(360, 218)
        Me.Birth_Age.Name = "Birth_Age"
        Me.Birth_Age.Size = New System.Drawing.Size(130, 16)
        Me.Birth_Age.TabIndex = 155
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(168, 162)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(89, 16)
        Me.Label40.TabIndex = 154
        Me.Label40.Text = "Middle Name"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(157, 385)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(100, 16)
        Me.Label43.TabIndex = 152
        Me.Label43.Text = "Business Email"
        '
        'Label44
        '
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(99, 357)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(158, 16)
        Me.Label44.TabIndex = 151
        Me.Label44.Text = "Business Fax"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(152, 329)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(105, 16)
        Me.Label35.TabIndex = 150
        Me.Label35.Text = "Business Phone"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(158, 301)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(99, 16)
        Me.Label36.TabIndex = 149
        Me.Label36.Text = "Personal Email"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(166, 273)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(91, 16)
        Me.Label37.TabIndex = 148
        Me.Label37.Text = "Mobile Phone"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(161, 190)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(97, 16)
        Me.Label38.TabIndex = 147
        Me.Label38.Text = "Other Surname"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(191, 218)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(66, 16)
        Me.Label39.TabIndex = 146
        Me.Label39.Text = "Birth Date"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(115, 134)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(142, 16)
        Me.Label34.TabIndex = 145
        Me.Label34.Text = "Preferred Given Name"
        '
        'Middle_Name
        '
        Me.Middle_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Middle_Name.Location = New System.Drawing.Point(263, 159)
        Me.Middle_Name.MaxLength = 30
        Me.Middle_Name.Name = "Middle_Name"
        Me.Middle_Name.Size = New System.Drawing.Size(340, 22)
        Me.Middle_Name.TabIndex = 35
        '
        'Pin
        '
        Me.Pin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pin.Location = New System.Drawing.Point(263, 452)
        Me.Pin.MaxLength = 9
        Me.Pin.Name = "Pin"
        Me.Pin.Size = New System.Drawing.Size(94, 22)
        Me.Pin.TabIndex = 51
        '
        'Business_Email
        '
        Me.Business_Email.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Business_Email.Location = New System.Drawing.Point(263, 382)
        Me.Business_Email.MaxLength = 80
        Me.Business_Email.Name = "Business_Email"
        Me.Business_Email.Size = New System.Drawing.Size(340, 22)
        Me.Business_Email.TabIndex = 49
        '
        'Business_Fax
        '
        Me.Business_Fax.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Business_Fax.Location = New System.Drawing.Point(263, 354)
        Me.Business_Fax.MaxLength = 20
        Me.Business_Fax.Name = "Business_Fax"
        Me.Business_Fax.Size = New System.Drawing.Size(340, 22)
        Me.Business_Fax.TabIndex = 47
        '
        'Business_phone
        '
        Me.Business_phone.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Business_phone.Location = New System.Drawing.Point(263, 326)
        Me.Business_phone.MaxLength = 20
        Me.Business_phone.Name = "Business_phone"
        Me.Business_phone.Size = New System.Drawing.Size(340, 22)
        Me.Business_phone.TabIndex = 45
        '
        'Personal_Email
        '
        Me.Personal_Email.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Personal_Email.Location = New System.Drawing.Point(263, 298)
        Me.Personal_Email.MaxLength = 80
        Me.Personal_Email.Name = "Personal_Email"
        Me.Personal_Email.Size = New System.Drawing.Size(340, 22)
        Me.Personal_Email.TabIndex = 43
        '
        'Mobile_Phone
        '
        Me.Mobile_Phone.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mobile_Phone.Location = New System.Drawing.Point(263, 270)
        Me.Mobile_Phone.MaxLength = 20
        Me.Mobile_Phone.Name = "Mobile_Phone"
        Me.Mobile_Phone.Size = New System.Drawing.Size(340, 22)
        Me.Mobile_Phone.TabIndex = 41
        '
        'Other_Surname
        '
        Me.Other_Surname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Other_Surname.Location = New System.Drawing.Point(263, 187)
        Me.Other_Surname.MaxLength = 30
        Me.Other_Surname.Name = "Other_Surname"
        Me.Other_Surname.Size = New System.Drawing.Size(340, 22)
        Me.Other_Surname.TabIndex = 37
        '
        'BirthDate
        '
        Me.BirthDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BirthDate.Location = New System.Drawing.Point(263, 215)
        Me.BirthDate.MaxLength = 10
        Me.BirthDate.Name = "BirthDate"
        Me.BirthDate.Size = New System.Drawing.Size(94, 22)
        Me.BirthDate.TabIndex = 39
        '
        'Occupation
        '
        Me.Occupation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Occupation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Occupation.FormattingEnabled = True
        Me.Occupation.Location = New System.Drawing.Point(263, 71)
        Me.Occupation.Name = "Occupation"
        Me.Occupation.Size = New System.Drawing.Size(245, 24)
        Me.Occupation.TabIndex = 29
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(223, 106)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(34, 16)
        Me.Label33.TabIndex = 134
        Me.Label33.Text = "Title"
        '
        'Title
        '
        Me.Title.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Title.FormattingEnabled = True
        Me.Title.Location = New System.Drawing.Point(263, 101)
        Me.Title.MaxLength = 20
        Me.Title.Name = "Title"
        Me.Title.Size = New System.Drawing.Size(245, 24)
        Me.Title.TabIndex = 32
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(181, 76)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(76, 16)
        Me.Label32.TabIndex = 132
        Me.Label32.Text = "Occupation"
        '
        'Preffered_Name
        '
        Me.Preffered_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Preffered_Name.Location = New System.Drawing.Point(263, 131)
        Me.Preffered_Name.MaxLength = 30
        Me.Preffered_Name.Name = "Preffered_Name"
        Me.Preffered_Name.Size = New System.Drawing.Size(340, 22)
        Me.Preffered_Name.TabIndex = 33
        '
        'Gender_label
        '
        Me.Gender_label.AutoSize = True
        Me.Gender_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Gender_label.Location = New System.Drawing.Point(204, 46)
        Me.Gender_label.Name = "Gender_label"
        Me.Gender_label.Size = New System.Drawing.Size(53, 16)
        Me.Gender_label.TabIndex = 130
        Me.Gender_label.Text = "Gender"
        '
        'Gender
        '
        Me.Gender.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Gender.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Gender.FormattingEnabled = True
        Me.Gender.Location = New System.Drawing.Point(263, 41)
        Me.Gender.Name = "Gender"
        Me.Gender.Size = New System.Drawing.Size(245, 24)
        Me.Gender.TabIndex = 28
        '
        'Individual_Condition
        '
        Me.Individual_Condition.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Individual_Condition.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Individual_Condition.FormattingEnabled = True
        Me.Individual_Condition.Location = New System.Drawing.Point(263, 11)
        Me.Individual_Condition.Name = "Individual_Condition"
        Me.Individual_Condition.Size = New System.Drawing.Size(245, 24)
        Me.Individual_Condition.TabIndex = 27
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(134, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(124, 16)
        Me.Label4.TabIndex = 127
        Me.Label4.Text = "Individual Condition"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Status_Panel)
        Me.TabPage3.Location = New System.Drawing.Point(4, 47)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(791, 521)
        Me.TabPage3.TabIndex = 1
        Me.TabPage3.Text = "Status"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Status_Panel
        '
        Me.Status_Panel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Status_Panel.Controls.Add(Me.btn_status_members)
        Me.Status_Panel.Controls.Add(Me.Label14)
        Me.Status_Panel.Controls.Add(Me.Label13)
        Me.Status_Panel.Controls.Add(Me.btn_Status_add)
        Me.Status_Panel.Controls.Add(Me.Btn_Status_Delete)
        Me.Status_Panel.Controls.Add(Me.btn_Status_down)
        Me.Status_Panel.Controls.Add(Me.btn_Status_up)
        Me.Status_Panel.Controls.Add(Me.Available_Status)
        Me.Status_Panel.Controls.Add(Me.Status_list)
        Me.Status_Panel.Location = New System.Drawing.Point(0, 0)
        Me.Status_Panel.Name = "Status_Panel"
        Me.Status_Panel.Size = New System.Drawing.Size(783, 569)
        Me.Status_Panel.TabIndex = 34
        '
        'btn_status_members
        '
        Me.btn_status_members.Enabled = False
        Me.btn_status_members.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_status_members.Image = CType(resources.GetObject("btn_status_members.Image"), System.Drawing.Image)
        Me.btn_status_members.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_status_members.Location = New System.Drawing.Point(340, 443)
        Me.btn_status_members.Name = "btn_status_members"
        Me.btn_status_members.Size = New System.Drawing.Size(110, 43)
        Me.btn_status_members.TabIndex = 60
        Me.btn_status_members.Text = "Members"
        Me.btn_status_members.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_status_members.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(475, 1)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(99, 16)
        Me.Label14.TabIndex = 35
        Me.Label14.Text = "Current Status..."
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(10, 1)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(114, 16)
        Me.Label13.TabIndex = 34
        Me.Label13.Text = "Available Status..."
        '
        'btn_Status_add
        '
        Me.btn_Status_add.Enabled = False
        Me.btn_Status_add.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Status_add.Image = CType(resources.GetObject("btn_Status_add.Image"), System.Drawing.Image)
        Me.btn_Status_add.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Status_add.Location = New System.Drawing.Point(340, 20)
        Me.btn_Status_add.Name = "btn_Status_add"
        Me.btn_Status_add.Size = New System.Drawing.Size(110, 43)
        Me.btn_Status_add.TabIndex = 56
        Me.btn_Status_add.Text = "Add"
        Me.btn_Status_add.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Status_add.UseVisualStyleBackColor = True
        '
        'Btn_Status_Delete
        '
        Me.Btn_Status_Delete.Enabled = False
        Me.Btn_Status_Delete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Status_Delete.Image = CType(resources.GetObject("Btn_Status_Delete.Image"), System.Drawing.Image)
        Me.Btn_Status_Delete.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Status_Delete.Location = New System.Drawing.Point(340, 69)
        Me.Btn_Status_Delete.Name = "Btn_Status_Delete"
        Me.Btn_Status_Delete.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Status_Delete.TabIndex = 59
        Me.Btn_Status_Delete.Text = "Remove"
        Me.Btn_Status_Delete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Status_Delete.UseVisualStyleBackColor = True
        '
        'btn_Status_down
        '
        Me.btn_Status_down.Enabled = False
        Me.btn_Status_down.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Status_down.Image = CType(resources.GetObject("btn_Status_down.Image"), System.Drawing.Image)
        Me.btn_Status_down.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Status_down.Location = New System.Drawing.Point(340, 167)
        Me.btn_Status_down.Name = "btn_Status_down"
        Me.btn_Status_down.Size = New System.Drawing.Size(110, 43)
        Me.btn_Status_down.TabIndex = 58
        Me.btn_Status_down.Text = "Down"
        Me.btn_Status_down.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Status_down.UseVisualStyleBackColor = True
        '
        'btn_Status_up
        '
        Me.btn_Status_up.Enabled = False
        Me.btn_Status_up.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Status_up.Image = CType(resources.GetObject("btn_Status_up.Image"), System.Drawing.Image)
        Me.btn_Status_up.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Status_up.Location = New System.Drawing.Point(340, 118)
        Me.btn_Status_up.Name = "btn_Status_up"
        Me.btn_Status_up.Size = New System.Drawing.Size(110, 43)
        Me.btn_Status_up.TabIndex = 57
        Me.btn_Status_up.Text = "Up"
        Me.btn_Status_up.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Status_up.UseVisualStyleBackColor = True
        '
        'Available_Status
        '
        Me.Available_Status.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Available_Status.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Available_Status.FormattingEnabled = True
        Me.Available_Status.ItemHeight = 16
        Me.Available_Status.Location = New System.Drawing.Point(13, 20)
        Me.Available_Status.Name = "Available_Status"
        Me.Available_Status.Size = New System.Drawing.Size(293, 468)
        Me.Available_Status.TabIndex = 55
        '
        'Status_list
        '
        Me.Status_list.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Status_list.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_list.FormattingEnabled = True
        Me.Status_list.ItemHeight = 16
        Me.Status_list.Location = New System.Drawing.Point(478, 20)
        Me.Status_list.Name = "Status_list"
        Me.Status_list.Size = New System.Drawing.Size(293, 468)
        Me.Status_list.TabIndex = 61
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.In_Group_Panel)
        Me.TabPage4.Location = New System.Drawing.Point(4, 47)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(791, 521)
        Me.TabPage4.TabIndex = 2
        Me.TabPage4.Text = "In Group"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'In_Group_Panel
        '
        Me.In_Group_Panel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.In_Group_Panel.Controls.Add(Me.btn_in_group_members)
        Me.In_Group_Panel.Controls.Add(Me.btn_Group_History)
        Me.In_Group_Panel.Controls.Add(Me.btn_Group_Edit)
        Me.In_Group_Panel.Controls.Add(Me.Label15)
        Me.In_Group_Panel.Controls.Add(Me.Label16)
        Me.In_Group_Panel.Controls.Add(Me.btn_In_group_add)
        Me.In_Group_Panel.Controls.Add(Me.Btn_In_group_Delete)
        Me.In_Group_Panel.Controls.Add(Me.btn_In_Group_down)
        Me.In_Group_Panel.Controls.Add(Me.btn_In_group_up)
        Me.In_Group_Panel.Controls.Add(Me.Available_In_Group)
        Me.In_Group_Panel.Controls.Add(Me.group_list)
        Me.In_Group_Panel.Location = New System.Drawing.Point(0, 0)
        Me.In_Group_Panel.Name = "In_Group_Panel"
        Me.In_Group_Panel.Size = New System.Drawing.Size(783, 569)
        Me.In_Group_Panel.TabIndex = 35
        '
        'btn_in_group_members
        '
        Me.btn_in_group_members.Enabled = False
        Me.btn_in_group_members.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_in_group_members.Image = CType(resources.GetObject("btn_in_group_members.Image"), System.Drawing.Image)
        Me.btn_in_group_members.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_in_group_members.Location = New System.Drawing.Point(340, 461)
        Me.btn_in_group_members.Name = "btn_in_group_members"
        Me.btn_in_group_members.Size = New System.Drawing.Size(110, 43)
        Me.btn_in_group_members.TabIndex = 69
        Me.btn_in_group_members.Text = "Members"
        Me.btn_in_group_members.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_in_group_members.UseVisualStyleBackColor = True
        '
        'btn_Group_History
        '
        Me.btn_Group_History.Enabled = False
        Me.btn_Group_History.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Group_History.Image = CType(resources.GetObject("btn_Group_History.Image"), System.Drawing.Image)
        Me.btn_Group_History.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Group_History.Location = New System.Drawing.Point(340, 412)
        Me.btn_Group_History.Name = "btn_Group_History"
        Me.btn_Group_History.Size = New System.Drawing.Size(110, 43)
        Me.btn_Group_History.TabIndex = 68
        Me.btn_Group_History.Text = "History"
        Me.btn_Group_History.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Group_History.UseVisualStyleBackColor = True
        '
        'btn_Group_Edit
        '
        Me.btn_Group_Edit.Enabled = False
        Me.btn_Group_Edit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Group_Edit.Image = CType(resources.GetObject("btn_Group_Edit.Image"), System.Drawing.Image)
        Me.btn_Group_Edit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Group_Edit.Location = New System.Drawing.Point(340, 363)
        Me.btn_Group_Edit.Name = "btn_Group_Edit"
        Me.btn_Group_Edit.Size = New System.Drawing.Size(110, 43)
        Me.btn_Group_Edit.TabIndex = 67
        Me.btn_Group_Edit.Text = "Details"
        Me.btn_Group_Edit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Group_Edit.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(475, 1)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(166, 16)
        Me.Label15.TabIndex = 35
        Me.Label15.Text = "Current Individual Groups..."
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(10, 1)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(181, 16)
        Me.Label16.TabIndex = 34
        Me.Label16.Text = "Available Individual Groups..."
        '
        'btn_In_group_add
        '
        Me.btn_In_group_add.Enabled = False
        Me.btn_In_group_add.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_In_group_add.Image = CType(resources.GetObject("btn_In_group_add.Image"), System.Drawing.Image)
        Me.btn_In_group_add.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_In_group_add.Location = New System.Drawing.Point(340, 20)
        Me.btn_In_group_add.Name = "btn_In_group_add"
        Me.btn_In_group_add.Size = New System.Drawing.Size(110, 43)
        Me.btn_In_group_add.TabIndex = 63
        Me.btn_In_group_add.Text = "Add"
        Me.btn_In_group_add.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_In_group_add.UseVisualStyleBackColor = True
        '
        'Btn_In_group_Delete
        '
        Me.Btn_In_group_Delete.Enabled = False
        Me.Btn_In_group_Delete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_In_group_Delete.Image = CType(resources.GetObject("Btn_In_group_Delete.Image"), System.Drawing.Image)
        Me.Btn_In_group_Delete.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_In_group_Delete.Location = New System.Drawing.Point(340, 69)
        Me.Btn_In_group_Delete.Name = "Btn_In_group_Delete"
        Me.Btn_In_group_Delete.Size = New System.Drawing.Size(110, 43)
        Me.Btn_In_group_Delete.TabIndex = 66
        Me.Btn_In_group_Delete.Text = "Remove"
        Me.Btn_In_group_Delete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_In_group_Delete.UseVisualStyleBackColor = True
        '
        'btn_In_Group_down
        '
        Me.btn_In_Group_down.Enabled = False
        Me.btn_In_Group_down.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_In_Group_down.Image = CType(resources.GetObject("btn_In_Group_down.Image"), System.Drawing.Image)
        Me.btn_In_Group_down.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_In_Group_down.Location = New System.Drawing.Point(340, 167)
        Me.btn_In_Group_down.Name = "btn_In_Group_down"
        Me.btn_In_Group_down.Size = New System.Drawing.Size(110, 43)
        Me.btn_In_Group_down.TabIndex = 65
        Me.btn_In_Group_down.Text = "Down"
        Me.btn_In_Group_down.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_In_Group_down.UseVisualStyleBackColor = True
        '
        'btn_In_group_up
        '
        Me.btn_In_group_up.Enabled = False
        Me.btn_In_group_up.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_In_group_up.Image = CType(resources.GetObject("btn_In_group_up.Image"), System.Drawing.Image)
        Me.btn_In_group_up.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_In_group_up.Location = New System.Drawing.Point(340, 118)
        Me.btn_In_group_up.Name = "btn_In_group_up"
        Me.btn_In_group_up.Size = New System.Drawing.Size(110, 43)
        Me.btn_In_group_up.TabIndex = 64
        Me.btn_In_group_up.Text = "Up"
        Me.btn_In_group_up.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_In_group_up.UseVisualStyleBackColor = True
        '
        'Available_In_Group
        '
        Me.Available_In_Group.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Available_In_Group.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Available_In_Group.FormattingEnabled = True
        Me.Available_In_Group.ItemHeight = 16
        Me.Available_In_Group.Location = New System.Drawing.Point(13, 20)
        Me.Available_In_Group.Name = "Available_In_Group"
        Me.Available_In_Group.Size = New System.Drawing.Size(293, 468)
        Me.Available_In_Group.TabIndex = 62
        '
        'group_list
        '
        Me.group_list.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.group_list.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.group_list.FormattingEnabled = True
        Me.group_list.ItemHeight = 16
        Me.group_list.Location = New System.Drawing.Point(478, 20)
        Me.group_list.Name = "group_list"
        Me.group_list.Size = New System.Drawing.Size(293, 468)
        Me.group_list.TabIndex = 70
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Ministry_Panel)
        Me.TabPage5.Location = New System.Drawing.Point(4, 47)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(791, 521)
        Me.TabPage5.TabIndex = 3
        Me.TabPage5.Text = "Ministry"
        '
        'Ministry_Panel
        '
        Me.Ministry_Panel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Ministry_Panel.Controls.Add(Me.btn_ministry_members)
        Me.Ministry_Panel.Controls.Add(Me.Active_Image)
        Me.Ministry_Panel.Controls.Add(Me.Label19)
        Me.Ministry_Panel.Controls.Add(Me.Potential_Choice)
        Me.Ministry_Panel.Controls.Add(Me.Active_Choice)
        Me.Ministry_Panel.Controls.Add(Me.Potential_Image)
        Me.Ministry_Panel.Controls.Add(Me.Potential_list)
        Me.Ministry_Panel.Controls.Add(Me.Label17)
    End Sub

End Class
