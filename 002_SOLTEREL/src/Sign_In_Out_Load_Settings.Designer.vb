<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Sign_In_Out_Load_Settings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Sign_In_Out_Load_Settings))
        Me.All_Class = New System.Windows.Forms.CheckBox()
        Me.Class_Active = New System.Windows.Forms.CheckedListBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.R_Large = New System.Windows.Forms.RadioButton()
        Me.R_Medium = New System.Windows.Forms.RadioButton()
        Me.R_small = New System.Windows.Forms.RadioButton()
        Me.load_Image = New System.Windows.Forms.CheckBox()
        Me.Portraits = New System.Windows.Forms.GroupBox()
        Me.Class_panel = New System.Windows.Forms.GroupBox()
        Me.Department = New System.Windows.Forms.ComboBox()
        Me.btn_untag = New System.Windows.Forms.Button()
        Me.btn_tag = New System.Windows.Forms.Button()
        Me.btn_Help = New System.Windows.Forms.Button()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.Btn_Load = New System.Windows.Forms.Button()
        Me.btn_Delete = New System.Windows.Forms.Button()
        Me.add_date = New System.Windows.Forms.DateTimePicker()
        Me.btn_edit_date = New System.Windows.Forms.Button()
        Me.View_Record = New System.Windows.Forms.RadioButton()
        Me.Add_Record = New System.Windows.Forms.RadioButton()
        Me.Old_Record = New System.Windows.Forms.ListBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Dates_Label = New System.Windows.Forms.Label()
        Me.Date_View = New System.Windows.Forms.ComboBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Opt_All = New System.Windows.Forms.RadioButton()
        Me.Opt_Not_In = New System.Windows.Forms.RadioButton()
        Me.Opt_Not_Out = New System.Windows.Forms.RadioButton()
        Me.panel_Order = New System.Windows.Forms.GroupBox()
        Me.Class_Order = New System.Windows.Forms.RadioButton()
        Me.Name_Order = New System.Windows.Forms.RadioButton()
        Me.Indiviudal_Frame = New System.Windows.Forms.GroupBox()
        Me.In_Use_In_surname_hidden = New System.Windows.Forms.CheckBox()
        Me.In_Use_In_surname = New System.Windows.Forms.RadioButton()
        Me.In_Use_Family_surname = New System.Windows.Forms.RadioButton()
        Me.Panel1.SuspendLayout()
        Me.Portraits.SuspendLayout()
        Me.Class_panel.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.panel_Order.SuspendLayout()
        Me.Indiviudal_Frame.SuspendLayout()
        Me.SuspendLayout()
        '
        'All_Class
        '
        Me.All_Class.AutoSize = True
        Me.All_Class.Checked = True
        Me.All_Class.CheckState = System.Windows.Forms.CheckState.Checked
        Me.All_Class.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.All_Class.Location = New System.Drawing.Point(15, 54)
        Me.All_Class.Name = "All_Class"
        Me.All_Class.Size = New System.Drawing.Size(196, 20)
        Me.All_Class.TabIndex = 16
        Me.All_Class.Text = "Load All Students in Classes"
        Me.All_Class.UseVisualStyleBackColor = True
        '
        'Class_Active
        '
        Me.Class_Active.CheckOnClick = True
        Me.Class_Active.Enabled = False
        Me.Class_Active.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Class_Active.FormattingEnabled = True
        Me.Class_Active.Location = New System.Drawing.Point(15, 80)
        Me.Class_Active.Name = "Class_Active"
        Me.Class_Active.Size = New System.Drawing.Size(269, 208)
        Me.Class_Active.TabIndex = 17
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.R_Large)
        Me.Panel1.Controls.Add(Me.R_Medium)
        Me.Panel1.Controls.Add(Me.R_small)
        Me.Panel1.Enabled = False
        Me.Panel1.Location = New System.Drawing.Point(46, 45)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(235, 29)
        Me.Panel1.TabIndex = 474
        '
        'R_Large
        '
        Me.R_Large.AutoSize = True
        Me.R_Large.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.R_Large.Location = New System.Drawing.Point(151, 3)
        Me.R_Large.Name = "R_Large"
        Me.R_Large.Size = New System.Drawing.Size(61, 20)
        Me.R_Large.TabIndex = 14
        Me.R_Large.Text = "Large"
        Me.R_Large.UseVisualStyleBackColor = True
        '
        'R_Medium
        '
        Me.R_Medium.AutoSize = True
        Me.R_Medium.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.R_Medium.Location = New System.Drawing.Point(71, 3)
        Me.R_Medium.Name = "R_Medium"
        Me.R_Medium.Size = New System.Drawing.Size(74, 20)
        Me.R_Medium.TabIndex = 13
        Me.R_Medium.Text = "Medium"
        Me.R_Medium.UseVisualStyleBackColor = True
        '
        'R_small
        '
        Me.R_small.AutoSize = True
        Me.R_small.Checked = True
        Me.R_small.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.R_small.Location = New System.Drawing.Point(5, 3)
        Me.R_small.Name = "R_small"
        Me.R_small.Size = New System.Drawing.Size(60, 20)
        Me.R_small.TabIndex = 12
        Me.R_small.TabStop = True
        Me.R_small.Text = "Small"
        Me.R_small.UseVisualStyleBackColor = True
        '
        'load_Image
        '
        Me.load_Image.AutoSize = True
        Me.load_Image.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.load_Image.Location = New System.Drawing.Point(15, 21)
        Me.load_Image.Name = "load_Image"
        Me.load_Image.Size = New System.Drawing.Size(99, 20)
        Me.load_Image.TabIndex = 11
        Me.load_Image.Text = "Load Image"
        Me.load_Image.UseVisualStyleBackColor = True
        '
        'Portraits
        '
        Me.Portraits.Controls.Add(Me.load_Image)
        Me.Portraits.Controls.Add(Me.Panel1)
        Me.Portraits.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Portraits.Location = New System.Drawing.Point(412, 12)
        Me.Portraits.Name = "Portraits"
        Me.Portraits.Size = New System.Drawing.Size(300, 84)
        Me.Portraits.TabIndex = 478
        Me.Portraits.TabStop = False
        Me.Portraits.Text = "Image Options"
        '
        'Class_panel
        '
        Me.Class_panel.Controls.Add(Me.Department)
        Me.Class_panel.Controls.Add(Me.btn_untag)
        Me.Class_panel.Controls.Add(Me.btn_tag)
        Me.Class_panel.Controls.Add(Me.All_Class)
        Me.Class_panel.Controls.Add(Me.Class_Active)
        Me.Class_panel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Class_panel.Location = New System.Drawing.Point(412, 102)
        Me.Class_panel.Name = "Class_panel"
        Me.Class_panel.Size = New System.Drawing.Size(300, 293)
        Me.Class_panel.TabIndex = 479
        Me.Class_panel.TabStop = False
        Me.Class_panel.Text = "Department"
        '
        'Department
        '
        Me.Department.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Department.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Department.FormattingEnabled = True
        Me.Department.Location = New System.Drawing.Point(15, 23)
        Me.Department.Name = "Department"
        Me.Department.Size = New System.Drawing.Size(269, 24)
        Me.Department.TabIndex = 15
        '
        'btn_untag
        '
        Me.btn_untag.Enabled = False
        Me.btn_untag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_untag.Image = CType(resources.GetObject("btn_untag.Image"), System.Drawing.Image)
        Me.btn_untag.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_untag.Location = New System.Drawing.Point(260, 55)
        Me.btn_untag.Name = "btn_untag"
        Me.btn_untag.Size = New System.Drawing.Size(24, 24)
        Me.btn_untag.TabIndex = 24
        Me.btn_untag.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_untag.UseVisualStyleBackColor = True
        '
        'btn_tag
        '
        Me.btn_tag.Enabled = False
        Me.btn_tag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_tag.Image = CType(resources.GetObject("btn_tag.Image"), System.Drawing.Image)
        Me.btn_tag.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_tag.Location = New System.Drawing.Point(237, 55)
        Me.btn_tag.Name = "btn_tag"
        Me.btn_tag.Size = New System.Drawing.Size(24, 24)
        Me.btn_tag.TabIndex = 23
        Me.btn_tag.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_tag.UseVisualStyleBackColor = True
        '
        'btn_Help
        '
        Me.btn_Help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Help.Image = CType(resources.GetObject("btn_Help.Image"), System.Drawing.Image)
        Me.btn_Help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Help.Location = New System.Drawing.Point(370, 571)
        Me.btn_Help.Name = "btn_Help"
        Me.btn_Help.Size = New System.Drawing.Size(110, 43)
        Me.btn_Help.TabIndex = 26
        Me.btn_Help.Text = "&Help"
        Me.btn_Help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Help.UseVisualStyleBackColor = True
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Cancel.Image = CType(resources.GetObject("btn_Cancel.Image"), System.Drawing.Image)
        Me.btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Cancel.Location = New System.Drawing.Point(486, 571)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(110, 43)
        Me.btn_Cancel.TabIndex = 25
        Me.btn_Cancel.Text = "C&ancel"
        Me.btn_Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Cancel.UseVisualStyleBackColor = True
        '
        'Btn_Load
        '
        Me.Btn_Load.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Load.Image = CType(resources.GetObject("Btn_Load.Image"), System.Drawing.Image)
        Me.Btn_Load.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Load.Location = New System.Drawing.Point(602, 571)
        Me.Btn_Load.Name = "Btn_Load"
        Me.Btn_Load.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Load.TabIndex = 0
        Me.Btn_Load.Text = "&Load"
        Me.Btn_Load.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Load.UseVisualStyleBackColor = True
        '
        'btn_Delete
        '
        Me.btn_Delete.Enabled = False
        Me.btn_Delete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Delete.Image = CType(resources.GetObject("btn_Delete.Image"), System.Drawing.Image)
        Me.btn_Delete.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Delete.Location = New System.Drawing.Point(114, 412)
        Me.btn_Delete.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_Delete.Name = "btn_Delete"
        Me.btn_Delete.Size = New System.Drawing.Size(92, 43)
        Me.btn_Delete.TabIndex = 10
        Me.btn_Delete.Text = "Delete"
        Me.btn_Delete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Delete.UseVisualStyleBackColor = True
        '
        'add_date
        '
        Me.add_date.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.add_date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.add_date.Location = New System.Drawing.Point(49, 54)
        Me.add_date.Name = "add_date"
        Me.add_date.Size = New System.Drawing.Size(233, 22)
        Me.add_date.TabIndex = 5
        '
        'btn_edit_date
        '
        Me.btn_edit_date.Enabled = False
        Me.btn_edit_date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_edit_date.Image = CType(resources.GetObject("btn_edit_date.Image"), System.Drawing.Image)
        Me.btn_edit_date.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_edit_date.Location = New System.Drawing.Point(14, 412)
        Me.btn_edit_date.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_edit_date.Name = "btn_edit_date"
        Me.btn_edit_date.Size = New System.Drawing.Size(92, 43)
        Me.btn_edit_date.TabIndex = 9
        Me.btn_edit_date.Text = "Edit"
        Me.btn_edit_date.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_edit_date.UseVisualStyleBackColor = True
        '
        'View_Record
        '
        Me.View_Record.AutoSize = True
        Me.View_Record.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.View_Record.Location = New System.Drawing.Point(11, 83)
        Me.View_Record.Name = "View_Record"
        Me.View_Record.Size = New System.Drawing.Size(176, 20)
        Me.View_Record.TabIndex = 6
        Me.View_Record.Text = "View / Alter Exisiting Date"
        Me.View_Record.UseVisualStyleBackColor = True
        '
        'Add_Record
        '
        Me.Add_Record.AutoSize = True
        Me.Add_Record.Checked = True
        Me.Add_Record.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Add_Record.Location = New System.Drawing.Point(11, 27)
        Me.Add_Record.Name = "Add_Record"
        Me.Add_Record.Size = New System.Drawing.Size(113, 20)
        Me.Add_Record.TabIndex = 4
        Me.Add_Record.TabStop = True
        Me.Add_Record.Text = "Add New Date"
        Me.Add_Record.UseVisualStyleBackColor = True
        '
        'Old_Record
        '
        Me.Old_Record.ColumnWidth = 77
        Me.Old_Record.Enabled = False
        Me.Old_Record.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Old_Record.FormattingEnabled = True
        Me.Old_Record.ItemHeight = 16
        Me.Old_Record.Location = New System.Drawing.Point(13, 146)
        Me.Old_Record.MultiColumn = True
        Me.Old_Record.Name = "Old_Record"
        Me.Old_Record.Size = New System.Drawing.Size(358, 260)
        Me.Old_Record.TabIndex = 7
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Dates_Label)
        Me.GroupBox1.Controls.Add(Me.Date_View)
        Me.GroupBox1.Controls.Add(Me.Old_Record)
        Me.GroupBox1.Controls.Add(Me.btn_edit_date)
        Me.GroupBox1.Controls.Add(Me.btn_Delete)
        Me.GroupBox1.Controls.Add(Me.Add_Record)
        Me.GroupBox1.Controls.Add(Me.View_Record)
        Me.GroupBox1.Controls.Add(Me.add_date)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(15, 102)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(385, 463)
        Me.GroupBox1.TabIndex = 486
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Sign In / Out Date"
        '
        'Dates_Label
        '
        Me.Dates_Label.AutoSize = True
        Me.Dates_Label.Enabled = False
        Me.Dates_Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dates_Label.Location = New System.Drawing.Point(11, 118)
        Me.Dates_Label.Name = "Dates_Label"
        Me.Dates_Label.Size = New System.Drawing.Size(114, 16)
        Me.Dates_Label.TabIndex = 614
        Me.Dates_Label.Text = "Dates Attached to"
        '
        'Date_View
        '
        Me.Date_View.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Date_View.Enabled = False
        Me.Date_View.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_View.FormattingEnabled = True
        Me.Date_View.Location = New System.Drawing.Point(138, 114)
        Me.Date_View.Name = "Date_View"
        Me.Date_View.Size = New System.Drawing.Size(233, 24)
        Me.Date_View.TabIndex = 8
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Opt_All)
        Me.GroupBox2.Controls.Add(Me.Opt_Not_In)
        Me.GroupBox2.Controls.Add(Me.Opt_Not_Out)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(15, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(385, 84)
        Me.GroupBox2.TabIndex = 487
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Student Class Load Options"
        '
        'Opt_All
        '
        Me.Opt_All.AutoSize = True
        Me.Opt_All.Checked = True
        Me.Opt_All.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Opt_All.Location = New System.Drawing.Point(34, 35)
        Me.Opt_All.Name = "Opt_All"
        Me.Opt_All.Size = New System.Drawing.Size(41, 20)
        Me.Opt_All.TabIndex = 1
        Me.Opt_All.TabStop = True
        Me.Opt_All.Text = "All"
        Me.Opt_All.UseVisualStyleBackColor = True
        '
        'Opt_Not_In
        '
        Me.Opt_Not_In.AutoSize = True
        Me.Opt_Not_In.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Opt_Not_In.Location = New System.Drawing.Point(90, 35)
        Me.Opt_Not_In.Name = "Opt_Not_In"
        Me.Opt_Not_In.Size = New System.Drawing.Size(106, 20)
        Me.Opt_Not_In.TabIndex = 2
        Me.Opt_Not_In.Text = "Not Signed In"
        Me.Opt_Not_In.UseVisualStyleBackColor = True
        '
        'Opt_Not_Out
        '
        Me.Opt_Not_Out.AutoSize = True
        Me.Opt_Not_Out.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Opt_Not_Out.Location = New System.Drawing.Point(220, 35)
        Me.Opt_Not_Out.Name = "Opt_Not_Out"
        Me.Opt_Not_Out.Size = New System.Drawing.Size(116, 20)
        Me.Opt_Not_Out.TabIndex = 3
        Me.Opt_Not_Out.Text = "Not Signed Out"
        Me.Opt_Not_Out.UseVisualStyleBackColor = True
        '
        'panel_Order
        '
        Me.panel_Order.Controls.Add(Me.Class_Order)
        Me.panel_Order.Controls.Add(Me.Name_Order)
        Me.panel_Order.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panel_Order.Location = New System.Drawing.Point(412, 507)
        Me.panel_Order.Name = "panel_Order"
        Me.panel_Order.Size = New System.Drawing.Size(300, 58)
        Me.panel_Order.TabIndex = 488
        Me.panel_Order.TabStop = False
        Me.panel_Order.Text = "Ordered By..."
        '
        'Class_Order
        '
        Me.Class_Order.AutoSize = True
        Me.Class_Order.Checked = True
        Me.Class_Order.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Class_Order.Location = New System.Drawing.Point(57, 24)
        Me.Class_Order.Name = "Class_Order"
        Me.Class_Order.Size = New System.Drawing.Size(60, 20)
        Me.Class_Order.TabIndex = 21
        Me.Class_Order.TabStop = True
        Me.Class_Order.Text = "Class"
        Me.Class_Order.UseVisualStyleBackColor = True
        '
        'Name_Order
        '
        Me.Name_Order.AutoSize = True
        Me.Name_Order.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name_Order.Location = New System.Drawing.Point(164, 24)
        Me.Name_Order.Name = "Name_Order"
        Me.Name_Order.Size = New System.Drawing.Size(63, 20)
        Me.Name_Order.TabIndex = 22
        Me.Name_Order.Text = "Name"
        Me.Name_Order.UseVisualStyleBackColor = True
        '
        'Indiviudal_Frame
        '
        Me.Indiviudal_Frame.Controls.Add(Me.In_Use_In_surname_hidden)
        Me.Indiviudal_Frame.Controls.Add(Me.In_Use_In_surname)
        Me.Indiviudal_Frame.Controls.Add(Me.In_Use_Family_surname)
        Me.Indiviudal_Frame.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Indiviudal_Frame.Location = New System.Drawing.Point(412, 401)
        Me.Indiviudal_Frame.Name = "Indiviudal_Frame"
        Me.Indiviudal_Frame.Size = New System.Drawing.Size(300, 100)
        Me.Indiviudal_Frame.TabIndex = 489
        Me.Indiviudal_Frame.TabStop = False
        Me.Indiviudal_Frame.Text = "Surname Format"
        '
        'In_Use_In_surname_hidden
        '
        Me.In_Use_In_surname_hidden.AutoSize = True
        Me.In_Use_In_surname_hidden.Enabled = False
        Me.In_Use_In_surname_hidden.Location = New System.Drawing.Point(57, 73)
        Me.In_Use_In_surname_hidden.Name = "In_Use_In_surname_hidden"
        Me.In_Use_In_surname_hidden.Size = New System.Drawing.Size(224, 20)
        Me.In_Use_In_surname_hidden.TabIndex = 20
        Me.In_Use_In_surname_hidden.Text = "Show Hidden Individual Surname"
        Me.In_Use_In_surname_hidden.UseVisualStyleBackColor = True
        '
        'In_Use_In_surname
        '
        Me.In_Use_In_surname.AutoSize = True
        Me.In_Use_In_surname.Location = New System.Drawing.Point(34, 49)
        Me.In_Use_In_surname.Name = "In_Use_In_surname"
        Me.In_Use_In_surname.Size = New System.Drawing.Size(231, 20)
        Me.In_Use_In_surname.TabIndex = 19
        Me.In_Use_In_surname.Text = "Use Individual Surname (if it exists)"
        Me.In_Use_In_surname.UseVisualStyleBackColor = True
        '
        'In_Use_Family_surname
        '
        Me.In_Use_Family_surname.AutoSize = True
        Me.In_Use_Family_surname.Checked = True
        Me.In_Use_Family_surname.Location = New System.Drawing.Point(34, 23)
        Me.In_Use_Family_surname.Name = "In_Use_Family_surname"
        Me.In_Use_Family_surname.Size = New System.Drawing.Size(151, 20)
        Me.In_Use_Family_surname.TabIndex = 18
        Me.In_Use_Family_surname.TabStop = True
        Me.In_Use_Family_surname.Text = "Use Family Surname"
        Me.In_Use_Family_surname.UseVisualStyleBackColor = True
        '
        'Sign_In_Out_Load_Settings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(723, 621)
        Me.ControlBox = False
        Me.Controls.Add(Me.Indiviudal_Frame)
        Me.Controls.Add(Me.panel_Order)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Class_panel)
        Me.Controls.Add(Me.Portraits)
        Me.Controls.Add(Me.btn_Help)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.Btn_Load)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "Sign_In_Out_Load_Settings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "360"
        Me.Text = "Sign In / Out Load Options"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Portraits.ResumeLayout(False)
        Me.Portraits.PerformLayout()
        Me.Class_panel.ResumeLayout(False)
        Me.Class_panel.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.panel_Order.ResumeLayout(False)
        Me.panel_Order.PerformLayout()
        Me.Indiviudal_Frame.ResumeLayout(False)
        Me.Indiviudal_Frame.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btn_Cancel As Button
    Friend WithEvents Btn_Load As Button
    Friend WithEvents btn_Help As Button
    Friend WithEvents All_Class As CheckBox
    Friend WithEvents Class_Active As CheckedListBox
    Friend WithEvents btn_untag As Button
    Friend WithEvents btn_tag As Button
    Friend WithEvents Panel1 As Panel
    Friend WithEvents R_Large As RadioButton
    Friend WithEvents R_Medium As RadioButton
    Friend WithEvents R_small As RadioButton
    Friend WithEvents load_Image As CheckBox
    Friend WithEvents Portraits As GroupBox
    Friend WithEvents Class_panel As GroupBox
    Friend WithEvents btn_Delete As Button
    Friend WithEvents add_date As DateTimePicker
    Friend WithEvents btn_edit_date As Button
    Friend WithEvents View_Record As RadioButton
    Friend WithEvents Add_Record As RadioButton
    Friend WithEvents Old_Record As ListBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents Opt_All As RadioButton
    Friend WithEvents Opt_Not_In As RadioButton
    Friend WithEvents Opt_Not_Out As RadioButton
    Friend WithEvents Department As ComboBox
    Friend WithEvents panel_Order As GroupBox
    Friend WithEvents Class_Order As RadioButton
    Friend WithEvents Name_Order As RadioButton
    Friend WithEvents Indiviudal_Frame As GroupBox
    Friend WithEvents In_Use_In_surname_hidden As CheckBox
    Friend WithEvents In_Use_In_surname As RadioButton
    Friend WithEvents In_Use_Family_surname As RadioButton
    Friend WithEvents Dates_Label As Label
    Friend WithEvents Date_View As ComboBox
End Class
