Partial Class Class_Room_Manager
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Class_Room_Manager))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton_Close = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Load = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_Process = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_format = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripDropDownButton_New = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreateAPickupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CtreateATeacherToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripDropDown_Manage = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ManageClassRoomPortraitsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ManageParentsPortraitsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.PickupPINToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PickupProjectorIDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ManageClassByStudentClassToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.RemoveDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RemoveStudentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RemovePickupPeopleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RemoveTeacherToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RemoveClassStudentsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RemoveStudentsSignInOutRecordsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripButton_Sign_In_Out = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripMenuItem_Find_Barcode = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripDrop_Contact = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripMenuItem_Send_SMS = New System.Windows.Forms.ToolStripMenuItem()
        Me.SMSStudentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SMSTeachersToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_Send_Email = New System.Windows.Forms.ToolStripMenuItem()
        Me.EmailToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EmailPickupsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EmailTeachersToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripDropDownButton_Toolbox = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripMenuItem_Family = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_Groups = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_QuickDate = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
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
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Students = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Student_Button_Panel = New System.Windows.Forms.Panel()
        Me.Btn_Delete = New System.Windows.Forms.Button()
        Me.Btn_Add_link = New System.Windows.Forms.Button()
        Me.btn_Teachers = New System.Windows.Forms.Button()
        Me.btn_Student_Properties = New System.Windows.Forms.Button()
        Me.btn_Pickup_Details = New System.Windows.Forms.Button()
        Me.Btn_Email_Parent = New System.Windows.Forms.Button()
        Me.btn_Sms_Parent = New System.Windows.Forms.Button()
        Me.btn_History = New System.Windows.Forms.Button()
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Department_Label = New System.Windows.Forms.Label()
        Me.Notes_label = New System.Windows.Forms.Label()
        Me.Student_Notes = New System.Windows.Forms.TextBox()
        Me.Alert_label = New System.Windows.Forms.Label()
        Me.Preview_image = New System.Windows.Forms.PictureBox()
        Me.Video_panel = New System.Windows.Forms.Panel()
        Me.Image_Preview = New System.Windows.Forms.PictureBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Preview_cover = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Report_tree = New System.Windows.Forms.TreeView()
        Me.Preview_Report = New System.Windows.Forms.PictureBox()
        Me.Preview_Background = New System.Windows.Forms.PictureBox()
        Me.ToolStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.Students, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Student_Button_Panel.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.Preview_image, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Video_panel.SuspendLayout()
        CType(Me.Image_Preview, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton_Close, Me.ToolStripSeparator2, Me.ToolStripLabel1, Me.ToolStripSeparator5, Me.ToolStripButton_Load, Me.ToolStripButton_Process, Me.ToolStripButton_format, Me.ToolStripSeparator4, Me.ToolStripDropDownButton_New, Me.ToolStripDropDown_Manage, Me.ToolStripButton_Sign_In_Out, Me.ToolStripDropDownButton1, Me.ToolStripSeparator3, Me.ToolStripDrop_Contact, Me.ToolStripSeparator1, Me.ToolStripDropDownButton_Toolbox, Me.ToolStripButton_Help})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1008, 54)
        Me.ToolStrip1.TabIndex = 0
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
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.AutoSize = False
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(182, 51)
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 54)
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
        'ToolStripButton_Process
        '
        Me.ToolStripButton_Process.AutoSize = False
        Me.ToolStripButton_Process.Enabled = False
        Me.ToolStripButton_Process.Image = CType(resources.GetObject("ToolStripButton_Process.Image"), System.Drawing.Image)
        Me.ToolStripButton_Process.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Process.Name = "ToolStripButton_Process"
        Me.ToolStripButton_Process.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Process.Text = "&Process"
        Me.ToolStripButton_Process.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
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
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripDropDownButton_New
        '
        Me.ToolStripDropDownButton_New.AutoSize = False
        Me.ToolStripDropDownButton_New.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2, Me.CreateAPickupToolStripMenuItem, Me.CtreateATeacherToolStripMenuItem, Me.ToolStripSeparator11, Me.ToolStripMenuItem5})
        Me.ToolStripDropDownButton_New.Image = CType(resources.GetObject("ToolStripDropDownButton_New.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton_New.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton_New.Name = "ToolStripDropDownButton_New"
        Me.ToolStripDropDownButton_New.ShowDropDownArrow = False
        Me.ToolStripDropDownButton_New.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripDropDownButton_New.Text = "&New"
        Me.ToolStripDropDownButton_New.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Image = CType(resources.GetObject("ToolStripMenuItem2.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(225, 22)
        Me.ToolStripMenuItem2.Text = "Create a Student"
        '
        'CreateAPickupToolStripMenuItem
        '
        Me.CreateAPickupToolStripMenuItem.Image = CType(resources.GetObject("CreateAPickupToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CreateAPickupToolStripMenuItem.Name = "CreateAPickupToolStripMenuItem"
        Me.CreateAPickupToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.CreateAPickupToolStripMenuItem.Text = "Create a Pickup"
        '
        'CtreateATeacherToolStripMenuItem
        '
        Me.CtreateATeacherToolStripMenuItem.Image = CType(resources.GetObject("CtreateATeacherToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CtreateATeacherToolStripMenuItem.Name = "CtreateATeacherToolStripMenuItem"
        Me.CtreateATeacherToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.CtreateATeacherToolStripMenuItem.Text = "Create a Teacher"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(222, 6)
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Image = CType(resources.GetObject("ToolStripMenuItem5.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(225, 22)
        Me.ToolStripMenuItem5.Text = "Student / Class / Pickup Link"
        '
        'ToolStripDropDown_Manage
        '
        Me.ToolStripDropDown_Manage.AutoSize = False
        Me.ToolStripDropDown_Manage.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ManageClassRoomPortraitsToolStripMenuItem, Me.ManageParentsPortraitsToolStripMenuItem, Me.ToolStripMenuItem3, Me.ToolStripSeparator8, Me.PickupPINToolStripMenuItem, Me.PickupProjectorIDToolStripMenuItem, Me.ToolStripSeparator14, Me.ToolStripMenuItem1, Me.ManageClassByStudentClassToolStripMenuItem, Me.ToolStripSeparator7, Me.RemoveDataToolStripMenuItem})
        Me.ToolStripDropDown_Manage.Image = CType(resources.GetObject("ToolStripDropDown_Manage.Image"), System.Drawing.Image)
        Me.ToolStripDropDown_Manage.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDown_Manage.Name = "ToolStripDropDown_Manage"
        Me.ToolStripDropDown_Manage.ShowDropDownArrow = False
        Me.ToolStripDropDown_Manage.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripDropDown_Manage.Text = "&Manage"
        Me.ToolStripDropDown_Manage.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ManageClassRoomPortraitsToolStripMenuItem
        '
        Me.ManageClassRoomPortraitsToolStripMenuItem.Image = CType(resources.GetObject("ManageClassRoomPortraitsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ManageClassRoomPortraitsToolStripMenuItem.Name = "ManageClassRoomPortraitsToolStripMenuItem"
        Me.ManageClassRoomPortraitsToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.ManageClassRoomPortraitsToolStripMenuItem.Text = " Students"
        '
        'ManageParentsPortraitsToolStripMenuItem
        '
        Me.ManageParentsPortraitsToolStripMenuItem.Image = CType(resources.GetObject("ManageParentsPortraitsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ManageParentsPortraitsToolStripMenuItem.Name = "ManageParentsPortraitsToolStripMenuItem"
        Me.ManageParentsPortraitsToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.ManageParentsPortraitsToolStripMenuItem.Text = " Pickups"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Image = CType(resources.GetObject("ToolStripMenuItem3.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(215, 22)
        Me.ToolStripMenuItem3.Text = " Teachers"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(212, 6)
        '
        'PickupPINToolStripMenuItem
        '
        Me.PickupPINToolStripMenuItem.Image = CType(resources.GetObject("PickupPINToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PickupPINToolStripMenuItem.Name = "PickupPINToolStripMenuItem"
        Me.PickupPINToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.PickupPINToolStripMenuItem.Text = "Pickup P.I.N"
        '
        'PickupProjectorIDToolStripMenuItem
        '
        Me.PickupProjectorIDToolStripMenuItem.Image = CType(resources.GetObject("PickupProjectorIDToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PickupProjectorIDToolStripMenuItem.Name = "PickupProjectorIDToolStripMenuItem"
        Me.PickupProjectorIDToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.PickupProjectorIDToolStripMenuItem.Text = "Pickup ID"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(212, 6)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Image = CType(resources.GetObject("ToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(215, 22)
        Me.ToolStripMenuItem1.Text = "Class  Pickups"
        '
        'ManageClassByStudentClassToolStripMenuItem
        '
        Me.ManageClassByStudentClassToolStripMenuItem.Image = CType(resources.GetObject("ManageClassByStudentClassToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ManageClassByStudentClassToolStripMenuItem.Name = "ManageClassByStudentClassToolStripMenuItem"
        Me.ManageClassByStudentClassToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.ManageClassByStudentClassToolStripMenuItem.Text = "Class Student Participation"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(212, 6)
        '
        'RemoveDataToolStripMenuItem
        '
        Me.RemoveDataToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RemoveStudentsToolStripMenuItem, Me.RemovePickupPeopleToolStripMenuItem, Me.RemoveTeacherToolStripMenuItem, Me.RemoveClassStudentsToolStripMenuItem1, Me.RemoveStudentsSignInOutRecordsToolStripMenuItem})
        Me.RemoveDataToolStripMenuItem.Image = CType(resources.GetObject("RemoveDataToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RemoveDataToolStripMenuItem.Name = "RemoveDataToolStripMenuItem"
        Me.RemoveDataToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.RemoveDataToolStripMenuItem.Text = "Delete Data"
        '
        'RemoveStudentsToolStripMenuItem
        '
        Me.RemoveStudentsToolStripMenuItem.Image = CType(resources.GetObject("RemoveStudentsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RemoveStudentsToolStripMenuItem.Name = "RemoveStudentsToolStripMenuItem"
        Me.RemoveStudentsToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.RemoveStudentsToolStripMenuItem.Text = "Students"
        '
        'RemovePickupPeopleToolStripMenuItem
        '
        Me.RemovePickupPeopleToolStripMenuItem.Image = CType(resources.GetObject("RemovePickupPeopleToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RemovePickupPeopleToolStripMenuItem.Name = "RemovePickupPeopleToolStripMenuItem"
        Me.RemovePickupPeopleToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.RemovePickupPeopleToolStripMenuItem.Text = "Pickups"
        '
        'RemoveTeacherToolStripMenuItem
        '
        Me.RemoveTeacherToolStripMenuItem.Image = CType(resources.GetObject("RemoveTeacherToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RemoveTeacherToolStripMenuItem.Name = "RemoveTeacherToolStripMenuItem"
        Me.RemoveTeacherToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.RemoveTeacherToolStripMenuItem.Text = "Teachers"
        '
        'RemoveClassStudentsToolStripMenuItem1
        '
        Me.RemoveClassStudentsToolStripMenuItem1.Image = CType(resources.GetObject("RemoveClassStudentsToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.RemoveClassStudentsToolStripMenuItem1.Name = "RemoveClassStudentsToolStripMenuItem1"
        Me.RemoveClassStudentsToolStripMenuItem1.Size = New System.Drawing.Size(238, 22)
        Me.RemoveClassStudentsToolStripMenuItem1.Text = "Students by Class"
        '
        'RemoveStudentsSignInOutRecordsToolStripMenuItem
        '
        Me.RemoveStudentsSignInOutRecordsToolStripMenuItem.Image = CType(resources.GetObject("RemoveStudentsSignInOutRecordsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RemoveStudentsSignInOutRecordsToolStripMenuItem.Name = "RemoveStudentsSignInOutRecordsToolStripMenuItem"
        Me.RemoveStudentsSignInOutRecordsToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.RemoveStudentsSignInOutRecordsToolStripMenuItem.Text = "Students Sign In / Out Records "
        '
        'ToolStripButton_Sign_In_Out
        '
        Me.ToolStripButton_Sign_In_Out.AutoSize = False
        Me.ToolStripButton_Sign_In_Out.Image = CType(resources.GetObject("ToolStripButton_Sign_In_Out.Image"), System.Drawing.Image)
        Me.ToolStripButton_Sign_In_Out.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Sign_In_Out.Name = "ToolStripButton_Sign_In_Out"
        Me.ToolStripButton_Sign_In_Out.Size = New System.Drawing.Size(70, 51)
        Me.ToolStripButton_Sign_In_Out.Text = "Sign In/&Out"
        Me.ToolStripButton_Sign_In_Out.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripDropDownButton1
        '
        Me.ToolStripDropDownButton1.AutoSize = False
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_Find_Barcode, Me.ToolStripMenuItem12})
        Me.ToolStripDropDownButton1.Image = CType(resources.GetObject("ToolStripDropDownButton1.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.ShowDropDownArrow = False
        Me.ToolStripDropDownButton1.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripDropDownButton1.Text = "&find"
        Me.ToolStripDropDownButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripMenuItem_Find_Barcode
        '
        Me.ToolStripMenuItem_Find_Barcode.Image = CType(resources.GetObject("ToolStripMenuItem_Find_Barcode.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem_Find_Barcode.Name = "ToolStripMenuItem_Find_Barcode"
        Me.ToolStripMenuItem_Find_Barcode.Size = New System.Drawing.Size(207, 22)
        Me.ToolStripMenuItem_Find_Barcode.Text = "Find via Barcode"
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Image = CType(resources.GetObject("ToolStripMenuItem12.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(207, 22)
        Me.ToolStripMenuItem12.Text = "Find Pickup via Pickup ID"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripDrop_Contact
        '
        Me.ToolStripDrop_Contact.AutoSize = False
        Me.ToolStripDrop_Contact.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_Send_SMS, Me.ToolStripMenuItem_Send_Email})
        Me.ToolStripDrop_Contact.Image = CType(resources.GetObject("ToolStripDrop_Contact.Image"), System.Drawing.Image)
        Me.ToolStripDrop_Contact.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDrop_Contact.Name = "ToolStripDrop_Contact"
        Me.ToolStripDrop_Contact.ShowDropDownArrow = False
        Me.ToolStripDrop_Contact.Size = New System.Drawing.Size(62, 51)
        Me.ToolStripDrop_Contact.Text = "&SMS/Email"
        Me.ToolStripDrop_Contact.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolStripDrop_Contact.ToolTipText = "SMS/Email"
        '
        'ToolStripMenuItem_Send_SMS
        '
        Me.ToolStripMenuItem_Send_SMS.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SMSStudentsToolStripMenuItem, Me.ToolStripMenuItem7, Me.SMSTeachersToolStripMenuItem1})
        Me.ToolStripMenuItem_Send_SMS.Image = CType(resources.GetObject("ToolStripMenuItem_Send_SMS.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem_Send_SMS.Name = "ToolStripMenuItem_Send_SMS"
        Me.ToolStripMenuItem_Send_SMS.Size = New System.Drawing.Size(103, 22)
        Me.ToolStripMenuItem_Send_SMS.Text = "SMS"
        '
        'SMSStudentsToolStripMenuItem
        '
        Me.SMSStudentsToolStripMenuItem.Image = CType(resources.GetObject("SMSStudentsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SMSStudentsToolStripMenuItem.Name = "SMSStudentsToolStripMenuItem"
        Me.SMSStudentsToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.SMSStudentsToolStripMenuItem.Text = "SMS Students"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Image = CType(resources.GetObject("ToolStripMenuItem7.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(146, 22)
        Me.ToolStripMenuItem7.Text = "SMS Pickups"
        '
        'SMSTeachersToolStripMenuItem1
        '
        Me.SMSTeachersToolStripMenuItem1.Image = CType(resources.GetObject("SMSTeachersToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.SMSTeachersToolStripMenuItem1.Name = "SMSTeachersToolStripMenuItem1"
        Me.SMSTeachersToolStripMenuItem1.Size = New System.Drawing.Size(146, 22)
        Me.SMSTeachersToolStripMenuItem1.Text = "SMS Teachers"
        '
        'ToolStripMenuItem_Send_Email
        '
        Me.ToolStripMenuItem_Send_Email.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EmailToolStripMenuItem, Me.EmailPickupsToolStripMenuItem, Me.EmailTeachersToolStripMenuItem1})
        Me.ToolStripMenuItem_Send_Email.Image = CType(resources.GetObject("ToolStripMenuItem_Send_Email.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem_Send_Email.Name = "ToolStripMenuItem_Send_Email"
        Me.ToolStripMenuItem_Send_Email.Size = New System.Drawing.Size(103, 22)
        Me.ToolStripMenuItem_Send_Email.Text = "Email"
        '
        'EmailToolStripMenuItem
        '
        Me.EmailToolStripMenuItem.Image = CType(resources.GetObject("EmailToolStripMenuItem.Image"), System.Drawing.Image)
        Me.EmailToolStripMenuItem.Name = "EmailToolStripMenuItem"
        Me.EmailToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.EmailToolStripMenuItem.Text = "Email Students"
        '
        'EmailPickupsToolStripMenuItem
        '
        Me.EmailPickupsToolStripMenuItem.Image = CType(resources.GetObject("EmailPickupsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.EmailPickupsToolStripMenuItem.Name = "EmailPickupsToolStripMenuItem"
        Me.EmailPickupsToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.EmailPickupsToolStripMenuItem.Text = "Email Pickups"
        '
        'EmailTeachersToolStripMenuItem1
        '
        Me.EmailTeachersToolStripMenuItem1.Image = CType(resources.GetObject("EmailTeachersToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.EmailTeachersToolStripMenuItem1.Name = "EmailTeachersToolStripMenuItem1"
        Me.EmailTeachersToolStripMenuItem1.Size = New System.Drawing.Size(152, 22)
        Me.EmailTeachersToolStripMenuItem1.Text = "Email Teachers"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripDropDownButton_Toolbox
        '
        Me.ToolStripDropDownButton_Toolbox.AutoSize = False
        Me.ToolStripDropDownButton_Toolbox.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_Family, Me.ToolStripMenuItem_Groups, Me.ToolStripMenuItem_QuickDate, Me.ToolStripSeparator9, Me.ToolStripMenuItem4, Me.ToolStripSeparator6, Me.ToolStripMenuItem_Scribble, Me.ToolStripSeparator10, Me.ToolStripMenuItem_Manual, Me.ToolStripMenuItem6, Me.ToolStripSeparator12, Me.ToolStripMenuItem_Navigate, Me.ToolStripMenuItem_Exit})
        Me.ToolStripDropDownButton_Toolbox.Image = CType(resources.GetObject("ToolStripDropDownButton_Toolbox.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton_Toolbox.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton_Toolbox.Name = "ToolStripDropDownButton_Toolbox"
        Me.ToolStripDropDownButton_Toolbox.ShowDropDownArrow = False
        Me.ToolStripDropDownButton_Toolbox.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripDropDownButton_Toolbox.Text = "ToolBo&x"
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
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(200, 6)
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
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(200, 6)
        '
        'AboutFenviVioToolStripMenuItem
        '
        Me.AboutFenviVioToolStripMenuItem.Name = "AboutFenviVioToolStripMenuItem"
        Me.AboutFenviVioToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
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
        Me.Item_list.TabIndex = 65
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'Students
        '
        Me.Students.AllowUserToAddRows = False
        Me.Students.AllowUserToDeleteRows = False
        Me.Students.AllowUserToResizeRows = False
        Me.Students.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Students.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Students.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.Students.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Students.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn3, Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column6, Me.Column7, Me.Column8, Me.Column9, Me.Column10, Me.Column11})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Students.DefaultCellStyle = DataGridViewCellStyle2
        Me.Students.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Students.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.Students.Location = New System.Drawing.Point(290, 38)
        Me.Students.MultiSelect = False
        Me.Students.Name = "Students"
        Me.Students.RowHeadersVisible = False
        Me.Students.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Students.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Students.Size = New System.Drawing.Size(585, 520)
        Me.Students.TabIndex = 0
        '
        'DataGridViewTextBoxColumn4
        '
        DataGridViewCellStyle3.Format = "f"
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn4.HeaderText = "Class \ Name"
        Me.DataGridViewTextBoxColumn4.MaxInputLength = 20
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn4.Width = 563
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Portrait"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn5.Visible = False
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "backup_date"
        Me.DataGridViewTextBoxColumn3.HeaderText = "Student _Id"
        Me.DataGridViewTextBoxColumn3.MaxInputLength = 10
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn3.Visible = False
        Me.DataGridViewTextBoxColumn3.Width = 50
        '
        'Column1
        '
        Me.Column1.HeaderText = "Person_id"
        Me.Column1.Name = "Column1"
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column1.Visible = False
        '
        'Column2
        '
        Me.Column2.HeaderText = "Mode"
        Me.Column2.Name = "Column2"
        Me.Column2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column2.Visible = False
        '
        'Column3
        '
        Me.Column3.HeaderText = "Class_id"
        Me.Column3.Name = "Column3"
        Me.Column3.Visible = False
        '
        'Column4
        '
        Me.Column4.HeaderText = "Custody"
        Me.Column4.Name = "Column4"
        Me.Column4.Visible = False
        '
        'Column5
        '
        Me.Column5.HeaderText = "Protection"
        Me.Column5.Name = "Column5"
        Me.Column5.Visible = False
        '
        'Column6
        '
        Me.Column6.HeaderText = "Violence"
        Me.Column6.Name = "Column6"
        Me.Column6.Visible = False
        '
        'Column7
        '
        Me.Column7.HeaderText = "Surname"
        Me.Column7.Name = "Column7"
        Me.Column7.Visible = False
        '
        'Column8
        '
        Me.Column8.HeaderText = "Given"
        Me.Column8.Name = "Column8"
        Me.Column8.Visible = False
        '
        'Column9
        '
        Me.Column9.HeaderText = "Class"
        Me.Column9.Name = "Column9"
        Me.Column9.Visible = False
        '
        'Column10
        '
        Me.Column10.HeaderText = "Notes"
        Me.Column10.Name = "Column10"
        Me.Column10.Visible = False
        '
        'Column11
        '
        Me.Column11.HeaderText = "Medical"
        Me.Column11.Name = "Column11"
        Me.Column11.Visible = False
        '
        'Student_Button_Panel
        '
        Me.Student_Button_Panel.Controls.Add(Me.Btn_Delete)
        Me.Student_Button_Panel.Controls.Add(Me.Btn_Add_link)
        Me.Student_Button_Panel.Controls.Add(Me.btn_Teachers)
        Me.Student_Button_Panel.Controls.Add(Me.btn_Student_Properties)
        Me.Student_Button_Panel.Controls.Add(Me.btn_Pickup_Details)
        Me.Student_Button_Panel.Controls.Add(Me.Btn_Email_Parent)
        Me.Student_Button_Panel.Controls.Add(Me.btn_Sms_Parent)
        Me.Student_Button_Panel.Controls.Add(Me.btn_History)
        Me.Student_Button_Panel.Enabled = False
        Me.Student_Button_Panel.Location = New System.Drawing.Point(881, 35)
        Me.Student_Button_Panel.Name = "Student_Button_Panel"
        Me.Student_Button_Panel.Size = New System.Drawing.Size(121, 576)
        Me.Student_Button_Panel.TabIndex = 574
        '
        'Btn_Delete
        '
        Me.Btn_Delete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Delete.Image = CType(resources.GetObject("Btn_Delete.Image"), System.Drawing.Image)
        Me.Btn_Delete.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Delete.Location = New System.Drawing.Point(3, 519)
        Me.Btn_Delete.Name = "Btn_Delete"
        Me.Btn_Delete.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Delete.TabIndex = 8
        Me.Btn_Delete.Text = "Delete"
        Me.Btn_Delete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Delete.UseVisualStyleBackColor = True
        '
        'Btn_Add_link
        '
        Me.Btn_Add_link.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Add_link.Image = CType(resources.GetObject("Btn_Add_link.Image"), System.Drawing.Image)
        Me.Btn_Add_link.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Add_link.Location = New System.Drawing.Point(3, 199)
        Me.Btn_Add_link.Name = "Btn_Add_link"
        Me.Btn_Add_link.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Add_link.TabIndex = 5
        Me.Btn_Add_link.Text = "Pickup" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Link"
        Me.Btn_Add_link.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Add_link.UseVisualStyleBackColor = True
        '
        'btn_Teachers
        '
        Me.btn_Teachers.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Teachers.Image = CType(resources.GetObject("btn_Teachers.Image"), System.Drawing.Image)
        Me.btn_Teachers.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Teachers.Location = New System.Drawing.Point(3, 248)
        Me.btn_Teachers.Name = "btn_Teachers"
        Me.btn_Teachers.Size = New System.Drawing.Size(110, 43)
        Me.btn_Teachers.TabIndex = 6
        Me.btn_Teachers.Text = "Class" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Teacher"
        Me.btn_Teachers.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Teachers.UseVisualStyleBackColor = True
        '
        'btn_Student_Properties
        '
        Me.btn_Student_Properties.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Student_Properties.Image = CType(resources.GetObject("btn_Student_Properties.Image"), System.Drawing.Image)
        Me.btn_Student_Properties.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Student_Properties.Location = New System.Drawing.Point(3, 3)
        Me.btn_Student_Properties.Name = "btn_Student_Properties"
        Me.btn_Student_Properties.Size = New System.Drawing.Size(110, 43)
        Me.btn_Student_Properties.TabIndex = 1
        Me.btn_Student_Properties.Text = "Properties"
        Me.btn_Student_Properties.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Student_Properties.UseVisualStyleBackColor = True
        '
        'btn_Pickup_Details
        '
        Me.btn_Pickup_Details.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Pickup_Details.Image = CType(resources.GetObject("btn_Pickup_Details.Image"), System.Drawing.Image)
        Me.btn_Pickup_Details.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Pickup_Details.Location = New System.Drawing.Point(3, 150)
        Me.btn_Pickup_Details.Name = "btn_Pickup_Details"
        Me.btn_Pickup_Details.Size = New System.Drawing.Size(110, 43)
        Me.btn_Pickup_Details.TabIndex = 4
        Me.btn_Pickup_Details.Text = "Pickup" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Details"
        Me.btn_Pickup_Details.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Pickup_Details.UseVisualStyleBackColor = True
        '
        'Btn_Email_Parent
        '
        Me.Btn_Email_Parent.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Email_Parent.Image = CType(resources.GetObject("Btn_Email_Parent.Image"), System.Drawing.Image)
        Me.Btn_Email_Parent.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Email_Parent.Location = New System.Drawing.Point(3, 101)
        Me.Btn_Email_Parent.Name = "Btn_Email_Parent"
        Me.Btn_Email_Parent.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Email_Parent.TabIndex = 3
        Me.Btn_Email_Parent.Text = "Email" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Pickup"
        Me.Btn_Email_Parent.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Email_Parent.UseVisualStyleBackColor = True
        '
        'btn_Sms_Parent
        '
        Me.btn_Sms_Parent.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Sms_Parent.Image = CType(resources.GetObject("btn_Sms_Parent.Image"), System.Drawing.Image)
        Me.btn_Sms_Parent.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Sms_Parent.Location = New System.Drawing.Point(3, 52)
        Me.btn_Sms_Parent.Name = "btn_Sms_Parent"
        Me.btn_Sms_Parent.Size = New System.Drawing.Size(110, 43)
        Me.btn_Sms_Parent.TabIndex = 2
        Me.btn_Sms_Parent.Text = "SMS" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Pickup"
        Me.btn_Sms_Parent.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Sms_Parent.UseVisualStyleBackColor = True
        '
        'btn_History
        '
        Me.btn_History.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_History.Image = CType(resources.GetObject("btn_History.Image"), System.Drawing.Image)
        Me.btn_History.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_History.Location = New System.Drawing.Point(3, 297)
        Me.btn_History.Name = "btn_History"
        Me.btn_History.Size = New System.Drawing.Size(110, 43)
        Me.btn_History.TabIndex = 7
        Me.btn_History.Text = "Sign In/Out" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Records"
        Me.btn_History.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_History.UseVisualStyleBackColor = True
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
        Me.TabControl.TabIndex = 427
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Department_Label)
        Me.TabPage1.Controls.Add(Me.Notes_label)
        Me.TabPage1.Controls.Add(Me.Student_Notes)
        Me.TabPage1.Controls.Add(Me.Alert_label)
        Me.TabPage1.Controls.Add(Me.Preview_image)
        Me.TabPage1.Controls.Add(Me.Student_Button_Panel)
        Me.TabPage1.Controls.Add(Me.Video_panel)
        Me.TabPage1.Controls.Add(Me.Students)
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(1000, 607)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Add/Edit"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Department_Label
        '
        Me.Department_Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Department_Label.ForeColor = System.Drawing.Color.Navy
        Me.Department_Label.Location = New System.Drawing.Point(6, 12)
        Me.Department_Label.Name = "Department_Label"
        Me.Department_Label.Size = New System.Drawing.Size(274, 20)
        Me.Department_Label.TabIndex = 580
        '
        'Notes_label
        '
        Me.Notes_label.AutoSize = True
        Me.Notes_label.Enabled = False
        Me.Notes_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Notes_label.ForeColor = System.Drawing.Color.Navy
        Me.Notes_label.Location = New System.Drawing.Point(9, 279)
        Me.Notes_label.Name = "Notes_label"
        Me.Notes_label.Size = New System.Drawing.Size(51, 20)
        Me.Notes_label.TabIndex = 579
        Me.Notes_label.Text = "Notes"
        '
        'Student_Notes
        '
        Me.Student_Notes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Student_Notes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Student_Notes.Location = New System.Drawing.Point(10, 302)
        Me.Student_Notes.Multiline = True
        Me.Student_Notes.Name = "Student_Notes"
        Me.Student_Notes.ReadOnly = True
        Me.Student_Notes.Size = New System.Drawing.Size(268, 256)
        Me.Student_Notes.TabIndex = 578
        '
        'Alert_label
        '
        Me.Alert_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Alert_label.ForeColor = System.Drawing.Color.Red
        Me.Alert_label.Location = New System.Drawing.Point(290, 12)
        Me.Alert_label.Name = "Alert_label"
        Me.Alert_label.Size = New System.Drawing.Size(585, 22)
        Me.Alert_label.TabIndex = 577
        Me.Alert_label.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Preview_image
        '
        Me.Preview_image.Location = New System.Drawing.Point(688, 60)
        Me.Preview_image.Name = "Preview_image"
        Me.Preview_image.Size = New System.Drawing.Size(75, 75)
        Me.Preview_image.TabIndex = 575
        Me.Preview_image.TabStop = False
        Me.Preview_image.Visible = False
        '
        'Video_panel
        '
        Me.Video_panel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Video_panel.Controls.Add(Me.Image_Preview)
        Me.Video_panel.Location = New System.Drawing.Point(10, 39)
        Me.Video_panel.Name = "Video_panel"
        Me.Video_panel.Size = New System.Drawing.Size(268, 201)
        Me.Video_panel.TabIndex = 452
        '
        'Image_Preview
        '
        Me.Image_Preview.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Image_Preview.Location = New System.Drawing.Point(2, 2)
        Me.Image_Preview.Name = "Image_Preview"
        Me.Image_Preview.Size = New System.Drawing.Size(262, 195)
        Me.Image_Preview.TabIndex = 447
        Me.Image_Preview.TabStop = False
        Me.Image_Preview.Visible = False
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
        Me.Preview_cover.Location = New System.Drawing.Point(549, 5)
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
        Me.Report_tree.Location = New System.Drawing.Point(9, 5)
        Me.Report_tree.Name = "Report_tree"
        Me.Report_tree.Size = New System.Drawing.Size(528, 561)
        Me.Report_tree.TabIndex = 26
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
        Me.Preview_Background.Location = New System.Drawing.Point(549, 5)
        Me.Preview_Background.Name = "Preview_Background"
        Me.Preview_Background.Size = New System.Drawing.Size(443, 561)
        Me.Preview_Background.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Preview_Background.TabIndex = 73
        Me.Preview_Background.TabStop = False
        Me.Preview_Background.Visible = False
        '
        'Class_Room_Manager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 691)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.Item_list)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Location = New System.Drawing.Point(0, 87)
        Me.Name = "Class_Room_Manager"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Tag = "322"
        Me.Text = "Classroom Manager"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.Students, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Student_Button_Panel.ResumeLayout(False)
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.Preview_image, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Video_panel.ResumeLayout(False)
        CType(Me.Image_Preview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.Preview_cover.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Preview_Report, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Preview_Background, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
