<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Directory_Startup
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Directory_Startup))
        Me.btn_cancel = New System.Windows.Forms.Button()
        Me.btn_Create = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.A4L = New System.Windows.Forms.RadioButton()
        Me.A4P = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Portrait = New System.Windows.Forms.CheckBox()
        Me.Personal_Details = New System.Windows.Forms.CheckBox()
        Me.Family_details = New System.Windows.Forms.CheckBox()
        Me.Address = New System.Windows.Forms.CheckBox()
        Me.Children = New System.Windows.Forms.CheckBox()
        Me.Secondary = New System.Windows.Forms.CheckBox()
        Me.Primary = New System.Windows.Forms.CheckBox()
        Me.Adults_combined = New System.Windows.Forms.CheckBox()
        Me.Surname = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Include_Title = New System.Windows.Forms.CheckBox()
        Me.Add_Alphabetical = New System.Windows.Forms.CheckBox()
        Me.alpha_panel = New System.Windows.Forms.Panel()
        Me.Alpha_Underline = New System.Windows.Forms.CheckBox()
        Me.Alpha_Italic = New System.Windows.Forms.CheckBox()
        Me.Alpha_Colour = New System.Windows.Forms.ComboBox()
        Me.Font_Display = New System.Windows.Forms.ComboBox()
        Me.alpha_bold = New System.Windows.Forms.CheckBox()
        Me.alpha_middle = New System.Windows.Forms.RadioButton()
        Me.alpha_right = New System.Windows.Forms.RadioButton()
        Me.alpha_font = New System.Windows.Forms.ComboBox()
        Me.alpha_left = New System.Windows.Forms.RadioButton()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Load_existing = New System.Windows.Forms.CheckBox()
        Me.Create_panel = New System.Windows.Forms.Panel()
        Me.load_list = New System.Windows.Forms.ListBox()
        Me.Available_Templates = New System.Windows.Forms.ListBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.btn_Help = New System.Windows.Forms.Button()
        Me.Booklet_print = New System.Windows.Forms.RadioButton()
        Me.Panel1.SuspendLayout()
        Me.alpha_panel.SuspendLayout()
        Me.Create_panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'btn_cancel
        '
        Me.btn_cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_cancel.Image = CType(resources.GetObject("btn_cancel.Image"), System.Drawing.Image)
        Me.btn_cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_cancel.Location = New System.Drawing.Point(664, 574)
        Me.btn_cancel.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_cancel.Name = "btn_cancel"
        Me.btn_cancel.Size = New System.Drawing.Size(110, 43)
        Me.btn_cancel.TabIndex = 26
        Me.btn_cancel.Text = "C&ancel"
        Me.btn_cancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_cancel.UseVisualStyleBackColor = True
        '
        'btn_Create
        '
        Me.btn_Create.Enabled = False
        Me.btn_Create.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Create.Image = CType(resources.GetObject("btn_Create.Image"), System.Drawing.Image)
        Me.btn_Create.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Create.Location = New System.Drawing.Point(664, 625)
        Me.btn_Create.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_Create.Name = "btn_Create"
        Me.btn_Create.Size = New System.Drawing.Size(110, 43)
        Me.btn_Create.TabIndex = 25
        Me.btn_Create.Text = "Create"
        Me.btn_Create.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Create.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Booklet_print)
        Me.Panel1.Controls.Add(Me.A4L)
        Me.Panel1.Controls.Add(Me.A4P)
        Me.Panel1.Location = New System.Drawing.Point(82, 28)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(146, 76)
        Me.Panel1.TabIndex = 281
        '
        'A4L
        '
        Me.A4L.AutoSize = True
        Me.A4L.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.A4L.Location = New System.Drawing.Point(3, 29)
        Me.A4L.Name = "A4L"
        Me.A4L.Size = New System.Drawing.Size(113, 20)
        Me.A4L.TabIndex = 1
        Me.A4L.Text = "A4 Landscape"
        Me.A4L.UseVisualStyleBackColor = True
        '
        'A4P
        '
        Me.A4P.AutoSize = True
        Me.A4P.Checked = True
        Me.A4P.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.A4P.Location = New System.Drawing.Point(3, 3)
        Me.A4P.Name = "A4P"
        Me.A4P.Size = New System.Drawing.Size(87, 20)
        Me.A4P.TabIndex = 0
        Me.A4P.TabStop = True
        Me.A4P.Text = "A4 Portrait"
        Me.A4P.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(288, 16)
        Me.Label1.TabIndex = 280
        Me.Label1.Text = "Paper size to produce the Church Directory on..."
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(470, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(286, 69)
        Me.Label2.TabIndex = 282
        Me.Label2.Text = "When creating a A5 Booklet the report will be designed as an A4 portrait report t" & _
    "hat will automatically be shrunk to A5 when the Booklet print option is chosen f" & _
    "rom the Report Viewer." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(2, 122)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(258, 16)
        Me.Label3.TabIndex = 283
        Me.Label3.Text = "Objects to include in the Church Directory..."
        '
        'Portrait
        '
        Me.Portrait.AutoSize = True
        Me.Portrait.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Portrait.Location = New System.Drawing.Point(264, 228)
        Me.Portrait.Name = "Portrait"
        Me.Portrait.Size = New System.Drawing.Size(69, 20)
        Me.Portrait.TabIndex = 10
        Me.Portrait.Text = "Portrait"
        Me.Portrait.UseVisualStyleBackColor = True
        '
        'Personal_Details
        '
        Me.Personal_Details.AutoSize = True
        Me.Personal_Details.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Personal_Details.Location = New System.Drawing.Point(264, 202)
        Me.Personal_Details.Name = "Personal_Details"
        Me.Personal_Details.Size = New System.Drawing.Size(126, 20)
        Me.Personal_Details.TabIndex = 9
        Me.Personal_Details.Text = "Personal Details"
        Me.Personal_Details.UseVisualStyleBackColor = True
        '
        'Family_details
        '
        Me.Family_details.AutoSize = True
        Me.Family_details.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Family_details.Location = New System.Drawing.Point(264, 176)
        Me.Family_details.Name = "Family_details"
        Me.Family_details.Size = New System.Drawing.Size(112, 20)
        Me.Family_details.TabIndex = 8
        Me.Family_details.Text = "Family Details"
        Me.Family_details.UseVisualStyleBackColor = True
        '
        'Address
        '
        Me.Address.AutoSize = True
        Me.Address.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Address.Location = New System.Drawing.Point(264, 150)
        Me.Address.Name = "Address"
        Me.Address.Size = New System.Drawing.Size(78, 20)
        Me.Address.TabIndex = 7
        Me.Address.Text = "Address"
        Me.Address.UseVisualStyleBackColor = True
        '
        'Children
        '
        Me.Children.AutoSize = True
        Me.Children.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Children.Location = New System.Drawing.Point(86, 254)
        Me.Children.Name = "Children"
        Me.Children.Size = New System.Drawing.Size(120, 20)
        Me.Children.TabIndex = 6
        Me.Children.Text = "Children names"
        Me.Children.UseVisualStyleBackColor = True
        '
        'Secondary
        '
        Me.Secondary.AutoSize = True
        Me.Secondary.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Secondary.Location = New System.Drawing.Point(86, 228)
        Me.Secondary.Name = "Secondary"
        Me.Secondary.Size = New System.Drawing.Size(162, 20)
        Me.Secondary.TabIndex = 5
        Me.Secondary.Text = "Secondary adult name"
        Me.Secondary.UseVisualStyleBackColor = True
        '
        'Primary
        '
        Me.Primary.AutoSize = True
        Me.Primary.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Primary.Location = New System.Drawing.Point(86, 202)
        Me.Primary.Name = "Primary"
        Me.Primary.Size = New System.Drawing.Size(142, 20)
        Me.Primary.TabIndex = 4
        Me.Primary.Text = "Primary adult name"
        Me.Primary.UseVisualStyleBackColor = True
        '
        'Adults_combined
        '
        Me.Adults_combined.AutoSize = True
        Me.Adults_combined.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Adults_combined.Location = New System.Drawing.Point(86, 176)
        Me.Adults_combined.Name = "Adults_combined"
        Me.Adults_combined.Size = New System.Drawing.Size(164, 20)
        Me.Adults_combined.TabIndex = 3
        Me.Adults_combined.Text = "Adult names combined"
        Me.Adults_combined.UseVisualStyleBackColor = True
        '
        'Surname
        '
        Me.Surname.AutoSize = True
        Me.Surname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Surname.Location = New System.Drawing.Point(86, 149)
        Me.Surname.Name = "Surname"
        Me.Surname.Size = New System.Drawing.Size(81, 20)
        Me.Surname.TabIndex = 2
        Me.Surname.Text = "Surname"
        Me.Surname.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(470, 150)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(286, 95)
        Me.Label4.TabIndex = 293
        Me.Label4.Text = resources.GetString("Label4.Text")
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(6, 109)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(757, 2)
        Me.GroupBox1.TabIndex = 294
        Me.GroupBox1.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Location = New System.Drawing.Point(6, 286)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(757, 2)
        Me.GroupBox2.TabIndex = 295
        Me.GroupBox2.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(3, 300)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(98, 16)
        Me.Label5.TabIndex = 296
        Me.Label5.Text = "Other Options..."
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(470, 327)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(286, 85)
        Me.Label6.TabIndex = 297
        Me.Label6.Text = "To personalise the Church Directory further some extra options are available. Mor" & _
    "e options can be found by pressing the Page button after exiting this area. "
        '
        'Include_Title
        '
        Me.Include_Title.AutoSize = True
        Me.Include_Title.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Include_Title.Location = New System.Drawing.Point(86, 327)
        Me.Include_Title.Name = "Include_Title"
        Me.Include_Title.Size = New System.Drawing.Size(200, 20)
        Me.Include_Title.TabIndex = 11
        Me.Include_Title.Text = "Add Title to adult given name"
        Me.Include_Title.UseVisualStyleBackColor = True
        '
        'Add_Alphabetical
        '
        Me.Add_Alphabetical.AutoSize = True
        Me.Add_Alphabetical.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Add_Alphabetical.Location = New System.Drawing.Point(86, 353)
        Me.Add_Alphabetical.Name = "Add_Alphabetical"
        Me.Add_Alphabetical.Size = New System.Drawing.Size(229, 20)
        Me.Add_Alphabetical.TabIndex = 12
        Me.Add_Alphabetical.Text = "Add alphabetical letter separators"
        Me.Add_Alphabetical.UseVisualStyleBackColor = True
        '
        'alpha_panel
        '
        Me.alpha_panel.Controls.Add(Me.Alpha_Underline)
        Me.alpha_panel.Controls.Add(Me.Alpha_Italic)
        Me.alpha_panel.Controls.Add(Me.Alpha_Colour)
        Me.alpha_panel.Controls.Add(Me.Font_Display)
        Me.alpha_panel.Controls.Add(Me.alpha_bold)
        Me.alpha_panel.Controls.Add(Me.alpha_middle)
        Me.alpha_panel.Controls.Add(Me.alpha_right)
        Me.alpha_panel.Controls.Add(Me.alpha_font)
        Me.alpha_panel.Controls.Add(Me.alpha_left)
        Me.alpha_panel.Controls.Add(Me.Label22)
        Me.alpha_panel.Enabled = False
        Me.alpha_panel.Location = New System.Drawing.Point(130, 379)
        Me.alpha_panel.Name = "alpha_panel"
        Me.alpha_panel.Size = New System.Drawing.Size(315, 124)
        Me.alpha_panel.TabIndex = 300
        '
        'Alpha_Underline
        '
        Me.Alpha_Underline.AutoSize = True
        Me.Alpha_Underline.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Alpha_Underline.Location = New System.Drawing.Point(220, 33)
        Me.Alpha_Underline.Name = "Alpha_Underline"
        Me.Alpha_Underline.Size = New System.Drawing.Size(85, 20)
        Me.Alpha_Underline.TabIndex = 17
        Me.Alpha_Underline.Text = "Underline"
        Me.Alpha_Underline.UseVisualStyleBackColor = True
        '
        'Alpha_Italic
        '
        Me.Alpha_Italic.AutoSize = True
        Me.Alpha_Italic.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Alpha_Italic.Location = New System.Drawing.Point(145, 33)
        Me.Alpha_Italic.Name = "Alpha_Italic"
        Me.Alpha_Italic.Size = New System.Drawing.Size(54, 20)
        Me.Alpha_Italic.TabIndex = 16
        Me.Alpha_Italic.Text = "Italic"
        Me.Alpha_Italic.UseVisualStyleBackColor = True
        '
        'Alpha_Colour
        '
        Me.Alpha_Colour.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.Alpha_Colour.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Alpha_Colour.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Alpha_Colour.FormattingEnabled = True
        Me.Alpha_Colour.Location = New System.Drawing.Point(4, 90)
        Me.Alpha_Colour.Name = "Alpha_Colour"
        Me.Alpha_Colour.Size = New System.Drawing.Size(187, 23)
        Me.Alpha_Colour.TabIndex = 21
        '
        'Font_Display
        '
        Me.Font_Display.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.Font_Display.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Font_Display.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Font_Display.FormattingEnabled = True
        Me.Font_Display.Location = New System.Drawing.Point(4, 4)
        Me.Font_Display.Name = "Font_Display"
        Me.Font_Display.Size = New System.Drawing.Size(187, 23)
        Me.Font_Display.TabIndex = 13
        '
        'alpha_bold
        '
        Me.alpha_bold.AutoSize = True
        Me.alpha_bold.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.alpha_bold.Location = New System.Drawing.Point(75, 33)
        Me.alpha_bold.Name = "alpha_bold"
        Me.alpha_bold.Size = New System.Drawing.Size(55, 20)
        Me.alpha_bold.TabIndex = 15
        Me.alpha_bold.Text = "Bold"
        Me.alpha_bold.UseVisualStyleBackColor = True
        '
        'alpha_middle
        '
        Me.alpha_middle.AutoSize = True
        Me.alpha_middle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.alpha_middle.Location = New System.Drawing.Point(145, 60)
        Me.alpha_middle.Name = "alpha_middle"
        Me.alpha_middle.Size = New System.Drawing.Size(67, 20)
        Me.alpha_middle.TabIndex = 19
        Me.alpha_middle.Text = "Middle"
        Me.alpha_middle.UseVisualStyleBackColor = True
        '
        'alpha_right
        '
        Me.alpha_right.AutoSize = True
        Me.alpha_right.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.alpha_right.Location = New System.Drawing.Point(220, 58)
        Me.alpha_right.Name = "alpha_right"
        Me.alpha_right.Size = New System.Drawing.Size(57, 20)
        Me.alpha_right.TabIndex = 20
        Me.alpha_right.Text = "Right"
        Me.alpha_right.UseVisualStyleBackColor = True
        '
        'alpha_font
        '
        Me.alpha_font.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.alpha_font.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.alpha_font.FormattingEnabled = True
        Me.alpha_font.Location = New System.Drawing.Point(197, 3)
        Me.alpha_font.Name = "alpha_font"
        Me.alpha_font.Size = New System.Drawing.Size(56, 24)
        Me.alpha_font.TabIndex = 14
        '
        'alpha_left
        '
        Me.alpha_left.AutoSize = True
        Me.alpha_left.Checked = True
        Me.alpha_left.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.alpha_left.Location = New System.Drawing.Point(75, 60)
        Me.alpha_left.Name = "alpha_left"
        Me.alpha_left.Size = New System.Drawing.Size(43, 20)
        Me.alpha_left.TabIndex = 18
        Me.alpha_left.TabStop = True
        Me.alpha_left.Text = "left"
        Me.alpha_left.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(19, 62)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(55, 16)
        Me.Label22.TabIndex = 76
        Me.Label22.Text = "location"
        '
        'GroupBox3
        '
        Me.GroupBox3.Location = New System.Drawing.Point(5, 508)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(757, 2)
        Me.GroupBox3.TabIndex = 301
        Me.GroupBox3.TabStop = False
        '
        'Load_existing
        '
        Me.Load_existing.AutoSize = True
        Me.Load_existing.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Load_existing.Location = New System.Drawing.Point(16, 525)
        Me.Load_existing.Name = "Load_existing"
        Me.Load_existing.Size = New System.Drawing.Size(229, 20)
        Me.Load_existing.TabIndex = 22
        Me.Load_existing.Text = "Load an Exisiting Church Directory"
        Me.Load_existing.UseVisualStyleBackColor = True
        '
        'Create_panel
        '
        Me.Create_panel.Controls.Add(Me.GroupBox3)
        Me.Create_panel.Controls.Add(Me.alpha_panel)
        Me.Create_panel.Controls.Add(Me.Add_Alphabetical)
        Me.Create_panel.Controls.Add(Me.Include_Title)
        Me.Create_panel.Controls.Add(Me.Label6)
        Me.Create_panel.Controls.Add(Me.Label5)
        Me.Create_panel.Controls.Add(Me.GroupBox2)
        Me.Create_panel.Controls.Add(Me.GroupBox1)
        Me.Create_panel.Controls.Add(Me.Label4)
        Me.Create_panel.Controls.Add(Me.Portrait)
        Me.Create_panel.Controls.Add(Me.Personal_Details)
        Me.Create_panel.Controls.Add(Me.Family_details)
        Me.Create_panel.Controls.Add(Me.Address)
        Me.Create_panel.Controls.Add(Me.Children)
        Me.Create_panel.Controls.Add(Me.Secondary)
        Me.Create_panel.Controls.Add(Me.Primary)
        Me.Create_panel.Controls.Add(Me.Adults_combined)
        Me.Create_panel.Controls.Add(Me.Surname)
        Me.Create_panel.Controls.Add(Me.Label3)
        Me.Create_panel.Controls.Add(Me.Label2)
        Me.Create_panel.Controls.Add(Me.Panel1)
        Me.Create_panel.Controls.Add(Me.Label1)
        Me.Create_panel.Location = New System.Drawing.Point(11, 4)
        Me.Create_panel.Name = "Create_panel"
        Me.Create_panel.Size = New System.Drawing.Size(774, 515)
        Me.Create_panel.TabIndex = 303
        '
        'load_list
        '
        Me.load_list.Enabled = False
        Me.load_list.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.load_list.FormattingEnabled = True
        Me.load_list.ItemHeight = 16
        Me.load_list.Location = New System.Drawing.Point(32, 568)
        Me.load_list.Name = "load_list"
        Me.load_list.Size = New System.Drawing.Size(271, 100)
        Me.load_list.TabIndex = 23
        '
        'Available_Templates
        '
        Me.Available_Templates.Enabled = False
        Me.Available_Templates.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Available_Templates.FormattingEnabled = True
        Me.Available_Templates.ItemHeight = 16
        Me.Available_Templates.Location = New System.Drawing.Point(338, 568)
        Me.Available_Templates.Name = "Available_Templates"
        Me.Available_Templates.Size = New System.Drawing.Size(271, 100)
        Me.Available_Templates.TabIndex = 24
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Enabled = False
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(335, 549)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(73, 16)
        Me.Label7.TabIndex = 305
        Me.Label7.Text = "Templates"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Enabled = False
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(29, 549)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(183, 16)
        Me.Label8.TabIndex = 306
        Me.Label8.Text = "Available 'Church Directories'"
        '
        'btn_Help
        '
        Me.btn_Help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Help.Image = CType(resources.GetObject("btn_Help.Image"), System.Drawing.Image)
        Me.btn_Help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Help.Location = New System.Drawing.Point(664, 525)
        Me.btn_Help.Name = "btn_Help"
        Me.btn_Help.Size = New System.Drawing.Size(110, 43)
        Me.btn_Help.TabIndex = 307
        Me.btn_Help.Text = "&Help"
        Me.btn_Help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Help.UseVisualStyleBackColor = True
        '
        'Booklet_print
        '
        Me.Booklet_print.AutoSize = True
        Me.Booklet_print.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Booklet_print.Location = New System.Drawing.Point(3, 55)
        Me.Booklet_print.Name = "Booklet_print"
        Me.Booklet_print.Size = New System.Drawing.Size(91, 20)
        Me.Booklet_print.TabIndex = 2
        Me.Booklet_print.Text = "A5 Booklet"
        Me.Booklet_print.UseVisualStyleBackColor = True
        '
        'Directory_Startup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(799, 675)
        Me.ControlBox = False
        Me.Controls.Add(Me.btn_Help)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Available_Templates)
        Me.Controls.Add(Me.load_list)
        Me.Controls.Add(Me.Create_panel)
        Me.Controls.Add(Me.Load_existing)
        Me.Controls.Add(Me.btn_cancel)
        Me.Controls.Add(Me.btn_Create)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Directory_Startup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "189"
        Me.Text = "Church Directory Startup"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.alpha_panel.ResumeLayout(False)
        Me.alpha_panel.PerformLayout()
        Me.Create_panel.ResumeLayout(False)
        Me.Create_panel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_cancel As System.Windows.Forms.Button
    Friend WithEvents btn_Create As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents A4L As System.Windows.Forms.RadioButton
    Friend WithEvents A4P As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Portrait As System.Windows.Forms.CheckBox
    Friend WithEvents Personal_Details As System.Windows.Forms.CheckBox
    Friend WithEvents Family_details As System.Windows.Forms.CheckBox
    Friend WithEvents Address As System.Windows.Forms.CheckBox
    Friend WithEvents Children As System.Windows.Forms.CheckBox
    Friend WithEvents Secondary As System.Windows.Forms.CheckBox
    Friend WithEvents Primary As System.Windows.Forms.CheckBox
    Friend WithEvents Adults_combined As System.Windows.Forms.CheckBox
    Friend WithEvents Surname As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Include_Title As System.Windows.Forms.CheckBox
    Friend WithEvents Add_Alphabetical As System.Windows.Forms.CheckBox
    Friend WithEvents alpha_panel As System.Windows.Forms.Panel
    Friend WithEvents alpha_bold As System.Windows.Forms.CheckBox
    Friend WithEvents alpha_middle As System.Windows.Forms.RadioButton
    Friend WithEvents alpha_right As System.Windows.Forms.RadioButton
    Friend WithEvents alpha_font As System.Windows.Forms.ComboBox
    Friend WithEvents alpha_left As System.Windows.Forms.RadioButton
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Load_existing As System.Windows.Forms.CheckBox
    Friend WithEvents Create_panel As System.Windows.Forms.Panel
    Friend WithEvents load_list As System.Windows.Forms.ListBox
    Friend WithEvents Font_Display As System.Windows.Forms.ComboBox
    Friend WithEvents Alpha_Colour As System.Windows.Forms.ComboBox
    Friend WithEvents Alpha_Underline As System.Windows.Forms.CheckBox
    Friend WithEvents Alpha_Italic As System.Windows.Forms.CheckBox
    Friend WithEvents Available_Templates As System.Windows.Forms.ListBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btn_Help As System.Windows.Forms.Button
    Friend WithEvents Booklet_print As System.Windows.Forms.RadioButton
End Class
