Partial Class Format_Page
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents ToolStripButton_Close As ToolStripButton
    Friend WithEvents ToolStripButton1_load_now As ToolStripButton
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents ToolStripButton1_Clear As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents ToolStripButton_Help As ToolStripButton
    Friend WithEvents Label1 As Label
    Friend WithEvents Item_list As ListBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents TabControl As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents TabPage4 As TabPage
    Friend WithEvents TabPage5 As TabPage
    Friend WithEvents TabPage6 As TabPage
    Friend WithEvents Title As Label
    Friend WithEvents ShapeContainer2 As PowerPacks.ShapeContainer
    Friend WithEvents LineShape2 As PowerPacks.LineShape
    Friend WithEvents label45 As Label
    Friend WithEvents label23 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents label3 As Label
    Friend WithEvents postal_country As ComboBox
    Friend WithEvents Postal_suburb As ComboBox
    Friend WithEvents Postal_address As ComboBox
    Friend WithEvents Residential_State_Country As ComboBox
    Friend WithEvents Suburb_Format As ComboBox
    Friend WithEvents Residential_format As ComboBox
    Friend WithEvents Title_format As ComboBox
    Friend WithEvents Given_Format As ComboBox
    Friend WithEvents Surname_Format As ComboBox
    Friend WithEvents Include_Title As CheckBox
    Friend WithEvents Include_page_break As CheckBox
    Friend WithEvents Suppresses_Tab As TabControl
    Friend WithEvents TabPage10 As TabPage
    Friend WithEvents TabPage11 As TabPage
    Friend WithEvents TabPage12 As TabPage
    Friend WithEvents TabPage13 As TabPage
    Friend WithEvents TabPage14 As TabPage
    Friend WithEvents TabPage15 As TabPage
    Friend WithEvents TabPage16 As TabPage
    Friend WithEvents TabPage17 As TabPage
    Friend WithEvents TabPage18 As TabPage
    Friend WithEvents Suppress_list As ListBox
    Friend WithEvents suppress_title As Label
    Friend WithEvents ShapeContainer1 As PowerPacks.ShapeContainer
    Friend WithEvents LineShape1 As PowerPacks.LineShape
    Friend WithEvents Suppress_Surname As CheckBox
    Friend WithEvents I_Archive As CheckBox
    Friend WithEvents I_prospect As CheckBox
    Friend WithEvents I_privacy As CheckBox
    Friend WithEvents I_Contact As CheckBox
    Friend WithEvents I_decease As CheckBox
    Friend WithEvents I_active As CheckBox
    Friend WithEvents F_Archive As CheckBox
    Friend WithEvents F_prospect As CheckBox
    Friend WithEvents F_Privacy As CheckBox
    Friend WithEvents f_active As CheckBox
    Friend WithEvents Add_individual_Condition As CheckBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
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
        CType(Me.current_logo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.current_watermark, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Portrait_on_display, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Portrait_background, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.alpha_panel.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.TabPage14.SuspendLayout()
        Me.TabPage18.SuspendLayout()
        Me.ShapeContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Add_Family_Condition
        '
        Me.Add_Family_Condition.Location = New System.Drawing.Point(12, 60)
        Me.Add_Family_Condition.AutoSize = True
        Me.Add_Family_Condition.Text = "Add Family Condition"
        Me.Add_Family_Condition.Name = "Add_Family_Condition"
        '
        'title_list
        '
        Me.title_list.Location = New System.Drawing.Point(202, 60)
        Me.title_list.Size = New System.Drawing.Size(180, 150)
        Me.title_list.Name = "title_list"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(338, 244)
        Me.Label10.Size = New System.Drawing.Size(27, 16)
        Me.Label10.Text = "cm"
        Me.Label10.Name = "Label10"
        '
        'title_input
        '
        Me.title_input.Location = New System.Drawing.Point(14, 30)
        Me.title_input.Size = New System.Drawing.Size(527, 22)
        Me.title_input.Name = "title_input"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(338, 216)
        Me.Label9.Size = New System.Drawing.Size(27, 16)
        Me.Label9.Text = "cm"
        Me.Label9.Name = "Label9"
        '
        'btn_title_save
        '
        Me.btn_title_save.Location = New System.Drawing.Point(392, 60)
        Me.btn_title_save.Size = New System.Drawing.Size(180, 23)
        Me.btn_title_save.Text = "btn title save"
        Me.btn_title_save.Name = "btn_title_save"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(59, 563)
        Me.Button1.Size = New System.Drawing.Size(121, 43)
        Me.Button1.Text = "&Tagging"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Name = "Button1"
        '
        'btn_title_down
        '
        Me.btn_title_down.Location = New System.Drawing.Point(582, 60)
        Me.btn_title_down.Size = New System.Drawing.Size(180, 23)
        Me.btn_title_down.Text = "btn title down"
        Me.btn_title_down.Name = "btn_title_down"
        '
        'btn_title_up
        '
        Me.btn_title_up.Location = New System.Drawing.Point(12, 92)
        Me.btn_title_up.Size = New System.Drawing.Size(180, 23)
        Me.btn_title_up.Text = "btn title up"
        Me.btn_title_up.Name = "btn_title_up"
        '
        'btn_title_delete
        '
        Me.btn_title_delete.Location = New System.Drawing.Point(202, 92)
        Me.btn_title_delete.Size = New System.Drawing.Size(180, 23)
        Me.btn_title_delete.Text = "btn title delete"
        Me.btn_title_delete.Name = "btn_title_delete"
        '
        'Include_logo
        '
        Me.Include_logo.Location = New System.Drawing.Point(392, 92)
        Me.Include_logo.AutoSize = True
        Me.Include_logo.Text = "Include logo"
        Me.Include_logo.Name = "Include_logo"
        '
        'Include_church_name
        '
        Me.Include_church_name.Location = New System.Drawing.Point(582, 92)
        Me.Include_church_name.AutoSize = True
        Me.Include_church_name.Text = "Include church name"
        Me.Include_church_name.Name = "Include_church_name"
        '
        'Include_filters
        '
        Me.Include_filters.Location = New System.Drawing.Point(12, 124)
        Me.Include_filters.AutoSize = True
        Me.Include_filters.Text = "Include filters"
        Me.Include_filters.Name = "Include_filters"
        '
        'include_Date
        '
        Me.include_Date.Location = New System.Drawing.Point(202, 124)
        Me.include_Date.AutoSize = True
        Me.include_Date.Text = "include Date"
        Me.include_Date.Name = "include_Date"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(17, 77)
        Me.Label11.Size = New System.Drawing.Size(225, 17)
        Me.Label11.Text = "Surname"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label11.Name = "Label11"
        '
        'TabPage19
        '
        Me.TabPage19.Text = "TabPage19"
        Me.TabPage19.Name = "TabPage19"
        Me.TabPage19.UseVisualStyleBackColor = True
        '
        'TabPage20
        '
        Me.TabPage20.Text = "TabPage20"
        Me.TabPage20.Name = "TabPage20"
        Me.TabPage20.UseVisualStyleBackColor = True
        '
        'Logo_listbox
        '
        Me.Logo_listbox.Location = New System.Drawing.Point(11, 32)
        Me.Logo_listbox.Size = New System.Drawing.Size(286, 228)
        Me.Logo_listbox.Name = "Logo_listbox"
        '
        'btn_add_logo
        '
        Me.btn_add_logo.Location = New System.Drawing.Point(305, 277)
        Me.btn_add_logo.Size = New System.Drawing.Size(110, 43)
        Me.btn_add_logo.Text = "Add"
        Me.btn_add_logo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_add_logo.Name = "btn_add_logo"
        '
        'btn_delete_logo
        '
        Me.btn_delete_logo.Location = New System.Drawing.Point(189, 277)
        Me.btn_delete_logo.Size = New System.Drawing.Size(110, 43)
        Me.btn_delete_logo.Text = "&Delete"
        Me.btn_delete_logo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_delete_logo.Name = "btn_delete_logo"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(423, 40)
        Me.Label12.Size = New System.Drawing.Size(48, 16)
        Me.Label12.Text = "Target"
        Me.Label12.Name = "Label12"
        '
        'current_logo
        '
        Me.current_logo.Location = New System.Drawing.Point(315, 32)
        Me.current_logo.Size = New System.Drawing.Size(216, 133)
        Me.current_logo.Name = "current_logo"
        '
        'r_small
        '
        Me.r_small.Location = New System.Drawing.Point(392, 124)
        Me.r_small.AutoSize = True
        Me.r_small.Text = "r small"
        Me.r_small.Name = "r_small"
        '
        'r_auto
        '
        Me.r_auto.Location = New System.Drawing.Point(582, 124)
        Me.r_auto.AutoSize = True
        Me.r_auto.Text = "r auto"
        Me.r_auto.Name = "r_auto"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(38, 308)
        Me.Label13.Size = New System.Drawing.Size(60, 16)
        Me.Label13.Text = "Columns"
        Me.Label13.Name = "Label13"
        '
        'r_Large
        '
        Me.r_Large.Location = New System.Drawing.Point(12, 156)
        Me.r_Large.AutoSize = True
        Me.r_Large.Text = "r Large"
        Me.r_Large.Name = "r_Large"
        '
        'r_medium
        '
        Me.r_medium.Location = New System.Drawing.Point(202, 156)
        Me.r_medium.AutoSize = True
        Me.r_medium.Text = "r medium"
        Me.r_medium.Name = "r_medium"
        '
        'thick_line
        '
        Me.thick_line.Location = New System.Drawing.Point(392, 156)
        Me.thick_line.AutoSize = True
        Me.thick_line.Text = "thick line"
        Me.thick_line.Name = "thick_line"
        '
        'thin_line
        '
        Me.thin_line.Location = New System.Drawing.Point(582, 156)
        Me.thin_line.AutoSize = True
        Me.thin_line.Text = "thin line"
        Me.thin_line.Name = "thin_line"
        '
        'alignment_right
        '
        Me.alignment_right.Location = New System.Drawing.Point(12, 188)
        Me.alignment_right.AutoSize = True
        Me.alignment_right.Text = "alignment right"
        Me.alignment_right.Name = "alignment_right"
        '
        'alignment_middle
        '
        Me.alignment_middle.Location = New System.Drawing.Point(202, 188)
        Me.alignment_middle.AutoSize = True
        Me.alignment_middle.Text = "alignment middle"
        Me.alignment_middle.Name = "alignment_middle"
        '
        'alignment_left
        '
        Me.alignment_left.Location = New System.Drawing.Point(392, 188)
        Me.alignment_left.AutoSize = True
        Me.alignment_left.Text = "alignment left"
        Me.alignment_left.Name = "alignment_left"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(49, 88)
        Me.Label14.Size = New System.Drawing.Size(586, 113)
        Me.Label14.Text = "Label14"
        Me.Label14.Name = "Label14"
        '
        'Vision_footer
        '
        Me.Vision_footer.Location = New System.Drawing.Point(582, 188)
        Me.Vision_footer.AutoSize = True
        Me.Vision_footer.Text = "Vision footer"
        Me.Vision_footer.Name = "Vision_footer"
        '
        'Vision_header
        '
        Me.Vision_header.Location = New System.Drawing.Point(12, 220)
        Me.Vision_header.AutoSize = True
        Me.Vision_header.Text = "Vision header"
        Me.Vision_header.Name = "Vision_header"
        '
        'Panel3
        '
        Me.Panel3.Location = New System.Drawing.Point(90, 51)
        Me.Panel3.Size = New System.Drawing.Size(223, 25)
        Me.Panel3.Name = "Panel3"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Btn_down)
        Me.Panel2.Location = New System.Drawing.Point(6, 10)
        Me.Panel2.Size = New System.Drawing.Size(146, 73)
        Me.Panel2.Name = "Panel2"
        '
        'Font_size
        '
        Me.Font_size.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Font_size.Location = New System.Drawing.Point(331, 71)
        Me.Font_size.Size = New System.Drawing.Size(50, 24)
        Me.Font_size.Name = "Font_size"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(75, 216)
        Me.Label16.Size = New System.Drawing.Size(29, 16)
        Me.Label16.Text = "Left"
        Me.Label16.Name = "Label16"
        '
        'Vision_text
        '
        Me.Vision_text.Location = New System.Drawing.Point(202, 220)
        Me.Vision_text.Size = New System.Drawing.Size(180, 23)
        Me.Vision_text.Name = "Vision_text"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(3, 9)
        Me.Label17.Size = New System.Drawing.Size(38, 16)
        Me.Label17.Text = "Audit"
        Me.Label17.Name = "Label17"
        '
        'WaterMark
        '
        Me.WaterMark.Text = "WaterMark"
        Me.WaterMark.Name = "WaterMark"
        Me.WaterMark.UseVisualStyleBackColor = True
        '
        'Water_mark_image
        '
        Me.Water_mark_image.Location = New System.Drawing.Point(392, 220)
        Me.Water_mark_image.Size = New System.Drawing.Size(180, 150)
        Me.Water_mark_image.Name = "Water_mark_image"
        '
        'btn_add_water_mark
        '
        Me.btn_add_water_mark.Location = New System.Drawing.Point(582, 220)
        Me.btn_add_water_mark.Size = New System.Drawing.Size(180, 23)
        Me.btn_add_water_mark.Text = "btn add water mark"
        Me.btn_add_water_mark.Name = "btn_add_water_mark"
        '
        'btn_delete_watermark
        '
        Me.btn_delete_watermark.Location = New System.Drawing.Point(12, 252)
        Me.btn_delete_watermark.Size = New System.Drawing.Size(180, 23)
        Me.btn_delete_watermark.Text = "btn delete watermark"
        Me.btn_delete_watermark.Name = "btn_delete_watermark"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(41, 9)
        Me.Label18.Size = New System.Drawing.Size(86, 16)
        Me.Label18.Text = "Incident Date"
        Me.Label18.Name = "Label18"
        '
        'Include_watermark
        '
        Me.Include_watermark.Location = New System.Drawing.Point(202, 252)
        Me.Include_watermark.AutoSize = True
        Me.Include_watermark.Text = "Include watermark"
        Me.Include_watermark.Name = "Include_watermark"
        '
        'current_watermark
        '
        Me.current_watermark.Location = New System.Drawing.Point(392, 252)
        Me.current_watermark.Size = New System.Drawing.Size(180, 150)
        Me.current_watermark.Name = "current_watermark"
        '
        'watermark_panel
        '
        Me.watermark_panel.Location = New System.Drawing.Point(582, 252)
        Me.watermark_panel.Size = New System.Drawing.Size(180, 150)
        Me.watermark_panel.Name = "watermark_panel"
        '
        'watermark_Transparent
        '
        Me.watermark_Transparent.Location = New System.Drawing.Point(12, 284)
        Me.watermark_Transparent.AutoSize = True
        Me.watermark_Transparent.Text = "watermark Transparent"
        Me.watermark_Transparent.Name = "watermark_Transparent"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(14, 187)
        Me.Label26.Size = New System.Drawing.Size(81, 16)
        Me.Label26.Text = "Back Colour"
        Me.Label26.Name = "Label26"
        '
        'watermark_position
        '
        Me.watermark_position.Location = New System.Drawing.Point(202, 284)
        Me.watermark_position.Size = New System.Drawing.Size(180, 23)
        Me.watermark_position.Name = "watermark_position"
        '
        'watermark_sizemode
        '
        Me.watermark_sizemode.Location = New System.Drawing.Point(392, 284)
        Me.watermark_sizemode.Size = New System.Drawing.Size(180, 23)
        Me.watermark_sizemode.Name = "watermark_sizemode"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Text = "Line Weight"
        Me.Label27.Location = New System.Drawing.Point(582, 284)
        Me.Label27.Name = "Label27"
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(262, 218)
        Me.Label28.Size = New System.Drawing.Size(200, 16)
        Me.Label28.Text = "Total Amount Received:"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label28.Name = "Label28"
        '
        'watermark_print_on_pages
        '
        Me.watermark_print_on_pages.Location = New System.Drawing.Point(12, 316)
        Me.watermark_print_on_pages.Size = New System.Drawing.Size(180, 23)
        Me.watermark_print_on_pages.Name = "watermark_print_on_pages"
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(265, 241)
        Me.Label29.Size = New System.Drawing.Size(197, 16)
        Me.Label29.Text = "Average Amount Received:"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label29.Name = "Label29"
        '
        'page_display
        '
        Me.page_display.Location = New System.Drawing.Point(202, 316)
        Me.page_display.AutoSize = True
        Me.page_display.Text = "page display"
        Me.page_display.Name = "page_display"
        '
        'Include_data
        '
        Me.Include_data.Location = New System.Drawing.Point(392, 316)
        Me.Include_data.AutoSize = True
        Me.Include_data.Text = "Include data"
        Me.Include_data.Name = "Include_data"
        '
        'Include_tag
        '
        Me.Include_tag.Location = New System.Drawing.Point(582, 316)
        Me.Include_tag.AutoSize = True
        Me.Include_tag.Text = "Include tag"
        Me.Include_tag.Name = "Include_tag"
        '
        'include_more
        '
        Me.include_more.Location = New System.Drawing.Point(12, 348)
        Me.include_more.AutoSize = True
        Me.include_more.Text = "include more"
        Me.include_more.Name = "include_more"
        '
        'include_conditions
        '
        Me.include_conditions.Location = New System.Drawing.Point(202, 348)
        Me.include_conditions.AutoSize = True
        Me.include_conditions.Text = "include conditions"
        Me.include_conditions.Name = "include_conditions"
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.Label18)
        Me.TabPage8.Controls.Add(Me.Label34)
        Me.TabPage8.Location = New System.Drawing.Point(4, 47)
        Me.TabPage8.Size = New System.Drawing.Size(612, 449)
        Me.TabPage8.Text = "Visit"
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'new_title
        '
        Me.new_title.Location = New System.Drawing.Point(392, 348)
        Me.new_title.Size = New System.Drawing.Size(180, 23)
        Me.new_title.Name = "new_title"
        '
        'Replace_header_title
        '
        Me.Replace_header_title.Location = New System.Drawing.Point(582, 348)
        Me.Replace_header_title.AutoSize = True
        Me.Replace_header_title.Text = "Replace header title"
        Me.Replace_header_title.Name = "Replace_header_title"
        '
        'suppress_page_numbering
        '
        Me.suppress_page_numbering.AutoSize = True
        Me.suppress_page_numbering.Location = New System.Drawing.Point(125, 230)
        Me.suppress_page_numbering.Size = New System.Drawing.Size(186, 20)
        Me.suppress_page_numbering.Text = "Suppress page numbering"
        Me.suppress_page_numbering.Name = "suppress_page_numbering"
        '
        'force_break_between_records
        '
        Me.force_break_between_records.AutoSize = True
        Me.force_break_between_records.Location = New System.Drawing.Point(31, 73)
        Me.force_break_between_records.Size = New System.Drawing.Size(135, 20)
        Me.force_break_between_records.Text = "Force page break"
        Me.force_break_between_records.Name = "force_break_between_records"
        '
        'after_alpha
        '
        Me.after_alpha.AutoSize = True
        Me.after_alpha.Location = New System.Drawing.Point(211, 99)
        Me.after_alpha.Size = New System.Drawing.Size(178, 20)
        Me.after_alpha.Text = "After alphabetical change"
        Me.after_alpha.Name = "after_alpha"
        '
        'After_record
        '
        Me.After_record.AutoSize = True
        Me.After_record.Checked = True
        Me.After_record.Location = New System.Drawing.Point(84, 99)
        Me.After_record.Size = New System.Drawing.Size(106, 20)
        Me.After_record.Text = "After a record"
        Me.After_record.Name = "After_record"
        '
        'hide_header
        '
        Me.hide_header.Location = New System.Drawing.Point(12, 380)
        Me.hide_header.AutoSize = True
        Me.hide_header.Text = "hide header"
        Me.hide_header.Name = "hide_header"
        '
        'Hide_footer
        '
        Me.Hide_footer.Location = New System.Drawing.Point(202, 380)
        Me.Hide_footer.AutoSize = True
        Me.Hide_footer.Text = "Hide footer"
        Me.Hide_footer.Name = "Hide_footer"
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(338, 308)
        Me.Label20.Size = New System.Drawing.Size(27, 16)
        Me.Label20.Text = "cm"
        Me.Label20.Name = "Label20"
        '
        'Add_Alphabetical
        '
        Me.Add_Alphabetical.AutoSize = True
        Me.Add_Alphabetical.Location = New System.Drawing.Point(20, 26)
        Me.Add_Alphabetical.Size = New System.Drawing.Size(229, 20)
        Me.Add_Alphabetical.Text = "Add alphabetical letter separators"
        Me.Add_Alphabetical.Name = "Add_Alphabetical"
        '
        'alpha_font
        '
        Me.alpha_font.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.alpha_font.Location = New System.Drawing.Point(290, 11)
        Me.alpha_font.Size = New System.Drawing.Size(56, 24)
        Me.alpha_font.Name = "alpha_font"
        '
        'alpha_panel
        '
        Me.alpha_panel.Controls.Add(Me.Label26)
        Me.alpha_panel.Controls.Add(Me.alpha_font)
        Me.alpha_panel.Controls.Add(Me.alpha_middle)
        Me.alpha_panel.Controls.Add(Me.alpha_right)
        Me.alpha_panel.Controls.Add(Me.alpha_left)
        Me.alpha_panel.Controls.Add(Me.Label22)
        Me.alpha_panel.Controls.Add(Me.alpha_bold)
        Me.alpha_panel.Controls.Add(Me.Font_Display)
        Me.alpha_panel.Controls.Add(Me.Alpha_Italic)
        Me.alpha_panel.Controls.Add(Me.Label25)
        Me.alpha_panel.Location = New System.Drawing.Point(20, 75)
        Me.alpha_panel.Size = New System.Drawing.Size(383, 303)
        Me.alpha_panel.Name = "alpha_panel"
        '
        'alpha_middle
        '
        Me.alpha_middle.AutoSize = True
        Me.alpha_middle.Location = New System.Drawing.Point(167, 90)
        Me.alpha_middle.Size = New System.Drawing.Size(67, 20)
        Me.alpha_middle.Text = "Middle"
        Me.alpha_middle.Name = "alpha_middle"
        '
        'alpha_right
        '
        Me.alpha_right.AutoSize = True
        Me.alpha_right.Location = New System.Drawing.Point(236, 90)
        Me.alpha_right.Size = New System.Drawing.Size(57, 20)
        Me.alpha_right.Text = "Right"
        Me.alpha_right.Name = "alpha_right"
        '
        'alpha_left
        '
        Me.alpha_left.AutoSize = True
        Me.alpha_left.Checked = True
        Me.alpha_left.Location = New System.Drawing.Point(101, 90)
        Me.alpha_left.Size = New System.Drawing.Size(43, 20)
        Me.alpha_left.Text = "left"
        Me.alpha_left.Name = "alpha_left"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(40, 91)
        Me.Label22.Size = New System.Drawing.Size(55, 16)
        Me.Label22.Text = "location"
        Me.Label22.Name = "Label22"
        '
        'alpha_bold
        '
        Me.alpha_bold.AutoSize = True
        Me.alpha_bold.Location = New System.Drawing.Point(101, 50)
        Me.alpha_bold.Size = New System.Drawing.Size(55, 20)
        Me.alpha_bold.Text = "Bold"
        Me.alpha_bold.Name = "alpha_bold"
        '
        'object_font_panel
        '
        Me.object_font_panel.Location = New System.Drawing.Point(392, 380)
        Me.object_font_panel.Size = New System.Drawing.Size(180, 150)
        Me.object_font_panel.Name = "object_font_panel"
        '
        'object_bold
        '
        Me.object_bold.Location = New System.Drawing.Point(582, 380)
        Me.object_bold.AutoSize = True
        Me.object_bold.Text = "object bold"
        Me.object_bold.Name = "object_bold"
        '
        'object_font
        '
        Me.object_font.Location = New System.Drawing.Point(12, 412)
        Me.object_font.Size = New System.Drawing.Size(180, 23)
        Me.object_font.Name = "object_font"
        '
        'Change_object_font
        '
        Me.Change_object_font.Location = New System.Drawing.Point(202, 412)
        Me.Change_object_font.AutoSize = True
        Me.Change_object_font.Text = "Change object font"
        Me.Change_object_font.Name = "Change_object_font"
        '
        'hide_title
        '
        Me.hide_title.Location = New System.Drawing.Point(392, 412)
        Me.hide_title.AutoSize = True
        Me.hide_title.Text = "hide title"
        Me.hide_title.Name = "hide_title"
        '
        'Font_Display
        '
        Me.Font_Display.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Font_Display.Location = New System.Drawing.Point(97, 11)
        Me.Font_Display.Size = New System.Drawing.Size(187, 23)
        Me.Font_Display.Name = "Font_Display"
        '
        'Vision_font_display
        '
        Me.Vision_font_display.Location = New System.Drawing.Point(582, 412)
        Me.Vision_font_display.Size = New System.Drawing.Size(180, 23)
        Me.Vision_font_display.Name = "Vision_font_display"
        '
        'Object_font_name
        '
        Me.Object_font_name.Location = New System.Drawing.Point(12, 444)
        Me.Object_font_name.Size = New System.Drawing.Size(180, 23)
        Me.Object_font_name.Name = "Object_font_name"
        '
        'Alpha_underline
        '
        Me.Alpha_underline.Location = New System.Drawing.Point(202, 444)
        Me.Alpha_underline.AutoSize = True
        Me.Alpha_underline.Text = "Alpha underline"
        Me.Alpha_underline.Name = "Alpha_underline"
        '
        'Alpha_Italic
        '
        Me.Alpha_Italic.AutoSize = True
        Me.Alpha_Italic.Location = New System.Drawing.Point(167, 50)
        Me.Alpha_Italic.Size = New System.Drawing.Size(54, 20)
        Me.Alpha_Italic.Text = "Italic"
        Me.Alpha_Italic.Name = "Alpha_Italic"
        '
        'object_underline
        '
        Me.object_underline.Location = New System.Drawing.Point(392, 444)
        Me.object_underline.AutoSize = True
        Me.object_underline.Text = "object underline"
        Me.object_underline.Name = "object_underline"
        '
        'Object_italic
        '
        Me.Object_italic.Location = New System.Drawing.Point(582, 444)
        Me.Object_italic.AutoSize = True
        Me.Object_italic.Text = "Object italic"
        Me.Object_italic.Name = "Object_italic"
        '
        'vision_underline
        '
        Me.vision_underline.Location = New System.Drawing.Point(12, 476)
        Me.vision_underline.AutoSize = True
        Me.vision_underline.Text = "vision underline"
        Me.vision_underline.Name = "vision_underline"
        '
        'Vision_italic
        '
        Me.Vision_italic.Location = New System.Drawing.Point(202, 476)
        Me.Vision_italic.AutoSize = True
        Me.Vision_italic.Text = "Vision italic"
        Me.Vision_italic.Name = "Vision_italic"
        '
        'Vision_bold
        '
        Me.Vision_bold.Location = New System.Drawing.Point(392, 476)
        Me.Vision_bold.AutoSize = True
        Me.Vision_bold.Text = "Vision bold"
        Me.Vision_bold.Name = "Vision_bold"
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(-1, 640)
        Me.Label15.Size = New System.Drawing.Size(128, 18)
        Me.Label15.Text = "* = Required Fields"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label15.Name = "Label15"
        '
        'Vision_format_colour
        '
        Me.Vision_format_colour.Location = New System.Drawing.Point(582, 476)
        Me.Vision_format_colour.Size = New System.Drawing.Size(180, 23)
        Me.Vision_format_colour.Name = "Vision_format_colour"
        '
        'Object_colour
        '
        Me.Object_colour.Location = New System.Drawing.Point(12, 508)
        Me.Object_colour.Size = New System.Drawing.Size(180, 23)
        Me.Object_colour.Name = "Object_colour"
        '
        'Alpha_colour
        '
        Me.Alpha_colour.Location = New System.Drawing.Point(202, 508)
        Me.Alpha_colour.Size = New System.Drawing.Size(180, 23)
        Me.Alpha_colour.Name = "Alpha_colour"
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.Label17)
        Me.TabPage9.Location = New System.Drawing.Point(4, 47)
        Me.TabPage9.Size = New System.Drawing.Size(612, 449)
        Me.TabPage9.Text = "sub"
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(23, 12)
        Me.Label21.Size = New System.Drawing.Size(190, 18)
        Me.Label21.Text = "Custom Report Page Setup"
        Me.Label21.Name = "Label21"
        '
        'Fontsss
        '
        Me.Fontsss.Location = New System.Drawing.Point(392, 508)
        Me.Fontsss.AutoSize = True
        Me.Fontsss.Text = "Fontsss"
        Me.Fontsss.Name = "Fontsss"
        '
        'water_color
        '
        Me.water_color.Location = New System.Drawing.Point(582, 508)
        Me.water_color.Size = New System.Drawing.Size(180, 23)
        Me.water_color.Name = "water_color"
        '
        'water_font
        '
        Me.water_font.Location = New System.Drawing.Point(12, 540)
        Me.water_font.Size = New System.Drawing.Size(180, 23)
        Me.water_font.Name = "water_font"
        '
        'water_font_size
        '
        Me.water_font_size.Location = New System.Drawing.Point(202, 540)
        Me.water_font_size.Size = New System.Drawing.Size(180, 23)
        Me.water_font_size.Name = "water_font_size"
        '
        'Include_text_water
        '
        Me.Include_text_water.Location = New System.Drawing.Point(392, 540)
        Me.Include_text_water.AutoSize = True
        Me.Include_text_water.Text = "Include text water"
        Me.Include_text_water.Name = "Include_text_water"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(19, 139)
        Me.Label25.Size = New System.Drawing.Size(76, 16)
        Me.Label25.Text = "Text Colour"
        Me.Label25.Name = "Label25"
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(338, 397)
        Me.Label24.Size = New System.Drawing.Size(27, 16)
        Me.Label24.Text = "cm"
        Me.Label24.Name = "Label24"
        '
        'water_angle
        '
        Me.water_angle.Location = New System.Drawing.Point(582, 540)
        Me.water_angle.Size = New System.Drawing.Size(180, 23)
        Me.water_angle.Name = "water_angle"
        '
        'Water_text
        '
        Me.Water_text.Location = New System.Drawing.Point(12, 572)
        Me.Water_text.Size = New System.Drawing.Size(180, 23)
        Me.Water_text.Name = "Water_text"
        '
        'water_panel
        '
        Me.water_panel.Location = New System.Drawing.Point(202, 572)
        Me.water_panel.Size = New System.Drawing.Size(180, 150)
        Me.water_panel.Name = "water_panel"
        '
        'Panel1
        '
        Me.Panel1.Location = New System.Drawing.Point(580, 435)
        Me.Panel1.Size = New System.Drawing.Size(215, 72)
        Me.Panel1.Name = "Panel1"
        '
        'h_preffer_name
        '
        Me.h_preffer_name.AutoSize = True
        Me.h_preffer_name.Location = New System.Drawing.Point(24, 47)
        Me.h_preffer_name.Size = New System.Drawing.Size(160, 20)
        Me.h_preffer_name.Text = "Preferred Given Name"
        Me.h_preffer_name.Name = "h_preffer_name"
        '
        'h_p_mobile
        '
        Me.h_p_mobile.AutoSize = True
        Me.h_p_mobile.Location = New System.Drawing.Point(464, 99)
        Me.h_p_mobile.Size = New System.Drawing.Size(125, 20)
        Me.h_p_mobile.Text = "Personal Mobile"
        Me.h_p_mobile.Name = "h_p_mobile"
        '
        'h_f_mobile
        '
        Me.h_f_mobile.AutoSize = True
        Me.h_f_mobile.Location = New System.Drawing.Point(464, 73)
        Me.h_f_mobile.Size = New System.Drawing.Size(114, 20)
        Me.h_f_mobile.Text = "Family Mobile "
        Me.h_f_mobile.Name = "h_f_mobile"
        '
        'h_f_phone
        '
        Me.h_f_phone.AutoSize = True
        Me.h_f_phone.Location = New System.Drawing.Point(464, 47)
        Me.h_f_phone.Size = New System.Drawing.Size(109, 20)
        Me.h_f_phone.Text = "Family Phone"
        Me.h_f_phone.Name = "h_f_phone"
        '
        'h_b_fax
        '
        Me.h_b_fax.AutoSize = True
        Me.h_b_fax.Location = New System.Drawing.Point(246, 151)
        Me.h_b_fax.Size = New System.Drawing.Size(107, 20)
        Me.h_b_fax.Text = "Business Fax"
        Me.h_b_fax.Name = "h_b_fax"
        '
        'h_f_fax
        '
        Me.h_f_fax.AutoSize = True
        Me.h_f_fax.Location = New System.Drawing.Point(246, 125)
        Me.h_f_fax.Size = New System.Drawing.Size(92, 20)
        Me.h_f_fax.Text = "Family Fax"
        Me.h_f_fax.Name = "h_f_fax"
        '
        'h_B_email
        '
        Me.h_B_email.AutoSize = True
        Me.h_B_email.Location = New System.Drawing.Point(246, 99)
        Me.h_B_email.Size = New System.Drawing.Size(118, 20)
        Me.h_B_email.Text = "Business email"
        Me.h_B_email.Name = "h_B_email"
        '
        'h_f_email
        '
        Me.h_f_email.AutoSize = True
        Me.h_f_email.Location = New System.Drawing.Point(246, 73)
        Me.h_f_email.Size = New System.Drawing.Size(104, 20)
        Me.h_f_email.Text = "Family Email"
        Me.h_f_email.Name = "h_f_email"
        '
        'h_p_email
        '
        Me.h_p_email.AutoSize = True
        Me.h_p_email.Location = New System.Drawing.Point(246, 47)
        Me.h_p_email.Size = New System.Drawing.Size(118, 20)
        Me.h_p_email.Text = "Personal Email"
        Me.h_p_email.Name = "h_p_email"
        '
        'h_postal_address
        '
        Me.h_postal_address.AutoSize = True
        Me.h_postal_address.Location = New System.Drawing.Point(24, 229)
        Me.h_postal_address.Size = New System.Drawing.Size(119, 20)
        Me.h_postal_address.Text = "Postal Address"
        Me.h_postal_address.Name = "h_postal_address"
        '
        'h_res_address
        '
        Me.h_res_address.AutoSize = True
        Me.h_res_address.Location = New System.Drawing.Point(24, 203)
        Me.h_res_address.Size = New System.Drawing.Size(149, 20)
        Me.h_res_address.Text = "Residential Address"
        Me.h_res_address.Name = "h_res_address"
        '
        'h_occupation
        '
        Me.h_occupation.AutoSize = True
        Me.h_occupation.Location = New System.Drawing.Point(24, 177)
        Me.h_occupation.Size = New System.Drawing.Size(95, 20)
        Me.h_occupation.Text = "Occupation"
        Me.h_occupation.Name = "h_occupation"
        '
        'h_other_surname
        '
        Me.h_other_surname.AutoSize = True
        Me.h_other_surname.Location = New System.Drawing.Point(24, 151)
        Me.h_other_surname.Size = New System.Drawing.Size(116, 20)
        Me.h_other_surname.Text = "Other Surname"
        Me.h_other_surname.Name = "h_other_surname"
        '
        'h_middle
        '
        Me.h_middle.AutoSize = True
        Me.h_middle.Location = New System.Drawing.Point(24, 125)
        Me.h_middle.Size = New System.Drawing.Size(108, 20)
        Me.h_middle.Text = "Middle Name"
        Me.h_middle.Name = "h_middle"
        '
        'h_birth
        '
        Me.h_birth.AutoSize = True
        Me.h_birth.Location = New System.Drawing.Point(24, 99)
        Me.h_birth.Size = New System.Drawing.Size(85, 20)
        Me.h_birth.Text = "Birth Date"
        Me.h_birth.Name = "h_birth"
        '
        'h_title
        '
        Me.h_title.AutoSize = True
        Me.h_title.Location = New System.Drawing.Point(24, 73)
        Me.h_title.Size = New System.Drawing.Size(53, 20)
        Me.h_title.Text = "Title"
        Me.h_title.Name = "h_title"
        '
        'h_b_mobile
        '
        Me.h_b_mobile.AutoSize = True
        Me.h_b_mobile.Location = New System.Drawing.Point(464, 125)
        Me.h_b_mobile.Size = New System.Drawing.Size(124, 20)
        Me.h_b_mobile.Text = "Business Phone"
        Me.h_b_mobile.Name = "h_b_mobile"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(12, 12)
        Me.Label31.Size = New System.Drawing.Size(149, 16)
        Me.Label31.Text = "Hidden fields to expose"
        Me.Label31.Name = "Label31"
        '
        's_p_school_year
        '
        Me.s_p_school_year.Location = New System.Drawing.Point(392, 572)
        Me.s_p_school_year.AutoSize = True
        Me.s_p_school_year.Text = "s p school year"
        Me.s_p_school_year.Name = "s_p_school_year"
        '
        's_p_b_phone
        '
        Me.s_p_b_phone.Location = New System.Drawing.Point(582, 572)
        Me.s_p_b_phone.AutoSize = True
        Me.s_p_b_phone.Text = "s p b phone"
        Me.s_p_b_phone.Name = "s_p_b_phone"
        '
        's_p_mobile
        '
        Me.s_p_mobile.Location = New System.Drawing.Point(12, 604)
        Me.s_p_mobile.AutoSize = True
        Me.s_p_mobile.Text = "s p mobile"
        Me.s_p_mobile.Name = "s_p_mobile"
        '
        's_f_mobile
        '
        Me.s_f_mobile.Location = New System.Drawing.Point(202, 604)
        Me.s_f_mobile.AutoSize = True
        Me.s_f_mobile.Text = "s f mobile"
        Me.s_f_mobile.Name = "s_f_mobile"
        '
        's_f_phone
        '
        Me.s_f_phone.Location = New System.Drawing.Point(392, 604)
        Me.s_f_phone.AutoSize = True
        Me.s_f_phone.Text = "s f phone"
        Me.s_f_phone.Name = "s_f_phone"
        '
        'Adult_year_birth
        '
        Me.Adult_year_birth.Location = New System.Drawing.Point(582, 604)
        Me.Adult_year_birth.AutoSize = True
        Me.Adult_year_birth.Text = "Adult year birth"
        Me.Adult_year_birth.Name = "Adult_year_birth"
        '
        's_b_fax
        '
        Me.s_b_fax.Location = New System.Drawing.Point(12, 636)
        Me.s_b_fax.AutoSize = True
        Me.s_b_fax.Text = "s b fax"
        Me.s_b_fax.Name = "s_b_fax"
        '
        's_f_fax
        '
        Me.s_f_fax.Location = New System.Drawing.Point(202, 636)
        Me.s_f_fax.AutoSize = True
        Me.s_f_fax.Text = "s f fax"
        Me.s_f_fax.Name = "s_f_fax"
        '
        's_b_email
        '
        Me.s_b_email.Location = New System.Drawing.Point(392, 636)
        Me.s_b_email.AutoSize = True
        Me.s_b_email.Text = "s b email"
        Me.s_b_email.Name = "s_b_email"
        '
        's_f_email
        '
        Me.s_f_email.Location = New System.Drawing.Point(582, 636)
        Me.s_f_email.AutoSize = True
        Me.s_f_email.Text = "s f email"
        Me.s_f_email.Name = "s_f_email"
        '
        's_p_email
        '
        Me.s_p_email.Location = New System.Drawing.Point(12, 668)
        Me.s_p_email.AutoSize = True
        Me.s_p_email.Text = "s p email"
        Me.s_p_email.Name = "s_p_email"
        '
        's_f_postal
        '
        Me.s_f_postal.Location = New System.Drawing.Point(202, 668)
        Me.s_f_postal.AutoSize = True
        Me.s_f_postal.Text = "s f postal"
        Me.s_f_postal.Name = "s_f_postal"
        '
        's_f_res
        '
        Me.s_f_res.Location = New System.Drawing.Point(392, 668)
        Me.s_f_res.AutoSize = True
        Me.s_f_res.Text = "s f res"
        Me.s_f_res.Name = "s_f_res"
        '
        's_p_occupation
        '
        Me.s_p_occupation.Location = New System.Drawing.Point(582, 668)
        Me.s_p_occupation.AutoSize = True
        Me.s_p_occupation.Text = "s p occupation"
        Me.s_p_occupation.Name = "s_p_occupation"
        '
        's_middle
        '
        Me.s_middle.Location = New System.Drawing.Point(12, 700)
        Me.s_middle.AutoSize = True
        Me.s_middle.Text = "s middle"
        Me.s_middle.Name = "s_middle"
        '
        'S_All_Birth
        '
        Me.S_All_Birth.Location = New System.Drawing.Point(202, 700)
        Me.S_All_Birth.AutoSize = True
        Me.S_All_Birth.Text = "S All Birth"
        Me.S_All_Birth.Name = "S_All_Birth"
        '
        'Do_not_add
        '
        Me.Do_not_add.Location = New System.Drawing.Point(392, 700)
        Me.Do_not_add.AutoSize = True
        Me.Do_not_add.Text = "Do not add"
        Me.Do_not_add.Name = "Do_not_add"
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(582, 700)
        Me.Label32.AutoSize = True
        Me.Label32.Text = "Label32"
        Me.Label32.Name = "Label32"
        '
        'Btn_down
        '
        Me.Btn_down.Location = New System.Drawing.Point(70, 74)
        Me.Btn_down.Size = New System.Drawing.Size(33, 35)
        Me.Btn_down.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_down.Text = "Btn down"
        Me.Btn_down.Name = "Btn_down"
        '
        'Btn_up
        '
        Me.Btn_up.Location = New System.Drawing.Point(331, 227)
        Me.Btn_up.Size = New System.Drawing.Size(76, 35)
        Me.Btn_up.Text = "Up"
        Me.Btn_up.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_up.Name = "Btn_up"
        '
        'Variable_objects
        '
        Me.Variable_objects.CheckOnClick = True
        Me.Variable_objects.Location = New System.Drawing.Point(100, 226)
        Me.Variable_objects.Size = New System.Drawing.Size(225, 140)
        Me.Variable_objects.Name = "Variable_objects"
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(12, 732)
        Me.Label33.AutoSize = True
        Me.Label33.Text = "Label33"
        Me.Label33.Name = "Label33"
        '
        'Portrait_on_display
        '
        Me.Portrait_on_display.Location = New System.Drawing.Point(202, 732)
        Me.Portrait_on_display.Size = New System.Drawing.Size(180, 150)
        Me.Portrait_on_display.Name = "Portrait_on_display"
        '
        'Blank_portrait
        '
        Me.Blank_portrait.Location = New System.Drawing.Point(392, 732)
        Me.Blank_portrait.Size = New System.Drawing.Size(180, 23)
        Me.Blank_portrait.Name = "Blank_portrait"
        '
        'Portrait_background
        '
        Me.Portrait_background.Location = New System.Drawing.Point(34, 479)
        Me.Portrait_background.Size = New System.Drawing.Size(183, 141)
        Me.Portrait_background.Name = "Portrait_background"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(6, 334)
        Me.Label34.Size = New System.Drawing.Size(93, 16)
        Me.Label34.Text = "Requested by"
        Me.Label34.Name = "Label34"
        '
        'btn_save_default
        '
        Me.btn_save_default.Location = New System.Drawing.Point(582, 732)
        Me.btn_save_default.Size = New System.Drawing.Size(180, 23)
        Me.btn_save_default.Text = "btn save default"
        Me.btn_save_default.Name = "btn_save_default"
        '
        'Default_description
        '
        Me.Default_description.Location = New System.Drawing.Point(12, 764)
        Me.Default_description.AutoSize = True
        Me.Default_description.Text = "Default description"
        Me.Default_description.Name = "Default_description"
        '
        'Panel4
        '
        Me.Panel4.Location = New System.Drawing.Point(6, 10)
        Me.Panel4.Size = New System.Drawing.Size(146, 73)
        Me.Panel4.Name = "Panel4"
        '
        's_f_map
        '
        Me.s_f_map.Location = New System.Drawing.Point(202, 764)
        Me.s_f_map.AutoSize = True
        Me.s_f_map.Text = "s f map"
        Me.s_f_map.Name = "s_f_map"
        '
        'TabPage22
        '
        Me.TabPage22.Text = "TabPage22"
        Me.TabPage22.Name = "TabPage22"
        Me.TabPage22.UseVisualStyleBackColor = True
        '
        'TabPage23
        '
        Me.TabPage23.Text = "TabPage23"
        Me.TabPage23.Name = "TabPage23"
        Me.TabPage23.UseVisualStyleBackColor = True
        '
        'TabPage24
        '
        Me.TabPage24.Text = "TabPage24"
        Me.TabPage24.Name = "TabPage24"
        Me.TabPage24.UseVisualStyleBackColor = True
        '
        'in_group_tag
        '
        Me.in_group_tag.Location = New System.Drawing.Point(392, 764)
        Me.in_group_tag.Size = New System.Drawing.Size(180, 23)
        Me.in_group_tag.Text = "in group tag"
        Me.in_group_tag.Name = "in_group_tag"
        '
        'in_group_untag
        '
        Me.in_group_untag.Location = New System.Drawing.Point(582, 764)
        Me.in_group_untag.Size = New System.Drawing.Size(180, 23)
        Me.in_group_untag.Text = "in group untag"
        Me.in_group_untag.Name = "in_group_untag"
        '
        'in_group_suppress_not
        '
        Me.in_group_suppress_not.Location = New System.Drawing.Point(12, 796)
        Me.in_group_suppress_not.AutoSize = True
        Me.in_group_suppress_not.Text = "in group suppress not"
        Me.in_group_suppress_not.Name = "in_group_suppress_not"
        '
        'in_group_suppress
        '
        Me.in_group_suppress.Location = New System.Drawing.Point(202, 796)
        Me.in_group_suppress.AutoSize = True
        Me.in_group_suppress.Text = "in group suppress"
        Me.in_group_suppress.Name = "in_group_suppress"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton_Close, Me.ToolStripButton1_load_now, Me.ToolStripSeparator5, Me.ToolStripButton1_Clear, Me.ToolStripSeparator2, Me.ToolStripButton_Help})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Size = New System.Drawing.Size(1008, 54)
        Me.ToolStrip1.Text = "ToolStrip1"
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'ToolStripButton_Close
        '
        Me.ToolStripButton_Close.Text = "ToolStripButton Close"
        Me.ToolStripButton_Close.Name = "ToolStripButton_Close"
        '
        'ToolStripButton1_load_now
        '
        Me.ToolStripButton1_load_now.AutoSize = False
        Me.ToolStripButton1_load_now.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton1_load_now.Text = "&Process"
        Me.ToolStripButton1_load_now.Name = "ToolStripButton1_load_now"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 54)
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        '
        'ToolStripButton1_Clear
        '
        Me.ToolStripButton1_Clear.AutoSize = False
        Me.ToolStripButton1_Clear.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton1_Clear.Text = "Rese&t"
        Me.ToolStripButton1_Clear.Name = "ToolStripButton1_Clear"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 54)
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        'ToolStripButton_Help
        '
        Me.ToolStripButton_Help.Text = "ToolStripButton Help"
        Me.ToolStripButton_Help.Name = "ToolStripButton_Help"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(464, 314)
        Me.Label1.Size = New System.Drawing.Size(145, 59)
        Me.Label1.Text = "Medical notes are appended to any exisiting notes"
        Me.Label1.Name = "Label1"
        '
        'Item_list
        '
        Me.Item_list.Location = New System.Drawing.Point(26, 33)
        Me.Item_list.Size = New System.Drawing.Size(248, 184)
        Me.Item_list.Name = "Item_list"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TabControl)
        Me.GroupBox1.Controls.Add(Me.Title)
        Me.GroupBox1.Controls.Add(Me.ShapeContainer2)
        Me.GroupBox1.Location = New System.Drawing.Point(294, 12)
        Me.GroupBox1.Size = New System.Drawing.Size(449, 487)
        Me.GroupBox1.Text = "GroupBox1"
        Me.GroupBox1.Name = "GroupBox1"
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.TabPage19)
        Me.TabControl.Controls.Add(Me.TabPage20)
        Me.TabControl.Controls.Add(Me.WaterMark)
        Me.TabControl.Controls.Add(Me.TabPage8)
        Me.TabControl.Controls.Add(Me.TabPage9)
        Me.TabControl.Controls.Add(Me.TabPage22)
        Me.TabControl.Controls.Add(Me.TabPage23)
        Me.TabControl.Controls.Add(Me.TabPage24)
        Me.TabControl.Controls.Add(Me.TabPage1)
        Me.TabControl.Controls.Add(Me.TabPage2)
        Me.TabControl.Controls.Add(Me.TabPage3)
        Me.TabControl.Controls.Add(Me.TabPage4)
        Me.TabControl.Controls.Add(Me.TabPage5)
        Me.TabControl.Controls.Add(Me.TabPage6)
        Me.TabControl.Controls.Add(Me.TabPage10)
        Me.TabControl.Controls.Add(Me.TabPage11)
        Me.TabControl.Controls.Add(Me.TabPage12)
        Me.TabControl.Controls.Add(Me.TabPage13)
        Me.TabControl.Controls.Add(Me.TabPage14)
        Me.TabControl.Controls.Add(Me.TabPage15)
        Me.TabControl.Controls.Add(Me.TabPage16)
        Me.TabControl.Controls.Add(Me.TabPage17)
        Me.TabControl.Controls.Add(Me.TabPage18)
        Me.TabControl.Location = New System.Drawing.Point(8, 19)
        Me.TabControl.Multiline = True
        Me.TabControl.Size = New System.Drawing.Size(435, 462)
        Me.TabControl.Name = "TabControl"
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.Panel3)
        Me.TabPage1.Controls.Add(Me.Panel2)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.Label20)
        Me.TabPage1.Controls.Add(Me.Label24)
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.TabPage1.Controls.Add(Me.Portrait_background)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.ShapeContainer1)
        Me.TabPage1.Controls.Add(Me.Sms_list)
        Me.TabPage1.Controls.Add(Me.Email_List)
        Me.TabPage1.Controls.Add(Me.Label19)
        Me.TabPage1.Controls.Add(Me.Across_Columns)
        Me.TabPage1.Controls.Add(Me.Down_Columns)
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Size = New System.Drawing.Size(427, 434)
        Me.TabPage1.Text = "Size"
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Size = New System.Drawing.Size(427, 434)
        Me.TabPage2.Text = "Numbering"
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Add_Alphabetical)
        Me.TabPage3.Controls.Add(Me.alpha_panel)
        Me.TabPage3.Controls.Add(Me.Panel4)
        Me.TabPage3.Location = New System.Drawing.Point(4, 24)
        Me.TabPage3.Size = New System.Drawing.Size(427, 434)
        Me.TabPage3.Text = "Alpha"
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Location = New System.Drawing.Point(4, 47)
        Me.TabPage4.Size = New System.Drawing.Size(612, 449)
        Me.TabPage4.Text = "In_dat"
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Label14)
        Me.TabPage5.Location = New System.Drawing.Point(4, 24)
        Me.TabPage5.Size = New System.Drawing.Size(427, 434)
        Me.TabPage5.Text = "Divider"
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.force_break_between_records)
        Me.TabPage6.Controls.Add(Me.after_alpha)
        Me.TabPage6.Controls.Add(Me.After_record)
        Me.TabPage6.Controls.Add(Me.Include_Title)
        Me.TabPage6.Controls.Add(Me.Include_page_break)
        Me.TabPage6.Location = New System.Drawing.Point(4, 24)
        Me.TabPage6.Size = New System.Drawing.Size(427, 434)
        Me.TabPage6.Text = "Misc"
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'Title
        '
        Me.Title.AutoSize = True
        Me.Title.Location = New System.Drawing.Point(6, 16)
        Me.Title.Size = New System.Drawing.Size(35, 18)
        Me.Title.Text = "Title"
        Me.Title.Name = "Title"
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(3, 16)
        Me.ShapeContainer2.Size = New System.Drawing.Size(443, 468)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        '
        'LineShape2
        '
        Me.LineShape2.X1 = 21
        Me.LineShape2.X2 = 406
        Me.LineShape2.Y1 = 282
        Me.LineShape2.Y2 = 282
        '
        'label45
        '
        Me.label45.Location = New System.Drawing.Point(392, 796)
        Me.label45.AutoSize = True
        Me.label45.Text = "label45"
        Me.label45.Name = "label45"
        '
        'label23
        '
        Me.label23.Location = New System.Drawing.Point(582, 796)
        Me.label23.AutoSize = True
        Me.label23.Text = "label23"
        Me.label23.Name = "label23"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(171, 244)
        Me.Label8.Size = New System.Drawing.Size(27, 16)
        Me.Label8.Text = "cm"
        Me.Label8.Name = "Label8"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(171, 216)
        Me.Label7.Size = New System.Drawing.Size(27, 16)
        Me.Label7.Text = "cm"
        Me.Label7.Name = "Label7"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(221, 244)
        Me.Label6.Size = New System.Drawing.Size(50, 16)
        Me.Label6.Text = "Bottom"
        Me.Label6.Name = "Label6"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(72, 244)
        Me.Label5.Size = New System.Drawing.Size(33, 16)
        Me.Label5.Text = "Top"
        Me.Label5.Name = "Label5"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(232, 216)
        Me.Label4.Size = New System.Drawing.Size(39, 16)
        Me.Label4.Text = "Right"
        Me.Label4.Name = "Label4"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(38, 183)
        Me.Label2.Size = New System.Drawing.Size(56, 16)
        Me.Label2.Text = "Margins"
        Me.Label2.Name = "Label2"
        '
        'label3
        '
        Me.label3.Location = New System.Drawing.Point(12, 828)
        Me.label3.AutoSize = True
        Me.label3.Text = "label3"
        Me.label3.Name = "label3"
        '
        'postal_country
        '
        Me.postal_country.Location = New System.Drawing.Point(202, 828)
        Me.postal_country.Size = New System.Drawing.Size(180, 23)
        Me.postal_country.Name = "postal_country"
        '
        'Postal_suburb
        '
        Me.Postal_suburb.Location = New System.Drawing.Point(392, 828)
        Me.Postal_suburb.Size = New System.Drawing.Size(180, 23)
        Me.Postal_suburb.Name = "Postal_suburb"
        '
        'Postal_address
        '
        Me.Postal_address.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Postal_address.Location = New System.Drawing.Point(248, 237)
        Me.Postal_address.Size = New System.Drawing.Size(239, 24)
        Me.Postal_address.Name = "Postal_address"
        '
        'Residential_State_Country
        '
        Me.Residential_State_Country.Location = New System.Drawing.Point(582, 828)
        Me.Residential_State_Country.Size = New System.Drawing.Size(180, 23)
        Me.Residential_State_Country.Name = "Residential_State_Country"
        '
        'Suburb_Format
        '
        Me.Suburb_Format.Location = New System.Drawing.Point(12, 860)
        Me.Suburb_Format.Size = New System.Drawing.Size(180, 23)
        Me.Suburb_Format.Name = "Suburb_Format"
        '
        'Residential_format
        '
        Me.Residential_format.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Residential_format.Location = New System.Drawing.Point(248, 182)
        Me.Residential_format.Size = New System.Drawing.Size(239, 24)
        Me.Residential_format.Name = "Residential_format"
        '
        'Title_format
        '
        Me.Title_format.Location = New System.Drawing.Point(202, 860)
        Me.Title_format.Size = New System.Drawing.Size(180, 23)
        Me.Title_format.Name = "Title_format"
        '
        'Given_Format
        '
        Me.Given_Format.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Given_Format.Location = New System.Drawing.Point(248, 126)
        Me.Given_Format.Size = New System.Drawing.Size(239, 24)
        Me.Given_Format.Name = "Given_Format"
        '
        'Surname_Format
        '
        Me.Surname_Format.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Surname_Format.Location = New System.Drawing.Point(248, 73)
        Me.Surname_Format.Size = New System.Drawing.Size(239, 24)
        Me.Surname_Format.Name = "Surname_Format"
        '
        'Include_Title
        '
        Me.Include_Title.AutoSize = True
        Me.Include_Title.Location = New System.Drawing.Point(31, 21)
        Me.Include_Title.Size = New System.Drawing.Size(168, 20)
        Me.Include_Title.Text = "Add Title to given name"
        Me.Include_Title.Name = "Include_Title"
        '
        'Include_page_break
        '
        Me.Include_page_break.AutoSize = True
        Me.Include_page_break.Location = New System.Drawing.Point(31, 47)
        Me.Include_page_break.Size = New System.Drawing.Size(380, 20)
        Me.Include_page_break.Text = "Allow Page Break if all the family details don't fit on the page"
        Me.Include_page_break.Name = "Include_page_break"
        '
        'Suppresses_Tab
        '
        Me.Suppresses_Tab.Location = New System.Drawing.Point(392, 860)
        Me.Suppresses_Tab.Size = New System.Drawing.Size(180, 150)
        Me.Suppresses_Tab.Name = "Suppresses_Tab"
        '
        'TabPage10
        '
        Me.TabPage10.Controls.Add(Me.Label1)
        Me.TabPage10.Location = New System.Drawing.Point(4, 47)
        Me.TabPage10.Size = New System.Drawing.Size(612, 449)
        Me.TabPage10.Text = "Medical"
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.UseVisualStyleBackColor = True
        '
        'TabPage11
        '
        Me.TabPage11.Location = New System.Drawing.Point(4, 47)
        Me.TabPage11.Size = New System.Drawing.Size(612, 449)
        Me.TabPage11.Text = "Relationships"
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.UseVisualStyleBackColor = True
        '
        'TabPage12
        '
        Me.TabPage12.Location = New System.Drawing.Point(4, 47)
        Me.TabPage12.Size = New System.Drawing.Size(612, 449)
        Me.TabPage12.Text = "Min Pot"
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.UseVisualStyleBackColor = True
        '
        'TabPage13
        '
        Me.TabPage13.Location = New System.Drawing.Point(4, 47)
        Me.TabPage13.Size = New System.Drawing.Size(612, 449)
        Me.TabPage13.Text = "In_Details"
        Me.TabPage13.Name = "TabPage13"
        Me.TabPage13.UseVisualStyleBackColor = True
        '
        'TabPage14
        '
        Me.TabPage14.Controls.Add(Me.Label12)
        Me.TabPage14.Location = New System.Drawing.Point(4, 47)
        Me.TabPage14.Size = New System.Drawing.Size(612, 449)
        Me.TabPage14.Text = "Fam_details"
        Me.TabPage14.Name = "TabPage14"
        Me.TabPage14.UseVisualStyleBackColor = True
        '
        'TabPage15
        '
        Me.TabPage15.Location = New System.Drawing.Point(4, 47)
        Me.TabPage15.Size = New System.Drawing.Size(612, 449)
        Me.TabPage15.Text = "Sms_lst"
        Me.TabPage15.Name = "TabPage15"
        Me.TabPage15.UseVisualStyleBackColor = True
        '
        'TabPage16
        '
        Me.TabPage16.Location = New System.Drawing.Point(4, 47)
        Me.TabPage16.Size = New System.Drawing.Size(612, 449)
        Me.TabPage16.Text = "Email_lst"
        Me.TabPage16.Name = "TabPage16"
        Me.TabPage16.UseVisualStyleBackColor = True
        '
        'TabPage17
        '
        Me.TabPage17.Location = New System.Drawing.Point(4, 47)
        Me.TabPage17.Size = New System.Drawing.Size(612, 449)
        Me.TabPage17.Text = "Reports"
        Me.TabPage17.Name = "TabPage17"
        Me.TabPage17.UseVisualStyleBackColor = True
        '
        'TabPage18
        '
        Me.TabPage18.Controls.Add(Me.Label11)
        Me.TabPage18.Controls.Add(Me.Postal_address)
        Me.TabPage18.Controls.Add(Me.Residential_format)
        Me.TabPage18.Controls.Add(Me.Given_Format)
        Me.TabPage18.Controls.Add(Me.Surname_Format)
        Me.TabPage18.Location = New System.Drawing.Point(4, 47)
        Me.TabPage18.Size = New System.Drawing.Size(612, 449)
        Me.TabPage18.Text = "Format"
        Me.TabPage18.Name = "TabPage18"
        Me.TabPage18.UseVisualStyleBackColor = True
        '
        'Suppress_list
        '
        Me.Suppress_list.Location = New System.Drawing.Point(582, 860)
        Me.Suppress_list.Size = New System.Drawing.Size(180, 150)
        Me.Suppress_list.Name = "Suppress_list"
        '
        'suppress_title
        '
        Me.suppress_title.Location = New System.Drawing.Point(12, 892)
        Me.suppress_title.AutoSize = True
        Me.suppress_title.Text = "suppress title"
        Me.suppress_title.Name = "suppress_title"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape2, Me.LineShape1})
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Size = New System.Drawing.Size(427, 434)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        '
        'LineShape1
        '
        Me.LineShape1.X1 = 20
        Me.LineShape1.X2 = 405
        Me.LineShape1.Y1 = 168
        Me.LineShape1.Y2 = 168
        '
        'Suppress_Surname
        '
        Me.Suppress_Surname.Location = New System.Drawing.Point(202, 892)
        Me.Suppress_Surname.AutoSize = True
        Me.Suppress_Surname.Text = "Suppress Surname"
        Me.Suppress_Surname.Name = "Suppress_Surname"
        '
        'I_Archive
        '
        Me.I_Archive.Location = New System.Drawing.Point(392, 892)
        Me.I_Archive.AutoSize = True
        Me.I_Archive.Text = "I Archive"
        Me.I_Archive.Name = "I_Archive"
        '
        'I_prospect
        '
        Me.I_prospect.Location = New System.Drawing.Point(582, 892)
        Me.I_prospect.AutoSize = True
        Me.I_prospect.Text = "I prospect"
        Me.I_prospect.Name = "I_prospect"
        '
        'I_privacy
        '
        Me.I_privacy.Location = New System.Drawing.Point(12, 924)
        Me.I_privacy.AutoSize = True
        Me.I_privacy.Text = "I privacy"
        Me.I_privacy.Name = "I_privacy"
        '
        'I_Contact
        '
        Me.I_Contact.Location = New System.Drawing.Point(202, 924)
        Me.I_Contact.AutoSize = True
        Me.I_Contact.Text = "I Contact"
        Me.I_Contact.Name = "I_Contact"
        '
        'I_decease
        '
        Me.I_decease.Location = New System.Drawing.Point(392, 924)
        Me.I_decease.AutoSize = True
        Me.I_decease.Text = "I decease"
        Me.I_decease.Name = "I_decease"
        '
        'I_active
        '
        Me.I_active.Location = New System.Drawing.Point(582, 924)
        Me.I_active.AutoSize = True
        Me.I_active.Text = "I active"
        Me.I_active.Name = "I_active"
        '
        'F_Archive
        '
        Me.F_Archive.Location = New System.Drawing.Point(12, 956)
        Me.F_Archive.AutoSize = True
        Me.F_Archive.Text = "F Archive"
        Me.F_Archive.Name = "F_Archive"
        '
        'F_prospect
        '
        Me.F_prospect.Location = New System.Drawing.Point(202, 956)
        Me.F_prospect.AutoSize = True
        Me.F_prospect.Text = "F prospect"
        Me.F_prospect.Name = "F_prospect"
        '
        'F_Privacy
        '
        Me.F_Privacy.Location = New System.Drawing.Point(392, 956)
        Me.F_Privacy.AutoSize = True
        Me.F_Privacy.Text = "F Privacy"
        Me.F_Privacy.Name = "F_Privacy"
        '
        'f_active
        '
        Me.f_active.Location = New System.Drawing.Point(582, 956)
        Me.f_active.AutoSize = True
        Me.f_active.Text = "f active"
        Me.f_active.Name = "f_active"
        '
        'Add_individual_Condition
        '
        Me.Add_individual_Condition.Location = New System.Drawing.Point(12, 988)
        Me.Add_individual_Condition.AutoSize = True
        Me.Add_individual_Condition.Text = "Add individual Condition"
        Me.Add_individual_Condition.Name = "Add_individual_Condition"
        '
        'in_group
        '
        Me.in_group.Location = New System.Drawing.Point(202, 988)
        Me.in_group.Size = New System.Drawing.Size(180, 150)
        Me.in_group.Name = "in_group"
        '
        'status_tag
        '
        Me.status_tag.Location = New System.Drawing.Point(392, 988)
        Me.status_tag.Size = New System.Drawing.Size(180, 23)
        Me.status_tag.Text = "status tag"
        Me.status_tag.Name = "status_tag"
        '
        'status_untag
        '
        Me.status_untag.Location = New System.Drawing.Point(582, 988)
        Me.status_untag.Size = New System.Drawing.Size(180, 23)
        Me.status_untag.Text = "status untag"
        Me.status_untag.Name = "status_untag"
        '
        'Status_suppress_not
        '
        Me.Status_suppress_not.Location = New System.Drawing.Point(12, 1020)
        Me.Status_suppress_not.AutoSize = True
        Me.Status_suppress_not.Text = "Status suppress not"
        Me.Status_suppress_not.Name = "Status_suppress_not"
        '
        'status_suppress
        '
        Me.status_suppress.Location = New System.Drawing.Point(202, 1020)
        Me.status_suppress.AutoSize = True
        Me.status_suppress.Text = "status suppress"
        Me.status_suppress.Name = "status_suppress"
        '
        'Status
        '
        Me.Status.CheckOnClick = True
        Me.Status.Location = New System.Drawing.Point(256, 51)
        Me.Status.Size = New System.Drawing.Size(208, 191)
        Me.Status.Name = "Status"
        '
        'ministry_tag
        '
        Me.ministry_tag.Location = New System.Drawing.Point(392, 1020)
        Me.ministry_tag.Size = New System.Drawing.Size(180, 23)
        Me.ministry_tag.Text = "ministry tag"
        Me.ministry_tag.Name = "ministry_tag"
        '
        'ministry_untag
        '
        Me.ministry_untag.Location = New System.Drawing.Point(582, 1020)
        Me.ministry_untag.Size = New System.Drawing.Size(180, 23)
        Me.ministry_untag.Text = "ministry untag"
        Me.ministry_untag.Name = "ministry_untag"
        '
        'ministry_suppress_Not
        '
        Me.ministry_suppress_Not.Location = New System.Drawing.Point(12, 1052)
        Me.ministry_suppress_Not.AutoSize = True
        Me.ministry_suppress_Not.Text = "ministry suppress Not"
        Me.ministry_suppress_Not.Name = "ministry_suppress_Not"
        '
        'ministry_suppress
        '
        Me.ministry_suppress.Location = New System.Drawing.Point(202, 1052)
        Me.ministry_suppress.AutoSize = True
        Me.ministry_suppress.Text = "ministry suppress"
        Me.ministry_suppress.Name = "ministry_suppress"
        '
        'Ministry
        '
        Me.Ministry.CheckOnClick = True
        Me.Ministry.Location = New System.Drawing.Point(458, 74)
        Me.Ministry.Size = New System.Drawing.Size(211, 106)
        Me.Ministry.Name = "Ministry"
        '
        'medical_tag
        '
        Me.medical_tag.Location = New System.Drawing.Point(392, 1052)
        Me.medical_tag.Size = New System.Drawing.Size(180, 23)
        Me.medical_tag.Text = "medical tag"
        Me.medical_tag.Name = "medical_tag"
        '
        'medical_untag
        '
        Me.medical_untag.Location = New System.Drawing.Point(582, 1052)
        Me.medical_untag.Size = New System.Drawing.Size(180, 23)
        Me.medical_untag.Text = "medical untag"
        Me.medical_untag.Name = "medical_untag"
        '
        'medical_suppress_not
        '
        Me.medical_suppress_not.Location = New System.Drawing.Point(12, 1084)
        Me.medical_suppress_not.AutoSize = True
        Me.medical_suppress_not.Text = "medical suppress not"
        Me.medical_suppress_not.Name = "medical_suppress_not"
        '
        'medical_suppress
        '
        Me.medical_suppress.Location = New System.Drawing.Point(202, 1084)
        Me.medical_suppress.AutoSize = True
        Me.medical_suppress.Text = "medical suppress"
        Me.medical_suppress.Name = "medical_suppress"
        '
        'medical
        '
        Me.medical.Location = New System.Drawing.Point(392, 1084)
        Me.medical.Size = New System.Drawing.Size(180, 150)
        Me.medical.Name = "medical"
        '
        'Relationship_tag
        '
        Me.Relationship_tag.Location = New System.Drawing.Point(582, 1084)
        Me.Relationship_tag.Size = New System.Drawing.Size(180, 23)
        Me.Relationship_tag.Text = "Relationship tag"
        Me.Relationship_tag.Name = "Relationship_tag"
        '
        'Relationship_untag
        '
        Me.Relationship_untag.Location = New System.Drawing.Point(12, 1116)
        Me.Relationship_untag.Size = New System.Drawing.Size(180, 23)
        Me.Relationship_untag.Text = "Relationship untag"
        Me.Relationship_untag.Name = "Relationship_untag"
        '
        'Relationship_suppress_not
        '
        Me.Relationship_suppress_not.Location = New System.Drawing.Point(202, 1116)
        Me.Relationship_suppress_not.AutoSize = True
        Me.Relationship_suppress_not.Text = "Relationship suppress not"
        Me.Relationship_suppress_not.Name = "Relationship_suppress_not"
        '
        'Relationship_suppress
        '
        Me.Relationship_suppress.Location = New System.Drawing.Point(392, 1116)
        Me.Relationship_suppress.AutoSize = True
        Me.Relationship_suppress.Text = "Relationship suppress"
        Me.Relationship_suppress.Name = "Relationship_suppress"
        '
        'Relationship
        '
        Me.Relationship.Location = New System.Drawing.Point(582, 1116)
        Me.Relationship.Size = New System.Drawing.Size(180, 150)
        Me.Relationship.Name = "Relationship"
        '
        'in_date_tag
        '
        Me.in_date_tag.Location = New System.Drawing.Point(12, 1148)
        Me.in_date_tag.Size = New System.Drawing.Size(180, 23)
        Me.in_date_tag.Text = "in date tag"
        Me.in_date_tag.Name = "in_date_tag"
        '
        'in_date_untag
        '
        Me.in_date_untag.Location = New System.Drawing.Point(202, 1148)
        Me.in_date_untag.Size = New System.Drawing.Size(180, 23)
        Me.in_date_untag.Text = "in date untag"
        Me.in_date_untag.Name = "in_date_untag"
        '
        'in_date_suppress_not
        '
        Me.in_date_suppress_not.Location = New System.Drawing.Point(392, 1148)
        Me.in_date_suppress_not.AutoSize = True
        Me.in_date_suppress_not.Text = "in date suppress not"
        Me.in_date_suppress_not.Name = "in_date_suppress_not"
        '
        'in_date_suppress
        '
        Me.in_date_suppress.Location = New System.Drawing.Point(582, 1148)
        Me.in_date_suppress.AutoSize = True
        Me.in_date_suppress.Text = "in date suppress"
        Me.in_date_suppress.Name = "in_date_suppress"
        '
        'in_date
        '
        Me.in_date.CheckOnClick = True
        Me.in_date.Location = New System.Drawing.Point(38, 372)
        Me.in_date.Size = New System.Drawing.Size(260, 72)
        Me.in_date.Name = "in_date"
        '
        'flexi_tag
        '
        Me.flexi_tag.Location = New System.Drawing.Point(12, 1180)
        Me.flexi_tag.Size = New System.Drawing.Size(180, 23)
        Me.flexi_tag.Text = "flexi tag"
        Me.flexi_tag.Name = "flexi_tag"
        '
        'flexi_untag
        '
        Me.flexi_untag.Location = New System.Drawing.Point(202, 1180)
        Me.flexi_untag.Size = New System.Drawing.Size(180, 23)
        Me.flexi_untag.Text = "flexi untag"
        Me.flexi_untag.Name = "flexi_untag"
        '
        'Flexi_suppress_not
        '
        Me.Flexi_suppress_not.Location = New System.Drawing.Point(392, 1180)
        Me.Flexi_suppress_not.AutoSize = True
        Me.Flexi_suppress_not.Text = "Flexi suppress not"
        Me.Flexi_suppress_not.Name = "Flexi_suppress_not"
        '
        'Flexi_suppress
        '
        Me.Flexi_suppress.Location = New System.Drawing.Point(582, 1180)
        Me.Flexi_suppress.AutoSize = True
        Me.Flexi_suppress.Text = "Flexi suppress"
        Me.Flexi_suppress.Name = "Flexi_suppress"
        '
        'Flexi
        '
        Me.Flexi.Location = New System.Drawing.Point(12, 1212)
        Me.Flexi.Size = New System.Drawing.Size(180, 150)
        Me.Flexi.Name = "Flexi"
        '
        'sms_list_tag
        '
        Me.sms_list_tag.Location = New System.Drawing.Point(202, 1212)
        Me.sms_list_tag.Size = New System.Drawing.Size(180, 23)
        Me.sms_list_tag.Text = "sms list tag"
        Me.sms_list_tag.Name = "sms_list_tag"
        '
        'sms_list_untag
        '
        Me.sms_list_untag.Location = New System.Drawing.Point(392, 1212)
        Me.sms_list_untag.Size = New System.Drawing.Size(180, 23)
        Me.sms_list_untag.Text = "sms list untag"
        Me.sms_list_untag.Name = "sms_list_untag"
        '
        'sms_suppress_not
        '
        Me.sms_suppress_not.Location = New System.Drawing.Point(582, 1212)
        Me.sms_suppress_not.AutoSize = True
        Me.sms_suppress_not.Text = "sms suppress not"
        Me.sms_suppress_not.Name = "sms_suppress_not"
        '
        'sms_suppress
        '
        Me.sms_suppress.Location = New System.Drawing.Point(12, 1244)
        Me.sms_suppress.AutoSize = True
        Me.sms_suppress.Text = "sms suppress"
        Me.sms_suppress.Name = "sms_suppress"
        '
        'Sms_list
        '
        Me.Sms_list.CheckOnClick = True
        Me.Sms_list.Location = New System.Drawing.Point(35, 27)
        Me.Sms_list.Size = New System.Drawing.Size(291, 412)
        Me.Sms_list.Name = "Sms_list"
        '
        'email_tag
        '
        Me.email_tag.Location = New System.Drawing.Point(202, 1244)
        Me.email_tag.Size = New System.Drawing.Size(180, 23)
        Me.email_tag.Text = "email tag"
        Me.email_tag.Name = "email_tag"
        '
        'email_untag
        '
        Me.email_untag.Location = New System.Drawing.Point(392, 1244)
        Me.email_untag.Size = New System.Drawing.Size(180, 23)
        Me.email_untag.Text = "email untag"
        Me.email_untag.Name = "email_untag"
        '
        'Email_suppress_not
        '
        Me.Email_suppress_not.Location = New System.Drawing.Point(582, 1244)
        Me.Email_suppress_not.AutoSize = True
        Me.Email_suppress_not.Text = "Email suppress not"
        Me.Email_suppress_not.Name = "Email_suppress_not"
        '
        'Email_suppress
        '
        Me.Email_suppress.Location = New System.Drawing.Point(12, 1276)
        Me.Email_suppress.AutoSize = True
        Me.Email_suppress.Text = "Email suppress"
        Me.Email_suppress.Name = "Email_suppress"
        '
        'Email_List
        '
        Me.Email_List.CheckOnClick = True
        Me.Email_List.Location = New System.Drawing.Point(375, 27)
        Me.Email_List.Size = New System.Drawing.Size(291, 412)
        Me.Email_List.Name = "Email_List"
        '
        'fm_group_tag
        '
        Me.fm_group_tag.Location = New System.Drawing.Point(202, 1276)
        Me.fm_group_tag.Size = New System.Drawing.Size(180, 23)
        Me.fm_group_tag.Text = "fm group tag"
        Me.fm_group_tag.Name = "fm_group_tag"
        '
        'fm_group_untag
        '
        Me.fm_group_untag.Location = New System.Drawing.Point(392, 1276)
        Me.fm_group_untag.Size = New System.Drawing.Size(180, 23)
        Me.fm_group_untag.Text = "fm group untag"
        Me.fm_group_untag.Name = "fm_group_untag"
        '
        'Fm_group_suppress_not
        '
        Me.Fm_group_suppress_not.Location = New System.Drawing.Point(582, 1276)
        Me.Fm_group_suppress_not.AutoSize = True
        Me.Fm_group_suppress_not.Text = "Fm group suppress not"
        Me.Fm_group_suppress_not.Name = "Fm_group_suppress_not"
        '
        'Fm_group_suppress
        '
        Me.Fm_group_suppress.Location = New System.Drawing.Point(12, 1308)
        Me.Fm_group_suppress.AutoSize = True
        Me.Fm_group_suppress.Text = "Fm group suppress"
        Me.Fm_group_suppress.Name = "Fm_group_suppress"
        '
        'fm_Group
        '
        Me.fm_Group.Location = New System.Drawing.Point(202, 1308)
        Me.fm_Group.Size = New System.Drawing.Size(180, 150)
        Me.fm_Group.Name = "fm_Group"
        '
        'fm_date_tag
        '
        Me.fm_date_tag.Location = New System.Drawing.Point(392, 1308)
        Me.fm_date_tag.Size = New System.Drawing.Size(180, 23)
        Me.fm_date_tag.Text = "fm date tag"
        Me.fm_date_tag.Name = "fm_date_tag"
        '
        'fm_date_untag
        '
        Me.fm_date_untag.Location = New System.Drawing.Point(582, 1308)
        Me.fm_date_untag.Size = New System.Drawing.Size(180, 23)
        Me.fm_date_untag.Text = "fm date untag"
        Me.fm_date_untag.Name = "fm_date_untag"
        '
        'fm_date_suppress_not
        '
        Me.fm_date_suppress_not.Location = New System.Drawing.Point(12, 1340)
        Me.fm_date_suppress_not.AutoSize = True
        Me.fm_date_suppress_not.Text = "fm date suppress not"
        Me.fm_date_suppress_not.Name = "fm_date_suppress_not"
        '
        'fm_date_suppress
        '
        Me.fm_date_suppress.Location = New System.Drawing.Point(202, 1340)
        Me.fm_date_suppress.AutoSize = True
        Me.fm_date_suppress.Text = "fm date suppress"
        Me.fm_date_suppress.Name = "fm_date_suppress"
        '
        'fm_date
        '
        Me.fm_date.CheckOnClick = True
        Me.fm_date.Location = New System.Drawing.Point(406, 373)
        Me.fm_date.Size = New System.Drawing.Size(260, 174)
        Me.fm_date.Name = "fm_date"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(213, 308)
        Me.Label19.Size = New System.Drawing.Size(58, 16)
        Me.Label19.Text = "Spacing"
        Me.Label19.Name = "Label19"
        '
        'Child_year_birth
        '
        Me.Child_year_birth.Location = New System.Drawing.Point(392, 1340)
        Me.Child_year_birth.AutoSize = True
        Me.Child_year_birth.Text = "Child year birth"
        Me.Child_year_birth.Name = "Child_year_birth"
        '
        'Add_Space
        '
        Me.Add_Space.Location = New System.Drawing.Point(582, 1340)
        Me.Add_Space.AutoSize = True
        Me.Add_Space.Text = "Add Space"
        Me.Add_Space.Name = "Add_Space"
        '
        'Misc_background
        '
        Me.Misc_background.Location = New System.Drawing.Point(12, 1372)
        Me.Misc_background.Size = New System.Drawing.Size(180, 150)
        Me.Misc_background.Name = "Misc_background"
        '
        'Misc_Panel2
        '
        Me.Misc_Panel2.Location = New System.Drawing.Point(202, 1372)
        Me.Misc_Panel2.Size = New System.Drawing.Size(180, 150)
        Me.Misc_Panel2.Name = "Misc_Panel2"
        '
        's_p_Surname
        '
        Me.s_p_Surname.Location = New System.Drawing.Point(392, 1372)
        Me.s_p_Surname.AutoSize = True
        Me.s_p_Surname.Text = "s p Surname"
        Me.s_p_Surname.Name = "s_p_Surname"
        '
        's_p_Preferred_Name
        '
        Me.s_p_Preferred_Name.Location = New System.Drawing.Point(582, 1372)
        Me.s_p_Preferred_Name.AutoSize = True
        Me.s_p_Preferred_Name.Text = "s p Preferred Name"
        Me.s_p_Preferred_Name.Name = "s_p_Preferred_Name"
        '
        'Across_Columns
        '
        Me.Across_Columns.AutoSize = True
        Me.Across_Columns.Location = New System.Drawing.Point(269, 339)
        Me.Across_Columns.Size = New System.Drawing.Size(152, 20)
        Me.Across_Columns.Text = "Print Across Columns"
        Me.Across_Columns.Name = "Across_Columns"
        '
        'Down_Columns
        '
        Me.Down_Columns.AutoSize = True
        Me.Down_Columns.Checked = True
        Me.Down_Columns.Location = New System.Drawing.Point(110, 339)
        Me.Down_Columns.Size = New System.Drawing.Size(144, 20)
        Me.Down_Columns.Text = "Print Down Columns"
        Me.Down_Columns.Name = "Down_Columns"
        '
        'Format_Page
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 650)
        Me.Controls.Add(Me.Add_Family_Condition)
        Me.Controls.Add(Me.title_list)
        Me.Controls.Add(Me.title_input)
        Me.Controls.Add(Me.btn_title_save)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btn_title_down)
        Me.Controls.Add(Me.btn_title_up)
        Me.Controls.Add(Me.btn_title_delete)
        Me.Controls.Add(Me.Include_logo)
        Me.Controls.Add(Me.Include_church_name)
        Me.Controls.Add(Me.Include_filters)
        Me.Controls.Add(Me.include_Date)
        Me.Controls.Add(Me.Logo_listbox)
        Me.Controls.Add(Me.btn_add_logo)
        Me.Controls.Add(Me.btn_delete_logo)
        Me.Controls.Add(Me.current_logo)
        Me.Controls.Add(Me.r_small)
        Me.Controls.Add(Me.r_auto)
        Me.Controls.Add(Me.r_Large)
        Me.Controls.Add(Me.r_medium)
        Me.Controls.Add(Me.thick_line)
        Me.Controls.Add(Me.thin_line)
        Me.Controls.Add(Me.alignment_right)
        Me.Controls.Add(Me.alignment_middle)
        Me.Controls.Add(Me.alignment_left)
        Me.Controls.Add(Me.Vision_footer)
        Me.Controls.Add(Me.Vision_header)
        Me.Controls.Add(Me.Font_size)
        Me.Controls.Add(Me.Vision_text)
        Me.Controls.Add(Me.Water_mark_image)
        Me.Controls.Add(Me.btn_add_water_mark)
        Me.Controls.Add(Me.btn_delete_watermark)
        Me.Controls.Add(Me.Include_watermark)
        Me.Controls.Add(Me.current_watermark)
        Me.Controls.Add(Me.watermark_panel)
        Me.Controls.Add(Me.watermark_Transparent)
        Me.Controls.Add(Me.watermark_position)
        Me.Controls.Add(Me.watermark_sizemode)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.watermark_print_on_pages)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.page_display)
        Me.Controls.Add(Me.Include_data)
        Me.Controls.Add(Me.Include_tag)
        Me.Controls.Add(Me.include_more)
        Me.Controls.Add(Me.include_conditions)
        Me.Controls.Add(Me.new_title)
        Me.Controls.Add(Me.Replace_header_title)
        Me.Controls.Add(Me.suppress_page_numbering)
        Me.Controls.Add(Me.hide_header)
        Me.Controls.Add(Me.Hide_footer)
        Me.Controls.Add(Me.object_font_panel)
        Me.Controls.Add(Me.object_bold)
        Me.Controls.Add(Me.object_font)
        Me.Controls.Add(Me.Change_object_font)
        Me.Controls.Add(Me.hide_title)
        Me.Controls.Add(Me.Vision_font_display)
        Me.Controls.Add(Me.Object_font_name)
        Me.Controls.Add(Me.Alpha_underline)
        Me.Controls.Add(Me.object_underline)
        Me.Controls.Add(Me.Object_italic)
        Me.Controls.Add(Me.vision_underline)
        Me.Controls.Add(Me.Vision_italic)
        Me.Controls.Add(Me.Vision_bold)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Vision_format_colour)
        Me.Controls.Add(Me.Object_colour)
        Me.Controls.Add(Me.Alpha_colour)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Fontsss)
        Me.Controls.Add(Me.water_color)
        Me.Controls.Add(Me.water_font)
        Me.Controls.Add(Me.water_font_size)
        Me.Controls.Add(Me.Include_text_water)
        Me.Controls.Add(Me.water_angle)
        Me.Controls.Add(Me.Water_text)
        Me.Controls.Add(Me.water_panel)
        Me.Controls.Add(Me.h_preffer_name)
        Me.Controls.Add(Me.h_p_mobile)
        Me.Controls.Add(Me.h_f_mobile)
        Me.Controls.Add(Me.h_f_phone)
        Me.Controls.Add(Me.h_b_fax)
        Me.Controls.Add(Me.h_f_fax)
        Me.Controls.Add(Me.h_B_email)
        Me.Controls.Add(Me.h_f_email)
        Me.Controls.Add(Me.h_p_email)
        Me.Controls.Add(Me.h_postal_address)
        Me.Controls.Add(Me.h_res_address)
        Me.Controls.Add(Me.h_occupation)
        Me.Controls.Add(Me.h_other_surname)
        Me.Controls.Add(Me.h_middle)
        Me.Controls.Add(Me.h_birth)
        Me.Controls.Add(Me.h_title)
        Me.Controls.Add(Me.h_b_mobile)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.s_p_school_year)
        Me.Controls.Add(Me.s_p_b_phone)
        Me.Controls.Add(Me.s_p_mobile)
        Me.Controls.Add(Me.s_f_mobile)
        Me.Controls.Add(Me.s_f_phone)
        Me.Controls.Add(Me.Adult_year_birth)
        Me.Controls.Add(Me.s_b_fax)
        Me.Controls.Add(Me.s_f_fax)
        Me.Controls.Add(Me.s_b_email)
        Me.Controls.Add(Me.s_f_email)
        Me.Controls.Add(Me.s_p_email)
        Me.Controls.Add(Me.s_f_postal)
        Me.Controls.Add(Me.s_f_res)
        Me.Controls.Add(Me.s_p_occupation)
        Me.Controls.Add(Me.s_middle)
        Me.Controls.Add(Me.S_All_Birth)
        Me.Controls.Add(Me.Do_not_add)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.Btn_up)
        Me.Controls.Add(Me.Variable_objects)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.Portrait_on_display)
        Me.Controls.Add(Me.Blank_portrait)
        Me.Controls.Add(Me.btn_save_default)
        Me.Controls.Add(Me.Default_description)
        Me.Controls.Add(Me.s_f_map)
        Me.Controls.Add(Me.in_group_tag)
        Me.Controls.Add(Me.in_group_untag)
        Me.Controls.Add(Me.in_group_suppress_not)
        Me.Controls.Add(Me.in_group_suppress)
        Me.Controls.Add(Me.Item_list)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.label45)
        Me.Controls.Add(Me.label23)
        Me.Controls.Add(Me.label3)
        Me.Controls.Add(Me.postal_country)
        Me.Controls.Add(Me.Postal_suburb)
        Me.Controls.Add(Me.Residential_State_Country)
        Me.Controls.Add(Me.Suburb_Format)
        Me.Controls.Add(Me.Title_format)
        Me.Controls.Add(Me.Suppresses_Tab)
        Me.Controls.Add(Me.Suppress_list)
        Me.Controls.Add(Me.suppress_title)
        Me.Controls.Add(Me.Suppress_Surname)
        Me.Controls.Add(Me.I_Archive)
        Me.Controls.Add(Me.I_prospect)
        Me.Controls.Add(Me.I_privacy)
        Me.Controls.Add(Me.I_Contact)
        Me.Controls.Add(Me.I_decease)
        Me.Controls.Add(Me.I_active)
        Me.Controls.Add(Me.F_Archive)
        Me.Controls.Add(Me.F_prospect)
        Me.Controls.Add(Me.F_Privacy)
        Me.Controls.Add(Me.f_active)
        Me.Controls.Add(Me.Add_individual_Condition)
        Me.Controls.Add(Me.in_group)
        Me.Controls.Add(Me.status_tag)
        Me.Controls.Add(Me.status_untag)
        Me.Controls.Add(Me.Status_suppress_not)
        Me.Controls.Add(Me.status_suppress)
        Me.Controls.Add(Me.Status)
        Me.Controls.Add(Me.ministry_tag)
        Me.Controls.Add(Me.ministry_untag)
        Me.Controls.Add(Me.ministry_suppress_Not)
        Me.Controls.Add(Me.ministry_suppress)
        Me.Controls.Add(Me.Ministry)
        Me.Controls.Add(Me.medical_tag)
        Me.Controls.Add(Me.medical_untag)
        Me.Controls.Add(Me.medical_suppress_not)
        Me.Controls.Add(Me.medical_suppress)
        Me.Controls.Add(Me.medical)
        Me.Controls.Add(Me.Relationship_tag)
        Me.Controls.Add(Me.Relationship_untag)
        Me.Controls.Add(Me.Relationship_suppress_not)
        Me.Controls.Add(Me.Relationship_suppress)
        Me.Controls.Add(Me.Relationship)
        Me.Controls.Add(Me.in_date_tag)
        Me.Controls.Add(Me.in_date_untag)
        Me.Controls.Add(Me.in_date_suppress_not)
        Me.Controls.Add(Me.in_date_suppress)
        Me.Controls.Add(Me.in_date)
        Me.Controls.Add(Me.flexi_tag)
        Me.Controls.Add(Me.flexi_untag)
        Me.Controls.Add(Me.Flexi_suppress_not)
        Me.Controls.Add(Me.Flexi_suppress)
        Me.Controls.Add(Me.Flexi)
        Me.Controls.Add(Me.sms_list_tag)
        Me.Controls.Add(Me.sms_list_untag)
        Me.Controls.Add(Me.sms_suppress_not)
        Me.Controls.Add(Me.sms_suppress)
        Me.Controls.Add(Me.email_tag)
        Me.Controls.Add(Me.email_untag)
        Me.Controls.Add(Me.Email_suppress_not)
        Me.Controls.Add(Me.Email_suppress)
        Me.Controls.Add(Me.fm_group_tag)
        Me.Controls.Add(Me.fm_group_untag)
        Me.Controls.Add(Me.Fm_group_suppress_not)
        Me.Controls.Add(Me.Fm_group_suppress)
        Me.Controls.Add(Me.fm_Group)
        Me.Controls.Add(Me.fm_date_tag)
        Me.Controls.Add(Me.fm_date_untag)
        Me.Controls.Add(Me.fm_date_suppress_not)
        Me.Controls.Add(Me.fm_date_suppress)
        Me.Controls.Add(Me.fm_date)
        Me.Controls.Add(Me.Child_year_birth)
        Me.Controls.Add(Me.Add_Space)
        Me.Controls.Add(Me.Misc_background)
        Me.Controls.Add(Me.Misc_Panel2)
        Me.Controls.Add(Me.s_p_Surname)
        Me.Controls.Add(Me.s_p_Preferred_Name)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "Format_Page"
        Me.Text = "Format Page"
        CType(Me.current_logo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.current_watermark, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Portrait_on_display, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Portrait_background, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.alpha_panel.ResumeLayout(False)
        Me.alpha_panel.PerformLayout()
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage9.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabControl.ResumeLayout(False)
        Me.TabControl.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.TabPage10.ResumeLayout(False)
        Me.TabPage10.PerformLayout()
        Me.TabPage14.ResumeLayout(False)
        Me.TabPage14.PerformLayout()
        Me.TabPage18.ResumeLayout(False)
        Me.TabPage18.PerformLayout()
        Me.ShapeContainer1.ResumeLayout(False)
        Me.ShapeContainer1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
