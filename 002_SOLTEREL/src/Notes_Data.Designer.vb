<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Notes_Data
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Notes_Data))
        Me.p_mobile = New System.Windows.Forms.CheckBox()
        Me.business_fax = New System.Windows.Forms.CheckBox()
        Me.business_Phone = New System.Windows.Forms.CheckBox()
        Me.Occupation = New System.Windows.Forms.CheckBox()
        Me.business_email = New System.Windows.Forms.CheckBox()
        Me.Personal_email = New System.Windows.Forms.CheckBox()
        Me.birthdate = New System.Windows.Forms.CheckBox()
        Me.Personal_Condition = New System.Windows.Forms.CheckBox()
        Me.Gender = New System.Windows.Forms.CheckBox()
        Me.School_year = New System.Windows.Forms.CheckBox()
        Me.other_surname = New System.Windows.Forms.CheckBox()
        Me.Middle_Name = New System.Windows.Forms.CheckBox()
        Me.title = New System.Windows.Forms.CheckBox()
        Me.Family_Condition = New System.Windows.Forms.CheckBox()
        Me.f_Created = New System.Windows.Forms.CheckBox()
        Me.F_edited = New System.Windows.Forms.CheckBox()
        Me.Preffered_Name = New System.Windows.Forms.CheckBox()
        Me.Family_Panel = New System.Windows.Forms.Panel()
        Me.main_panel = New System.Windows.Forms.Panel()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Notes_End = New System.Windows.Forms.RadioButton()
        Me.notes_Start = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.opt_family_Memo = New System.Windows.Forms.CheckBox()
        Me.notebook_visitation = New System.Windows.Forms.CheckBox()
        Me.notebook_general = New System.Windows.Forms.CheckBox()
        Me.Notebook_Personal = New System.Windows.Forms.CheckBox()
        Me.visit_last = New System.Windows.Forms.CheckBox()
        Me.Additional_Comments = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Other_contact = New System.Windows.Forms.CheckBox()
        Me.family_group = New System.Windows.Forms.CheckBox()
        Me.email_list = New System.Windows.Forms.CheckBox()
        Me.sms_list = New System.Windows.Forms.CheckBox()
        Me.flexi = New System.Windows.Forms.CheckedListBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.post_notes = New System.Windows.Forms.CheckBox()
        Me.Pre = New System.Windows.Forms.CheckBox()
        Me.fm_date = New System.Windows.Forms.CheckedListBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.family_events = New System.Windows.Forms.CheckBox()
        Me.visitation = New System.Windows.Forms.CheckBox()
        Me.Btn_filter = New System.Windows.Forms.Button()
        Me.in_date = New System.Windows.Forms.CheckedListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Relationship = New System.Windows.Forms.CheckBox()
        Me.medical = New System.Windows.Forms.CheckBox()
        Me.ministry = New System.Windows.Forms.CheckBox()
        Me.in_group = New System.Windows.Forms.CheckBox()
        Me.Status = New System.Windows.Forms.CheckBox()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.Family_Panel.SuspendLayout()
        Me.main_panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'p_mobile
        '
        Me.p_mobile.AutoSize = True
        Me.p_mobile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.p_mobile.Location = New System.Drawing.Point(206, 14)
        Me.p_mobile.Name = "p_mobile"
        Me.p_mobile.Size = New System.Drawing.Size(125, 20)
        Me.p_mobile.TabIndex = 3
        Me.p_mobile.Text = "Personal Mobile"
        Me.p_mobile.UseVisualStyleBackColor = True
        '
        'business_fax
        '
        Me.business_fax.AutoSize = True
        Me.business_fax.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.business_fax.Location = New System.Drawing.Point(405, 38)
        Me.business_fax.Name = "business_fax"
        Me.business_fax.Size = New System.Drawing.Size(107, 20)
        Me.business_fax.TabIndex = 7
        Me.business_fax.Text = "Business Fax"
        Me.business_fax.UseVisualStyleBackColor = True
        '
        'business_Phone
        '
        Me.business_Phone.AutoSize = True
        Me.business_Phone.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.business_Phone.Location = New System.Drawing.Point(206, 38)
        Me.business_Phone.Name = "business_Phone"
        Me.business_Phone.Size = New System.Drawing.Size(124, 20)
        Me.business_Phone.TabIndex = 6
        Me.business_Phone.Text = "Business Phone"
        Me.business_Phone.UseVisualStyleBackColor = True
        '
        'Occupation
        '
        Me.Occupation.AutoSize = True
        Me.Occupation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Occupation.Location = New System.Drawing.Point(406, 54)
        Me.Occupation.Name = "Occupation"
        Me.Occupation.Size = New System.Drawing.Size(95, 20)
        Me.Occupation.TabIndex = 18
        Me.Occupation.Text = "Occupation"
        Me.Occupation.UseVisualStyleBackColor = True
        '
        'business_email
        '
        Me.business_email.AutoSize = True
        Me.business_email.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.business_email.Location = New System.Drawing.Point(7, 38)
        Me.business_email.Name = "business_email"
        Me.business_email.Size = New System.Drawing.Size(119, 20)
        Me.business_email.TabIndex = 5
        Me.business_email.Text = "Business Email"
        Me.business_email.UseVisualStyleBackColor = True
        '
        'Personal_email
        '
        Me.Personal_email.AutoSize = True
        Me.Personal_email.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Personal_email.Location = New System.Drawing.Point(405, 14)
        Me.Personal_email.Name = "Personal_email"
        Me.Personal_email.Size = New System.Drawing.Size(118, 20)
        Me.Personal_email.TabIndex = 4
        Me.Personal_email.Text = "Personal Email"
        Me.Personal_email.UseVisualStyleBackColor = True
        '
        'birthdate
        '
        Me.birthdate.AutoSize = True
        Me.birthdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.birthdate.Location = New System.Drawing.Point(7, 14)
        Me.birthdate.Name = "birthdate"
        Me.birthdate.Size = New System.Drawing.Size(85, 20)
        Me.birthdate.TabIndex = 2
        Me.birthdate.Text = "Birth Date"
        Me.birthdate.UseVisualStyleBackColor = True
        '
        'Personal_Condition
        '
        Me.Personal_Condition.AutoSize = True
        Me.Personal_Condition.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Personal_Condition.Location = New System.Drawing.Point(207, 2)
        Me.Personal_Condition.Name = "Personal_Condition"
        Me.Personal_Condition.Size = New System.Drawing.Size(143, 20)
        Me.Personal_Condition.TabIndex = 9
        Me.Personal_Condition.Text = "Individual Condition"
        Me.Personal_Condition.UseVisualStyleBackColor = True
        '
        'Gender
        '
        Me.Gender.AutoSize = True
        Me.Gender.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Gender.Location = New System.Drawing.Point(406, 2)
        Me.Gender.Name = "Gender"
        Me.Gender.Size = New System.Drawing.Size(72, 20)
        Me.Gender.TabIndex = 10
        Me.Gender.Text = "Gender"
        Me.Gender.UseVisualStyleBackColor = True
        '
        'School_year
        '
        Me.School_year.AutoSize = True
        Me.School_year.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.School_year.Location = New System.Drawing.Point(602, 28)
        Me.School_year.Name = "School_year"
        Me.School_year.Size = New System.Drawing.Size(101, 20)
        Me.School_year.TabIndex = 15
        Me.School_year.Text = "School Year"
        Me.School_year.UseVisualStyleBackColor = True
        '
        'other_surname
        '
        Me.other_surname.AutoSize = True
        Me.other_surname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.other_surname.Location = New System.Drawing.Point(406, 28)
        Me.other_surname.Name = "other_surname"
        Me.other_surname.Size = New System.Drawing.Size(116, 20)
        Me.other_surname.TabIndex = 14
        Me.other_surname.Text = "Other Surname"
        Me.other_surname.UseVisualStyleBackColor = True
        '
        'Middle_Name
        '
        Me.Middle_Name.AutoSize = True
        Me.Middle_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Middle_Name.Location = New System.Drawing.Point(8, 54)
        Me.Middle_Name.Name = "Middle_Name"
        Me.Middle_Name.Size = New System.Drawing.Size(108, 20)
        Me.Middle_Name.TabIndex = 16
        Me.Middle_Name.Text = "Middle Name"
        Me.Middle_Name.UseVisualStyleBackColor = True
        '
        'title
        '
        Me.title.AutoSize = True
        Me.title.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.title.Location = New System.Drawing.Point(207, 28)
        Me.title.Name = "title"
        Me.title.Size = New System.Drawing.Size(53, 20)
        Me.title.TabIndex = 13
        Me.title.Text = "Title"
        Me.title.UseVisualStyleBackColor = True
        '
        'Family_Condition
        '
        Me.Family_Condition.AutoSize = True
        Me.Family_Condition.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Family_Condition.Location = New System.Drawing.Point(8, 2)
        Me.Family_Condition.Name = "Family_Condition"
        Me.Family_Condition.Size = New System.Drawing.Size(126, 20)
        Me.Family_Condition.TabIndex = 8
        Me.Family_Condition.Text = "Family Condition"
        Me.Family_Condition.UseVisualStyleBackColor = True
        '
        'f_Created
        '
        Me.f_Created.AutoSize = True
        Me.f_Created.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.f_Created.Location = New System.Drawing.Point(8, 28)
        Me.f_Created.Name = "f_Created"
        Me.f_Created.Size = New System.Drawing.Size(143, 20)
        Me.f_Created.TabIndex = 12
        Me.f_Created.Text = "Family File Created"
        Me.f_Created.UseVisualStyleBackColor = True
        '
        'F_edited
        '
        Me.F_edited.AutoSize = True
        Me.F_edited.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.F_edited.Location = New System.Drawing.Point(602, 2)
        Me.F_edited.Name = "F_edited"
        Me.F_edited.Size = New System.Drawing.Size(134, 20)
        Me.F_edited.TabIndex = 11
        Me.F_edited.Text = "Family File Edited"
        Me.F_edited.UseVisualStyleBackColor = True
        '
        'Preffered_Name
        '
        Me.Preffered_Name.AutoSize = True
        Me.Preffered_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Preffered_Name.Location = New System.Drawing.Point(207, 54)
        Me.Preffered_Name.Name = "Preffered_Name"
        Me.Preffered_Name.Size = New System.Drawing.Size(166, 20)
        Me.Preffered_Name.TabIndex = 17
        Me.Preffered_Name.Text = "Preferred/ Actual Name"
        Me.Preffered_Name.UseVisualStyleBackColor = True
        '
        'Family_Panel
        '
        Me.Family_Panel.Controls.Add(Me.p_mobile)
        Me.Family_Panel.Controls.Add(Me.business_fax)
        Me.Family_Panel.Controls.Add(Me.business_Phone)
        Me.Family_Panel.Controls.Add(Me.business_email)
        Me.Family_Panel.Controls.Add(Me.Personal_email)
        Me.Family_Panel.Controls.Add(Me.birthdate)
        Me.Family_Panel.Location = New System.Drawing.Point(17, 12)
        Me.Family_Panel.Name = "Family_Panel"
        Me.Family_Panel.Size = New System.Drawing.Size(740, 61)
        Me.Family_Panel.TabIndex = 280
        '
        'main_panel
        '
        Me.main_panel.Controls.Add(Me.GroupBox3)
        Me.main_panel.Controls.Add(Me.Notes_End)
        Me.main_panel.Controls.Add(Me.notes_Start)
        Me.main_panel.Controls.Add(Me.GroupBox2)
        Me.main_panel.Controls.Add(Me.GroupBox1)
        Me.main_panel.Controls.Add(Me.opt_family_Memo)
        Me.main_panel.Controls.Add(Me.notebook_visitation)
        Me.main_panel.Controls.Add(Me.notebook_general)
        Me.main_panel.Controls.Add(Me.Notebook_Personal)
        Me.main_panel.Controls.Add(Me.visit_last)
        Me.main_panel.Controls.Add(Me.Additional_Comments)
        Me.main_panel.Controls.Add(Me.Label1)
        Me.main_panel.Controls.Add(Me.Other_contact)
        Me.main_panel.Controls.Add(Me.family_group)
        Me.main_panel.Controls.Add(Me.email_list)
        Me.main_panel.Controls.Add(Me.sms_list)
        Me.main_panel.Controls.Add(Me.flexi)
        Me.main_panel.Controls.Add(Me.Label4)
        Me.main_panel.Controls.Add(Me.post_notes)
        Me.main_panel.Controls.Add(Me.Pre)
        Me.main_panel.Controls.Add(Me.fm_date)
        Me.main_panel.Controls.Add(Me.Label3)
        Me.main_panel.Controls.Add(Me.family_events)
        Me.main_panel.Controls.Add(Me.visitation)
        Me.main_panel.Controls.Add(Me.Btn_filter)
        Me.main_panel.Controls.Add(Me.in_date)
        Me.main_panel.Controls.Add(Me.Label2)
        Me.main_panel.Controls.Add(Me.Relationship)
        Me.main_panel.Controls.Add(Me.medical)
        Me.main_panel.Controls.Add(Me.ministry)
        Me.main_panel.Controls.Add(Me.in_group)
        Me.main_panel.Controls.Add(Me.Status)
        Me.main_panel.Controls.Add(Me.Preffered_Name)
        Me.main_panel.Controls.Add(Me.F_edited)
        Me.main_panel.Controls.Add(Me.Btn_Close)
        Me.main_panel.Controls.Add(Me.Occupation)
        Me.main_panel.Controls.Add(Me.f_Created)
        Me.main_panel.Controls.Add(Me.Family_Condition)
        Me.main_panel.Controls.Add(Me.title)
        Me.main_panel.Controls.Add(Me.Personal_Condition)
        Me.main_panel.Controls.Add(Me.Gender)
        Me.main_panel.Controls.Add(Me.School_year)
        Me.main_panel.Controls.Add(Me.other_surname)
        Me.main_panel.Controls.Add(Me.Middle_Name)
        Me.main_panel.Location = New System.Drawing.Point(16, 72)
        Me.main_panel.Name = "main_panel"
        Me.main_panel.Size = New System.Drawing.Size(870, 588)
        Me.main_panel.TabIndex = 292
        '
        'GroupBox3
        '
        Me.GroupBox3.Location = New System.Drawing.Point(8, 523)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(844, 2)
        Me.GroupBox3.TabIndex = 324
        Me.GroupBox3.TabStop = False
        '
        'Notes_End
        '
        Me.Notes_End.AutoSize = True
        Me.Notes_End.Checked = True
        Me.Notes_End.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Notes_End.Location = New System.Drawing.Point(677, 478)
        Me.Notes_End.Name = "Notes_End"
        Me.Notes_End.Size = New System.Drawing.Size(139, 20)
        Me.Notes_End.TabIndex = 42
        Me.Notes_End.TabStop = True
        Me.Notes_End.Text = "At the End of Notes"
        Me.Notes_End.UseVisualStyleBackColor = True
        '
        'notes_Start
        '
        Me.notes_Start.AutoSize = True
        Me.notes_Start.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.notes_Start.Location = New System.Drawing.Point(677, 452)
        Me.notes_Start.Name = "notes_Start"
        Me.notes_Start.Size = New System.Drawing.Size(142, 20)
        Me.notes_Start.TabIndex = 41
        Me.notes_Start.Text = "At the Start of Notes"
        Me.notes_Start.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Location = New System.Drawing.Point(9, 422)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(844, 2)
        Me.GroupBox2.TabIndex = 321
        Me.GroupBox2.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(8, 86)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(844, 2)
        Me.GroupBox1.TabIndex = 320
        Me.GroupBox1.TabStop = False
        '
        'opt_family_Memo
        '
        Me.opt_family_Memo.AutoSize = True
        Me.opt_family_Memo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt_family_Memo.Location = New System.Drawing.Point(603, 100)
        Me.opt_family_Memo.Name = "opt_family_Memo"
        Me.opt_family_Memo.Size = New System.Drawing.Size(133, 20)
        Me.opt_family_Memo.TabIndex = 22
        Me.opt_family_Memo.Text = "Family File Memo"
        Me.opt_family_Memo.UseVisualStyleBackColor = True
        '
        'notebook_visitation
        '
        Me.notebook_visitation.AutoSize = True
        Me.notebook_visitation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.notebook_visitation.Location = New System.Drawing.Point(603, 126)
        Me.notebook_visitation.Name = "notebook_visitation"
        Me.notebook_visitation.Size = New System.Drawing.Size(259, 20)
        Me.notebook_visitation.TabIndex = 26
        Me.notebook_visitation.Text = "Family Visitation Notes  from NoteBook"
        Me.notebook_visitation.UseVisualStyleBackColor = True
        '
        'notebook_general
        '
        Me.notebook_general.AutoSize = True
        Me.notebook_general.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.notebook_general.Location = New System.Drawing.Point(603, 152)
        Me.notebook_general.Name = "notebook_general"
        Me.notebook_general.Size = New System.Drawing.Size(250, 20)
        Me.notebook_general.TabIndex = 30
        Me.notebook_general.Text = "Family General Notes from NoteBook"
        Me.notebook_general.UseVisualStyleBackColor = True
        '
        'Notebook_Personal
        '
        Me.Notebook_Personal.AutoSize = True
        Me.Notebook_Personal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Notebook_Personal.Location = New System.Drawing.Point(603, 178)
        Me.Notebook_Personal.Name = "Notebook_Personal"
        Me.Notebook_Personal.Size = New System.Drawing.Size(216, 20)
        Me.Notebook_Personal.TabIndex = 33
        Me.Notebook_Personal.Text = "Personal Notes  from NoteBook"
        Me.Notebook_Personal.UseVisualStyleBackColor = True
        '
        'visit_last
        '
        Me.visit_last.AutoSize = True
        Me.visit_last.Enabled = False
        Me.visit_last.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.visit_last.Location = New System.Drawing.Point(425, 256)
        Me.visit_last.Name = "visit_last"
        Me.visit_last.Size = New System.Drawing.Size(153, 20)
        Me.visit_last.TabIndex = 36
        Me.visit_last.Text = "last Visitation Record"
        Me.visit_last.UseVisualStyleBackColor = True
        '
        'Additional_Comments
        '
        Me.Additional_Comments.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Additional_Comments.Location = New System.Drawing.Point(8, 451)
        Me.Additional_Comments.MaxLength = 500
        Me.Additional_Comments.Multiline = True
        Me.Additional_Comments.Name = "Additional_Comments"
        Me.Additional_Comments.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Additional_Comments.Size = New System.Drawing.Size(658, 56)
        Me.Additional_Comments.TabIndex = 40
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(5, 432)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(135, 16)
        Me.Label1.TabIndex = 313
        Me.Label1.Text = "Additional Comments"
        '
        'Other_contact
        '
        Me.Other_contact.AutoSize = True
        Me.Other_contact.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Other_contact.Location = New System.Drawing.Point(406, 126)
        Me.Other_contact.Name = "Other_contact"
        Me.Other_contact.Size = New System.Drawing.Size(114, 20)
        Me.Other_contact.TabIndex = 25
        Me.Other_contact.Text = "Other Contacts"
        Me.Other_contact.UseVisualStyleBackColor = True
        '
        'family_group
        '
        Me.family_group.AutoSize = True
        Me.family_group.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.family_group.Location = New System.Drawing.Point(406, 100)
        Me.family_group.Name = "family_group"
        Me.family_group.Size = New System.Drawing.Size(107, 20)
        Me.family_group.TabIndex = 21
        Me.family_group.Text = "Family Group"
        Me.family_group.UseVisualStyleBackColor = True
        '
        'email_list
        '
        Me.email_list.AutoSize = True
        Me.email_list.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.email_list.Location = New System.Drawing.Point(207, 152)
        Me.email_list.Name = "email_list"
        Me.email_list.Size = New System.Drawing.Size(91, 20)
        Me.email_list.TabIndex = 28
        Me.email_list.Text = "Email Lists"
        Me.email_list.UseVisualStyleBackColor = True
        '
        'sms_list
        '
        Me.sms_list.AutoSize = True
        Me.sms_list.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sms_list.Location = New System.Drawing.Point(207, 126)
        Me.sms_list.Name = "sms_list"
        Me.sms_list.Size = New System.Drawing.Size(86, 20)
        Me.sms_list.TabIndex = 24
        Me.sms_list.Text = "SMS Lists"
        Me.sms_list.UseVisualStyleBackColor = True
        '
        'flexi
        '
        Me.flexi.CheckOnClick = True
        Me.flexi.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.flexi.FormattingEnabled = True
        Me.flexi.Location = New System.Drawing.Point(8, 330)
        Me.flexi.Name = "flexi"
        Me.flexi.Size = New System.Drawing.Size(260, 72)
        Me.flexi.TabIndex = 307
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(5, 311)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(76, 16)
        Me.Label4.TabIndex = 308
        Me.Label4.Text = "Flexi Fields"
        '
        'post_notes
        '
        Me.post_notes.AutoSize = True
        Me.post_notes.Enabled = False
        Me.post_notes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.post_notes.Location = New System.Drawing.Point(425, 230)
        Me.post_notes.Name = "post_notes"
        Me.post_notes.Size = New System.Drawing.Size(121, 20)
        Me.post_notes.TabIndex = 35
        Me.post_notes.Text = "Post Visit Notes"
        Me.post_notes.UseVisualStyleBackColor = True
        '
        'Pre
        '
        Me.Pre.AutoSize = True
        Me.Pre.Enabled = False
        Me.Pre.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pre.Location = New System.Drawing.Point(425, 202)
        Me.Pre.Name = "Pre"
        Me.Pre.Size = New System.Drawing.Size(115, 20)
        Me.Pre.TabIndex = 34
        Me.Pre.Text = "Pre Visit Notes"
        Me.Pre.UseVisualStyleBackColor = True
        '
        'fm_date
        '
        Me.fm_date.CheckOnClick = True
        Me.fm_date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fm_date.FormattingEnabled = True
        Me.fm_date.Location = New System.Drawing.Point(406, 296)
        Me.fm_date.Name = "fm_date"
        Me.fm_date.Size = New System.Drawing.Size(260, 106)
        Me.fm_date.TabIndex = 305
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(403, 280)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(87, 16)
        Me.Label3.TabIndex = 306
        Me.Label3.Text = "Family Dates"
        '
        'family_events
        '
        Me.family_events.AutoSize = True
        Me.family_events.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.family_events.Location = New System.Drawing.Point(406, 152)
        Me.family_events.Name = "family_events"
        Me.family_events.Size = New System.Drawing.Size(111, 20)
        Me.family_events.TabIndex = 29
        Me.family_events.Text = "Family Events"
        Me.family_events.UseVisualStyleBackColor = True
        '
        'visitation
        '
        Me.visitation.AutoSize = True
        Me.visitation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.visitation.Location = New System.Drawing.Point(406, 178)
        Me.visitation.Name = "visitation"
        Me.visitation.Size = New System.Drawing.Size(81, 20)
        Me.visitation.TabIndex = 32
        Me.visitation.Text = "Visitation"
        Me.visitation.UseVisualStyleBackColor = True
        '
        'Btn_filter
        '
        Me.Btn_filter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_filter.Image = CType(resources.GetObject("Btn_filter.Image"), System.Drawing.Image)
        Me.Btn_filter.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_filter.Location = New System.Drawing.Point(626, 537)
        Me.Btn_filter.Name = "Btn_filter"
        Me.Btn_filter.Size = New System.Drawing.Size(110, 43)
        Me.Btn_filter.TabIndex = 1
        Me.Btn_filter.Text = "Date Filter"
        Me.Btn_filter.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_filter.UseVisualStyleBackColor = True
        '
        'in_date
        '
        Me.in_date.CheckOnClick = True
        Me.in_date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.in_date.FormattingEnabled = True
        Me.in_date.Location = New System.Drawing.Point(8, 224)
        Me.in_date.Name = "in_date"
        Me.in_date.Size = New System.Drawing.Size(260, 72)
        Me.in_date.TabIndex = 298
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(3, 206)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(104, 16)
        Me.Label2.TabIndex = 299
        Me.Label2.Text = "Individual Dates"
        '
        'Relationship
        '
        Me.Relationship.AutoSize = True
        Me.Relationship.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Relationship.Location = New System.Drawing.Point(207, 100)
        Me.Relationship.Name = "Relationship"
        Me.Relationship.Size = New System.Drawing.Size(102, 20)
        Me.Relationship.TabIndex = 20
        Me.Relationship.Text = "Relationship"
        Me.Relationship.UseVisualStyleBackColor = True
        '
        'medical
        '
        Me.medical.AutoSize = True
        Me.medical.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.medical.Location = New System.Drawing.Point(8, 178)
        Me.medical.Name = "medical"
        Me.medical.Size = New System.Drawing.Size(75, 20)
        Me.medical.TabIndex = 31
        Me.medical.Text = "Medical"
        Me.medical.UseVisualStyleBackColor = True
        '
        'ministry
        '
        Me.ministry.AutoSize = True
        Me.ministry.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ministry.Location = New System.Drawing.Point(8, 152)
        Me.ministry.Name = "ministry"
        Me.ministry.Size = New System.Drawing.Size(72, 20)
        Me.ministry.TabIndex = 27
        Me.ministry.Text = "Ministry"
        Me.ministry.UseVisualStyleBackColor = True
        '
        'in_group
        '
        Me.in_group.AutoSize = True
        Me.in_group.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.in_group.Location = New System.Drawing.Point(8, 126)
        Me.in_group.Name = "in_group"
        Me.in_group.Size = New System.Drawing.Size(131, 20)
        Me.in_group.TabIndex = 23
        Me.in_group.Text = "Individual Groups"
        Me.in_group.UseVisualStyleBackColor = True
        '
        'Status
        '
        Me.Status.AutoSize = True
        Me.Status.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status.Location = New System.Drawing.Point(8, 100)
        Me.Status.Name = "Status"
        Me.Status.Size = New System.Drawing.Size(64, 20)
        Me.Status.TabIndex = 19
        Me.Status.Text = "Status"
        Me.Status.UseVisualStyleBackColor = True
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(743, 537)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 0
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'Notes_Data
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(892, 667)
        Me.ControlBox = False
        Me.Controls.Add(Me.main_panel)
        Me.Controls.Add(Me.Family_Panel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Notes_Data"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Notes Field Data"
        Me.Family_Panel.ResumeLayout(False)
        Me.Family_Panel.PerformLayout()
        Me.main_panel.ResumeLayout(False)
        Me.main_panel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents p_mobile As CheckBox
    Friend WithEvents business_fax As CheckBox
    Friend WithEvents business_Phone As CheckBox
    Friend WithEvents Occupation As CheckBox
    Friend WithEvents business_email As CheckBox
    Friend WithEvents Personal_email As CheckBox
    Friend WithEvents birthdate As CheckBox
    Friend WithEvents Personal_Condition As CheckBox
    Friend WithEvents Gender As CheckBox
    Friend WithEvents School_year As CheckBox
    Friend WithEvents other_surname As CheckBox
    Friend WithEvents Middle_Name As CheckBox
    Friend WithEvents Btn_Close As Button
    Friend WithEvents title As CheckBox
    Friend WithEvents Family_Condition As CheckBox
    Friend WithEvents f_Created As CheckBox
    Friend WithEvents F_edited As CheckBox
    Friend WithEvents Preffered_Name As CheckBox
    Friend WithEvents Family_Panel As Panel
    Friend WithEvents main_panel As Panel
    Friend WithEvents Status As CheckBox
    Friend WithEvents in_group As CheckBox
    Friend WithEvents ministry As CheckBox
    Friend WithEvents medical As CheckBox
    Friend WithEvents Relationship As CheckBox
    Friend WithEvents in_date As CheckedListBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Btn_filter As Button
    Friend WithEvents post_notes As CheckBox
    Friend WithEvents Pre As CheckBox
    Friend WithEvents fm_date As CheckedListBox
    Friend WithEvents Label3 As Label
    Friend WithEvents family_events As CheckBox
    Friend WithEvents visitation As CheckBox
    Friend WithEvents flexi As CheckedListBox
    Friend WithEvents Label4 As Label
    Friend WithEvents email_list As CheckBox
    Friend WithEvents sms_list As CheckBox
    Friend WithEvents family_group As CheckBox
    Friend WithEvents Other_contact As CheckBox
    Friend WithEvents Additional_Comments As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents visit_last As CheckBox
    Friend WithEvents opt_family_Memo As CheckBox
    Friend WithEvents notebook_visitation As CheckBox
    Friend WithEvents notebook_general As CheckBox
    Friend WithEvents Notebook_Personal As CheckBox
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents Notes_End As RadioButton
    Friend WithEvents notes_Start As RadioButton
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents GroupBox1 As GroupBox
End Class
