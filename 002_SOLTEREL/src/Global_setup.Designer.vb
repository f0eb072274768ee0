Partial Class Global_setup
    Inherits System.Windows.Forms.Form


    Friend WithEvents Item_list As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage10 As System.Windows.Forms.TabPage
    Friend WithEvents Title As System.Windows.Forms.Label
    Friend WithEvents Btn_help As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
    Friend WithEvents Server_Authentication As System.Windows.Forms.CheckBox
    Friend WithEvents SSL_Mode As System.Windows.Forms.CheckBox
    Friend WithEvents Auto_Port_SSL As System.Windows.Forms.CheckBox
    Friend WithEvents Mail_Password As System.Windows.Forms.TextBox
    Friend WithEvents Mail_User_Name As System.Windows.Forms.TextBox
    Friend WithEvents Email_Name As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Email_Address As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Chunking As System.Windows.Forms.CheckBox
    Friend WithEvents Label_Mode As System.Windows.Forms.Label
    Friend WithEvents Mail_Option As System.Windows.Forms.ComboBox
    Friend WithEvents Mail_Authentication As System.Windows.Forms.CheckBox
    Friend WithEvents Port As System.Windows.Forms.TextBox
    Friend WithEvents Label_port As System.Windows.Forms.Label
    Friend WithEvents Label_ssl As System.Windows.Forms.Label
    Friend WithEvents Label_Password As System.Windows.Forms.Label
    Friend WithEvents Label_Username As System.Windows.Forms.Label
    Friend WithEvents SSL_Option As System.Windows.Forms.ComboBox
    Friend WithEvents Label_delay3 As System.Windows.Forms.Label
    Friend WithEvents Email_delay_Time As System.Windows.Forms.TextBox
    Friend WithEvents Label_delay2 As System.Windows.Forms.Label
    Friend WithEvents Email_Delay_Email As System.Windows.Forms.TextBox
    Friend WithEvents Label_delay1 As System.Windows.Forms.Label
    Friend WithEvents Email_Delay As System.Windows.Forms.CheckBox
    Friend WithEvents btn_Email_Setup As System.Windows.Forms.Button
    Friend WithEvents Email_Restriction_Amount As System.Windows.Forms.TextBox
    Friend WithEvents Email_Restriction As System.Windows.Forms.CheckBox
    Friend WithEvents Label1_Restriction As System.Windows.Forms.Label
    Friend WithEvents btn_Email_Test As System.Windows.Forms.Button
    Friend WithEvents Church7 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Church6 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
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
        CType(Me.Mapping_landmark, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Email_tracking, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SMS_Tracking, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.SuspendLayout()
        '
        'Church5
        '
        Me.Church5.Location = New System.Drawing.Point(12, 60)
        Me.Church5.Size = New System.Drawing.Size(180, 23)
        Me.Church5.Name = "Church5"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(12, 20)
        Me.Label6.AutoSize = True
        Me.Label6.Text = "Label6"
        Me.Label6.Name = "Label6"
        '
        'Church4
        '
        Me.Church4.Location = New System.Drawing.Point(202, 60)
        Me.Church4.Size = New System.Drawing.Size(180, 23)
        Me.Church4.Name = "Church4"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(202, 20)
        Me.Label5.AutoSize = True
        Me.Label5.Text = "Label5"
        Me.Label5.Name = "Label5"
        '
        'Church3
        '
        Me.Church3.Location = New System.Drawing.Point(392, 60)
        Me.Church3.Size = New System.Drawing.Size(180, 23)
        Me.Church3.Name = "Church3"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(367, 568)
        Me.Label4.Size = New System.Drawing.Size(132, 20)
        Me.Label4.Text = "Average Age ="
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label4.Name = "Label4"
        '
        'Church2
        '
        Me.Church2.Location = New System.Drawing.Point(582, 60)
        Me.Church2.Size = New System.Drawing.Size(180, 23)
        Me.Church2.Name = "Church2"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(367, 548)
        Me.Label3.Size = New System.Drawing.Size(132, 20)
        Me.Label3.Text = "Average Adult Age ="
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label3.Name = "Label3"
        '
        'Church1
        '
        Me.Church1.Location = New System.Drawing.Point(12, 92)
        Me.Church1.Size = New System.Drawing.Size(180, 23)
        Me.Church1.Name = "Church1"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(367, 528)
        Me.Label2.Size = New System.Drawing.Size(132, 20)
        Me.Label2.Text = "Average Child Age ="
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label2.Name = "Label2"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(32, 404)
        Me.Label12.Size = New System.Drawing.Size(52, 21)
        Me.Label12.Text = "Street"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label12.Name = "Label12"
        '
        'Btn_Delete
        '
        Me.Btn_Delete.Location = New System.Drawing.Point(639, 156)
        Me.Btn_Delete.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Delete.Text = "Delete"
        Me.Btn_Delete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Delete.Name = "Btn_Delete"
        '
        'btn_down
        '
        Me.btn_down.Location = New System.Drawing.Point(639, 65)
        Me.btn_down.Size = New System.Drawing.Size(110, 43)
        Me.btn_down.Text = "Down"
        Me.btn_down.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_down.Name = "btn_down"
        '
        'btn_up
        '
        Me.btn_up.Location = New System.Drawing.Point(639, 16)
        Me.btn_up.Size = New System.Drawing.Size(110, 43)
        Me.btn_up.Text = "Up"
        Me.btn_up.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_up.Name = "btn_up"
        '
        'Option1
        '
        Me.Option1.Location = New System.Drawing.Point(202, 92)
        Me.Option1.AutoSize = True
        Me.Option1.Text = "Option1"
        Me.Option1.Name = "Option1"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(49, 88)
        Me.Label14.Size = New System.Drawing.Size(586, 113)
        Me.Label14.Text = "Label14"
        Me.Label14.Name = "Label14"
        '
        'sms_name
        '
        Me.sms_name.Location = New System.Drawing.Point(392, 92)
        Me.sms_name.Size = New System.Drawing.Size(180, 23)
        Me.sms_name.Name = "sms_name"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(38, 308)
        Me.Label13.Size = New System.Drawing.Size(60, 16)
        Me.Label13.Text = "Columns"
        Me.Label13.Name = "Label13"
        '
        'Option3
        '
        Me.Option3.Location = New System.Drawing.Point(582, 92)
        Me.Option3.AutoSize = True
        Me.Option3.Text = "Option3"
        Me.Option3.Name = "Option3"
        '
        'Option2
        '
        Me.Option2.AutoSize = True
        Me.Option2.Location = New System.Drawing.Point(12, 384)
        Me.Option2.Size = New System.Drawing.Size(155, 20)
        Me.Option2.Text = "Fill Empty Duties Only"
        Me.Option2.Name = "Option2"
        '
        'btn_test_sms
        '
        Me.btn_test_sms.Location = New System.Drawing.Point(12, 124)
        Me.btn_test_sms.Size = New System.Drawing.Size(180, 23)
        Me.btn_test_sms.Text = "btn test sms"
        Me.btn_test_sms.Name = "btn_test_sms"
        '
        'btn_sms_setup
        '
        Me.btn_sms_setup.Location = New System.Drawing.Point(202, 124)
        Me.btn_sms_setup.Size = New System.Drawing.Size(180, 23)
        Me.btn_sms_setup.Text = "btn sms setup"
        Me.btn_sms_setup.Name = "btn_sms_setup"
        '
        'low_amount
        '
        Me.low_amount.Location = New System.Drawing.Point(392, 124)
        Me.low_amount.Size = New System.Drawing.Size(180, 23)
        Me.low_amount.Name = "low_amount"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(21, 271)
        Me.Label24.Size = New System.Drawing.Size(106, 16)
        Me.Label24.Text = "People Involved"
        Me.Label24.Name = "Label24"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(311, 101)
        Me.Label22.Size = New System.Drawing.Size(103, 16)
        Me.Label22.Text = "Recorded Time"
        Me.Label22.Name = "Label22"
        '
        'First_digits
        '
        Me.First_digits.Location = New System.Drawing.Point(582, 124)
        Me.First_digits.Size = New System.Drawing.Size(180, 23)
        Me.First_digits.Name = "First_digits"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(27, 162)
        Me.Label23.Size = New System.Drawing.Size(100, 16)
        Me.Label23.Text = "Investigated By"
        Me.Label23.Name = "Label23"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(41, 73)
        Me.Label20.Size = New System.Drawing.Size(88, 16)
        Me.Label20.Text = "Incident Time"
        Me.Label20.Name = "Label20"
        '
        'Local_Area
        '
        Me.Local_Area.Location = New System.Drawing.Point(12, 156)
        Me.Local_Area.Size = New System.Drawing.Size(180, 23)
        Me.Local_Area.Name = "Local_Area"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(320, 73)
        Me.Label21.Size = New System.Drawing.Size(94, 16)
        Me.Label21.Text = "Incident Status"
        Me.Label21.Name = "Label21"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(29, 101)
        Me.Label19.Size = New System.Drawing.Size(101, 16)
        Me.Label19.Text = "Recorded Date"
        Me.Label19.Name = "Label19"
        '
        'Area_code
        '
        Me.Area_code.Location = New System.Drawing.Point(202, 156)
        Me.Area_code.Size = New System.Drawing.Size(180, 23)
        Me.Area_code.Name = "Area_code"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(41, 9)
        Me.Label18.Size = New System.Drawing.Size(86, 16)
        Me.Label18.Text = "Incident Date"
        Me.Label18.Name = "Label18"
        '
        'Cost
        '
        Me.Cost.Location = New System.Drawing.Point(392, 156)
        Me.Cost.Size = New System.Drawing.Size(180, 23)
        Me.Cost.Name = "Cost"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(13, 190)
        Me.Label16.Size = New System.Drawing.Size(114, 16)
        Me.Label16.Text = "Incident Reported"
        Me.Label16.Name = "Label16"
        '
        'Sms_address
        '
        Me.Sms_address.Location = New System.Drawing.Point(582, 156)
        Me.Sms_address.Size = New System.Drawing.Size(180, 23)
        Me.Sms_address.Name = "Sms_address"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(3, 9)
        Me.Label17.Size = New System.Drawing.Size(38, 16)
        Me.Label17.Text = "Audit"
        Me.Label17.Name = "Label17"
        '
        'sms_password
        '
        Me.sms_password.Location = New System.Drawing.Point(12, 188)
        Me.sms_password.Size = New System.Drawing.Size(180, 23)
        Me.sms_password.Name = "sms_password"
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(-1, 640)
        Me.Label15.Size = New System.Drawing.Size(128, 18)
        Me.Label15.Text = "* = Required Fields"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label15.Name = "Label15"
        '
        'btn_sms_account
        '
        Me.btn_sms_account.Location = New System.Drawing.Point(266, 267)
        Me.btn_sms_account.Size = New System.Drawing.Size(185, 43)
        Me.btn_sms_account.Text = "Create SMS Account"
        Me.btn_sms_account.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_sms_account.Name = "btn_sms_account"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(53, 355)
        Me.Label25.Size = New System.Drawing.Size(74, 16)
        Me.Label25.Text = "Conclusion"
        Me.Label25.Name = "Label25"
        '
        'Sms_btn_Delete
        '
        Me.Sms_btn_Delete.Location = New System.Drawing.Point(202, 188)
        Me.Sms_btn_Delete.Size = New System.Drawing.Size(180, 23)
        Me.Sms_btn_Delete.Text = "Sms btn Delete"
        Me.Sms_btn_Delete.Name = "Sms_btn_Delete"
        '
        'Sms_btn_down
        '
        Me.Sms_btn_down.Location = New System.Drawing.Point(392, 188)
        Me.Sms_btn_down.Size = New System.Drawing.Size(180, 23)
        Me.Sms_btn_down.Text = "Sms btn down"
        Me.Sms_btn_down.Name = "Sms_btn_down"
        '
        'SMS_btn_up
        '
        Me.SMS_btn_up.Location = New System.Drawing.Point(582, 188)
        Me.SMS_btn_up.Size = New System.Drawing.Size(180, 23)
        Me.SMS_btn_up.Text = "SMS btn up"
        Me.SMS_btn_up.Name = "SMS_btn_up"
        '
        'TabPage11
        '
        Me.TabPage11.Location = New System.Drawing.Point(4, 70)
        Me.TabPage11.Size = New System.Drawing.Size(312, 454)
        Me.TabPage11.Text = "Medical"
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.UseVisualStyleBackColor = True
        '
        'Audio_Notes
        '
        Me.Audio_Notes.Location = New System.Drawing.Point(13, 81)
        Me.Audio_Notes.Size = New System.Drawing.Size(451, 404)
        Me.Audio_Notes.Name = "Audio_Notes"
        '
        'Btn_audio_delete
        '
        Me.Btn_audio_delete.Location = New System.Drawing.Point(12, 220)
        Me.Btn_audio_delete.Size = New System.Drawing.Size(180, 23)
        Me.Btn_audio_delete.Text = "Btn audio delete"
        Me.Btn_audio_delete.Name = "Btn_audio_delete"
        '
        'Btn_audio_down
        '
        Me.Btn_audio_down.Location = New System.Drawing.Point(202, 220)
        Me.Btn_audio_down.Size = New System.Drawing.Size(180, 23)
        Me.Btn_audio_down.Text = "Btn audio down"
        Me.Btn_audio_down.Name = "Btn_audio_down"
        '
        'Btn_Audio_up
        '
        Me.Btn_Audio_up.Location = New System.Drawing.Point(392, 220)
        Me.Btn_Audio_up.Size = New System.Drawing.Size(180, 23)
        Me.Btn_Audio_up.Text = "Btn Audio up"
        Me.Btn_Audio_up.Name = "Btn_Audio_up"
        '
        'Btn_Play
        '
        Me.Btn_Play.Location = New System.Drawing.Point(485, 81)
        Me.Btn_Play.Size = New System.Drawing.Size(153, 43)
        Me.Btn_Play.Text = "Play Note"
        Me.Btn_Play.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Play.Name = "Btn_Play"
        '
        'btn_Make_Recording
        '
        Me.btn_Make_Recording.Location = New System.Drawing.Point(485, 130)
        Me.btn_Make_Recording.Size = New System.Drawing.Size(153, 43)
        Me.btn_Make_Recording.Text = "Make Recording"
        Me.btn_Make_Recording.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Make_Recording.Name = "btn_Make_Recording"
        '
        'Audio_note_Active
        '
        Me.Audio_note_Active.AutoSize = True
        Me.Audio_note_Active.Location = New System.Drawing.Point(15, 50)
        Me.Audio_note_Active.Size = New System.Drawing.Size(278, 20)
        Me.Audio_note_Active.Text = "Play Audio Note when entering a family file"
        Me.Audio_note_Active.Name = "Audio_note_Active"
        '
        'Audio_in
        '
        Me.Audio_in.Location = New System.Drawing.Point(582, 220)
        Me.Audio_in.Size = New System.Drawing.Size(180, 23)
        Me.Audio_in.Name = "Audio_in"
        '
        'Mapping_landmark
        '
        Me.Mapping_landmark.Location = New System.Drawing.Point(12, 252)
        Me.Mapping_landmark.Size = New System.Drawing.Size(180, 150)
        Me.Mapping_landmark.Name = "Mapping_landmark"
        '
        'btn_mapping_new
        '
        Me.btn_mapping_new.Location = New System.Drawing.Point(202, 252)
        Me.btn_mapping_new.Size = New System.Drawing.Size(180, 23)
        Me.btn_mapping_new.Text = "btn mapping new"
        Me.btn_mapping_new.Name = "btn_mapping_new"
        '
        'btn_mapping_delete
        '
        Me.btn_mapping_delete.Location = New System.Drawing.Point(392, 252)
        Me.btn_mapping_delete.Size = New System.Drawing.Size(180, 23)
        Me.btn_mapping_delete.Text = "btn mapping delete"
        Me.btn_mapping_delete.Name = "btn_mapping_delete"
        '
        'btn_mapping_down
        '
        Me.btn_mapping_down.Location = New System.Drawing.Point(582, 252)
        Me.btn_mapping_down.Size = New System.Drawing.Size(180, 23)
        Me.btn_mapping_down.Text = "btn mapping down"
        Me.btn_mapping_down.Name = "btn_mapping_down"
        '
        'btn_mapping_up
        '
        Me.btn_mapping_up.Location = New System.Drawing.Point(12, 284)
        Me.btn_mapping_up.Size = New System.Drawing.Size(180, 23)
        Me.btn_mapping_up.Text = "btn mapping up"
        Me.btn_mapping_up.Name = "btn_mapping_up"
        '
        'Other_contacts_label
        '
        Me.Other_contacts_label.Location = New System.Drawing.Point(202, 284)
        Me.Other_contacts_label.AutoSize = True
        Me.Other_contacts_label.Text = "Other contacts label"
        Me.Other_contacts_label.Name = "Other_contacts_label"
        '
        'bypass_n
        '
        Me.bypass_n.Location = New System.Drawing.Point(392, 284)
        Me.bypass_n.AutoSize = True
        Me.bypass_n.Text = "bypass n"
        Me.bypass_n.Name = "bypass_n"
        '
        'bypass_y
        '
        Me.bypass_y.Location = New System.Drawing.Point(582, 284)
        Me.bypass_y.AutoSize = True
        Me.bypass_y.Text = "bypass y"
        Me.bypass_y.Name = "bypass_y"
        '
        'map_side
        '
        Me.map_side.Location = New System.Drawing.Point(12, 316)
        Me.map_side.Size = New System.Drawing.Size(180, 23)
        Me.map_side.Name = "map_side"
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(202, 316)
        Me.Label32.AutoSize = True
        Me.Label32.Text = "Label32"
        Me.Label32.Name = "Label32"
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(289, 293)
        Me.Label31.Size = New System.Drawing.Size(173, 16)
        Me.Label31.Text = "Highest Amount Received:"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label31.Name = "Label31"
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(238, 267)
        Me.Label30.Size = New System.Drawing.Size(224, 16)
        Me.Label30.Text = "Lowest Non Zero Amount Received:"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label30.Name = "Label30"
        '
        'map_top
        '
        Me.map_top.Location = New System.Drawing.Point(392, 316)
        Me.map_top.Size = New System.Drawing.Size(180, 23)
        Me.map_top.Name = "map_top"
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(265, 241)
        Me.Label29.Size = New System.Drawing.Size(197, 16)
        Me.Label29.Text = "Average Amount Received:"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label29.Name = "Label29"
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(8, 41)
        Me.Label26.Size = New System.Drawing.Size(343, 26)
        Me.Label26.Text = "Seek Permission to Join the Cloud Network"
        Me.Label26.Name = "Label26"
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(262, 218)
        Me.Label28.Size = New System.Drawing.Size(200, 16)
        Me.Label28.Text = "Total Amount Received:"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label28.Name = "Label28"
        '
        'map_km
        '
        Me.map_km.Location = New System.Drawing.Point(582, 316)
        Me.map_km.Size = New System.Drawing.Size(180, 23)
        Me.map_km.Name = "map_km"
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(12, 348)
        Me.Label27.AutoSize = True
        Me.Label27.Text = "Label27"
        Me.Label27.Name = "Label27"
        '
        'Alpha_Side
        '
        Me.Alpha_Side.Location = New System.Drawing.Point(202, 348)
        Me.Alpha_Side.AutoSize = True
        Me.Alpha_Side.Text = "Alpha Side"
        Me.Alpha_Side.Name = "Alpha_Side"
        '
        'Alpha_top
        '
        Me.Alpha_top.Location = New System.Drawing.Point(392, 348)
        Me.Alpha_top.AutoSize = True
        Me.Alpha_top.Text = "Alpha top"
        Me.Alpha_top.Name = "Alpha_top"
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.HeaderText = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.HeaderText = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        '
        'Ref
        '
        Me.Ref.HeaderText = "Ref"
        Me.Ref.Name = "Ref"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label46)
        Me.Panel1.Controls.Add(Me.Label45)
        Me.Panel1.Controls.Add(Me.Label58)
        Me.Panel1.Location = New System.Drawing.Point(580, 435)
        Me.Panel1.Size = New System.Drawing.Size(215, 72)
        Me.Panel1.Name = "Panel1"
        '
        'mapping_event_Filter
        '
        Me.mapping_event_Filter.Location = New System.Drawing.Point(582, 348)
        Me.mapping_event_Filter.Size = New System.Drawing.Size(180, 23)
        Me.mapping_event_Filter.Name = "mapping_event_Filter"
        '
        'btn_map
        '
        Me.btn_map.Location = New System.Drawing.Point(12, 380)
        Me.btn_map.Size = New System.Drawing.Size(180, 23)
        Me.btn_map.Text = "btn map"
        Me.btn_map.Name = "btn_map"
        '
        'NewZealand
        '
        Me.NewZealand.Location = New System.Drawing.Point(202, 380)
        Me.NewZealand.AutoSize = True
        Me.NewZealand.Text = "NewZealand"
        Me.NewZealand.Name = "NewZealand"
        '
        'Aussy
        '
        Me.Aussy.Location = New System.Drawing.Point(392, 380)
        Me.Aussy.AutoSize = True
        Me.Aussy.Text = "Aussy"
        Me.Aussy.Name = "Aussy"
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(582, 380)
        Me.Label33.AutoSize = True
        Me.Label33.Text = "Label33"
        Me.Label33.Name = "Label33"
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(28, 71)
        Me.Label35.Size = New System.Drawing.Size(117, 16)
        Me.Label35.Text = "Officiating Person"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label35.Name = "Label35"
        '
        'compact_A
        '
        Me.compact_A.Location = New System.Drawing.Point(12, 412)
        Me.compact_A.Size = New System.Drawing.Size(180, 23)
        Me.compact_A.Name = "compact_A"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(6, 334)
        Me.Label34.Size = New System.Drawing.Size(93, 16)
        Me.Label34.Text = "Requested by"
        Me.Label34.Name = "Label34"
        '
        'TabPage12
        '
        Me.TabPage12.Location = New System.Drawing.Point(4, 70)
        Me.TabPage12.Size = New System.Drawing.Size(312, 454)
        Me.TabPage12.Text = "Relationships"
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.UseVisualStyleBackColor = True
        '
        'l_text_in
        '
        Me.l_text_in.Location = New System.Drawing.Point(202, 412)
        Me.l_text_in.Size = New System.Drawing.Size(180, 23)
        Me.l_text_in.Name = "l_text_in"
        '
        'Labels
        '
        Me.Labels.Location = New System.Drawing.Point(392, 412)
        Me.Labels.Size = New System.Drawing.Size(180, 150)
        Me.Labels.Name = "Labels"
        '
        'l_left_margin
        '
        Me.l_left_margin.Location = New System.Drawing.Point(582, 412)
        Me.l_left_margin.Size = New System.Drawing.Size(180, 23)
        Me.l_left_margin.Name = "l_left_margin"
        '
        'l_top_margin
        '
        Me.l_top_margin.Location = New System.Drawing.Point(12, 444)
        Me.l_top_margin.Size = New System.Drawing.Size(180, 23)
        Me.l_top_margin.Name = "l_top_margin"
        '
        'l_gap_Across
        '
        Me.l_gap_Across.Location = New System.Drawing.Point(202, 444)
        Me.l_gap_Across.Size = New System.Drawing.Size(180, 23)
        Me.l_gap_Across.Name = "l_gap_Across"
        '
        'l_gap_Down
        '
        Me.l_gap_Down.Location = New System.Drawing.Point(392, 444)
        Me.l_gap_Down.Size = New System.Drawing.Size(180, 23)
        Me.l_gap_Down.Name = "l_gap_Down"
        '
        'l_Label_Top_Margin
        '
        Me.l_Label_Top_Margin.Location = New System.Drawing.Point(582, 444)
        Me.l_Label_Top_Margin.Size = New System.Drawing.Size(180, 23)
        Me.l_Label_Top_Margin.Name = "l_Label_Top_Margin"
        '
        'l_label_Left_Margin
        '
        Me.l_label_Left_Margin.Location = New System.Drawing.Point(12, 476)
        Me.l_label_Left_Margin.Size = New System.Drawing.Size(180, 23)
        Me.l_label_Left_Margin.Name = "l_label_Left_Margin"
        '
        'l_Width
        '
        Me.l_Width.Location = New System.Drawing.Point(202, 476)
        Me.l_Width.Size = New System.Drawing.Size(180, 23)
        Me.l_Width.Name = "l_Width"
        '
        'l_height
        '
        Me.l_height.Location = New System.Drawing.Point(392, 476)
        Me.l_height.Size = New System.Drawing.Size(180, 23)
        Me.l_height.Name = "l_height"
        '
        'Label44
        '
        Me.Label44.Location = New System.Drawing.Point(28, 101)
        Me.Label44.Size = New System.Drawing.Size(117, 16)
        Me.Label44.Text = "Funeral Directors"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label44.Name = "Label44"
        '
        'Label43
        '
        Me.Label43.Location = New System.Drawing.Point(582, 476)
        Me.Label43.AutoSize = True
        Me.Label43.Text = "Label43"
        Me.Label43.Name = "Label43"
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(12, 508)
        Me.Label42.AutoSize = True
        Me.Label42.Text = "Label42"
        Me.Label42.Name = "Label42"
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(202, 508)
        Me.Label41.AutoSize = True
        Me.Label41.Text = "Label41"
        Me.Label41.Name = "Label41"
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(392, 508)
        Me.Label40.AutoSize = True
        Me.Label40.Text = "Label40"
        Me.Label40.Name = "Label40"
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(582, 508)
        Me.Label39.AutoSize = True
        Me.Label39.Text = "Label39"
        Me.Label39.Name = "Label39"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(13, 42)
        Me.Label38.Size = New System.Drawing.Size(114, 16)
        Me.Label38.Text = "Available Teams "
        Me.Label38.Name = "Label38"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(84, 43)
        Me.Label37.Size = New System.Drawing.Size(105, 16)
        Me.Label37.Text = "Year of Analysis"
        Me.Label37.Name = "Label37"
        '
        'l_Across2
        '
        Me.l_Across2.Location = New System.Drawing.Point(12, 540)
        Me.l_Across2.AutoSize = True
        Me.l_Across2.Text = "l Across2"
        Me.l_Across2.Name = "l_Across2"
        '
        'L_Across3
        '
        Me.L_Across3.Location = New System.Drawing.Point(202, 540)
        Me.L_Across3.AutoSize = True
        Me.L_Across3.Text = "L Across3"
        Me.L_Across3.Name = "L_Across3"
        '
        'L_Across1
        '
        Me.L_Across1.Location = New System.Drawing.Point(392, 540)
        Me.L_Across1.AutoSize = True
        Me.L_Across1.Text = "L Across1"
        Me.L_Across1.Name = "L_Across1"
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(28, 37)
        Me.Label36.Size = New System.Drawing.Size(117, 16)
        Me.Label36.Text = "Location"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label36.Name = "Label36"
        '
        'l_delete
        '
        Me.l_delete.Location = New System.Drawing.Point(582, 540)
        Me.l_delete.Size = New System.Drawing.Size(180, 23)
        Me.l_delete.Text = "l delete"
        Me.l_delete.Name = "l_delete"
        '
        'l_down
        '
        Me.l_down.Location = New System.Drawing.Point(12, 572)
        Me.l_down.Size = New System.Drawing.Size(180, 23)
        Me.l_down.Text = "l down"
        Me.l_down.Name = "l_down"
        '
        'l_up
        '
        Me.l_up.Location = New System.Drawing.Point(202, 572)
        Me.l_up.Size = New System.Drawing.Size(180, 23)
        Me.l_up.Text = "l up"
        Me.l_up.Name = "l_up"
        '
        'l_plus
        '
        Me.l_plus.Location = New System.Drawing.Point(392, 572)
        Me.l_plus.Size = New System.Drawing.Size(180, 23)
        Me.l_plus.Text = "l plus"
        Me.l_plus.Name = "l_plus"
        '
        'L_font
        '
        Me.L_font.Location = New System.Drawing.Point(582, 572)
        Me.L_font.Size = New System.Drawing.Size(180, 23)
        Me.L_font.Name = "L_font"
        '
        'l_underline
        '
        Me.l_underline.Location = New System.Drawing.Point(12, 604)
        Me.l_underline.AutoSize = True
        Me.l_underline.Text = "l underline"
        Me.l_underline.Name = "l_underline"
        '
        'l_Italic
        '
        Me.l_Italic.Location = New System.Drawing.Point(202, 604)
        Me.l_Italic.AutoSize = True
        Me.l_Italic.Text = "l Italic"
        Me.l_Italic.Name = "l_Italic"
        '
        'l_Bold
        '
        Me.l_Bold.Location = New System.Drawing.Point(392, 604)
        Me.l_Bold.AutoSize = True
        Me.l_Bold.Text = "l Bold"
        Me.l_Bold.Name = "l_Bold"
        '
        'l_Font_Size
        '
        Me.l_Font_Size.Location = New System.Drawing.Point(582, 604)
        Me.l_Font_Size.Size = New System.Drawing.Size(180, 23)
        Me.l_Font_Size.Name = "l_Font_Size"
        '
        'l_address
        '
        Me.l_address.Location = New System.Drawing.Point(12, 636)
        Me.l_address.AutoSize = True
        Me.l_address.Text = "l address"
        Me.l_address.Name = "l_address"
        '
        'l_initial_only
        '
        Me.l_initial_only.Location = New System.Drawing.Point(202, 636)
        Me.l_initial_only.AutoSize = True
        Me.l_initial_only.Text = "l initial only"
        Me.l_initial_only.Name = "l_initial_only"
        '
        'l_Check_and_family
        '
        Me.l_Check_and_family.Location = New System.Drawing.Point(392, 636)
        Me.l_Check_and_family.AutoSize = True
        Me.l_Check_and_family.Text = "l Check and family"
        Me.l_Check_and_family.Name = "l_Check_and_family"
        '
        'l_check_first_person_name
        '
        Me.l_check_first_person_name.Location = New System.Drawing.Point(582, 636)
        Me.l_check_first_person_name.AutoSize = True
        Me.l_check_first_person_name.Text = "l check first person name"
        Me.l_check_first_person_name.Name = "l_check_first_person_name"
        '
        'Label54
        '
        Me.Label54.Location = New System.Drawing.Point(87, 384)
        Me.Label54.Size = New System.Drawing.Size(136, 15)
        Me.Label54.Text = "Residential Address"
        Me.Label54.Name = "Label54"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(317, 7)
        Me.Label53.Size = New System.Drawing.Size(118, 16)
        Me.Label53.Text = "Pre Visitation Note"
        Me.Label53.Name = "Label53"
        '
        'Label52
        '
        Me.Label52.Location = New System.Drawing.Point(12, 668)
        Me.Label52.AutoSize = True
        Me.Label52.Text = "Label52"
        Me.Label52.Name = "Label52"
        '
        'Label51
        '
        Me.Label51.Location = New System.Drawing.Point(202, 668)
        Me.Label51.AutoSize = True
        Me.Label51.Text = "Label51"
        Me.Label51.Name = "Label51"
        '
        'Label50
        '
        Me.Label50.Location = New System.Drawing.Point(231, 17)
        Me.Label50.Size = New System.Drawing.Size(269, 20)
        Me.Label50.Text = "Pastoral Care last backup was created on..."
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label50.Name = "Label50"
        '
        'Label49
        '
        Me.Label49.Location = New System.Drawing.Point(392, 668)
        Me.Label49.AutoSize = True
        Me.Label49.Text = "Label49"
        Me.Label49.Name = "Label49"
        '
        'Label48
        '
        Me.Label48.Location = New System.Drawing.Point(582, 668)
        Me.Label48.AutoSize = True
        Me.Label48.Text = "Label48"
        Me.Label48.Name = "Label48"
        '
        'Label47
        '
        Me.Label47.Location = New System.Drawing.Point(12, 700)
        Me.Label47.AutoSize = True
        Me.Label47.Text = "Label47"
        Me.Label47.Name = "Label47"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(7, 8)
        Me.Label46.Size = New System.Drawing.Size(81, 16)
        Me.Label46.Text = "File Created"
        Me.Label46.Name = "Label46"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(4, 36)
        Me.Label45.Size = New System.Drawing.Size(84, 16)
        Me.Label45.Text = "File Last Edit"
        Me.Label45.Name = "Label45"
        '
        'l_colour
        '
        Me.l_colour.Location = New System.Drawing.Point(202, 700)
        Me.l_colour.Size = New System.Drawing.Size(180, 23)
        Me.l_colour.Name = "l_colour"
        '
        't_surname_underline
        '
        Me.t_surname_underline.Location = New System.Drawing.Point(392, 700)
        Me.t_surname_underline.AutoSize = True
        Me.t_surname_underline.Text = "t surname underline"
        Me.t_surname_underline.Name = "t_surname_underline"
        '
        'Label75
        '
        Me.Label75.Location = New System.Drawing.Point(582, 700)
        Me.Label75.AutoSize = True
        Me.Label75.Text = "Label75"
        Me.Label75.Name = "Label75"
        '
        'Label76
        '
        Me.Label76.Location = New System.Drawing.Point(12, 732)
        Me.Label76.AutoSize = True
        Me.Label76.Text = "Label76"
        Me.Label76.Name = "Label76"
        '
        'Label77
        '
        Me.Label77.Location = New System.Drawing.Point(202, 732)
        Me.Label77.AutoSize = True
        Me.Label77.Text = "Label77"
        Me.Label77.Name = "Label77"
        '
        't_surname_colour
        '
        Me.t_surname_colour.Location = New System.Drawing.Point(392, 732)
        Me.t_surname_colour.Size = New System.Drawing.Size(180, 23)
        Me.t_surname_colour.Name = "t_surname_colour"
        '
        't_surname_font_size
        '
        Me.t_surname_font_size.Location = New System.Drawing.Point(582, 732)
        Me.t_surname_font_size.Size = New System.Drawing.Size(180, 23)
        Me.t_surname_font_size.Name = "t_surname_font_size"
        '
        't_surname_italic
        '
        Me.t_surname_italic.Location = New System.Drawing.Point(12, 764)
        Me.t_surname_italic.AutoSize = True
        Me.t_surname_italic.Text = "t surname italic"
        Me.t_surname_italic.Name = "t_surname_italic"
        '
        'T_surname_bold
        '
        Me.T_surname_bold.Location = New System.Drawing.Point(202, 764)
        Me.T_surname_bold.AutoSize = True
        Me.T_surname_bold.Text = "T surname bold"
        Me.T_surname_bold.Name = "T_surname_bold"
        '
        't_surname_font
        '
        Me.t_surname_font.Location = New System.Drawing.Point(392, 764)
        Me.t_surname_font.Size = New System.Drawing.Size(180, 23)
        Me.t_surname_font.Name = "t_surname_font"
        '
        'Label74
        '
        Me.Label74.Location = New System.Drawing.Point(582, 764)
        Me.Label74.AutoSize = True
        Me.Label74.Text = "Label74"
        Me.Label74.Name = "Label74"
        '
        't_check_border
        '
        Me.t_check_border.Location = New System.Drawing.Point(12, 796)
        Me.t_check_border.AutoSize = True
        Me.t_check_border.Text = "t check border"
        Me.t_check_border.Name = "t_check_border"
        '
        't_Check_left_to_right
        '
        Me.t_Check_left_to_right.Location = New System.Drawing.Point(202, 796)
        Me.t_Check_left_to_right.AutoSize = True
        Me.t_Check_left_to_right.Text = "t Check left to right"
        Me.t_Check_left_to_right.Name = "t_Check_left_to_right"
        '
        'Label55
        '
        Me.Label55.Location = New System.Drawing.Point(199, 494)
        Me.Label55.Size = New System.Drawing.Size(35, 21)
        Me.Label55.Text = "Map"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label55.Name = "Label55"
        '
        'Label56
        '
        Me.Label56.Location = New System.Drawing.Point(292, 493)
        Me.Label56.Size = New System.Drawing.Size(39, 21)
        Me.Label56.Text = "Ref"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label56.Name = "Label56"
        '
        'Label57
        '
        Me.Label57.Location = New System.Drawing.Point(6, 553)
        Me.Label57.Size = New System.Drawing.Size(79, 21)
        Me.Label57.Text = "Country"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label57.Name = "Label57"
        '
        'Label58
        '
        Me.Label58.Location = New System.Drawing.Point(12, 6)
        Me.Label58.Size = New System.Drawing.Size(261, 16)
        Me.Label58.Text = "For Commitments 'Previous && 'Next' buttons"
        Me.Label58.Name = "Label58"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(451, 462)
        Me.Label59.Size = New System.Drawing.Size(139, 16)
        Me.Label59.Text = "Family Email Address"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label59.Name = "Label59"
        '
        'Label60
        '
        Me.Label60.Location = New System.Drawing.Point(392, 796)
        Me.Label60.AutoSize = True
        Me.Label60.Text = "Label60"
        Me.Label60.Name = "Label60"
        '
        'Label61
        '
        Me.Label61.Location = New System.Drawing.Point(582, 796)
        Me.Label61.AutoSize = True
        Me.Label61.Text = "Label61"
        Me.Label61.Name = "Label61"
        '
        'Label62
        '
        Me.Label62.Location = New System.Drawing.Point(12, 828)
        Me.Label62.AutoSize = True
        Me.Label62.Text = "Label62"
        Me.Label62.Name = "Label62"
        '
        'Label63
        '
        Me.Label63.Location = New System.Drawing.Point(202, 828)
        Me.Label63.AutoSize = True
        Me.Label63.Text = "Label63"
        Me.Label63.Name = "Label63"
        '
        'Label64
        '
        Me.Label64.Location = New System.Drawing.Point(392, 828)
        Me.Label64.AutoSize = True
        Me.Label64.Text = "Label64"
        Me.Label64.Name = "Label64"
        '
        't_given_colour
        '
        Me.t_given_colour.Location = New System.Drawing.Point(582, 828)
        Me.t_given_colour.Size = New System.Drawing.Size(180, 23)
        Me.t_given_colour.Name = "t_given_colour"
        '
        't_given_font_size
        '
        Me.t_given_font_size.Location = New System.Drawing.Point(12, 860)
        Me.t_given_font_size.Size = New System.Drawing.Size(180, 23)
        Me.t_given_font_size.Name = "t_given_font_size"
        '
        't_given_underline
        '
        Me.t_given_underline.Location = New System.Drawing.Point(202, 860)
        Me.t_given_underline.AutoSize = True
        Me.t_given_underline.Text = "t given underline"
        Me.t_given_underline.Name = "t_given_underline"
        '
        't_given_italic
        '
        Me.t_given_italic.Location = New System.Drawing.Point(392, 860)
        Me.t_given_italic.AutoSize = True
        Me.t_given_italic.Text = "t given italic"
        Me.t_given_italic.Name = "t_given_italic"
        '
        't_given_bold
        '
        Me.t_given_bold.Location = New System.Drawing.Point(582, 860)
        Me.t_given_bold.AutoSize = True
        Me.t_given_bold.Text = "t given bold"
        Me.t_given_bold.Name = "t_given_bold"
        '
        't_given_font
        '
        Me.t_given_font.Location = New System.Drawing.Point(12, 892)
        Me.t_given_font.Size = New System.Drawing.Size(180, 23)
        Me.t_given_font.Name = "t_given_font"
        '
        't_left_Margin
        '
        Me.t_left_Margin.Location = New System.Drawing.Point(202, 892)
        Me.t_left_Margin.Size = New System.Drawing.Size(180, 23)
        Me.t_left_Margin.Name = "t_left_Margin"
        '
        't_Top_Margin
        '
        Me.t_Top_Margin.Location = New System.Drawing.Point(392, 892)
        Me.t_Top_Margin.Size = New System.Drawing.Size(180, 23)
        Me.t_Top_Margin.Name = "t_Top_Margin"
        '
        't_Gap_across
        '
        Me.t_Gap_across.Location = New System.Drawing.Point(582, 892)
        Me.t_Gap_across.Size = New System.Drawing.Size(180, 23)
        Me.t_Gap_across.Name = "t_Gap_across"
        '
        't_Gap_Down
        '
        Me.t_Gap_Down.Location = New System.Drawing.Point(12, 924)
        Me.t_Gap_Down.Size = New System.Drawing.Size(180, 23)
        Me.t_Gap_Down.Name = "t_Gap_Down"
        '
        'T_Label_Top_Margin
        '
        Me.T_Label_Top_Margin.Location = New System.Drawing.Point(202, 924)
        Me.T_Label_Top_Margin.Size = New System.Drawing.Size(180, 23)
        Me.T_Label_Top_Margin.Name = "T_Label_Top_Margin"
        '
        't_label_left_margin
        '
        Me.t_label_left_margin.Location = New System.Drawing.Point(392, 924)
        Me.t_label_left_margin.Size = New System.Drawing.Size(180, 23)
        Me.t_label_left_margin.Name = "t_label_left_margin"
        '
        't_width
        '
        Me.t_width.Location = New System.Drawing.Point(582, 924)
        Me.t_width.Size = New System.Drawing.Size(180, 23)
        Me.t_width.Name = "t_width"
        '
        't_height
        '
        Me.t_height.Location = New System.Drawing.Point(12, 956)
        Me.t_height.Size = New System.Drawing.Size(180, 23)
        Me.t_height.Name = "t_height"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(498, 434)
        Me.Label65.Size = New System.Drawing.Size(92, 16)
        Me.Label65.Text = "Family Mobile"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label65.Name = "Label65"
        '
        'Label66
        '
        Me.Label66.Location = New System.Drawing.Point(202, 956)
        Me.Label66.AutoSize = True
        Me.Label66.Text = "Label66"
        Me.Label66.Name = "Label66"
        '
        'Label67
        '
        Me.Label67.Location = New System.Drawing.Point(392, 956)
        Me.Label67.AutoSize = True
        Me.Label67.Text = "Label67"
        Me.Label67.Name = "Label67"
        '
        'Label68
        '
        Me.Label68.Location = New System.Drawing.Point(582, 956)
        Me.Label68.AutoSize = True
        Me.Label68.Text = "Label68"
        Me.Label68.Name = "Label68"
        '
        'Label69
        '
        Me.Label69.Location = New System.Drawing.Point(12, 988)
        Me.Label69.AutoSize = True
        Me.Label69.Text = "Label69"
        Me.Label69.Name = "Label69"
        '
        'Label70
        '
        Me.Label70.Location = New System.Drawing.Point(202, 988)
        Me.Label70.AutoSize = True
        Me.Label70.Text = "Label70"
        Me.Label70.Name = "Label70"
        '
        'Label71
        '
        Me.Label71.Location = New System.Drawing.Point(392, 988)
        Me.Label71.AutoSize = True
        Me.Label71.Text = "Label71"
        Me.Label71.Name = "Label71"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(311, 237)
        Me.Label72.Size = New System.Drawing.Size(124, 16)
        Me.Label72.Text = "Post Visitation Note"
        Me.Label72.Name = "Label72"
        '
        'T_across2
        '
        Me.T_across2.Location = New System.Drawing.Point(582, 988)
        Me.T_across2.AutoSize = True
        Me.T_across2.Text = "T across2"
        Me.T_across2.Name = "T_across2"
        '
        't_across3
        '
        Me.t_across3.Location = New System.Drawing.Point(12, 1020)
        Me.t_across3.AutoSize = True
        Me.t_across3.Text = "t across3"
        Me.t_across3.Name = "t_across3"
        '
        't_across1
        '
        Me.t_across1.Location = New System.Drawing.Point(202, 1020)
        Me.t_across1.AutoSize = True
        Me.t_across1.Text = "t across1"
        Me.t_across1.Name = "t_across1"
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(37, 65)
        Me.Label73.Size = New System.Drawing.Size(186, 16)
        Me.Label73.Text = "Visitation Target for each year"
        Me.Label73.Name = "Label73"
        '
        't_delete
        '
        Me.t_delete.Location = New System.Drawing.Point(392, 1020)
        Me.t_delete.Size = New System.Drawing.Size(180, 23)
        Me.t_delete.Text = "t delete"
        Me.t_delete.Name = "t_delete"
        '
        't_down
        '
        Me.t_down.Location = New System.Drawing.Point(582, 1020)
        Me.t_down.Size = New System.Drawing.Size(180, 23)
        Me.t_down.Text = "t down"
        Me.t_down.Name = "t_down"
        '
        't_up
        '
        Me.t_up.Location = New System.Drawing.Point(12, 1052)
        Me.t_up.Size = New System.Drawing.Size(180, 23)
        Me.t_up.Text = "t up"
        Me.t_up.Name = "t_up"
        '
        't_plus
        '
        Me.t_plus.Location = New System.Drawing.Point(202, 1052)
        Me.t_plus.Size = New System.Drawing.Size(180, 23)
        Me.t_plus.Text = "t plus"
        Me.t_plus.Name = "t_plus"
        '
        't_text_in
        '
        Me.t_text_in.Location = New System.Drawing.Point(392, 1052)
        Me.t_text_in.Size = New System.Drawing.Size(180, 23)
        Me.t_text_in.Name = "t_text_in"
        '
        'NameTag
        '
        Me.NameTag.Location = New System.Drawing.Point(582, 1052)
        Me.NameTag.Size = New System.Drawing.Size(180, 150)
        Me.NameTag.Name = "NameTag"
        '
        'btn_Logo
        '
        Me.btn_Logo.Location = New System.Drawing.Point(12, 1084)
        Me.btn_Logo.Size = New System.Drawing.Size(180, 23)
        Me.btn_Logo.Text = "btn Logo"
        Me.btn_Logo.Name = "btn_Logo"
        '
        'Label_Panel2
        '
        Me.Label_Panel2.Location = New System.Drawing.Point(202, 1084)
        Me.Label_Panel2.Size = New System.Drawing.Size(180, 150)
        Me.Label_Panel2.Name = "Label_Panel2"
        '
        'Label_panel1
        '
        Me.Label_panel1.Location = New System.Drawing.Point(392, 1084)
        Me.Label_panel1.Size = New System.Drawing.Size(180, 150)
        Me.Label_panel1.Name = "Label_panel1"
        '
        'Label_panel3
        '
        Me.Label_panel3.Location = New System.Drawing.Point(582, 1084)
        Me.Label_panel3.Size = New System.Drawing.Size(180, 150)
        Me.Label_panel3.Name = "Label_panel3"
        '
        'tag_panel2
        '
        Me.tag_panel2.Location = New System.Drawing.Point(12, 1116)
        Me.tag_panel2.Size = New System.Drawing.Size(180, 150)
        Me.tag_panel2.Name = "tag_panel2"
        '
        'Tag_Panel1
        '
        Me.Tag_Panel1.Location = New System.Drawing.Point(202, 1116)
        Me.Tag_Panel1.Size = New System.Drawing.Size(180, 150)
        Me.Tag_Panel1.Name = "Tag_Panel1"
        '
        'Tag_panel3
        '
        Me.Tag_panel3.Location = New System.Drawing.Point(392, 1116)
        Me.Tag_panel3.Size = New System.Drawing.Size(180, 150)
        Me.Tag_panel3.Name = "Tag_panel3"
        '
        'Include_Title
        '
        Me.Include_Title.AutoSize = True
        Me.Include_Title.Location = New System.Drawing.Point(31, 21)
        Me.Include_Title.Size = New System.Drawing.Size(168, 20)
        Me.Include_Title.Text = "Add Title to given name"
        Me.Include_Title.Name = "Include_Title"
        '
        'Label78
        '
        Me.Label78.Location = New System.Drawing.Point(582, 1116)
        Me.Label78.AutoSize = True
        Me.Label78.Text = "Label78"
        Me.Label78.Name = "Label78"
        '
        'Label81
        '
        Me.Label81.Location = New System.Drawing.Point(12, 1148)
        Me.Label81.AutoSize = True
        Me.Label81.Text = "Label81"
        Me.Label81.Name = "Label81"
        '
        'Label79
        '
        Me.Label79.Location = New System.Drawing.Point(202, 1148)
        Me.Label79.AutoSize = True
        Me.Label79.Text = "Label79"
        Me.Label79.Name = "Label79"
        '
        'Label80
        '
        Me.Label80.Location = New System.Drawing.Point(392, 1148)
        Me.Label80.AutoSize = True
        Me.Label80.Text = "Label80"
        Me.Label80.Name = "Label80"
        '
        'Ln_colour
        '
        Me.Ln_colour.Location = New System.Drawing.Point(582, 1148)
        Me.Ln_colour.Size = New System.Drawing.Size(180, 23)
        Me.Ln_colour.Name = "Ln_colour"
        '
        'ln_font_size
        '
        Me.ln_font_size.Location = New System.Drawing.Point(12, 1180)
        Me.ln_font_size.Size = New System.Drawing.Size(180, 23)
        Me.ln_font_size.Name = "ln_font_size"
        '
        'ln_underline
        '
        Me.ln_underline.Location = New System.Drawing.Point(202, 1180)
        Me.ln_underline.AutoSize = True
        Me.ln_underline.Text = "ln underline"
        Me.ln_underline.Name = "ln_underline"
        '
        'ln_italic
        '
        Me.ln_italic.Location = New System.Drawing.Point(392, 1180)
        Me.ln_italic.AutoSize = True
        Me.ln_italic.Text = "ln italic"
        Me.ln_italic.Name = "ln_italic"
        '
        'ln_bold
        '
        Me.ln_bold.Location = New System.Drawing.Point(582, 1180)
        Me.ln_bold.AutoSize = True
        Me.ln_bold.Text = "ln bold"
        Me.ln_bold.Name = "ln_bold"
        '
        'Ln_Font
        '
        Me.Ln_Font.Location = New System.Drawing.Point(12, 1212)
        Me.Ln_Font.Size = New System.Drawing.Size(180, 23)
        Me.Ln_Font.Name = "Ln_Font"
        '
        'FolderBrowserDialog1
        '
        '
        'Export_Path
        '
        Me.Export_Path.Location = New System.Drawing.Point(202, 1212)
        Me.Export_Path.AutoSize = True
        Me.Export_Path.Text = "Export Path"
        Me.Export_Path.Name = "Export_Path"
        '
        'Export_folder
        '
        Me.Export_folder.Location = New System.Drawing.Point(392, 1212)
        Me.Export_folder.Size = New System.Drawing.Size(180, 23)
        Me.Export_folder.Text = "Export folder"
        Me.Export_folder.Name = "Export_folder"
        '
        'Default_Export
        '
        Me.Default_Export.Location = New System.Drawing.Point(582, 1212)
        Me.Default_Export.AutoSize = True
        Me.Default_Export.Text = "Default Export"
        Me.Default_Export.Name = "Default_Export"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Location = New System.Drawing.Point(6, 10)
        Me.Panel2.Size = New System.Drawing.Size(146, 73)
        Me.Panel2.Name = "Panel2"
        '
        'F_Individual
        '
        Me.F_Individual.Location = New System.Drawing.Point(12, 1244)
        Me.F_Individual.AutoSize = True
        Me.F_Individual.Text = "F Individual"
        Me.F_Individual.Name = "F_Individual"
        '
        'F_Family
        '
        Me.F_Family.Location = New System.Drawing.Point(202, 1244)
        Me.F_Family.AutoSize = True
        Me.F_Family.Text = "F Family"
        Me.F_Family.Name = "F_Family"
        '
        'Label82
        '
        Me.Label82.Location = New System.Drawing.Point(392, 1244)
        Me.Label82.AutoSize = True
        Me.Label82.Text = "Label82"
        Me.Label82.Name = "Label82"
        '
        'Label83
        '
        Me.Label83.Location = New System.Drawing.Point(582, 1244)
        Me.Label83.AutoSize = True
        Me.Label83.Text = "Label83"
        Me.Label83.Name = "Label83"
        '
        'Active_colour
        '
        Me.Active_colour.Location = New System.Drawing.Point(12, 1276)
        Me.Active_colour.Size = New System.Drawing.Size(180, 23)
        Me.Active_colour.Name = "Active_colour"
        '
        'Splash_Transition
        '
        Me.Splash_Transition.Location = New System.Drawing.Point(202, 1276)
        Me.Splash_Transition.AutoSize = True
        Me.Splash_Transition.Text = "Splash Transition"
        Me.Splash_Transition.Name = "Splash_Transition"
        '
        'btn_import
        '
        Me.btn_import.Location = New System.Drawing.Point(485, 179)
        Me.btn_import.Size = New System.Drawing.Size(153, 43)
        Me.btn_import.Text = "Import Audio"
        Me.btn_import.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_import.Name = "btn_import"
        '
        'Disable_portrait
        '
        Me.Disable_portrait.Location = New System.Drawing.Point(392, 1276)
        Me.Disable_portrait.AutoSize = True
        Me.Disable_portrait.Text = "Disable portrait"
        Me.Disable_portrait.Name = "Disable_portrait"
        '
        'btn_Email_tracking_new
        '
        Me.btn_Email_tracking_new.Location = New System.Drawing.Point(582, 1276)
        Me.btn_Email_tracking_new.Size = New System.Drawing.Size(180, 23)
        Me.btn_Email_tracking_new.Text = "btn Email tracking new"
        Me.btn_Email_tracking_new.Name = "btn_Email_tracking_new"
        '
        'Email_tracking
        '
        Me.Email_tracking.Location = New System.Drawing.Point(12, 1308)
        Me.Email_tracking.Size = New System.Drawing.Size(180, 150)
        Me.Email_tracking.Name = "Email_tracking"
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        '
        'Email_Tag_input
        '
        Me.Email_Tag_input.HeaderText = "Email Tag input"
        Me.Email_Tag_input.Name = "Email_Tag_input"
        '
        'Btn_New_Sms_tracking
        '
        Me.Btn_New_Sms_tracking.Location = New System.Drawing.Point(202, 1308)
        Me.Btn_New_Sms_tracking.Size = New System.Drawing.Size(180, 23)
        Me.Btn_New_Sms_tracking.Text = "Btn New Sms tracking"
        Me.Btn_New_Sms_tracking.Name = "Btn_New_Sms_tracking"
        '
        'sms_number_filter
        '
        Me.sms_number_filter.Location = New System.Drawing.Point(392, 1308)
        Me.sms_number_filter.Size = New System.Drawing.Size(180, 23)
        Me.sms_number_filter.Name = "sms_number_filter"
        '
        'SMS_Tracking
        '
        Me.SMS_Tracking.Location = New System.Drawing.Point(582, 1308)
        Me.SMS_Tracking.Size = New System.Drawing.Size(180, 150)
        Me.SMS_Tracking.Name = "SMS_Tracking"
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.HeaderText = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        '
        'DataGridViewCheckBoxColumn2
        '
        Me.DataGridViewCheckBoxColumn2.HeaderText = "DataGridViewCheckBoxColumn2"
        Me.DataGridViewCheckBoxColumn2.Name = "DataGridViewCheckBoxColumn2"
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(120, 6)
        Me.PictureBox1.Size = New System.Drawing.Size(53, 51)
        Me.PictureBox1.Name = "PictureBox1"
        '
        'PictureBox2
        '
        Me.PictureBox2.Location = New System.Drawing.Point(384, 6)
        Me.PictureBox2.Size = New System.Drawing.Size(53, 51)
        Me.PictureBox2.Name = "PictureBox2"
        '
        'PictureBox3
        '
        Me.PictureBox3.Location = New System.Drawing.Point(12, 22)
        Me.PictureBox3.Size = New System.Drawing.Size(544, 92)
        Me.PictureBox3.Name = "PictureBox3"
        '
        'audio_panel
        '
        Me.audio_panel.Location = New System.Drawing.Point(12, 1340)
        Me.audio_panel.Size = New System.Drawing.Size(180, 150)
        Me.audio_panel.Name = "audio_panel"
        '
        'btn_Label_Preview
        '
        Me.btn_Label_Preview.Location = New System.Drawing.Point(202, 1340)
        Me.btn_Label_Preview.Size = New System.Drawing.Size(180, 23)
        Me.btn_Label_Preview.Text = "btn Label Preview"
        Me.btn_Label_Preview.Name = "btn_Label_Preview"
        '
        'Btn_Name_Tag_Preview
        '
        Me.Btn_Name_Tag_Preview.Location = New System.Drawing.Point(392, 1340)
        Me.Btn_Name_Tag_Preview.Size = New System.Drawing.Size(180, 23)
        Me.Btn_Name_Tag_Preview.Text = "Btn Name Tag Preview"
        Me.Btn_Name_Tag_Preview.Name = "Btn_Name_Tag_Preview"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 9)
        Me.Label1.Size = New System.Drawing.Size(115, 16)
        Me.Label1.Text = "Compliance Type"
        Me.Label1.Name = "Label1"
        '
        'btn_region
        '
        Me.btn_region.Location = New System.Drawing.Point(582, 1340)
        Me.btn_region.Size = New System.Drawing.Size(180, 23)
        Me.btn_region.Text = "btn region"
        Me.btn_region.Name = "btn_region"
        '
        'no_printer
        '
        Me.no_printer.Location = New System.Drawing.Point(12, 1372)
        Me.no_printer.AutoSize = True
        Me.no_printer.Text = "no printer"
        Me.no_printer.Name = "no_printer"
        '
        'Enable_Sender
        '
        Me.Enable_Sender.Location = New System.Drawing.Point(202, 1372)
        Me.Enable_Sender.AutoSize = True
        Me.Enable_Sender.Text = "Enable Sender"
        Me.Enable_Sender.Name = "Enable_Sender"
        '
        't_check_top_to_bottom_logo
        '
        Me.t_check_top_to_bottom_logo.Location = New System.Drawing.Point(392, 1372)
        Me.t_check_top_to_bottom_logo.AutoSize = True
        Me.t_check_top_to_bottom_logo.Text = "t check top to bottom logo"
        Me.t_check_top_to_bottom_logo.Name = "t_check_top_to_bottom_logo"
        '
        't_check_top_to_bottom
        '
        Me.t_check_top_to_bottom.Location = New System.Drawing.Point(582, 1372)
        Me.t_check_top_to_bottom.AutoSize = True
        Me.t_check_top_to_bottom.Text = "t check top to bottom"
        Me.t_check_top_to_bottom.Name = "t_check_top_to_bottom"
        '
        'Label_in_surname
        '
        Me.Label_in_surname.Location = New System.Drawing.Point(12, 1404)
        Me.Label_in_surname.AutoSize = True
        Me.Label_in_surname.Text = "Label in surname"
        Me.Label_in_surname.Name = "Label_in_surname"
        '
        'Address_book_option
        '
        Me.Address_book_option.Location = New System.Drawing.Point(202, 1404)
        Me.Address_book_option.AutoSize = True
        Me.Address_book_option.Text = "Address book option"
        Me.Address_book_option.Name = "Address_book_option"
        '
        'smtp
        '
        Me.smtp.Location = New System.Drawing.Point(392, 1404)
        Me.smtp.Size = New System.Drawing.Size(180, 23)
        Me.smtp.Name = "smtp"
        '
        'Btn_Common
        '
        Me.Btn_Common.Location = New System.Drawing.Point(582, 1404)
        Me.Btn_Common.Size = New System.Drawing.Size(180, 23)
        Me.Btn_Common.Text = "Btn Common"
        Me.Btn_Common.Name = "Btn_Common"
        '
        'Item_list
        '
        Me.Item_list.Location = New System.Drawing.Point(74, 35)
        Me.Item_list.Size = New System.Drawing.Size(181, 34)
        Me.Item_list.Name = "Item_list"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btn_sms_account)
        Me.GroupBox1.Controls.Add(Me.Title)
        Me.GroupBox1.Location = New System.Drawing.Point(294, 12)
        Me.GroupBox1.Size = New System.Drawing.Size(449, 487)
        Me.GroupBox1.Text = "GroupBox1"
        Me.GroupBox1.Name = "GroupBox1"
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.TabPage11)
        Me.TabControl.Controls.Add(Me.TabPage12)
        Me.TabControl.Controls.Add(Me.TabPage1)
        Me.TabControl.Controls.Add(Me.TabPage2)
        Me.TabControl.Controls.Add(Me.TabPage3)
        Me.TabControl.Controls.Add(Me.TabPage4)
        Me.TabControl.Controls.Add(Me.TabPage5)
        Me.TabControl.Controls.Add(Me.TabPage6)
        Me.TabControl.Controls.Add(Me.TabPage8)
        Me.TabControl.Controls.Add(Me.TabPage9)
        Me.TabControl.Controls.Add(Me.TabPage10)
        Me.TabControl.Location = New System.Drawing.Point(0, 87)
        Me.TabControl.Multiline = True
        Me.TabControl.Size = New System.Drawing.Size(1008, 635)
        Me.TabControl.Name = "TabControl"
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.TabPage1.Controls.Add(Me.Label50)
        Me.TabPage1.Controls.Add(Me.Panel2)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Size = New System.Drawing.Size(1000, 607)
        Me.TabPage1.Text = "Add/Edit"
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Size = New System.Drawing.Size(1000, 607)
        Me.TabPage2.Text = "Report"
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Location = New System.Drawing.Point(4, 24)
        Me.TabPage3.Size = New System.Drawing.Size(427, 434)
        Me.TabPage3.Text = "Alpha"
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Location = New System.Drawing.Point(4, 70)
        Me.TabPage4.Size = New System.Drawing.Size(312, 454)
        Me.TabPage4.Text = "In Dt"
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Label14)
        Me.TabPage5.Controls.Add(Me.Label26)
        Me.TabPage5.Location = New System.Drawing.Point(4, 24)
        Me.TabPage5.Size = New System.Drawing.Size(427, 434)
        Me.TabPage5.Text = "Divider"
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Include_Title)
        Me.TabPage6.Controls.Add(Me.Label8)
        Me.TabPage6.Controls.Add(Me.Label10)
        Me.TabPage6.Location = New System.Drawing.Point(4, 24)
        Me.TabPage6.Size = New System.Drawing.Size(427, 434)
        Me.TabPage6.Text = "Misc"
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.Label24)
        Me.TabPage8.Controls.Add(Me.Label22)
        Me.TabPage8.Controls.Add(Me.Label23)
        Me.TabPage8.Controls.Add(Me.Label20)
        Me.TabPage8.Controls.Add(Me.Label21)
        Me.TabPage8.Controls.Add(Me.Label19)
        Me.TabPage8.Controls.Add(Me.Label18)
        Me.TabPage8.Controls.Add(Me.Label16)
        Me.TabPage8.Controls.Add(Me.Label25)
        Me.TabPage8.Controls.Add(Me.Label34)
        Me.TabPage8.Controls.Add(Me.Label53)
        Me.TabPage8.Controls.Add(Me.Label72)
        Me.TabPage8.Location = New System.Drawing.Point(4, 70)
        Me.TabPage8.Size = New System.Drawing.Size(312, 454)
        Me.TabPage8.Text = "Title"
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.Label17)
        Me.TabPage9.Location = New System.Drawing.Point(4, 70)
        Me.TabPage9.Size = New System.Drawing.Size(312, 454)
        Me.TabPage9.Text = "Occup"
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'TabPage10
        '
        Me.TabPage10.Location = New System.Drawing.Point(4, 70)
        Me.TabPage10.Size = New System.Drawing.Size(312, 454)
        Me.TabPage10.Text = "sub"
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.UseVisualStyleBackColor = True
        '
        'Title
        '
        Me.Title.AutoSize = True
        Me.Title.Location = New System.Drawing.Point(6, 16)
        Me.Title.Size = New System.Drawing.Size(35, 18)
        Me.Title.Text = "Title"
        Me.Title.Name = "Title"
        '
        'Btn_help
        '
        Me.Btn_help.Location = New System.Drawing.Point(629, 621)
        Me.Btn_help.Size = New System.Drawing.Size(110, 43)
        Me.Btn_help.Text = "&Help"
        Me.Btn_help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_help.Name = "Btn_help"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(517, 505)
        Me.Button2.Size = New System.Drawing.Size(110, 43)
        Me.Button2.Text = "C&ancel"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Name = "Button2"
        '
        'Btn_Close
        '
        Me.Btn_Close.Location = New System.Drawing.Point(633, 505)
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.Name = "Btn_Close"
        '
        'Server_Authentication
        '
        Me.Server_Authentication.Location = New System.Drawing.Point(12, 1436)
        Me.Server_Authentication.AutoSize = True
        Me.Server_Authentication.Text = "Server Authentication"
        Me.Server_Authentication.Name = "Server_Authentication"
        '
        'SSL_Mode
        '
        Me.SSL_Mode.Location = New System.Drawing.Point(202, 1436)
        Me.SSL_Mode.AutoSize = True
        Me.SSL_Mode.Text = "SSL Mode"
        Me.SSL_Mode.Name = "SSL_Mode"
        '
        'Auto_Port_SSL
        '
        Me.Auto_Port_SSL.Location = New System.Drawing.Point(392, 1436)
        Me.Auto_Port_SSL.AutoSize = True
        Me.Auto_Port_SSL.Text = "Auto Port SSL"
        Me.Auto_Port_SSL.Name = "Auto_Port_SSL"
        '
        'Mail_Password
        '
        Me.Mail_Password.Location = New System.Drawing.Point(582, 1436)
        Me.Mail_Password.Size = New System.Drawing.Size(180, 23)
        Me.Mail_Password.Name = "Mail_Password"
        '
        'Mail_User_Name
        '
        Me.Mail_User_Name.Location = New System.Drawing.Point(12, 1468)
        Me.Mail_User_Name.Size = New System.Drawing.Size(180, 23)
        Me.Mail_User_Name.Name = "Mail_User_Name"
        '
        'Email_Name
        '
        Me.Email_Name.Location = New System.Drawing.Point(202, 1468)
        Me.Email_Name.Size = New System.Drawing.Size(180, 23)
        Me.Email_Name.Name = "Email_Name"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(578, 373)
        Me.Label9.Size = New System.Drawing.Size(288, 82)
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label9.Text = "Label9"
        Me.Label9.Name = "Label9"
        '
        'Email_Address
        '
        Me.Email_Address.Location = New System.Drawing.Point(22, 34)
        Me.Email_Address.Size = New System.Drawing.Size(257, 22)
        Me.Email_Address.Name = "Email_Address"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(40, 73)
        Me.Label8.Size = New System.Drawing.Size(87, 16)
        Me.Label8.Text = "Approved By"
        Me.Label8.Name = "Label8"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(392, 20)
        Me.Label7.AutoSize = True
        Me.Label7.Text = "Label7"
        Me.Label7.Name = "Label7"
        '
        'Chunking
        '
        Me.Chunking.Location = New System.Drawing.Point(392, 1468)
        Me.Chunking.AutoSize = True
        Me.Chunking.Text = "Chunking"
        Me.Chunking.Name = "Chunking"
        '
        'Label_Mode
        '
        Me.Label_Mode.Location = New System.Drawing.Point(582, 1468)
        Me.Label_Mode.AutoSize = True
        Me.Label_Mode.Text = "Label Mode"
        Me.Label_Mode.Name = "Label_Mode"
        '
        'Mail_Option
        '
        Me.Mail_Option.Location = New System.Drawing.Point(12, 1500)
        Me.Mail_Option.Size = New System.Drawing.Size(180, 23)
        Me.Mail_Option.Name = "Mail_Option"
        '
        'Mail_Authentication
        '
        Me.Mail_Authentication.Location = New System.Drawing.Point(202, 1500)
        Me.Mail_Authentication.AutoSize = True
        Me.Mail_Authentication.Text = "Mail Authentication"
        Me.Mail_Authentication.Name = "Mail_Authentication"
        '
        'Port
        '
        Me.Port.Location = New System.Drawing.Point(392, 1500)
        Me.Port.Size = New System.Drawing.Size(180, 23)
        Me.Port.Name = "Port"
        '
        'Label_port
        '
        Me.Label_port.Location = New System.Drawing.Point(582, 1500)
        Me.Label_port.AutoSize = True
        Me.Label_port.Text = "Label port"
        Me.Label_port.Name = "Label_port"
        '
        'Label_ssl
        '
        Me.Label_ssl.Location = New System.Drawing.Point(12, 1532)
        Me.Label_ssl.AutoSize = True
        Me.Label_ssl.Text = "Label ssl"
        Me.Label_ssl.Name = "Label_ssl"
        '
        'Label_Password
        '
        Me.Label_Password.Location = New System.Drawing.Point(202, 1532)
        Me.Label_Password.AutoSize = True
        Me.Label_Password.Text = "Label Password"
        Me.Label_Password.Name = "Label_Password"
        '
        'Label_Username
        '
        Me.Label_Username.Location = New System.Drawing.Point(392, 1532)
        Me.Label_Username.AutoSize = True
        Me.Label_Username.Text = "Label Username"
        Me.Label_Username.Name = "Label_Username"
        '
        'SSL_Option
        '
        Me.SSL_Option.Location = New System.Drawing.Point(582, 1532)
        Me.SSL_Option.Size = New System.Drawing.Size(180, 23)
        Me.SSL_Option.Name = "SSL_Option"
        '
        'Label_delay3
        '
        Me.Label_delay3.Location = New System.Drawing.Point(12, 1564)
        Me.Label_delay3.AutoSize = True
        Me.Label_delay3.Text = "Label delay3"
        Me.Label_delay3.Name = "Label_delay3"
        '
        'Email_delay_Time
        '
        Me.Email_delay_Time.Location = New System.Drawing.Point(202, 1564)
        Me.Email_delay_Time.Size = New System.Drawing.Size(180, 23)
        Me.Email_delay_Time.Name = "Email_delay_Time"
        '
        'Label_delay2
        '
        Me.Label_delay2.Location = New System.Drawing.Point(392, 1564)
        Me.Label_delay2.AutoSize = True
        Me.Label_delay2.Text = "Label delay2"
        Me.Label_delay2.Name = "Label_delay2"
        '
        'Email_Delay_Email
        '
        Me.Email_Delay_Email.Location = New System.Drawing.Point(582, 1564)
        Me.Email_Delay_Email.Size = New System.Drawing.Size(180, 23)
        Me.Email_Delay_Email.Name = "Email_Delay_Email"
        '
        'Label_delay1
        '
        Me.Label_delay1.Location = New System.Drawing.Point(12, 1596)
        Me.Label_delay1.AutoSize = True
        Me.Label_delay1.Text = "Label delay1"
        Me.Label_delay1.Name = "Label_delay1"
        '
        'Email_Delay
        '
        Me.Email_Delay.Location = New System.Drawing.Point(202, 1596)
        Me.Email_Delay.AutoSize = True
        Me.Email_Delay.Text = "Email Delay"
        Me.Email_Delay.Name = "Email_Delay"
        '
        'btn_Email_Setup
        '
        Me.btn_Email_Setup.Location = New System.Drawing.Point(392, 1596)
        Me.btn_Email_Setup.Size = New System.Drawing.Size(180, 23)
        Me.btn_Email_Setup.Text = "btn Email Setup"
        Me.btn_Email_Setup.Name = "btn_Email_Setup"
        '
        'Email_Restriction_Amount
        '
        Me.Email_Restriction_Amount.Location = New System.Drawing.Point(582, 1596)
        Me.Email_Restriction_Amount.Size = New System.Drawing.Size(180, 23)
        Me.Email_Restriction_Amount.Name = "Email_Restriction_Amount"
        '
        'Email_Restriction
        '
        Me.Email_Restriction.Location = New System.Drawing.Point(12, 1628)
        Me.Email_Restriction.AutoSize = True
        Me.Email_Restriction.Text = "Email Restriction"
        Me.Email_Restriction.Name = "Email_Restriction"
        '
        'Label1_Restriction
        '
        Me.Label1_Restriction.Location = New System.Drawing.Point(202, 1628)
        Me.Label1_Restriction.AutoSize = True
        Me.Label1_Restriction.Text = "Label1 Restriction"
        Me.Label1_Restriction.Name = "Label1_Restriction"
        '
        'btn_Email_Test
        '
        Me.btn_Email_Test.Location = New System.Drawing.Point(285, 13)
        Me.btn_Email_Test.Size = New System.Drawing.Size(117, 43)
        Me.btn_Email_Test.Text = "Send SMS"
        Me.btn_Email_Test.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Email_Test.Name = "btn_Email_Test"
        '
        'Church7
        '
        Me.Church7.Location = New System.Drawing.Point(392, 1628)
        Me.Church7.Size = New System.Drawing.Size(180, 23)
        Me.Church7.Name = "Church7"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(6, 9)
        Me.Label11.Size = New System.Drawing.Size(72, 16)
        Me.Label11.Text = "Order By.."
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label11.Name = "Label11"
        '
        'Church6
        '
        Me.Church6.Location = New System.Drawing.Point(582, 1628)
        Me.Church6.Size = New System.Drawing.Size(180, 23)
        Me.Church6.Name = "Church6"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(28, 9)
        Me.Label10.Size = New System.Drawing.Size(99, 16)
        Me.Label10.Text = "Received Date"
        Me.Label10.Name = "Label10"
        '
        'Global_setup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 650)
        Me.Controls.Add(Me.Church5)
        Me.Controls.Add(Me.Church4)
        Me.Controls.Add(Me.Church3)
        Me.Controls.Add(Me.Church2)
        Me.Controls.Add(Me.Church1)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Btn_Delete)
        Me.Controls.Add(Me.btn_down)
        Me.Controls.Add(Me.btn_up)
        Me.Controls.Add(Me.Option1)
        Me.Controls.Add(Me.sms_name)
        Me.Controls.Add(Me.Option3)
        Me.Controls.Add(Me.Option2)
        Me.Controls.Add(Me.btn_test_sms)
        Me.Controls.Add(Me.btn_sms_setup)
        Me.Controls.Add(Me.low_amount)
        Me.Controls.Add(Me.First_digits)
        Me.Controls.Add(Me.Local_Area)
        Me.Controls.Add(Me.Area_code)
        Me.Controls.Add(Me.Cost)
        Me.Controls.Add(Me.Sms_address)
        Me.Controls.Add(Me.sms_password)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Sms_btn_Delete)
        Me.Controls.Add(Me.Sms_btn_down)
        Me.Controls.Add(Me.SMS_btn_up)
        Me.Controls.Add(Me.Audio_Notes)
        Me.Controls.Add(Me.Btn_audio_delete)
        Me.Controls.Add(Me.Btn_audio_down)
        Me.Controls.Add(Me.Btn_Audio_up)
        Me.Controls.Add(Me.Btn_Play)
        Me.Controls.Add(Me.btn_Make_Recording)
        Me.Controls.Add(Me.Audio_note_Active)
        Me.Controls.Add(Me.Audio_in)
        Me.Controls.Add(Me.Mapping_landmark)
        Me.Controls.Add(Me.btn_mapping_new)
        Me.Controls.Add(Me.btn_mapping_delete)
        Me.Controls.Add(Me.btn_mapping_down)
        Me.Controls.Add(Me.btn_mapping_up)
        Me.Controls.Add(Me.Other_contacts_label)
        Me.Controls.Add(Me.bypass_n)
        Me.Controls.Add(Me.bypass_y)
        Me.Controls.Add(Me.map_side)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.map_top)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.map_km)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Alpha_Side)
        Me.Controls.Add(Me.Alpha_top)
        Me.Controls.Add(Me.mapping_event_Filter)
        Me.Controls.Add(Me.btn_map)
        Me.Controls.Add(Me.NewZealand)
        Me.Controls.Add(Me.Aussy)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.compact_A)
        Me.Controls.Add(Me.l_text_in)
        Me.Controls.Add(Me.Labels)
        Me.Controls.Add(Me.l_left_margin)
        Me.Controls.Add(Me.l_top_margin)
        Me.Controls.Add(Me.l_gap_Across)
        Me.Controls.Add(Me.l_gap_Down)
        Me.Controls.Add(Me.l_Label_Top_Margin)
        Me.Controls.Add(Me.l_label_Left_Margin)
        Me.Controls.Add(Me.l_Width)
        Me.Controls.Add(Me.l_height)
        Me.Controls.Add(Me.Label44)
        Me.Controls.Add(Me.Label43)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.l_Across2)
        Me.Controls.Add(Me.L_Across3)
        Me.Controls.Add(Me.L_Across1)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.l_delete)
        Me.Controls.Add(Me.l_down)
        Me.Controls.Add(Me.l_up)
        Me.Controls.Add(Me.l_plus)
        Me.Controls.Add(Me.L_font)
        Me.Controls.Add(Me.l_underline)
        Me.Controls.Add(Me.l_Italic)
        Me.Controls.Add(Me.l_Bold)
        Me.Controls.Add(Me.l_Font_Size)
        Me.Controls.Add(Me.l_address)
        Me.Controls.Add(Me.l_initial_only)
        Me.Controls.Add(Me.l_Check_and_family)
        Me.Controls.Add(Me.l_check_first_person_name)
        Me.Controls.Add(Me.Label54)
        Me.Controls.Add(Me.Label52)
        Me.Controls.Add(Me.Label51)
        Me.Controls.Add(Me.Label49)
        Me.Controls.Add(Me.Label48)
        Me.Controls.Add(Me.Label47)
        Me.Controls.Add(Me.l_colour)
        Me.Controls.Add(Me.t_surname_underline)
        Me.Controls.Add(Me.Label75)
        Me.Controls.Add(Me.Label76)
        Me.Controls.Add(Me.Label77)
        Me.Controls.Add(Me.t_surname_colour)
        Me.Controls.Add(Me.t_surname_font_size)
        Me.Controls.Add(Me.t_surname_italic)
        Me.Controls.Add(Me.T_surname_bold)
        Me.Controls.Add(Me.t_surname_font)
        Me.Controls.Add(Me.Label74)
        Me.Controls.Add(Me.t_check_border)
        Me.Controls.Add(Me.t_Check_left_to_right)
        Me.Controls.Add(Me.Label55)
        Me.Controls.Add(Me.Label56)
        Me.Controls.Add(Me.Label57)
        Me.Controls.Add(Me.Label59)
        Me.Controls.Add(Me.Label60)
        Me.Controls.Add(Me.Label61)
        Me.Controls.Add(Me.Label62)
        Me.Controls.Add(Me.Label63)
        Me.Controls.Add(Me.Label64)
        Me.Controls.Add(Me.t_given_colour)
        Me.Controls.Add(Me.t_given_font_size)
        Me.Controls.Add(Me.t_given_underline)
        Me.Controls.Add(Me.t_given_italic)
        Me.Controls.Add(Me.t_given_bold)
        Me.Controls.Add(Me.t_given_font)
        Me.Controls.Add(Me.t_left_Margin)
        Me.Controls.Add(Me.t_Top_Margin)
        Me.Controls.Add(Me.t_Gap_across)
        Me.Controls.Add(Me.t_Gap_Down)
        Me.Controls.Add(Me.T_Label_Top_Margin)
        Me.Controls.Add(Me.t_label_left_margin)
        Me.Controls.Add(Me.t_width)
        Me.Controls.Add(Me.t_height)
        Me.Controls.Add(Me.Label65)
        Me.Controls.Add(Me.Label66)
        Me.Controls.Add(Me.Label67)
        Me.Controls.Add(Me.Label68)
        Me.Controls.Add(Me.Label69)
        Me.Controls.Add(Me.Label70)
        Me.Controls.Add(Me.Label71)
        Me.Controls.Add(Me.T_across2)
        Me.Controls.Add(Me.t_across3)
        Me.Controls.Add(Me.t_across1)
        Me.Controls.Add(Me.Label73)
        Me.Controls.Add(Me.t_delete)
        Me.Controls.Add(Me.t_down)
        Me.Controls.Add(Me.t_up)
        Me.Controls.Add(Me.t_plus)
        Me.Controls.Add(Me.t_text_in)
        Me.Controls.Add(Me.NameTag)
        Me.Controls.Add(Me.btn_Logo)
        Me.Controls.Add(Me.Label_Panel2)
        Me.Controls.Add(Me.Label_panel1)
        Me.Controls.Add(Me.Label_panel3)
        Me.Controls.Add(Me.tag_panel2)
        Me.Controls.Add(Me.Tag_Panel1)
        Me.Controls.Add(Me.Tag_panel3)
        Me.Controls.Add(Me.Label78)
        Me.Controls.Add(Me.Label81)
        Me.Controls.Add(Me.Label79)
        Me.Controls.Add(Me.Label80)
        Me.Controls.Add(Me.Ln_colour)
        Me.Controls.Add(Me.ln_font_size)
        Me.Controls.Add(Me.ln_underline)
        Me.Controls.Add(Me.ln_italic)
        Me.Controls.Add(Me.ln_bold)
        Me.Controls.Add(Me.Ln_Font)
        Me.Controls.Add(Me.Export_Path)
        Me.Controls.Add(Me.Export_folder)
        Me.Controls.Add(Me.Default_Export)
        Me.Controls.Add(Me.F_Individual)
        Me.Controls.Add(Me.F_Family)
        Me.Controls.Add(Me.Label82)
        Me.Controls.Add(Me.Label83)
        Me.Controls.Add(Me.Active_colour)
        Me.Controls.Add(Me.Splash_Transition)
        Me.Controls.Add(Me.btn_import)
        Me.Controls.Add(Me.Disable_portrait)
        Me.Controls.Add(Me.btn_Email_tracking_new)
        Me.Controls.Add(Me.Email_tracking)
        Me.Controls.Add(Me.Btn_New_Sms_tracking)
        Me.Controls.Add(Me.sms_number_filter)
        Me.Controls.Add(Me.SMS_Tracking)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.audio_panel)
        Me.Controls.Add(Me.btn_Label_Preview)
        Me.Controls.Add(Me.Btn_Name_Tag_Preview)
        Me.Controls.Add(Me.btn_region)
        Me.Controls.Add(Me.no_printer)
        Me.Controls.Add(Me.Enable_Sender)
        Me.Controls.Add(Me.t_check_top_to_bottom_logo)
        Me.Controls.Add(Me.t_check_top_to_bottom)
        Me.Controls.Add(Me.Label_in_surname)
        Me.Controls.Add(Me.Address_book_option)
        Me.Controls.Add(Me.smtp)
        Me.Controls.Add(Me.Btn_Common)
        Me.Controls.Add(Me.Item_list)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.Btn_help)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Btn_Close)
        Me.Controls.Add(Me.Server_Authentication)
        Me.Controls.Add(Me.SSL_Mode)
        Me.Controls.Add(Me.Auto_Port_SSL)
        Me.Controls.Add(Me.Mail_Password)
        Me.Controls.Add(Me.Mail_User_Name)
        Me.Controls.Add(Me.Email_Name)
        Me.Controls.Add(Me.Email_Address)
        Me.Controls.Add(Me.Chunking)
        Me.Controls.Add(Me.Label_Mode)
        Me.Controls.Add(Me.Mail_Option)
        Me.Controls.Add(Me.Mail_Authentication)
        Me.Controls.Add(Me.Port)
        Me.Controls.Add(Me.Label_port)
        Me.Controls.Add(Me.Label_ssl)
        Me.Controls.Add(Me.Label_Password)
        Me.Controls.Add(Me.Label_Username)
        Me.Controls.Add(Me.SSL_Option)
        Me.Controls.Add(Me.Label_delay3)
        Me.Controls.Add(Me.Email_delay_Time)
        Me.Controls.Add(Me.Label_delay2)
        Me.Controls.Add(Me.Email_Delay_Email)
        Me.Controls.Add(Me.Label_delay1)
        Me.Controls.Add(Me.Email_Delay)
        Me.Controls.Add(Me.btn_Email_Setup)
        Me.Controls.Add(Me.Email_Restriction_Amount)
        Me.Controls.Add(Me.Email_Restriction)
        Me.Controls.Add(Me.Label1_Restriction)
        Me.Controls.Add(Me.btn_Email_Test)
        Me.Controls.Add(Me.Church7)
        Me.Controls.Add(Me.Church6)
        Me.Name = "Global_setup"
        Me.Tag = "0"
        Me.Text = "Global setup"
        CType(Me.Mapping_landmark, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Email_tracking, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SMS_Tracking, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabControl.ResumeLayout(False)
        Me.TabControl.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage9.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
