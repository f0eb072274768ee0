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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Item_list = New System.Windows.Forms.ListBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Church1 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Church2 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Church3 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Church4 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Church5 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Church6 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Church7 = New System.Windows.Forms.TextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Aussy = New System.Windows.Forms.RadioButton()
        Me.NewZealand = New System.Windows.Forms.RadioButton()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.F_Family = New System.Windows.Forms.RadioButton()
        Me.F_Individual = New System.Windows.Forms.RadioButton()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Active_colour = New System.Windows.Forms.ComboBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.compact_A = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.no_printer = New System.Windows.Forms.CheckBox()
        Me.Splash_Transition = New System.Windows.Forms.CheckBox()
        Me.Disable_portrait = New System.Windows.Forms.CheckBox()
        Me.Address_book_option = New System.Windows.Forms.CheckBox()
        Me.Default_Export = New System.Windows.Forms.CheckBox()
        Me.Export_folder = New System.Windows.Forms.Button()
        Me.Export_Path = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.smtp = New System.Windows.Forms.TextBox()
        Me.Btn_Common = New System.Windows.Forms.Button()
        Me.Server_Authentication = New System.Windows.Forms.CheckBox()
        Me.Label_Username = New System.Windows.Forms.Label()
        Me.Mail_User_Name = New System.Windows.Forms.TextBox()
        Me.Label_Password = New System.Windows.Forms.Label()
        Me.Mail_Password = New System.Windows.Forms.TextBox()
        Me.Mail_Authentication = New System.Windows.Forms.CheckBox()
        Me.Label_Mode = New System.Windows.Forms.Label()
        Me.Mail_Option = New System.Windows.Forms.ComboBox()
        Me.Auto_Port_SSL = New System.Windows.Forms.CheckBox()
        Me.SSL_Mode = New System.Windows.Forms.CheckBox()
        Me.Label_ssl = New System.Windows.Forms.Label()
        Me.SSL_Option = New System.Windows.Forms.ComboBox()
        Me.Label_port = New System.Windows.Forms.Label()
        Me.Port = New System.Windows.Forms.TextBox()
        Me.Chunking = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Email_Address = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Email_Name = New System.Windows.Forms.TextBox()
        Me.Enable_Sender = New System.Windows.Forms.CheckBox()
        Me.Email_Delay = New System.Windows.Forms.CheckBox()
        Me.Label_delay1 = New System.Windows.Forms.Label()
        Me.Email_Delay_Email = New System.Windows.Forms.TextBox()
        Me.Label_delay2 = New System.Windows.Forms.Label()
        Me.Email_delay_Time = New System.Windows.Forms.TextBox()
        Me.Label_delay3 = New System.Windows.Forms.Label()
        Me.Email_Restriction = New System.Windows.Forms.CheckBox()
        Me.Label1_Restriction = New System.Windows.Forms.Label()
        Me.Email_Restriction_Amount = New System.Windows.Forms.TextBox()
        Me.btn_Email_Test = New System.Windows.Forms.Button()
        Me.btn_Email_Setup = New System.Windows.Forms.Button()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Email_tracking = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Email_Tag_input = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.btn_Email_tracking_new = New System.Windows.Forms.Button()
        Me.btn_up = New System.Windows.Forms.Button()
        Me.btn_down = New System.Windows.Forms.Button()
        Me.Btn_Delete = New System.Windows.Forms.Button()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.btn_sms_account = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Option1 = New System.Windows.Forms.RadioButton()
        Me.Option2 = New System.Windows.Forms.RadioButton()
        Me.Option3 = New System.Windows.Forms.RadioButton()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.sms_name = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.sms_password = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Sms_address = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Cost = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Area_code = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Local_Area = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.First_digits = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.low_amount = New System.Windows.Forms.TextBox()
        Me.btn_test_sms = New System.Windows.Forms.Button()
        Me.btn_sms_setup = New System.Windows.Forms.Button()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.Other_contacts_label = New System.Windows.Forms.Label()
        Me.SMS_Tracking = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewCheckBoxColumn2 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Btn_New_Sms_tracking = New System.Windows.Forms.Button()
        Me.SMS_btn_up = New System.Windows.Forms.Button()
        Me.Sms_btn_down = New System.Windows.Forms.Button()
        Me.Sms_btn_Delete = New System.Windows.Forms.Button()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.l_text_in = New System.Windows.Forms.TextBox()
        Me.l_plus = New System.Windows.Forms.Button()
        Me.Labels = New System.Windows.Forms.ListBox()
        Me.l_up = New System.Windows.Forms.Button()
        Me.l_down = New System.Windows.Forms.Button()
        Me.l_delete = New System.Windows.Forms.Button()
        Me.btn_Label_Preview = New System.Windows.Forms.Button()
        Me.Label_panel1 = New System.Windows.Forms.Panel()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.L_Across1 = New System.Windows.Forms.RadioButton()
        Me.l_Across2 = New System.Windows.Forms.RadioButton()
        Me.L_Across3 = New System.Windows.Forms.RadioButton()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.l_height = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.l_Width = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.l_gap_Down = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.l_gap_Across = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.l_top_margin = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.l_left_margin = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.l_Label_Top_Margin = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.l_label_Left_Margin = New System.Windows.Forms.TextBox()
        Me.Label_Panel2 = New System.Windows.Forms.Panel()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.L_font = New System.Windows.Forms.ComboBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.l_Font_Size = New System.Windows.Forms.ComboBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.l_colour = New System.Windows.Forms.ComboBox()
        Me.l_Bold = New System.Windows.Forms.CheckBox()
        Me.l_Italic = New System.Windows.Forms.CheckBox()
        Me.l_underline = New System.Windows.Forms.CheckBox()
        Me.Label_panel3 = New System.Windows.Forms.Panel()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.l_check_first_person_name = New System.Windows.Forms.CheckBox()
        Me.l_Check_and_family = New System.Windows.Forms.CheckBox()
        Me.l_initial_only = New System.Windows.Forms.CheckBox()
        Me.Include_Title = New System.Windows.Forms.CheckBox()
        Me.Label_in_surname = New System.Windows.Forms.CheckBox()
        Me.l_address = New System.Windows.Forms.CheckBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Ln_Font = New System.Windows.Forms.ComboBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.ln_font_size = New System.Windows.Forms.ComboBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Ln_colour = New System.Windows.Forms.ComboBox()
        Me.ln_bold = New System.Windows.Forms.CheckBox()
        Me.ln_italic = New System.Windows.Forms.CheckBox()
        Me.ln_underline = New System.Windows.Forms.CheckBox()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Mapping_landmark = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ref = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btn_mapping_new = New System.Windows.Forms.Button()
        Me.btn_mapping_up = New System.Windows.Forms.Button()
        Me.btn_mapping_down = New System.Windows.Forms.Button()
        Me.btn_mapping_delete = New System.Windows.Forms.Button()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.map_km = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.map_top = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.map_side = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Alpha_top = New System.Windows.Forms.RadioButton()
        Me.Alpha_Side = New System.Windows.Forms.RadioButton()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.bypass_y = New System.Windows.Forms.RadioButton()
        Me.bypass_n = New System.Windows.Forms.RadioButton()
        Me.btn_map = New System.Windows.Forms.Button()
        Me.btn_region = New System.Windows.Forms.Button()
        Me.TabPage11 = New System.Windows.Forms.TabPage()
        Me.Audio_note_Active = New System.Windows.Forms.CheckBox()
        Me.Audio_Notes = New System.Windows.Forms.ListBox()
        Me.Audio_in = New System.Windows.Forms.TextBox()
        Me.Btn_Play = New System.Windows.Forms.Button()
        Me.btn_Make_Recording = New System.Windows.Forms.Button()
        Me.btn_import = New System.Windows.Forms.Button()
        Me.audio_panel = New System.Windows.Forms.Panel()
        Me.Btn_Audio_up = New System.Windows.Forms.Button()
        Me.Btn_audio_down = New System.Windows.Forms.Button()
        Me.Btn_audio_delete = New System.Windows.Forms.Button()
        Me.TabPage12 = New System.Windows.Forms.TabPage()
        Me.t_text_in = New System.Windows.Forms.TextBox()
        Me.t_plus = New System.Windows.Forms.Button()
        Me.NameTag = New System.Windows.Forms.ListBox()
        Me.t_up = New System.Windows.Forms.Button()
        Me.t_down = New System.Windows.Forms.Button()
        Me.t_delete = New System.Windows.Forms.Button()
        Me.Btn_Name_Tag_Preview = New System.Windows.Forms.Button()
        Me.Tag_Panel1 = New System.Windows.Forms.Panel()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.t_across1 = New System.Windows.Forms.RadioButton()
        Me.T_across2 = New System.Windows.Forms.RadioButton()
        Me.t_across3 = New System.Windows.Forms.RadioButton()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.t_height = New System.Windows.Forms.TextBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.t_width = New System.Windows.Forms.TextBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.t_Gap_Down = New System.Windows.Forms.TextBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.t_Gap_across = New System.Windows.Forms.TextBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.t_Top_Margin = New System.Windows.Forms.TextBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.t_left_Margin = New System.Windows.Forms.TextBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.T_Label_Top_Margin = New System.Windows.Forms.TextBox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.t_label_left_margin = New System.Windows.Forms.TextBox()
        Me.tag_panel2 = New System.Windows.Forms.Panel()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.t_given_font = New System.Windows.Forms.ComboBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.t_given_font_size = New System.Windows.Forms.ComboBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.t_given_colour = New System.Windows.Forms.ComboBox()
        Me.t_given_bold = New System.Windows.Forms.CheckBox()
        Me.t_given_italic = New System.Windows.Forms.CheckBox()
        Me.t_given_underline = New System.Windows.Forms.CheckBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.t_surname_font = New System.Windows.Forms.ComboBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.t_surname_font_size = New System.Windows.Forms.ComboBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.t_surname_colour = New System.Windows.Forms.ComboBox()
        Me.T_surname_bold = New System.Windows.Forms.CheckBox()
        Me.t_surname_italic = New System.Windows.Forms.CheckBox()
        Me.t_surname_underline = New System.Windows.Forms.CheckBox()
        Me.Tag_panel3 = New System.Windows.Forms.Panel()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.t_Check_left_to_right = New System.Windows.Forms.CheckBox()
        Me.t_check_top_to_bottom = New System.Windows.Forms.CheckBox()
        Me.t_check_top_to_bottom_logo = New System.Windows.Forms.CheckBox()
        Me.t_check_border = New System.Windows.Forms.CheckBox()
        Me.btn_Logo = New System.Windows.Forms.Button()
        Me.Title = New System.Windows.Forms.Label()
        Me.Btn_help = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        CType(Me.Email_tracking, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SMS_Tracking, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Mapping_landmark, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.Label_panel1.SuspendLayout()
        Me.Label_Panel2.SuspendLayout()
        Me.Label_panel3.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabPage11.SuspendLayout()
        Me.audio_panel.SuspendLayout()
        Me.TabPage12.SuspendLayout()
        Me.Tag_Panel1.SuspendLayout()
        Me.tag_panel2.SuspendLayout()
        Me.Tag_panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(14, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Global Setup Options..."
        '
        'Item_list
        '
        Me.Item_list.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Item_list.ItemHeight = 20
        Me.Item_list.FormattingEnabled = True
        Me.Item_list.Location = New System.Drawing.Point(14, 28)
        Me.Item_list.Name = "Item_list"
        Me.Item_list.Size = New System.Drawing.Size(200, 224)
        Me.Item_list.TabIndex = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TabControl)
        Me.GroupBox1.Controls.Add(Me.Title)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Location = New System.Drawing.Point(224, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(778, 614)
        Me.GroupBox1.TabIndex = 2
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.TabPage1)
        Me.TabControl.Controls.Add(Me.TabPage2)
        Me.TabControl.Controls.Add(Me.TabPage3)
        Me.TabControl.Controls.Add(Me.TabPage4)
        Me.TabControl.Controls.Add(Me.TabPage5)
        Me.TabControl.Controls.Add(Me.TabPage6)
        Me.TabControl.Controls.Add(Me.TabPage8)
        Me.TabControl.Controls.Add(Me.TabPage9)
        Me.TabControl.Controls.Add(Me.TabPage10)
        Me.TabControl.Controls.Add(Me.TabPage11)
        Me.TabControl.Controls.Add(Me.TabPage12)
        Me.TabControl.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.TabControl.ItemSize = New System.Drawing.Size(60, 20)
        Me.TabControl.Multiline = True
        Me.TabControl.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl.Location = New System.Drawing.Point(8, 19)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.Size = New System.Drawing.Size(764, 590)
        Me.TabControl.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Church1)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Church2)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Church3)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.Church4)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.Church5)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.Church6)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.Church7)
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.UseVisualStyleBackColor = True
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(756, 562)
        Me.TabPage1.Text = "Database Titles"
        '
        'Label2
        '
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label2.Location = New System.Drawing.Point(20, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(170, 22)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Church Database 1:"
        '
        'Church1
        '
        Me.Church1.MaxLength = 50
        Me.Church1.Location = New System.Drawing.Point(196, 24)
        Me.Church1.Name = "Church1"
        Me.Church1.Size = New System.Drawing.Size(320, 22)
        Me.Church1.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label3.Location = New System.Drawing.Point(20, 60)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(170, 22)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Church Database 2:"
        '
        'Church2
        '
        Me.Church2.MaxLength = 50
        Me.Church2.Location = New System.Drawing.Point(196, 60)
        Me.Church2.Name = "Church2"
        Me.Church2.Size = New System.Drawing.Size(320, 22)
        Me.Church2.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label4.Location = New System.Drawing.Point(20, 96)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(170, 22)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Church Database 3:"
        '
        'Church3
        '
        Me.Church3.MaxLength = 50
        Me.Church3.Location = New System.Drawing.Point(196, 96)
        Me.Church3.Name = "Church3"
        Me.Church3.Size = New System.Drawing.Size(320, 22)
        Me.Church3.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label5.Location = New System.Drawing.Point(20, 132)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(170, 22)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Church Database 4:"
        '
        'Church4
        '
        Me.Church4.MaxLength = 50
        Me.Church4.Location = New System.Drawing.Point(196, 132)
        Me.Church4.Name = "Church4"
        Me.Church4.Size = New System.Drawing.Size(320, 22)
        Me.Church4.TabIndex = 7
        '
        'Label6
        '
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label6.Location = New System.Drawing.Point(20, 168)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(170, 22)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "Church Database 5:"
        '
        'Church5
        '
        Me.Church5.MaxLength = 50
        Me.Church5.Location = New System.Drawing.Point(196, 168)
        Me.Church5.Name = "Church5"
        Me.Church5.Size = New System.Drawing.Size(320, 22)
        Me.Church5.TabIndex = 9
        '
        'Label10
        '
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label10.Location = New System.Drawing.Point(20, 204)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(170, 22)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "Church Database 6:"
        '
        'Church6
        '
        Me.Church6.MaxLength = 50
        Me.Church6.Location = New System.Drawing.Point(196, 204)
        Me.Church6.Name = "Church6"
        Me.Church6.Size = New System.Drawing.Size(320, 22)
        Me.Church6.TabIndex = 11
        '
        'Label11
        '
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label11.Location = New System.Drawing.Point(20, 240)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(170, 22)
        Me.Label11.TabIndex = 12
        Me.Label11.Text = "Church Database 7:"
        '
        'Church7
        '
        Me.Church7.MaxLength = 50
        Me.Church7.Location = New System.Drawing.Point(196, 240)
        Me.Church7.Name = "Church7"
        Me.Church7.Size = New System.Drawing.Size(320, 22)
        Me.Church7.TabIndex = 13
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label33)
        Me.TabPage2.Controls.Add(Me.Aussy)
        Me.TabPage2.Controls.Add(Me.NewZealand)
        Me.TabPage2.Controls.Add(Me.Label82)
        Me.TabPage2.Controls.Add(Me.Panel2)
        Me.TabPage2.Controls.Add(Me.Label83)
        Me.TabPage2.Controls.Add(Me.Active_colour)
        Me.TabPage2.Controls.Add(Me.Label34)
        Me.TabPage2.Controls.Add(Me.compact_A)
        Me.TabPage2.Controls.Add(Me.Label35)
        Me.TabPage2.Controls.Add(Me.no_printer)
        Me.TabPage2.Controls.Add(Me.Splash_Transition)
        Me.TabPage2.Controls.Add(Me.Disable_portrait)
        Me.TabPage2.Controls.Add(Me.Address_book_option)
        Me.TabPage2.Controls.Add(Me.Default_Export)
        Me.TabPage2.Controls.Add(Me.Export_folder)
        Me.TabPage2.Controls.Add(Me.Export_Path)
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.UseVisualStyleBackColor = True
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(756, 562)
        Me.TabPage2.Text = "General Options"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(14, 12)
        Me.Label33.Name = "Label33"
        Me.Label33.TabIndex = 0
        Me.Label33.Text = "Address Format..."
        '
        'Aussy
        '
        Me.Aussy.Location = New System.Drawing.Point(30, 36)
        Me.Aussy.Name = "Aussy"
        Me.Aussy.Size = New System.Drawing.Size(120, 22)
        Me.Aussy.TabIndex = 1
        Me.Aussy.Text = "Australian"
        Me.Aussy.UseVisualStyleBackColor = True
        '
        'NewZealand
        '
        Me.NewZealand.Location = New System.Drawing.Point(160, 36)
        Me.NewZealand.Name = "NewZealand"
        Me.NewZealand.Size = New System.Drawing.Size(129, 22)
        Me.NewZealand.TabIndex = 2
        Me.NewZealand.Text = "New Zealand"
        Me.NewZealand.UseVisualStyleBackColor = True
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Location = New System.Drawing.Point(14, 72)
        Me.Label82.Name = "Label82"
        Me.Label82.TabIndex = 3
        Me.Label82.Text = "Default Report Format..."
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.F_Family)
        Me.Panel2.Controls.Add(Me.F_Individual)
        Me.Panel2.Location = New System.Drawing.Point(24, 92)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(320, 28)
        Me.Panel2.TabIndex = 4
        '
        'F_Family
        '
        Me.F_Family.Location = New System.Drawing.Point(6, 4)
        Me.F_Family.Name = "F_Family"
        Me.F_Family.Size = New System.Drawing.Size(84, 22)
        Me.F_Family.TabIndex = 0
        Me.F_Family.Text = "Family"
        Me.F_Family.UseVisualStyleBackColor = True
        '
        'F_Individual
        '
        Me.F_Individual.Location = New System.Drawing.Point(136, 4)
        Me.F_Individual.Name = "F_Individual"
        Me.F_Individual.Size = New System.Drawing.Size(120, 22)
        Me.F_Individual.TabIndex = 1
        Me.F_Individual.Text = "Individual"
        Me.F_Individual.UseVisualStyleBackColor = True
        '
        'Label83
        '
        Me.Label83.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label83.Location = New System.Drawing.Point(14, 136)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(150, 22)
        Me.Label83.TabIndex = 5
        Me.Label83.Text = "Active Tab Colour:"
        '
        'Active_colour
        '
        Me.Active_colour.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.Active_colour.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Active_colour.Location = New System.Drawing.Point(170, 136)
        Me.Active_colour.Name = "Active_colour"
        Me.Active_colour.Size = New System.Drawing.Size(200, 24)
        Me.Active_colour.TabIndex = 6
        '
        'Label34
        '
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label34.Location = New System.Drawing.Point(14, 174)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(250, 22)
        Me.Label34.TabIndex = 7
        Me.Label34.Text = "Remind to compact the database after"
        '
        'compact_A
        '
        Me.compact_A.MaxLength = 4
        Me.compact_A.Location = New System.Drawing.Point(270, 174)
        Me.compact_A.Name = "compact_A"
        Me.compact_A.Size = New System.Drawing.Size(50, 22)
        Me.compact_A.TabIndex = 8
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(326, 177)
        Me.Label35.Name = "Label35"
        Me.Label35.TabIndex = 9
        Me.Label35.Text = "starts of Pastoral Care (5 or more)"
        '
        'no_printer
        '
        Me.no_printer.AutoSize = True
        Me.no_printer.Location = New System.Drawing.Point(14, 214)
        Me.no_printer.Name = "no_printer"
        Me.no_printer.TabIndex = 10
        Me.no_printer.Text = "No Printer Mode (reports are shown without printer settings)"
        Me.no_printer.UseVisualStyleBackColor = True
        '
        'Splash_Transition
        '
        Me.Splash_Transition.AutoSize = True
        Me.Splash_Transition.Location = New System.Drawing.Point(14, 240)
        Me.Splash_Transition.Name = "Splash_Transition"
        Me.Splash_Transition.TabIndex = 11
        Me.Splash_Transition.Text = "Disable the Start Up Screen Transition"
        Me.Splash_Transition.UseVisualStyleBackColor = True
        '
        'Disable_portrait
        '
        Me.Disable_portrait.AutoSize = True
        Me.Disable_portrait.Location = New System.Drawing.Point(14, 266)
        Me.Disable_portrait.Name = "Disable_portrait"
        Me.Disable_portrait.TabIndex = 12
        Me.Disable_portrait.Text = "Disable Portrait Display"
        Me.Disable_portrait.UseVisualStyleBackColor = True
        '
        'Address_book_option
        '
        Me.Address_book_option.AutoSize = True
        Me.Address_book_option.Location = New System.Drawing.Point(14, 292)
        Me.Address_book_option.Name = "Address_book_option"
        Me.Address_book_option.TabIndex = 13
        Me.Address_book_option.Text = "Show 'Everyone' (Archived Families too) in the Main Menu Address Book"
        Me.Address_book_option.UseVisualStyleBackColor = True
        '
        'Default_Export
        '
        Me.Default_Export.AutoSize = True
        Me.Default_Export.Location = New System.Drawing.Point(14, 334)
        Me.Default_Export.Name = "Default_Export"
        Me.Default_Export.TabIndex = 14
        Me.Default_Export.Text = "Save Pastoral Care Exports to a Default Folder"
        Me.Default_Export.UseVisualStyleBackColor = True
        '
        'Export_folder
        '
        Me.Export_folder.Enabled = False
        Me.Export_folder.Location = New System.Drawing.Point(30, 362)
        Me.Export_folder.Name = "Export_folder"
        Me.Export_folder.Size = New System.Drawing.Size(130, 43)
        Me.Export_folder.TabIndex = 15
        Me.Export_folder.Text = "Export Folder"
        Me.Export_folder.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Export_folder.UseVisualStyleBackColor = True
        '
        'Export_Path
        '
        Me.Export_Path.Enabled = False
        Me.Export_Path.Location = New System.Drawing.Point(170, 366)
        Me.Export_Path.Name = "Export_Path"
        Me.Export_Path.Size = New System.Drawing.Size(570, 40)
        Me.Export_Path.TabIndex = 16
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label7)
        Me.TabPage3.Controls.Add(Me.smtp)
        Me.TabPage3.Controls.Add(Me.Btn_Common)
        Me.TabPage3.Controls.Add(Me.Server_Authentication)
        Me.TabPage3.Controls.Add(Me.Label_Username)
        Me.TabPage3.Controls.Add(Me.Mail_User_Name)
        Me.TabPage3.Controls.Add(Me.Label_Password)
        Me.TabPage3.Controls.Add(Me.Mail_Password)
        Me.TabPage3.Controls.Add(Me.Mail_Authentication)
        Me.TabPage3.Controls.Add(Me.Label_Mode)
        Me.TabPage3.Controls.Add(Me.Mail_Option)
        Me.TabPage3.Controls.Add(Me.Auto_Port_SSL)
        Me.TabPage3.Controls.Add(Me.SSL_Mode)
        Me.TabPage3.Controls.Add(Me.Label_ssl)
        Me.TabPage3.Controls.Add(Me.SSL_Option)
        Me.TabPage3.Controls.Add(Me.Label_port)
        Me.TabPage3.Controls.Add(Me.Port)
        Me.TabPage3.Controls.Add(Me.Chunking)
        Me.TabPage3.Controls.Add(Me.Label8)
        Me.TabPage3.Controls.Add(Me.Email_Address)
        Me.TabPage3.Controls.Add(Me.Label9)
        Me.TabPage3.Controls.Add(Me.Email_Name)
        Me.TabPage3.Controls.Add(Me.Enable_Sender)
        Me.TabPage3.Controls.Add(Me.Email_Delay)
        Me.TabPage3.Controls.Add(Me.Label_delay1)
        Me.TabPage3.Controls.Add(Me.Email_Delay_Email)
        Me.TabPage3.Controls.Add(Me.Label_delay2)
        Me.TabPage3.Controls.Add(Me.Email_delay_Time)
        Me.TabPage3.Controls.Add(Me.Label_delay3)
        Me.TabPage3.Controls.Add(Me.Email_Restriction)
        Me.TabPage3.Controls.Add(Me.Label1_Restriction)
        Me.TabPage3.Controls.Add(Me.Email_Restriction_Amount)
        Me.TabPage3.Controls.Add(Me.btn_Email_Test)
        Me.TabPage3.Controls.Add(Me.btn_Email_Setup)
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.UseVisualStyleBackColor = True
        Me.TabPage3.Location = New System.Drawing.Point(4, 24)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(756, 562)
        Me.TabPage3.Text = "Email Configuration"
        '
        'Label7
        '
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label7.Location = New System.Drawing.Point(8, 18)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(197, 22)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Outgoing SMTP Mail Server:"
        '
        'smtp
        '
        Me.smtp.Location = New System.Drawing.Point(208, 18)
        Me.smtp.Name = "smtp"
        Me.smtp.Size = New System.Drawing.Size(260, 22)
        Me.smtp.TabIndex = 1
        '
        'Btn_Common
        '
        Me.Btn_Common.Location = New System.Drawing.Point(474, 17)
        Me.Btn_Common.Name = "Btn_Common"
        Me.Btn_Common.Size = New System.Drawing.Size(135, 24)
        Me.Btn_Common.TabIndex = 2
        Me.Btn_Common.Text = "Common Providers"
        Me.Btn_Common.UseVisualStyleBackColor = True
        '
        'Server_Authentication
        '
        Me.Server_Authentication.AutoSize = True
        Me.Server_Authentication.Location = New System.Drawing.Point(208, 46)
        Me.Server_Authentication.Name = "Server_Authentication"
        Me.Server_Authentication.TabIndex = 3
        Me.Server_Authentication.Text = "Server Authentication Required"
        Me.Server_Authentication.UseVisualStyleBackColor = True
        '
        'Label_Username
        '
        Me.Label_Username.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label_Username.Enabled = False
        Me.Label_Username.Location = New System.Drawing.Point(213, 72)
        Me.Label_Username.Name = "Label_Username"
        Me.Label_Username.Size = New System.Drawing.Size(94, 22)
        Me.Label_Username.TabIndex = 4
        Me.Label_Username.Text = "Username:"
        '
        'Mail_User_Name
        '
        Me.Mail_User_Name.Enabled = False
        Me.Mail_User_Name.Location = New System.Drawing.Point(310, 72)
        Me.Mail_User_Name.Name = "Mail_User_Name"
        Me.Mail_User_Name.Size = New System.Drawing.Size(299, 22)
        Me.Mail_User_Name.TabIndex = 5
        '
        'Label_Password
        '
        Me.Label_Password.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label_Password.Enabled = False
        Me.Label_Password.Location = New System.Drawing.Point(213, 100)
        Me.Label_Password.Name = "Label_Password"
        Me.Label_Password.Size = New System.Drawing.Size(94, 22)
        Me.Label_Password.TabIndex = 6
        Me.Label_Password.Text = "Password:"
        '
        'Mail_Password
        '
        Me.Mail_Password.UseSystemPasswordChar = True
        Me.Mail_Password.Enabled = False
        Me.Mail_Password.Location = New System.Drawing.Point(310, 100)
        Me.Mail_Password.Name = "Mail_Password"
        Me.Mail_Password.Size = New System.Drawing.Size(299, 22)
        Me.Mail_Password.TabIndex = 7
        '
        'Mail_Authentication
        '
        Me.Mail_Authentication.AutoSize = True
        Me.Mail_Authentication.Location = New System.Drawing.Point(208, 136)
        Me.Mail_Authentication.Name = "Mail_Authentication"
        Me.Mail_Authentication.TabIndex = 8
        Me.Mail_Authentication.Text = "Mail Authentication Required"
        Me.Mail_Authentication.UseVisualStyleBackColor = True
        '
        'Label_Mode
        '
        Me.Label_Mode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label_Mode.Enabled = False
        Me.Label_Mode.Location = New System.Drawing.Point(239, 163)
        Me.Label_Mode.Name = "Label_Mode"
        Me.Label_Mode.Size = New System.Drawing.Size(66, 22)
        Me.Label_Mode.TabIndex = 9
        Me.Label_Mode.Text = "Mode:"
        '
        'Mail_Option
        '
        Me.Mail_Option.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Mail_Option.Enabled = False
        Me.Mail_Option.Location = New System.Drawing.Point(308, 162)
        Me.Mail_Option.Name = "Mail_Option"
        Me.Mail_Option.Size = New System.Drawing.Size(301, 24)
        Me.Mail_Option.TabIndex = 10
        '
        'Auto_Port_SSL
        '
        Me.Auto_Port_SSL.AutoSize = True
        Me.Auto_Port_SSL.Checked = True
        Me.Auto_Port_SSL.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Auto_Port_SSL.Location = New System.Drawing.Point(208, 201)
        Me.Auto_Port_SSL.Name = "Auto_Port_SSL"
        Me.Auto_Port_SSL.TabIndex = 11
        Me.Auto_Port_SSL.Text = "Auto Detect Port && SSL"
        Me.Auto_Port_SSL.UseVisualStyleBackColor = True
        '
        'SSL_Mode
        '
        Me.SSL_Mode.AutoSize = True
        Me.SSL_Mode.Enabled = False
        Me.SSL_Mode.Location = New System.Drawing.Point(310, 227)
        Me.SSL_Mode.Name = "SSL_Mode"
        Me.SSL_Mode.TabIndex = 12
        Me.SSL_Mode.Text = "Enable SSL Mode"
        Me.SSL_Mode.UseVisualStyleBackColor = True
        '
        'Label_ssl
        '
        Me.Label_ssl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label_ssl.Enabled = False
        Me.Label_ssl.Location = New System.Drawing.Point(287, 253)
        Me.Label_ssl.Name = "Label_ssl"
        Me.Label_ssl.Size = New System.Drawing.Size(94, 22)
        Me.Label_ssl.TabIndex = 13
        Me.Label_ssl.Text = "SSL Mode:"
        '
        'SSL_Option
        '
        Me.SSL_Option.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SSL_Option.Enabled = False
        Me.SSL_Option.Location = New System.Drawing.Point(387, 253)
        Me.SSL_Option.Name = "SSL_Option"
        Me.SSL_Option.Size = New System.Drawing.Size(222, 24)
        Me.SSL_Option.TabIndex = 14
        '
        'Label_port
        '
        Me.Label_port.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label_port.Enabled = False
        Me.Label_port.Location = New System.Drawing.Point(232, 282)
        Me.Label_port.Name = "Label_port"
        Me.Label_port.Size = New System.Drawing.Size(75, 22)
        Me.Label_port.TabIndex = 15
        Me.Label_port.Text = "Port:"
        '
        'Port
        '
        Me.Port.MaxLength = 5
        Me.Port.Enabled = False
        Me.Port.Location = New System.Drawing.Point(310, 282)
        Me.Port.Name = "Port"
        Me.Port.Size = New System.Drawing.Size(68, 22)
        Me.Port.TabIndex = 16
        '
        'Chunking
        '
        Me.Chunking.AutoSize = True
        Me.Chunking.Location = New System.Drawing.Point(208, 313)
        Me.Chunking.Name = "Chunking"
        Me.Chunking.TabIndex = 17
        Me.Chunking.Text = "Disable 'Chunking' (For MsExchange Servers Only)"
        Me.Chunking.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label8.Location = New System.Drawing.Point(55, 342)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(150, 22)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "Your Email Address:"
        '
        'Email_Address
        '
        Me.Email_Address.Location = New System.Drawing.Point(208, 342)
        Me.Email_Address.Name = "Email_Address"
        Me.Email_Address.Size = New System.Drawing.Size(401, 22)
        Me.Email_Address.TabIndex = 19
        '
        'Label9
        '
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label9.Location = New System.Drawing.Point(85, 370)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(120, 22)
        Me.Label9.TabIndex = 20
        Me.Label9.Text = "Your Name:"
        '
        'Email_Name
        '
        Me.Email_Name.Location = New System.Drawing.Point(208, 370)
        Me.Email_Name.Name = "Email_Name"
        Me.Email_Name.Size = New System.Drawing.Size(401, 22)
        Me.Email_Name.TabIndex = 21
        '
        'Enable_Sender
        '
        Me.Enable_Sender.AutoSize = True
        Me.Enable_Sender.Location = New System.Drawing.Point(208, 400)
        Me.Enable_Sender.Name = "Enable_Sender"
        Me.Enable_Sender.TabIndex = 22
        Me.Enable_Sender.Text = "Ask for the Sender's Email Address and Name when sending"
        Me.Enable_Sender.UseVisualStyleBackColor = True
        '
        'Email_Delay
        '
        Me.Email_Delay.AutoSize = True
        Me.Email_Delay.Location = New System.Drawing.Point(208, 436)
        Me.Email_Delay.Name = "Email_Delay"
        Me.Email_Delay.TabIndex = 23
        Me.Email_Delay.Text = "Activate Email Delay"
        Me.Email_Delay.UseVisualStyleBackColor = True
        '
        'Label_delay1
        '
        Me.Label_delay1.AutoSize = True
        Me.Label_delay1.Enabled = False
        Me.Label_delay1.Location = New System.Drawing.Point(257, 463)
        Me.Label_delay1.Name = "Label_delay1"
        Me.Label_delay1.TabIndex = 24
        Me.Label_delay1.Text = "After"
        '
        'Email_Delay_Email
        '
        Me.Email_Delay_Email.Enabled = False
        Me.Email_Delay_Email.Location = New System.Drawing.Point(298, 460)
        Me.Email_Delay_Email.Name = "Email_Delay_Email"
        Me.Email_Delay_Email.Size = New System.Drawing.Size(44, 22)
        Me.Email_Delay_Email.TabIndex = 25
        '
        'Label_delay2
        '
        Me.Label_delay2.AutoSize = True
        Me.Label_delay2.Enabled = False
        Me.Label_delay2.Location = New System.Drawing.Point(348, 463)
        Me.Label_delay2.Name = "Label_delay2"
        Me.Label_delay2.TabIndex = 26
        Me.Label_delay2.Text = "emails delay sending by"
        '
        'Email_delay_Time
        '
        Me.Email_delay_Time.Enabled = False
        Me.Email_delay_Time.Location = New System.Drawing.Point(502, 460)
        Me.Email_delay_Time.Name = "Email_delay_Time"
        Me.Email_delay_Time.Size = New System.Drawing.Size(44, 22)
        Me.Email_delay_Time.TabIndex = 27
        '
        'Label_delay3
        '
        Me.Label_delay3.AutoSize = True
        Me.Label_delay3.Enabled = False
        Me.Label_delay3.Location = New System.Drawing.Point(550, 463)
        Me.Label_delay3.Name = "Label_delay3"
        Me.Label_delay3.TabIndex = 28
        Me.Label_delay3.Text = "Seconds"
        '
        'Email_Restriction
        '
        Me.Email_Restriction.AutoSize = True
        Me.Email_Restriction.Location = New System.Drawing.Point(208, 492)
        Me.Email_Restriction.Name = "Email_Restriction"
        Me.Email_Restriction.TabIndex = 29
        Me.Email_Restriction.Text = "Individual Email 'To:' Restriction"
        Me.Email_Restriction.UseVisualStyleBackColor = True
        '
        'Label1_Restriction
        '
        Me.Label1_Restriction.AutoSize = True
        Me.Label1_Restriction.Enabled = False
        Me.Label1_Restriction.Location = New System.Drawing.Point(257, 520)
        Me.Label1_Restriction.Name = "Label1_Restriction"
        Me.Label1_Restriction.TabIndex = 30
        Me.Label1_Restriction.Text = "Maximum amount of email addresses per email"
        '
        'Email_Restriction_Amount
        '
        Me.Email_Restriction_Amount.Enabled = False
        Me.Email_Restriction_Amount.Location = New System.Drawing.Point(552, 517)
        Me.Email_Restriction_Amount.Name = "Email_Restriction_Amount"
        Me.Email_Restriction_Amount.Size = New System.Drawing.Size(57, 22)
        Me.Email_Restriction_Amount.TabIndex = 31
        '
        'btn_Email_Test
        '
        Me.btn_Email_Test.Location = New System.Drawing.Point(626, 17)
        Me.btn_Email_Test.Name = "btn_Email_Test"
        Me.btn_Email_Test.Size = New System.Drawing.Size(120, 43)
        Me.btn_Email_Test.TabIndex = 32
        Me.btn_Email_Test.Text = "Email Test"
        Me.btn_Email_Test.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Email_Test.UseVisualStyleBackColor = True
        '
        'btn_Email_Setup
        '
        Me.btn_Email_Setup.Location = New System.Drawing.Point(626, 66)
        Me.btn_Email_Setup.Name = "btn_Email_Setup"
        Me.btn_Email_Setup.Size = New System.Drawing.Size(120, 52)
        Me.btn_Email_Setup.TabIndex = 33
        Me.btn_Email_Setup.Text = "How to Setup Email"
        Me.btn_Email_Setup.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Email_Setup.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Label12)
        Me.TabPage4.Controls.Add(Me.Email_tracking)
        Me.TabPage4.Controls.Add(Me.btn_Email_tracking_new)
        Me.TabPage4.Controls.Add(Me.btn_up)
        Me.TabPage4.Controls.Add(Me.btn_down)
        Me.TabPage4.Controls.Add(Me.Btn_Delete)
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.UseVisualStyleBackColor = True
        Me.TabPage4.Location = New System.Drawing.Point(4, 24)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(756, 562)
        Me.TabPage4.Text = "Email Tracking"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(8, 8)
        Me.Label12.Name = "Label12"
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Send Tracking Email To..."
        '
        'Email_tracking
        '
        Me.Email_tracking.AllowUserToAddRows = False
        Me.Email_tracking.AllowUserToDeleteRows = False
        Me.Email_tracking.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Email_tracking.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.Email_Tag_input})
        Me.Email_tracking.MultiSelect = False
        Me.Email_tracking.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Email_tracking.Location = New System.Drawing.Point(8, 32)
        Me.Email_tracking.Name = "Email_tracking"
        Me.Email_tracking.Size = New System.Drawing.Size(600, 520)
        Me.Email_tracking.TabIndex = 1
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Surname"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Width = 150
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Given Name"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Width = 150
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "Email Address"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.Width = 220
        '
        'Email_Tag_input
        '
        Me.Email_Tag_input.HeaderText = "Tag"
        Me.Email_Tag_input.Name = "Email_Tag_input"
        Me.Email_Tag_input.Width = 50
        '
        'btn_Email_tracking_new
        '
        Me.btn_Email_tracking_new.Location = New System.Drawing.Point(620, 32)
        Me.btn_Email_tracking_new.Name = "btn_Email_tracking_new"
        Me.btn_Email_tracking_new.Size = New System.Drawing.Size(110, 43)
        Me.btn_Email_tracking_new.TabIndex = 2
        Me.btn_Email_tracking_new.Text = "New"
        Me.btn_Email_tracking_new.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Email_tracking_new.UseVisualStyleBackColor = True
        '
        'btn_up
        '
        Me.btn_up.Location = New System.Drawing.Point(620, 81)
        Me.btn_up.Name = "btn_up"
        Me.btn_up.Size = New System.Drawing.Size(110, 43)
        Me.btn_up.TabIndex = 3
        Me.btn_up.Text = "Up"
        Me.btn_up.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_up.UseVisualStyleBackColor = True
        '
        'btn_down
        '
        Me.btn_down.Location = New System.Drawing.Point(620, 130)
        Me.btn_down.Name = "btn_down"
        Me.btn_down.Size = New System.Drawing.Size(110, 43)
        Me.btn_down.TabIndex = 4
        Me.btn_down.Text = "Down"
        Me.btn_down.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_down.UseVisualStyleBackColor = True
        '
        'Btn_Delete
        '
        Me.Btn_Delete.Location = New System.Drawing.Point(620, 179)
        Me.Btn_Delete.Name = "Btn_Delete"
        Me.Btn_Delete.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Delete.TabIndex = 5
        Me.Btn_Delete.Text = "Delete"
        Me.Btn_Delete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Delete.UseVisualStyleBackColor = True
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.btn_sms_account)
        Me.TabPage5.Controls.Add(Me.Label14)
        Me.TabPage5.Controls.Add(Me.Option1)
        Me.TabPage5.Controls.Add(Me.Option2)
        Me.TabPage5.Controls.Add(Me.Option3)
        Me.TabPage5.Controls.Add(Me.Label13)
        Me.TabPage5.Controls.Add(Me.sms_name)
        Me.TabPage5.Controls.Add(Me.Label15)
        Me.TabPage5.Controls.Add(Me.sms_password)
        Me.TabPage5.Controls.Add(Me.Label17)
        Me.TabPage5.Controls.Add(Me.Sms_address)
        Me.TabPage5.Controls.Add(Me.Label16)
        Me.TabPage5.Controls.Add(Me.Cost)
        Me.TabPage5.Controls.Add(Me.Label25)
        Me.TabPage5.Controls.Add(Me.Label18)
        Me.TabPage5.Controls.Add(Me.Area_code)
        Me.TabPage5.Controls.Add(Me.Label19)
        Me.TabPage5.Controls.Add(Me.Label21)
        Me.TabPage5.Controls.Add(Me.Local_Area)
        Me.TabPage5.Controls.Add(Me.Label20)
        Me.TabPage5.Controls.Add(Me.Label23)
        Me.TabPage5.Controls.Add(Me.First_digits)
        Me.TabPage5.Controls.Add(Me.Label22)
        Me.TabPage5.Controls.Add(Me.Label24)
        Me.TabPage5.Controls.Add(Me.low_amount)
        Me.TabPage5.Controls.Add(Me.btn_test_sms)
        Me.TabPage5.Controls.Add(Me.btn_sms_setup)
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.UseVisualStyleBackColor = True
        Me.TabPage5.Location = New System.Drawing.Point(4, 24)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(756, 562)
        Me.TabPage5.Text = "SMS Configuration"
        '
        'btn_sms_account
        '
        Me.btn_sms_account.Location = New System.Drawing.Point(311, 23)
        Me.btn_sms_account.Name = "btn_sms_account"
        Me.btn_sms_account.Size = New System.Drawing.Size(140, 43)
        Me.btn_sms_account.TabIndex = 0
        Me.btn_sms_account.Text = "Create Account"
        Me.btn_sms_account.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_sms_account.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label14.Location = New System.Drawing.Point(206, 76)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(96, 22)
        Me.Label14.TabIndex = 1
        Me.Label14.Text = "Country:"
        '
        'Option1
        '
        Me.Option1.Location = New System.Drawing.Point(311, 77)
        Me.Option1.Name = "Option1"
        Me.Option1.Size = New System.Drawing.Size(111, 22)
        Me.Option1.TabIndex = 2
        Me.Option1.Text = "Australia"
        Me.Option1.UseVisualStyleBackColor = True
        '
        'Option2
        '
        Me.Option2.Location = New System.Drawing.Point(311, 103)
        Me.Option2.Name = "Option2"
        Me.Option2.Size = New System.Drawing.Size(129, 22)
        Me.Option2.TabIndex = 3
        Me.Option2.Text = "New Zealand"
        Me.Option2.UseVisualStyleBackColor = True
        '
        'Option3
        '
        Me.Option3.Location = New System.Drawing.Point(311, 129)
        Me.Option3.Name = "Option3"
        Me.Option3.Size = New System.Drawing.Size(147, 22)
        Me.Option3.TabIndex = 4
        Me.Option3.Text = "Other Country"
        Me.Option3.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label13.Location = New System.Drawing.Point(182, 172)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(120, 22)
        Me.Label13.TabIndex = 5
        Me.Label13.Text = "User Name:"
        '
        'sms_name
        '
        Me.sms_name.Location = New System.Drawing.Point(311, 172)
        Me.sms_name.Name = "sms_name"
        Me.sms_name.Size = New System.Drawing.Size(153, 22)
        Me.sms_name.TabIndex = 6
        '
        'Label15
        '
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label15.Location = New System.Drawing.Point(477, 172)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(101, 22)
        Me.Label15.TabIndex = 7
        Me.Label15.Text = "Password:"
        '
        'sms_password
        '
        Me.sms_password.UseSystemPasswordChar = True
        Me.sms_password.Location = New System.Drawing.Point(585, 172)
        Me.sms_password.Name = "sms_password"
        Me.sms_password.Size = New System.Drawing.Size(153, 22)
        Me.sms_password.TabIndex = 8
        '
        'Label17
        '
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label17.Location = New System.Drawing.Point(62, 210)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(240, 22)
        Me.Label17.TabIndex = 9
        Me.Label17.Text = "Default Return Mobile Number:"
        '
        'Sms_address
        '
        Me.Sms_address.Location = New System.Drawing.Point(311, 210)
        Me.Sms_address.Name = "Sms_address"
        Me.Sms_address.Size = New System.Drawing.Size(153, 22)
        Me.Sms_address.TabIndex = 10
        '
        'Label16
        '
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label16.Location = New System.Drawing.Point(468, 210)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(110, 22)
        Me.Label16.TabIndex = 11
        Me.Label16.Text = "Cost per Text:"
        '
        'Cost
        '
        Me.Cost.Location = New System.Drawing.Point(585, 210)
        Me.Cost.Name = "Cost"
        Me.Cost.Size = New System.Drawing.Size(45, 22)
        Me.Cost.TabIndex = 12
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(636, 213)
        Me.Label25.Name = "Label25"
        Me.Label25.TabIndex = 13
        Me.Label25.Text = "Cents"
        '
        'Label18
        '
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label18.Location = New System.Drawing.Point(52, 249)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(250, 22)
        Me.Label18.TabIndex = 14
        Me.Label18.Text = "International Mobile Area Code:"
        '
        'Area_code
        '
        Me.Area_code.Location = New System.Drawing.Point(311, 249)
        Me.Area_code.Name = "Area_code"
        Me.Area_code.Size = New System.Drawing.Size(46, 22)
        Me.Area_code.TabIndex = 15
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(363, 252)
        Me.Label19.Name = "Label19"
        Me.Label19.TabIndex = 16
        Me.Label19.Text = "Eg: Australia is 61, New Zealand is 64"
        '
        'Label21
        '
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label21.Location = New System.Drawing.Point(62, 291)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(240, 22)
        Me.Label21.TabIndex = 17
        Me.Label21.Text = "Local Area Code for Landline:"
        '
        'Local_Area
        '
        Me.Local_Area.Location = New System.Drawing.Point(311, 291)
        Me.Local_Area.Name = "Local_Area"
        Me.Local_Area.Size = New System.Drawing.Size(46, 22)
        Me.Local_Area.TabIndex = 18
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(363, 294)
        Me.Label20.Name = "Label20"
        Me.Label20.TabIndex = 19
        Me.Label20.Text = "Eg: Vic/Tas is 03, NSW is 02 Qld is 07, other states are 08"
        '
        'Label23
        '
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label23.Location = New System.Drawing.Point(22, 331)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(280, 22)
        Me.Label23.TabIndex = 20
        Me.Label23.Text = "First two digits of mobile numbers:"
        '
        'First_digits
        '
        Me.First_digits.Location = New System.Drawing.Point(311, 331)
        Me.First_digits.Name = "First_digits"
        Me.First_digits.Size = New System.Drawing.Size(46, 22)
        Me.First_digits.TabIndex = 21
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(363, 334)
        Me.Label22.Name = "Label22"
        Me.Label22.TabIndex = 22
        Me.Label22.Text = "Eg: Australia is 04, New Zealand is 02"
        '
        'Label24
        '
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label24.Location = New System.Drawing.Point(52, 372)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(250, 22)
        Me.Label24.TabIndex = 23
        Me.Label24.Text = "Notify when credit falls below $"
        '
        'low_amount
        '
        Me.low_amount.Location = New System.Drawing.Point(311, 372)
        Me.low_amount.Name = "low_amount"
        Me.low_amount.Size = New System.Drawing.Size(46, 22)
        Me.low_amount.TabIndex = 24
        '
        'btn_test_sms
        '
        Me.btn_test_sms.Location = New System.Drawing.Point(311, 420)
        Me.btn_test_sms.Name = "btn_test_sms"
        Me.btn_test_sms.Size = New System.Drawing.Size(140, 43)
        Me.btn_test_sms.TabIndex = 25
        Me.btn_test_sms.Text = "SMS Test"
        Me.btn_test_sms.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_test_sms.UseVisualStyleBackColor = True
        '
        'btn_sms_setup
        '
        Me.btn_sms_setup.Location = New System.Drawing.Point(457, 420)
        Me.btn_sms_setup.Name = "btn_sms_setup"
        Me.btn_sms_setup.Size = New System.Drawing.Size(140, 43)
        Me.btn_sms_setup.TabIndex = 26
        Me.btn_sms_setup.Text = "How to Setup SMS"
        Me.btn_sms_setup.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_sms_setup.UseVisualStyleBackColor = True
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Other_contacts_label)
        Me.TabPage6.Controls.Add(Me.SMS_Tracking)
        Me.TabPage6.Controls.Add(Me.Btn_New_Sms_tracking)
        Me.TabPage6.Controls.Add(Me.SMS_btn_up)
        Me.TabPage6.Controls.Add(Me.Sms_btn_down)
        Me.TabPage6.Controls.Add(Me.Sms_btn_Delete)
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.UseVisualStyleBackColor = True
        Me.TabPage6.Location = New System.Drawing.Point(4, 24)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(756, 562)
        Me.TabPage6.Text = "SMS Tracking"
        '
        'Other_contacts_label
        '
        Me.Other_contacts_label.AutoSize = True
        Me.Other_contacts_label.Location = New System.Drawing.Point(8, 8)
        Me.Other_contacts_label.Name = "Other_contacts_label"
        Me.Other_contacts_label.TabIndex = 0
        Me.Other_contacts_label.Text = "Send Tracking messages To..."
        '
        'SMS_Tracking
        '
        Me.SMS_Tracking.AllowUserToAddRows = False
        Me.SMS_Tracking.AllowUserToDeleteRows = False
        Me.SMS_Tracking.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.SMS_Tracking.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn11, Me.DataGridViewCheckBoxColumn2})
        Me.SMS_Tracking.MultiSelect = False
        Me.SMS_Tracking.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.SMS_Tracking.Location = New System.Drawing.Point(8, 32)
        Me.SMS_Tracking.Name = "SMS_Tracking"
        Me.SMS_Tracking.Size = New System.Drawing.Size(600, 520)
        Me.SMS_Tracking.TabIndex = 1
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "Surname"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.Width = 150
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "Given Name"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.Width = 150
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.HeaderText = "Phone Number"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.Width = 220
        '
        'DataGridViewCheckBoxColumn2
        '
        Me.DataGridViewCheckBoxColumn2.HeaderText = "Tag"
        Me.DataGridViewCheckBoxColumn2.Name = "DataGridViewCheckBoxColumn2"
        Me.DataGridViewCheckBoxColumn2.Width = 50
        '
        'Btn_New_Sms_tracking
        '
        Me.Btn_New_Sms_tracking.Location = New System.Drawing.Point(620, 32)
        Me.Btn_New_Sms_tracking.Name = "Btn_New_Sms_tracking"
        Me.Btn_New_Sms_tracking.Size = New System.Drawing.Size(110, 43)
        Me.Btn_New_Sms_tracking.TabIndex = 2
        Me.Btn_New_Sms_tracking.Text = "New"
        Me.Btn_New_Sms_tracking.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_New_Sms_tracking.UseVisualStyleBackColor = True
        '
        'SMS_btn_up
        '
        Me.SMS_btn_up.Location = New System.Drawing.Point(620, 81)
        Me.SMS_btn_up.Name = "SMS_btn_up"
        Me.SMS_btn_up.Size = New System.Drawing.Size(110, 43)
        Me.SMS_btn_up.TabIndex = 3
        Me.SMS_btn_up.Text = "Up"
        Me.SMS_btn_up.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SMS_btn_up.UseVisualStyleBackColor = True
        '
        'Sms_btn_down
        '
        Me.Sms_btn_down.Location = New System.Drawing.Point(620, 130)
        Me.Sms_btn_down.Name = "Sms_btn_down"
        Me.Sms_btn_down.Size = New System.Drawing.Size(110, 43)
        Me.Sms_btn_down.TabIndex = 4
        Me.Sms_btn_down.Text = "Down"
        Me.Sms_btn_down.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Sms_btn_down.UseVisualStyleBackColor = True
        '
        'Sms_btn_Delete
        '
        Me.Sms_btn_Delete.Location = New System.Drawing.Point(620, 179)
        Me.Sms_btn_Delete.Name = "Sms_btn_Delete"
        Me.Sms_btn_Delete.Size = New System.Drawing.Size(110, 43)
        Me.Sms_btn_Delete.TabIndex = 5
        Me.Sms_btn_Delete.Text = "Delete"
        Me.Sms_btn_Delete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Sms_btn_Delete.UseVisualStyleBackColor = True
        '
        'TabPage8
        '
        Me.TabPage8.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage8.UseVisualStyleBackColor = True
        Me.TabPage8.Location = New System.Drawing.Point(4, 24)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(756, 562)
        Me.TabPage8.Text = "Export"
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.l_text_in)
        Me.TabPage9.Controls.Add(Me.l_plus)
        Me.TabPage9.Controls.Add(Me.Labels)
        Me.TabPage9.Controls.Add(Me.l_up)
        Me.TabPage9.Controls.Add(Me.l_down)
        Me.TabPage9.Controls.Add(Me.l_delete)
        Me.TabPage9.Controls.Add(Me.btn_Label_Preview)
        Me.TabPage9.Controls.Add(Me.Label_panel1)
        Me.TabPage9.Controls.Add(Me.Label_Panel2)
        Me.TabPage9.Controls.Add(Me.Label_panel3)
        Me.TabPage9.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage9.UseVisualStyleBackColor = True
        Me.TabPage9.Location = New System.Drawing.Point(4, 24)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(756, 562)
        Me.TabPage9.Text = "Mailing Labels"
        '
        'l_text_in
        '
        Me.l_text_in.Location = New System.Drawing.Point(8, 8)
        Me.l_text_in.Name = "l_text_in"
        Me.l_text_in.Size = New System.Drawing.Size(166, 22)
        Me.l_text_in.TabIndex = 0
        '
        'l_plus
        '
        Me.l_plus.Location = New System.Drawing.Point(178, 6)
        Me.l_plus.Name = "l_plus"
        Me.l_plus.Size = New System.Drawing.Size(30, 26)
        Me.l_plus.TabIndex = 1
        Me.l_plus.Text = "+"
        Me.l_plus.UseVisualStyleBackColor = True
        '
        'Labels
        '
        Me.Labels.FormattingEnabled = True
        Me.Labels.Location = New System.Drawing.Point(8, 36)
        Me.Labels.Name = "Labels"
        Me.Labels.Size = New System.Drawing.Size(200, 420)
        Me.Labels.TabIndex = 2
        '
        'l_up
        '
        Me.l_up.Location = New System.Drawing.Point(8, 462)
        Me.l_up.Name = "l_up"
        Me.l_up.Size = New System.Drawing.Size(64, 36)
        Me.l_up.TabIndex = 3
        Me.l_up.Text = "Up"
        Me.l_up.UseVisualStyleBackColor = True
        '
        'l_down
        '
        Me.l_down.Location = New System.Drawing.Point(76, 462)
        Me.l_down.Name = "l_down"
        Me.l_down.Size = New System.Drawing.Size(64, 36)
        Me.l_down.TabIndex = 4
        Me.l_down.Text = "Down"
        Me.l_down.UseVisualStyleBackColor = True
        '
        'l_delete
        '
        Me.l_delete.Location = New System.Drawing.Point(144, 462)
        Me.l_delete.Name = "l_delete"
        Me.l_delete.Size = New System.Drawing.Size(64, 36)
        Me.l_delete.TabIndex = 5
        Me.l_delete.Text = "Delete"
        Me.l_delete.UseVisualStyleBackColor = True
        '
        'btn_Label_Preview
        '
        Me.btn_Label_Preview.Location = New System.Drawing.Point(8, 504)
        Me.btn_Label_Preview.Name = "btn_Label_Preview"
        Me.btn_Label_Preview.Size = New System.Drawing.Size(200, 40)
        Me.btn_Label_Preview.TabIndex = 6
        Me.btn_Label_Preview.Text = "Preview Labels"
        Me.btn_Label_Preview.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Label_Preview.UseVisualStyleBackColor = True
        '
        'Label_panel1
        '
        Me.Label_panel1.Controls.Add(Me.Label45)
        Me.Label_panel1.Controls.Add(Me.Label36)
        Me.Label_panel1.Controls.Add(Me.L_Across1)
        Me.Label_panel1.Controls.Add(Me.l_Across2)
        Me.Label_panel1.Controls.Add(Me.L_Across3)
        Me.Label_panel1.Controls.Add(Me.Label37)
        Me.Label_panel1.Controls.Add(Me.l_height)
        Me.Label_panel1.Controls.Add(Me.Label38)
        Me.Label_panel1.Controls.Add(Me.l_Width)
        Me.Label_panel1.Controls.Add(Me.Label39)
        Me.Label_panel1.Controls.Add(Me.l_gap_Down)
        Me.Label_panel1.Controls.Add(Me.Label40)
        Me.Label_panel1.Controls.Add(Me.l_gap_Across)
        Me.Label_panel1.Controls.Add(Me.Label41)
        Me.Label_panel1.Controls.Add(Me.l_top_margin)
        Me.Label_panel1.Controls.Add(Me.Label42)
        Me.Label_panel1.Controls.Add(Me.l_left_margin)
        Me.Label_panel1.Controls.Add(Me.Label43)
        Me.Label_panel1.Controls.Add(Me.l_Label_Top_Margin)
        Me.Label_panel1.Controls.Add(Me.Label44)
        Me.Label_panel1.Controls.Add(Me.l_label_Left_Margin)
        Me.Label_panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_panel1.Enabled = False
        Me.Label_panel1.Location = New System.Drawing.Point(218, 0)
        Me.Label_panel1.Name = "Label_panel1"
        Me.Label_panel1.Size = New System.Drawing.Size(532, 162)
        Me.Label_panel1.TabIndex = 7
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(6, 4)
        Me.Label45.Name = "Label45"
        Me.Label45.TabIndex = 0
        Me.Label45.Text = "Label Layout (mm)..."
        '
        'Label36
        '
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label36.Location = New System.Drawing.Point(6, 28)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(150, 22)
        Me.Label36.TabIndex = 1
        Me.Label36.Text = "Labels Across:"
        '
        'L_Across1
        '
        Me.L_Across1.Location = New System.Drawing.Point(166, 30)
        Me.L_Across1.Name = "L_Across1"
        Me.L_Across1.Size = New System.Drawing.Size(39, 22)
        Me.L_Across1.TabIndex = 2
        Me.L_Across1.Text = "1"
        Me.L_Across1.UseVisualStyleBackColor = True
        '
        'l_Across2
        '
        Me.l_Across2.Location = New System.Drawing.Point(216, 30)
        Me.l_Across2.Name = "l_Across2"
        Me.l_Across2.Size = New System.Drawing.Size(39, 22)
        Me.l_Across2.TabIndex = 3
        Me.l_Across2.Text = "2"
        Me.l_Across2.UseVisualStyleBackColor = True
        '
        'L_Across3
        '
        Me.L_Across3.Location = New System.Drawing.Point(266, 30)
        Me.L_Across3.Name = "L_Across3"
        Me.L_Across3.Size = New System.Drawing.Size(39, 22)
        Me.L_Across3.TabIndex = 4
        Me.L_Across3.Text = "3"
        Me.L_Across3.UseVisualStyleBackColor = True
        '
        'Label37
        '
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label37.Location = New System.Drawing.Point(6, 56)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(150, 22)
        Me.Label37.TabIndex = 5
        Me.Label37.Text = "Label Height:"
        '
        'l_height
        '
        Me.l_height.Location = New System.Drawing.Point(160, 56)
        Me.l_height.Name = "l_height"
        Me.l_height.Size = New System.Drawing.Size(60, 22)
        Me.l_height.TabIndex = 6
        '
        'Label38
        '
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label38.Location = New System.Drawing.Point(6, 82)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(150, 22)
        Me.Label38.TabIndex = 7
        Me.Label38.Text = "Label Width:"
        '
        'l_Width
        '
        Me.l_Width.Location = New System.Drawing.Point(160, 82)
        Me.l_Width.Name = "l_Width"
        Me.l_Width.Size = New System.Drawing.Size(60, 22)
        Me.l_Width.TabIndex = 8
        '
        'Label39
        '
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label39.Location = New System.Drawing.Point(6, 108)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(150, 22)
        Me.Label39.TabIndex = 9
        Me.Label39.Text = "Gap Down:"
        '
        'l_gap_Down
        '
        Me.l_gap_Down.Location = New System.Drawing.Point(160, 108)
        Me.l_gap_Down.Name = "l_gap_Down"
        Me.l_gap_Down.Size = New System.Drawing.Size(60, 22)
        Me.l_gap_Down.TabIndex = 10
        '
        'Label40
        '
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label40.Location = New System.Drawing.Point(6, 134)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(150, 22)
        Me.Label40.TabIndex = 11
        Me.Label40.Text = "Gap Across:"
        '
        'l_gap_Across
        '
        Me.l_gap_Across.Location = New System.Drawing.Point(160, 134)
        Me.l_gap_Across.Name = "l_gap_Across"
        Me.l_gap_Across.Size = New System.Drawing.Size(60, 22)
        Me.l_gap_Across.TabIndex = 12
        '
        'Label41
        '
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label41.Location = New System.Drawing.Point(266, 56)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(180, 22)
        Me.Label41.TabIndex = 13
        Me.Label41.Text = "Page Top Margin:"
        '
        'l_top_margin
        '
        Me.l_top_margin.Location = New System.Drawing.Point(450, 56)
        Me.l_top_margin.Name = "l_top_margin"
        Me.l_top_margin.Size = New System.Drawing.Size(60, 22)
        Me.l_top_margin.TabIndex = 14
        '
        'Label42
        '
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label42.Location = New System.Drawing.Point(266, 82)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(180, 22)
        Me.Label42.TabIndex = 15
        Me.Label42.Text = "Page Left Margin:"
        '
        'l_left_margin
        '
        Me.l_left_margin.Location = New System.Drawing.Point(450, 82)
        Me.l_left_margin.Name = "l_left_margin"
        Me.l_left_margin.Size = New System.Drawing.Size(60, 22)
        Me.l_left_margin.TabIndex = 16
        '
        'Label43
        '
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label43.Location = New System.Drawing.Point(266, 108)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(180, 22)
        Me.Label43.TabIndex = 17
        Me.Label43.Text = "Label Top Margin:"
        '
        'l_Label_Top_Margin
        '
        Me.l_Label_Top_Margin.Location = New System.Drawing.Point(450, 108)
        Me.l_Label_Top_Margin.Name = "l_Label_Top_Margin"
        Me.l_Label_Top_Margin.Size = New System.Drawing.Size(60, 22)
        Me.l_Label_Top_Margin.TabIndex = 18
        '
        'Label44
        '
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label44.Location = New System.Drawing.Point(266, 134)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(180, 22)
        Me.Label44.TabIndex = 19
        Me.Label44.Text = "Label Left Margin:"
        '
        'l_label_Left_Margin
        '
        Me.l_label_Left_Margin.Location = New System.Drawing.Point(450, 134)
        Me.l_label_Left_Margin.Name = "l_label_Left_Margin"
        Me.l_label_Left_Margin.Size = New System.Drawing.Size(60, 22)
        Me.l_label_Left_Margin.TabIndex = 20
        '
        'Label_Panel2
        '
        Me.Label_Panel2.Controls.Add(Me.Label46)
        Me.Label_Panel2.Controls.Add(Me.Label47)
        Me.Label_Panel2.Controls.Add(Me.L_font)
        Me.Label_Panel2.Controls.Add(Me.Label48)
        Me.Label_Panel2.Controls.Add(Me.l_Font_Size)
        Me.Label_Panel2.Controls.Add(Me.Label49)
        Me.Label_Panel2.Controls.Add(Me.l_colour)
        Me.Label_Panel2.Controls.Add(Me.l_Bold)
        Me.Label_Panel2.Controls.Add(Me.l_Italic)
        Me.Label_Panel2.Controls.Add(Me.l_underline)
        Me.Label_Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_Panel2.Enabled = False
        Me.Label_Panel2.Location = New System.Drawing.Point(218, 168)
        Me.Label_Panel2.Name = "Label_Panel2"
        Me.Label_Panel2.Size = New System.Drawing.Size(532, 92)
        Me.Label_Panel2.TabIndex = 8
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(6, 4)
        Me.Label46.Name = "Label46"
        Me.Label46.TabIndex = 0
        Me.Label46.Text = "Address Font..."
        '
        'Label47
        '
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label47.Location = New System.Drawing.Point(6, 28)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(50, 22)
        Me.Label47.TabIndex = 1
        Me.Label47.Text = "Font:"
        '
        'L_font
        '
        Me.L_font.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.L_font.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.L_font.Location = New System.Drawing.Point(60, 28)
        Me.L_font.Name = "L_font"
        Me.L_font.Size = New System.Drawing.Size(180, 24)
        Me.L_font.TabIndex = 2
        '
        'Label48
        '
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label48.Location = New System.Drawing.Point(244, 28)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(46, 22)
        Me.Label48.TabIndex = 3
        Me.Label48.Text = "Size:"
        '
        'l_Font_Size
        '
        Me.l_Font_Size.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.l_Font_Size.Location = New System.Drawing.Point(292, 28)
        Me.l_Font_Size.Name = "l_Font_Size"
        Me.l_Font_Size.Size = New System.Drawing.Size(56, 24)
        Me.l_Font_Size.TabIndex = 4
        '
        'Label49
        '
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label49.Location = New System.Drawing.Point(350, 28)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(58, 22)
        Me.Label49.TabIndex = 5
        Me.Label49.Text = "Colour:"
        '
        'l_colour
        '
        Me.l_colour.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.l_colour.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.l_colour.Location = New System.Drawing.Point(410, 28)
        Me.l_colour.Name = "l_colour"
        Me.l_colour.Size = New System.Drawing.Size(116, 24)
        Me.l_colour.TabIndex = 6
        '
        'l_Bold
        '
        Me.l_Bold.AutoSize = True
        Me.l_Bold.Location = New System.Drawing.Point(60, 58)
        Me.l_Bold.Name = "l_Bold"
        Me.l_Bold.TabIndex = 7
        Me.l_Bold.Text = "Bold"
        Me.l_Bold.UseVisualStyleBackColor = True
        '
        'l_Italic
        '
        Me.l_Italic.AutoSize = True
        Me.l_Italic.Location = New System.Drawing.Point(140, 58)
        Me.l_Italic.Name = "l_Italic"
        Me.l_Italic.TabIndex = 8
        Me.l_Italic.Text = "Italic"
        Me.l_Italic.UseVisualStyleBackColor = True
        '
        'l_underline
        '
        Me.l_underline.AutoSize = True
        Me.l_underline.Location = New System.Drawing.Point(220, 58)
        Me.l_underline.Name = "l_underline"
        Me.l_underline.TabIndex = 9
        Me.l_underline.Text = "Underline"
        Me.l_underline.UseVisualStyleBackColor = True
        '
        'Label_panel3
        '
        Me.Label_panel3.Controls.Add(Me.Label50)
        Me.Label_panel3.Controls.Add(Me.l_check_first_person_name)
        Me.Label_panel3.Controls.Add(Me.l_Check_and_family)
        Me.Label_panel3.Controls.Add(Me.l_initial_only)
        Me.Label_panel3.Controls.Add(Me.Include_Title)
        Me.Label_panel3.Controls.Add(Me.Label_in_surname)
        Me.Label_panel3.Controls.Add(Me.l_address)
        Me.Label_panel3.Controls.Add(Me.Label51)
        Me.Label_panel3.Controls.Add(Me.Label52)
        Me.Label_panel3.Controls.Add(Me.Ln_Font)
        Me.Label_panel3.Controls.Add(Me.Label53)
        Me.Label_panel3.Controls.Add(Me.ln_font_size)
        Me.Label_panel3.Controls.Add(Me.Label54)
        Me.Label_panel3.Controls.Add(Me.Ln_colour)
        Me.Label_panel3.Controls.Add(Me.ln_bold)
        Me.Label_panel3.Controls.Add(Me.ln_italic)
        Me.Label_panel3.Controls.Add(Me.ln_underline)
        Me.Label_panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_panel3.Enabled = False
        Me.Label_panel3.Location = New System.Drawing.Point(218, 266)
        Me.Label_panel3.Name = "Label_panel3"
        Me.Label_panel3.Size = New System.Drawing.Size(532, 196)
        Me.Label_panel3.TabIndex = 9
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(6, 4)
        Me.Label50.Name = "Label50"
        Me.Label50.TabIndex = 0
        Me.Label50.Text = "Names..."
        '
        'l_check_first_person_name
        '
        Me.l_check_first_person_name.AutoSize = True
        Me.l_check_first_person_name.Location = New System.Drawing.Point(10, 28)
        Me.l_check_first_person_name.Name = "l_check_first_person_name"
        Me.l_check_first_person_name.TabIndex = 1
        Me.l_check_first_person_name.Text = "First Person's Name Only"
        Me.l_check_first_person_name.UseVisualStyleBackColor = True
        '
        'l_Check_and_family
        '
        Me.l_Check_and_family.AutoSize = True
        Me.l_Check_and_family.Location = New System.Drawing.Point(10, 52)
        Me.l_Check_and_family.Name = "l_Check_and_family"
        Me.l_Check_and_family.TabIndex = 2
        Me.l_Check_and_family.Text = "First Person's Name and Family"
        Me.l_Check_and_family.UseVisualStyleBackColor = True
        '
        'l_initial_only
        '
        Me.l_initial_only.AutoSize = True
        Me.l_initial_only.Location = New System.Drawing.Point(10, 76)
        Me.l_initial_only.Name = "l_initial_only"
        Me.l_initial_only.TabIndex = 3
        Me.l_initial_only.Text = "Initials Only"
        Me.l_initial_only.UseVisualStyleBackColor = True
        '
        'Include_Title
        '
        Me.Include_Title.AutoSize = True
        Me.Include_Title.Location = New System.Drawing.Point(280, 28)
        Me.Include_Title.Name = "Include_Title"
        Me.Include_Title.TabIndex = 4
        Me.Include_Title.Text = "Include Title"
        Me.Include_Title.UseVisualStyleBackColor = True
        '
        'Label_in_surname
        '
        Me.Label_in_surname.AutoSize = True
        Me.Label_in_surname.Location = New System.Drawing.Point(280, 52)
        Me.Label_in_surname.Name = "Label_in_surname"
        Me.Label_in_surname.TabIndex = 5
        Me.Label_in_surname.Text = "Include a Person's Other Surname"
        Me.Label_in_surname.UseVisualStyleBackColor = True
        '
        'l_address
        '
        Me.l_address.AutoSize = True
        Me.l_address.Location = New System.Drawing.Point(280, 76)
        Me.l_address.Name = "l_address"
        Me.l_address.TabIndex = 6
        Me.l_address.Text = "Include Address"
        Me.l_address.UseVisualStyleBackColor = True
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(6, 106)
        Me.Label51.Name = "Label51"
        Me.Label51.TabIndex = 7
        Me.Label51.Text = "Name Font..."
        '
        'Label52
        '
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label52.Location = New System.Drawing.Point(6, 130)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(50, 22)
        Me.Label52.TabIndex = 8
        Me.Label52.Text = "Font:"
        '
        'Ln_Font
        '
        Me.Ln_Font.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.Ln_Font.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Ln_Font.Location = New System.Drawing.Point(60, 130)
        Me.Ln_Font.Name = "Ln_Font"
        Me.Ln_Font.Size = New System.Drawing.Size(180, 24)
        Me.Ln_Font.TabIndex = 9
        '
        'Label53
        '
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label53.Location = New System.Drawing.Point(244, 130)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(46, 22)
        Me.Label53.TabIndex = 10
        Me.Label53.Text = "Size:"
        '
        'ln_font_size
        '
        Me.ln_font_size.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ln_font_size.Location = New System.Drawing.Point(292, 130)
        Me.ln_font_size.Name = "ln_font_size"
        Me.ln_font_size.Size = New System.Drawing.Size(56, 24)
        Me.ln_font_size.TabIndex = 11
        '
        'Label54
        '
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label54.Location = New System.Drawing.Point(350, 130)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(58, 22)
        Me.Label54.TabIndex = 12
        Me.Label54.Text = "Colour:"
        '
        'Ln_colour
        '
        Me.Ln_colour.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.Ln_colour.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Ln_colour.Location = New System.Drawing.Point(410, 130)
        Me.Ln_colour.Name = "Ln_colour"
        Me.Ln_colour.Size = New System.Drawing.Size(116, 24)
        Me.Ln_colour.TabIndex = 13
        '
        'ln_bold
        '
        Me.ln_bold.AutoSize = True
        Me.ln_bold.Location = New System.Drawing.Point(60, 160)
        Me.ln_bold.Name = "ln_bold"
        Me.ln_bold.TabIndex = 14
        Me.ln_bold.Text = "Bold"
        Me.ln_bold.UseVisualStyleBackColor = True
        '
        'ln_italic
        '
        Me.ln_italic.AutoSize = True
        Me.ln_italic.Location = New System.Drawing.Point(140, 160)
        Me.ln_italic.Name = "ln_italic"
        Me.ln_italic.TabIndex = 15
        Me.ln_italic.Text = "Italic"
        Me.ln_italic.UseVisualStyleBackColor = True
        '
        'ln_underline
        '
        Me.ln_underline.AutoSize = True
        Me.ln_underline.Location = New System.Drawing.Point(220, 160)
        Me.ln_underline.Name = "ln_underline"
        Me.ln_underline.TabIndex = 16
        Me.ln_underline.Text = "Underline"
        Me.ln_underline.UseVisualStyleBackColor = True
        '
        'TabPage10
        '
        Me.TabPage10.Controls.Add(Me.Label26)
        Me.TabPage10.Controls.Add(Me.Mapping_landmark)
        Me.TabPage10.Controls.Add(Me.btn_mapping_new)
        Me.TabPage10.Controls.Add(Me.btn_mapping_up)
        Me.TabPage10.Controls.Add(Me.btn_mapping_down)
        Me.TabPage10.Controls.Add(Me.btn_mapping_delete)
        Me.TabPage10.Controls.Add(Me.Label27)
        Me.TabPage10.Controls.Add(Me.Label28)
        Me.TabPage10.Controls.Add(Me.map_km)
        Me.TabPage10.Controls.Add(Me.Label29)
        Me.TabPage10.Controls.Add(Me.map_top)
        Me.TabPage10.Controls.Add(Me.Label30)
        Me.TabPage10.Controls.Add(Me.map_side)
        Me.TabPage10.Controls.Add(Me.Label31)
        Me.TabPage10.Controls.Add(Me.Panel1)
        Me.TabPage10.Controls.Add(Me.Label32)
        Me.TabPage10.Controls.Add(Me.bypass_y)
        Me.TabPage10.Controls.Add(Me.bypass_n)
        Me.TabPage10.Controls.Add(Me.btn_map)
        Me.TabPage10.Controls.Add(Me.btn_region)
        Me.TabPage10.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage10.UseVisualStyleBackColor = True
        Me.TabPage10.Location = New System.Drawing.Point(4, 24)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Size = New System.Drawing.Size(756, 562)
        Me.TabPage10.Text = "Mapping"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(8, 8)
        Me.Label26.Name = "Label26"
        Me.Label26.TabIndex = 0
        Me.Label26.Text = "Landmarks..."
        '
        'Mapping_landmark
        '
        Me.Mapping_landmark.AllowUserToAddRows = False
        Me.Mapping_landmark.AllowUserToDeleteRows = False
        Me.Mapping_landmark.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Mapping_landmark.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn10, Me.Ref})
        Me.Mapping_landmark.MultiSelect = False
        Me.Mapping_landmark.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Mapping_landmark.Location = New System.Drawing.Point(8, 32)
        Me.Mapping_landmark.Name = "Mapping_landmark"
        Me.Mapping_landmark.Size = New System.Drawing.Size(420, 480)
        Me.Mapping_landmark.TabIndex = 1
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.HeaderText = "Landmark"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.Width = 230
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.HeaderText = "Map"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.Width = 70
        '
        'Ref
        '
        Me.Ref.HeaderText = "Ref"
        Me.Ref.Name = "Ref"
        Me.Ref.Width = 70
        '
        'btn_mapping_new
        '
        Me.btn_mapping_new.Location = New System.Drawing.Point(436, 32)
        Me.btn_mapping_new.Name = "btn_mapping_new"
        Me.btn_mapping_new.Size = New System.Drawing.Size(100, 43)
        Me.btn_mapping_new.TabIndex = 2
        Me.btn_mapping_new.Text = "New"
        Me.btn_mapping_new.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_mapping_new.UseVisualStyleBackColor = True
        '
        'btn_mapping_up
        '
        Me.btn_mapping_up.Enabled = False
        Me.btn_mapping_up.Location = New System.Drawing.Point(436, 81)
        Me.btn_mapping_up.Name = "btn_mapping_up"
        Me.btn_mapping_up.Size = New System.Drawing.Size(100, 43)
        Me.btn_mapping_up.TabIndex = 3
        Me.btn_mapping_up.Text = "Up"
        Me.btn_mapping_up.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_mapping_up.UseVisualStyleBackColor = True
        '
        'btn_mapping_down
        '
        Me.btn_mapping_down.Enabled = False
        Me.btn_mapping_down.Location = New System.Drawing.Point(436, 130)
        Me.btn_mapping_down.Name = "btn_mapping_down"
        Me.btn_mapping_down.Size = New System.Drawing.Size(100, 43)
        Me.btn_mapping_down.TabIndex = 4
        Me.btn_mapping_down.Text = "Down"
        Me.btn_mapping_down.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_mapping_down.UseVisualStyleBackColor = True
        '
        'btn_mapping_delete
        '
        Me.btn_mapping_delete.Enabled = False
        Me.btn_mapping_delete.Location = New System.Drawing.Point(436, 179)
        Me.btn_mapping_delete.Name = "btn_mapping_delete"
        Me.btn_mapping_delete.Size = New System.Drawing.Size(100, 43)
        Me.btn_mapping_delete.TabIndex = 5
        Me.btn_mapping_delete.Text = "Delete"
        Me.btn_mapping_delete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_mapping_delete.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(550, 8)
        Me.Label27.Name = "Label27"
        Me.Label27.TabIndex = 6
        Me.Label27.Text = "Map Grid..."
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(550, 34)
        Me.Label28.Name = "Label28"
        Me.Label28.TabIndex = 7
        Me.Label28.Text = "Width of a grid square (km):"
        '
        'map_km
        '
        Me.map_km.Location = New System.Drawing.Point(550, 54)
        Me.map_km.Name = "map_km"
        Me.map_km.Size = New System.Drawing.Size(60, 22)
        Me.map_km.TabIndex = 8
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(550, 86)
        Me.Label29.Name = "Label29"
        Me.Label29.TabIndex = 9
        Me.Label29.Text = "Last letter of the grid:"
        '
        'map_top
        '
        Me.map_top.MaxLength = 1
        Me.map_top.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.map_top.Location = New System.Drawing.Point(550, 106)
        Me.map_top.Name = "map_top"
        Me.map_top.Size = New System.Drawing.Size(40, 22)
        Me.map_top.TabIndex = 10
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(550, 138)
        Me.Label30.Name = "Label30"
        Me.Label30.TabIndex = 11
        Me.Label30.Text = "Last number of the grid:"
        '
        'map_side
        '
        Me.map_side.MaxLength = 3
        Me.map_side.Location = New System.Drawing.Point(550, 158)
        Me.map_side.Name = "map_side"
        Me.map_side.Size = New System.Drawing.Size(40, 22)
        Me.map_side.TabIndex = 12
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(550, 192)
        Me.Label31.Name = "Label31"
        Me.Label31.TabIndex = 13
        Me.Label31.Text = "Letters run..."
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Alpha_top)
        Me.Panel1.Controls.Add(Me.Alpha_Side)
        Me.Panel1.Location = New System.Drawing.Point(550, 212)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(196, 52)
        Me.Panel1.TabIndex = 14
        '
        'Alpha_top
        '
        Me.Alpha_top.Location = New System.Drawing.Point(4, 2)
        Me.Alpha_top.Name = "Alpha_top"
        Me.Alpha_top.Size = New System.Drawing.Size(156, 22)
        Me.Alpha_top.TabIndex = 0
        Me.Alpha_top.Text = "Across the Top"
        Me.Alpha_top.UseVisualStyleBackColor = True
        '
        'Alpha_Side
        '
        Me.Alpha_Side.Location = New System.Drawing.Point(4, 26)
        Me.Alpha_Side.Name = "Alpha_Side"
        Me.Alpha_Side.Size = New System.Drawing.Size(147, 22)
        Me.Alpha_Side.TabIndex = 1
        Me.Alpha_Side.Text = "Down the Side"
        Me.Alpha_Side.UseVisualStyleBackColor = True
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(550, 272)
        Me.Label32.Name = "Label32"
        Me.Label32.TabIndex = 15
        Me.Label32.Text = "Skip the letters I and O:"
        '
        'bypass_y
        '
        Me.bypass_y.Location = New System.Drawing.Point(554, 294)
        Me.bypass_y.Name = "bypass_y"
        Me.bypass_y.Size = New System.Drawing.Size(57, 22)
        Me.bypass_y.TabIndex = 16
        Me.bypass_y.Text = "Yes"
        Me.bypass_y.UseVisualStyleBackColor = True
        '
        'bypass_n
        '
        Me.bypass_n.Location = New System.Drawing.Point(624, 294)
        Me.bypass_n.Name = "bypass_n"
        Me.bypass_n.Size = New System.Drawing.Size(48, 22)
        Me.bypass_n.TabIndex = 17
        Me.bypass_n.Text = "No"
        Me.bypass_n.UseVisualStyleBackColor = True
        '
        'btn_map
        '
        Me.btn_map.Location = New System.Drawing.Point(550, 330)
        Me.btn_map.Name = "btn_map"
        Me.btn_map.Size = New System.Drawing.Size(160, 43)
        Me.btn_map.TabIndex = 18
        Me.btn_map.Text = "Position Legend"
        Me.btn_map.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_map.UseVisualStyleBackColor = True
        '
        'btn_region
        '
        Me.btn_region.Location = New System.Drawing.Point(550, 379)
        Me.btn_region.Name = "btn_region"
        Me.btn_region.Size = New System.Drawing.Size(160, 43)
        Me.btn_region.TabIndex = 19
        Me.btn_region.Text = "Country / State"
        Me.btn_region.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_region.UseVisualStyleBackColor = True
        '
        'TabPage11
        '
        Me.TabPage11.Controls.Add(Me.Audio_note_Active)
        Me.TabPage11.Controls.Add(Me.Audio_Notes)
        Me.TabPage11.Controls.Add(Me.Audio_in)
        Me.TabPage11.Controls.Add(Me.Btn_Play)
        Me.TabPage11.Controls.Add(Me.btn_Make_Recording)
        Me.TabPage11.Controls.Add(Me.btn_import)
        Me.TabPage11.Controls.Add(Me.audio_panel)
        Me.TabPage11.Controls.Add(Me.Btn_audio_delete)
        Me.TabPage11.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage11.UseVisualStyleBackColor = True
        Me.TabPage11.Location = New System.Drawing.Point(4, 24)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Size = New System.Drawing.Size(756, 562)
        Me.TabPage11.Text = "Audio"
        '
        'Audio_note_Active
        '
        Me.Audio_note_Active.AutoSize = True
        Me.Audio_note_Active.Location = New System.Drawing.Point(8, 8)
        Me.Audio_note_Active.Name = "Audio_note_Active"
        Me.Audio_note_Active.TabIndex = 0
        Me.Audio_note_Active.Text = "Play Audio Note when entering a family file"
        Me.Audio_note_Active.UseVisualStyleBackColor = True
        '
        'Audio_Notes
        '
        Me.Audio_Notes.FormattingEnabled = True
        Me.Audio_Notes.Location = New System.Drawing.Point(8, 36)
        Me.Audio_Notes.Name = "Audio_Notes"
        Me.Audio_Notes.Size = New System.Drawing.Size(450, 420)
        Me.Audio_Notes.TabIndex = 1
        '
        'Audio_in
        '
        Me.Audio_in.Enabled = False
        Me.Audio_in.Location = New System.Drawing.Point(8, 462)
        Me.Audio_in.Name = "Audio_in"
        Me.Audio_in.Size = New System.Drawing.Size(450, 22)
        Me.Audio_in.TabIndex = 2
        '
        'Btn_Play
        '
        Me.Btn_Play.Location = New System.Drawing.Point(470, 36)
        Me.Btn_Play.Name = "Btn_Play"
        Me.Btn_Play.Size = New System.Drawing.Size(153, 43)
        Me.Btn_Play.TabIndex = 3
        Me.Btn_Play.Text = "Play Note"
        Me.Btn_Play.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Play.UseVisualStyleBackColor = True
        '
        'btn_Make_Recording
        '
        Me.btn_Make_Recording.Location = New System.Drawing.Point(470, 85)
        Me.btn_Make_Recording.Name = "btn_Make_Recording"
        Me.btn_Make_Recording.Size = New System.Drawing.Size(153, 43)
        Me.btn_Make_Recording.TabIndex = 4
        Me.btn_Make_Recording.Text = "Make Recording"
        Me.btn_Make_Recording.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Make_Recording.UseVisualStyleBackColor = True
        '
        'btn_import
        '
        Me.btn_import.Location = New System.Drawing.Point(470, 134)
        Me.btn_import.Name = "btn_import"
        Me.btn_import.Size = New System.Drawing.Size(153, 43)
        Me.btn_import.TabIndex = 5
        Me.btn_import.Text = "Import Audio"
        Me.btn_import.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_import.UseVisualStyleBackColor = True
        '
        'audio_panel
        '
        Me.audio_panel.Controls.Add(Me.Btn_Audio_up)
        Me.audio_panel.Controls.Add(Me.Btn_audio_down)
        Me.audio_panel.Enabled = False
        Me.audio_panel.Location = New System.Drawing.Point(470, 183)
        Me.audio_panel.Name = "audio_panel"
        Me.audio_panel.Size = New System.Drawing.Size(153, 92)
        Me.audio_panel.TabIndex = 6
        '
        'Btn_Audio_up
        '
        Me.Btn_Audio_up.Location = New System.Drawing.Point(0, 0)
        Me.Btn_Audio_up.Name = "Btn_Audio_up"
        Me.Btn_Audio_up.Size = New System.Drawing.Size(153, 43)
        Me.Btn_Audio_up.TabIndex = 0
        Me.Btn_Audio_up.Text = "Up"
        Me.Btn_Audio_up.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Audio_up.UseVisualStyleBackColor = True
        '
        'Btn_audio_down
        '
        Me.Btn_audio_down.Location = New System.Drawing.Point(0, 49)
        Me.Btn_audio_down.Name = "Btn_audio_down"
        Me.Btn_audio_down.Size = New System.Drawing.Size(153, 43)
        Me.Btn_audio_down.TabIndex = 1
        Me.Btn_audio_down.Text = "Down"
        Me.Btn_audio_down.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_audio_down.UseVisualStyleBackColor = True
        '
        'Btn_audio_delete
        '
        Me.Btn_audio_delete.Location = New System.Drawing.Point(470, 281)
        Me.Btn_audio_delete.Name = "Btn_audio_delete"
        Me.Btn_audio_delete.Size = New System.Drawing.Size(153, 43)
        Me.Btn_audio_delete.TabIndex = 7
        Me.Btn_audio_delete.Text = "Remove Note"
        Me.Btn_audio_delete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_audio_delete.UseVisualStyleBackColor = True
        '
        'TabPage12
        '
        Me.TabPage12.Controls.Add(Me.t_text_in)
        Me.TabPage12.Controls.Add(Me.t_plus)
        Me.TabPage12.Controls.Add(Me.NameTag)
        Me.TabPage12.Controls.Add(Me.t_up)
        Me.TabPage12.Controls.Add(Me.t_down)
        Me.TabPage12.Controls.Add(Me.t_delete)
        Me.TabPage12.Controls.Add(Me.Btn_Name_Tag_Preview)
        Me.TabPage12.Controls.Add(Me.Tag_Panel1)
        Me.TabPage12.Controls.Add(Me.tag_panel2)
        Me.TabPage12.Controls.Add(Me.Tag_panel3)
        Me.TabPage12.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage12.UseVisualStyleBackColor = True
        Me.TabPage12.Location = New System.Drawing.Point(4, 24)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Size = New System.Drawing.Size(756, 562)
        Me.TabPage12.Text = "Name Tag"
        '
        't_text_in
        '
        Me.t_text_in.Location = New System.Drawing.Point(8, 8)
        Me.t_text_in.Name = "t_text_in"
        Me.t_text_in.Size = New System.Drawing.Size(166, 22)
        Me.t_text_in.TabIndex = 0
        '
        't_plus
        '
        Me.t_plus.Location = New System.Drawing.Point(178, 6)
        Me.t_plus.Name = "t_plus"
        Me.t_plus.Size = New System.Drawing.Size(30, 26)
        Me.t_plus.TabIndex = 1
        Me.t_plus.Text = "+"
        Me.t_plus.UseVisualStyleBackColor = True
        '
        'NameTag
        '
        Me.NameTag.FormattingEnabled = True
        Me.NameTag.Location = New System.Drawing.Point(8, 36)
        Me.NameTag.Name = "NameTag"
        Me.NameTag.Size = New System.Drawing.Size(200, 420)
        Me.NameTag.TabIndex = 2
        '
        't_up
        '
        Me.t_up.Location = New System.Drawing.Point(8, 462)
        Me.t_up.Name = "t_up"
        Me.t_up.Size = New System.Drawing.Size(64, 36)
        Me.t_up.TabIndex = 3
        Me.t_up.Text = "Up"
        Me.t_up.UseVisualStyleBackColor = True
        '
        't_down
        '
        Me.t_down.Location = New System.Drawing.Point(76, 462)
        Me.t_down.Name = "t_down"
        Me.t_down.Size = New System.Drawing.Size(64, 36)
        Me.t_down.TabIndex = 4
        Me.t_down.Text = "Down"
        Me.t_down.UseVisualStyleBackColor = True
        '
        't_delete
        '
        Me.t_delete.Location = New System.Drawing.Point(144, 462)
        Me.t_delete.Name = "t_delete"
        Me.t_delete.Size = New System.Drawing.Size(64, 36)
        Me.t_delete.TabIndex = 5
        Me.t_delete.Text = "Delete"
        Me.t_delete.UseVisualStyleBackColor = True
        '
        'Btn_Name_Tag_Preview
        '
        Me.Btn_Name_Tag_Preview.Location = New System.Drawing.Point(8, 504)
        Me.Btn_Name_Tag_Preview.Name = "Btn_Name_Tag_Preview"
        Me.Btn_Name_Tag_Preview.Size = New System.Drawing.Size(200, 40)
        Me.Btn_Name_Tag_Preview.TabIndex = 6
        Me.Btn_Name_Tag_Preview.Text = "Preview Name Tags"
        Me.Btn_Name_Tag_Preview.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Name_Tag_Preview.UseVisualStyleBackColor = True
        '
        'Tag_Panel1
        '
        Me.Tag_Panel1.Controls.Add(Me.Label55)
        Me.Tag_Panel1.Controls.Add(Me.Label73)
        Me.Tag_Panel1.Controls.Add(Me.t_across1)
        Me.Tag_Panel1.Controls.Add(Me.T_across2)
        Me.Tag_Panel1.Controls.Add(Me.t_across3)
        Me.Tag_Panel1.Controls.Add(Me.Label65)
        Me.Tag_Panel1.Controls.Add(Me.t_height)
        Me.Tag_Panel1.Controls.Add(Me.Label66)
        Me.Tag_Panel1.Controls.Add(Me.t_width)
        Me.Tag_Panel1.Controls.Add(Me.Label67)
        Me.Tag_Panel1.Controls.Add(Me.t_Gap_Down)
        Me.Tag_Panel1.Controls.Add(Me.Label68)
        Me.Tag_Panel1.Controls.Add(Me.t_Gap_across)
        Me.Tag_Panel1.Controls.Add(Me.Label69)
        Me.Tag_Panel1.Controls.Add(Me.t_Top_Margin)
        Me.Tag_Panel1.Controls.Add(Me.Label70)
        Me.Tag_Panel1.Controls.Add(Me.t_left_Margin)
        Me.Tag_Panel1.Controls.Add(Me.Label71)
        Me.Tag_Panel1.Controls.Add(Me.T_Label_Top_Margin)
        Me.Tag_Panel1.Controls.Add(Me.Label72)
        Me.Tag_Panel1.Controls.Add(Me.t_label_left_margin)
        Me.Tag_Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Tag_Panel1.Enabled = False
        Me.Tag_Panel1.Location = New System.Drawing.Point(218, 0)
        Me.Tag_Panel1.Name = "Tag_Panel1"
        Me.Tag_Panel1.Size = New System.Drawing.Size(532, 162)
        Me.Tag_Panel1.TabIndex = 7
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(6, 4)
        Me.Label55.Name = "Label55"
        Me.Label55.TabIndex = 0
        Me.Label55.Text = "Tag Layout (mm)..."
        '
        'Label73
        '
        Me.Label73.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label73.Location = New System.Drawing.Point(6, 28)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(150, 22)
        Me.Label73.TabIndex = 1
        Me.Label73.Text = "Tags Across:"
        '
        't_across1
        '
        Me.t_across1.Location = New System.Drawing.Point(166, 30)
        Me.t_across1.Name = "t_across1"
        Me.t_across1.Size = New System.Drawing.Size(39, 22)
        Me.t_across1.TabIndex = 2
        Me.t_across1.Text = "1"
        Me.t_across1.UseVisualStyleBackColor = True
        '
        'T_across2
        '
        Me.T_across2.Location = New System.Drawing.Point(216, 30)
        Me.T_across2.Name = "T_across2"
        Me.T_across2.Size = New System.Drawing.Size(39, 22)
        Me.T_across2.TabIndex = 3
        Me.T_across2.Text = "2"
        Me.T_across2.UseVisualStyleBackColor = True
        '
        't_across3
        '
        Me.t_across3.Location = New System.Drawing.Point(266, 30)
        Me.t_across3.Name = "t_across3"
        Me.t_across3.Size = New System.Drawing.Size(39, 22)
        Me.t_across3.TabIndex = 4
        Me.t_across3.Text = "3"
        Me.t_across3.UseVisualStyleBackColor = True
        '
        'Label65
        '
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label65.Location = New System.Drawing.Point(6, 56)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(150, 22)
        Me.Label65.TabIndex = 5
        Me.Label65.Text = "Tag Height:"
        '
        't_height
        '
        Me.t_height.Location = New System.Drawing.Point(160, 56)
        Me.t_height.Name = "t_height"
        Me.t_height.Size = New System.Drawing.Size(60, 22)
        Me.t_height.TabIndex = 6
        '
        'Label66
        '
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label66.Location = New System.Drawing.Point(6, 82)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(150, 22)
        Me.Label66.TabIndex = 7
        Me.Label66.Text = "Tag Width:"
        '
        't_width
        '
        Me.t_width.Location = New System.Drawing.Point(160, 82)
        Me.t_width.Name = "t_width"
        Me.t_width.Size = New System.Drawing.Size(60, 22)
        Me.t_width.TabIndex = 8
        '
        'Label67
        '
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label67.Location = New System.Drawing.Point(6, 108)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(150, 22)
        Me.Label67.TabIndex = 9
        Me.Label67.Text = "Gap Down:"
        '
        't_Gap_Down
        '
        Me.t_Gap_Down.Location = New System.Drawing.Point(160, 108)
        Me.t_Gap_Down.Name = "t_Gap_Down"
        Me.t_Gap_Down.Size = New System.Drawing.Size(60, 22)
        Me.t_Gap_Down.TabIndex = 10
        '
        'Label68
        '
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label68.Location = New System.Drawing.Point(6, 134)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(150, 22)
        Me.Label68.TabIndex = 11
        Me.Label68.Text = "Gap Across:"
        '
        't_Gap_across
        '
        Me.t_Gap_across.Location = New System.Drawing.Point(160, 134)
        Me.t_Gap_across.Name = "t_Gap_across"
        Me.t_Gap_across.Size = New System.Drawing.Size(60, 22)
        Me.t_Gap_across.TabIndex = 12
        '
        'Label69
        '
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label69.Location = New System.Drawing.Point(266, 56)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(180, 22)
        Me.Label69.TabIndex = 13
        Me.Label69.Text = "Page Top Margin:"
        '
        't_Top_Margin
        '
        Me.t_Top_Margin.Location = New System.Drawing.Point(450, 56)
        Me.t_Top_Margin.Name = "t_Top_Margin"
        Me.t_Top_Margin.Size = New System.Drawing.Size(60, 22)
        Me.t_Top_Margin.TabIndex = 14
        '
        'Label70
        '
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label70.Location = New System.Drawing.Point(266, 82)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(180, 22)
        Me.Label70.TabIndex = 15
        Me.Label70.Text = "Page Left Margin:"
        '
        't_left_Margin
        '
        Me.t_left_Margin.Location = New System.Drawing.Point(450, 82)
        Me.t_left_Margin.Name = "t_left_Margin"
        Me.t_left_Margin.Size = New System.Drawing.Size(60, 22)
        Me.t_left_Margin.TabIndex = 16
        '
        'Label71
        '
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label71.Location = New System.Drawing.Point(266, 108)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(180, 22)
        Me.Label71.TabIndex = 17
        Me.Label71.Text = "Tag Top Margin:"
        '
        'T_Label_Top_Margin
        '
        Me.T_Label_Top_Margin.Location = New System.Drawing.Point(450, 108)
        Me.T_Label_Top_Margin.Name = "T_Label_Top_Margin"
        Me.T_Label_Top_Margin.Size = New System.Drawing.Size(60, 22)
        Me.T_Label_Top_Margin.TabIndex = 18
        '
        'Label72
        '
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label72.Location = New System.Drawing.Point(266, 134)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(180, 22)
        Me.Label72.TabIndex = 19
        Me.Label72.Text = "Tag Left Margin:"
        '
        't_label_left_margin
        '
        Me.t_label_left_margin.Location = New System.Drawing.Point(450, 134)
        Me.t_label_left_margin.Name = "t_label_left_margin"
        Me.t_label_left_margin.Size = New System.Drawing.Size(60, 22)
        Me.t_label_left_margin.TabIndex = 20
        '
        'tag_panel2
        '
        Me.tag_panel2.Controls.Add(Me.Label56)
        Me.tag_panel2.Controls.Add(Me.Label57)
        Me.tag_panel2.Controls.Add(Me.t_given_font)
        Me.tag_panel2.Controls.Add(Me.Label58)
        Me.tag_panel2.Controls.Add(Me.t_given_font_size)
        Me.tag_panel2.Controls.Add(Me.Label59)
        Me.tag_panel2.Controls.Add(Me.t_given_colour)
        Me.tag_panel2.Controls.Add(Me.t_given_bold)
        Me.tag_panel2.Controls.Add(Me.t_given_italic)
        Me.tag_panel2.Controls.Add(Me.t_given_underline)
        Me.tag_panel2.Controls.Add(Me.Label60)
        Me.tag_panel2.Controls.Add(Me.Label61)
        Me.tag_panel2.Controls.Add(Me.t_surname_font)
        Me.tag_panel2.Controls.Add(Me.Label62)
        Me.tag_panel2.Controls.Add(Me.t_surname_font_size)
        Me.tag_panel2.Controls.Add(Me.Label63)
        Me.tag_panel2.Controls.Add(Me.t_surname_colour)
        Me.tag_panel2.Controls.Add(Me.T_surname_bold)
        Me.tag_panel2.Controls.Add(Me.t_surname_italic)
        Me.tag_panel2.Controls.Add(Me.t_surname_underline)
        Me.tag_panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tag_panel2.Enabled = False
        Me.tag_panel2.Location = New System.Drawing.Point(218, 168)
        Me.tag_panel2.Name = "tag_panel2"
        Me.tag_panel2.Size = New System.Drawing.Size(532, 170)
        Me.tag_panel2.TabIndex = 8
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(6, 4)
        Me.Label56.Name = "Label56"
        Me.Label56.TabIndex = 0
        Me.Label56.Text = "Given Name Font..."
        '
        'Label57
        '
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label57.Location = New System.Drawing.Point(6, 28)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(50, 22)
        Me.Label57.TabIndex = 1
        Me.Label57.Text = "Font:"
        '
        't_given_font
        '
        Me.t_given_font.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.t_given_font.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.t_given_font.Location = New System.Drawing.Point(60, 28)
        Me.t_given_font.Name = "t_given_font"
        Me.t_given_font.Size = New System.Drawing.Size(180, 24)
        Me.t_given_font.TabIndex = 2
        '
        'Label58
        '
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label58.Location = New System.Drawing.Point(244, 28)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(46, 22)
        Me.Label58.TabIndex = 3
        Me.Label58.Text = "Size:"
        '
        't_given_font_size
        '
        Me.t_given_font_size.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.t_given_font_size.Location = New System.Drawing.Point(292, 28)
        Me.t_given_font_size.Name = "t_given_font_size"
        Me.t_given_font_size.Size = New System.Drawing.Size(56, 24)
        Me.t_given_font_size.TabIndex = 4
        '
        'Label59
        '
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label59.Location = New System.Drawing.Point(350, 28)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(58, 22)
        Me.Label59.TabIndex = 5
        Me.Label59.Text = "Colour:"
        '
        't_given_colour
        '
        Me.t_given_colour.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.t_given_colour.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.t_given_colour.Location = New System.Drawing.Point(410, 28)
        Me.t_given_colour.Name = "t_given_colour"
        Me.t_given_colour.Size = New System.Drawing.Size(116, 24)
        Me.t_given_colour.TabIndex = 6
        '
        't_given_bold
        '
        Me.t_given_bold.AutoSize = True
        Me.t_given_bold.Location = New System.Drawing.Point(60, 58)
        Me.t_given_bold.Name = "t_given_bold"
        Me.t_given_bold.TabIndex = 7
        Me.t_given_bold.Text = "Bold"
        Me.t_given_bold.UseVisualStyleBackColor = True
        '
        't_given_italic
        '
        Me.t_given_italic.AutoSize = True
        Me.t_given_italic.Location = New System.Drawing.Point(140, 58)
        Me.t_given_italic.Name = "t_given_italic"
        Me.t_given_italic.TabIndex = 8
        Me.t_given_italic.Text = "Italic"
        Me.t_given_italic.UseVisualStyleBackColor = True
        '
        't_given_underline
        '
        Me.t_given_underline.AutoSize = True
        Me.t_given_underline.Location = New System.Drawing.Point(220, 58)
        Me.t_given_underline.Name = "t_given_underline"
        Me.t_given_underline.TabIndex = 9
        Me.t_given_underline.Text = "Underline"
        Me.t_given_underline.UseVisualStyleBackColor = True
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(6, 86)
        Me.Label60.Name = "Label60"
        Me.Label60.TabIndex = 10
        Me.Label60.Text = "Surname Font..."
        '
        'Label61
        '
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label61.Location = New System.Drawing.Point(6, 110)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(50, 22)
        Me.Label61.TabIndex = 11
        Me.Label61.Text = "Font:"
        '
        't_surname_font
        '
        Me.t_surname_font.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.t_surname_font.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.t_surname_font.Location = New System.Drawing.Point(60, 110)
        Me.t_surname_font.Name = "t_surname_font"
        Me.t_surname_font.Size = New System.Drawing.Size(180, 24)
        Me.t_surname_font.TabIndex = 12
        '
        'Label62
        '
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label62.Location = New System.Drawing.Point(244, 110)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(46, 22)
        Me.Label62.TabIndex = 13
        Me.Label62.Text = "Size:"
        '
        't_surname_font_size
        '
        Me.t_surname_font_size.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.t_surname_font_size.Location = New System.Drawing.Point(292, 110)
        Me.t_surname_font_size.Name = "t_surname_font_size"
        Me.t_surname_font_size.Size = New System.Drawing.Size(56, 24)
        Me.t_surname_font_size.TabIndex = 14
        '
        'Label63
        '
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label63.Location = New System.Drawing.Point(350, 110)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(58, 22)
        Me.Label63.TabIndex = 15
        Me.Label63.Text = "Colour:"
        '
        't_surname_colour
        '
        Me.t_surname_colour.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.t_surname_colour.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.t_surname_colour.Location = New System.Drawing.Point(410, 110)
        Me.t_surname_colour.Name = "t_surname_colour"
        Me.t_surname_colour.Size = New System.Drawing.Size(116, 24)
        Me.t_surname_colour.TabIndex = 16
        '
        'T_surname_bold
        '
        Me.T_surname_bold.AutoSize = True
        Me.T_surname_bold.Location = New System.Drawing.Point(60, 140)
        Me.T_surname_bold.Name = "T_surname_bold"
        Me.T_surname_bold.TabIndex = 17
        Me.T_surname_bold.Text = "Bold"
        Me.T_surname_bold.UseVisualStyleBackColor = True
        '
        't_surname_italic
        '
        Me.t_surname_italic.AutoSize = True
        Me.t_surname_italic.Location = New System.Drawing.Point(140, 140)
        Me.t_surname_italic.Name = "t_surname_italic"
        Me.t_surname_italic.TabIndex = 18
        Me.t_surname_italic.Text = "Italic"
        Me.t_surname_italic.UseVisualStyleBackColor = True
        '
        't_surname_underline
        '
        Me.t_surname_underline.AutoSize = True
        Me.t_surname_underline.Location = New System.Drawing.Point(220, 140)
        Me.t_surname_underline.Name = "t_surname_underline"
        Me.t_surname_underline.TabIndex = 19
        Me.t_surname_underline.Text = "Underline"
        Me.t_surname_underline.UseVisualStyleBackColor = True
        '
        'Tag_panel3
        '
        Me.Tag_panel3.Controls.Add(Me.Label64)
        Me.Tag_panel3.Controls.Add(Me.t_Check_left_to_right)
        Me.Tag_panel3.Controls.Add(Me.t_check_top_to_bottom)
        Me.Tag_panel3.Controls.Add(Me.t_check_top_to_bottom_logo)
        Me.Tag_panel3.Controls.Add(Me.t_check_border)
        Me.Tag_panel3.Controls.Add(Me.btn_Logo)
        Me.Tag_panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Tag_panel3.Enabled = False
        Me.Tag_panel3.Location = New System.Drawing.Point(218, 344)
        Me.Tag_panel3.Name = "Tag_panel3"
        Me.Tag_panel3.Size = New System.Drawing.Size(532, 110)
        Me.Tag_panel3.TabIndex = 9
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(6, 4)
        Me.Label64.Name = "Label64"
        Me.Label64.TabIndex = 0
        Me.Label64.Text = "Position..."
        '
        't_Check_left_to_right
        '
        Me.t_Check_left_to_right.AutoSize = True
        Me.t_Check_left_to_right.Location = New System.Drawing.Point(10, 28)
        Me.t_Check_left_to_right.Name = "t_Check_left_to_right"
        Me.t_Check_left_to_right.TabIndex = 1
        Me.t_Check_left_to_right.Text = "Centre Names Left to Right"
        Me.t_Check_left_to_right.UseVisualStyleBackColor = True
        '
        't_check_top_to_bottom
        '
        Me.t_check_top_to_bottom.AutoSize = True
        Me.t_check_top_to_bottom.Location = New System.Drawing.Point(10, 52)
        Me.t_check_top_to_bottom.Name = "t_check_top_to_bottom"
        Me.t_check_top_to_bottom.TabIndex = 2
        Me.t_check_top_to_bottom.Text = "Centre Names Top to Bottom"
        Me.t_check_top_to_bottom.UseVisualStyleBackColor = True
        '
        't_check_top_to_bottom_logo
        '
        Me.t_check_top_to_bottom_logo.AutoSize = True
        Me.t_check_top_to_bottom_logo.Enabled = False
        Me.t_check_top_to_bottom_logo.Location = New System.Drawing.Point(30, 76)
        Me.t_check_top_to_bottom_logo.Name = "t_check_top_to_bottom_logo"
        Me.t_check_top_to_bottom_logo.TabIndex = 3
        Me.t_check_top_to_bottom_logo.Text = "Centre Below the Logo"
        Me.t_check_top_to_bottom_logo.UseVisualStyleBackColor = True
        '
        't_check_border
        '
        Me.t_check_border.AutoSize = True
        Me.t_check_border.Location = New System.Drawing.Point(280, 28)
        Me.t_check_border.Name = "t_check_border"
        Me.t_check_border.TabIndex = 4
        Me.t_check_border.Text = "Print a Border"
        Me.t_check_border.UseVisualStyleBackColor = True
        '
        'btn_Logo
        '
        Me.btn_Logo.Location = New System.Drawing.Point(280, 56)
        Me.btn_Logo.Name = "btn_Logo"
        Me.btn_Logo.Size = New System.Drawing.Size(150, 40)
        Me.btn_Logo.TabIndex = 5
        Me.btn_Logo.Text = "Logo..."
        Me.btn_Logo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Logo.UseVisualStyleBackColor = True
        '
        'Title
        '
        Me.Title.AutoSize = True
        Me.Title.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Title.ForeColor = System.Drawing.Color.Navy
        Me.Title.Location = New System.Drawing.Point(6, 16)
        Me.Title.Name = "Title"
        Me.Title.TabIndex = 1
        Me.Title.Text = "Title"
        '
        'Btn_help
        '
        Me.Btn_help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_help.Location = New System.Drawing.Point(662, 628)
        Me.Btn_help.Name = "Btn_help"
        Me.Btn_help.Size = New System.Drawing.Size(110, 43)
        Me.Btn_help.TabIndex = 3
        Me.Btn_help.Text = "&Help"
        Me.Btn_help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_help.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(776, 628)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(110, 43)
        Me.Button2.TabIndex = 4
        Me.Button2.Text = "C&ancel"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Location = New System.Drawing.Point(890, 628)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 5
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'Global_setup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1010, 680)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Item_list)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Btn_help)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Btn_Close)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Global_setup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "0"
        Me.Text = "Global Setup"
        CType(Me.Email_tracking, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SMS_Tracking, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Mapping_landmark, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage9.PerformLayout()
        Me.Label_panel1.ResumeLayout(False)
        Me.Label_panel1.PerformLayout()
        Me.Label_Panel2.ResumeLayout(False)
        Me.Label_Panel2.PerformLayout()
        Me.Label_panel3.ResumeLayout(False)
        Me.Label_panel3.PerformLayout()
        Me.TabPage10.ResumeLayout(False)
        Me.TabPage10.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TabPage11.ResumeLayout(False)
        Me.TabPage11.PerformLayout()
        Me.audio_panel.ResumeLayout(False)
        Me.audio_panel.PerformLayout()
        Me.TabPage12.ResumeLayout(False)
        Me.TabPage12.PerformLayout()
        Me.Tag_Panel1.ResumeLayout(False)
        Me.Tag_Panel1.PerformLayout()
        Me.tag_panel2.ResumeLayout(False)
        Me.tag_panel2.PerformLayout()
        Me.Tag_panel3.ResumeLayout(False)
        Me.Tag_panel3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
