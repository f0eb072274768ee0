<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Family_Setup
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Family_Setup))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.btn_Add = New System.Windows.Forms.Button()
        Me.Status_in = New System.Windows.Forms.TextBox()
        Me.Status = New System.Windows.Forms.ListBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Btn_Group_Details = New System.Windows.Forms.Button()
        Me.Groups = New System.Windows.Forms.CheckedListBox()
        Me.Group_in = New System.Windows.Forms.TextBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Ministry_in = New System.Windows.Forms.TextBox()
        Me.Ministry = New System.Windows.Forms.ListBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Date_in = New System.Windows.Forms.TextBox()
        Me.In_Date = New System.Windows.Forms.ListBox()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Flexi_Description = New System.Windows.Forms.ListBox()
        Me.flexi_description_in = New System.Windows.Forms.TextBox()
        Me.flexi_in = New System.Windows.Forms.TextBox()
        Me.Flexi = New System.Windows.Forms.ListBox()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.fm_group_in = New System.Windows.Forms.TextBox()
        Me.Fm_Group = New System.Windows.Forms.ListBox()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.fm_date_in = New System.Windows.Forms.TextBox()
        Me.Fm_Date = New System.Windows.Forms.ListBox()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Title_Setup_In = New System.Windows.Forms.TextBox()
        Me.Title_setup = New System.Windows.Forms.ListBox()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Occupation_in = New System.Windows.Forms.TextBox()
        Me.Occupation = New System.Windows.Forms.ListBox()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Post_in = New System.Windows.Forms.TextBox()
        Me.Suburb_in = New System.Windows.Forms.TextBox()
        Me.Suburb = New System.Windows.Forms.ListBox()
        Me.TabPage11 = New System.Windows.Forms.TabPage()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Medical_in = New System.Windows.Forms.TextBox()
        Me.Medical = New System.Windows.Forms.ListBox()
        Me.TabPage12 = New System.Windows.Forms.TabPage()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Relationship_In = New System.Windows.Forms.TextBox()
        Me.Relationship = New System.Windows.Forms.ListBox()
        Me.TabPage13 = New System.Windows.Forms.TabPage()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Country = New System.Windows.Forms.ListBox()
        Me.country_in = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.State = New System.Windows.Forms.ListBox()
        Me.State_in = New System.Windows.Forms.TextBox()
        Me.Title = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Item_list = New System.Windows.Forms.ListBox()
        Me.Description = New System.Windows.Forms.Label()
        Me.Btn_Import = New System.Windows.Forms.Button()
        Me.Btn_help = New System.Windows.Forms.Button()
        Me.Btn_sorted = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Btn_Delete = New System.Windows.Forms.Button()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.btn_down = New System.Windows.Forms.Button()
        Me.btn_up = New System.Windows.Forms.Button()
        Me.suburb_order = New System.Windows.Forms.ListBox()
        Me.GroupBox1.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.TabPage11.SuspendLayout()
        Me.TabPage12.SuspendLayout()
        Me.TabPage13.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TabControl)
        Me.GroupBox1.Controls.Add(Me.Title)
        Me.GroupBox1.Location = New System.Drawing.Point(296, 9)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(331, 547)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        '
        'TabControl
        '
        Me.TabControl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TabControl.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.TabControl.Controls.Add(Me.TabPage1)
        Me.TabControl.Controls.Add(Me.TabPage2)
        Me.TabControl.Controls.Add(Me.TabPage3)
        Me.TabControl.Controls.Add(Me.TabPage4)
        Me.TabControl.Controls.Add(Me.TabPage5)
        Me.TabControl.Controls.Add(Me.TabPage6)
        Me.TabControl.Controls.Add(Me.TabPage7)
        Me.TabControl.Controls.Add(Me.TabPage8)
        Me.TabControl.Controls.Add(Me.TabPage9)
        Me.TabControl.Controls.Add(Me.TabPage10)
        Me.TabControl.Controls.Add(Me.TabPage11)
        Me.TabControl.Controls.Add(Me.TabPage12)
        Me.TabControl.Controls.Add(Me.TabPage13)
        Me.TabControl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl.ItemSize = New System.Drawing.Size(60, 20)
        Me.TabControl.Location = New System.Drawing.Point(8, 19)
        Me.TabControl.Multiline = True
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(320, 528)
        Me.TabControl.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl.TabIndex = 5
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.btn_Add)
        Me.TabPage1.Controls.Add(Me.Status_in)
        Me.TabPage1.Controls.Add(Me.Status)
        Me.TabPage1.Location = New System.Drawing.Point(4, 70)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(312, 454)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Status"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'btn_Add
        '
        Me.btn_Add.Enabled = False
        Me.btn_Add.Image = CType(resources.GetObject("btn_Add.Image"), System.Drawing.Image)
        Me.btn_Add.Location = New System.Drawing.Point(272, 7)
        Me.btn_Add.Name = "btn_Add"
        Me.btn_Add.Size = New System.Drawing.Size(30, 30)
        Me.btn_Add.TabIndex = 2
        Me.btn_Add.UseVisualStyleBackColor = True
        '
        'Status_in
        '
        Me.Status_in.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_in.Location = New System.Drawing.Point(3, 11)
        Me.Status_in.MaxLength = 30
        Me.Status_in.Name = "Status_in"
        Me.Status_in.Size = New System.Drawing.Size(267, 22)
        Me.Status_in.TabIndex = 1
        '
        'Status
        '
        Me.Status.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status.FormattingEnabled = True
        Me.Status.ItemHeight = 16
        Me.Status.Location = New System.Drawing.Point(3, 39)
        Me.Status.Name = "Status"
        Me.Status.Size = New System.Drawing.Size(299, 452)
        Me.Status.TabIndex = 3
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Button1)
        Me.TabPage2.Controls.Add(Me.Btn_Group_Details)
        Me.TabPage2.Controls.Add(Me.Groups)
        Me.TabPage2.Controls.Add(Me.Group_in)
        Me.TabPage2.Location = New System.Drawing.Point(4, 70)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(312, 454)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "In Group"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Enabled = False
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(272, 7)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(30, 30)
        Me.Button1.TabIndex = 5
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Btn_Group_Details
        '
        Me.Btn_Group_Details.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Group_Details.Image = CType(resources.GetObject("Btn_Group_Details.Image"), System.Drawing.Image)
        Me.Btn_Group_Details.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Group_Details.Location = New System.Drawing.Point(3, 39)
        Me.Btn_Group_Details.Name = "Btn_Group_Details"
        Me.Btn_Group_Details.Size = New System.Drawing.Size(134, 43)
        Me.Btn_Group_Details.TabIndex = 6
        Me.Btn_Group_Details.Text = "&Group Details"
        Me.Btn_Group_Details.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Group_Details.UseVisualStyleBackColor = True
        '
        'Groups
        '
        Me.Groups.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Groups.FormattingEnabled = True
        Me.Groups.Location = New System.Drawing.Point(3, 90)
        Me.Groups.Name = "Groups"
        Me.Groups.Size = New System.Drawing.Size(299, 395)
        Me.Groups.TabIndex = 7
        '
        'Group_in
        '
        Me.Group_in.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Group_in.Location = New System.Drawing.Point(3, 11)
        Me.Group_in.MaxLength = 30
        Me.Group_in.Name = "Group_in"
        Me.Group_in.Size = New System.Drawing.Size(267, 22)
        Me.Group_in.TabIndex = 4
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Button3)
        Me.TabPage3.Controls.Add(Me.Ministry_in)
        Me.TabPage3.Controls.Add(Me.Ministry)
        Me.TabPage3.Location = New System.Drawing.Point(4, 70)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(312, 454)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Min"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Enabled = False
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.Location = New System.Drawing.Point(272, 7)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(30, 30)
        Me.Button3.TabIndex = 9
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Ministry_in
        '
        Me.Ministry_in.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ministry_in.Location = New System.Drawing.Point(3, 11)
        Me.Ministry_in.MaxLength = 30
        Me.Ministry_in.Name = "Ministry_in"
        Me.Ministry_in.Size = New System.Drawing.Size(267, 22)
        Me.Ministry_in.TabIndex = 8
        '
        'Ministry
        '
        Me.Ministry.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ministry.FormattingEnabled = True
        Me.Ministry.ItemHeight = 16
        Me.Ministry.Location = New System.Drawing.Point(3, 39)
        Me.Ministry.Name = "Ministry"
        Me.Ministry.Size = New System.Drawing.Size(299, 452)
        Me.Ministry.TabIndex = 10
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Button4)
        Me.TabPage4.Controls.Add(Me.Date_in)
        Me.TabPage4.Controls.Add(Me.In_Date)
        Me.TabPage4.Location = New System.Drawing.Point(4, 70)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(312, 454)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "In Dt"
        '
        'Button4
        '
        Me.Button4.Enabled = False
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.Location = New System.Drawing.Point(272, 7)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(30, 30)
        Me.Button4.TabIndex = 12
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Date_in
        '
        Me.Date_in.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_in.Location = New System.Drawing.Point(3, 11)
        Me.Date_in.MaxLength = 30
        Me.Date_in.Name = "Date_in"
        Me.Date_in.Size = New System.Drawing.Size(267, 22)
        Me.Date_in.TabIndex = 11
        '
        'In_Date
        '
        Me.In_Date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.In_Date.FormattingEnabled = True
        Me.In_Date.ItemHeight = 16
        Me.In_Date.Location = New System.Drawing.Point(3, 39)
        Me.In_Date.Name = "In_Date"
        Me.In_Date.Size = New System.Drawing.Size(299, 452)
        Me.In_Date.TabIndex = 13
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Button6)
        Me.TabPage5.Controls.Add(Me.Button5)
        Me.TabPage5.Controls.Add(Me.Label5)
        Me.TabPage5.Controls.Add(Me.Label2)
        Me.TabPage5.Controls.Add(Me.Flexi_Description)
        Me.TabPage5.Controls.Add(Me.flexi_description_in)
        Me.TabPage5.Controls.Add(Me.flexi_in)
        Me.TabPage5.Controls.Add(Me.Flexi)
        Me.TabPage5.Location = New System.Drawing.Point(4, 70)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(312, 454)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Flexi"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Enabled = False
        Me.Button6.Image = CType(resources.GetObject("Button6.Image"), System.Drawing.Image)
        Me.Button6.Location = New System.Drawing.Point(272, 263)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(30, 30)
        Me.Button6.TabIndex = 18
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Enabled = False
        Me.Button5.Image = CType(resources.GetObject("Button5.Image"), System.Drawing.Image)
        Me.Button5.Location = New System.Drawing.Point(272, 23)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(30, 30)
        Me.Button5.TabIndex = 15
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(3, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 16)
        Me.Label5.TabIndex = 24
        Me.Label5.Text = "Flexi Field "
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(3, 248)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(221, 16)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "Pre Defined Flexi Field Descriptions"
        '
        'Flexi_Description
        '
        Me.Flexi_Description.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Flexi_Description.FormattingEnabled = True
        Me.Flexi_Description.ItemHeight = 16
        Me.Flexi_Description.Location = New System.Drawing.Point(3, 295)
        Me.Flexi_Description.Name = "Flexi_Description"
        Me.Flexi_Description.Size = New System.Drawing.Size(299, 196)
        Me.Flexi_Description.TabIndex = 19
        '
        'flexi_description_in
        '
        Me.flexi_description_in.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.flexi_description_in.Location = New System.Drawing.Point(3, 267)
        Me.flexi_description_in.MaxLength = 100
        Me.flexi_description_in.Name = "flexi_description_in"
        Me.flexi_description_in.Size = New System.Drawing.Size(267, 22)
        Me.flexi_description_in.TabIndex = 17
        '
        'flexi_in
        '
        Me.flexi_in.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.flexi_in.Location = New System.Drawing.Point(3, 27)
        Me.flexi_in.MaxLength = 30
        Me.flexi_in.Name = "flexi_in"
        Me.flexi_in.Size = New System.Drawing.Size(267, 22)
        Me.flexi_in.TabIndex = 14
        '
        'Flexi
        '
        Me.Flexi.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Flexi.FormattingEnabled = True
        Me.Flexi.ItemHeight = 16
        Me.Flexi.Location = New System.Drawing.Point(3, 55)
        Me.Flexi.Name = "Flexi"
        Me.Flexi.Size = New System.Drawing.Size(299, 180)
        Me.Flexi.TabIndex = 16
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Button7)
        Me.TabPage6.Controls.Add(Me.fm_group_in)
        Me.TabPage6.Controls.Add(Me.Fm_Group)
        Me.TabPage6.Location = New System.Drawing.Point(4, 70)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(312, 454)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Fam Grp"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Enabled = False
        Me.Button7.Image = CType(resources.GetObject("Button7.Image"), System.Drawing.Image)
        Me.Button7.Location = New System.Drawing.Point(272, 7)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(30, 30)
        Me.Button7.TabIndex = 21
        Me.Button7.UseVisualStyleBackColor = True
        '
        'fm_group_in
        '
        Me.fm_group_in.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fm_group_in.Location = New System.Drawing.Point(3, 11)
        Me.fm_group_in.MaxLength = 30
        Me.fm_group_in.Name = "fm_group_in"
        Me.fm_group_in.Size = New System.Drawing.Size(267, 22)
        Me.fm_group_in.TabIndex = 20
        '
        'Fm_Group
        '
        Me.Fm_Group.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Fm_Group.FormattingEnabled = True
        Me.Fm_Group.ItemHeight = 16
        Me.Fm_Group.Location = New System.Drawing.Point(3, 39)
        Me.Fm_Group.Name = "Fm_Group"
        Me.Fm_Group.Size = New System.Drawing.Size(299, 452)
        Me.Fm_Group.TabIndex = 22
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.Button8)
        Me.TabPage7.Controls.Add(Me.fm_date_in)
        Me.TabPage7.Controls.Add(Me.Fm_Date)
        Me.TabPage7.Location = New System.Drawing.Point(4, 70)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(312, 454)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "Fam Dt"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Enabled = False
        Me.Button8.Image = CType(resources.GetObject("Button8.Image"), System.Drawing.Image)
        Me.Button8.Location = New System.Drawing.Point(272, 7)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(30, 30)
        Me.Button8.TabIndex = 24
        Me.Button8.UseVisualStyleBackColor = True
        '
        'fm_date_in
        '
        Me.fm_date_in.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fm_date_in.Location = New System.Drawing.Point(3, 11)
        Me.fm_date_in.MaxLength = 30
        Me.fm_date_in.Name = "fm_date_in"
        Me.fm_date_in.Size = New System.Drawing.Size(267, 22)
        Me.fm_date_in.TabIndex = 23
        '
        'Fm_Date
        '
        Me.Fm_Date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Fm_Date.FormattingEnabled = True
        Me.Fm_Date.ItemHeight = 16
        Me.Fm_Date.Location = New System.Drawing.Point(3, 39)
        Me.Fm_Date.Name = "Fm_Date"
        Me.Fm_Date.Size = New System.Drawing.Size(299, 452)
        Me.Fm_Date.TabIndex = 25
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.Button9)
        Me.TabPage8.Controls.Add(Me.Title_Setup_In)
        Me.TabPage8.Controls.Add(Me.Title_setup)
        Me.TabPage8.Location = New System.Drawing.Point(4, 70)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(312, 454)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.Text = "Title"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Enabled = False
        Me.Button9.Image = CType(resources.GetObject("Button9.Image"), System.Drawing.Image)
        Me.Button9.Location = New System.Drawing.Point(272, 7)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(30, 30)
        Me.Button9.TabIndex = 27
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Title_Setup_In
        '
        Me.Title_Setup_In.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Title_Setup_In.Location = New System.Drawing.Point(3, 11)
        Me.Title_Setup_In.MaxLength = 20
        Me.Title_Setup_In.Name = "Title_Setup_In"
        Me.Title_Setup_In.Size = New System.Drawing.Size(267, 22)
        Me.Title_Setup_In.TabIndex = 26
        '
        'Title_setup
        '
        Me.Title_setup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Title_setup.FormattingEnabled = True
        Me.Title_setup.ItemHeight = 16
        Me.Title_setup.Location = New System.Drawing.Point(3, 39)
        Me.Title_setup.Name = "Title_setup"
        Me.Title_setup.Size = New System.Drawing.Size(299, 452)
        Me.Title_setup.TabIndex = 28
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.Button10)
        Me.TabPage9.Controls.Add(Me.Occupation_in)
        Me.TabPage9.Controls.Add(Me.Occupation)
        Me.TabPage9.Location = New System.Drawing.Point(4, 70)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(312, 454)
        Me.TabPage9.TabIndex = 8
        Me.TabPage9.Text = "Occup"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.Enabled = False
        Me.Button10.Image = CType(resources.GetObject("Button10.Image"), System.Drawing.Image)
        Me.Button10.Location = New System.Drawing.Point(272, 7)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(30, 30)
        Me.Button10.TabIndex = 30
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Occupation_in
        '
        Me.Occupation_in.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Occupation_in.Location = New System.Drawing.Point(3, 11)
        Me.Occupation_in.MaxLength = 30
        Me.Occupation_in.Name = "Occupation_in"
        Me.Occupation_in.Size = New System.Drawing.Size(267, 22)
        Me.Occupation_in.TabIndex = 29
        '
        'Occupation
        '
        Me.Occupation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Occupation.FormattingEnabled = True
        Me.Occupation.ItemHeight = 16
        Me.Occupation.Location = New System.Drawing.Point(3, 39)
        Me.Occupation.Name = "Occupation"
        Me.Occupation.Size = New System.Drawing.Size(299, 452)
        Me.Occupation.TabIndex = 31
        '
        'TabPage10
        '
        Me.TabPage10.Controls.Add(Me.Button11)
        Me.TabPage10.Controls.Add(Me.Label4)
        Me.TabPage10.Controls.Add(Me.Label3)
        Me.TabPage10.Controls.Add(Me.Post_in)
        Me.TabPage10.Controls.Add(Me.Suburb_in)
        Me.TabPage10.Controls.Add(Me.Suburb)
        Me.TabPage10.Location = New System.Drawing.Point(4, 70)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Size = New System.Drawing.Size(312, 454)
        Me.TabPage10.TabIndex = 9
        Me.TabPage10.Text = "sub"
        Me.TabPage10.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.Enabled = False
        Me.Button11.Image = CType(resources.GetObject("Button11.Image"), System.Drawing.Image)
        Me.Button11.Location = New System.Drawing.Point(272, 16)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(30, 30)
        Me.Button11.TabIndex = 34
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(84, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(94, 16)
        Me.Label4.TabIndex = 24
        Me.Label4.Text = "Suburb / Town"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(3, 3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(71, 16)
        Me.Label3.TabIndex = 23
        Me.Label3.Text = "Post Code"
        '
        'Post_in
        '
        Me.Post_in.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Post_in.Location = New System.Drawing.Point(3, 20)
        Me.Post_in.MaxLength = 20
        Me.Post_in.Name = "Post_in"
        Me.Post_in.Size = New System.Drawing.Size(78, 22)
        Me.Post_in.TabIndex = 32
        '
        'Suburb_in
        '
        Me.Suburb_in.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Suburb_in.Location = New System.Drawing.Point(87, 20)
        Me.Suburb_in.MaxLength = 30
        Me.Suburb_in.Name = "Suburb_in"
        Me.Suburb_in.Size = New System.Drawing.Size(179, 22)
        Me.Suburb_in.TabIndex = 33
        '
        'Suburb
        '
        Me.Suburb.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Suburb.FormattingEnabled = True
        Me.Suburb.ItemHeight = 16
        Me.Suburb.Location = New System.Drawing.Point(3, 55)
        Me.Suburb.Name = "Suburb"
        Me.Suburb.Size = New System.Drawing.Size(299, 436)
        Me.Suburb.TabIndex = 35
        '
        'TabPage11
        '
        Me.TabPage11.Controls.Add(Me.Button12)
        Me.TabPage11.Controls.Add(Me.Medical_in)
        Me.TabPage11.Controls.Add(Me.Medical)
        Me.TabPage11.Location = New System.Drawing.Point(4, 70)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Size = New System.Drawing.Size(312, 454)
        Me.TabPage11.TabIndex = 10
        Me.TabPage11.Text = "Medical"
        Me.TabPage11.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.Enabled = False
        Me.Button12.Image = CType(resources.GetObject("Button12.Image"), System.Drawing.Image)
        Me.Button12.Location = New System.Drawing.Point(272, 7)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(30, 30)
        Me.Button12.TabIndex = 37
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Medical_in
        '
        Me.Medical_in.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Medical_in.Location = New System.Drawing.Point(3, 11)
        Me.Medical_in.MaxLength = 30
        Me.Medical_in.Name = "Medical_in"
        Me.Medical_in.Size = New System.Drawing.Size(267, 22)
        Me.Medical_in.TabIndex = 36
        '
        'Medical
        '
        Me.Medical.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Medical.FormattingEnabled = True
        Me.Medical.ItemHeight = 16
        Me.Medical.Location = New System.Drawing.Point(3, 39)
        Me.Medical.Name = "Medical"
        Me.Medical.Size = New System.Drawing.Size(299, 452)
        Me.Medical.TabIndex = 38
        '
        'TabPage12
        '
        Me.TabPage12.Controls.Add(Me.Button13)
        Me.TabPage12.Controls.Add(Me.Relationship_In)
        Me.TabPage12.Controls.Add(Me.Relationship)
        Me.TabPage12.Location = New System.Drawing.Point(4, 70)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Size = New System.Drawing.Size(312, 454)
        Me.TabPage12.TabIndex = 11
        Me.TabPage12.Text = "Relationships"
        Me.TabPage12.UseVisualStyleBackColor = True
        '
        'Button13
        '
        Me.Button13.Enabled = False
        Me.Button13.Image = CType(resources.GetObject("Button13.Image"), System.Drawing.Image)
        Me.Button13.Location = New System.Drawing.Point(272, 7)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(30, 30)
        Me.Button13.TabIndex = 40
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Relationship_In
        '
        Me.Relationship_In.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Relationship_In.Location = New System.Drawing.Point(3, 11)
        Me.Relationship_In.MaxLength = 30
        Me.Relationship_In.Name = "Relationship_In"
        Me.Relationship_In.Size = New System.Drawing.Size(267, 22)
        Me.Relationship_In.TabIndex = 39
        '
        'Relationship
        '
        Me.Relationship.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Relationship.FormattingEnabled = True
        Me.Relationship.ItemHeight = 16
        Me.Relationship.Location = New System.Drawing.Point(3, 39)
        Me.Relationship.Name = "Relationship"
        Me.Relationship.Size = New System.Drawing.Size(299, 452)
        Me.Relationship.TabIndex = 41
        '
        'TabPage13
        '
        Me.TabPage13.Controls.Add(Me.Button15)
        Me.TabPage13.Controls.Add(Me.Button14)
        Me.TabPage13.Controls.Add(Me.Label7)
        Me.TabPage13.Controls.Add(Me.Country)
        Me.TabPage13.Controls.Add(Me.country_in)
        Me.TabPage13.Controls.Add(Me.Label6)
        Me.TabPage13.Controls.Add(Me.State)
        Me.TabPage13.Controls.Add(Me.State_in)
        Me.TabPage13.Location = New System.Drawing.Point(4, 70)
        Me.TabPage13.Name = "TabPage13"
        Me.TabPage13.Size = New System.Drawing.Size(312, 454)
        Me.TabPage13.TabIndex = 12
        Me.TabPage13.Text = "State/country"
        Me.TabPage13.UseVisualStyleBackColor = True
        '
        'Button15
        '
        Me.Button15.Enabled = False
        Me.Button15.Image = CType(resources.GetObject("Button15.Image"), System.Drawing.Image)
        Me.Button15.Location = New System.Drawing.Point(272, 263)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(30, 30)
        Me.Button15.TabIndex = 46
        Me.Button15.UseVisualStyleBackColor = True
        '
        'Button14
        '
        Me.Button14.Enabled = False
        Me.Button14.Image = CType(resources.GetObject("Button14.Image"), System.Drawing.Image)
        Me.Button14.Location = New System.Drawing.Point(272, 23)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(30, 30)
        Me.Button14.TabIndex = 43
        Me.Button14.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(3, 246)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 16)
        Me.Label7.TabIndex = 25
        Me.Label7.Text = "Country"
        '
        'Country
        '
        Me.Country.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Country.FormattingEnabled = True
        Me.Country.ItemHeight = 16
        Me.Country.Location = New System.Drawing.Point(3, 296)
        Me.Country.Name = "Country"
        Me.Country.Size = New System.Drawing.Size(299, 196)
        Me.Country.TabIndex = 47
        '
        'country_in
        '
        Me.country_in.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.country_in.Location = New System.Drawing.Point(3, 267)
        Me.country_in.MaxLength = 30
        Me.country_in.Name = "country_in"
        Me.country_in.Size = New System.Drawing.Size(267, 22)
        Me.country_in.TabIndex = 45
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(3, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(39, 16)
        Me.Label6.TabIndex = 22
        Me.Label6.Text = "State"
        '
        'State
        '
        Me.State.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.State.FormattingEnabled = True
        Me.State.ItemHeight = 16
        Me.State.Location = New System.Drawing.Point(3, 55)
        Me.State.Name = "State"
        Me.State.Size = New System.Drawing.Size(299, 180)
        Me.State.TabIndex = 44
        '
        'State_in
        '
        Me.State_in.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.State_in.Location = New System.Drawing.Point(3, 27)
        Me.State_in.MaxLength = 30
        Me.State_in.Name = "State_in"
        Me.State_in.Size = New System.Drawing.Size(267, 22)
        Me.State_in.TabIndex = 42
        '
        'Title
        '
        Me.Title.AutoSize = True
        Me.Title.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Title.ForeColor = System.Drawing.Color.Navy
        Me.Title.Location = New System.Drawing.Point(6, 16)
        Me.Title.Name = "Title"
        Me.Title.Size = New System.Drawing.Size(35, 18)
        Me.Title.TabIndex = 15
        Me.Title.Text = "Title"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(21, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(188, 18)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "Family File Setup Options..."
        '
        'Item_list
        '
        Me.Item_list.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Item_list.FormattingEnabled = True
        Me.Item_list.ItemHeight = 20
        Me.Item_list.Location = New System.Drawing.Point(24, 28)
        Me.Item_list.Name = "Item_list"
        Me.Item_list.Size = New System.Drawing.Size(248, 304)
        Me.Item_list.TabIndex = 0
        '
        'Description
        '
        Me.Description.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Description.ForeColor = System.Drawing.Color.Navy
        Me.Description.Location = New System.Drawing.Point(21, 335)
        Me.Description.Name = "Description"
        Me.Description.Size = New System.Drawing.Size(261, 231)
        Me.Description.TabIndex = 27
        '
        'Btn_Import
        '
        Me.Btn_Import.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Import.Image = CType(resources.GetObject("Btn_Import.Image"), System.Drawing.Image)
        Me.Btn_Import.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Import.Location = New System.Drawing.Point(407, 567)
        Me.Btn_Import.Name = "Btn_Import"
        Me.Btn_Import.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Import.TabIndex = 54
        Me.Btn_Import.Text = "Import"
        Me.Btn_Import.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Import.UseVisualStyleBackColor = True
        '
        'Btn_help
        '
        Me.Btn_help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_help.Image = CType(resources.GetObject("Btn_help.Image"), System.Drawing.Image)
        Me.Btn_help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_help.Location = New System.Drawing.Point(291, 567)
        Me.Btn_help.Name = "Btn_help"
        Me.Btn_help.Size = New System.Drawing.Size(110, 43)
        Me.Btn_help.TabIndex = 55
        Me.Btn_help.Text = "&Help"
        Me.Btn_help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_help.UseVisualStyleBackColor = True
        '
        'Btn_sorted
        '
        Me.Btn_sorted.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_sorted.Image = CType(resources.GetObject("Btn_sorted.Image"), System.Drawing.Image)
        Me.Btn_sorted.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_sorted.Location = New System.Drawing.Point(639, 205)
        Me.Btn_sorted.Name = "Btn_sorted"
        Me.Btn_sorted.Size = New System.Drawing.Size(110, 43)
        Me.Btn_sorted.TabIndex = 51
        Me.Btn_sorted.Text = "Sorted"
        Me.Btn_sorted.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_sorted.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.Location = New System.Drawing.Point(523, 567)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(110, 43)
        Me.Button2.TabIndex = 53
        Me.Button2.Text = "C&ancel"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Btn_Delete
        '
        Me.Btn_Delete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Delete.Image = CType(resources.GetObject("Btn_Delete.Image"), System.Drawing.Image)
        Me.Btn_Delete.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Delete.Location = New System.Drawing.Point(639, 156)
        Me.Btn_Delete.Name = "Btn_Delete"
        Me.Btn_Delete.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Delete.TabIndex = 50
        Me.Btn_Delete.Text = "Delete"
        Me.Btn_Delete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Delete.UseVisualStyleBackColor = True
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(639, 567)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 52
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'btn_down
        '
        Me.btn_down.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_down.Image = CType(resources.GetObject("btn_down.Image"), System.Drawing.Image)
        Me.btn_down.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_down.Location = New System.Drawing.Point(639, 65)
        Me.btn_down.Name = "btn_down"
        Me.btn_down.Size = New System.Drawing.Size(110, 43)
        Me.btn_down.TabIndex = 49
        Me.btn_down.Text = "Down"
        Me.btn_down.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_down.UseVisualStyleBackColor = True
        '
        'btn_up
        '
        Me.btn_up.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_up.Image = CType(resources.GetObject("btn_up.Image"), System.Drawing.Image)
        Me.btn_up.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_up.Location = New System.Drawing.Point(639, 16)
        Me.btn_up.Name = "btn_up"
        Me.btn_up.Size = New System.Drawing.Size(110, 43)
        Me.btn_up.TabIndex = 48
        Me.btn_up.Text = "Up"
        Me.btn_up.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_up.UseVisualStyleBackColor = True
        '
        'suburb_order
        '
        Me.suburb_order.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.suburb_order.FormattingEnabled = True
        Me.suburb_order.ItemHeight = 16
        Me.suburb_order.Location = New System.Drawing.Point(12, 478)
        Me.suburb_order.Name = "suburb_order"
        Me.suburb_order.Size = New System.Drawing.Size(245, 132)
        Me.suburb_order.TabIndex = 56
        Me.suburb_order.Visible = False
        '
        'Family_Setup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(761, 625)
        Me.Controls.Add(Me.suburb_order)
        Me.Controls.Add(Me.Description)
        Me.Controls.Add(Me.Btn_Import)
        Me.Controls.Add(Me.Btn_help)
        Me.Controls.Add(Me.Btn_sorted)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Btn_Delete)
        Me.Controls.Add(Me.Btn_Close)
        Me.Controls.Add(Me.btn_down)
        Me.Controls.Add(Me.btn_up)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Item_list)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Family_Setup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "6"
        Me.Text = "Family File Setup"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage9.PerformLayout()
        Me.TabPage10.ResumeLayout(False)
        Me.TabPage10.PerformLayout()
        Me.TabPage11.ResumeLayout(False)
        Me.TabPage11.PerformLayout()
        Me.TabPage12.ResumeLayout(False)
        Me.TabPage12.PerformLayout()
        Me.TabPage13.ResumeLayout(False)
        Me.TabPage13.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents Title As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Item_list As System.Windows.Forms.ListBox
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage10 As System.Windows.Forms.TabPage
    Friend WithEvents Status As System.Windows.Forms.ListBox
    Friend WithEvents Ministry As System.Windows.Forms.ListBox
    Friend WithEvents In_Date As System.Windows.Forms.ListBox
    Friend WithEvents Flexi As System.Windows.Forms.ListBox
    Friend WithEvents Fm_Group As System.Windows.Forms.ListBox
    Friend WithEvents Fm_Date As System.Windows.Forms.ListBox
    Friend WithEvents Title_setup As System.Windows.Forms.ListBox
    Friend WithEvents Occupation As System.Windows.Forms.ListBox
    Friend WithEvents Suburb As System.Windows.Forms.ListBox
    Friend WithEvents Status_in As System.Windows.Forms.TextBox
    Friend WithEvents Group_in As System.Windows.Forms.TextBox
    Friend WithEvents Ministry_in As System.Windows.Forms.TextBox
    Friend WithEvents Date_in As System.Windows.Forms.TextBox
    Friend WithEvents flexi_in As System.Windows.Forms.TextBox
    Friend WithEvents fm_group_in As System.Windows.Forms.TextBox
    Friend WithEvents fm_date_in As System.Windows.Forms.TextBox
    Friend WithEvents Title_Setup_In As System.Windows.Forms.TextBox
    Friend WithEvents Occupation_in As System.Windows.Forms.TextBox
    Friend WithEvents Suburb_in As System.Windows.Forms.TextBox
    Friend WithEvents btn_up As System.Windows.Forms.Button
    Friend WithEvents TabPage11 As System.Windows.Forms.TabPage
    Friend WithEvents btn_down As System.Windows.Forms.Button
    Friend WithEvents Flexi_Description As System.Windows.Forms.ListBox
    Friend WithEvents flexi_description_in As System.Windows.Forms.TextBox
    Friend WithEvents Medical_in As System.Windows.Forms.TextBox
    Friend WithEvents Medical As System.Windows.Forms.ListBox
    Friend WithEvents TabPage12 As System.Windows.Forms.TabPage
    Friend WithEvents Relationship_In As System.Windows.Forms.TextBox
    Friend WithEvents Relationship As System.Windows.Forms.ListBox
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
    Friend WithEvents Btn_Delete As System.Windows.Forms.Button
    Friend WithEvents Groups As System.Windows.Forms.CheckedListBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Post_in As System.Windows.Forms.TextBox
    Friend WithEvents Btn_sorted As System.Windows.Forms.Button
    Friend WithEvents Btn_help As System.Windows.Forms.Button
    Friend WithEvents Btn_Import As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Description As System.Windows.Forms.Label
    Friend WithEvents Btn_Group_Details As System.Windows.Forms.Button
    Friend WithEvents TabPage13 As System.Windows.Forms.TabPage
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Country As System.Windows.Forms.ListBox
    Friend WithEvents country_in As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents State As System.Windows.Forms.ListBox
    Friend WithEvents State_in As System.Windows.Forms.TextBox
    Friend WithEvents btn_Add As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents suburb_order As System.Windows.Forms.ListBox
End Class
