Partial Class Editor
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Editor))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.Tool_Close = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolNew = New System.Windows.Forms.ToolStripDropDownButton()
        Me.New_Add_Record = New System.Windows.Forms.ToolStripMenuItem()
        Me.New_Pre_fill = New System.Windows.Forms.ToolStripMenuItem()
        Me.Tool_Save = New System.Windows.Forms.ToolStripButton()
        Me.Tool_Delete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.Tool_Previous = New System.Windows.Forms.ToolStripButton()
        Me.Tool_Find = New System.Windows.Forms.ToolStripButton()
        Me.Tool_Next = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.Tool_Notes = New System.Windows.Forms.ToolStripButton()
        Me.Tool_Portrait = New System.Windows.Forms.ToolStripButton()
        Me.Tool_library = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton1_Visitation = New System.Windows.Forms.ToolStripButton()
        Me.Tool_Sms = New System.Windows.Forms.ToolStripButton()
        Me.Tool_Email = New System.Windows.Forms.ToolStripButton()
        Me.Tool_Map = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripDropDownButton_Toolbox = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripMenuItem_Family = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_Groups = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_QuickDate = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem_Scribble = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem_Manual = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem_Navigate = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_Exit = New System.Windows.Forms.ToolStripMenuItem()
        Me.Tool_Help = New System.Windows.Forms.ToolStripButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Surname = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Family_Phone = New System.Windows.Forms.TextBox()
        Me.Family_Condition = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Phone_hidden = New System.Windows.Forms.CheckBox()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CccToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.File_Menu_Auto_save = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportExternalDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpContentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpIndexToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Getting_Started_Menu = New System.Windows.Forms.ToolStripMenuItem()
        Me.FenviVioManualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OnlineTutorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.AboutFenviVioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Main_Tab = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Btn_Registry_Link = New System.Windows.Forms.Button()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Marital_Status = New System.Windows.Forms.Button()
        Me.Import_progress = New System.Windows.Forms.ProgressBar()
        Me.Btn_Transfer = New System.Windows.Forms.Button()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Btn_Family_move = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.File_created = New System.Windows.Forms.TextBox()
        Me.File_Last_edit = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Portrait_box = New System.Windows.Forms.Panel()
        Me.Portrait_down = New System.Windows.Forms.Button()
        Me.Portrait_up = New System.Windows.Forms.Button()
        Me.portrait_name_label = New System.Windows.Forms.Label()
        Me.Details_Tab = New System.Windows.Forms.TabControl()
        Me.Tab_Portrait = New System.Windows.Forms.TabPage()
        Me.Load_File_events = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Family_Portrait = New System.Windows.Forms.PictureBox()
        Me.Tab_FileMemo = New System.Windows.Forms.TabPage()
        Me.Memo_Opening = New System.Windows.Forms.CheckBox()
        Me.File_Memo = New System.Windows.Forms.TextBox()
        Me.ImageList3 = New System.Windows.Forms.ImageList(Me.components)
        Me.btn_Play_audio_Note = New System.Windows.Forms.Button()
        Me.Btn_Family_Edit = New System.Windows.Forms.Button()
        Me.Btn_Family_Add = New System.Windows.Forms.Button()
        Me.Btn_Family_Audio_Note = New System.Windows.Forms.Button()
        Me.Btn_Family_Delete = New System.Windows.Forms.Button()
        Me.Btn_Family_down = New System.Windows.Forms.Button()
        Me.Btn_Family_up = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Enter_Name = New System.Windows.Forms.TextBox()
        Me.Child_list = New System.Windows.Forms.ListBox()
        Me.Adult_list = New System.Windows.Forms.ListBox()
        Me.Portrait_listbox = New System.Windows.Forms.ListBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Detail_panel = New System.Windows.Forms.Panel()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Cloud_pin_label = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Financer_cover = New System.Windows.Forms.Panel()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.BirthDate_cover = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.School_year = New System.Windows.Forms.TextBox()
        Me.Btn_View = New System.Windows.Forms.Button()
        Me.Btn_test = New System.Windows.Forms.Button()
        Me.btn_Select = New System.Windows.Forms.Button()
        Me.btn_Occupation_build = New System.Windows.Forms.Button()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Hidden_Business_email = New System.Windows.Forms.CheckBox()
        Me.Hidden_business_fax = New System.Windows.Forms.CheckBox()
        Me.Hidden_Business_phone = New System.Windows.Forms.CheckBox()
        Me.Hidden_personal_email = New System.Windows.Forms.CheckBox()
        Me.Hidden_personal_mobile = New System.Windows.Forms.CheckBox()
        Me.Hidden_other_surname = New System.Windows.Forms.CheckBox()
        Me.Hidden_Birthdate = New System.Windows.Forms.CheckBox()
        Me.Hidden_Middle_name = New System.Windows.Forms.CheckBox()
        Me.Hidden_preferred_name = New System.Windows.Forms.CheckBox()
        Me.Hidden_Title = New System.Windows.Forms.CheckBox()
        Me.Hidden_occupation = New System.Windows.Forms.CheckBox()
        Me.Birth_Age = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Middle_Name = New System.Windows.Forms.TextBox()
        Me.Pin = New System.Windows.Forms.TextBox()
        Me.Business_Email = New System.Windows.Forms.TextBox()
        Me.Business_Fax = New System.Windows.Forms.TextBox()
        Me.Business_phone = New System.Windows.Forms.TextBox()
        Me.Personal_Email = New System.Windows.Forms.TextBox()
        Me.Mobile_Phone = New System.Windows.Forms.TextBox()
        Me.Other_Surname = New System.Windows.Forms.TextBox()
        Me.BirthDate = New System.Windows.Forms.TextBox()
        Me.Occupation = New System.Windows.Forms.ComboBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Title = New System.Windows.Forms.ComboBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Preffered_Name = New System.Windows.Forms.TextBox()
        Me.Gender_label = New System.Windows.Forms.Label()
        Me.Gender = New System.Windows.Forms.ComboBox()
        Me.Individual_Condition = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Status_Panel = New System.Windows.Forms.Panel()
        Me.btn_status_members = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.btn_Status_add = New System.Windows.Forms.Button()
        Me.Btn_Status_Delete = New System.Windows.Forms.Button()
        Me.btn_Status_down = New System.Windows.Forms.Button()
        Me.btn_Status_up = New System.Windows.Forms.Button()
        Me.Available_Status = New System.Windows.Forms.ListBox()
        Me.Status_list = New System.Windows.Forms.ListBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.In_Group_Panel = New System.Windows.Forms.Panel()
        Me.btn_in_group_members = New System.Windows.Forms.Button()
        Me.btn_Group_History = New System.Windows.Forms.Button()
        Me.btn_Group_Edit = New System.Windows.Forms.Button()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.btn_In_group_add = New System.Windows.Forms.Button()
        Me.Btn_In_group_Delete = New System.Windows.Forms.Button()
        Me.btn_In_Group_down = New System.Windows.Forms.Button()
        Me.btn_In_group_up = New System.Windows.Forms.Button()
        Me.Available_In_Group = New System.Windows.Forms.ListBox()
        Me.group_list = New System.Windows.Forms.ListBox()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Ministry_Panel = New System.Windows.Forms.Panel()
        Me.btn_ministry_members = New System.Windows.Forms.Button()
        Me.Active_Image = New System.Windows.Forms.PictureBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Potential_Choice = New System.Windows.Forms.RadioButton()
        Me.Active_Choice = New System.Windows.Forms.RadioButton()
        Me.Potential_Image = New System.Windows.Forms.PictureBox()
        Me.Potential_list = New System.Windows.Forms.ListBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.btn_ministry_add = New System.Windows.Forms.Button()
        Me.btn_ministry_delete = New System.Windows.Forms.Button()
        Me.btn_ministry_down = New System.Windows.Forms.Button()
        Me.btn_ministry_up = New System.Windows.Forms.Button()
        Me.Available_Ministry = New System.Windows.Forms.ListBox()
        Me.Active_list = New System.Windows.Forms.ListBox()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.Medical_panel = New System.Windows.Forms.Panel()
        Me.btn_medical_members = New System.Windows.Forms.Button()
        Me.medical_label = New System.Windows.Forms.Label()
        Me.Medical_Notes = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Btn_medical_add = New System.Windows.Forms.Button()
        Me.Btn_medical_delete = New System.Windows.Forms.Button()
        Me.Btn_medical_down = New System.Windows.Forms.Button()
        Me.Btn_medical_up = New System.Windows.Forms.Button()
        Me.Available_Medical = New System.Windows.Forms.ListBox()
        Me.Medical_list = New System.Windows.Forms.ListBox()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.Relationship_Panel = New System.Windows.Forms.Panel()
        Me.btn_relationship_members = New System.Windows.Forms.Button()
        Me.btn_relationship_jump = New System.Windows.Forms.Button()
        Me.Relationship_To = New System.Windows.Forms.ListBox()
        Me.Btn_Add_relationship = New System.Windows.Forms.Button()
        Me.relationship_label = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Btn_Relationship_add = New System.Windows.Forms.Button()
        Me.Btn_Relationship_delete = New System.Windows.Forms.Button()
        Me.Btn_Relationship_down = New System.Windows.Forms.Button()
        Me.Btn_Relationship_up = New System.Windows.Forms.Button()
        Me.Available_Relationship = New System.Windows.Forms.ListBox()
        Me.Relationship_list = New System.Windows.Forms.ListBox()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.In_date_panel = New System.Windows.Forms.Panel()
        Me.btn_in_date_members = New System.Windows.Forms.Button()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.date_label = New System.Windows.Forms.Label()
        Me.In_Date_Filter = New System.Windows.Forms.TextBox()
        Me.In_date_list = New System.Windows.Forms.DataGridView()
        Me.Group_Name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.In_date = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Out_Date = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Btn_in_date_add = New System.Windows.Forms.Button()
        Me.Btn_in_date_delete = New System.Windows.Forms.Button()
        Me.Available_in_date_list = New System.Windows.Forms.ListBox()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.Flexi_panel = New System.Windows.Forms.Panel()
        Me.btn_flexi_members = New System.Windows.Forms.Button()
        Me.btn_add_predefined = New System.Windows.Forms.Button()
        Me.Predefined_label = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Flexi_Predefined = New System.Windows.Forms.ListBox()
        Me.flexi_label = New System.Windows.Forms.Label()
        Me.Flexi_List = New System.Windows.Forms.DataGridView()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Btn_flexi_add = New System.Windows.Forms.Button()
        Me.Btn_flexi_Delete = New System.Windows.Forms.Button()
        Me.Available_Flexi_list = New System.Windows.Forms.ListBox()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.Sms_panel = New System.Windows.Forms.Panel()
        Me.Btn_Sms_members = New System.Windows.Forms.Button()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Btn_Sms_add = New System.Windows.Forms.Button()
        Me.Btn_Sms_delete = New System.Windows.Forms.Button()
        Me.Available_sms = New System.Windows.Forms.ListBox()
        Me.Sms_list = New System.Windows.Forms.ListBox()
        Me.TabPage11 = New System.Windows.Forms.TabPage()
        Me.Email_panel = New System.Windows.Forms.Panel()
        Me.Btn_email_members = New System.Windows.Forms.Button()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Btn_email_add = New System.Windows.Forms.Button()
        Me.Btn_email_delete = New System.Windows.Forms.Button()
        Me.Available_email = New System.Windows.Forms.ListBox()
        Me.Email_list = New System.Windows.Forms.ListBox()
        Me.TabPage12 = New System.Windows.Forms.TabPage()
        Me.Address_panel = New System.Windows.Forms.Panel()
        Me.Postal_Hidden = New System.Windows.Forms.CheckBox()
        Me.Postal_suburb_add = New System.Windows.Forms.Button()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Residential_Hidden = New System.Windows.Forms.CheckBox()
        Me.Family_mobile_hidden = New System.Windows.Forms.CheckBox()
        Me.Family_email_hidden = New System.Windows.Forms.CheckBox()
        Me.Family_fax_hidden = New System.Windows.Forms.CheckBox()
        Me.Family_Mobile = New System.Windows.Forms.TextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Family_email_description = New System.Windows.Forms.TextBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Family_email = New System.Windows.Forms.TextBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Family_fax = New System.Windows.Forms.TextBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Postal_country = New System.Windows.Forms.ComboBox()
        Me.Postal_state = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Postal_suburb = New System.Windows.Forms.ComboBox()
        Me.Postal_postcode = New System.Windows.Forms.TextBox()
        Me.Postal_street2 = New System.Windows.Forms.TextBox()
        Me.Postal_street = New System.Windows.Forms.TextBox()
        Me.Residential_suburb_add = New System.Windows.Forms.Button()
        Me.Residential_country = New System.Windows.Forms.ComboBox()
        Me.Residential_state = New System.Windows.Forms.ComboBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Residential_ref = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Residential_map = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Residential_suburb = New System.Windows.Forms.ComboBox()
        Me.Residential_postcode = New System.Windows.Forms.TextBox()
        Me.Residential_street2 = New System.Windows.Forms.TextBox()
        Me.Residential_street = New System.Windows.Forms.TextBox()
        Me.TabPage13 = New System.Windows.Forms.TabPage()
        Me.Other_contact_Panel = New System.Windows.Forms.Panel()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Other_contacts_label = New System.Windows.Forms.Label()
        Me.btn_other_contact_new = New System.Windows.Forms.Button()
        Me.btn_other_contact_delete = New System.Windows.Forms.Button()
        Me.btn_other_contact_down = New System.Windows.Forms.Button()
        Me.btn_other_contact_up = New System.Windows.Forms.Button()
        Me.Other_Contacts = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage14 = New System.Windows.Forms.TabPage()
        Me.Family_group_panel = New System.Windows.Forms.Panel()
        Me.btn_family_group_members = New System.Windows.Forms.Button()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.btn_family_group_add = New System.Windows.Forms.Button()
        Me.btn_family_group_delete = New System.Windows.Forms.Button()
        Me.btn_family_group_down = New System.Windows.Forms.Button()
        Me.btn_family_group_up = New System.Windows.Forms.Button()
        Me.Available_Family_group = New System.Windows.Forms.ListBox()
        Me.Family_group_list = New System.Windows.Forms.ListBox()
        Me.TabPage15 = New System.Windows.Forms.TabPage()
        Me.Event_date_panel = New System.Windows.Forms.Panel()
        Me.family_event = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.family_event_Filter = New System.Windows.Forms.TextBox()
        Me.event_label = New System.Windows.Forms.Label()
        Me.Btn_Family_event_new = New System.Windows.Forms.Button()
        Me.Btn_Family_event_delete = New System.Windows.Forms.Button()
        Me.Btn_Family_event_down = New System.Windows.Forms.Button()
        Me.Btn_Family_event_up = New System.Windows.Forms.Button()
        Me.TabPage16 = New System.Windows.Forms.TabPage()
        Me.Family_date_Panel = New System.Windows.Forms.Panel()
        Me.btn_family_date_members = New System.Windows.Forms.Button()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.family_date_label = New System.Windows.Forms.Label()
        Me.Family_Date_Filter = New System.Windows.Forms.TextBox()
        Me.Family_date_list = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewCheckBoxColumn2 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Btn_family_date_add = New System.Windows.Forms.Button()
        Me.Btn_family_date_delete = New System.Windows.Forms.Button()
        Me.Available_family_date_list = New System.Windows.Forms.ListBox()
        Me.TabPage17 = New System.Windows.Forms.TabPage()
        Me.Visitation_panel = New System.Windows.Forms.Panel()
        Me.Visit_Decending = New System.Windows.Forms.Button()
        Me.Visit_Ascending = New System.Windows.Forms.Button()
        Me.btn_visit_view = New System.Windows.Forms.Button()
        Me.Visit_Target = New System.Windows.Forms.TextBox()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Post_Visit_Note = New System.Windows.Forms.TextBox()
        Me.Pre_Visit_Note = New System.Windows.Forms.TextBox()
        Me.Visitation_date_Filter = New System.Windows.Forms.TextBox()
        Me.visitation_label = New System.Windows.Forms.Label()
        Me.btn_visitation_new = New System.Windows.Forms.Button()
        Me.btn_visitation_delete = New System.Windows.Forms.Button()
        Me.btn_visitation_down = New System.Windows.Forms.Button()
        Me.btn_visitation_up = New System.Windows.Forms.Button()
        Me.visitation_list = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Comments = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.User_Family_Members = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Family_selection_grid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Family_Members = New System.Windows.Forms.ListBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Description = New System.Windows.Forms.Label()
        Me.StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.ToolStrip_created_date = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStrip_Edit_Date = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatus_Notes = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatus_Portrait = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatus_Library = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Grid_Master_Menu = New System.Windows.Forms.DataGridView()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btn_address = New System.Windows.Forms.Button()
        Me.btn_personal = New System.Windows.Forms.Button()
        Me.btn_home = New System.Windows.Forms.Button()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewCheckBoxColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.Main_Tab.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Portrait_box.SuspendLayout()
        Me.Details_Tab.SuspendLayout()
        Me.Tab_Portrait.SuspendLayout()
        CType(Me.Family_Portrait, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_FileMemo.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Detail_panel.SuspendLayout()
        Me.Financer_cover.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.Status_Panel.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.In_Group_Panel.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.Ministry_Panel.SuspendLayout()
        CType(Me.Active_Image, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Potential_Image, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage6.SuspendLayout()
        Me.Medical_panel.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.Relationship_Panel.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.In_date_panel.SuspendLayout()
        CType(Me.In_date_list, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage9.SuspendLayout()
        Me.Flexi_panel.SuspendLayout()
        CType(Me.Flexi_List, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage10.SuspendLayout()
        Me.Sms_panel.SuspendLayout()
        Me.TabPage11.SuspendLayout()
        Me.Email_panel.SuspendLayout()
        Me.TabPage12.SuspendLayout()
        Me.Address_panel.SuspendLayout()
        Me.TabPage13.SuspendLayout()
        Me.Other_contact_Panel.SuspendLayout()
        CType(Me.Other_Contacts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage14.SuspendLayout()
        Me.Family_group_panel.SuspendLayout()
        Me.TabPage15.SuspendLayout()
        Me.Event_date_panel.SuspendLayout()
        CType(Me.family_event, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage16.SuspendLayout()
        Me.Family_date_Panel.SuspendLayout()
        CType(Me.Family_date_list, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage17.SuspendLayout()
        Me.Visitation_panel.SuspendLayout()
        CType(Me.visitation_list, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.User_Family_Members, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip.SuspendLayout()
        CType(Me.Grid_Master_Menu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tool_Close, Me.ToolStripSeparator5, Me.ToolNew, Me.Tool_Save, Me.Tool_Delete, Me.ToolStripSeparator4, Me.Tool_Previous, Me.Tool_Find, Me.Tool_Next, Me.ToolStripSeparator6, Me.Tool_Notes, Me.Tool_Portrait, Me.Tool_library, Me.ToolStripSeparator7, Me.ToolStripButton1_Visitation, Me.Tool_Sms, Me.Tool_Email, Me.Tool_Map, Me.ToolStripSeparator1, Me.ToolStripDropDownButton_Toolbox, Me.Tool_Help})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1008, 54)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'Tool_Close
        '
        Me.Tool_Close.AutoSize = False
        Me.Tool_Close.Image = CType(resources.GetObject("Tool_Close.Image"), System.Drawing.Image)
        Me.Tool_Close.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tool_Close.Name = "Tool_Close"
        Me.Tool_Close.Size = New System.Drawing.Size(58, 51)
        Me.Tool_Close.Text = "&Close"
        Me.Tool_Close.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 54)
        '
        'ToolNew
        '
        Me.ToolNew.AutoSize = False
        Me.ToolNew.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.New_Add_Record, Me.New_Pre_fill})
        Me.ToolNew.Image = CType(resources.GetObject("ToolNew.Image"), System.Drawing.Image)
        Me.ToolNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolNew.Name = "ToolNew"
        Me.ToolNew.ShowDropDownArrow = False
        Me.ToolNew.Size = New System.Drawing.Size(58, 51)
        Me.ToolNew.Text = "&New"
        Me.ToolNew.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'New_Add_Record
        '
        Me.New_Add_Record.Image = CType(resources.GetObject("New_Add_Record.Image"), System.Drawing.Image)
        Me.New_Add_Record.Name = "New_Add_Record"
        Me.New_Add_Record.Size = New System.Drawing.Size(191, 22)
        Me.New_Add_Record.Text = "New Record"
        '
        'New_Pre_fill
        '
        Me.New_Pre_fill.Image = CType(resources.GetObject("New_Pre_fill.Image"), System.Drawing.Image)
        Me.New_Pre_fill.Name = "New_Pre_fill"
        Me.New_Pre_fill.Size = New System.Drawing.Size(191, 22)
        Me.New_Pre_fill.Text = "New Record via PreFill"
        '
        'Tool_Save
        '
        Me.Tool_Save.AutoSize = False
        Me.Tool_Save.Image = CType(resources.GetObject("Tool_Save.Image"), System.Drawing.Image)
        Me.Tool_Save.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tool_Save.Name = "Tool_Save"
        Me.Tool_Save.Size = New System.Drawing.Size(58, 51)
        Me.Tool_Save.Text = "Sa&ve"
        Me.Tool_Save.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Tool_Delete
        '
        Me.Tool_Delete.AutoSize = False
        Me.Tool_Delete.Image = CType(resources.GetObject("Tool_Delete.Image"), System.Drawing.Image)
        Me.Tool_Delete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tool_Delete.Name = "Tool_Delete"
        Me.Tool_Delete.Size = New System.Drawing.Size(58, 51)
        Me.Tool_Delete.Text = "&Delete"
        Me.Tool_Delete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 54)
        '
        'Tool_Previous
        '
        Me.Tool_Previous.AutoSize = False
        Me.Tool_Previous.Image = CType(resources.GetObject("Tool_Previous.Image"), System.Drawing.Image)
        Me.Tool_Previous.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tool_Previous.Name = "Tool_Previous"
        Me.Tool_Previous.Size = New System.Drawing.Size(58, 51)
        Me.Tool_Previous.Text = "&Previous"
        Me.Tool_Previous.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Tool_Find
        '
        Me.Tool_Find.AutoSize = False
        Me.Tool_Find.Image = CType(resources.GetObject("Tool_Find.Image"), System.Drawing.Image)
        Me.Tool_Find.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tool_Find.Name = "Tool_Find"
        Me.Tool_Find.Size = New System.Drawing.Size(58, 51)
        Me.Tool_Find.Text = "&Find"
        Me.Tool_Find.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Tool_Next
        '
        Me.Tool_Next.AutoSize = False
        Me.Tool_Next.Image = CType(resources.GetObject("Tool_Next.Image"), System.Drawing.Image)
        Me.Tool_Next.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tool_Next.Name = "Tool_Next"
        Me.Tool_Next.Size = New System.Drawing.Size(58, 51)
        Me.Tool_Next.Text = "&Next"
        Me.Tool_Next.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 54)
        '
        'Tool_Notes
        '
        Me.Tool_Notes.AutoSize = False
        Me.Tool_Notes.Image = CType(resources.GetObject("Tool_Notes.Image"), System.Drawing.Image)
        Me.Tool_Notes.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tool_Notes.Name = "Tool_Notes"
        Me.Tool_Notes.Size = New System.Drawing.Size(58, 51)
        Me.Tool_Notes.Text = "No&tes"
        Me.Tool_Notes.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Tool_Portrait
        '
        Me.Tool_Portrait.AutoSize = False
        Me.Tool_Portrait.Image = CType(resources.GetObject("Tool_Portrait.Image"), System.Drawing.Image)
        Me.Tool_Portrait.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tool_Portrait.Name = "Tool_Portrait"
        Me.Tool_Portrait.Size = New System.Drawing.Size(58, 51)
        Me.Tool_Portrait.Text = "Port&rait"
        Me.Tool_Portrait.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Tool_library
        '
        Me.Tool_library.AutoSize = False
        Me.Tool_library.Image = CType(resources.GetObject("Tool_library.Image"), System.Drawing.Image)
        Me.Tool_library.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tool_library.Name = "Tool_library"
        Me.Tool_library.Size = New System.Drawing.Size(58, 51)
        Me.Tool_library.Text = "&Library"
        Me.Tool_library.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripButton1_Visitation
        '
        Me.ToolStripButton1_Visitation.AutoSize = False
        Me.ToolStripButton1_Visitation.Image = CType(resources.GetObject("ToolStripButton1_Visitation.Image"), System.Drawing.Image)
        Me.ToolStripButton1_Visitation.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1_Visitation.Name = "ToolStripButton1_Visitation"
        Me.ToolStripButton1_Visitation.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton1_Visitation.Text = "Visitati&on"
        Me.ToolStripButton1_Visitation.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Tool_Sms
        '
        Me.Tool_Sms.AutoSize = False
        Me.Tool_Sms.Image = CType(resources.GetObject("Tool_Sms.Image"), System.Drawing.Image)
        Me.Tool_Sms.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tool_Sms.Name = "Tool_Sms"
        Me.Tool_Sms.Size = New System.Drawing.Size(58, 51)
        Me.Tool_Sms.Text = "&SMS"
        Me.Tool_Sms.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Tool_Email
        '
        Me.Tool_Email.AutoSize = False
        Me.Tool_Email.Image = CType(resources.GetObject("Tool_Email.Image"), System.Drawing.Image)
        Me.Tool_Email.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tool_Email.Name = "Tool_Email"
        Me.Tool_Email.Size = New System.Drawing.Size(58, 51)
        Me.Tool_Email.Text = "&Email"
        Me.Tool_Email.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Tool_Map
        '
        Me.Tool_Map.AutoSize = False
        Me.Tool_Map.Image = CType(resources.GetObject("Tool_Map.Image"), System.Drawing.Image)
        Me.Tool_Map.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tool_Map.Name = "Tool_Map"
        Me.Tool_Map.Size = New System.Drawing.Size(58, 51)
        Me.Tool_Map.Text = "&Map"
        Me.Tool_Map.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripDropDownButton_Toolbox
        '
        Me.ToolStripDropDownButton_Toolbox.AutoSize = False
        Me.ToolStripDropDownButton_Toolbox.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_Family, Me.ToolStripMenuItem_Groups, Me.ToolStripMenuItem_QuickDate, Me.ToolStripSeparator9, Me.ToolStripMenuItem4, Me.ToolStripSeparator2, Me.ToolStripMenuItem_Scribble, Me.ToolStripSeparator10, Me.ToolStripMenuItem_Manual, Me.ToolStripMenuItem6, Me.ToolStripSeparator12, Me.ToolStripMenuItem_Navigate, Me.ToolStripMenuItem_Exit})
        Me.ToolStripDropDownButton_Toolbox.Image = CType(resources.GetObject("ToolStripDropDownButton_Toolbox.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton_Toolbox.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton_Toolbox.Name = "ToolStripDropDownButton_Toolbox"
        Me.ToolStripDropDownButton_Toolbox.ShowDropDownArrow = False
        Me.ToolStripDropDownButton_Toolbox.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripDropDownButton_Toolbox.Text = "Tool&Box"
        Me.ToolStripDropDownButton_Toolbox.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripMenuItem_Family
        '
        Me.ToolStripMenuItem_Family.Image = CType(resources.GetObject("ToolStripMenuItem_Family.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem_Family.Name = "ToolStripMenuItem_Family"
        Me.ToolStripMenuItem_Family.Size = New System.Drawing.Size(203, 22)
        Me.ToolStripMenuItem_Family.Text = "Family "
        '
        'ToolStripMenuItem_Groups
        '
        Me.ToolStripMenuItem_Groups.Image = CType(resources.GetObject("ToolStripMenuItem_Groups.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem_Groups.Name = "ToolStripMenuItem_Groups"
        Me.ToolStripMenuItem_Groups.Size = New System.Drawing.Size(203, 22)
        Me.ToolStripMenuItem_Groups.Text = "Groups"
        '
        'ToolStripMenuItem_QuickDate
        '
        Me.ToolStripMenuItem_QuickDate.Image = CType(resources.GetObject("ToolStripMenuItem_QuickDate.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem_QuickDate.Name = "ToolStripMenuItem_QuickDate"
        Me.ToolStripMenuItem_QuickDate.Size = New System.Drawing.Size(203, 22)
        Me.ToolStripMenuItem_QuickDate.Text = "Quick Date"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(200, 6)
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Image = CType(resources.GetObject("ToolStripMenuItem4.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(203, 22)
        Me.ToolStripMenuItem4.Text = "Venue Booking Calendar"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(200, 6)
        '
        'ToolStripMenuItem_Scribble
        '
        Me.ToolStripMenuItem_Scribble.Image = CType(resources.GetObject("ToolStripMenuItem_Scribble.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem_Scribble.Name = "ToolStripMenuItem_Scribble"
        Me.ToolStripMenuItem_Scribble.Size = New System.Drawing.Size(203, 22)
        Me.ToolStripMenuItem_Scribble.Text = "Scribble Pad"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(200, 6)
        '
        'ToolStripMenuItem_Manual
        '
        Me.ToolStripMenuItem_Manual.Image = CType(resources.GetObject("ToolStripMenuItem_Manual.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem_Manual.Name = "ToolStripMenuItem_Manual"
        Me.ToolStripMenuItem_Manual.Size = New System.Drawing.Size(203, 22)
        Me.ToolStripMenuItem_Manual.Text = "Manual"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Image = CType(resources.GetObject("ToolStripMenuItem6.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(203, 22)
        Me.ToolStripMenuItem6.Text = "Tutor"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(200, 6)
        '
        'ToolStripMenuItem_Navigate
        '
        Me.ToolStripMenuItem_Navigate.Image = CType(resources.GetObject("ToolStripMenuItem_Navigate.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem_Navigate.Name = "ToolStripMenuItem_Navigate"
        Me.ToolStripMenuItem_Navigate.Size = New System.Drawing.Size(203, 22)
        Me.ToolStripMenuItem_Navigate.Text = "Navigate"
        '
        'ToolStripMenuItem_Exit
        '
        Me.ToolStripMenuItem_Exit.Image = CType(resources.GetObject("ToolStripMenuItem_Exit.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem_Exit.Name = "ToolStripMenuItem_Exit"
        Me.ToolStripMenuItem_Exit.Size = New System.Drawing.Size(203, 22)
        Me.ToolStripMenuItem_Exit.Text = "Exit Pastoral Care"
        '
        'Tool_Help
        '
        Me.Tool_Help.AutoSize = False
        Me.Tool_Help.Image = CType(resources.GetObject("Tool_Help.Image"), System.Drawing.Image)
        Me.Tool_Help.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tool_Help.Name = "Tool_Help"
        Me.Tool_Help.Size = New System.Drawing.Size(58, 51)
        Me.Tool_Help.Text = "&Help"
        Me.Tool_Help.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(136, 89)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 20)
        Me.Label1.TabIndex = 55
        Me.Label1.Text = "Surname"
        '
        'Surname
        '
        Me.Surname.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Surname.Location = New System.Drawing.Point(216, 87)
        Me.Surname.MaxLength = 30
        Me.Surname.Name = "Surname"
        Me.Surname.Size = New System.Drawing.Size(212, 26)
        Me.Surname.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(697, 92)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 16)
        Me.Label2.TabIndex = 57
        Me.Label2.Text = "Phone"
        '
        'Family_Phone
        '
        Me.Family_Phone.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Family_Phone.Location = New System.Drawing.Point(750, 89)
        Me.Family_Phone.MaxLength = 20
        Me.Family_Phone.Name = "Family_Phone"
        Me.Family_Phone.Size = New System.Drawing.Size(171, 22)
        Me.Family_Phone.TabIndex = 2
        '
        'Family_Condition
        '
        Me.Family_Condition.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Family_Condition.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Family_Condition.FormattingEnabled = True
        Me.Family_Condition.Location = New System.Drawing.Point(543, 88)
        Me.Family_Condition.Name = "Family_Condition"
        Me.Family_Condition.Size = New System.Drawing.Size(137, 24)
        Me.Family_Condition.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(434, 91)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(107, 16)
        Me.Label3.TabIndex = 60
        Me.Label3.Text = "Family Condition"
        '
        'Phone_hidden
        '
        Me.Phone_hidden.AutoSize = True
        Me.Phone_hidden.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Phone_hidden.Location = New System.Drawing.Point(927, 91)
        Me.Phone_hidden.Name = "Phone_hidden"
        Me.Phone_hidden.Size = New System.Drawing.Size(71, 20)
        Me.Phone_hidden.TabIndex = 3
        Me.Phone_hidden.Text = "Hidden"
        Me.Phone_hidden.UseVisualStyleBackColor = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.OptionsToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1008, 24)
        Me.MenuStrip1.TabIndex = 63
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(92, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CccToolStripMenuItem, Me.File_Menu_Auto_save, Me.ImportExternalDataToolStripMenuItem})
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        Me.OptionsToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.OptionsToolStripMenuItem.Text = "Options"
        '
        'CccToolStripMenuItem
        '
        Me.CccToolStripMenuItem.Name = "CccToolStripMenuItem"
        Me.CccToolStripMenuItem.Size = New System.Drawing.Size(237, 22)
        Me.CccToolStripMenuItem.Text = "Setup Previous && Next Options"
        '
        'File_Menu_Auto_save
        '
        Me.File_Menu_Auto_save.Name = "File_Menu_Auto_save"
        Me.File_Menu_Auto_save.Size = New System.Drawing.Size(237, 22)
        Me.File_Menu_Auto_save.Text = "Auto Save Family File"
        '
        'ImportExternalDataToolStripMenuItem
        '
        Me.ImportExternalDataToolStripMenuItem.Name = "ImportExternalDataToolStripMenuItem"
        Me.ImportExternalDataToolStripMenuItem.Size = New System.Drawing.Size(237, 22)
        Me.ImportExternalDataToolStripMenuItem.Text = "Import External Data"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem, Me.HelpContentsToolStripMenuItem, Me.HelpIndexToolStripMenuItem, Me.Getting_Started_Menu, Me.FenviVioManualToolStripMenuItem, Me.OnlineTutorToolStripMenuItem, Me.ToolStripSeparator3, Me.AboutFenviVioToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.AboutToolStripMenuItem.Text = "Help Context"
        '
        'HelpContentsToolStripMenuItem
        '
        Me.HelpContentsToolStripMenuItem.Name = "HelpContentsToolStripMenuItem"
        Me.HelpContentsToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.HelpContentsToolStripMenuItem.Text = "Help Contents"
        '
        'HelpIndexToolStripMenuItem
        '
        Me.HelpIndexToolStripMenuItem.Name = "HelpIndexToolStripMenuItem"
        Me.HelpIndexToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.HelpIndexToolStripMenuItem.Text = "Help Index"
        '
        'Getting_Started_Menu
        '
        Me.Getting_Started_Menu.Name = "Getting_Started_Menu"
        Me.Getting_Started_Menu.Size = New System.Drawing.Size(203, 22)
        Me.Getting_Started_Menu.Text = "Getting Started"
        '
        'FenviVioManualToolStripMenuItem
        '
        Me.FenviVioManualToolStripMenuItem.Name = "FenviVioManualToolStripMenuItem"
        Me.FenviVioManualToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.FenviVioManualToolStripMenuItem.Text = "Pastoral Care User Guide"
        '
        'OnlineTutorToolStripMenuItem
        '
        Me.OnlineTutorToolStripMenuItem.Name = "OnlineTutorToolStripMenuItem"
        Me.OnlineTutorToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.OnlineTutorToolStripMenuItem.Text = "OnlineTutor"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(200, 6)
        '
        'AboutFenviVioToolStripMenuItem
        '
        Me.AboutFenviVioToolStripMenuItem.Name = "AboutFenviVioToolStripMenuItem"
        Me.AboutFenviVioToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.AboutFenviVioToolStripMenuItem.Text = "About Pastoral Care..."
        '
        'Main_Tab
        '
        Me.Main_Tab.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Main_Tab.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.Main_Tab.Controls.Add(Me.TabPage1)
        Me.Main_Tab.Controls.Add(Me.TabPage2)
        Me.Main_Tab.Controls.Add(Me.TabPage3)
        Me.Main_Tab.Controls.Add(Me.TabPage4)
        Me.Main_Tab.Controls.Add(Me.TabPage5)
        Me.Main_Tab.Controls.Add(Me.TabPage6)
        Me.Main_Tab.Controls.Add(Me.TabPage7)
        Me.Main_Tab.Controls.Add(Me.TabPage8)
        Me.Main_Tab.Controls.Add(Me.TabPage9)
        Me.Main_Tab.Controls.Add(Me.TabPage10)
        Me.Main_Tab.Controls.Add(Me.TabPage11)
        Me.Main_Tab.Controls.Add(Me.TabPage12)
        Me.Main_Tab.Controls.Add(Me.TabPage13)
        Me.Main_Tab.Controls.Add(Me.TabPage14)
        Me.Main_Tab.Controls.Add(Me.TabPage15)
        Me.Main_Tab.Controls.Add(Me.TabPage16)
        Me.Main_Tab.Controls.Add(Me.TabPage17)
        Me.Main_Tab.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Main_Tab.ItemSize = New System.Drawing.Size(60, 20)
        Me.Main_Tab.Location = New System.Drawing.Point(209, 128)
        Me.Main_Tab.Multiline = True
        Me.Main_Tab.Name = "Main_Tab"
        Me.Main_Tab.SelectedIndex = 0
        Me.Main_Tab.Size = New System.Drawing.Size(799, 572)
        Me.Main_Tab.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.Main_Tab.TabIndex = 66
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Btn_Registry_Link)
        Me.TabPage1.Controls.Add(Me.GroupBox7)
        Me.TabPage1.Controls.Add(Me.Marital_Status)
        Me.TabPage1.Controls.Add(Me.Import_progress)
        Me.TabPage1.Controls.Add(Me.Btn_Transfer)
        Me.TabPage1.Controls.Add(Me.GroupBox5)
        Me.TabPage1.Controls.Add(Me.Btn_Family_move)
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.TabPage1.Controls.Add(Me.Portrait_box)
        Me.TabPage1.Controls.Add(Me.portrait_name_label)
        Me.TabPage1.Controls.Add(Me.Details_Tab)
        Me.TabPage1.Controls.Add(Me.btn_Play_audio_Note)
        Me.TabPage1.Controls.Add(Me.Btn_Family_Edit)
        Me.TabPage1.Controls.Add(Me.Btn_Family_Add)
        Me.TabPage1.Controls.Add(Me.Btn_Family_Audio_Note)
        Me.TabPage1.Controls.Add(Me.Btn_Family_Delete)
        Me.TabPage1.Controls.Add(Me.Btn_Family_down)
        Me.TabPage1.Controls.Add(Me.Btn_Family_up)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.Enter_Name)
        Me.TabPage1.Controls.Add(Me.Child_list)
        Me.TabPage1.Controls.Add(Me.Adult_list)
        Me.TabPage1.Controls.Add(Me.Portrait_listbox)
        Me.TabPage1.Location = New System.Drawing.Point(4, 47)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(791, 521)
        Me.TabPage1.TabIndex = 16
        Me.TabPage1.Text = "Family"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Btn_Registry_Link
        '
        Me.Btn_Registry_Link.Enabled = False
        Me.Btn_Registry_Link.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Registry_Link.Image = CType(resources.GetObject("Btn_Registry_Link.Image"), System.Drawing.Image)
        Me.Btn_Registry_Link.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Registry_Link.Location = New System.Drawing.Point(88, 452)
        Me.Btn_Registry_Link.Name = "Btn_Registry_Link"
        Me.Btn_Registry_Link.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Registry_Link.TabIndex = 168
        Me.Btn_Registry_Link.Text = "Registry" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Link"
        Me.Btn_Registry_Link.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Registry_Link.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Location = New System.Drawing.Point(5, 431)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(283, 3)
        Me.GroupBox7.TabIndex = 167
        Me.GroupBox7.TabStop = False
        '
        'Marital_Status
        '
        Me.Marital_Status.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Marital_Status.Image = CType(resources.GetObject("Marital_Status.Image"), System.Drawing.Image)
        Me.Marital_Status.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Marital_Status.Location = New System.Drawing.Point(26, 325)
        Me.Marital_Status.Margin = New System.Windows.Forms.Padding(4)
        Me.Marital_Status.Name = "Marital_Status"
        Me.Marital_Status.Size = New System.Drawing.Size(115, 43)
        Me.Marital_Status.TabIndex = 13
        Me.Marital_Status.Text = "Marital" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Status"
        Me.Marital_Status.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Marital_Status.UseVisualStyleBackColor = True
        '
        'Import_progress
        '
        Me.Import_progress.Location = New System.Drawing.Point(4, 3)
        Me.Import_progress.Name = "Import_progress"
        Me.Import_progress.Size = New System.Drawing.Size(285, 13)
        Me.Import_progress.TabIndex = 166
        Me.Import_progress.Visible = False
        '
        'Btn_Transfer
        '
        Me.Btn_Transfer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Transfer.Image = CType(resources.GetObject("Btn_Transfer.Image"), System.Drawing.Image)
        Me.Btn_Transfer.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Transfer.Location = New System.Drawing.Point(149, 325)
        Me.Btn_Transfer.Margin = New System.Windows.Forms.Padding(4)
        Me.Btn_Transfer.Name = "Btn_Transfer"
        Me.Btn_Transfer.Size = New System.Drawing.Size(115, 43)
        Me.Btn_Transfer.TabIndex = 14
        Me.Btn_Transfer.Text = "Transfer"
        Me.Btn_Transfer.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Transfer.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Location = New System.Drawing.Point(5, 308)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(283, 3)
        Me.GroupBox5.TabIndex = 163
        Me.GroupBox5.TabStop = False
        '
        'Btn_Family_move
        '
        Me.Btn_Family_move.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Family_move.Image = CType(resources.GetObject("Btn_Family_move.Image"), System.Drawing.Image)
        Me.Btn_Family_move.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Family_move.Location = New System.Drawing.Point(213, 262)
        Me.Btn_Family_move.Margin = New System.Windows.Forms.Padding(4)
        Me.Btn_Family_move.Name = "Btn_Family_move"
        Me.Btn_Family_move.Size = New System.Drawing.Size(76, 34)
        Me.Btn_Family_move.TabIndex = 12
        Me.Btn_Family_move.Text = "Move"
        Me.Btn_Family_move.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Family_move.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.File_created)
        Me.Panel1.Controls.Add(Me.File_Last_edit)
        Me.Panel1.Controls.Add(Me.Label46)
        Me.Panel1.Controls.Add(Me.Label45)
        Me.Panel1.Location = New System.Drawing.Point(580, 435)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(215, 72)
        Me.Panel1.TabIndex = 160
        '
        'File_created
        '
        Me.File_created.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.File_created.Location = New System.Drawing.Point(91, 5)
        Me.File_created.MaxLength = 10
        Me.File_created.Name = "File_created"
        Me.File_created.Size = New System.Drawing.Size(109, 22)
        Me.File_created.TabIndex = 19
        '
        'File_Last_edit
        '
        Me.File_Last_edit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.File_Last_edit.Location = New System.Drawing.Point(91, 33)
        Me.File_Last_edit.MaxLength = 10
        Me.File_Last_edit.Name = "File_Last_edit"
        Me.File_Last_edit.Size = New System.Drawing.Size(109, 22)
        Me.File_Last_edit.TabIndex = 20
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(7, 8)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(81, 16)
        Me.Label46.TabIndex = 149
        Me.Label46.Text = "File Created"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(4, 36)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(84, 16)
        Me.Label45.TabIndex = 148
        Me.Label45.Text = "File Last Edit"
        '
        'Portrait_box
        '
        Me.Portrait_box.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Portrait_box.Controls.Add(Me.Portrait_down)
        Me.Portrait_box.Controls.Add(Me.Portrait_up)
        Me.Portrait_box.Location = New System.Drawing.Point(285, 434)
        Me.Portrait_box.Name = "Portrait_box"
        Me.Portrait_box.Size = New System.Drawing.Size(189, 38)
        Me.Portrait_box.TabIndex = 159
        '
        'Portrait_down
        '
        Me.Portrait_down.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Portrait_down.Image = CType(resources.GetObject("Portrait_down.Image"), System.Drawing.Image)
        Me.Portrait_down.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Portrait_down.Location = New System.Drawing.Point(98, 2)
        Me.Portrait_down.Margin = New System.Windows.Forms.Padding(4)
        Me.Portrait_down.Name = "Portrait_down"
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
    End Sub
End Class
