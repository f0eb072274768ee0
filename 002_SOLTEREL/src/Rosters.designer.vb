Partial Class Rosters
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Rosters))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton_Close = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Load = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripDropDownButton_participants = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripMenuItem_Add_Participants = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditDutiesToolStripMenuItem_Edit_Duty = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_Add_Teams = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem_Set_Absences = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_Set_Associations = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.CopyDutiesToolStripMenuItem_Copy_Duties = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.DutyPropertiesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripDropDownButton_Roster = New System.Windows.Forms.ToolStripDropDownButton()
        Me.BuildRosterDatesToolStripMenuItem_Build_Dates = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_Auto_Build = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_View = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem13_Rules = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripDropDownButton1_Contact = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripMenuItem_Send_SMS = New System.Windows.Forms.ToolStripMenuItem()
        Me.EmailToRequestRosterAvailabilityToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_Send_Email = New System.Windows.Forms.ToolStripMenuItem()
        Me.EmailPersonalRosterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripMenuItem1_Clear_Single_Absence = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2_Remove_Dates = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3_Clear_Roster_Duties = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_history = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_process = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_Filters = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_format = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripDropDownButton_Toolbox = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripMenuItem_Family = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_Groups = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_QuickDate = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem_Scribble = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem_Manual = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem_Navigate = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_Exit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripButton_Help = New System.Windows.Forms.ToolStripButton()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpContentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpIndexToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Getting_Started_Menu = New System.Windows.Forms.ToolStripMenuItem()
        Me.FenviVioManualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.AboutFenviVioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Item_list = New System.Windows.Forms.ListBox()
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.setup_panel = New System.Windows.Forms.Panel()
        Me.duty_label = New System.Windows.Forms.Label()
        Me.individual_surnames = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Date_Order2 = New System.Windows.Forms.RadioButton()
        Me.Date_Order1 = New System.Windows.Forms.RadioButton()
        Me.btn_Date_Analysis = New System.Windows.Forms.Button()
        Me.btn_add_team = New System.Windows.Forms.Button()
        Me.btn_remove_team = New System.Windows.Forms.Button()
        Me.btn_add_people = New System.Windows.Forms.Button()
        Me.btn_remove_people = New System.Windows.Forms.Button()
        Me.auto_analysis = New System.Windows.Forms.CheckBox()
        Me.Btn_Date_Notes = New System.Windows.Forms.Button()
        Me.btn_stats = New System.Windows.Forms.Button()
        Me.btn_Comment = New System.Windows.Forms.Button()
        Me.selected_Teams = New System.Windows.Forms.ListBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.available_teams = New System.Windows.Forms.ListBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.selected_people = New System.Windows.Forms.ListBox()
        Me.available_people = New System.Windows.Forms.ListBox()
        Me.Select_duty = New System.Windows.Forms.ListBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Select_date = New System.Windows.Forms.ListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Project = New System.Windows.Forms.ComboBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Preview_cover = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Report_tree = New System.Windows.Forms.TreeView()
        Me.Preview_Report = New System.Windows.Forms.PictureBox()
        Me.Preview_Background = New System.Windows.Forms.PictureBox()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Edit_Comments = New System.Windows.Forms.Button()
        Me.ToolStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.setup_panel.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Preview_cover.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Preview_Report, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Preview_Background, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton_Close, Me.ToolStripSeparator5, Me.ToolStripLabel1, Me.ToolStripSeparator2, Me.ToolStripButton_Load, Me.ToolStripSeparator14, Me.ToolStripDropDownButton_participants, Me.ToolStripDropDownButton_Roster, Me.ToolStripDropDownButton1_Contact, Me.ToolStripDropDownButton1, Me.ToolStripSeparator11, Me.ToolStripButton_history, Me.ToolStripSeparator3, Me.ToolStripButton_process, Me.ToolStripButton_Filters, Me.ToolStripButton_format, Me.ToolStripSeparator1, Me.ToolStripDropDownButton_Toolbox, Me.ToolStripButton_Help})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1008, 54)
        Me.ToolStrip1.TabIndex = 55
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton_Close
        '
        Me.ToolStripButton_Close.AutoSize = False
        Me.ToolStripButton_Close.Image = CType(resources.GetObject("ToolStripButton_Close.Image"), System.Drawing.Image)
        Me.ToolStripButton_Close.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Close.Name = "ToolStripButton_Close"
        Me.ToolStripButton_Close.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Close.Text = "&Close"
        Me.ToolStripButton_Close.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.AutoSize = False
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(182, 51)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripButton_Load
        '
        Me.ToolStripButton_Load.AutoSize = False
        Me.ToolStripButton_Load.Image = CType(resources.GetObject("ToolStripButton_Load.Image"), System.Drawing.Image)
        Me.ToolStripButton_Load.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Load.Name = "ToolStripButton_Load"
        Me.ToolStripButton_Load.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Load.Text = "&Load"
        Me.ToolStripButton_Load.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripDropDownButton_participants
        '
        Me.ToolStripDropDownButton_participants.AutoSize = False
        Me.ToolStripDropDownButton_participants.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_Add_Participants, Me.EditDutiesToolStripMenuItem_Edit_Duty, Me.ToolStripMenuItem_Add_Teams, Me.ToolStripSeparator4, Me.ToolStripMenuItem_Set_Absences, Me.ToolStripMenuItem_Set_Associations, Me.ToolStripSeparator8, Me.CopyDutiesToolStripMenuItem_Copy_Duties, Me.ToolStripSeparator15, Me.DutyPropertiesToolStripMenuItem})
        Me.ToolStripDropDownButton_participants.Image = CType(resources.GetObject("ToolStripDropDownButton_participants.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton_participants.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton_participants.Name = "ToolStripDropDownButton_participants"
        Me.ToolStripDropDownButton_participants.ShowDropDownArrow = False
        Me.ToolStripDropDownButton_participants.Size = New System.Drawing.Size(65, 51)
        Me.ToolStripDropDownButton_participants.Text = "&Participants"
        Me.ToolStripDropDownButton_participants.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripMenuItem_Add_Participants
        '
        Me.ToolStripMenuItem_Add_Participants.Image = CType(resources.GetObject("ToolStripMenuItem_Add_Participants.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem_Add_Participants.Name = "ToolStripMenuItem_Add_Participants"
        Me.ToolStripMenuItem_Add_Participants.Size = New System.Drawing.Size(239, 22)
        Me.ToolStripMenuItem_Add_Participants.Text = "Add People to Duties Method 1"
        '
        'EditDutiesToolStripMenuItem_Edit_Duty
        '
        Me.EditDutiesToolStripMenuItem_Edit_Duty.Image = CType(resources.GetObject("EditDutiesToolStripMenuItem_Edit_Duty.Image"), System.Drawing.Image)
        Me.EditDutiesToolStripMenuItem_Edit_Duty.Name = "EditDutiesToolStripMenuItem_Edit_Duty"
        Me.EditDutiesToolStripMenuItem_Edit_Duty.Size = New System.Drawing.Size(239, 22)
        Me.EditDutiesToolStripMenuItem_Edit_Duty.Text = "Add People to Duties Method 2"
        '
        'ToolStripMenuItem_Add_Teams
        '
        Me.ToolStripMenuItem_Add_Teams.Image = CType(resources.GetObject("ToolStripMenuItem_Add_Teams.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem_Add_Teams.Name = "ToolStripMenuItem_Add_Teams"
        Me.ToolStripMenuItem_Add_Teams.Size = New System.Drawing.Size(239, 22)
        Me.ToolStripMenuItem_Add_Teams.Text = "Add Teams to Duties"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(236, 6)
        '
        'ToolStripMenuItem_Set_Absences
        '
        Me.ToolStripMenuItem_Set_Absences.Image = CType(resources.GetObject("ToolStripMenuItem_Set_Absences.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem_Set_Absences.Name = "ToolStripMenuItem_Set_Absences"
        Me.ToolStripMenuItem_Set_Absences.Size = New System.Drawing.Size(239, 22)
        Me.ToolStripMenuItem_Set_Absences.Text = "Set Absences"
        '
        'ToolStripMenuItem_Set_Associations
        '
        Me.ToolStripMenuItem_Set_Associations.Image = CType(resources.GetObject("ToolStripMenuItem_Set_Associations.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem_Set_Associations.Name = "ToolStripMenuItem_Set_Associations"
        Me.ToolStripMenuItem_Set_Associations.Size = New System.Drawing.Size(239, 22)
        Me.ToolStripMenuItem_Set_Associations.Text = "Set  Associations"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(236, 6)
        '
        'CopyDutiesToolStripMenuItem_Copy_Duties
        '
        Me.CopyDutiesToolStripMenuItem_Copy_Duties.Image = CType(resources.GetObject("CopyDutiesToolStripMenuItem_Copy_Duties.Image"), System.Drawing.Image)
        Me.CopyDutiesToolStripMenuItem_Copy_Duties.Name = "CopyDutiesToolStripMenuItem_Copy_Duties"
        Me.CopyDutiesToolStripMenuItem_Copy_Duties.Size = New System.Drawing.Size(239, 22)
        Me.CopyDutiesToolStripMenuItem_Copy_Duties.Text = "Copy Duties"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(236, 6)
        '
        'DutyPropertiesToolStripMenuItem
        '
        Me.DutyPropertiesToolStripMenuItem.Image = CType(resources.GetObject("DutyPropertiesToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DutyPropertiesToolStripMenuItem.Name = "DutyPropertiesToolStripMenuItem"
        Me.DutyPropertiesToolStripMenuItem.Size = New System.Drawing.Size(239, 22)
        Me.DutyPropertiesToolStripMenuItem.Text = "Duty Properties"
        '
        'ToolStripDropDownButton_Roster
        '
        Me.ToolStripDropDownButton_Roster.AutoSize = False
        Me.ToolStripDropDownButton_Roster.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BuildRosterDatesToolStripMenuItem_Build_Dates, Me.ToolStripMenuItem_Auto_Build, Me.ToolStripMenuItem_View, Me.ToolStripSeparator6, Me.ToolStripMenuItem13_Rules})
        Me.ToolStripDropDownButton_Roster.Image = CType(resources.GetObject("ToolStripDropDownButton_Roster.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton_Roster.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton_Roster.Name = "ToolStripDropDownButton_Roster"
        Me.ToolStripDropDownButton_Roster.ShowDropDownArrow = False
        Me.ToolStripDropDownButton_Roster.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripDropDownButton_Roster.Text = "&Roster"
        Me.ToolStripDropDownButton_Roster.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'BuildRosterDatesToolStripMenuItem_Build_Dates
        '
        Me.BuildRosterDatesToolStripMenuItem_Build_Dates.Image = CType(resources.GetObject("BuildRosterDatesToolStripMenuItem_Build_Dates.Image"), System.Drawing.Image)
        Me.BuildRosterDatesToolStripMenuItem_Build_Dates.Name = "BuildRosterDatesToolStripMenuItem_Build_Dates"
        Me.BuildRosterDatesToolStripMenuItem_Build_Dates.Size = New System.Drawing.Size(222, 22)
        Me.BuildRosterDatesToolStripMenuItem_Build_Dates.Text = "Build Dates"
        '
        'ToolStripMenuItem_Auto_Build
        '
        Me.ToolStripMenuItem_Auto_Build.Image = CType(resources.GetObject("ToolStripMenuItem_Auto_Build.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem_Auto_Build.Name = "ToolStripMenuItem_Auto_Build"
        Me.ToolStripMenuItem_Auto_Build.Size = New System.Drawing.Size(222, 22)
        Me.ToolStripMenuItem_Auto_Build.Text = "Auto Build Duty Attendance"
        '
        'ToolStripMenuItem_View
        '
        Me.ToolStripMenuItem_View.Image = CType(resources.GetObject("ToolStripMenuItem_View.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem_View.Name = "ToolStripMenuItem_View"
        Me.ToolStripMenuItem_View.Size = New System.Drawing.Size(222, 22)
        Me.ToolStripMenuItem_View.Text = "View / Edit"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(219, 6)
        '
        'ToolStripMenuItem13_Rules
        '
        Me.ToolStripMenuItem13_Rules.Image = CType(resources.GetObject("ToolStripMenuItem13_Rules.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem13_Rules.Name = "ToolStripMenuItem13_Rules"
        Me.ToolStripMenuItem13_Rules.Size = New System.Drawing.Size(222, 22)
        Me.ToolStripMenuItem13_Rules.Text = "Rules"
        '
        'ToolStripDropDownButton1_Contact
        '
        Me.ToolStripDropDownButton1_Contact.AutoSize = False
        Me.ToolStripDropDownButton1_Contact.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_Send_SMS, Me.EmailToRequestRosterAvailabilityToolStripMenuItem, Me.ToolStripMenuItem_Send_Email, Me.EmailPersonalRosterToolStripMenuItem})
        Me.ToolStripDropDownButton1_Contact.Image = CType(resources.GetObject("ToolStripDropDownButton1_Contact.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton1_Contact.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton1_Contact.Name = "ToolStripDropDownButton1_Contact"
        Me.ToolStripDropDownButton1_Contact.ShowDropDownArrow = False
        Me.ToolStripDropDownButton1_Contact.Size = New System.Drawing.Size(62, 51)
        Me.ToolStripDropDownButton1_Contact.Text = "&SMS/Email"
        Me.ToolStripDropDownButton1_Contact.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolStripDropDownButton1_Contact.ToolTipText = "SMS/Email"
        '
        'ToolStripMenuItem_Send_SMS
        '
        Me.ToolStripMenuItem_Send_SMS.Image = CType(resources.GetObject("ToolStripMenuItem_Send_SMS.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem_Send_SMS.Name = "ToolStripMenuItem_Send_SMS"
        Me.ToolStripMenuItem_Send_SMS.Size = New System.Drawing.Size(249, 22)
        Me.ToolStripMenuItem_Send_SMS.Text = "SMS - Roster Reminder"
        '
        'EmailToRequestRosterAvailabilityToolStripMenuItem
        '
        Me.EmailToRequestRosterAvailabilityToolStripMenuItem.Image = CType(resources.GetObject("EmailToRequestRosterAvailabilityToolStripMenuItem.Image"), System.Drawing.Image)
        Me.EmailToRequestRosterAvailabilityToolStripMenuItem.Name = "EmailToRequestRosterAvailabilityToolStripMenuItem"
        Me.EmailToRequestRosterAvailabilityToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.EmailToRequestRosterAvailabilityToolStripMenuItem.Text = "Email - Contact Duty Participants"
        '
        'ToolStripMenuItem_Send_Email
        '
        Me.ToolStripMenuItem_Send_Email.Image = CType(resources.GetObject("ToolStripMenuItem_Send_Email.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem_Send_Email.Name = "ToolStripMenuItem_Send_Email"
        Me.ToolStripMenuItem_Send_Email.Size = New System.Drawing.Size(249, 22)
        Me.ToolStripMenuItem_Send_Email.Text = "Email - Roster Reminder"
        '
        'EmailPersonalRosterToolStripMenuItem
        '
        Me.EmailPersonalRosterToolStripMenuItem.Image = CType(resources.GetObject("EmailPersonalRosterToolStripMenuItem.Image"), System.Drawing.Image)
        Me.EmailPersonalRosterToolStripMenuItem.Name = "EmailPersonalRosterToolStripMenuItem"
        Me.EmailPersonalRosterToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.EmailPersonalRosterToolStripMenuItem.Text = "Email - Create && Send Roster"
        '
        'ToolStripDropDownButton1
        '
        Me.ToolStripDropDownButton1.AutoSize = False
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1_Clear_Single_Absence, Me.ToolStripMenuItem2_Remove_Dates, Me.ToolStripMenuItem3_Clear_Roster_Duties})
        Me.ToolStripDropDownButton1.Image = CType(resources.GetObject("ToolStripDropDownButton1.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.ShowDropDownArrow = False
        Me.ToolStripDropDownButton1.Size = New System.Drawing.Size(62, 51)
        Me.ToolStripDropDownButton1.Text = "&Clearance"
        Me.ToolStripDropDownButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolStripDropDownButton1.ToolTipText = "Clearance"
        '
        'ToolStripMenuItem1_Clear_Single_Absence
        '
        Me.ToolStripMenuItem1_Clear_Single_Absence.Image = CType(resources.GetObject("ToolStripMenuItem1_Clear_Single_Absence.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem1_Clear_Single_Absence.Name = "ToolStripMenuItem1_Clear_Single_Absence"
        Me.ToolStripMenuItem1_Clear_Single_Absence.Size = New System.Drawing.Size(229, 22)
        Me.ToolStripMenuItem1_Clear_Single_Absence.Text = "Clear Fixed Absences"
        '
        'ToolStripMenuItem2_Remove_Dates
        '
        Me.ToolStripMenuItem2_Remove_Dates.Image = CType(resources.GetObject("ToolStripMenuItem2_Remove_Dates.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem2_Remove_Dates.Name = "ToolStripMenuItem2_Remove_Dates"
        Me.ToolStripMenuItem2_Remove_Dates.Size = New System.Drawing.Size(229, 22)
        Me.ToolStripMenuItem2_Remove_Dates.Text = "Remove Roster Dates"
        '
        'ToolStripMenuItem3_Clear_Roster_Duties
        '
        Me.ToolStripMenuItem3_Clear_Roster_Duties.Image = CType(resources.GetObject("ToolStripMenuItem3_Clear_Roster_Duties.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem3_Clear_Roster_Duties.Name = "ToolStripMenuItem3_Clear_Roster_Duties"
        Me.ToolStripMenuItem3_Clear_Roster_Duties.Size = New System.Drawing.Size(229, 22)
        Me.ToolStripMenuItem3_Clear_Roster_Duties.Text = "Clear Roster Duties of People "
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripButton_history
        '
        Me.ToolStripButton_history.AutoSize = False
        Me.ToolStripButton_history.Image = CType(resources.GetObject("ToolStripButton_history.Image"), System.Drawing.Image)
        Me.ToolStripButton_history.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_history.Name = "ToolStripButton_history"
        Me.ToolStripButton_history.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_history.Text = "&History"
        Me.ToolStripButton_history.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripButton_process
        '
        Me.ToolStripButton_process.AutoSize = False
        Me.ToolStripButton_process.Enabled = False
        Me.ToolStripButton_process.Image = CType(resources.GetObject("ToolStripButton_process.Image"), System.Drawing.Image)
        Me.ToolStripButton_process.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_process.Name = "ToolStripButton_process"
        Me.ToolStripButton_process.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_process.Text = "&Process"
        Me.ToolStripButton_process.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton_Filters
        '
        Me.ToolStripButton_Filters.AutoSize = False
        Me.ToolStripButton_Filters.Enabled = False
        Me.ToolStripButton_Filters.Image = CType(resources.GetObject("ToolStripButton_Filters.Image"), System.Drawing.Image)
        Me.ToolStripButton_Filters.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Filters.Name = "ToolStripButton_Filters"
        Me.ToolStripButton_Filters.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Filters.Text = "&Filters"
        Me.ToolStripButton_Filters.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton_format
        '
        Me.ToolStripButton_format.AutoSize = False
        Me.ToolStripButton_format.Enabled = False
        Me.ToolStripButton_format.Image = CType(resources.GetObject("ToolStripButton_format.Image"), System.Drawing.Image)
        Me.ToolStripButton_format.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_format.Name = "ToolStripButton_format"
        Me.ToolStripButton_format.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_format.Text = "For&mat"
        Me.ToolStripButton_format.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripDropDownButton_Toolbox
        '
        Me.ToolStripDropDownButton_Toolbox.AutoSize = False
        Me.ToolStripDropDownButton_Toolbox.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_Family, Me.ToolStripMenuItem_Groups, Me.ToolStripMenuItem_QuickDate, Me.ToolStripSeparator9, Me.ToolStripMenuItem4, Me.ToolStripSeparator7, Me.ToolStripMenuItem_Scribble, Me.ToolStripSeparator10, Me.ToolStripMenuItem_Manual, Me.ToolStripMenuItem6, Me.ToolStripSeparator12, Me.ToolStripMenuItem_Navigate, Me.ToolStripMenuItem_Exit})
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
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(200, 6)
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
        'ToolStripButton_Help
        '
        Me.ToolStripButton_Help.AutoSize = False
        Me.ToolStripButton_Help.Image = CType(resources.GetObject("ToolStripButton_Help.Image"), System.Drawing.Image)
        Me.ToolStripButton_Help.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Help.Name = "ToolStripButton_Help"
        Me.ToolStripButton_Help.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Help.Text = "&Help"
        Me.ToolStripButton_Help.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1008, 24)
        Me.MenuStrip1.TabIndex = 58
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
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem, Me.HelpContentsToolStripMenuItem, Me.HelpIndexToolStripMenuItem, Me.Getting_Started_Menu, Me.FenviVioManualToolStripMenuItem, Me.ToolStripSeparator13, Me.AboutFenviVioToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.AboutToolStripMenuItem.Text = "Help Context"
        '
        'HelpContentsToolStripMenuItem
        '
        Me.HelpContentsToolStripMenuItem.Name = "HelpContentsToolStripMenuItem"
        Me.HelpContentsToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.HelpContentsToolStripMenuItem.Text = "Help Contents"
        '
        'HelpIndexToolStripMenuItem
        '
        Me.HelpIndexToolStripMenuItem.Name = "HelpIndexToolStripMenuItem"
        Me.HelpIndexToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.HelpIndexToolStripMenuItem.Text = "Help Index"
        '
        'Getting_Started_Menu
        '
        Me.Getting_Started_Menu.Name = "Getting_Started_Menu"
        Me.Getting_Started_Menu.Size = New System.Drawing.Size(188, 22)
        Me.Getting_Started_Menu.Text = "Getting Started"
        '
        'FenviVioManualToolStripMenuItem
        '
        Me.FenviVioManualToolStripMenuItem.Name = "FenviVioManualToolStripMenuItem"
        Me.FenviVioManualToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.FenviVioManualToolStripMenuItem.Text = "Pastoral Care Guide"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(185, 6)
        '
        'AboutFenviVioToolStripMenuItem
        '
        Me.AboutFenviVioToolStripMenuItem.Name = "AboutFenviVioToolStripMenuItem"
        Me.AboutFenviVioToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.AboutFenviVioToolStripMenuItem.Text = "About Pastoral Care..."
        '
        'Item_list
        '
        Me.Item_list.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Item_list.FormattingEnabled = True
        Me.Item_list.ItemHeight = 15
        Me.Item_list.Location = New System.Drawing.Point(74, 35)
        Me.Item_list.Name = "Item_list"
        Me.Item_list.Size = New System.Drawing.Size(181, 34)
        Me.Item_list.TabIndex = 60
        '
        'TabControl
        '
        Me.TabControl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.TabControl.Controls.Add(Me.TabPage1)
        Me.TabControl.Controls.Add(Me.TabPage2)
        Me.TabControl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl.ItemSize = New System.Drawing.Size(60, 20)
        Me.TabControl.Location = New System.Drawing.Point(0, 87)
        Me.TabControl.Multiline = True
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(1008, 635)
        Me.TabControl.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl.TabIndex = 63
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.setup_panel)
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(1000, 607)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Add/Edit"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'setup_panel
        '
        Me.setup_panel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.setup_panel.Controls.Add(Me.duty_label)
        Me.setup_panel.Controls.Add(Me.individual_surnames)
        Me.setup_panel.Controls.Add(Me.Panel1)
        Me.setup_panel.Controls.Add(Me.Label1)
        Me.setup_panel.Controls.Add(Me.Project)
        Me.setup_panel.Location = New System.Drawing.Point(0, 0)
        Me.setup_panel.Name = "setup_panel"
        Me.setup_panel.Size = New System.Drawing.Size(1000, 607)
        Me.setup_panel.TabIndex = 2
        '
        'duty_label
        '
        Me.duty_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.duty_label.Location = New System.Drawing.Point(599, 9)
        Me.duty_label.Name = "duty_label"
        Me.duty_label.Size = New System.Drawing.Size(387, 20)
        Me.duty_label.TabIndex = 75
        Me.duty_label.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'individual_surnames
        '
        Me.individual_surnames.AutoSize = True
        Me.individual_surnames.Checked = True
        Me.individual_surnames.CheckState = System.Windows.Forms.CheckState.Checked
        Me.individual_surnames.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.individual_surnames.Location = New System.Drawing.Point(382, 9)
        Me.individual_surnames.Name = "individual_surnames"
        Me.individual_surnames.Size = New System.Drawing.Size(194, 20)
        Me.individual_surnames.TabIndex = 74
        Me.individual_surnames.Text = "Enable Individual Surnames"
        Me.individual_surnames.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.Edit_Comments)
        Me.Panel1.Controls.Add(Me.Date_Order2)
        Me.Panel1.Controls.Add(Me.Date_Order1)
        Me.Panel1.Controls.Add(Me.btn_Date_Analysis)
        Me.Panel1.Controls.Add(Me.btn_add_team)
        Me.Panel1.Controls.Add(Me.btn_remove_team)
        Me.Panel1.Controls.Add(Me.btn_add_people)
        Me.Panel1.Controls.Add(Me.btn_remove_people)
        Me.Panel1.Controls.Add(Me.auto_analysis)
        Me.Panel1.Controls.Add(Me.Btn_Date_Notes)
        Me.Panel1.Controls.Add(Me.btn_stats)
        Me.Panel1.Controls.Add(Me.btn_Comment)
        Me.Panel1.Controls.Add(Me.selected_Teams)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.available_teams)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.selected_people)
        Me.Panel1.Controls.Add(Me.available_people)
        Me.Panel1.Controls.Add(Me.Select_duty)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Select_date)
        Me.Panel1.Enabled = False
        Me.Panel1.Location = New System.Drawing.Point(3, 32)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(997, 573)
        Me.Panel1.TabIndex = 73
        '
        'Date_Order2
        '
        Me.Date_Order2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Date_Order2.Appearance = System.Windows.Forms.Appearance.Button
        Me.Date_Order2.Image = CType(resources.GetObject("Date_Order2.Image"), System.Drawing.Image)
        Me.Date_Order2.Location = New System.Drawing.Point(68, 389)
        Me.Date_Order2.Name = "Date_Order2"
        Me.Date_Order2.Size = New System.Drawing.Size(30, 35)
        Me.Date_Order2.TabIndex = 81
        Me.Date_Order2.UseVisualStyleBackColor = True
        '
        'Date_Order1
        '
        Me.Date_Order1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Date_Order1.Appearance = System.Windows.Forms.Appearance.Button
        Me.Date_Order1.Checked = True
        Me.Date_Order1.Image = CType(resources.GetObject("Date_Order1.Image"), System.Drawing.Image)
        Me.Date_Order1.Location = New System.Drawing.Point(32, 389)
        Me.Date_Order1.Name = "Date_Order1"
        Me.Date_Order1.Size = New System.Drawing.Size(30, 35)
        Me.Date_Order1.TabIndex = 80
        Me.Date_Order1.TabStop = True
        Me.Date_Order1.UseVisualStyleBackColor = True
        '
        'btn_Date_Analysis
        '
        Me.btn_Date_Analysis.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_Date_Analysis.Enabled = False
        Me.btn_Date_Analysis.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Date_Analysis.Image = CType(resources.GetObject("btn_Date_Analysis.Image"), System.Drawing.Image)
        Me.btn_Date_Analysis.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Date_Analysis.Location = New System.Drawing.Point(10, 432)
        Me.btn_Date_Analysis.Name = "btn_Date_Analysis"
        Me.btn_Date_Analysis.Size = New System.Drawing.Size(110, 43)
        Me.btn_Date_Analysis.TabIndex = 79
        Me.btn_Date_Analysis.Text = "&Date" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Analysis"
        Me.btn_Date_Analysis.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Date_Analysis.UseVisualStyleBackColor = True
        '
        'btn_add_team
        '
        Me.btn_add_team.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_add_team.Enabled = False
        Me.btn_add_team.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_add_team.Image = CType(resources.GetObject("btn_add_team.Image"), System.Drawing.Image)
        Me.btn_add_team.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_add_team.Location = New System.Drawing.Point(628, 422)
        Me.btn_add_team.Name = "btn_add_team"
        Me.btn_add_team.Size = New System.Drawing.Size(110, 43)
        Me.btn_add_team.TabIndex = 12
        Me.btn_add_team.Text = "Add"
        Me.btn_add_team.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_add_team.UseVisualStyleBackColor = True
        '
        'btn_remove_team
        '
        Me.btn_remove_team.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_remove_team.Enabled = False
        Me.btn_remove_team.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_remove_team.Image = CType(resources.GetObject("btn_remove_team.Image"), System.Drawing.Image)
        Me.btn_remove_team.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_remove_team.Location = New System.Drawing.Point(628, 471)
        Me.btn_remove_team.Name = "btn_remove_team"
        Me.btn_remove_team.Size = New System.Drawing.Size(110, 43)
        Me.btn_remove_team.TabIndex = 13
        Me.btn_remove_team.Text = "Remove"
        Me.btn_remove_team.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_remove_team.UseVisualStyleBackColor = True
        '
        'btn_add_people
        '
        Me.btn_add_people.Enabled = False
        Me.btn_add_people.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_add_people.Image = CType(resources.GetObject("btn_add_people.Image"), System.Drawing.Image)
        Me.btn_add_people.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_add_people.Location = New System.Drawing.Point(628, 29)
        Me.btn_add_people.Name = "btn_add_people"
        Me.btn_add_people.Size = New System.Drawing.Size(110, 43)
        Me.btn_add_people.TabIndex = 5
        Me.btn_add_people.Text = "Add"
        Me.btn_add_people.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_add_people.UseVisualStyleBackColor = True
        '
        'btn_remove_people
        '
        Me.btn_remove_people.Enabled = False
        Me.btn_remove_people.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_remove_people.Image = CType(resources.GetObject("btn_remove_people.Image"), System.Drawing.Image)
        Me.btn_remove_people.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_remove_people.Location = New System.Drawing.Point(628, 78)
        Me.btn_remove_people.Name = "btn_remove_people"
        Me.btn_remove_people.Size = New System.Drawing.Size(110, 43)
        Me.btn_remove_people.TabIndex = 6
        Me.btn_remove_people.Text = "Remove"
        Me.btn_remove_people.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_remove_people.UseVisualStyleBackColor = True
        '
        'auto_analysis
        '
        Me.auto_analysis.Checked = True
        Me.auto_analysis.CheckState = System.Windows.Forms.CheckState.Checked
        Me.auto_analysis.Enabled = False
        Me.auto_analysis.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.auto_analysis.Location = New System.Drawing.Point(629, 280)
        Me.auto_analysis.Name = "auto_analysis"
        Me.auto_analysis.Size = New System.Drawing.Size(110, 23)
        Me.auto_analysis.TabIndex = 10
        Me.auto_analysis.Text = "Auto Analysis"
        Me.auto_analysis.UseVisualStyleBackColor = True
        Me.auto_analysis.Visible = False
        '
        'Btn_Date_Notes
        '
        Me.Btn_Date_Notes.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Btn_Date_Notes.Enabled = False
        Me.Btn_Date_Notes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Date_Notes.Image = CType(resources.GetObject("Btn_Date_Notes.Image"), System.Drawing.Image)
        Me.Btn_Date_Notes.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Date_Notes.Location = New System.Drawing.Point(10, 481)
        Me.Btn_Date_Notes.Name = "Btn_Date_Notes"
        Me.Btn_Date_Notes.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Date_Notes.TabIndex = 2
        Me.Btn_Date_Notes.Text = "&Notes"
        Me.Btn_Date_Notes.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Date_Notes.UseVisualStyleBackColor = True
        '
        'btn_stats
        '
        Me.btn_stats.Enabled = False
        Me.btn_stats.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_stats.Image = CType(resources.GetObject("btn_stats.Image"), System.Drawing.Image)
        Me.btn_stats.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_stats.Location = New System.Drawing.Point(629, 225)
        Me.btn_stats.Name = "btn_stats"
        Me.btn_stats.Size = New System.Drawing.Size(110, 43)
        Me.btn_stats.TabIndex = 9
        Me.btn_stats.Text = "Statisitics"
        Me.btn_stats.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_stats.UseVisualStyleBackColor = True
        '
        'btn_Comment
        '
        Me.btn_Comment.Enabled = False
        Me.btn_Comment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Comment.Image = CType(resources.GetObject("btn_Comment.Image"), System.Drawing.Image)
        Me.btn_Comment.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Comment.Location = New System.Drawing.Point(628, 127)
        Me.btn_Comment.Name = "btn_Comment"
        Me.btn_Comment.Size = New System.Drawing.Size(110, 43)
        Me.btn_Comment.TabIndex = 7
        Me.btn_Comment.Text = "Comment"
        Me.btn_Comment.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Comment.UseVisualStyleBackColor = True
        '
        'selected_Teams
        '
        Me.selected_Teams.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.selected_Teams.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.selected_Teams.FormattingEnabled = True
        Me.selected_Teams.ItemHeight = 16
        Me.selected_Teams.Location = New System.Drawing.Point(745, 422)
        Me.selected_Teams.Name = "selected_Teams"
        Me.selected_Teams.Size = New System.Drawing.Size(240, 100)
        Me.selected_Teams.TabIndex = 14
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(742, 403)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(133, 16)
        Me.Label7.TabIndex = 78
        Me.Label7.Text = "Teams Rostered On "
        '
        'available_teams
        '
        Me.available_teams.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.available_teams.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.available_teams.FormattingEnabled = True
        Me.available_teams.ItemHeight = 16
        Me.available_teams.Location = New System.Drawing.Point(379, 422)
        Me.available_teams.Name = "available_teams"
        Me.available_teams.Size = New System.Drawing.Size(240, 100)
        Me.available_teams.TabIndex = 11
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(376, 403)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(141, 16)
        Me.Label6.TabIndex = 76
        Me.Label6.Text = "Available Duty Teams"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(742, 10)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(151, 16)
        Me.Label5.TabIndex = 75
        Me.Label5.Text = "Individuals Rostered On"
        '
        'selected_people
        '
        Me.selected_people.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.selected_people.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.selected_people.FormattingEnabled = True
        Me.selected_people.ItemHeight = 16
        Me.selected_people.Location = New System.Drawing.Point(745, 29)
        Me.selected_people.Name = "selected_people"
        Me.selected_people.Size = New System.Drawing.Size(240, 356)
        Me.selected_people.TabIndex = 10
        '
        'available_people
        '
        Me.available_people.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.available_people.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.available_people.FormattingEnabled = True
        Me.available_people.ItemHeight = 16
        Me.available_people.Location = New System.Drawing.Point(379, 29)
        Me.available_people.Name = "available_people"
        Me.available_people.Size = New System.Drawing.Size(240, 356)
        Me.available_people.TabIndex = 4
        '
        'Select_duty
        '
        Me.Select_duty.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Select_duty.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Select_duty.FormattingEnabled = True
        Me.Select_duty.ItemHeight = 16
        Me.Select_duty.Location = New System.Drawing.Point(135, 29)
        Me.Select_duty.Name = "Select_duty"
        Me.Select_duty.Size = New System.Drawing.Size(229, 500)
        Me.Select_duty.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(376, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(155, 16)
        Me.Label4.TabIndex = 70
        Me.Label4.Text = "Available Duty Members"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(132, 10)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(46, 16)
        Me.Label3.TabIndex = 69
        Me.Label3.Text = "Duties"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(7, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(37, 16)
        Me.Label2.TabIndex = 67
        Me.Label2.Text = "Date"
        '
        'Select_date
        '
        Me.Select_date.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Select_date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Select_date.FormattingEnabled = True
        Me.Select_date.ItemHeight = 16
        Me.Select_date.Location = New System.Drawing.Point(10, 29)
        Me.Select_date.Name = "Select_date"
        Me.Select_date.Size = New System.Drawing.Size(110, 356)
        Me.Select_date.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(78, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Event"
        '
        'Project
        '
        Me.Project.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Project.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Project.FormattingEnabled = True
        Me.Project.Location = New System.Drawing.Point(138, 3)
        Me.Project.Name = "Project"
        Me.Project.Size = New System.Drawing.Size(229, 24)
        Me.Project.TabIndex = 0
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Preview_cover)
        Me.TabPage2.Controls.Add(Me.Report_tree)
        Me.TabPage2.Controls.Add(Me.Preview_Report)
        Me.TabPage2.Controls.Add(Me.Preview_Background)
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(1000, 607)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Report"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Preview_cover
        '
        Me.Preview_cover.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Preview_cover.BackColor = System.Drawing.Color.White
        Me.Preview_cover.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Preview_cover.Controls.Add(Me.PictureBox1)
        Me.Preview_cover.Location = New System.Drawing.Point(549, 3)
        Me.Preview_cover.Name = "Preview_cover"
        Me.Preview_cover.Size = New System.Drawing.Size(443, 561)
        Me.Preview_cover.TabIndex = 75
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.Location = New System.Drawing.Point(-1, -1)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(443, 329)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'Report_tree
        '
        Me.Report_tree.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Report_tree.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Report_tree.HideSelection = False
        Me.Report_tree.Location = New System.Drawing.Point(9, 3)
        Me.Report_tree.Name = "Report_tree"
        Me.Report_tree.Size = New System.Drawing.Size(528, 561)
        Me.Report_tree.TabIndex = 71
        '
        'Preview_Report
        '
        Me.Preview_Report.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Preview_Report.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Preview_Report.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Preview_Report.Location = New System.Drawing.Point(551, 15)
        Me.Preview_Report.Name = "Preview_Report"
        Me.Preview_Report.Size = New System.Drawing.Size(440, 541)
        Me.Preview_Report.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Preview_Report.TabIndex = 74
        Me.Preview_Report.TabStop = False
        Me.Preview_Report.Visible = False
        '
        'Preview_Background
        '
        Me.Preview_Background.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Preview_Background.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Preview_Background.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Preview_Background.Location = New System.Drawing.Point(549, 3)
        Me.Preview_Background.Name = "Preview_Background"
        Me.Preview_Background.Size = New System.Drawing.Size(443, 561)
        Me.Preview_Background.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Preview_Background.TabIndex = 73
        Me.Preview_Background.TabStop = False
        Me.Preview_Background.Visible = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'Edit_Comments
        '
        Me.Edit_Comments.Enabled = False
        Me.Edit_Comments.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Edit_Comments.Image = CType(resources.GetObject("Edit_Comments.Image"), System.Drawing.Image)
        Me.Edit_Comments.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Edit_Comments.Location = New System.Drawing.Point(629, 176)
        Me.Edit_Comments.Name = "Edit_Comments"
        Me.Edit_Comments.Size = New System.Drawing.Size(110, 43)
        Me.Edit_Comments.TabIndex = 8
        Me.Edit_Comments.Text = "Edit" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Comment"
        Me.Edit_Comments.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Edit_Comments.UseVisualStyleBackColor = True
        '
        'Rosters
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 691)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.Item_list)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Name = "Rosters"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Tag = "95"
        Me.Text = "Rosters"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.setup_panel.ResumeLayout(False)
        Me.setup_panel.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.Preview_cover.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Preview_Report, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Preview_Background, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
