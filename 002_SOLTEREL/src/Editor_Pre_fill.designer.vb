<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Editor_Pre_fill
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Editor_Pre_fill))
        Dim DataGridViewCellStyle73 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle74 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle75 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle76 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Enter_Name = New System.Windows.Forms.TextBox()
        Me.Child_list = New System.Windows.Forms.ListBox()
        Me.Adult_list = New System.Windows.Forms.ListBox()
        Me.Btn_Family_Add = New System.Windows.Forms.Button()
        Me.btn_Occupation_build = New System.Windows.Forms.Button()
        Me.Occupation = New System.Windows.Forms.ComboBox()
        Me.Title = New System.Windows.Forms.ComboBox()
        Me.Gender = New System.Windows.Forms.ComboBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Gender_label = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.BirthDate = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Mobile_Phone = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Personal_Email = New System.Windows.Forms.TextBox()
        Me.Preffered_Name = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Other_Surname = New System.Windows.Forms.TextBox()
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
        Me.Surname = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Family_Phone = New System.Windows.Forms.TextBox()
        Me.Family_Mobile = New System.Windows.Forms.TextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Family_email = New System.Windows.Forms.TextBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Btn_Family_Edit = New System.Windows.Forms.Button()
        Me.Btn_Family_Delete = New System.Windows.Forms.Button()
        Me.Btn_Family_up = New System.Windows.Forms.Button()
        Me.Btn_Family_down = New System.Windows.Forms.Button()
        Me.btn_prefill = New System.Windows.Forms.Button()
        Me.btn_Skip = New System.Windows.Forms.Button()
        Me.Individual_Condition = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Family_Condition = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btn_Help = New System.Windows.Forms.Button()
        Me.Birth_Age = New System.Windows.Forms.Label()
        Me.Family_Members = New System.Windows.Forms.ListBox()
        Me.details_panel = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.User_Family_Members = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.details_panel.SuspendLayout()
        CType(Me.User_Family_Members, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(89, 168)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(38, 16)
        Me.Label7.TabIndex = 90
        Me.Label7.Text = "Child"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(89, 101)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(38, 16)
        Me.Label6.TabIndex = 89
        Me.Label6.Text = "Adult"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(89, 59)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(108, 16)
        Me.Label5.TabIndex = 88
        Me.Label5.Text = "New Name Entry"
        '
        'Enter_Name
        '
        Me.Enter_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Enter_Name.Location = New System.Drawing.Point(92, 78)
        Me.Enter_Name.MaxLength = 30
        Me.Enter_Name.Name = "Enter_Name"
        Me.Enter_Name.Size = New System.Drawing.Size(194, 22)
        Me.Enter_Name.TabIndex = 2
        '
        'Child_list
        '
        Me.Child_list.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Child_list.FormattingEnabled = True
        Me.Child_list.ItemHeight = 16
        Me.Child_list.Location = New System.Drawing.Point(92, 187)
        Me.Child_list.Name = "Child_list"
        Me.Child_list.Size = New System.Drawing.Size(195, 148)
        Me.Child_list.TabIndex = 4
        '
        'Adult_list
        '
        Me.Adult_list.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Adult_list.FormattingEnabled = True
        Me.Adult_list.ItemHeight = 16
        Me.Adult_list.Location = New System.Drawing.Point(92, 120)
        Me.Adult_list.Name = "Adult_list"
        Me.Adult_list.Size = New System.Drawing.Size(195, 36)
        Me.Adult_list.TabIndex = 3
        '
        'Btn_Family_Add
        '
        Me.Btn_Family_Add.Enabled = False
        Me.Btn_Family_Add.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Family_Add.Image = CType(resources.GetObject("Btn_Family_Add.Image"), System.Drawing.Image)
        Me.Btn_Family_Add.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Family_Add.Location = New System.Drawing.Point(308, 77)
        Me.Btn_Family_Add.Name = "Btn_Family_Add"
        Me.Btn_Family_Add.Size = New System.Drawing.Size(76, 35)
        Me.Btn_Family_Add.TabIndex = 5
        Me.Btn_Family_Add.Text = "&Add"
        Me.Btn_Family_Add.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Family_Add.UseVisualStyleBackColor = True
        '
        'btn_Occupation_build
        '
        Me.btn_Occupation_build.Location = New System.Drawing.Point(365, 98)
        Me.btn_Occupation_build.Name = "btn_Occupation_build"
        Me.btn_Occupation_build.Size = New System.Drawing.Size(31, 24)
        Me.btn_Occupation_build.TabIndex = 13
        Me.btn_Occupation_build.Text = "- - -"
        Me.btn_Occupation_build.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn_Occupation_build.UseVisualStyleBackColor = True
        '
        'Occupation
        '
        Me.Occupation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Occupation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Occupation.FormattingEnabled = True
        Me.Occupation.Location = New System.Drawing.Point(156, 98)
        Me.Occupation.Name = "Occupation"
        Me.Occupation.Size = New System.Drawing.Size(203, 24)
        Me.Occupation.TabIndex = 12
        '
        'Title
        '
        Me.Title.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Title.FormattingEnabled = True
        Me.Title.Location = New System.Drawing.Point(156, 129)
        Me.Title.MaxLength = 20
        Me.Title.Name = "Title"
        Me.Title.Size = New System.Drawing.Size(203, 24)
        Me.Title.TabIndex = 14
        '
        'Gender
        '
        Me.Gender.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Gender.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Gender.FormattingEnabled = True
        Me.Gender.Location = New System.Drawing.Point(155, 64)
        Me.Gender.Name = "Gender"
        Me.Gender.Size = New System.Drawing.Size(203, 24)
        Me.Gender.TabIndex = 11
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(75, 102)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(76, 16)
        Me.Label32.TabIndex = 175
        Me.Label32.Text = "Occupation"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Gender_label
        '
        Me.Gender_label.AutoSize = True
        Me.Gender_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Gender_label.Location = New System.Drawing.Point(98, 68)
        Me.Gender_label.Name = "Gender_label"
        Me.Gender_label.Size = New System.Drawing.Size(53, 16)
        Me.Gender_label.TabIndex = 174
        Me.Gender_label.Text = "Gender"
        Me.Gender_label.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(27, 34)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(124, 16)
        Me.Label4.TabIndex = 173
        Me.Label4.Text = "Individual Condition"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(85, 217)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(66, 16)
        Me.Label39.TabIndex = 177
        Me.Label39.Text = "Birth Date"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'BirthDate
        '
        Me.BirthDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BirthDate.Location = New System.Drawing.Point(156, 214)
        Me.BirthDate.MaxLength = 10
        Me.BirthDate.Name = "BirthDate"
        Me.BirthDate.Size = New System.Drawing.Size(94, 22)
        Me.BirthDate.TabIndex = 17
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(61, 245)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(91, 16)
        Me.Label37.TabIndex = 178
        Me.Label37.Text = "Mobile Phone"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Mobile_Phone
        '
        Me.Mobile_Phone.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mobile_Phone.Location = New System.Drawing.Point(156, 242)
        Me.Mobile_Phone.MaxLength = 20
        Me.Mobile_Phone.Name = "Mobile_Phone"
        Me.Mobile_Phone.Size = New System.Drawing.Size(287, 22)
        Me.Mobile_Phone.TabIndex = 18
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(52, 274)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(99, 16)
        Me.Label36.TabIndex = 181
        Me.Label36.Text = "Personal Email"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Personal_Email
        '
        Me.Personal_Email.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Personal_Email.Location = New System.Drawing.Point(156, 270)
        Me.Personal_Email.MaxLength = 80
        Me.Personal_Email.Name = "Personal_Email"
        Me.Personal_Email.Size = New System.Drawing.Size(287, 22)
        Me.Personal_Email.TabIndex = 19
        '
        'Preffered_Name
        '
        Me.Preffered_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Preffered_Name.Location = New System.Drawing.Point(156, 158)
        Me.Preffered_Name.MaxLength = 30
        Me.Preffered_Name.Name = "Preffered_Name"
        Me.Preffered_Name.Size = New System.Drawing.Size(287, 22)
        Me.Preffered_Name.TabIndex = 15
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(54, 190)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(97, 16)
        Me.Label38.TabIndex = 185
        Me.Label38.Text = "Other Surname"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Other_Surname
        '
        Me.Other_Surname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Other_Surname.Location = New System.Drawing.Point(156, 186)
        Me.Other_Surname.MaxLength = 30
        Me.Other_Surname.Name = "Other_Surname"
        Me.Other_Surname.Size = New System.Drawing.Size(287, 22)
        Me.Other_Surname.TabIndex = 16
        '
        'Residential_suburb_add
        '
        Me.Residential_suburb_add.Location = New System.Drawing.Point(353, 461)
        Me.Residential_suburb_add.Name = "Residential_suburb_add"
        Me.Residential_suburb_add.Size = New System.Drawing.Size(31, 24)
        Me.Residential_suburb_add.TabIndex = 23
        Me.Residential_suburb_add.Text = "- - -"
        Me.Residential_suburb_add.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Residential_suburb_add.UseVisualStyleBackColor = True
        '
        'Residential_country
        '
        Me.Residential_country.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Residential_country.FormattingEnabled = True
        Me.Residential_country.Location = New System.Drawing.Point(90, 550)
        Me.Residential_country.MaxLength = 30
        Me.Residential_country.Name = "Residential_country"
        Me.Residential_country.Size = New System.Drawing.Size(293, 24)
        Me.Residential_country.TabIndex = 28
        '
        'Residential_state
        '
        Me.Residential_state.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Residential_state.FormattingEnabled = True
        Me.Residential_state.Location = New System.Drawing.Point(90, 520)
        Me.Residential_state.MaxLength = 10
        Me.Residential_state.Name = "Residential_state"
        Me.Residential_state.Size = New System.Drawing.Size(293, 24)
        Me.Residential_state.TabIndex = 27
        '
        'Label57
        '
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(6, 553)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(79, 21)
        Me.Label57.TabIndex = 257
        Me.Label57.Text = "Country"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Residential_ref
        '
        Me.Residential_ref.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Residential_ref.Location = New System.Drawing.Point(334, 491)
        Me.Residential_ref.MaxLength = 3
        Me.Residential_ref.Name = "Residential_ref"
        Me.Residential_ref.Size = New System.Drawing.Size(49, 22)
        Me.Residential_ref.TabIndex = 26
        '
        'Label56
        '
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(292, 493)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(39, 21)
        Me.Label56.TabIndex = 255
        Me.Label56.Text = "Ref"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Residential_map
        '
        Me.Residential_map.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Residential_map.Location = New System.Drawing.Point(238, 492)
        Me.Residential_map.MaxLength = 3
        Me.Residential_map.Name = "Residential_map"
        Me.Residential_map.Size = New System.Drawing.Size(49, 22)
        Me.Residential_map.TabIndex = 25
        '
        'Label55
        '
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(199, 494)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(35, 21)
        Me.Label55.TabIndex = 253
        Me.Label55.Text = "Map"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label54
        '
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.ForeColor = System.Drawing.Color.Black
        Me.Label54.Location = New System.Drawing.Point(87, 384)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(136, 15)
        Me.Label54.TabIndex = 252
        Me.Label54.Text = "Residential Address"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(6, 522)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(79, 21)
        Me.Label8.TabIndex = 251
        Me.Label8.Text = "State"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(30, 465)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(55, 21)
        Me.Label10.TabIndex = 250
        Me.Label10.Text = "Suburb"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(9, 493)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(76, 21)
        Me.Label11.TabIndex = 249
        Me.Label11.Text = "Postcode"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(32, 404)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(52, 21)
        Me.Label12.TabIndex = 248
        Me.Label12.Text = "Street"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Residential_suburb
        '
        Me.Residential_suburb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Residential_suburb.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Residential_suburb.FormattingEnabled = True
        Me.Residential_suburb.Location = New System.Drawing.Point(90, 462)
        Me.Residential_suburb.MaxLength = 30
        Me.Residential_suburb.Name = "Residential_suburb"
        Me.Residential_suburb.Size = New System.Drawing.Size(241, 24)
        Me.Residential_suburb.TabIndex = 22
        '
        'Residential_postcode
        '
        Me.Residential_postcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Residential_postcode.Location = New System.Drawing.Point(90, 492)
        Me.Residential_postcode.MaxLength = 20
        Me.Residential_postcode.Name = "Residential_postcode"
        Me.Residential_postcode.Size = New System.Drawing.Size(100, 22)
        Me.Residential_postcode.TabIndex = 24
        '
        'Residential_street2
        '
        Me.Residential_street2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Residential_street2.Location = New System.Drawing.Point(90, 433)
        Me.Residential_street2.MaxLength = 50
        Me.Residential_street2.Name = "Residential_street2"
        Me.Residential_street2.Size = New System.Drawing.Size(293, 22)
        Me.Residential_street2.TabIndex = 21
        '
        'Residential_street
        '
        Me.Residential_street.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Residential_street.Location = New System.Drawing.Point(90, 402)
        Me.Residential_street.MaxLength = 50
        Me.Residential_street.Name = "Residential_street"
        Me.Residential_street.Size = New System.Drawing.Size(294, 22)
        Me.Residential_street.TabIndex = 20
        '
        'Surname
        '
        Me.Surname.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Surname.Location = New System.Drawing.Point(92, 9)
        Me.Surname.MaxLength = 30
        Me.Surname.Name = "Surname"
        Me.Surname.Size = New System.Drawing.Size(292, 26)
        Me.Surname.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 20)
        Me.Label1.TabIndex = 262
        Me.Label1.Text = "Surname"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(503, 405)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(87, 16)
        Me.Label2.TabIndex = 264
        Me.Label2.Text = "Home Phone"
        '
        'Family_Phone
        '
        Me.Family_Phone.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Family_Phone.Location = New System.Drawing.Point(595, 402)
        Me.Family_Phone.MaxLength = 20
        Me.Family_Phone.Name = "Family_Phone"
        Me.Family_Phone.Size = New System.Drawing.Size(287, 22)
        Me.Family_Phone.TabIndex = 29
        '
        'Family_Mobile
        '
        Me.Family_Mobile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Family_Mobile.Location = New System.Drawing.Point(595, 430)
        Me.Family_Mobile.MaxLength = 20
        Me.Family_Mobile.Name = "Family_Mobile"
        Me.Family_Mobile.Size = New System.Drawing.Size(287, 22)
        Me.Family_Mobile.TabIndex = 30
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(498, 434)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(92, 16)
        Me.Label65.TabIndex = 266
        Me.Label65.Text = "Family Mobile"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Family_email
        '
        Me.Family_email.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Family_email.Location = New System.Drawing.Point(595, 458)
        Me.Family_email.MaxLength = 80
        Me.Family_email.Name = "Family_email"
        Me.Family_email.Size = New System.Drawing.Size(287, 22)
        Me.Family_email.TabIndex = 31
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(451, 462)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(139, 16)
        Me.Label59.TabIndex = 268
        Me.Label59.Text = "Family Email Address"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(115, 134)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(34, 16)
        Me.Label33.TabIndex = 271
        Me.Label33.Text = "Title"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Btn_Family_Edit
        '
        Me.Btn_Family_Edit.Enabled = False
        Me.Btn_Family_Edit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Family_Edit.Image = CType(resources.GetObject("Btn_Family_Edit.Image"), System.Drawing.Image)
        Me.Btn_Family_Edit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Family_Edit.Location = New System.Drawing.Point(309, 116)
        Me.Btn_Family_Edit.Margin = New System.Windows.Forms.Padding(4)
        Me.Btn_Family_Edit.Name = "Btn_Family_Edit"
        Me.Btn_Family_Edit.Size = New System.Drawing.Size(76, 34)
        Me.Btn_Family_Edit.TabIndex = 6
        Me.Btn_Family_Edit.Text = "Edit"
        Me.Btn_Family_Edit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Family_Edit.UseVisualStyleBackColor = True
        '
        'Btn_Family_Delete
        '
        Me.Btn_Family_Delete.Enabled = False
        Me.Btn_Family_Delete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Family_Delete.Image = CType(resources.GetObject("Btn_Family_Delete.Image"), System.Drawing.Image)
        Me.Btn_Family_Delete.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Family_Delete.Location = New System.Drawing.Point(308, 186)
        Me.Btn_Family_Delete.Name = "Btn_Family_Delete"
        Me.Btn_Family_Delete.Size = New System.Drawing.Size(76, 35)
        Me.Btn_Family_Delete.TabIndex = 7
        Me.Btn_Family_Delete.Text = "Delete"
        Me.Btn_Family_Delete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Family_Delete.UseVisualStyleBackColor = True
        '
        'Btn_Family_up
        '
        Me.Btn_Family_up.Enabled = False
        Me.Btn_Family_up.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Family_up.Image = CType(resources.GetObject("Btn_Family_up.Image"), System.Drawing.Image)
        Me.Btn_Family_up.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Family_up.Location = New System.Drawing.Point(308, 227)
        Me.Btn_Family_up.Name = "Btn_Family_up"
        Me.Btn_Family_up.Size = New System.Drawing.Size(76, 35)
        Me.Btn_Family_up.TabIndex = 8
        Me.Btn_Family_up.Text = "Up"
        Me.Btn_Family_up.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Family_up.UseVisualStyleBackColor = True
        '
        'Btn_Family_down
        '
        Me.Btn_Family_down.Enabled = False
        Me.Btn_Family_down.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Family_down.Image = CType(resources.GetObject("Btn_Family_down.Image"), System.Drawing.Image)
        Me.Btn_Family_down.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Family_down.Location = New System.Drawing.Point(308, 268)
        Me.Btn_Family_down.Name = "Btn_Family_down"
        Me.Btn_Family_down.Size = New System.Drawing.Size(76, 35)
        Me.Btn_Family_down.TabIndex = 9
        Me.Btn_Family_down.Text = "Down"
        Me.Btn_Family_down.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Family_down.UseVisualStyleBackColor = True
        '
        'btn_prefill
        '
        Me.btn_prefill.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_prefill.Image = CType(resources.GetObject("btn_prefill.Image"), System.Drawing.Image)
        Me.btn_prefill.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_prefill.Location = New System.Drawing.Point(757, 532)
        Me.btn_prefill.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_prefill.Name = "btn_prefill"
        Me.btn_prefill.Size = New System.Drawing.Size(125, 43)
        Me.btn_prefill.TabIndex = 32
        Me.btn_prefill.Text = "Add"
        Me.btn_prefill.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_prefill.UseVisualStyleBackColor = True
        '
        'btn_Skip
        '
        Me.btn_Skip.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Skip.Image = CType(resources.GetObject("btn_Skip.Image"), System.Drawing.Image)
        Me.btn_Skip.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Skip.Location = New System.Drawing.Point(624, 532)
        Me.btn_Skip.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_Skip.Name = "btn_Skip"
        Me.btn_Skip.Size = New System.Drawing.Size(125, 43)
        Me.btn_Skip.TabIndex = 33
        Me.btn_Skip.Text = "C&ancel"
        Me.btn_Skip.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Skip.UseVisualStyleBackColor = True
        '
        'Individual_Condition
        '
        Me.Individual_Condition.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Individual_Condition.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Individual_Condition.FormattingEnabled = True
        Me.Individual_Condition.Location = New System.Drawing.Point(156, 30)
        Me.Individual_Condition.Name = "Individual_Condition"
        Me.Individual_Condition.Size = New System.Drawing.Size(203, 24)
        Me.Individual_Condition.TabIndex = 10
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(482, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(107, 16)
        Me.Label3.TabIndex = 280
        Me.Label3.Text = "Family Condition"
        '
        'Family_Condition
        '
        Me.Family_Condition.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Family_Condition.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Family_Condition.FormattingEnabled = True
        Me.Family_Condition.Location = New System.Drawing.Point(595, 9)
        Me.Family_Condition.Name = "Family_Condition"
        Me.Family_Condition.Size = New System.Drawing.Size(203, 24)
        Me.Family_Condition.TabIndex = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(12, 41)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(876, 2)
        Me.GroupBox1.TabIndex = 281
        Me.GroupBox1.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Location = New System.Drawing.Point(16, 355)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(876, 2)
        Me.GroupBox2.TabIndex = 282
        Me.GroupBox2.TabStop = False
        '
        'btn_Help
        '
        Me.btn_Help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Help.Image = CType(resources.GetObject("btn_Help.Image"), System.Drawing.Image)
        Me.btn_Help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Help.Location = New System.Drawing.Point(491, 532)
        Me.btn_Help.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_Help.Name = "btn_Help"
        Me.btn_Help.Size = New System.Drawing.Size(125, 43)
        Me.btn_Help.TabIndex = 34
        Me.btn_Help.Text = "&Help"
        Me.btn_Help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Help.UseVisualStyleBackColor = True
        '
        'Birth_Age
        '
        Me.Birth_Age.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Birth_Age.Location = New System.Drawing.Point(256, 217)
        Me.Birth_Age.Name = "Birth_Age"
        Me.Birth_Age.Size = New System.Drawing.Size(130, 18)
        Me.Birth_Age.TabIndex = 284
        '
        'Family_Members
        '
        Me.Family_Members.BackColor = System.Drawing.Color.LightGray
        Me.Family_Members.Enabled = False
        Me.Family_Members.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Family_Members.ForeColor = System.Drawing.Color.Navy
        Me.Family_Members.FormattingEnabled = True
        Me.Family_Members.ItemHeight = 20
        Me.Family_Members.Location = New System.Drawing.Point(308, 541)
        Me.Family_Members.Name = "Family_Members"
        Me.Family_Members.Size = New System.Drawing.Size(172, 164)
        Me.Family_Members.TabIndex = 285
        Me.Family_Members.Visible = False
        '
        'details_panel
        '
        Me.details_panel.Controls.Add(Me.Label9)
        Me.details_panel.Controls.Add(Me.Label34)
        Me.details_panel.Controls.Add(Me.Gender_label)
        Me.details_panel.Controls.Add(Me.Birth_Age)
        Me.details_panel.Controls.Add(Me.Individual_Condition)
        Me.details_panel.Controls.Add(Me.Label33)
        Me.details_panel.Controls.Add(Me.Label38)
        Me.details_panel.Controls.Add(Me.Other_Surname)
        Me.details_panel.Controls.Add(Me.Preffered_Name)
        Me.details_panel.Controls.Add(Me.Label36)
        Me.details_panel.Controls.Add(Me.Personal_Email)
        Me.details_panel.Controls.Add(Me.Mobile_Phone)
        Me.details_panel.Controls.Add(Me.Label37)
        Me.details_panel.Controls.Add(Me.Label39)
        Me.details_panel.Controls.Add(Me.BirthDate)
        Me.details_panel.Controls.Add(Me.Label32)
        Me.details_panel.Controls.Add(Me.Label4)
        Me.details_panel.Controls.Add(Me.btn_Occupation_build)
        Me.details_panel.Controls.Add(Me.Occupation)
        Me.details_panel.Controls.Add(Me.Title)
        Me.details_panel.Controls.Add(Me.Gender)
        Me.details_panel.Enabled = False
        Me.details_panel.Location = New System.Drawing.Point(439, 48)
        Me.details_panel.Name = "details_panel"
        Me.details_panel.Size = New System.Drawing.Size(453, 301)
        Me.details_panel.TabIndex = 286
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(19, 7)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(133, 16)
        Me.Label9.TabIndex = 286
        Me.Label9.Text = "Individual Information"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(9, 162)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(142, 16)
        Me.Label34.TabIndex = 285
        Me.Label34.Text = "Preferred Given Name"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'User_Family_Members
        '
        Me.User_Family_Members.AllowUserToAddRows = False
        Me.User_Family_Members.AllowUserToDeleteRows = False
        Me.User_Family_Members.AllowUserToResizeColumns = False
        Me.User_Family_Members.AllowUserToResizeRows = False
        Me.User_Family_Members.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle73.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle73.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle73.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle73.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle73.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle73.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle73.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.User_Family_Members.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle73
        Me.User_Family_Members.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.User_Family_Members.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn14, Me.DataGridViewTextBoxColumn16, Me.DataGridViewTextBoxColumn17})
        DataGridViewCellStyle74.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle74.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle74.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle74.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle74.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle74.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle74.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.User_Family_Members.DefaultCellStyle = DataGridViewCellStyle74
        Me.User_Family_Members.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.User_Family_Members.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.User_Family_Members.Location = New System.Drawing.Point(117, 541)
        Me.User_Family_Members.MultiSelect = False
        Me.User_Family_Members.Name = "User_Family_Members"
        Me.User_Family_Members.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle75.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle75.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle75.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle75.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle75.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle75.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle75.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.User_Family_Members.RowHeadersDefaultCellStyle = DataGridViewCellStyle75
        Me.User_Family_Members.RowHeadersVisible = False
        Me.User_Family_Members.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.User_Family_Members.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.User_Family_Members.Size = New System.Drawing.Size(185, 176)
        Me.User_Family_Members.TabIndex = 287
        Me.User_Family_Members.Visible = False
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.HeaderText = "C"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.ReadOnly = True
        Me.DataGridViewTextBoxColumn14.Width = 20
        '
        'DataGridViewTextBoxColumn16
        '
        DataGridViewCellStyle76.Format = "f"
        Me.DataGridViewTextBoxColumn16.DefaultCellStyle = DataGridViewCellStyle76
        Me.DataGridViewTextBoxColumn16.FillWeight = 50.0!
        Me.DataGridViewTextBoxColumn16.HeaderText = "Family Data Areas"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.ReadOnly = True
        Me.DataGridViewTextBoxColumn16.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn16.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn16.Width = 162
        '
        'DataGridViewTextBoxColumn17
        '
        Me.DataGridViewTextBoxColumn17.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.Visible = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Navy
        Me.Label13.Location = New System.Drawing.Point(32, 360)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(116, 16)
        Me.Label13.TabIndex = 288
        Me.Label13.Text = "Family Information"
        '
        'Editor_Pre_fill
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 587)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.User_Family_Members)
        Me.Controls.Add(Me.details_panel)
        Me.Controls.Add(Me.Family_Members)
        Me.Controls.Add(Me.btn_Help)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Family_Condition)
        Me.Controls.Add(Me.btn_Skip)
        Me.Controls.Add(Me.btn_prefill)
        Me.Controls.Add(Me.Btn_Family_down)
        Me.Controls.Add(Me.Btn_Family_up)
        Me.Controls.Add(Me.Btn_Family_Delete)
        Me.Controls.Add(Me.Btn_Family_Edit)
        Me.Controls.Add(Me.Family_email)
        Me.Controls.Add(Me.Label59)
        Me.Controls.Add(Me.Family_Mobile)
        Me.Controls.Add(Me.Label65)
        Me.Controls.Add(Me.Family_Phone)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Surname)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Residential_suburb_add)
        Me.Controls.Add(Me.Residential_country)
        Me.Controls.Add(Me.Residential_state)
        Me.Controls.Add(Me.Label57)
        Me.Controls.Add(Me.Residential_ref)
        Me.Controls.Add(Me.Label56)
        Me.Controls.Add(Me.Residential_map)
        Me.Controls.Add(Me.Label55)
        Me.Controls.Add(Me.Label54)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Residential_suburb)
        Me.Controls.Add(Me.Residential_postcode)
        Me.Controls.Add(Me.Residential_street2)
        Me.Controls.Add(Me.Residential_street)
        Me.Controls.Add(Me.Btn_Family_Add)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Enter_Name)
        Me.Controls.Add(Me.Child_list)
        Me.Controls.Add(Me.Adult_list)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Editor_Pre_fill"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "40"
        Me.Text = "Add New Family (Pre Fill)"
        Me.details_panel.ResumeLayout(False)
        Me.details_panel.PerformLayout()
        CType(Me.User_Family_Members, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Enter_Name As System.Windows.Forms.TextBox
    Friend WithEvents Child_list As System.Windows.Forms.ListBox
    Friend WithEvents Adult_list As System.Windows.Forms.ListBox
    Friend WithEvents Btn_Family_Add As System.Windows.Forms.Button
    Friend WithEvents btn_Occupation_build As System.Windows.Forms.Button
    Friend WithEvents Occupation As System.Windows.Forms.ComboBox
    Friend WithEvents Title As System.Windows.Forms.ComboBox
    Friend WithEvents Gender As System.Windows.Forms.ComboBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Gender_label As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents BirthDate As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Mobile_Phone As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Personal_Email As System.Windows.Forms.TextBox
    Friend WithEvents Preffered_Name As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Other_Surname As System.Windows.Forms.TextBox
    Friend WithEvents Residential_suburb_add As System.Windows.Forms.Button
    Friend WithEvents Residential_country As System.Windows.Forms.ComboBox
    Friend WithEvents Residential_state As System.Windows.Forms.ComboBox
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Residential_ref As System.Windows.Forms.TextBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Residential_map As System.Windows.Forms.TextBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Residential_suburb As System.Windows.Forms.ComboBox
    Friend WithEvents Residential_postcode As System.Windows.Forms.TextBox
    Friend WithEvents Residential_street2 As System.Windows.Forms.TextBox
    Friend WithEvents Residential_street As System.Windows.Forms.TextBox
    Friend WithEvents Surname As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Family_Phone As System.Windows.Forms.TextBox
    Friend WithEvents Family_Mobile As System.Windows.Forms.TextBox
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Family_email As System.Windows.Forms.TextBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Btn_Family_Edit As System.Windows.Forms.Button
    Friend WithEvents Btn_Family_Delete As System.Windows.Forms.Button
    Friend WithEvents Btn_Family_up As System.Windows.Forms.Button
    Friend WithEvents Btn_Family_down As System.Windows.Forms.Button
    Friend WithEvents btn_prefill As System.Windows.Forms.Button
    Friend WithEvents btn_Skip As System.Windows.Forms.Button
    Friend WithEvents Individual_Condition As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Family_Condition As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btn_Help As System.Windows.Forms.Button
    Friend WithEvents Birth_Age As System.Windows.Forms.Label
    Friend WithEvents Family_Members As System.Windows.Forms.ListBox
    Friend WithEvents details_panel As System.Windows.Forms.Panel
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Private WithEvents User_Family_Members As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
End Class
