' Layout of Format_Page: the files declare its controls but hold no InitializeComponent.
Partial Public Class Format_Page
    ''' <summary>Makes the controls that this form's code uses and lays them out plainly: the strips at the
    ''' top and bottom, the other controls one after another in a scrolling panel (the files hold no
    ''' layout for this form).</summary>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.SuspendLayout()
        Dim layout As New System.Windows.Forms.FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoScroll = True, .Name = "Layout_Panel"}
        Me.Add_Family_Condition = New System.Windows.Forms.CheckBox()
        Me.title_list = New System.Windows.Forms.ListBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.title_input = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btn_title_save = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btn_title_down = New System.Windows.Forms.Button()
        Me.btn_title_up = New System.Windows.Forms.Button()
        Me.btn_title_delete = New System.Windows.Forms.Button()
        Me.Include_logo = New System.Windows.Forms.CheckBox()
        Me.Include_church_name = New System.Windows.Forms.CheckBox()
        Me.Include_filters = New System.Windows.Forms.CheckBox()
        Me.include_Date = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TabPage19 = New System.Windows.Forms.TabPage()
        Me.TabPage20 = New System.Windows.Forms.TabPage()
        Me.Logo_listbox = New System.Windows.Forms.ListBox()
        Me.btn_add_logo = New System.Windows.Forms.Button()
        Me.btn_delete_logo = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.current_logo = New System.Windows.Forms.PictureBox()
        Me.r_small = New System.Windows.Forms.RadioButton()
        Me.r_auto = New System.Windows.Forms.RadioButton()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.r_Large = New System.Windows.Forms.RadioButton()
        Me.r_medium = New System.Windows.Forms.RadioButton()
        Me.thick_line = New System.Windows.Forms.CheckBox()
        Me.thin_line = New System.Windows.Forms.CheckBox()
        Me.alignment_right = New System.Windows.Forms.RadioButton()
        Me.alignment_middle = New System.Windows.Forms.RadioButton()
        Me.alignment_left = New System.Windows.Forms.RadioButton()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Vision_footer = New System.Windows.Forms.CheckBox()
        Me.Vision_header = New System.Windows.Forms.CheckBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Font_size = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Vision_text = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.WaterMark = New System.Windows.Forms.TabPage()
        Me.Water_mark_image = New System.Windows.Forms.ListBox()
        Me.btn_add_water_mark = New System.Windows.Forms.Button()
        Me.btn_delete_watermark = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Include_watermark = New System.Windows.Forms.CheckBox()
        Me.current_watermark = New System.Windows.Forms.PictureBox()
        Me.watermark_panel = New System.Windows.Forms.Panel()
        Me.watermark_Transparent = New System.Windows.Forms.CheckBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.watermark_position = New System.Windows.Forms.ComboBox()
        Me.watermark_sizemode = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.watermark_print_on_pages = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.page_display = New System.Windows.Forms.CheckBox()
        Me.Include_data = New System.Windows.Forms.CheckBox()
        Me.Include_tag = New System.Windows.Forms.CheckBox()
        Me.include_more = New System.Windows.Forms.CheckBox()
        Me.include_conditions = New System.Windows.Forms.CheckBox()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.new_title = New System.Windows.Forms.TextBox()
        Me.Replace_header_title = New System.Windows.Forms.CheckBox()
        Me.suppress_page_numbering = New System.Windows.Forms.CheckBox()
        Me.force_break_between_records = New System.Windows.Forms.CheckBox()
        Me.after_alpha = New System.Windows.Forms.RadioButton()
        Me.After_record = New System.Windows.Forms.RadioButton()
        Me.hide_header = New System.Windows.Forms.CheckBox()
        Me.Hide_footer = New System.Windows.Forms.CheckBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Add_Alphabetical = New System.Windows.Forms.CheckBox()
        Me.alpha_font = New System.Windows.Forms.ComboBox()
        Me.alpha_panel = New System.Windows.Forms.Panel()
        Me.alpha_middle = New System.Windows.Forms.RadioButton()
        Me.alpha_right = New System.Windows.Forms.RadioButton()
        Me.alpha_left = New System.Windows.Forms.RadioButton()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.alpha_bold = New System.Windows.Forms.CheckBox()
        Me.object_font_panel = New System.Windows.Forms.Panel()
        Me.object_bold = New System.Windows.Forms.CheckBox()
        Me.object_font = New System.Windows.Forms.ComboBox()
        Me.Change_object_font = New System.Windows.Forms.CheckBox()
        Me.hide_title = New System.Windows.Forms.CheckBox()
        Me.Font_Display = New System.Windows.Forms.ComboBox()
        Me.Vision_font_display = New System.Windows.Forms.ComboBox()
        Me.Object_font_name = New System.Windows.Forms.ComboBox()
        Me.Alpha_underline = New System.Windows.Forms.CheckBox()
        Me.Alpha_Italic = New System.Windows.Forms.CheckBox()
        Me.object_underline = New System.Windows.Forms.CheckBox()
        Me.Object_italic = New System.Windows.Forms.CheckBox()
        Me.vision_underline = New System.Windows.Forms.CheckBox()
        Me.Vision_italic = New System.Windows.Forms.CheckBox()
        Me.Vision_bold = New System.Windows.Forms.CheckBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Vision_format_colour = New System.Windows.Forms.ComboBox()
        Me.Object_colour = New System.Windows.Forms.ComboBox()
        Me.Alpha_colour = New System.Windows.Forms.ComboBox()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Fontsss = New System.Windows.Forms.Label()
        Me.water_color = New System.Windows.Forms.ComboBox()
        Me.water_font = New System.Windows.Forms.ComboBox()
        Me.water_font_size = New System.Windows.Forms.ComboBox()
        Me.Include_text_water = New System.Windows.Forms.CheckBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.water_angle = New System.Windows.Forms.ComboBox()
        Me.Water_text = New System.Windows.Forms.TextBox()
        Me.water_panel = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.h_preffer_name = New System.Windows.Forms.CheckBox()
        Me.h_p_mobile = New System.Windows.Forms.CheckBox()
        Me.h_f_mobile = New System.Windows.Forms.CheckBox()
        Me.h_f_phone = New System.Windows.Forms.CheckBox()
        Me.h_b_fax = New System.Windows.Forms.CheckBox()
        Me.h_f_fax = New System.Windows.Forms.CheckBox()
        Me.h_B_email = New System.Windows.Forms.CheckBox()
        Me.h_f_email = New System.Windows.Forms.CheckBox()
        Me.h_p_email = New System.Windows.Forms.CheckBox()
        Me.h_postal_address = New System.Windows.Forms.CheckBox()
        Me.h_res_address = New System.Windows.Forms.CheckBox()
        Me.h_occupation = New System.Windows.Forms.CheckBox()
        Me.h_other_surname = New System.Windows.Forms.CheckBox()
        Me.h_middle = New System.Windows.Forms.CheckBox()
        Me.h_birth = New System.Windows.Forms.CheckBox()
        Me.h_title = New System.Windows.Forms.CheckBox()
        Me.h_b_mobile = New System.Windows.Forms.CheckBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.s_p_school_year = New System.Windows.Forms.CheckBox()
        Me.s_p_b_phone = New System.Windows.Forms.CheckBox()
        Me.s_p_mobile = New System.Windows.Forms.CheckBox()
        Me.s_f_mobile = New System.Windows.Forms.CheckBox()
        Me.s_f_phone = New System.Windows.Forms.CheckBox()
        Me.Adult_year_birth = New System.Windows.Forms.CheckBox()
        Me.s_b_fax = New System.Windows.Forms.CheckBox()
        Me.s_f_fax = New System.Windows.Forms.CheckBox()
        Me.s_b_email = New System.Windows.Forms.CheckBox()
        Me.s_f_email = New System.Windows.Forms.CheckBox()
        Me.s_p_email = New System.Windows.Forms.CheckBox()
        Me.s_f_postal = New System.Windows.Forms.CheckBox()
        Me.s_f_res = New System.Windows.Forms.CheckBox()
        Me.s_p_occupation = New System.Windows.Forms.CheckBox()
        Me.s_middle = New System.Windows.Forms.CheckBox()
        Me.S_All_Birth = New System.Windows.Forms.CheckBox()
        Me.Do_not_add = New System.Windows.Forms.CheckBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Btn_down = New System.Windows.Forms.Button()
        Me.Btn_up = New System.Windows.Forms.Button()
        Me.Variable_objects = New System.Windows.Forms.CheckedListBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Portrait_on_display = New System.Windows.Forms.PictureBox()
        Me.Blank_portrait = New System.Windows.Forms.ComboBox()
        Me.Portrait_background = New System.Windows.Forms.PictureBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.btn_save_default = New System.Windows.Forms.Button()
        Me.Default_description = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.s_f_map = New System.Windows.Forms.CheckBox()
        Me.TabPage22 = New System.Windows.Forms.TabPage()
        Me.TabPage23 = New System.Windows.Forms.TabPage()
        Me.TabPage24 = New System.Windows.Forms.TabPage()
        Me.in_group_tag = New System.Windows.Forms.Button()
        Me.in_group_untag = New System.Windows.Forms.Button()
        Me.in_group_suppress_not = New System.Windows.Forms.RadioButton()
        Me.in_group_suppress = New System.Windows.Forms.RadioButton()
        Me.ToolStrip1 = New ToolStrip()
        Me.ToolStripButton_Close = New ToolStripButton()
        Me.ToolStripButton1_load_now = New ToolStripButton()
        Me.ToolStripSeparator5 = New ToolStripSeparator()
        Me.ToolStripButton1_Clear = New ToolStripButton()
        Me.ToolStripSeparator2 = New ToolStripSeparator()
        Me.ToolStripButton_Help = New ToolStripButton()
        Me.Label1 = New Label()
        Me.Item_list = New ListBox()
        Me.GroupBox1 = New GroupBox()
        Me.TabControl = New TabControl()
        Me.TabPage1 = New TabPage()
        Me.TabPage2 = New TabPage()
        Me.TabPage3 = New TabPage()
        Me.TabPage4 = New TabPage()
        Me.TabPage5 = New TabPage()
        Me.TabPage6 = New TabPage()
        Me.Title = New Label()
        Me.ShapeContainer2 = New PowerPacks.ShapeContainer()
        Me.LineShape2 = New PowerPacks.LineShape()
        Me.label45 = New Label()
        Me.label23 = New Label()
        Me.Label8 = New Label()
        Me.Label7 = New Label()
        Me.Label6 = New Label()
        Me.Label5 = New Label()
        Me.Label4 = New Label()
        Me.Label2 = New Label()
        Me.label3 = New Label()
        Me.postal_country = New ComboBox()
        Me.Postal_suburb = New ComboBox()
        Me.Postal_address = New ComboBox()
        Me.Residential_State_Country = New ComboBox()
        Me.Suburb_Format = New ComboBox()
        Me.Residential_format = New ComboBox()
        Me.Title_format = New ComboBox()
        Me.Given_Format = New ComboBox()
        Me.Surname_Format = New ComboBox()
        Me.Include_Title = New CheckBox()
        Me.Include_page_break = New CheckBox()
        Me.Suppresses_Tab = New TabControl()
        Me.TabPage10 = New TabPage()
        Me.TabPage11 = New TabPage()
        Me.TabPage12 = New TabPage()
        Me.TabPage13 = New TabPage()
        Me.TabPage14 = New TabPage()
        Me.TabPage15 = New TabPage()
        Me.TabPage16 = New TabPage()
        Me.TabPage17 = New TabPage()
        Me.TabPage18 = New TabPage()
        Me.Suppress_list = New ListBox()
        Me.suppress_title = New Label()
        Me.ShapeContainer1 = New PowerPacks.ShapeContainer()
        Me.LineShape1 = New PowerPacks.LineShape()
        Me.Suppress_Surname = New CheckBox()
        Me.I_Archive = New CheckBox()
        Me.I_prospect = New CheckBox()
        Me.I_privacy = New CheckBox()
        Me.I_Contact = New CheckBox()
        Me.I_decease = New CheckBox()
        Me.I_active = New CheckBox()
        Me.F_Archive = New CheckBox()
        Me.F_prospect = New CheckBox()
        Me.F_Privacy = New CheckBox()
        Me.f_active = New CheckBox()
        Me.Add_individual_Condition = New CheckBox()
        Me.in_group = New CheckedListBox()
        Me.status_tag = New Button()
        Me.status_untag = New Button()
        Me.Status_suppress_not = New RadioButton()
        Me.status_suppress = New RadioButton()
        Me.Status = New CheckedListBox()
        Me.ministry_tag = New Button()
        Me.ministry_untag = New Button()
        Me.ministry_suppress_Not = New RadioButton()
        Me.ministry_suppress = New RadioButton()
        Me.Ministry = New CheckedListBox()
        Me.medical_tag = New Button()
        Me.medical_untag = New Button()
        Me.medical_suppress_not = New RadioButton()
        Me.medical_suppress = New RadioButton()
        Me.medical = New CheckedListBox()
        Me.Relationship_tag = New Button()
        Me.Relationship_untag = New Button()
        Me.Relationship_suppress_not = New RadioButton()
        Me.Relationship_suppress = New RadioButton()
        Me.Relationship = New CheckedListBox()
        Me.in_date_tag = New Button()
        Me.in_date_untag = New Button()
        Me.in_date_suppress_not = New RadioButton()
        Me.in_date_suppress = New RadioButton()
        Me.in_date = New CheckedListBox()
        Me.flexi_tag = New Button()
        Me.flexi_untag = New Button()
        Me.Flexi_suppress_not = New RadioButton()
        Me.Flexi_suppress = New RadioButton()
        Me.Flexi = New CheckedListBox()
        Me.sms_list_tag = New Button()
        Me.sms_list_untag = New Button()
        Me.sms_suppress_not = New RadioButton()
        Me.sms_suppress = New RadioButton()
        Me.Sms_list = New CheckedListBox()
        Me.email_tag = New Button()
        Me.email_untag = New Button()
        Me.Email_suppress_not = New RadioButton()
        Me.Email_suppress = New RadioButton()
        Me.Email_List = New CheckedListBox()
        Me.fm_group_tag = New Button()
        Me.fm_group_untag = New Button()
        Me.Fm_group_suppress_not = New RadioButton()
        Me.Fm_group_suppress = New RadioButton()
        Me.fm_Group = New CheckedListBox()
        Me.fm_date_tag = New Button()
        Me.fm_date_untag = New Button()
        Me.fm_date_suppress_not = New RadioButton()
        Me.fm_date_suppress = New RadioButton()
        Me.fm_date = New CheckedListBox()
        Me.Label19 = New Label()
        Me.Child_year_birth = New CheckBox()
        Me.Add_Space = New CheckBox()
        Me.Misc_background = New Panel()
        Me.Misc_Panel2 = New Panel()
        Me.s_p_Surname = New CheckBox()
        Me.s_p_Preferred_Name = New CheckBox()
        Me.Across_Columns = New RadioButton()
        Me.Down_Columns = New RadioButton()
        Me.Add_Family_Condition.Name = "Add_Family_Condition"
        Me.Add_Family_Condition.Text = "Add Family Condition"
        layout.Controls.Add(Me.Add_Family_Condition)
        Me.title_list.Name = "title_list"
        Me.title_list.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.title_list)
        Me.Label10.Name = "Label10"
        Me.Label10.Text = "Label10"
        layout.Controls.Add(Me.Label10)
        Me.title_input.Name = "title_input"
        layout.Controls.Add(Me.title_input)
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "Label9"
        layout.Controls.Add(Me.Label9)
        Me.btn_title_save.Name = "btn_title_save"
        Me.btn_title_save.Text = "btn title save"
        layout.Controls.Add(Me.btn_title_save)
        Me.Button1.Name = "Button1"
        Me.Button1.Text = "Button1"
        layout.Controls.Add(Me.Button1)
        Me.btn_title_down.Name = "btn_title_down"
        Me.btn_title_down.Text = "btn title down"
        layout.Controls.Add(Me.btn_title_down)
        Me.btn_title_up.Name = "btn_title_up"
        Me.btn_title_up.Text = "btn title up"
        layout.Controls.Add(Me.btn_title_up)
        Me.btn_title_delete.Name = "btn_title_delete"
        Me.btn_title_delete.Text = "btn title delete"
        layout.Controls.Add(Me.btn_title_delete)
        Me.Include_logo.Name = "Include_logo"
        Me.Include_logo.Text = "Include logo"
        layout.Controls.Add(Me.Include_logo)
        Me.Include_church_name.Name = "Include_church_name"
        Me.Include_church_name.Text = "Include church name"
        layout.Controls.Add(Me.Include_church_name)
        Me.Include_filters.Name = "Include_filters"
        Me.Include_filters.Text = "Include filters"
        layout.Controls.Add(Me.Include_filters)
        Me.include_Date.Name = "include_Date"
        Me.include_Date.Text = "include Date"
        layout.Controls.Add(Me.include_Date)
        Me.Label11.Name = "Label11"
        Me.Label11.Text = "Label11"
        layout.Controls.Add(Me.Label11)
        Me.TabPage19.Name = "TabPage19"
        Me.TabPage19.Text = "TabPage19"
        Me.TabControl.TabPages.Add(Me.TabPage19)
        Me.TabPage20.Name = "TabPage20"
        Me.TabPage20.Text = "TabPage20"
        Me.TabControl.TabPages.Add(Me.TabPage20)
        Me.Logo_listbox.Name = "Logo_listbox"
        Me.Logo_listbox.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Logo_listbox)
        Me.btn_add_logo.Name = "btn_add_logo"
        Me.btn_add_logo.Text = "btn add logo"
        layout.Controls.Add(Me.btn_add_logo)
        Me.btn_delete_logo.Name = "btn_delete_logo"
        Me.btn_delete_logo.Text = "btn delete logo"
        layout.Controls.Add(Me.btn_delete_logo)
        Me.Label12.Name = "Label12"
        Me.Label12.Text = "Label12"
        layout.Controls.Add(Me.Label12)
        Me.current_logo.Name = "current_logo"
        layout.Controls.Add(Me.current_logo)
        Me.r_small.Name = "r_small"
        Me.r_small.Text = "r small"
        layout.Controls.Add(Me.r_small)
        Me.r_auto.Name = "r_auto"
        Me.r_auto.Text = "r auto"
        layout.Controls.Add(Me.r_auto)
        Me.Label13.Name = "Label13"
        Me.Label13.Text = "Label13"
        layout.Controls.Add(Me.Label13)
        Me.r_Large.Name = "r_Large"
        Me.r_Large.Text = "r Large"
        layout.Controls.Add(Me.r_Large)
        Me.r_medium.Name = "r_medium"
        Me.r_medium.Text = "r medium"
        layout.Controls.Add(Me.r_medium)
        Me.thick_line.Name = "thick_line"
        Me.thick_line.Text = "thick line"
        layout.Controls.Add(Me.thick_line)
        Me.thin_line.Name = "thin_line"
        Me.thin_line.Text = "thin line"
        layout.Controls.Add(Me.thin_line)
        Me.alignment_right.Name = "alignment_right"
        Me.alignment_right.Text = "alignment right"
        layout.Controls.Add(Me.alignment_right)
        Me.alignment_middle.Name = "alignment_middle"
        Me.alignment_middle.Text = "alignment middle"
        layout.Controls.Add(Me.alignment_middle)
        Me.alignment_left.Name = "alignment_left"
        Me.alignment_left.Text = "alignment left"
        layout.Controls.Add(Me.alignment_left)
        Me.Label14.Name = "Label14"
        Me.Label14.Text = "Label14"
        layout.Controls.Add(Me.Label14)
        Me.Vision_footer.Name = "Vision_footer"
        Me.Vision_footer.Text = "Vision footer"
        layout.Controls.Add(Me.Vision_footer)
        Me.Vision_header.Name = "Vision_header"
        Me.Vision_header.Text = "Vision header"
        layout.Controls.Add(Me.Vision_header)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Panel3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Panel2)
        Me.Font_size.Name = "Font_size"
        layout.Controls.Add(Me.Font_size)
        Me.Label16.Name = "Label16"
        Me.Label16.Text = "Label16"
        layout.Controls.Add(Me.Label16)
        Me.Vision_text.Name = "Vision_text"
        layout.Controls.Add(Me.Vision_text)
        Me.Label17.Name = "Label17"
        Me.Label17.Text = "Label17"
        layout.Controls.Add(Me.Label17)
        Me.WaterMark.Name = "WaterMark"
        Me.WaterMark.Text = "WaterMark"
        Me.TabControl.TabPages.Add(Me.WaterMark)
        Me.Water_mark_image.Name = "Water_mark_image"
        Me.Water_mark_image.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Water_mark_image)
        Me.btn_add_water_mark.Name = "btn_add_water_mark"
        Me.btn_add_water_mark.Text = "btn add water mark"
        layout.Controls.Add(Me.btn_add_water_mark)
        Me.btn_delete_watermark.Name = "btn_delete_watermark"
        Me.btn_delete_watermark.Text = "btn delete watermark"
        layout.Controls.Add(Me.btn_delete_watermark)
        Me.Label18.Name = "Label18"
        Me.Label18.Text = "Label18"
        layout.Controls.Add(Me.Label18)
        Me.Include_watermark.Name = "Include_watermark"
        Me.Include_watermark.Text = "Include watermark"
        layout.Controls.Add(Me.Include_watermark)
        Me.current_watermark.Name = "current_watermark"
        layout.Controls.Add(Me.current_watermark)
        Me.watermark_panel.Name = "watermark_panel"
        Me.watermark_panel.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.watermark_panel)
        Me.watermark_Transparent.Name = "watermark_Transparent"
        Me.watermark_Transparent.Text = "watermark Transparent"
        layout.Controls.Add(Me.watermark_Transparent)
        Me.Label26.Name = "Label26"
        Me.Label26.Text = "Label26"
        layout.Controls.Add(Me.Label26)
        Me.watermark_position.Name = "watermark_position"
        layout.Controls.Add(Me.watermark_position)
        Me.watermark_sizemode.Name = "watermark_sizemode"
        layout.Controls.Add(Me.watermark_sizemode)
        Me.Label27.Name = "Label27"
        Me.Label27.Text = "Label27"
        layout.Controls.Add(Me.Label27)
        Me.Label28.Name = "Label28"
        Me.Label28.Text = "Label28"
        layout.Controls.Add(Me.Label28)
        Me.watermark_print_on_pages.Name = "watermark_print_on_pages"
        layout.Controls.Add(Me.watermark_print_on_pages)
        Me.Label29.Name = "Label29"
        Me.Label29.Text = "Label29"
        layout.Controls.Add(Me.Label29)
        Me.page_display.Name = "page_display"
        Me.page_display.Text = "page display"
        layout.Controls.Add(Me.page_display)
        Me.Include_data.Name = "Include_data"
        Me.Include_data.Text = "Include data"
        layout.Controls.Add(Me.Include_data)
        Me.Include_tag.Name = "Include_tag"
        Me.Include_tag.Text = "Include tag"
        layout.Controls.Add(Me.Include_tag)
        Me.include_more.Name = "include_more"
        Me.include_more.Text = "include more"
        layout.Controls.Add(Me.include_more)
        Me.include_conditions.Name = "include_conditions"
        Me.include_conditions.Text = "include conditions"
        layout.Controls.Add(Me.include_conditions)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Text = "TabPage8"
        Me.TabControl.TabPages.Add(Me.TabPage8)
        Me.new_title.Name = "new_title"
        layout.Controls.Add(Me.new_title)
        Me.Replace_header_title.Name = "Replace_header_title"
        Me.Replace_header_title.Text = "Replace header title"
        layout.Controls.Add(Me.Replace_header_title)
        Me.suppress_page_numbering.Name = "suppress_page_numbering"
        Me.suppress_page_numbering.Text = "suppress page numbering"
        layout.Controls.Add(Me.suppress_page_numbering)
        Me.force_break_between_records.Name = "force_break_between_records"
        Me.force_break_between_records.Text = "force break between records"
        layout.Controls.Add(Me.force_break_between_records)
        Me.after_alpha.Name = "after_alpha"
        Me.after_alpha.Text = "after alpha"
        layout.Controls.Add(Me.after_alpha)
        Me.After_record.Name = "After_record"
        Me.After_record.Text = "After record"
        layout.Controls.Add(Me.After_record)
        Me.hide_header.Name = "hide_header"
        Me.hide_header.Text = "hide header"
        layout.Controls.Add(Me.hide_header)
        Me.Hide_footer.Name = "Hide_footer"
        Me.Hide_footer.Text = "Hide footer"
        layout.Controls.Add(Me.Hide_footer)
        Me.Label20.Name = "Label20"
        Me.Label20.Text = "Label20"
        layout.Controls.Add(Me.Label20)
        Me.Add_Alphabetical.Name = "Add_Alphabetical"
        Me.Add_Alphabetical.Text = "Add Alphabetical"
        layout.Controls.Add(Me.Add_Alphabetical)
        Me.alpha_font.Name = "alpha_font"
        layout.Controls.Add(Me.alpha_font)
        Me.alpha_panel.Name = "alpha_panel"
        Me.alpha_panel.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.alpha_panel)
        Me.alpha_middle.Name = "alpha_middle"
        Me.alpha_middle.Text = "alpha middle"
        layout.Controls.Add(Me.alpha_middle)
        Me.alpha_right.Name = "alpha_right"
        Me.alpha_right.Text = "alpha right"
        layout.Controls.Add(Me.alpha_right)
        Me.alpha_left.Name = "alpha_left"
        Me.alpha_left.Text = "alpha left"
        layout.Controls.Add(Me.alpha_left)
        Me.Label22.Name = "Label22"
        Me.Label22.Text = "Label22"
        layout.Controls.Add(Me.Label22)
        Me.alpha_bold.Name = "alpha_bold"
        Me.alpha_bold.Text = "alpha bold"
        layout.Controls.Add(Me.alpha_bold)
        Me.object_font_panel.Name = "object_font_panel"
        Me.object_font_panel.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.object_font_panel)
        Me.object_bold.Name = "object_bold"
        Me.object_bold.Text = "object bold"
        layout.Controls.Add(Me.object_bold)
        Me.object_font.Name = "object_font"
        layout.Controls.Add(Me.object_font)
        Me.Change_object_font.Name = "Change_object_font"
        Me.Change_object_font.Text = "Change object font"
        layout.Controls.Add(Me.Change_object_font)
        Me.hide_title.Name = "hide_title"
        Me.hide_title.Text = "hide title"
        layout.Controls.Add(Me.hide_title)
        Me.Font_Display.Name = "Font_Display"
        layout.Controls.Add(Me.Font_Display)
        Me.Vision_font_display.Name = "Vision_font_display"
        layout.Controls.Add(Me.Vision_font_display)
        Me.Object_font_name.Name = "Object_font_name"
        layout.Controls.Add(Me.Object_font_name)
        Me.Alpha_underline.Name = "Alpha_underline"
        Me.Alpha_underline.Text = "Alpha underline"
        layout.Controls.Add(Me.Alpha_underline)
        Me.Alpha_Italic.Name = "Alpha_Italic"
        Me.Alpha_Italic.Text = "Alpha Italic"
        layout.Controls.Add(Me.Alpha_Italic)
        Me.object_underline.Name = "object_underline"
        Me.object_underline.Text = "object underline"
        layout.Controls.Add(Me.object_underline)
        Me.Object_italic.Name = "Object_italic"
        Me.Object_italic.Text = "Object italic"
        layout.Controls.Add(Me.Object_italic)
        Me.vision_underline.Name = "vision_underline"
        Me.vision_underline.Text = "vision underline"
        layout.Controls.Add(Me.vision_underline)
        Me.Vision_italic.Name = "Vision_italic"
        Me.Vision_italic.Text = "Vision italic"
        layout.Controls.Add(Me.Vision_italic)
        Me.Vision_bold.Name = "Vision_bold"
        Me.Vision_bold.Text = "Vision bold"
        layout.Controls.Add(Me.Vision_bold)
        Me.Label15.Name = "Label15"
        Me.Label15.Text = "Label15"
        layout.Controls.Add(Me.Label15)
        Me.Vision_format_colour.Name = "Vision_format_colour"
        layout.Controls.Add(Me.Vision_format_colour)
        Me.Object_colour.Name = "Object_colour"
        layout.Controls.Add(Me.Object_colour)
        Me.Alpha_colour.Name = "Alpha_colour"
        layout.Controls.Add(Me.Alpha_colour)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Text = "TabPage9"
        Me.TabControl.TabPages.Add(Me.TabPage9)
        Me.Label21.Name = "Label21"
        Me.Label21.Text = "Label21"
        layout.Controls.Add(Me.Label21)
        Me.Fontsss.Name = "Fontsss"
        Me.Fontsss.Text = "Fontsss"
        layout.Controls.Add(Me.Fontsss)
        Me.water_color.Name = "water_color"
        layout.Controls.Add(Me.water_color)
        Me.water_font.Name = "water_font"
        layout.Controls.Add(Me.water_font)
        Me.water_font_size.Name = "water_font_size"
        layout.Controls.Add(Me.water_font_size)
        Me.Include_text_water.Name = "Include_text_water"
        Me.Include_text_water.Text = "Include text water"
        layout.Controls.Add(Me.Include_text_water)
        Me.Label25.Name = "Label25"
        Me.Label25.Text = "Label25"
        layout.Controls.Add(Me.Label25)
        Me.Label24.Name = "Label24"
        Me.Label24.Text = "Label24"
        layout.Controls.Add(Me.Label24)
        Me.water_angle.Name = "water_angle"
        layout.Controls.Add(Me.water_angle)
        Me.Water_text.Name = "Water_text"
        layout.Controls.Add(Me.Water_text)
        Me.water_panel.Name = "water_panel"
        Me.water_panel.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.water_panel)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Panel1)
        Me.h_preffer_name.Name = "h_preffer_name"
        Me.h_preffer_name.Text = "h preffer name"
        layout.Controls.Add(Me.h_preffer_name)
        Me.h_p_mobile.Name = "h_p_mobile"
        Me.h_p_mobile.Text = "h p mobile"
        layout.Controls.Add(Me.h_p_mobile)
        Me.h_f_mobile.Name = "h_f_mobile"
        Me.h_f_mobile.Text = "h f mobile"
        layout.Controls.Add(Me.h_f_mobile)
        Me.h_f_phone.Name = "h_f_phone"
        Me.h_f_phone.Text = "h f phone"
        layout.Controls.Add(Me.h_f_phone)
        Me.h_b_fax.Name = "h_b_fax"
        Me.h_b_fax.Text = "h b fax"
        layout.Controls.Add(Me.h_b_fax)
        Me.h_f_fax.Name = "h_f_fax"
        Me.h_f_fax.Text = "h f fax"
        layout.Controls.Add(Me.h_f_fax)
        Me.h_B_email.Name = "h_B_email"
        Me.h_B_email.Text = "h B email"
        layout.Controls.Add(Me.h_B_email)
        Me.h_f_email.Name = "h_f_email"
        Me.h_f_email.Text = "h f email"
        layout.Controls.Add(Me.h_f_email)
        Me.h_p_email.Name = "h_p_email"
        Me.h_p_email.Text = "h p email"
        layout.Controls.Add(Me.h_p_email)
        Me.h_postal_address.Name = "h_postal_address"
        Me.h_postal_address.Text = "h postal address"
        layout.Controls.Add(Me.h_postal_address)
        Me.h_res_address.Name = "h_res_address"
        Me.h_res_address.Text = "h res address"
        layout.Controls.Add(Me.h_res_address)
        Me.h_occupation.Name = "h_occupation"
        Me.h_occupation.Text = "h occupation"
        layout.Controls.Add(Me.h_occupation)
        Me.h_other_surname.Name = "h_other_surname"
        Me.h_other_surname.Text = "h other surname"
        layout.Controls.Add(Me.h_other_surname)
        Me.h_middle.Name = "h_middle"
        Me.h_middle.Text = "h middle"
        layout.Controls.Add(Me.h_middle)
        Me.h_birth.Name = "h_birth"
        Me.h_birth.Text = "h birth"
        layout.Controls.Add(Me.h_birth)
        Me.h_title.Name = "h_title"
        Me.h_title.Text = "h title"
        layout.Controls.Add(Me.h_title)
        Me.h_b_mobile.Name = "h_b_mobile"
        Me.h_b_mobile.Text = "h b mobile"
        layout.Controls.Add(Me.h_b_mobile)
        Me.Label31.Name = "Label31"
        Me.Label31.Text = "Label31"
        layout.Controls.Add(Me.Label31)
        Me.s_p_school_year.Name = "s_p_school_year"
        Me.s_p_school_year.Text = "s p school year"
        layout.Controls.Add(Me.s_p_school_year)
        Me.s_p_b_phone.Name = "s_p_b_phone"
        Me.s_p_b_phone.Text = "s p b phone"
        layout.Controls.Add(Me.s_p_b_phone)
        Me.s_p_mobile.Name = "s_p_mobile"
        Me.s_p_mobile.Text = "s p mobile"
        layout.Controls.Add(Me.s_p_mobile)
        Me.s_f_mobile.Name = "s_f_mobile"
        Me.s_f_mobile.Text = "s f mobile"
        layout.Controls.Add(Me.s_f_mobile)
        Me.s_f_phone.Name = "s_f_phone"
        Me.s_f_phone.Text = "s f phone"
        layout.Controls.Add(Me.s_f_phone)
        Me.Adult_year_birth.Name = "Adult_year_birth"
        Me.Adult_year_birth.Text = "Adult year birth"
        layout.Controls.Add(Me.Adult_year_birth)
        Me.s_b_fax.Name = "s_b_fax"
        Me.s_b_fax.Text = "s b fax"
        layout.Controls.Add(Me.s_b_fax)
        Me.s_f_fax.Name = "s_f_fax"
        Me.s_f_fax.Text = "s f fax"
        layout.Controls.Add(Me.s_f_fax)
        Me.s_b_email.Name = "s_b_email"
        Me.s_b_email.Text = "s b email"
        layout.Controls.Add(Me.s_b_email)
        Me.s_f_email.Name = "s_f_email"
        Me.s_f_email.Text = "s f email"
        layout.Controls.Add(Me.s_f_email)
        Me.s_p_email.Name = "s_p_email"
        Me.s_p_email.Text = "s p email"
        layout.Controls.Add(Me.s_p_email)
        Me.s_f_postal.Name = "s_f_postal"
        Me.s_f_postal.Text = "s f postal"
        layout.Controls.Add(Me.s_f_postal)
        Me.s_f_res.Name = "s_f_res"
        Me.s_f_res.Text = "s f res"
        layout.Controls.Add(Me.s_f_res)
        Me.s_p_occupation.Name = "s_p_occupation"
        Me.s_p_occupation.Text = "s p occupation"
        layout.Controls.Add(Me.s_p_occupation)
        Me.s_middle.Name = "s_middle"
        Me.s_middle.Text = "s middle"
        layout.Controls.Add(Me.s_middle)
        Me.S_All_Birth.Name = "S_All_Birth"
        Me.S_All_Birth.Text = "S All Birth"
        layout.Controls.Add(Me.S_All_Birth)
        Me.Do_not_add.Name = "Do_not_add"
        Me.Do_not_add.Text = "Do not add"
        layout.Controls.Add(Me.Do_not_add)
        Me.Label32.Name = "Label32"
        Me.Label32.Text = "Label32"
        layout.Controls.Add(Me.Label32)
        Me.Btn_down.Name = "Btn_down"
        Me.Btn_down.Text = "Btn down"
        layout.Controls.Add(Me.Btn_down)
        Me.Btn_up.Name = "Btn_up"
        Me.Btn_up.Text = "Btn up"
        layout.Controls.Add(Me.Btn_up)
        Me.Variable_objects.Name = "Variable_objects"
        Me.Variable_objects.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Variable_objects)
        Me.Label33.Name = "Label33"
        Me.Label33.Text = "Label33"
        layout.Controls.Add(Me.Label33)
        Me.Portrait_on_display.Name = "Portrait_on_display"
        layout.Controls.Add(Me.Portrait_on_display)
        Me.Blank_portrait.Name = "Blank_portrait"
        layout.Controls.Add(Me.Blank_portrait)
        Me.Portrait_background.Name = "Portrait_background"
        layout.Controls.Add(Me.Portrait_background)
        Me.Label34.Name = "Label34"
        Me.Label34.Text = "Label34"
        layout.Controls.Add(Me.Label34)
        Me.btn_save_default.Name = "btn_save_default"
        Me.btn_save_default.Text = "btn save default"
        layout.Controls.Add(Me.btn_save_default)
        Me.Default_description.Name = "Default_description"
        Me.Default_description.Text = "Default description"
        layout.Controls.Add(Me.Default_description)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Panel4)
        Me.s_f_map.Name = "s_f_map"
        Me.s_f_map.Text = "s f map"
        layout.Controls.Add(Me.s_f_map)
        Me.TabPage22.Name = "TabPage22"
        Me.TabPage22.Text = "TabPage22"
        Me.TabControl.TabPages.Add(Me.TabPage22)
        Me.TabPage23.Name = "TabPage23"
        Me.TabPage23.Text = "TabPage23"
        Me.TabControl.TabPages.Add(Me.TabPage23)
        Me.TabPage24.Name = "TabPage24"
        Me.TabPage24.Text = "TabPage24"
        Me.TabControl.TabPages.Add(Me.TabPage24)
        Me.in_group_tag.Name = "in_group_tag"
        Me.in_group_tag.Text = "in group tag"
        layout.Controls.Add(Me.in_group_tag)
        Me.in_group_untag.Name = "in_group_untag"
        Me.in_group_untag.Text = "in group untag"
        layout.Controls.Add(Me.in_group_untag)
        Me.in_group_suppress_not.Name = "in_group_suppress_not"
        Me.in_group_suppress_not.Text = "in group suppress not"
        layout.Controls.Add(Me.in_group_suppress_not)
        Me.in_group_suppress.Name = "in_group_suppress"
        Me.in_group_suppress.Text = "in group suppress"
        layout.Controls.Add(Me.in_group_suppress)
        Me.ToolStripButton_Close.Name = "ToolStripButton_Close"
        Me.ToolStripButton_Close.Text = "ToolStripButton Close"
        Me.ToolStrip1.Items.Add(Me.ToolStripButton_Close)
        Me.ToolStripButton1_load_now.Name = "ToolStripButton1_load_now"
        Me.ToolStripButton1_load_now.Text = "ToolStripButton1 load now"
        Me.ToolStrip1.Items.Add(Me.ToolStripButton1_load_now)
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStrip1.Items.Add(Me.ToolStripSeparator5)
        Me.ToolStripButton1_Clear.Name = "ToolStripButton1_Clear"
        Me.ToolStripButton1_Clear.Text = "ToolStripButton1 Clear"
        Me.ToolStrip1.Items.Add(Me.ToolStripButton1_Clear)
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStrip1.Items.Add(Me.ToolStripSeparator2)
        Me.ToolStripButton_Help.Name = "ToolStripButton_Help"
        Me.ToolStripButton_Help.Text = "ToolStripButton Help"
        Me.ToolStrip1.Items.Add(Me.ToolStripButton_Help)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Label1"
        layout.Controls.Add(Me.Label1)
        Me.Item_list.Name = "Item_list"
        Me.Item_list.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Item_list)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Text = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.GroupBox1)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.TabControl)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Text = "TabPage1"
        Me.TabControl.TabPages.Add(Me.TabPage1)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Text = "TabPage2"
        Me.TabControl.TabPages.Add(Me.TabPage2)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Text = "TabPage3"
        Me.TabControl.TabPages.Add(Me.TabPage3)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Text = "TabPage4"
        Me.TabControl.TabPages.Add(Me.TabPage4)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Text = "TabPage5"
        Me.TabControl.TabPages.Add(Me.TabPage5)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Text = "TabPage6"
        Me.TabControl.TabPages.Add(Me.TabPage6)
        Me.Title.Name = "Title"
        Me.Title.Text = "Title"
        layout.Controls.Add(Me.Title)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        layout.Controls.Add(Me.ShapeContainer2)
        Me.LineShape2.Name = "LineShape2"
        Me.ShapeContainer2.Shapes.Add(Me.LineShape2)
        Me.label45.Name = "label45"
        Me.label45.Text = "label45"
        layout.Controls.Add(Me.label45)
        Me.label23.Name = "label23"
        Me.label23.Text = "label23"
        layout.Controls.Add(Me.label23)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "Label8"
        layout.Controls.Add(Me.Label8)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Label7"
        layout.Controls.Add(Me.Label7)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Label6"
        layout.Controls.Add(Me.Label6)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Label5"
        layout.Controls.Add(Me.Label5)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Label4"
        layout.Controls.Add(Me.Label4)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Label2"
        layout.Controls.Add(Me.Label2)
        Me.label3.Name = "label3"
        Me.label3.Text = "label3"
        layout.Controls.Add(Me.label3)
        Me.postal_country.Name = "postal_country"
        layout.Controls.Add(Me.postal_country)
        Me.Postal_suburb.Name = "Postal_suburb"
        layout.Controls.Add(Me.Postal_suburb)
        Me.Postal_address.Name = "Postal_address"
        layout.Controls.Add(Me.Postal_address)
        Me.Residential_State_Country.Name = "Residential_State_Country"
        layout.Controls.Add(Me.Residential_State_Country)
        Me.Suburb_Format.Name = "Suburb_Format"
        layout.Controls.Add(Me.Suburb_Format)
        Me.Residential_format.Name = "Residential_format"
        layout.Controls.Add(Me.Residential_format)
        Me.Title_format.Name = "Title_format"
        layout.Controls.Add(Me.Title_format)
        Me.Given_Format.Name = "Given_Format"
        layout.Controls.Add(Me.Given_Format)
        Me.Surname_Format.Name = "Surname_Format"
        layout.Controls.Add(Me.Surname_Format)
        Me.Include_Title.Name = "Include_Title"
        Me.Include_Title.Text = "Include Title"
        layout.Controls.Add(Me.Include_Title)
        Me.Include_page_break.Name = "Include_page_break"
        Me.Include_page_break.Text = "Include page break"
        layout.Controls.Add(Me.Include_page_break)
        Me.Suppresses_Tab.Name = "Suppresses_Tab"
        Me.Suppresses_Tab.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Suppresses_Tab)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Text = "TabPage10"
        Me.TabControl.TabPages.Add(Me.TabPage10)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Text = "TabPage11"
        Me.TabControl.TabPages.Add(Me.TabPage11)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Text = "TabPage12"
        Me.TabControl.TabPages.Add(Me.TabPage12)
        Me.TabPage13.Name = "TabPage13"
        Me.TabPage13.Text = "TabPage13"
        Me.TabControl.TabPages.Add(Me.TabPage13)
        Me.TabPage14.Name = "TabPage14"
        Me.TabPage14.Text = "TabPage14"
        Me.TabControl.TabPages.Add(Me.TabPage14)
        Me.TabPage15.Name = "TabPage15"
        Me.TabPage15.Text = "TabPage15"
        Me.TabControl.TabPages.Add(Me.TabPage15)
        Me.TabPage16.Name = "TabPage16"
        Me.TabPage16.Text = "TabPage16"
        Me.TabControl.TabPages.Add(Me.TabPage16)
        Me.TabPage17.Name = "TabPage17"
        Me.TabPage17.Text = "TabPage17"
        Me.TabControl.TabPages.Add(Me.TabPage17)
        Me.TabPage18.Name = "TabPage18"
        Me.TabPage18.Text = "TabPage18"
        Me.TabControl.TabPages.Add(Me.TabPage18)
        Me.Suppress_list.Name = "Suppress_list"
        Me.Suppress_list.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Suppress_list)
        Me.suppress_title.Name = "suppress_title"
        Me.suppress_title.Text = "suppress title"
        layout.Controls.Add(Me.suppress_title)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        layout.Controls.Add(Me.ShapeContainer1)
        Me.LineShape1.Name = "LineShape1"
        Me.ShapeContainer2.Shapes.Add(Me.LineShape1)
        Me.Suppress_Surname.Name = "Suppress_Surname"
        Me.Suppress_Surname.Text = "Suppress Surname"
        layout.Controls.Add(Me.Suppress_Surname)
        Me.I_Archive.Name = "I_Archive"
        Me.I_Archive.Text = "I Archive"
        layout.Controls.Add(Me.I_Archive)
        Me.I_prospect.Name = "I_prospect"
        Me.I_prospect.Text = "I prospect"
        layout.Controls.Add(Me.I_prospect)
        Me.I_privacy.Name = "I_privacy"
        Me.I_privacy.Text = "I privacy"
        layout.Controls.Add(Me.I_privacy)
        Me.I_Contact.Name = "I_Contact"
        Me.I_Contact.Text = "I Contact"
        layout.Controls.Add(Me.I_Contact)
        Me.I_decease.Name = "I_decease"
        Me.I_decease.Text = "I decease"
        layout.Controls.Add(Me.I_decease)
        Me.I_active.Name = "I_active"
        Me.I_active.Text = "I active"
        layout.Controls.Add(Me.I_active)
        Me.F_Archive.Name = "F_Archive"
        Me.F_Archive.Text = "F Archive"
        layout.Controls.Add(Me.F_Archive)
        Me.F_prospect.Name = "F_prospect"
        Me.F_prospect.Text = "F prospect"
        layout.Controls.Add(Me.F_prospect)
        Me.F_Privacy.Name = "F_Privacy"
        Me.F_Privacy.Text = "F Privacy"
        layout.Controls.Add(Me.F_Privacy)
        Me.f_active.Name = "f_active"
        Me.f_active.Text = "f active"
        layout.Controls.Add(Me.f_active)
        Me.Add_individual_Condition.Name = "Add_individual_Condition"
        Me.Add_individual_Condition.Text = "Add individual Condition"
        layout.Controls.Add(Me.Add_individual_Condition)
        Me.in_group.Name = "in_group"
        Me.in_group.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.in_group)
        Me.status_tag.Name = "status_tag"
        Me.status_tag.Text = "status tag"
        layout.Controls.Add(Me.status_tag)
        Me.status_untag.Name = "status_untag"
        Me.status_untag.Text = "status untag"
        layout.Controls.Add(Me.status_untag)
        Me.Status_suppress_not.Name = "Status_suppress_not"
        Me.Status_suppress_not.Text = "Status suppress not"
        layout.Controls.Add(Me.Status_suppress_not)
        Me.status_suppress.Name = "status_suppress"
        Me.status_suppress.Text = "status suppress"
        layout.Controls.Add(Me.status_suppress)
        Me.Status.Name = "Status"
        Me.Status.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Status)
        Me.ministry_tag.Name = "ministry_tag"
        Me.ministry_tag.Text = "ministry tag"
        layout.Controls.Add(Me.ministry_tag)
        Me.ministry_untag.Name = "ministry_untag"
        Me.ministry_untag.Text = "ministry untag"
        layout.Controls.Add(Me.ministry_untag)
        Me.ministry_suppress_Not.Name = "ministry_suppress_Not"
        Me.ministry_suppress_Not.Text = "ministry suppress Not"
        layout.Controls.Add(Me.ministry_suppress_Not)
        Me.ministry_suppress.Name = "ministry_suppress"
        Me.ministry_suppress.Text = "ministry suppress"
        layout.Controls.Add(Me.ministry_suppress)
        Me.Ministry.Name = "Ministry"
        Me.Ministry.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Ministry)
        Me.medical_tag.Name = "medical_tag"
        Me.medical_tag.Text = "medical tag"
        layout.Controls.Add(Me.medical_tag)
        Me.medical_untag.Name = "medical_untag"
        Me.medical_untag.Text = "medical untag"
        layout.Controls.Add(Me.medical_untag)
        Me.medical_suppress_not.Name = "medical_suppress_not"
        Me.medical_suppress_not.Text = "medical suppress not"
        layout.Controls.Add(Me.medical_suppress_not)
        Me.medical_suppress.Name = "medical_suppress"
        Me.medical_suppress.Text = "medical suppress"
        layout.Controls.Add(Me.medical_suppress)
        Me.medical.Name = "medical"
        Me.medical.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.medical)
        Me.Relationship_tag.Name = "Relationship_tag"
        Me.Relationship_tag.Text = "Relationship tag"
        layout.Controls.Add(Me.Relationship_tag)
        Me.Relationship_untag.Name = "Relationship_untag"
        Me.Relationship_untag.Text = "Relationship untag"
        layout.Controls.Add(Me.Relationship_untag)
        Me.Relationship_suppress_not.Name = "Relationship_suppress_not"
        Me.Relationship_suppress_not.Text = "Relationship suppress not"
        layout.Controls.Add(Me.Relationship_suppress_not)
        Me.Relationship_suppress.Name = "Relationship_suppress"
        Me.Relationship_suppress.Text = "Relationship suppress"
        layout.Controls.Add(Me.Relationship_suppress)
        Me.Relationship.Name = "Relationship"
        Me.Relationship.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Relationship)
        Me.in_date_tag.Name = "in_date_tag"
        Me.in_date_tag.Text = "in date tag"
        layout.Controls.Add(Me.in_date_tag)
        Me.in_date_untag.Name = "in_date_untag"
        Me.in_date_untag.Text = "in date untag"
        layout.Controls.Add(Me.in_date_untag)
        Me.in_date_suppress_not.Name = "in_date_suppress_not"
        Me.in_date_suppress_not.Text = "in date suppress not"
        layout.Controls.Add(Me.in_date_suppress_not)
        Me.in_date_suppress.Name = "in_date_suppress"
        Me.in_date_suppress.Text = "in date suppress"
        layout.Controls.Add(Me.in_date_suppress)
        Me.in_date.Name = "in_date"
        Me.in_date.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.in_date)
        Me.flexi_tag.Name = "flexi_tag"
        Me.flexi_tag.Text = "flexi tag"
        layout.Controls.Add(Me.flexi_tag)
        Me.flexi_untag.Name = "flexi_untag"
        Me.flexi_untag.Text = "flexi untag"
        layout.Controls.Add(Me.flexi_untag)
        Me.Flexi_suppress_not.Name = "Flexi_suppress_not"
        Me.Flexi_suppress_not.Text = "Flexi suppress not"
        layout.Controls.Add(Me.Flexi_suppress_not)
        Me.Flexi_suppress.Name = "Flexi_suppress"
        Me.Flexi_suppress.Text = "Flexi suppress"
        layout.Controls.Add(Me.Flexi_suppress)
        Me.Flexi.Name = "Flexi"
        Me.Flexi.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Flexi)
        Me.sms_list_tag.Name = "sms_list_tag"
        Me.sms_list_tag.Text = "sms list tag"
        layout.Controls.Add(Me.sms_list_tag)
        Me.sms_list_untag.Name = "sms_list_untag"
        Me.sms_list_untag.Text = "sms list untag"
        layout.Controls.Add(Me.sms_list_untag)
        Me.sms_suppress_not.Name = "sms_suppress_not"
        Me.sms_suppress_not.Text = "sms suppress not"
        layout.Controls.Add(Me.sms_suppress_not)
        Me.sms_suppress.Name = "sms_suppress"
        Me.sms_suppress.Text = "sms suppress"
        layout.Controls.Add(Me.sms_suppress)
        Me.Sms_list.Name = "Sms_list"
        Me.Sms_list.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Sms_list)
        Me.email_tag.Name = "email_tag"
        Me.email_tag.Text = "email tag"
        layout.Controls.Add(Me.email_tag)
        Me.email_untag.Name = "email_untag"
        Me.email_untag.Text = "email untag"
        layout.Controls.Add(Me.email_untag)
        Me.Email_suppress_not.Name = "Email_suppress_not"
        Me.Email_suppress_not.Text = "Email suppress not"
        layout.Controls.Add(Me.Email_suppress_not)
        Me.Email_suppress.Name = "Email_suppress"
        Me.Email_suppress.Text = "Email suppress"
        layout.Controls.Add(Me.Email_suppress)
        Me.Email_List.Name = "Email_List"
        Me.Email_List.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Email_List)
        Me.fm_group_tag.Name = "fm_group_tag"
        Me.fm_group_tag.Text = "fm group tag"
        layout.Controls.Add(Me.fm_group_tag)
        Me.fm_group_untag.Name = "fm_group_untag"
        Me.fm_group_untag.Text = "fm group untag"
        layout.Controls.Add(Me.fm_group_untag)
        Me.Fm_group_suppress_not.Name = "Fm_group_suppress_not"
        Me.Fm_group_suppress_not.Text = "Fm group suppress not"
        layout.Controls.Add(Me.Fm_group_suppress_not)
        Me.Fm_group_suppress.Name = "Fm_group_suppress"
        Me.Fm_group_suppress.Text = "Fm group suppress"
        layout.Controls.Add(Me.Fm_group_suppress)
        Me.fm_Group.Name = "fm_Group"
        Me.fm_Group.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.fm_Group)
        Me.fm_date_tag.Name = "fm_date_tag"
        Me.fm_date_tag.Text = "fm date tag"
        layout.Controls.Add(Me.fm_date_tag)
        Me.fm_date_untag.Name = "fm_date_untag"
        Me.fm_date_untag.Text = "fm date untag"
        layout.Controls.Add(Me.fm_date_untag)
        Me.fm_date_suppress_not.Name = "fm_date_suppress_not"
        Me.fm_date_suppress_not.Text = "fm date suppress not"
        layout.Controls.Add(Me.fm_date_suppress_not)
        Me.fm_date_suppress.Name = "fm_date_suppress"
        Me.fm_date_suppress.Text = "fm date suppress"
        layout.Controls.Add(Me.fm_date_suppress)
        Me.fm_date.Name = "fm_date"
        Me.fm_date.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.fm_date)
        Me.Label19.Name = "Label19"
        Me.Label19.Text = "Label19"
        layout.Controls.Add(Me.Label19)
        Me.Child_year_birth.Name = "Child_year_birth"
        Me.Child_year_birth.Text = "Child year birth"
        layout.Controls.Add(Me.Child_year_birth)
        Me.Add_Space.Name = "Add_Space"
        Me.Add_Space.Text = "Add Space"
        layout.Controls.Add(Me.Add_Space)
        Me.Misc_background.Name = "Misc_background"
        Me.Misc_background.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Misc_background)
        Me.Misc_Panel2.Name = "Misc_Panel2"
        Me.Misc_Panel2.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Misc_Panel2)
        Me.s_p_Surname.Name = "s_p_Surname"
        Me.s_p_Surname.Text = "s p Surname"
        layout.Controls.Add(Me.s_p_Surname)
        Me.s_p_Preferred_Name.Name = "s_p_Preferred_Name"
        Me.s_p_Preferred_Name.Text = "s p Preferred Name"
        layout.Controls.Add(Me.s_p_Preferred_Name)
        Me.Across_Columns.Name = "Across_Columns"
        Me.Across_Columns.Text = "Across Columns"
        layout.Controls.Add(Me.Across_Columns)
        Me.Down_Columns.Name = "Down_Columns"
        Me.Down_Columns.Text = "Down Columns"
        layout.Controls.Add(Me.Down_Columns)
        Me.Controls.Add(layout)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.Controls.Add(Me.ToolStrip1)
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.Name = "Format_Page"
        Me.Text = "Format Page"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
