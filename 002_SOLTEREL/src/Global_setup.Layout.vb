' Layout of Global_setup: the files declare its controls but hold no InitializeComponent.
Partial Public Class Global_setup
    ''' <summary>Makes the controls that this form's code uses and lays them out plainly: the strips at the
    ''' top and bottom, the other controls one after another in a scrolling panel (the files hold no
    ''' layout for this form).</summary>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.SuspendLayout()
        Dim layout As New System.Windows.Forms.FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoScroll = True, .Name = "Layout_Panel"}
        Me.Church5 = New TextBox()
        Me.Label6 = New Label()
        Me.Church4 = New TextBox()
        Me.Label5 = New Label()
        Me.Church3 = New TextBox()
        Me.Label4 = New Label()
        Me.Church2 = New TextBox()
        Me.Label3 = New Label()
        Me.Church1 = New TextBox()
        Me.Label2 = New Label()
        Me.Label12 = New Label()
        Me.Btn_Delete = New Button()
        Me.btn_down = New Button()
        Me.btn_up = New Button()
        Me.Option1 = New RadioButton()
        Me.Label14 = New Label()
        Me.sms_name = New TextBox()
        Me.Label13 = New Label()
        Me.Option3 = New RadioButton()
        Me.Option2 = New RadioButton()
        Me.btn_test_sms = New Button()
        Me.btn_sms_setup = New Button()
        Me.low_amount = New TextBox()
        Me.Label24 = New Label()
        Me.Label22 = New Label()
        Me.First_digits = New TextBox()
        Me.Label23 = New Label()
        Me.Label20 = New Label()
        Me.Local_Area = New TextBox()
        Me.Label21 = New Label()
        Me.Label19 = New Label()
        Me.Area_code = New TextBox()
        Me.Label18 = New Label()
        Me.Cost = New TextBox()
        Me.Label16 = New Label()
        Me.Sms_address = New TextBox()
        Me.Label17 = New Label()
        Me.sms_password = New TextBox()
        Me.Label15 = New Label()
        Me.btn_sms_account = New Button()
        Me.Label25 = New Label()
        Me.Sms_btn_Delete = New Button()
        Me.Sms_btn_down = New Button()
        Me.SMS_btn_up = New Button()
        Me.TabPage11 = New TabPage()
        Me.Audio_Notes = New ListBox()
        Me.Btn_audio_delete = New Button()
        Me.Btn_audio_down = New Button()
        Me.Btn_Audio_up = New Button()
        Me.Btn_Play = New Button()
        Me.btn_Make_Recording = New Button()
        Me.Audio_note_Active = New CheckBox()
        Me.Audio_in = New TextBox()
        Me.Mapping_landmark = New DataGridView()
        Me.btn_mapping_new = New Button()
        Me.btn_mapping_delete = New Button()
        Me.btn_mapping_down = New Button()
        Me.btn_mapping_up = New Button()
        Me.Other_contacts_label = New Label()
        Me.bypass_n = New RadioButton()
        Me.bypass_y = New RadioButton()
        Me.map_side = New TextBox()
        Me.Label32 = New Label()
        Me.Label31 = New Label()
        Me.Label30 = New Label()
        Me.map_top = New TextBox()
        Me.Label29 = New Label()
        Me.Label26 = New Label()
        Me.Label28 = New Label()
        Me.map_km = New TextBox()
        Me.Label27 = New Label()
        Me.Alpha_Side = New RadioButton()
        Me.Alpha_top = New RadioButton()
        Me.DataGridViewTextBoxColumn9 = New DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New DataGridViewTextBoxColumn()
        Me.Ref = New DataGridViewTextBoxColumn()
        Me.Panel1 = New Panel()
        Me.mapping_event_Filter = New TextBox()
        Me.btn_map = New Button()
        Me.NewZealand = New RadioButton()
        Me.Aussy = New RadioButton()
        Me.Label33 = New Label()
        Me.Label35 = New Label()
        Me.compact_A = New TextBox()
        Me.Label34 = New Label()
        Me.TabPage12 = New TabPage()
        Me.l_text_in = New TextBox()
        Me.Labels = New ListBox()
        Me.l_left_margin = New TextBox()
        Me.l_top_margin = New TextBox()
        Me.l_gap_Across = New TextBox()
        Me.l_gap_Down = New TextBox()
        Me.l_Label_Top_Margin = New TextBox()
        Me.l_label_Left_Margin = New TextBox()
        Me.l_Width = New System.Windows.Forms.TextBox()
        Me.l_height = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.l_Across2 = New System.Windows.Forms.RadioButton()
        Me.L_Across3 = New System.Windows.Forms.RadioButton()
        Me.L_Across1 = New System.Windows.Forms.RadioButton()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.l_delete = New System.Windows.Forms.Button()
        Me.l_down = New System.Windows.Forms.Button()
        Me.l_up = New System.Windows.Forms.Button()
        Me.l_plus = New System.Windows.Forms.Button()
        Me.L_font = New System.Windows.Forms.ComboBox()
        Me.l_underline = New System.Windows.Forms.CheckBox()
        Me.l_Italic = New System.Windows.Forms.CheckBox()
        Me.l_Bold = New System.Windows.Forms.CheckBox()
        Me.l_Font_Size = New System.Windows.Forms.ComboBox()
        Me.l_address = New System.Windows.Forms.CheckBox()
        Me.l_initial_only = New System.Windows.Forms.CheckBox()
        Me.l_Check_and_family = New System.Windows.Forms.CheckBox()
        Me.l_check_first_person_name = New System.Windows.Forms.CheckBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.l_colour = New System.Windows.Forms.ComboBox()
        Me.t_surname_underline = New System.Windows.Forms.CheckBox()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.t_surname_colour = New System.Windows.Forms.ComboBox()
        Me.t_surname_font_size = New System.Windows.Forms.ComboBox()
        Me.t_surname_italic = New System.Windows.Forms.CheckBox()
        Me.T_surname_bold = New System.Windows.Forms.CheckBox()
        Me.t_surname_font = New System.Windows.Forms.ComboBox()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.t_check_border = New System.Windows.Forms.CheckBox()
        Me.t_Check_left_to_right = New System.Windows.Forms.CheckBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.t_given_colour = New System.Windows.Forms.ComboBox()
        Me.t_given_font_size = New System.Windows.Forms.ComboBox()
        Me.t_given_underline = New System.Windows.Forms.CheckBox()
        Me.t_given_italic = New System.Windows.Forms.CheckBox()
        Me.t_given_bold = New System.Windows.Forms.CheckBox()
        Me.t_given_font = New System.Windows.Forms.ComboBox()
        Me.t_left_Margin = New System.Windows.Forms.TextBox()
        Me.t_Top_Margin = New System.Windows.Forms.TextBox()
        Me.t_Gap_across = New System.Windows.Forms.TextBox()
        Me.t_Gap_Down = New System.Windows.Forms.TextBox()
        Me.T_Label_Top_Margin = New System.Windows.Forms.TextBox()
        Me.t_label_left_margin = New System.Windows.Forms.TextBox()
        Me.t_width = New System.Windows.Forms.TextBox()
        Me.t_height = New System.Windows.Forms.TextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.T_across2 = New System.Windows.Forms.RadioButton()
        Me.t_across3 = New System.Windows.Forms.RadioButton()
        Me.t_across1 = New System.Windows.Forms.RadioButton()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.t_delete = New System.Windows.Forms.Button()
        Me.t_down = New System.Windows.Forms.Button()
        Me.t_up = New System.Windows.Forms.Button()
        Me.t_plus = New System.Windows.Forms.Button()
        Me.t_text_in = New System.Windows.Forms.TextBox()
        Me.NameTag = New System.Windows.Forms.ListBox()
        Me.btn_Logo = New System.Windows.Forms.Button()
        Me.Label_Panel2 = New System.Windows.Forms.Panel()
        Me.Label_panel1 = New System.Windows.Forms.Panel()
        Me.Label_panel3 = New System.Windows.Forms.Panel()
        Me.tag_panel2 = New System.Windows.Forms.Panel()
        Me.Tag_Panel1 = New System.Windows.Forms.Panel()
        Me.Tag_panel3 = New System.Windows.Forms.Panel()
        Me.Include_Title = New System.Windows.Forms.CheckBox()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.Ln_colour = New System.Windows.Forms.ComboBox()
        Me.ln_font_size = New ComboBox()
        Me.ln_underline = New CheckBox()
        Me.ln_italic = New CheckBox()
        Me.ln_bold = New CheckBox()
        Me.Ln_Font = New ComboBox()
        Me.FolderBrowserDialog1 = New FolderBrowserDialog()
        Me.Export_Path = New Label()
        Me.Export_folder = New Button()
        Me.Default_Export = New CheckBox()
        Me.Panel2 = New Panel()
        Me.F_Individual = New RadioButton()
        Me.F_Family = New RadioButton()
        Me.Label82 = New Label()
        Me.Label83 = New Label()
        Me.Active_colour = New ComboBox()
        Me.Splash_Transition = New CheckBox()
        Me.btn_import = New Button()
        Me.Disable_portrait = New CheckBox()
        Me.btn_Email_tracking_new = New Button()
        Me.Email_tracking = New DataGridView()
        Me.DataGridViewTextBoxColumn4 = New DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New DataGridViewTextBoxColumn()
        Me.Email_Tag_input = New DataGridViewCheckBoxColumn()
        Me.Btn_New_Sms_tracking = New Button()
        Me.sms_number_filter = New TextBox()
        Me.SMS_Tracking = New DataGridView()
        Me.DataGridViewTextBoxColumn7 = New DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New DataGridViewTextBoxColumn()
        Me.DataGridViewCheckBoxColumn2 = New DataGridViewCheckBoxColumn()
        Me.PictureBox1 = New PictureBox()
        Me.PictureBox2 = New PictureBox()
        Me.PictureBox3 = New PictureBox()
        Me.audio_panel = New Panel()
        Me.btn_Label_Preview = New Button()
        Me.Btn_Name_Tag_Preview = New Button()
        Me.Label1 = New Label()
        Me.btn_region = New Button()
        Me.no_printer = New CheckBox()
        Me.Enable_Sender = New CheckBox()
        Me.t_check_top_to_bottom_logo = New CheckBox()
        Me.t_check_top_to_bottom = New CheckBox()
        Me.Label_in_surname = New CheckBox()
        Me.Address_book_option = New CheckBox()
        Me.smtp = New TextBox()
        Me.Btn_Common = New Button()
        Me.Item_list = New System.Windows.Forms.ListBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.Title = New System.Windows.Forms.Label()
        Me.Btn_help = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.Server_Authentication = New System.Windows.Forms.CheckBox()
        Me.SSL_Mode = New System.Windows.Forms.CheckBox()
        Me.Auto_Port_SSL = New System.Windows.Forms.CheckBox()
        Me.Mail_Password = New System.Windows.Forms.TextBox()
        Me.Mail_User_Name = New System.Windows.Forms.TextBox()
        Me.Email_Name = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Email_Address = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Chunking = New System.Windows.Forms.CheckBox()
        Me.Label_Mode = New System.Windows.Forms.Label()
        Me.Mail_Option = New System.Windows.Forms.ComboBox()
        Me.Mail_Authentication = New System.Windows.Forms.CheckBox()
        Me.Port = New System.Windows.Forms.TextBox()
        Me.Label_port = New System.Windows.Forms.Label()
        Me.Label_ssl = New System.Windows.Forms.Label()
        Me.Label_Password = New System.Windows.Forms.Label()
        Me.Label_Username = New System.Windows.Forms.Label()
        Me.SSL_Option = New System.Windows.Forms.ComboBox()
        Me.Label_delay3 = New System.Windows.Forms.Label()
        Me.Email_delay_Time = New System.Windows.Forms.TextBox()
        Me.Label_delay2 = New System.Windows.Forms.Label()
        Me.Email_Delay_Email = New System.Windows.Forms.TextBox()
        Me.Label_delay1 = New System.Windows.Forms.Label()
        Me.Email_Delay = New System.Windows.Forms.CheckBox()
        Me.btn_Email_Setup = New System.Windows.Forms.Button()
        Me.Email_Restriction_Amount = New System.Windows.Forms.TextBox()
        Me.Email_Restriction = New System.Windows.Forms.CheckBox()
        Me.Label1_Restriction = New System.Windows.Forms.Label()
        Me.btn_Email_Test = New System.Windows.Forms.Button()
        Me.Church7 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Church6 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Church5.Name = "Church5"
        layout.Controls.Add(Me.Church5)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Label6"
        layout.Controls.Add(Me.Label6)
        Me.Church4.Name = "Church4"
        layout.Controls.Add(Me.Church4)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Label5"
        layout.Controls.Add(Me.Label5)
        Me.Church3.Name = "Church3"
        layout.Controls.Add(Me.Church3)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Label4"
        layout.Controls.Add(Me.Label4)
        Me.Church2.Name = "Church2"
        layout.Controls.Add(Me.Church2)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Label3"
        layout.Controls.Add(Me.Label3)
        Me.Church1.Name = "Church1"
        layout.Controls.Add(Me.Church1)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Label2"
        layout.Controls.Add(Me.Label2)
        Me.Label12.Name = "Label12"
        Me.Label12.Text = "Label12"
        layout.Controls.Add(Me.Label12)
        Me.Btn_Delete.Name = "Btn_Delete"
        Me.Btn_Delete.Text = "Btn Delete"
        layout.Controls.Add(Me.Btn_Delete)
        Me.btn_down.Name = "btn_down"
        Me.btn_down.Text = "btn down"
        layout.Controls.Add(Me.btn_down)
        Me.btn_up.Name = "btn_up"
        Me.btn_up.Text = "btn up"
        layout.Controls.Add(Me.btn_up)
        Me.Option1.Name = "Option1"
        Me.Option1.Text = "Option1"
        layout.Controls.Add(Me.Option1)
        Me.Label14.Name = "Label14"
        Me.Label14.Text = "Label14"
        layout.Controls.Add(Me.Label14)
        Me.sms_name.Name = "sms_name"
        layout.Controls.Add(Me.sms_name)
        Me.Label13.Name = "Label13"
        Me.Label13.Text = "Label13"
        layout.Controls.Add(Me.Label13)
        Me.Option3.Name = "Option3"
        Me.Option3.Text = "Option3"
        layout.Controls.Add(Me.Option3)
        Me.Option2.Name = "Option2"
        Me.Option2.Text = "Option2"
        layout.Controls.Add(Me.Option2)
        Me.btn_test_sms.Name = "btn_test_sms"
        Me.btn_test_sms.Text = "btn test sms"
        layout.Controls.Add(Me.btn_test_sms)
        Me.btn_sms_setup.Name = "btn_sms_setup"
        Me.btn_sms_setup.Text = "btn sms setup"
        layout.Controls.Add(Me.btn_sms_setup)
        Me.low_amount.Name = "low_amount"
        layout.Controls.Add(Me.low_amount)
        Me.Label24.Name = "Label24"
        Me.Label24.Text = "Label24"
        layout.Controls.Add(Me.Label24)
        Me.Label22.Name = "Label22"
        Me.Label22.Text = "Label22"
        layout.Controls.Add(Me.Label22)
        Me.First_digits.Name = "First_digits"
        layout.Controls.Add(Me.First_digits)
        Me.Label23.Name = "Label23"
        Me.Label23.Text = "Label23"
        layout.Controls.Add(Me.Label23)
        Me.Label20.Name = "Label20"
        Me.Label20.Text = "Label20"
        layout.Controls.Add(Me.Label20)
        Me.Local_Area.Name = "Local_Area"
        layout.Controls.Add(Me.Local_Area)
        Me.Label21.Name = "Label21"
        Me.Label21.Text = "Label21"
        layout.Controls.Add(Me.Label21)
        Me.Label19.Name = "Label19"
        Me.Label19.Text = "Label19"
        layout.Controls.Add(Me.Label19)
        Me.Area_code.Name = "Area_code"
        layout.Controls.Add(Me.Area_code)
        Me.Label18.Name = "Label18"
        Me.Label18.Text = "Label18"
        layout.Controls.Add(Me.Label18)
        Me.Cost.Name = "Cost"
        layout.Controls.Add(Me.Cost)
        Me.Label16.Name = "Label16"
        Me.Label16.Text = "Label16"
        layout.Controls.Add(Me.Label16)
        Me.Sms_address.Name = "Sms_address"
        layout.Controls.Add(Me.Sms_address)
        Me.Label17.Name = "Label17"
        Me.Label17.Text = "Label17"
        layout.Controls.Add(Me.Label17)
        Me.sms_password.Name = "sms_password"
        layout.Controls.Add(Me.sms_password)
        Me.Label15.Name = "Label15"
        Me.Label15.Text = "Label15"
        layout.Controls.Add(Me.Label15)
        Me.btn_sms_account.Name = "btn_sms_account"
        Me.btn_sms_account.Text = "btn sms account"
        layout.Controls.Add(Me.btn_sms_account)
        Me.Label25.Name = "Label25"
        Me.Label25.Text = "Label25"
        layout.Controls.Add(Me.Label25)
        Me.Sms_btn_Delete.Name = "Sms_btn_Delete"
        Me.Sms_btn_Delete.Text = "Sms btn Delete"
        layout.Controls.Add(Me.Sms_btn_Delete)
        Me.Sms_btn_down.Name = "Sms_btn_down"
        Me.Sms_btn_down.Text = "Sms btn down"
        layout.Controls.Add(Me.Sms_btn_down)
        Me.SMS_btn_up.Name = "SMS_btn_up"
        Me.SMS_btn_up.Text = "SMS btn up"
        layout.Controls.Add(Me.SMS_btn_up)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Text = "TabPage11"
        Me.TabControl.TabPages.Add(Me.TabPage11)
        Me.Audio_Notes.Name = "Audio_Notes"
        Me.Audio_Notes.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Audio_Notes)
        Me.Btn_audio_delete.Name = "Btn_audio_delete"
        Me.Btn_audio_delete.Text = "Btn audio delete"
        layout.Controls.Add(Me.Btn_audio_delete)
        Me.Btn_audio_down.Name = "Btn_audio_down"
        Me.Btn_audio_down.Text = "Btn audio down"
        layout.Controls.Add(Me.Btn_audio_down)
        Me.Btn_Audio_up.Name = "Btn_Audio_up"
        Me.Btn_Audio_up.Text = "Btn Audio up"
        layout.Controls.Add(Me.Btn_Audio_up)
        Me.Btn_Play.Name = "Btn_Play"
        Me.Btn_Play.Text = "Btn Play"
        layout.Controls.Add(Me.Btn_Play)
        Me.btn_Make_Recording.Name = "btn_Make_Recording"
        Me.btn_Make_Recording.Text = "btn Make Recording"
        layout.Controls.Add(Me.btn_Make_Recording)
        Me.Audio_note_Active.Name = "Audio_note_Active"
        Me.Audio_note_Active.Text = "Audio note Active"
        layout.Controls.Add(Me.Audio_note_Active)
        Me.Audio_in.Name = "Audio_in"
        layout.Controls.Add(Me.Audio_in)
        Me.Mapping_landmark.Name = "Mapping_landmark"
        Me.Mapping_landmark.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Mapping_landmark)
        Me.btn_mapping_new.Name = "btn_mapping_new"
        Me.btn_mapping_new.Text = "btn mapping new"
        layout.Controls.Add(Me.btn_mapping_new)
        Me.btn_mapping_delete.Name = "btn_mapping_delete"
        Me.btn_mapping_delete.Text = "btn mapping delete"
        layout.Controls.Add(Me.btn_mapping_delete)
        Me.btn_mapping_down.Name = "btn_mapping_down"
        Me.btn_mapping_down.Text = "btn mapping down"
        layout.Controls.Add(Me.btn_mapping_down)
        Me.btn_mapping_up.Name = "btn_mapping_up"
        Me.btn_mapping_up.Text = "btn mapping up"
        layout.Controls.Add(Me.btn_mapping_up)
        Me.Other_contacts_label.Name = "Other_contacts_label"
        Me.Other_contacts_label.Text = "Other contacts label"
        layout.Controls.Add(Me.Other_contacts_label)
        Me.bypass_n.Name = "bypass_n"
        Me.bypass_n.Text = "bypass n"
        layout.Controls.Add(Me.bypass_n)
        Me.bypass_y.Name = "bypass_y"
        Me.bypass_y.Text = "bypass y"
        layout.Controls.Add(Me.bypass_y)
        Me.map_side.Name = "map_side"
        layout.Controls.Add(Me.map_side)
        Me.Label32.Name = "Label32"
        Me.Label32.Text = "Label32"
        layout.Controls.Add(Me.Label32)
        Me.Label31.Name = "Label31"
        Me.Label31.Text = "Label31"
        layout.Controls.Add(Me.Label31)
        Me.Label30.Name = "Label30"
        Me.Label30.Text = "Label30"
        layout.Controls.Add(Me.Label30)
        Me.map_top.Name = "map_top"
        layout.Controls.Add(Me.map_top)
        Me.Label29.Name = "Label29"
        Me.Label29.Text = "Label29"
        layout.Controls.Add(Me.Label29)
        Me.Label26.Name = "Label26"
        Me.Label26.Text = "Label26"
        layout.Controls.Add(Me.Label26)
        Me.Label28.Name = "Label28"
        Me.Label28.Text = "Label28"
        layout.Controls.Add(Me.Label28)
        Me.map_km.Name = "map_km"
        layout.Controls.Add(Me.map_km)
        Me.Label27.Name = "Label27"
        Me.Label27.Text = "Label27"
        layout.Controls.Add(Me.Label27)
        Me.Alpha_Side.Name = "Alpha_Side"
        Me.Alpha_Side.Text = "Alpha Side"
        layout.Controls.Add(Me.Alpha_Side)
        Me.Alpha_top.Name = "Alpha_top"
        Me.Alpha_top.Text = "Alpha top"
        layout.Controls.Add(Me.Alpha_top)
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.HeaderText = "DataGridViewTextBoxColumn9"
        Me.Mapping_landmark.Columns.Add(Me.DataGridViewTextBoxColumn9)
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.HeaderText = "DataGridViewTextBoxColumn10"
        Me.Mapping_landmark.Columns.Add(Me.DataGridViewTextBoxColumn10)
        Me.Ref.Name = "Ref"
        Me.Ref.HeaderText = "Ref"
        Me.Mapping_landmark.Columns.Add(Me.Ref)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Panel1)
        Me.mapping_event_Filter.Name = "mapping_event_Filter"
        layout.Controls.Add(Me.mapping_event_Filter)
        Me.btn_map.Name = "btn_map"
        Me.btn_map.Text = "btn map"
        layout.Controls.Add(Me.btn_map)
        Me.NewZealand.Name = "NewZealand"
        Me.NewZealand.Text = "NewZealand"
        layout.Controls.Add(Me.NewZealand)
        Me.Aussy.Name = "Aussy"
        Me.Aussy.Text = "Aussy"
        layout.Controls.Add(Me.Aussy)
        Me.Label33.Name = "Label33"
        Me.Label33.Text = "Label33"
        layout.Controls.Add(Me.Label33)
        Me.Label35.Name = "Label35"
        Me.Label35.Text = "Label35"
        layout.Controls.Add(Me.Label35)
        Me.compact_A.Name = "compact_A"
        layout.Controls.Add(Me.compact_A)
        Me.Label34.Name = "Label34"
        Me.Label34.Text = "Label34"
        layout.Controls.Add(Me.Label34)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Text = "TabPage12"
        Me.TabControl.TabPages.Add(Me.TabPage12)
        Me.l_text_in.Name = "l_text_in"
        layout.Controls.Add(Me.l_text_in)
        Me.Labels.Name = "Labels"
        Me.Labels.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Labels)
        Me.l_left_margin.Name = "l_left_margin"
        layout.Controls.Add(Me.l_left_margin)
        Me.l_top_margin.Name = "l_top_margin"
        layout.Controls.Add(Me.l_top_margin)
        Me.l_gap_Across.Name = "l_gap_Across"
        layout.Controls.Add(Me.l_gap_Across)
        Me.l_gap_Down.Name = "l_gap_Down"
        layout.Controls.Add(Me.l_gap_Down)
        Me.l_Label_Top_Margin.Name = "l_Label_Top_Margin"
        layout.Controls.Add(Me.l_Label_Top_Margin)
        Me.l_label_Left_Margin.Name = "l_label_Left_Margin"
        layout.Controls.Add(Me.l_label_Left_Margin)
        Me.l_Width.Name = "l_Width"
        layout.Controls.Add(Me.l_Width)
        Me.l_height.Name = "l_height"
        layout.Controls.Add(Me.l_height)
        Me.Label44.Name = "Label44"
        Me.Label44.Text = "Label44"
        layout.Controls.Add(Me.Label44)
        Me.Label43.Name = "Label43"
        Me.Label43.Text = "Label43"
        layout.Controls.Add(Me.Label43)
        Me.Label42.Name = "Label42"
        Me.Label42.Text = "Label42"
        layout.Controls.Add(Me.Label42)
        Me.Label41.Name = "Label41"
        Me.Label41.Text = "Label41"
        layout.Controls.Add(Me.Label41)
        Me.Label40.Name = "Label40"
        Me.Label40.Text = "Label40"
        layout.Controls.Add(Me.Label40)
        Me.Label39.Name = "Label39"
        Me.Label39.Text = "Label39"
        layout.Controls.Add(Me.Label39)
        Me.Label38.Name = "Label38"
        Me.Label38.Text = "Label38"
        layout.Controls.Add(Me.Label38)
        Me.Label37.Name = "Label37"
        Me.Label37.Text = "Label37"
        layout.Controls.Add(Me.Label37)
        Me.l_Across2.Name = "l_Across2"
        Me.l_Across2.Text = "l Across2"
        layout.Controls.Add(Me.l_Across2)
        Me.L_Across3.Name = "L_Across3"
        Me.L_Across3.Text = "L Across3"
        layout.Controls.Add(Me.L_Across3)
        Me.L_Across1.Name = "L_Across1"
        Me.L_Across1.Text = "L Across1"
        layout.Controls.Add(Me.L_Across1)
        Me.Label36.Name = "Label36"
        Me.Label36.Text = "Label36"
        layout.Controls.Add(Me.Label36)
        Me.l_delete.Name = "l_delete"
        Me.l_delete.Text = "l delete"
        layout.Controls.Add(Me.l_delete)
        Me.l_down.Name = "l_down"
        Me.l_down.Text = "l down"
        layout.Controls.Add(Me.l_down)
        Me.l_up.Name = "l_up"
        Me.l_up.Text = "l up"
        layout.Controls.Add(Me.l_up)
        Me.l_plus.Name = "l_plus"
        Me.l_plus.Text = "l plus"
        layout.Controls.Add(Me.l_plus)
        Me.L_font.Name = "L_font"
        layout.Controls.Add(Me.L_font)
        Me.l_underline.Name = "l_underline"
        Me.l_underline.Text = "l underline"
        layout.Controls.Add(Me.l_underline)
        Me.l_Italic.Name = "l_Italic"
        Me.l_Italic.Text = "l Italic"
        layout.Controls.Add(Me.l_Italic)
        Me.l_Bold.Name = "l_Bold"
        Me.l_Bold.Text = "l Bold"
        layout.Controls.Add(Me.l_Bold)
        Me.l_Font_Size.Name = "l_Font_Size"
        layout.Controls.Add(Me.l_Font_Size)
        Me.l_address.Name = "l_address"
        Me.l_address.Text = "l address"
        layout.Controls.Add(Me.l_address)
        Me.l_initial_only.Name = "l_initial_only"
        Me.l_initial_only.Text = "l initial only"
        layout.Controls.Add(Me.l_initial_only)
        Me.l_Check_and_family.Name = "l_Check_and_family"
        Me.l_Check_and_family.Text = "l Check and family"
        layout.Controls.Add(Me.l_Check_and_family)
        Me.l_check_first_person_name.Name = "l_check_first_person_name"
        Me.l_check_first_person_name.Text = "l check first person name"
        layout.Controls.Add(Me.l_check_first_person_name)
        Me.Label54.Name = "Label54"
        Me.Label54.Text = "Label54"
        layout.Controls.Add(Me.Label54)
        Me.Label53.Name = "Label53"
        Me.Label53.Text = "Label53"
        layout.Controls.Add(Me.Label53)
        Me.Label52.Name = "Label52"
        Me.Label52.Text = "Label52"
        layout.Controls.Add(Me.Label52)
        Me.Label51.Name = "Label51"
        Me.Label51.Text = "Label51"
        layout.Controls.Add(Me.Label51)
        Me.Label50.Name = "Label50"
        Me.Label50.Text = "Label50"
        layout.Controls.Add(Me.Label50)
        Me.Label49.Name = "Label49"
        Me.Label49.Text = "Label49"
        layout.Controls.Add(Me.Label49)
        Me.Label48.Name = "Label48"
        Me.Label48.Text = "Label48"
        layout.Controls.Add(Me.Label48)
        Me.Label47.Name = "Label47"
        Me.Label47.Text = "Label47"
        layout.Controls.Add(Me.Label47)
        Me.Label46.Name = "Label46"
        Me.Label46.Text = "Label46"
        layout.Controls.Add(Me.Label46)
        Me.Label45.Name = "Label45"
        Me.Label45.Text = "Label45"
        layout.Controls.Add(Me.Label45)
        Me.l_colour.Name = "l_colour"
        layout.Controls.Add(Me.l_colour)
        Me.t_surname_underline.Name = "t_surname_underline"
        Me.t_surname_underline.Text = "t surname underline"
        layout.Controls.Add(Me.t_surname_underline)
        Me.Label75.Name = "Label75"
        Me.Label75.Text = "Label75"
        layout.Controls.Add(Me.Label75)
        Me.Label76.Name = "Label76"
        Me.Label76.Text = "Label76"
        layout.Controls.Add(Me.Label76)
        Me.Label77.Name = "Label77"
        Me.Label77.Text = "Label77"
        layout.Controls.Add(Me.Label77)
        Me.t_surname_colour.Name = "t_surname_colour"
        layout.Controls.Add(Me.t_surname_colour)
        Me.t_surname_font_size.Name = "t_surname_font_size"
        layout.Controls.Add(Me.t_surname_font_size)
        Me.t_surname_italic.Name = "t_surname_italic"
        Me.t_surname_italic.Text = "t surname italic"
        layout.Controls.Add(Me.t_surname_italic)
        Me.T_surname_bold.Name = "T_surname_bold"
        Me.T_surname_bold.Text = "T surname bold"
        layout.Controls.Add(Me.T_surname_bold)
        Me.t_surname_font.Name = "t_surname_font"
        layout.Controls.Add(Me.t_surname_font)
        Me.Label74.Name = "Label74"
        Me.Label74.Text = "Label74"
        layout.Controls.Add(Me.Label74)
        Me.t_check_border.Name = "t_check_border"
        Me.t_check_border.Text = "t check border"
        layout.Controls.Add(Me.t_check_border)
        Me.t_Check_left_to_right.Name = "t_Check_left_to_right"
        Me.t_Check_left_to_right.Text = "t Check left to right"
        layout.Controls.Add(Me.t_Check_left_to_right)
        Me.Label55.Name = "Label55"
        Me.Label55.Text = "Label55"
        layout.Controls.Add(Me.Label55)
        Me.Label56.Name = "Label56"
        Me.Label56.Text = "Label56"
        layout.Controls.Add(Me.Label56)
        Me.Label57.Name = "Label57"
        Me.Label57.Text = "Label57"
        layout.Controls.Add(Me.Label57)
        Me.Label58.Name = "Label58"
        Me.Label58.Text = "Label58"
        layout.Controls.Add(Me.Label58)
        Me.Label59.Name = "Label59"
        Me.Label59.Text = "Label59"
        layout.Controls.Add(Me.Label59)
        Me.Label60.Name = "Label60"
        Me.Label60.Text = "Label60"
        layout.Controls.Add(Me.Label60)
        Me.Label61.Name = "Label61"
        Me.Label61.Text = "Label61"
        layout.Controls.Add(Me.Label61)
        Me.Label62.Name = "Label62"
        Me.Label62.Text = "Label62"
        layout.Controls.Add(Me.Label62)
        Me.Label63.Name = "Label63"
        Me.Label63.Text = "Label63"
        layout.Controls.Add(Me.Label63)
        Me.Label64.Name = "Label64"
        Me.Label64.Text = "Label64"
        layout.Controls.Add(Me.Label64)
        Me.t_given_colour.Name = "t_given_colour"
        layout.Controls.Add(Me.t_given_colour)
        Me.t_given_font_size.Name = "t_given_font_size"
        layout.Controls.Add(Me.t_given_font_size)
        Me.t_given_underline.Name = "t_given_underline"
        Me.t_given_underline.Text = "t given underline"
        layout.Controls.Add(Me.t_given_underline)
        Me.t_given_italic.Name = "t_given_italic"
        Me.t_given_italic.Text = "t given italic"
        layout.Controls.Add(Me.t_given_italic)
        Me.t_given_bold.Name = "t_given_bold"
        Me.t_given_bold.Text = "t given bold"
        layout.Controls.Add(Me.t_given_bold)
        Me.t_given_font.Name = "t_given_font"
        layout.Controls.Add(Me.t_given_font)
        Me.t_left_Margin.Name = "t_left_Margin"
        layout.Controls.Add(Me.t_left_Margin)
        Me.t_Top_Margin.Name = "t_Top_Margin"
        layout.Controls.Add(Me.t_Top_Margin)
        Me.t_Gap_across.Name = "t_Gap_across"
        layout.Controls.Add(Me.t_Gap_across)
        Me.t_Gap_Down.Name = "t_Gap_Down"
        layout.Controls.Add(Me.t_Gap_Down)
        Me.T_Label_Top_Margin.Name = "T_Label_Top_Margin"
        layout.Controls.Add(Me.T_Label_Top_Margin)
        Me.t_label_left_margin.Name = "t_label_left_margin"
        layout.Controls.Add(Me.t_label_left_margin)
        Me.t_width.Name = "t_width"
        layout.Controls.Add(Me.t_width)
        Me.t_height.Name = "t_height"
        layout.Controls.Add(Me.t_height)
        Me.Label65.Name = "Label65"
        Me.Label65.Text = "Label65"
        layout.Controls.Add(Me.Label65)
        Me.Label66.Name = "Label66"
        Me.Label66.Text = "Label66"
        layout.Controls.Add(Me.Label66)
        Me.Label67.Name = "Label67"
        Me.Label67.Text = "Label67"
        layout.Controls.Add(Me.Label67)
        Me.Label68.Name = "Label68"
        Me.Label68.Text = "Label68"
        layout.Controls.Add(Me.Label68)
        Me.Label69.Name = "Label69"
        Me.Label69.Text = "Label69"
        layout.Controls.Add(Me.Label69)
        Me.Label70.Name = "Label70"
        Me.Label70.Text = "Label70"
        layout.Controls.Add(Me.Label70)
        Me.Label71.Name = "Label71"
        Me.Label71.Text = "Label71"
        layout.Controls.Add(Me.Label71)
        Me.Label72.Name = "Label72"
        Me.Label72.Text = "Label72"
        layout.Controls.Add(Me.Label72)
        Me.T_across2.Name = "T_across2"
        Me.T_across2.Text = "T across2"
        layout.Controls.Add(Me.T_across2)
        Me.t_across3.Name = "t_across3"
        Me.t_across3.Text = "t across3"
        layout.Controls.Add(Me.t_across3)
        Me.t_across1.Name = "t_across1"
        Me.t_across1.Text = "t across1"
        layout.Controls.Add(Me.t_across1)
        Me.Label73.Name = "Label73"
        Me.Label73.Text = "Label73"
        layout.Controls.Add(Me.Label73)
        Me.t_delete.Name = "t_delete"
        Me.t_delete.Text = "t delete"
        layout.Controls.Add(Me.t_delete)
        Me.t_down.Name = "t_down"
        Me.t_down.Text = "t down"
        layout.Controls.Add(Me.t_down)
        Me.t_up.Name = "t_up"
        Me.t_up.Text = "t up"
        layout.Controls.Add(Me.t_up)
        Me.t_plus.Name = "t_plus"
        Me.t_plus.Text = "t plus"
        layout.Controls.Add(Me.t_plus)
        Me.t_text_in.Name = "t_text_in"
        layout.Controls.Add(Me.t_text_in)
        Me.NameTag.Name = "NameTag"
        Me.NameTag.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.NameTag)
        Me.btn_Logo.Name = "btn_Logo"
        Me.btn_Logo.Text = "btn Logo"
        layout.Controls.Add(Me.btn_Logo)
        Me.Label_Panel2.Name = "Label_Panel2"
        Me.Label_Panel2.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Label_Panel2)
        Me.Label_panel1.Name = "Label_panel1"
        Me.Label_panel1.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Label_panel1)
        Me.Label_panel3.Name = "Label_panel3"
        Me.Label_panel3.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Label_panel3)
        Me.tag_panel2.Name = "tag_panel2"
        Me.tag_panel2.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.tag_panel2)
        Me.Tag_Panel1.Name = "Tag_Panel1"
        Me.Tag_Panel1.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Tag_Panel1)
        Me.Tag_panel3.Name = "Tag_panel3"
        Me.Tag_panel3.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Tag_panel3)
        Me.Include_Title.Name = "Include_Title"
        Me.Include_Title.Text = "Include Title"
        layout.Controls.Add(Me.Include_Title)
        Me.Label78.Name = "Label78"
        Me.Label78.Text = "Label78"
        layout.Controls.Add(Me.Label78)
        Me.Label81.Name = "Label81"
        Me.Label81.Text = "Label81"
        layout.Controls.Add(Me.Label81)
        Me.Label79.Name = "Label79"
        Me.Label79.Text = "Label79"
        layout.Controls.Add(Me.Label79)
        Me.Label80.Name = "Label80"
        Me.Label80.Text = "Label80"
        layout.Controls.Add(Me.Label80)
        Me.Ln_colour.Name = "Ln_colour"
        layout.Controls.Add(Me.Ln_colour)
        Me.ln_font_size.Name = "ln_font_size"
        layout.Controls.Add(Me.ln_font_size)
        Me.ln_underline.Name = "ln_underline"
        Me.ln_underline.Text = "ln underline"
        layout.Controls.Add(Me.ln_underline)
        Me.ln_italic.Name = "ln_italic"
        Me.ln_italic.Text = "ln italic"
        layout.Controls.Add(Me.ln_italic)
        Me.ln_bold.Name = "ln_bold"
        Me.ln_bold.Text = "ln bold"
        layout.Controls.Add(Me.ln_bold)
        Me.Ln_Font.Name = "Ln_Font"
        layout.Controls.Add(Me.Ln_Font)
        Me.Export_Path.Name = "Export_Path"
        Me.Export_Path.Text = "Export Path"
        layout.Controls.Add(Me.Export_Path)
        Me.Export_folder.Name = "Export_folder"
        Me.Export_folder.Text = "Export folder"
        layout.Controls.Add(Me.Export_folder)
        Me.Default_Export.Name = "Default_Export"
        Me.Default_Export.Text = "Default Export"
        layout.Controls.Add(Me.Default_Export)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Panel2)
        Me.F_Individual.Name = "F_Individual"
        Me.F_Individual.Text = "F Individual"
        layout.Controls.Add(Me.F_Individual)
        Me.F_Family.Name = "F_Family"
        Me.F_Family.Text = "F Family"
        layout.Controls.Add(Me.F_Family)
        Me.Label82.Name = "Label82"
        Me.Label82.Text = "Label82"
        layout.Controls.Add(Me.Label82)
        Me.Label83.Name = "Label83"
        Me.Label83.Text = "Label83"
        layout.Controls.Add(Me.Label83)
        Me.Active_colour.Name = "Active_colour"
        layout.Controls.Add(Me.Active_colour)
        Me.Splash_Transition.Name = "Splash_Transition"
        Me.Splash_Transition.Text = "Splash Transition"
        layout.Controls.Add(Me.Splash_Transition)
        Me.btn_import.Name = "btn_import"
        Me.btn_import.Text = "btn import"
        layout.Controls.Add(Me.btn_import)
        Me.Disable_portrait.Name = "Disable_portrait"
        Me.Disable_portrait.Text = "Disable portrait"
        layout.Controls.Add(Me.Disable_portrait)
        Me.btn_Email_tracking_new.Name = "btn_Email_tracking_new"
        Me.btn_Email_tracking_new.Text = "btn Email tracking new"
        layout.Controls.Add(Me.btn_Email_tracking_new)
        Me.Email_tracking.Name = "Email_tracking"
        Me.Email_tracking.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Email_tracking)
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.HeaderText = "DataGridViewTextBoxColumn4"
        Me.Mapping_landmark.Columns.Add(Me.DataGridViewTextBoxColumn4)
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.HeaderText = "DataGridViewTextBoxColumn5"
        Me.Mapping_landmark.Columns.Add(Me.DataGridViewTextBoxColumn5)
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.HeaderText = "DataGridViewTextBoxColumn6"
        Me.Mapping_landmark.Columns.Add(Me.DataGridViewTextBoxColumn6)
        Me.Email_Tag_input.Name = "Email_Tag_input"
        Me.Email_Tag_input.HeaderText = "Email Tag input"
        Me.Mapping_landmark.Columns.Add(Me.Email_Tag_input)
        Me.Btn_New_Sms_tracking.Name = "Btn_New_Sms_tracking"
        Me.Btn_New_Sms_tracking.Text = "Btn New Sms tracking"
        layout.Controls.Add(Me.Btn_New_Sms_tracking)
        Me.sms_number_filter.Name = "sms_number_filter"
        layout.Controls.Add(Me.sms_number_filter)
        Me.SMS_Tracking.Name = "SMS_Tracking"
        Me.SMS_Tracking.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.SMS_Tracking)
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.HeaderText = "DataGridViewTextBoxColumn7"
        Me.Mapping_landmark.Columns.Add(Me.DataGridViewTextBoxColumn7)
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.HeaderText = "DataGridViewTextBoxColumn8"
        Me.Mapping_landmark.Columns.Add(Me.DataGridViewTextBoxColumn8)
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.HeaderText = "DataGridViewTextBoxColumn11"
        Me.Mapping_landmark.Columns.Add(Me.DataGridViewTextBoxColumn11)
        Me.DataGridViewCheckBoxColumn2.Name = "DataGridViewCheckBoxColumn2"
        Me.DataGridViewCheckBoxColumn2.HeaderText = "DataGridViewCheckBoxColumn2"
        Me.Mapping_landmark.Columns.Add(Me.DataGridViewCheckBoxColumn2)
        Me.PictureBox1.Name = "PictureBox1"
        layout.Controls.Add(Me.PictureBox1)
        Me.PictureBox2.Name = "PictureBox2"
        layout.Controls.Add(Me.PictureBox2)
        Me.PictureBox3.Name = "PictureBox3"
        layout.Controls.Add(Me.PictureBox3)
        Me.audio_panel.Name = "audio_panel"
        Me.audio_panel.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.audio_panel)
        Me.btn_Label_Preview.Name = "btn_Label_Preview"
        Me.btn_Label_Preview.Text = "btn Label Preview"
        layout.Controls.Add(Me.btn_Label_Preview)
        Me.Btn_Name_Tag_Preview.Name = "Btn_Name_Tag_Preview"
        Me.Btn_Name_Tag_Preview.Text = "Btn Name Tag Preview"
        layout.Controls.Add(Me.Btn_Name_Tag_Preview)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Label1"
        layout.Controls.Add(Me.Label1)
        Me.btn_region.Name = "btn_region"
        Me.btn_region.Text = "btn region"
        layout.Controls.Add(Me.btn_region)
        Me.no_printer.Name = "no_printer"
        Me.no_printer.Text = "no printer"
        layout.Controls.Add(Me.no_printer)
        Me.Enable_Sender.Name = "Enable_Sender"
        Me.Enable_Sender.Text = "Enable Sender"
        layout.Controls.Add(Me.Enable_Sender)
        Me.t_check_top_to_bottom_logo.Name = "t_check_top_to_bottom_logo"
        Me.t_check_top_to_bottom_logo.Text = "t check top to bottom logo"
        layout.Controls.Add(Me.t_check_top_to_bottom_logo)
        Me.t_check_top_to_bottom.Name = "t_check_top_to_bottom"
        Me.t_check_top_to_bottom.Text = "t check top to bottom"
        layout.Controls.Add(Me.t_check_top_to_bottom)
        Me.Label_in_surname.Name = "Label_in_surname"
        Me.Label_in_surname.Text = "Label in surname"
        layout.Controls.Add(Me.Label_in_surname)
        Me.Address_book_option.Name = "Address_book_option"
        Me.Address_book_option.Text = "Address book option"
        layout.Controls.Add(Me.Address_book_option)
        Me.smtp.Name = "smtp"
        layout.Controls.Add(Me.smtp)
        Me.Btn_Common.Name = "Btn_Common"
        Me.Btn_Common.Text = "Btn Common"
        layout.Controls.Add(Me.Btn_Common)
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
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Text = "TabPage8"
        Me.TabControl.TabPages.Add(Me.TabPage8)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Text = "TabPage9"
        Me.TabControl.TabPages.Add(Me.TabPage9)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Text = "TabPage10"
        Me.TabControl.TabPages.Add(Me.TabPage10)
        Me.Title.Name = "Title"
        Me.Title.Text = "Title"
        layout.Controls.Add(Me.Title)
        Me.Btn_help.Name = "Btn_help"
        Me.Btn_help.Text = "Btn help"
        layout.Controls.Add(Me.Btn_help)
        Me.Button2.Name = "Button2"
        Me.Button2.Text = "Button2"
        layout.Controls.Add(Me.Button2)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Text = "Btn Close"
        layout.Controls.Add(Me.Btn_Close)
        Me.Server_Authentication.Name = "Server_Authentication"
        Me.Server_Authentication.Text = "Server Authentication"
        layout.Controls.Add(Me.Server_Authentication)
        Me.SSL_Mode.Name = "SSL_Mode"
        Me.SSL_Mode.Text = "SSL Mode"
        layout.Controls.Add(Me.SSL_Mode)
        Me.Auto_Port_SSL.Name = "Auto_Port_SSL"
        Me.Auto_Port_SSL.Text = "Auto Port SSL"
        layout.Controls.Add(Me.Auto_Port_SSL)
        Me.Mail_Password.Name = "Mail_Password"
        layout.Controls.Add(Me.Mail_Password)
        Me.Mail_User_Name.Name = "Mail_User_Name"
        layout.Controls.Add(Me.Mail_User_Name)
        Me.Email_Name.Name = "Email_Name"
        layout.Controls.Add(Me.Email_Name)
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "Label9"
        layout.Controls.Add(Me.Label9)
        Me.Email_Address.Name = "Email_Address"
        layout.Controls.Add(Me.Email_Address)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "Label8"
        layout.Controls.Add(Me.Label8)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Label7"
        layout.Controls.Add(Me.Label7)
        Me.Chunking.Name = "Chunking"
        Me.Chunking.Text = "Chunking"
        layout.Controls.Add(Me.Chunking)
        Me.Label_Mode.Name = "Label_Mode"
        Me.Label_Mode.Text = "Label Mode"
        layout.Controls.Add(Me.Label_Mode)
        Me.Mail_Option.Name = "Mail_Option"
        layout.Controls.Add(Me.Mail_Option)
        Me.Mail_Authentication.Name = "Mail_Authentication"
        Me.Mail_Authentication.Text = "Mail Authentication"
        layout.Controls.Add(Me.Mail_Authentication)
        Me.Port.Name = "Port"
        layout.Controls.Add(Me.Port)
        Me.Label_port.Name = "Label_port"
        Me.Label_port.Text = "Label port"
        layout.Controls.Add(Me.Label_port)
        Me.Label_ssl.Name = "Label_ssl"
        Me.Label_ssl.Text = "Label ssl"
        layout.Controls.Add(Me.Label_ssl)
        Me.Label_Password.Name = "Label_Password"
        Me.Label_Password.Text = "Label Password"
        layout.Controls.Add(Me.Label_Password)
        Me.Label_Username.Name = "Label_Username"
        Me.Label_Username.Text = "Label Username"
        layout.Controls.Add(Me.Label_Username)
        Me.SSL_Option.Name = "SSL_Option"
        layout.Controls.Add(Me.SSL_Option)
        Me.Label_delay3.Name = "Label_delay3"
        Me.Label_delay3.Text = "Label delay3"
        layout.Controls.Add(Me.Label_delay3)
        Me.Email_delay_Time.Name = "Email_delay_Time"
        layout.Controls.Add(Me.Email_delay_Time)
        Me.Label_delay2.Name = "Label_delay2"
        Me.Label_delay2.Text = "Label delay2"
        layout.Controls.Add(Me.Label_delay2)
        Me.Email_Delay_Email.Name = "Email_Delay_Email"
        layout.Controls.Add(Me.Email_Delay_Email)
        Me.Label_delay1.Name = "Label_delay1"
        Me.Label_delay1.Text = "Label delay1"
        layout.Controls.Add(Me.Label_delay1)
        Me.Email_Delay.Name = "Email_Delay"
        Me.Email_Delay.Text = "Email Delay"
        layout.Controls.Add(Me.Email_Delay)
        Me.btn_Email_Setup.Name = "btn_Email_Setup"
        Me.btn_Email_Setup.Text = "btn Email Setup"
        layout.Controls.Add(Me.btn_Email_Setup)
        Me.Email_Restriction_Amount.Name = "Email_Restriction_Amount"
        layout.Controls.Add(Me.Email_Restriction_Amount)
        Me.Email_Restriction.Name = "Email_Restriction"
        Me.Email_Restriction.Text = "Email Restriction"
        layout.Controls.Add(Me.Email_Restriction)
        Me.Label1_Restriction.Name = "Label1_Restriction"
        Me.Label1_Restriction.Text = "Label1 Restriction"
        layout.Controls.Add(Me.Label1_Restriction)
        Me.btn_Email_Test.Name = "btn_Email_Test"
        Me.btn_Email_Test.Text = "btn Email Test"
        layout.Controls.Add(Me.btn_Email_Test)
        Me.Church7.Name = "Church7"
        layout.Controls.Add(Me.Church7)
        Me.Label11.Name = "Label11"
        Me.Label11.Text = "Label11"
        layout.Controls.Add(Me.Label11)
        Me.Church6.Name = "Church6"
        layout.Controls.Add(Me.Church6)
        Me.Label10.Name = "Label10"
        Me.Label10.Text = "Label10"
        layout.Controls.Add(Me.Label10)
        Me.Controls.Add(layout)
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.Name = "Global_setup"
        Me.Text = "Global setup"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
