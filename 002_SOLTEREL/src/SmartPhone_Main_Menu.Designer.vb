<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SmartPhone_Main_Menu
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SmartPhone_Main_Menu))
        Me.people = New System.Windows.Forms.CheckedListBox()
        Me.load_individuals = New System.Windows.Forms.RadioButton()
        Me.load_families = New System.Windows.Forms.RadioButton()
        Me.Label_loaded = New System.Windows.Forms.Label()
        Me.Label_Tag = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.tag_fam = New System.Windows.Forms.RadioButton()
        Me.tag_in = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Google_Groups = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.birthdate = New System.Windows.Forms.CheckBox()
        Me.Personal_email = New System.Windows.Forms.CheckBox()
        Me.business_Phone = New System.Windows.Forms.CheckBox()
        Me.business_email = New System.Windows.Forms.CheckBox()
        Me.business_fax = New System.Windows.Forms.CheckBox()
        Me.Res = New System.Windows.Forms.CheckBox()
        Me.post = New System.Windows.Forms.CheckBox()
        Me.Phone = New System.Windows.Forms.CheckBox()
        Me.fm_mobile = New System.Windows.Forms.CheckBox()
        Me.fm_fax = New System.Windows.Forms.CheckBox()
        Me.fm_email = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.EventLog1 = New System.Diagnostics.EventLog()
        Me.Selection_Panel = New System.Windows.Forms.Panel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Publish_check = New System.Windows.Forms.CheckBox()
        Me.publish_hidden_data = New System.Windows.Forms.CheckBox()
        Me.in_panel = New System.Windows.Forms.Panel()
        Me.p_mobile = New System.Windows.Forms.CheckBox()
        Me.btn_add_Groups = New System.Windows.Forms.Button()
        Me.Btn_Notes = New System.Windows.Forms.Button()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton_Close = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Load = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_Publish = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Filters = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton1_save = New System.Windows.Forms.ToolStripDropDownButton()
        Me.Tool_Save_Record = New System.Windows.Forms.ToolStripMenuItem()
        Me.Tool_Save_As = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripButton2_retrieve = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripDropDownButton_Toolbox = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_Groups = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_QuickDate = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem_Scribble = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem_Manual = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem_Navigate = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_Exit = New System.Windows.Forms.ToolStripMenuItem()
        Me.Drop_Tool_Help = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripMenuItem_Family = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.Drop_Tool_About = New System.Windows.Forms.ToolStripMenuItem()
        Me.Show_Hidden = New System.Windows.Forms.CheckBox()
        Me.Individual_Surname = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btn_Instructions = New System.Windows.Forms.Button()
        Me.Btn_Tag_all = New System.Windows.Forms.Button()
        Me.btn_Untag_all = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Panel1.SuspendLayout()
        CType(Me.EventLog1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Selection_Panel.SuspendLayout()
        Me.in_panel.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'people
        '
        Me.people.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.people.CheckOnClick = True
        Me.people.Enabled = False
        Me.people.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.people.FormattingEnabled = True
        Me.people.Location = New System.Drawing.Point(22, 202)
        Me.people.Name = "people"
        Me.people.Size = New System.Drawing.Size(334, 429)
        Me.people.TabIndex = 4
        '
        'load_individuals
        '
        Me.load_individuals.AutoSize = True
        Me.load_individuals.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.load_individuals.Location = New System.Drawing.Point(22, 97)
        Me.load_individuals.Name = "load_individuals"
        Me.load_individuals.Size = New System.Drawing.Size(128, 20)
        Me.load_individuals.TabIndex = 1
        Me.load_individuals.Text = "Individual Format"
        Me.load_individuals.UseVisualStyleBackColor = True
        '
        'load_families
        '
        Me.load_families.AutoSize = True
        Me.load_families.Checked = True
        Me.load_families.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.load_families.Location = New System.Drawing.Point(22, 68)
        Me.load_families.Name = "load_families"
        Me.load_families.Size = New System.Drawing.Size(111, 20)
        Me.load_families.TabIndex = 0
        Me.load_families.TabStop = True
        Me.load_families.Text = "Family Format"
        Me.load_families.UseVisualStyleBackColor = True
        '
        'Label_loaded
        '
        Me.Label_loaded.Enabled = False
        Me.Label_loaded.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_loaded.Location = New System.Drawing.Point(19, 182)
        Me.Label_loaded.Name = "Label_loaded"
        Me.Label_loaded.Size = New System.Drawing.Size(175, 16)
        Me.Label_loaded.TabIndex = 237
        Me.Label_loaded.Text = "Individuals Loaded = 0"
        '
        'Label_Tag
        '
        Me.Label_Tag.Enabled = False
        Me.Label_Tag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Tag.Location = New System.Drawing.Point(180, 182)
        Me.Label_Tag.Name = "Label_Tag"
        Me.Label_Tag.Size = New System.Drawing.Size(176, 16)
        Me.Label_Tag.TabIndex = 238
        Me.Label_Tag.Text = "Individuals Tagged = 0"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.tag_fam)
        Me.Panel1.Controls.Add(Me.tag_in)
        Me.Panel1.Location = New System.Drawing.Point(242, 628)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(119, 53)
        Me.Panel1.TabIndex = 243
        '
        'tag_fam
        '
        Me.tag_fam.AutoSize = True
        Me.tag_fam.Enabled = False
        Me.tag_fam.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tag_fam.Location = New System.Drawing.Point(10, 26)
        Me.tag_fam.Name = "tag_fam"
        Me.tag_fam.Size = New System.Drawing.Size(94, 20)
        Me.tag_fam.TabIndex = 8
        Me.tag_fam.Text = "Tag Family"
        Me.tag_fam.UseVisualStyleBackColor = True
        '
        'tag_in
        '
        Me.tag_in.AutoSize = True
        Me.tag_in.Checked = True
        Me.tag_in.Enabled = False
        Me.tag_in.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tag_in.Location = New System.Drawing.Point(10, 3)
        Me.tag_in.Name = "tag_in"
        Me.tag_in.Size = New System.Drawing.Size(111, 20)
        Me.tag_in.TabIndex = 7
        Me.tag_in.TabStop = True
        Me.tag_in.Text = "Tag Individual"
        Me.tag_in.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(59, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(123, 16)
        Me.Label2.TabIndex = 246
        Me.Label2.Text = "Group Membership"
        '
        'Google_Groups
        '
        Me.Google_Groups.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Google_Groups.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Google_Groups.FormattingEnabled = True
        Me.Google_Groups.Location = New System.Drawing.Point(188, 17)
        Me.Google_Groups.Name = "Google_Groups"
        Me.Google_Groups.Size = New System.Drawing.Size(262, 24)
        Me.Google_Groups.TabIndex = 14
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(69, 132)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(149, 16)
        Me.Label3.TabIndex = 250
        Me.Label3.Text = "Family Data to Include..."
        '
        'birthdate
        '
        Me.birthdate.AutoSize = True
        Me.birthdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.birthdate.Location = New System.Drawing.Point(45, 41)
        Me.birthdate.Name = "birthdate"
        Me.birthdate.Size = New System.Drawing.Size(85, 20)
        Me.birthdate.TabIndex = 27
        Me.birthdate.Text = "Birth Date"
        Me.birthdate.UseVisualStyleBackColor = True
        '
        'Personal_email
        '
        Me.Personal_email.AutoSize = True
        Me.Personal_email.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Personal_email.Location = New System.Drawing.Point(378, 41)
        Me.Personal_email.Name = "Personal_email"
        Me.Personal_email.Size = New System.Drawing.Size(118, 20)
        Me.Personal_email.TabIndex = 29
        Me.Personal_email.Text = "Personal Email"
        Me.Personal_email.UseVisualStyleBackColor = True
        '
        'business_Phone
        '
        Me.business_Phone.AutoSize = True
        Me.business_Phone.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.business_Phone.Location = New System.Drawing.Point(378, 67)
        Me.business_Phone.Name = "business_Phone"
        Me.business_Phone.Size = New System.Drawing.Size(124, 20)
        Me.business_Phone.TabIndex = 32
        Me.business_Phone.Text = "Business Phone"
        Me.business_Phone.UseVisualStyleBackColor = True
        '
        'business_email
        '
        Me.business_email.AutoSize = True
        Me.business_email.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.business_email.Location = New System.Drawing.Point(219, 67)
        Me.business_email.Name = "business_email"
        Me.business_email.Size = New System.Drawing.Size(119, 20)
        Me.business_email.TabIndex = 31
        Me.business_email.Text = "Business Email"
        Me.business_email.UseVisualStyleBackColor = True
        '
        'business_fax
        '
        Me.business_fax.AutoSize = True
        Me.business_fax.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.business_fax.Location = New System.Drawing.Point(45, 67)
        Me.business_fax.Name = "business_fax"
        Me.business_fax.Size = New System.Drawing.Size(107, 20)
        Me.business_fax.TabIndex = 30
        Me.business_fax.Text = "Business Fax"
        Me.business_fax.UseVisualStyleBackColor = True
        '
        'Res
        '
        Me.Res.AutoSize = True
        Me.Res.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Res.Location = New System.Drawing.Point(105, 161)
        Me.Res.Name = "Res"
        Me.Res.Size = New System.Drawing.Size(149, 20)
        Me.Res.TabIndex = 21
        Me.Res.Text = "Residential Address"
        Me.Res.UseVisualStyleBackColor = True
        '
        'post
        '
        Me.post.AutoSize = True
        Me.post.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.post.Location = New System.Drawing.Point(279, 161)
        Me.post.Name = "post"
        Me.post.Size = New System.Drawing.Size(119, 20)
        Me.post.TabIndex = 22
        Me.post.Text = "Postal Address"
        Me.post.UseVisualStyleBackColor = True
        '
        'Phone
        '
        Me.Phone.AutoSize = True
        Me.Phone.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Phone.Location = New System.Drawing.Point(438, 161)
        Me.Phone.Name = "Phone"
        Me.Phone.Size = New System.Drawing.Size(109, 20)
        Me.Phone.TabIndex = 23
        Me.Phone.Text = "Family Phone"
        Me.Phone.UseVisualStyleBackColor = True
        '
        'fm_mobile
        '
        Me.fm_mobile.AutoSize = True
        Me.fm_mobile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fm_mobile.Location = New System.Drawing.Point(105, 187)
        Me.fm_mobile.Name = "fm_mobile"
        Me.fm_mobile.Size = New System.Drawing.Size(111, 20)
        Me.fm_mobile.TabIndex = 24
        Me.fm_mobile.Text = "Family Mobile"
        Me.fm_mobile.UseVisualStyleBackColor = True
        '
        'fm_fax
        '
        Me.fm_fax.AutoSize = True
        Me.fm_fax.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fm_fax.Location = New System.Drawing.Point(279, 187)
        Me.fm_fax.Name = "fm_fax"
        Me.fm_fax.Size = New System.Drawing.Size(92, 20)
        Me.fm_fax.TabIndex = 25
        Me.fm_fax.Text = "Family Fax"
        Me.fm_fax.UseVisualStyleBackColor = True
        '
        'fm_email
        '
        Me.fm_email.AutoSize = True
        Me.fm_email.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fm_email.Location = New System.Drawing.Point(438, 187)
        Me.fm_email.Name = "fm_email"
        Me.fm_email.Size = New System.Drawing.Size(104, 20)
        Me.fm_email.TabIndex = 26
        Me.fm_email.Text = "Family Email"
        Me.fm_email.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(9, 13)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(166, 16)
        Me.Label4.TabIndex = 266
        Me.Label4.Text = "Individual Data to Include..."
        '
        'EventLog1
        '
        Me.EventLog1.SynchronizingObject = Me
        '
        'Selection_Panel
        '
        Me.Selection_Panel.Controls.Add(Me.GroupBox2)
        Me.Selection_Panel.Controls.Add(Me.Publish_check)
        Me.Selection_Panel.Controls.Add(Me.publish_hidden_data)
        Me.Selection_Panel.Controls.Add(Me.in_panel)
        Me.Selection_Panel.Controls.Add(Me.btn_add_Groups)
        Me.Selection_Panel.Controls.Add(Me.Btn_Notes)
        Me.Selection_Panel.Controls.Add(Me.fm_email)
        Me.Selection_Panel.Controls.Add(Me.fm_fax)
        Me.Selection_Panel.Controls.Add(Me.fm_mobile)
        Me.Selection_Panel.Controls.Add(Me.Phone)
        Me.Selection_Panel.Controls.Add(Me.post)
        Me.Selection_Panel.Controls.Add(Me.Res)
        Me.Selection_Panel.Controls.Add(Me.Label3)
        Me.Selection_Panel.Controls.Add(Me.Google_Groups)
        Me.Selection_Panel.Controls.Add(Me.Label2)
        Me.Selection_Panel.Enabled = False
        Me.Selection_Panel.Location = New System.Drawing.Point(384, 144)
        Me.Selection_Panel.Name = "Selection_Panel"
        Me.Selection_Panel.Size = New System.Drawing.Size(617, 519)
        Me.Selection_Panel.TabIndex = 270
        '
        'GroupBox2
        '
        Me.GroupBox2.Location = New System.Drawing.Point(10, 63)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(595, 2)
        Me.GroupBox2.TabIndex = 278
        Me.GroupBox2.TabStop = False
        '
        'Publish_check
        '
        Me.Publish_check.AutoSize = True
        Me.Publish_check.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Publish_check.Location = New System.Drawing.Point(105, 367)
        Me.Publish_check.Name = "Publish_check"
        Me.Publish_check.Size = New System.Drawing.Size(276, 20)
        Me.Publish_check.TabIndex = 33
        Me.Publish_check.Text = "Only publish if selected data exist in Notes"
        Me.Publish_check.UseVisualStyleBackColor = True
        '
        'publish_hidden_data
        '
        Me.publish_hidden_data.AutoSize = True
        Me.publish_hidden_data.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.publish_hidden_data.Location = New System.Drawing.Point(30, 91)
        Me.publish_hidden_data.Name = "publish_hidden_data"
        Me.publish_hidden_data.Size = New System.Drawing.Size(150, 20)
        Me.publish_hidden_data.TabIndex = 20
        Me.publish_hidden_data.Text = "Publish Hidden Data"
        Me.publish_hidden_data.UseVisualStyleBackColor = True
        '
        'in_panel
        '
        Me.in_panel.Controls.Add(Me.p_mobile)
        Me.in_panel.Controls.Add(Me.Label4)
        Me.in_panel.Controls.Add(Me.business_fax)
        Me.in_panel.Controls.Add(Me.business_Phone)
        Me.in_panel.Controls.Add(Me.business_email)
        Me.in_panel.Controls.Add(Me.Personal_email)
        Me.in_panel.Controls.Add(Me.birthdate)
        Me.in_panel.Enabled = False
        Me.in_panel.Location = New System.Drawing.Point(60, 224)
        Me.in_panel.Name = "in_panel"
        Me.in_panel.Size = New System.Drawing.Size(521, 106)
        Me.in_panel.TabIndex = 270
        '
        'p_mobile
        '
        Me.p_mobile.AutoSize = True
        Me.p_mobile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.p_mobile.Location = New System.Drawing.Point(219, 41)
        Me.p_mobile.Name = "p_mobile"
        Me.p_mobile.Size = New System.Drawing.Size(125, 20)
        Me.p_mobile.TabIndex = 28
        Me.p_mobile.Text = "Personal Mobile"
        Me.p_mobile.UseVisualStyleBackColor = True
        '
        'btn_add_Groups
        '
        Me.btn_add_Groups.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_add_Groups.Image = CType(resources.GetObject("btn_add_Groups.Image"), System.Drawing.Image)
        Me.btn_add_Groups.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_add_Groups.Location = New System.Drawing.Point(456, 8)
        Me.btn_add_Groups.Name = "btn_add_Groups"
        Me.btn_add_Groups.Size = New System.Drawing.Size(43, 43)
        Me.btn_add_Groups.TabIndex = 15
        Me.btn_add_Groups.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_add_Groups.UseVisualStyleBackColor = True
        '
        'Btn_Notes
        '
        Me.Btn_Notes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Notes.Image = CType(resources.GetObject("Btn_Notes.Image"), System.Drawing.Image)
        Me.Btn_Notes.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Notes.Location = New System.Drawing.Point(105, 403)
        Me.Btn_Notes.Name = "Btn_Notes"
        Me.Btn_Notes.Size = New System.Drawing.Size(103, 43)
        Me.Btn_Notes.TabIndex = 34
        Me.Btn_Notes.Text = "Notes"
        Me.Btn_Notes.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Notes.UseVisualStyleBackColor = True
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton_Close, Me.ToolStripSeparator5, Me.ToolStripButton_Load, Me.ToolStripButton_Publish, Me.ToolStripSeparator6, Me.ToolStripButton_Filters, Me.ToolStripSeparator7, Me.ToolStripButton1_save, Me.ToolStripButton2_retrieve, Me.ToolStripSeparator4, Me.ToolStripDropDownButton_Toolbox, Me.Drop_Tool_Help})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1008, 54)
        Me.ToolStrip1.TabIndex = 271
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton_Close
        '
        Me.ToolStripButton_Close.AutoSize = False
        Me.ToolStripButton_Close.Image = CType(resources.GetObject("ToolStripButton_Close.Image"), System.Drawing.Image)
        Me.ToolStripButton_Close.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Close.Name = "ToolStripButton_Close"
        Me.ToolStripButton_Close.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Close.Text = "E&xit"
        Me.ToolStripButton_Close.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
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
        'ToolStripButton_Publish
        '
        Me.ToolStripButton_Publish.AutoSize = False
        Me.ToolStripButton_Publish.Enabled = False
        Me.ToolStripButton_Publish.Image = CType(resources.GetObject("ToolStripButton_Publish.Image"), System.Drawing.Image)
        Me.ToolStripButton_Publish.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Publish.Name = "ToolStripButton_Publish"
        Me.ToolStripButton_Publish.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Publish.Text = "&Publish"
        Me.ToolStripButton_Publish.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripButton_Filters
        '
        Me.ToolStripButton_Filters.AutoSize = False
        Me.ToolStripButton_Filters.Image = CType(resources.GetObject("ToolStripButton_Filters.Image"), System.Drawing.Image)
        Me.ToolStripButton_Filters.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Filters.Name = "ToolStripButton_Filters"
        Me.ToolStripButton_Filters.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Filters.Text = "&Filters"
        Me.ToolStripButton_Filters.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripButton1_save
        '
        Me.ToolStripButton1_save.AutoSize = False
        Me.ToolStripButton1_save.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tool_Save_Record, Me.Tool_Save_As})
        Me.ToolStripButton1_save.Image = CType(resources.GetObject("ToolStripButton1_save.Image"), System.Drawing.Image)
        Me.ToolStripButton1_save.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1_save.Name = "ToolStripButton1_save"
        Me.ToolStripButton1_save.ShowDropDownArrow = False
        Me.ToolStripButton1_save.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton1_save.Text = "Sa&ve"
        Me.ToolStripButton1_save.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Tool_Save_Record
        '
        Me.Tool_Save_Record.Image = CType(resources.GetObject("Tool_Save_Record.Image"), System.Drawing.Image)
        Me.Tool_Save_Record.Name = "Tool_Save_Record"
        Me.Tool_Save_Record.Size = New System.Drawing.Size(123, 22)
        Me.Tool_Save_Record.Text = "Save"
        '
        'Tool_Save_As
        '
        Me.Tool_Save_As.Image = CType(resources.GetObject("Tool_Save_As.Image"), System.Drawing.Image)
        Me.Tool_Save_As.Name = "Tool_Save_As"
        Me.Tool_Save_As.Size = New System.Drawing.Size(123, 22)
        Me.Tool_Save_As.Text = "Save As..."
        '
        'ToolStripButton2_retrieve
        '
        Me.ToolStripButton2_retrieve.AutoSize = False
        Me.ToolStripButton2_retrieve.Image = CType(resources.GetObject("ToolStripButton2_retrieve.Image"), System.Drawing.Image)
        Me.ToolStripButton2_retrieve.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2_retrieve.Name = "ToolStripButton2_retrieve"
        Me.ToolStripButton2_retrieve.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton2_retrieve.Text = "Retrie&ve"
        Me.ToolStripButton2_retrieve.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripDropDownButton_Toolbox
        '
        Me.ToolStripDropDownButton_Toolbox.AutoSize = False
        Me.ToolStripDropDownButton_Toolbox.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem_Groups, Me.ToolStripMenuItem_QuickDate, Me.ToolStripSeparator9, Me.ToolStripMenuItem4, Me.ToolStripSeparator1, Me.ToolStripMenuItem_Scribble, Me.ToolStripSeparator10, Me.ToolStripMenuItem_Manual, Me.ToolStripMenuItem6, Me.ToolStripSeparator12, Me.ToolStripMenuItem_Navigate, Me.ToolStripMenuItem_Exit})
        Me.ToolStripDropDownButton_Toolbox.Image = CType(resources.GetObject("ToolStripDropDownButton_Toolbox.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton_Toolbox.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton_Toolbox.Name = "ToolStripDropDownButton_Toolbox"
        Me.ToolStripDropDownButton_Toolbox.ShowDropDownArrow = False
        Me.ToolStripDropDownButton_Toolbox.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripDropDownButton_Toolbox.Text = "Tool&Box"
        Me.ToolStripDropDownButton_Toolbox.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Image = CType(resources.GetObject("ToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(203, 22)
        Me.ToolStripMenuItem1.Text = "Family "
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
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(200, 6)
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
        'Drop_Tool_Help
        '
        Me.Drop_Tool_Help.AutoSize = False
        Me.Drop_Tool_Help.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_Family, Me.ToolStripSeparator3, Me.Drop_Tool_About})
        Me.Drop_Tool_Help.Image = CType(resources.GetObject("Drop_Tool_Help.Image"), System.Drawing.Image)
        Me.Drop_Tool_Help.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Drop_Tool_Help.Name = "Drop_Tool_Help"
        Me.Drop_Tool_Help.ShowDropDownArrow = False
        Me.Drop_Tool_Help.Size = New System.Drawing.Size(65, 51)
        Me.Drop_Tool_Help.Text = "&Help"
        Me.Drop_Tool_Help.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripMenuItem_Family
        '
        Me.ToolStripMenuItem_Family.Image = CType(resources.GetObject("ToolStripMenuItem_Family.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem_Family.Name = "ToolStripMenuItem_Family"
        Me.ToolStripMenuItem_Family.Size = New System.Drawing.Size(107, 22)
        Me.ToolStripMenuItem_Family.Text = "Help"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(104, 6)
        '
        'Drop_Tool_About
        '
        Me.Drop_Tool_About.Image = CType(resources.GetObject("Drop_Tool_About.Image"), System.Drawing.Image)
        Me.Drop_Tool_About.Name = "Drop_Tool_About"
        Me.Drop_Tool_About.Size = New System.Drawing.Size(107, 22)
        Me.Drop_Tool_About.Text = "About"
        '
        'Show_Hidden
        '
        Me.Show_Hidden.AutoSize = True
        Me.Show_Hidden.Enabled = False
        Me.Show_Hidden.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Show_Hidden.Location = New System.Drawing.Point(44, 153)
        Me.Show_Hidden.Name = "Show_Hidden"
        Me.Show_Hidden.Size = New System.Drawing.Size(224, 20)
        Me.Show_Hidden.TabIndex = 3
        Me.Show_Hidden.Text = "Show Hidden Individual Surname"
        Me.Show_Hidden.UseVisualStyleBackColor = True
        '
        'Individual_Surname
        '
        Me.Individual_Surname.AutoSize = True
        Me.Individual_Surname.Enabled = False
        Me.Individual_Surname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Individual_Surname.Location = New System.Drawing.Point(22, 127)
        Me.Individual_Surname.Name = "Individual_Surname"
        Me.Individual_Surname.Size = New System.Drawing.Size(224, 20)
        Me.Individual_Surname.TabIndex = 2
        Me.Individual_Surname.Text = "Use Individual Surname if it exists"
        Me.Individual_Surname.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(394, 127)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(595, 2)
        Me.GroupBox1.TabIndex = 279
        Me.GroupBox1.TabStop = False
        '
        'btn_Instructions
        '
        Me.btn_Instructions.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Instructions.Image = CType(resources.GetObject("btn_Instructions.Image"), System.Drawing.Image)
        Me.btn_Instructions.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Instructions.Location = New System.Drawing.Point(572, 74)
        Me.btn_Instructions.Name = "btn_Instructions"
        Me.btn_Instructions.Size = New System.Drawing.Size(262, 43)
        Me.btn_Instructions.TabIndex = 277
        Me.btn_Instructions.Text = "Smartphone Connection Instructions"
        Me.btn_Instructions.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Instructions.UseVisualStyleBackColor = True
        '
        'Btn_Tag_all
        '
        Me.Btn_Tag_all.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Btn_Tag_all.Enabled = False
        Me.Btn_Tag_all.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Tag_all.Image = CType(resources.GetObject("Btn_Tag_all.Image"), System.Drawing.Image)
        Me.Btn_Tag_all.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Tag_all.Location = New System.Drawing.Point(22, 629)
        Me.Btn_Tag_all.Name = "Btn_Tag_all"
        Me.Btn_Tag_all.Size = New System.Drawing.Size(108, 43)
        Me.Btn_Tag_all.TabIndex = 5
        Me.Btn_Tag_all.Text = "Tag All"
        Me.Btn_Tag_all.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Tag_all.UseVisualStyleBackColor = True
        '
        'btn_Untag_all
        '
        Me.btn_Untag_all.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_Untag_all.Enabled = False
        Me.btn_Untag_all.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Untag_all.Image = CType(resources.GetObject("btn_Untag_all.Image"), System.Drawing.Image)
        Me.btn_Untag_all.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Untag_all.Location = New System.Drawing.Point(133, 629)
        Me.btn_Untag_all.Name = "btn_Untag_all"
        Me.btn_Untag_all.Size = New System.Drawing.Size(108, 43)
        Me.btn_Untag_all.TabIndex = 6
        Me.btn_Untag_all.Text = "UnTag All"
        Me.btn_Untag_all.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Untag_all.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Location = New System.Drawing.Point(378, 74)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(2, 600)
        Me.GroupBox3.TabIndex = 280
        Me.GroupBox3.TabStop = False
        '
        'SmartPhone_Main_Menu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1008, 691)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btn_Instructions)
        Me.Controls.Add(Me.people)
        Me.Controls.Add(Me.Individual_Surname)
        Me.Controls.Add(Me.Show_Hidden)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Selection_Panel)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Btn_Tag_all)
        Me.Controls.Add(Me.btn_Untag_all)
        Me.Controls.Add(Me.load_individuals)
        Me.Controls.Add(Me.load_families)
        Me.Controls.Add(Me.Label_Tag)
        Me.Controls.Add(Me.Label_loaded)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "SmartPhone_Main_Menu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "295"
        Me.Text = "Pastoral Care Smartphone Contacts"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.EventLog1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Selection_Panel.ResumeLayout(False)
        Me.Selection_Panel.PerformLayout()
        Me.in_panel.ResumeLayout(False)
        Me.in_panel.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents people As System.Windows.Forms.CheckedListBox
    Friend WithEvents load_individuals As System.Windows.Forms.RadioButton
    Friend WithEvents load_families As System.Windows.Forms.RadioButton
    Friend WithEvents Label_loaded As System.Windows.Forms.Label
    Friend WithEvents Label_Tag As System.Windows.Forms.Label
    Friend WithEvents Btn_Tag_all As System.Windows.Forms.Button
    Friend WithEvents btn_Untag_all As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents tag_fam As System.Windows.Forms.RadioButton
    Friend WithEvents tag_in As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Google_Groups As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents birthdate As System.Windows.Forms.CheckBox
    Friend WithEvents Personal_email As System.Windows.Forms.CheckBox
    Friend WithEvents business_Phone As System.Windows.Forms.CheckBox
    Friend WithEvents business_email As System.Windows.Forms.CheckBox
    Friend WithEvents business_fax As System.Windows.Forms.CheckBox
    Friend WithEvents Res As System.Windows.Forms.CheckBox
    Friend WithEvents post As System.Windows.Forms.CheckBox
    Friend WithEvents Phone As System.Windows.Forms.CheckBox
    Friend WithEvents fm_mobile As System.Windows.Forms.CheckBox
    Friend WithEvents fm_fax As System.Windows.Forms.CheckBox
    Friend WithEvents fm_email As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Btn_Notes As System.Windows.Forms.Button
    Friend WithEvents btn_add_Groups As System.Windows.Forms.Button
    Friend WithEvents EventLog1 As System.Diagnostics.EventLog
    Friend WithEvents Selection_Panel As System.Windows.Forms.Panel
    Friend WithEvents in_panel As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton_Close As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_Load As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton_Publish As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_Filters As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton2_retrieve As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Drop_Tool_Help As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripMenuItem_Family As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Drop_Tool_About As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton1_save As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents Tool_Save_Record As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Tool_Save_As As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents p_mobile As System.Windows.Forms.CheckBox
    Friend WithEvents Individual_Surname As System.Windows.Forms.CheckBox
    Friend WithEvents Show_Hidden As System.Windows.Forms.CheckBox
    Friend WithEvents publish_hidden_data As System.Windows.Forms.CheckBox
    Friend WithEvents Publish_check As System.Windows.Forms.CheckBox
    Friend WithEvents btn_Instructions As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents ToolStripDropDownButton_Toolbox As ToolStripDropDownButton
    Friend WithEvents ToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_Groups As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_QuickDate As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As ToolStripSeparator
    Friend WithEvents ToolStripMenuItem4 As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents ToolStripMenuItem_Scribble As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As ToolStripSeparator
    Friend WithEvents ToolStripMenuItem_Manual As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As ToolStripSeparator
    Friend WithEvents ToolStripMenuItem_Navigate As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_Exit As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As ToolStripMenuItem
End Class
