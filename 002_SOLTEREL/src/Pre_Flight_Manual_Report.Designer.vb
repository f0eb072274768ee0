<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pre_Flight_Manual_Report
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Pre_Flight_Manual_Report))
        Me.birthdate = New System.Windows.Forms.CheckBox()
        Me.other_surname = New System.Windows.Forms.CheckBox()
        Me.Middle_Name = New System.Windows.Forms.CheckBox()
        Me.mobile = New System.Windows.Forms.CheckBox()
        Me.Personal_email = New System.Windows.Forms.CheckBox()
        Me.Occupation = New System.Windows.Forms.CheckBox()
        Me.business_Phone = New System.Windows.Forms.CheckBox()
        Me.title = New System.Windows.Forms.CheckBox()
        Me.business_fax = New System.Windows.Forms.CheckBox()
        Me.business_email = New System.Windows.Forms.CheckBox()
        Me.status = New System.Windows.Forms.CheckBox()
        Me.in_group = New System.Windows.Forms.CheckBox()
        Me.ministry = New System.Windows.Forms.CheckBox()
        Me.sms_list = New System.Windows.Forms.CheckBox()
        Me.school_year = New System.Windows.Forms.CheckBox()
        Me.medical = New System.Windows.Forms.CheckBox()
        Me.relationship = New System.Windows.Forms.CheckBox()
        Me.Gender = New System.Windows.Forms.CheckBox()
        Me.email_list = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.in_date = New System.Windows.Forms.CheckedListBox()
        Me.flexi = New System.Windows.Forms.CheckedListBox()
        Me.Other_contact = New System.Windows.Forms.CheckBox()
        Me.fm_fax = New System.Windows.Forms.CheckBox()
        Me.post = New System.Windows.Forms.CheckBox()
        Me.fm_email = New System.Windows.Forms.CheckBox()
        Me.Res = New System.Windows.Forms.CheckBox()
        Me.fm_mobile = New System.Windows.Forms.CheckBox()
        Me.Phone = New System.Windows.Forms.CheckBox()
        Me.family_group = New System.Windows.Forms.CheckBox()
        Me.fm_condition = New System.Windows.Forms.CheckBox()
        Me.family_events = New System.Windows.Forms.CheckBox()
        Me.visitation = New System.Windows.Forms.CheckBox()
        Me.in_condition = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.fm_date = New System.Windows.Forms.CheckedListBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.opt_family_Memo = New System.Windows.Forms.CheckBox()
        Me.create_edit = New System.Windows.Forms.CheckBox()
        Me.Preffered_Name = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.post_notes = New System.Windows.Forms.CheckBox()
        Me.Pre = New System.Windows.Forms.CheckBox()
        Me.Notebook_Personal = New System.Windows.Forms.CheckBox()
        Me.notebook_visitation = New System.Windows.Forms.CheckBox()
        Me.notebook_general = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Portraits = New System.Windows.Forms.CheckBox()
        Me.btn_Hidden = New System.Windows.Forms.Button()
        Me.btn_help = New System.Windows.Forms.Button()
        Me.btn_clear = New System.Windows.Forms.Button()
        Me.Btn_filter = New System.Windows.Forms.Button()
        Me.Btn_Cancel = New System.Windows.Forms.Button()
        Me.Btn_ok = New System.Windows.Forms.Button()
        Me.Person_ID = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'birthdate
        '
        Me.birthdate.AutoSize = True
        Me.birthdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.birthdate.Location = New System.Drawing.Point(37, 147)
        Me.birthdate.Name = "birthdate"
        Me.birthdate.Size = New System.Drawing.Size(85, 20)
        Me.birthdate.TabIndex = 4
        Me.birthdate.Text = "Birth Date"
        Me.birthdate.UseVisualStyleBackColor = True
        '
        'other_surname
        '
        Me.other_surname.AutoSize = True
        Me.other_surname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.other_surname.Location = New System.Drawing.Point(37, 173)
        Me.other_surname.Name = "other_surname"
        Me.other_surname.Size = New System.Drawing.Size(116, 20)
        Me.other_surname.TabIndex = 5
        Me.other_surname.Text = "Other Surname"
        Me.other_surname.UseVisualStyleBackColor = True
        '
        'Middle_Name
        '
        Me.Middle_Name.AutoSize = True
        Me.Middle_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Middle_Name.Location = New System.Drawing.Point(37, 199)
        Me.Middle_Name.Name = "Middle_Name"
        Me.Middle_Name.Size = New System.Drawing.Size(108, 20)
        Me.Middle_Name.TabIndex = 6
        Me.Middle_Name.Text = "Middle Name"
        Me.Middle_Name.UseVisualStyleBackColor = True
        '
        'mobile
        '
        Me.mobile.AutoSize = True
        Me.mobile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mobile.Location = New System.Drawing.Point(37, 251)
        Me.mobile.Name = "mobile"
        Me.mobile.Size = New System.Drawing.Size(125, 20)
        Me.mobile.TabIndex = 8
        Me.mobile.Text = "Personal Mobile"
        Me.mobile.UseVisualStyleBackColor = True
        '
        'Personal_email
        '
        Me.Personal_email.AutoSize = True
        Me.Personal_email.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Personal_email.Location = New System.Drawing.Point(37, 225)
        Me.Personal_email.Name = "Personal_email"
        Me.Personal_email.Size = New System.Drawing.Size(118, 20)
        Me.Personal_email.TabIndex = 7
        Me.Personal_email.Text = "Personal Email"
        Me.Personal_email.UseVisualStyleBackColor = True
        '
        'Occupation
        '
        Me.Occupation.AutoSize = True
        Me.Occupation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Occupation.Location = New System.Drawing.Point(240, 69)
        Me.Occupation.Name = "Occupation"
        Me.Occupation.Size = New System.Drawing.Size(95, 20)
        Me.Occupation.TabIndex = 13
        Me.Occupation.Text = "Occupation"
        Me.Occupation.UseVisualStyleBackColor = True
        '
        'business_Phone
        '
        Me.business_Phone.AutoSize = True
        Me.business_Phone.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.business_Phone.Location = New System.Drawing.Point(37, 277)
        Me.business_Phone.Name = "business_Phone"
        Me.business_Phone.Size = New System.Drawing.Size(124, 20)
        Me.business_Phone.TabIndex = 9
        Me.business_Phone.Text = "Business Phone"
        Me.business_Phone.UseVisualStyleBackColor = True
        '
        'title
        '
        Me.title.AutoSize = True
        Me.title.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.title.Location = New System.Drawing.Point(37, 121)
        Me.title.Name = "title"
        Me.title.Size = New System.Drawing.Size(53, 20)
        Me.title.TabIndex = 3
        Me.title.Text = "Title"
        Me.title.UseVisualStyleBackColor = True
        '
        'business_fax
        '
        Me.business_fax.AutoSize = True
        Me.business_fax.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.business_fax.Location = New System.Drawing.Point(37, 329)
        Me.business_fax.Name = "business_fax"
        Me.business_fax.Size = New System.Drawing.Size(107, 20)
        Me.business_fax.TabIndex = 11
        Me.business_fax.Text = "Business Fax"
        Me.business_fax.UseVisualStyleBackColor = True
        '
        'business_email
        '
        Me.business_email.AutoSize = True
        Me.business_email.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.business_email.Location = New System.Drawing.Point(37, 303)
        Me.business_email.Name = "business_email"
        Me.business_email.Size = New System.Drawing.Size(119, 20)
        Me.business_email.TabIndex = 10
        Me.business_email.Text = "Business Email"
        Me.business_email.UseVisualStyleBackColor = True
        '
        'status
        '
        Me.status.AutoSize = True
        Me.status.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.status.Location = New System.Drawing.Point(240, 95)
        Me.status.Name = "status"
        Me.status.Size = New System.Drawing.Size(64, 20)
        Me.status.TabIndex = 14
        Me.status.Text = "Status"
        Me.status.UseVisualStyleBackColor = True
        '
        'in_group
        '
        Me.in_group.AutoSize = True
        Me.in_group.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.in_group.Location = New System.Drawing.Point(240, 121)
        Me.in_group.Name = "in_group"
        Me.in_group.Size = New System.Drawing.Size(131, 20)
        Me.in_group.TabIndex = 15
        Me.in_group.Text = "Individual Groups"
        Me.in_group.UseVisualStyleBackColor = True
        '
        'ministry
        '
        Me.ministry.AutoSize = True
        Me.ministry.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ministry.Location = New System.Drawing.Point(240, 147)
        Me.ministry.Name = "ministry"
        Me.ministry.Size = New System.Drawing.Size(72, 20)
        Me.ministry.TabIndex = 16
        Me.ministry.Text = "Ministry"
        Me.ministry.UseVisualStyleBackColor = True
        '
        'sms_list
        '
        Me.sms_list.AutoSize = True
        Me.sms_list.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sms_list.Location = New System.Drawing.Point(240, 225)
        Me.sms_list.Name = "sms_list"
        Me.sms_list.Size = New System.Drawing.Size(86, 20)
        Me.sms_list.TabIndex = 19
        Me.sms_list.Text = "SMS Lists"
        Me.sms_list.UseVisualStyleBackColor = True
        '
        'school_year
        '
        Me.school_year.AutoSize = True
        Me.school_year.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.school_year.Location = New System.Drawing.Point(240, 43)
        Me.school_year.Name = "school_year"
        Me.school_year.Size = New System.Drawing.Size(101, 20)
        Me.school_year.TabIndex = 12
        Me.school_year.Text = "School Year"
        Me.school_year.UseVisualStyleBackColor = True
        '
        'medical
        '
        Me.medical.AutoSize = True
        Me.medical.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.medical.Location = New System.Drawing.Point(240, 173)
        Me.medical.Name = "medical"
        Me.medical.Size = New System.Drawing.Size(75, 20)
        Me.medical.TabIndex = 17
        Me.medical.Text = "Medical"
        Me.medical.UseVisualStyleBackColor = True
        '
        'relationship
        '
        Me.relationship.AutoSize = True
        Me.relationship.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.relationship.Location = New System.Drawing.Point(240, 199)
        Me.relationship.Name = "relationship"
        Me.relationship.Size = New System.Drawing.Size(102, 20)
        Me.relationship.TabIndex = 18
        Me.relationship.Text = "Relationship"
        Me.relationship.UseVisualStyleBackColor = True
        '
        'Gender
        '
        Me.Gender.AutoSize = True
        Me.Gender.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Gender.Location = New System.Drawing.Point(37, 69)
        Me.Gender.Name = "Gender"
        Me.Gender.Size = New System.Drawing.Size(72, 20)
        Me.Gender.TabIndex = 1
        Me.Gender.Text = "Gender"
        Me.Gender.UseVisualStyleBackColor = True
        '
        'email_list
        '
        Me.email_list.AutoSize = True
        Me.email_list.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.email_list.Location = New System.Drawing.Point(240, 251)
        Me.email_list.Name = "email_list"
        Me.email_list.Size = New System.Drawing.Size(91, 20)
        Me.email_list.TabIndex = 20
        Me.email_list.Text = "Email Lists"
        Me.email_list.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(33, 354)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 16)
        Me.Label1.TabIndex = 30
        Me.Label1.Text = "Individual Dates"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(34, 456)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(76, 16)
        Me.Label2.TabIndex = 32
        Me.Label2.Text = "Flexi Fields"
        '
        'in_date
        '
        Me.in_date.CheckOnClick = True
        Me.in_date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.in_date.FormattingEnabled = True
        Me.in_date.Location = New System.Drawing.Point(38, 372)
        Me.in_date.Name = "in_date"
        Me.in_date.Size = New System.Drawing.Size(260, 72)
        Me.in_date.TabIndex = 21
        '
        'flexi
        '
        Me.flexi.CheckOnClick = True
        Me.flexi.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.flexi.FormattingEnabled = True
        Me.flexi.Location = New System.Drawing.Point(37, 475)
        Me.flexi.Name = "flexi"
        Me.flexi.Size = New System.Drawing.Size(260, 72)
        Me.flexi.TabIndex = 22
        '
        'Other_contact
        '
        Me.Other_contact.AutoSize = True
        Me.Other_contact.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Other_contact.Location = New System.Drawing.Point(406, 198)
        Me.Other_contact.Name = "Other_contact"
        Me.Other_contact.Size = New System.Drawing.Size(114, 20)
        Me.Other_contact.TabIndex = 29
        Me.Other_contact.Text = "Other Contacts"
        Me.Other_contact.UseVisualStyleBackColor = True
        '
        'fm_fax
        '
        Me.fm_fax.AutoSize = True
        Me.fm_fax.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fm_fax.Location = New System.Drawing.Point(406, 146)
        Me.fm_fax.Name = "fm_fax"
        Me.fm_fax.Size = New System.Drawing.Size(92, 20)
        Me.fm_fax.TabIndex = 27
        Me.fm_fax.Text = "Family Fax"
        Me.fm_fax.UseVisualStyleBackColor = True
        '
        'post
        '
        Me.post.AutoSize = True
        Me.post.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.post.Location = New System.Drawing.Point(406, 68)
        Me.post.Name = "post"
        Me.post.Size = New System.Drawing.Size(119, 20)
        Me.post.TabIndex = 24
        Me.post.Text = "Postal Address"
        Me.post.UseVisualStyleBackColor = True
        '
        'fm_email
        '
        Me.fm_email.AutoSize = True
        Me.fm_email.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fm_email.Location = New System.Drawing.Point(406, 172)
        Me.fm_email.Name = "fm_email"
        Me.fm_email.Size = New System.Drawing.Size(104, 20)
        Me.fm_email.TabIndex = 28
        Me.fm_email.Text = "Family Email"
        Me.fm_email.UseVisualStyleBackColor = True
        '
        'Res
        '
        Me.Res.AutoSize = True
        Me.Res.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Res.Location = New System.Drawing.Point(406, 42)
        Me.Res.Name = "Res"
        Me.Res.Size = New System.Drawing.Size(149, 20)
        Me.Res.TabIndex = 23
        Me.Res.Text = "Residential Address"
        Me.Res.UseVisualStyleBackColor = True
        '
        'fm_mobile
        '
        Me.fm_mobile.AutoSize = True
        Me.fm_mobile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fm_mobile.Location = New System.Drawing.Point(406, 120)
        Me.fm_mobile.Name = "fm_mobile"
        Me.fm_mobile.Size = New System.Drawing.Size(111, 20)
        Me.fm_mobile.TabIndex = 26
        Me.fm_mobile.Text = "Family Mobile"
        Me.fm_mobile.UseVisualStyleBackColor = True
        '
        'Phone
        '
        Me.Phone.AutoSize = True
        Me.Phone.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Phone.Location = New System.Drawing.Point(406, 94)
        Me.Phone.Name = "Phone"
        Me.Phone.Size = New System.Drawing.Size(66, 20)
        Me.Phone.TabIndex = 25
        Me.Phone.Text = "Phone"
        Me.Phone.UseVisualStyleBackColor = True
        '
        'family_group
        '
        Me.family_group.AutoSize = True
        Me.family_group.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.family_group.Location = New System.Drawing.Point(406, 224)
        Me.family_group.Name = "family_group"
        Me.family_group.Size = New System.Drawing.Size(107, 20)
        Me.family_group.TabIndex = 30
        Me.family_group.Text = "Family Group"
        Me.family_group.UseVisualStyleBackColor = True
        '
        'fm_condition
        '
        Me.fm_condition.AutoSize = True
        Me.fm_condition.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fm_condition.Location = New System.Drawing.Point(600, 43)
        Me.fm_condition.Name = "fm_condition"
        Me.fm_condition.Size = New System.Drawing.Size(126, 20)
        Me.fm_condition.TabIndex = 36
        Me.fm_condition.Text = "Family Condition"
        Me.fm_condition.UseVisualStyleBackColor = True
        '
        'family_events
        '
        Me.family_events.AutoSize = True
        Me.family_events.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.family_events.Location = New System.Drawing.Point(406, 250)
        Me.family_events.Name = "family_events"
        Me.family_events.Size = New System.Drawing.Size(111, 20)
        Me.family_events.TabIndex = 31
        Me.family_events.Text = "Family Events"
        Me.family_events.UseVisualStyleBackColor = True
        '
        'visitation
        '
        Me.visitation.AutoSize = True
        Me.visitation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.visitation.Location = New System.Drawing.Point(406, 276)
        Me.visitation.Name = "visitation"
        Me.visitation.Size = New System.Drawing.Size(150, 20)
        Me.visitation.TabIndex = 32
        Me.visitation.Text = "Visitation Completed"
        Me.visitation.UseVisualStyleBackColor = True
        '
        'in_condition
        '
        Me.in_condition.AutoSize = True
        Me.in_condition.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.in_condition.Location = New System.Drawing.Point(37, 43)
        Me.in_condition.Name = "in_condition"
        Me.in_condition.Size = New System.Drawing.Size(143, 20)
        Me.in_condition.TabIndex = 0
        Me.in_condition.Text = "Individual Condition"
        Me.in_condition.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(403, 354)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(87, 16)
        Me.Label3.TabIndex = 48
        Me.Label3.Text = "Family Dates"
        '
        'fm_date
        '
        Me.fm_date.CheckOnClick = True
        Me.fm_date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fm_date.FormattingEnabled = True
        Me.fm_date.Location = New System.Drawing.Point(406, 373)
        Me.fm_date.Name = "fm_date"
        Me.fm_date.Size = New System.Drawing.Size(260, 174)
        Me.fm_date.TabIndex = 35
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(25, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(128, 20)
        Me.Label5.TabIndex = 54
        Me.Label5.Text = "Individual Details"
        '
        'opt_family_Memo
        '
        Me.opt_family_Memo.AutoSize = True
        Me.opt_family_Memo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt_family_Memo.Location = New System.Drawing.Point(600, 95)
        Me.opt_family_Memo.Name = "opt_family_Memo"
        Me.opt_family_Memo.Size = New System.Drawing.Size(133, 20)
        Me.opt_family_Memo.TabIndex = 38
        Me.opt_family_Memo.Text = "Family File Memo"
        Me.opt_family_Memo.UseVisualStyleBackColor = True
        '
        'create_edit
        '
        Me.create_edit.AutoSize = True
        Me.create_edit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.create_edit.Location = New System.Drawing.Point(600, 69)
        Me.create_edit.Name = "create_edit"
        Me.create_edit.Size = New System.Drawing.Size(241, 20)
        Me.create_edit.TabIndex = 37
        Me.create_edit.Text = "Family File Created && Last Edit Date"
        Me.create_edit.UseVisualStyleBackColor = True
        '
        'Preffered_Name
        '
        Me.Preffered_Name.AutoSize = True
        Me.Preffered_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Preffered_Name.Location = New System.Drawing.Point(37, 95)
        Me.Preffered_Name.Name = "Preffered_Name"
        Me.Preffered_Name.Size = New System.Drawing.Size(170, 20)
        Me.Preffered_Name.TabIndex = 2
        Me.Preffered_Name.Text = "Preferred / Actual Name"
        Me.Preffered_Name.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(391, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(107, 20)
        Me.Label4.TabIndex = 62
        Me.Label4.Text = "Family Details"
        '
        'post_notes
        '
        Me.post_notes.AutoSize = True
        Me.post_notes.Enabled = False
        Me.post_notes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.post_notes.Location = New System.Drawing.Point(428, 326)
        Me.post_notes.Name = "post_notes"
        Me.post_notes.Size = New System.Drawing.Size(196, 20)
        Me.post_notes.TabIndex = 34
        Me.post_notes.Text = "Include Post Visitation Notes"
        Me.post_notes.UseVisualStyleBackColor = True
        '
        'Pre
        '
        Me.Pre.AutoSize = True
        Me.Pre.Enabled = False
        Me.Pre.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pre.Location = New System.Drawing.Point(428, 300)
        Me.Pre.Name = "Pre"
        Me.Pre.Size = New System.Drawing.Size(190, 20)
        Me.Pre.TabIndex = 33
        Me.Pre.Text = "Include Pre Visitation Notes"
        Me.Pre.UseVisualStyleBackColor = True
        '
        'Notebook_Personal
        '
        Me.Notebook_Personal.AutoSize = True
        Me.Notebook_Personal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Notebook_Personal.Location = New System.Drawing.Point(600, 172)
        Me.Notebook_Personal.Name = "Notebook_Personal"
        Me.Notebook_Personal.Size = New System.Drawing.Size(216, 20)
        Me.Notebook_Personal.TabIndex = 41
        Me.Notebook_Personal.Text = "Personal Notes  from NoteBook"
        Me.Notebook_Personal.UseVisualStyleBackColor = True
        '
        'notebook_visitation
        '
        Me.notebook_visitation.AutoSize = True
        Me.notebook_visitation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.notebook_visitation.Location = New System.Drawing.Point(600, 146)
        Me.notebook_visitation.Name = "notebook_visitation"
        Me.notebook_visitation.Size = New System.Drawing.Size(259, 20)
        Me.notebook_visitation.TabIndex = 40
        Me.notebook_visitation.Text = "Family Visitation Notes  from NoteBook"
        Me.notebook_visitation.UseVisualStyleBackColor = True
        '
        'notebook_general
        '
        Me.notebook_general.AutoSize = True
        Me.notebook_general.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.notebook_general.Location = New System.Drawing.Point(600, 120)
        Me.notebook_general.Name = "notebook_general"
        Me.notebook_general.Size = New System.Drawing.Size(250, 20)
        Me.notebook_general.TabIndex = 39
        Me.notebook_general.Text = "Family General Notes from NoteBook"
        Me.notebook_general.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(380, 9)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(2, 538)
        Me.GroupBox1.TabIndex = 68
        Me.GroupBox1.TabStop = False
        '
        'Portraits
        '
        Me.Portraits.AutoSize = True
        Me.Portraits.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Portraits.Location = New System.Drawing.Point(600, 198)
        Me.Portraits.Name = "Portraits"
        Me.Portraits.Size = New System.Drawing.Size(122, 20)
        Me.Portraits.TabIndex = 42
        Me.Portraits.Text = "Include Portraits"
        Me.Portraits.UseVisualStyleBackColor = True
        '
        'btn_Hidden
        '
        Me.btn_Hidden.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Hidden.Image = CType(resources.GetObject("btn_Hidden.Image"), System.Drawing.Image)
        Me.btn_Hidden.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Hidden.Location = New System.Drawing.Point(37, 561)
        Me.btn_Hidden.Name = "btn_Hidden"
        Me.btn_Hidden.Size = New System.Drawing.Size(110, 43)
        Me.btn_Hidden.TabIndex = 69
        Me.btn_Hidden.Text = "Hidden"
        Me.btn_Hidden.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Hidden.UseVisualStyleBackColor = True
        Me.btn_Hidden.Visible = False
        '
        'btn_help
        '
        Me.btn_help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_help.Image = CType(resources.GetObject("btn_help.Image"), System.Drawing.Image)
        Me.btn_help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_help.Location = New System.Drawing.Point(276, 561)
        Me.btn_help.Name = "btn_help"
        Me.btn_help.Size = New System.Drawing.Size(110, 43)
        Me.btn_help.TabIndex = 47
        Me.btn_help.Text = "&Help"
        Me.btn_help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_help.UseVisualStyleBackColor = True
        '
        'btn_clear
        '
        Me.btn_clear.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_clear.Image = CType(resources.GetObject("btn_clear.Image"), System.Drawing.Image)
        Me.btn_clear.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_clear.Location = New System.Drawing.Point(392, 561)
        Me.btn_clear.Name = "btn_clear"
        Me.btn_clear.Size = New System.Drawing.Size(110, 43)
        Me.btn_clear.TabIndex = 46
        Me.btn_clear.Text = "Clear"
        Me.btn_clear.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_clear.UseVisualStyleBackColor = True
        '
        'Btn_filter
        '
        Me.Btn_filter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_filter.Image = CType(resources.GetObject("Btn_filter.Image"), System.Drawing.Image)
        Me.Btn_filter.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_filter.Location = New System.Drawing.Point(624, 561)
        Me.Btn_filter.Name = "Btn_filter"
        Me.Btn_filter.Size = New System.Drawing.Size(110, 43)
        Me.Btn_filter.TabIndex = 44
        Me.Btn_filter.Text = "Date Filter"
        Me.Btn_filter.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_filter.UseVisualStyleBackColor = True
        '
        'Btn_Cancel
        '
        Me.Btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Cancel.Image = CType(resources.GetObject("Btn_Cancel.Image"), System.Drawing.Image)
        Me.Btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Cancel.Location = New System.Drawing.Point(508, 561)
        Me.Btn_Cancel.Name = "Btn_Cancel"
        Me.Btn_Cancel.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Cancel.TabIndex = 45
        Me.Btn_Cancel.Text = "C&ancel"
        Me.Btn_Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Cancel.UseVisualStyleBackColor = True
        '
        'Btn_ok
        '
        Me.Btn_ok.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_ok.Image = CType(resources.GetObject("Btn_ok.Image"), System.Drawing.Image)
        Me.Btn_ok.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_ok.Location = New System.Drawing.Point(740, 561)
        Me.Btn_ok.Name = "Btn_ok"
        Me.Btn_ok.Size = New System.Drawing.Size(110, 43)
        Me.Btn_ok.TabIndex = 43
        Me.Btn_ok.Text = "Con&tinue"
        Me.Btn_ok.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_ok.UseVisualStyleBackColor = True
        '
        'Person_ID
        '
        Me.Person_ID.AutoSize = True
        Me.Person_ID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Person_ID.Location = New System.Drawing.Point(240, 277)
        Me.Person_ID.Name = "Person_ID"
        Me.Person_ID.Size = New System.Drawing.Size(86, 20)
        Me.Person_ID.TabIndex = 71
        Me.Person_ID.Text = "Person ID"
        Me.Person_ID.UseVisualStyleBackColor = True
        '
        'Pre_Flight_Manual_Report
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(872, 614)
        Me.ControlBox = False
        Me.Controls.Add(Me.Person_ID)
        Me.Controls.Add(Me.btn_Hidden)
        Me.Controls.Add(Me.btn_help)
        Me.Controls.Add(Me.Portraits)
        Me.Controls.Add(Me.btn_clear)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Notebook_Personal)
        Me.Controls.Add(Me.notebook_visitation)
        Me.Controls.Add(Me.notebook_general)
        Me.Controls.Add(Me.post_notes)
        Me.Controls.Add(Me.Pre)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Preffered_Name)
        Me.Controls.Add(Me.Btn_filter)
        Me.Controls.Add(Me.create_edit)
        Me.Controls.Add(Me.opt_family_Memo)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.fm_date)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.in_condition)
        Me.Controls.Add(Me.fm_condition)
        Me.Controls.Add(Me.family_events)
        Me.Controls.Add(Me.visitation)
        Me.Controls.Add(Me.family_group)
        Me.Controls.Add(Me.Other_contact)
        Me.Controls.Add(Me.fm_fax)
        Me.Controls.Add(Me.post)
        Me.Controls.Add(Me.fm_email)
        Me.Controls.Add(Me.Res)
        Me.Controls.Add(Me.fm_mobile)
        Me.Controls.Add(Me.Phone)
        Me.Controls.Add(Me.flexi)
        Me.Controls.Add(Me.in_date)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.email_list)
        Me.Controls.Add(Me.Gender)
        Me.Controls.Add(Me.relationship)
        Me.Controls.Add(Me.medical)
        Me.Controls.Add(Me.school_year)
        Me.Controls.Add(Me.sms_list)
        Me.Controls.Add(Me.ministry)
        Me.Controls.Add(Me.in_group)
        Me.Controls.Add(Me.status)
        Me.Controls.Add(Me.business_email)
        Me.Controls.Add(Me.business_fax)
        Me.Controls.Add(Me.title)
        Me.Controls.Add(Me.business_Phone)
        Me.Controls.Add(Me.Occupation)
        Me.Controls.Add(Me.Personal_email)
        Me.Controls.Add(Me.mobile)
        Me.Controls.Add(Me.Middle_Name)
        Me.Controls.Add(Me.other_surname)
        Me.Controls.Add(Me.birthdate)
        Me.Controls.Add(Me.Btn_Cancel)
        Me.Controls.Add(Me.Btn_ok)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Pre_Flight_Manual_Report"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "102"
        Me.Text = "Manual Report Settings"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents Btn_ok As System.Windows.Forms.Button
    Friend WithEvents birthdate As System.Windows.Forms.CheckBox
    Friend WithEvents other_surname As System.Windows.Forms.CheckBox
    Friend WithEvents Middle_Name As System.Windows.Forms.CheckBox
    Friend WithEvents mobile As System.Windows.Forms.CheckBox
    Friend WithEvents Personal_email As System.Windows.Forms.CheckBox
    Friend WithEvents Occupation As System.Windows.Forms.CheckBox
    Friend WithEvents business_Phone As System.Windows.Forms.CheckBox
    Friend WithEvents title As System.Windows.Forms.CheckBox
    Friend WithEvents business_fax As System.Windows.Forms.CheckBox
    Friend WithEvents business_email As System.Windows.Forms.CheckBox
    Friend WithEvents status As System.Windows.Forms.CheckBox
    Friend WithEvents in_group As System.Windows.Forms.CheckBox
    Friend WithEvents ministry As System.Windows.Forms.CheckBox
    Friend WithEvents sms_list As System.Windows.Forms.CheckBox
    Friend WithEvents school_year As System.Windows.Forms.CheckBox
    Friend WithEvents medical As System.Windows.Forms.CheckBox
    Friend WithEvents relationship As System.Windows.Forms.CheckBox
    Friend WithEvents Gender As System.Windows.Forms.CheckBox
    Friend WithEvents email_list As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents in_date As System.Windows.Forms.CheckedListBox
    Friend WithEvents flexi As System.Windows.Forms.CheckedListBox
    Friend WithEvents Other_contact As System.Windows.Forms.CheckBox
    Friend WithEvents fm_fax As System.Windows.Forms.CheckBox
    Friend WithEvents post As System.Windows.Forms.CheckBox
    Friend WithEvents fm_email As System.Windows.Forms.CheckBox
    Friend WithEvents Res As System.Windows.Forms.CheckBox
    Friend WithEvents fm_mobile As System.Windows.Forms.CheckBox
    Friend WithEvents Phone As System.Windows.Forms.CheckBox
    Friend WithEvents family_group As System.Windows.Forms.CheckBox
    Friend WithEvents fm_condition As System.Windows.Forms.CheckBox
    Friend WithEvents family_events As System.Windows.Forms.CheckBox
    Friend WithEvents visitation As System.Windows.Forms.CheckBox
    Friend WithEvents in_condition As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents fm_date As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents opt_family_Memo As System.Windows.Forms.CheckBox
    Friend WithEvents create_edit As System.Windows.Forms.CheckBox
    Friend WithEvents Btn_filter As System.Windows.Forms.Button
    Friend WithEvents Preffered_Name As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents post_notes As System.Windows.Forms.CheckBox
    Friend WithEvents Pre As System.Windows.Forms.CheckBox
    Friend WithEvents Notebook_Personal As System.Windows.Forms.CheckBox
    Friend WithEvents notebook_visitation As System.Windows.Forms.CheckBox
    Friend WithEvents notebook_general As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btn_clear As System.Windows.Forms.Button
    Friend WithEvents Portraits As System.Windows.Forms.CheckBox
    Friend WithEvents btn_help As System.Windows.Forms.Button
    Friend WithEvents btn_Hidden As System.Windows.Forms.Button
    Friend WithEvents Person_ID As System.Windows.Forms.CheckBox
End Class
