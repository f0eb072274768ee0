<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Format_Filters_More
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Format_Filters_More))
        Me.Btn_close = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.child_Find = New System.Windows.Forms.RadioButton()
        Me.Adult_Find = New System.Windows.Forms.RadioButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Todays_Date = New System.Windows.Forms.DateTimePicker()
        Me.Adult_Age_Begins_at = New System.Windows.Forms.NumericUpDown()
        Me.Adult_child_option = New System.Windows.Forms.CheckBox()
        Me.Gender_Male = New System.Windows.Forms.RadioButton()
        Me.Gender_Female = New System.Windows.Forms.RadioButton()
        Me.Gender_UnKnown = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Gender_option = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Alpha_upper = New System.Windows.Forms.TextBox()
        Me.Alpha_lower = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.school_year_option = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.school_to = New System.Windows.Forms.NumericUpDown()
        Me.school_from = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Load_Child_Adult_Passes_Through = New System.Windows.Forms.RadioButton()
        Me.Load_Adult_child_Passes_Through = New System.Windows.Forms.RadioButton()
        Me.Both_Adults = New System.Windows.Forms.RadioButton()
        Me.Load_only_children = New System.Windows.Forms.RadioButton()
        Me.Load_Only_Adults = New System.Windows.Forms.RadioButton()
        Me.Load_children = New System.Windows.Forms.RadioButton()
        Me.Load_adults = New System.Windows.Forms.RadioButton()
        Me.Family_position_load = New System.Windows.Forms.CheckBox()
        Me.btn_Help = New System.Windows.Forms.Button()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Single_date = New System.Windows.Forms.DateTimePicker()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Single_age = New System.Windows.Forms.NumericUpDown()
        Me.Marital_option = New System.Windows.Forms.ComboBox()
        Me.Marital_status = New System.Windows.Forms.CheckBox()
        Me.Mapping_panel = New System.Windows.Forms.GroupBox()
        Me.Mapping_pan = New System.Windows.Forms.Panel()
        Me.specific_panel = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Find_map_co2 = New System.Windows.Forms.TextBox()
        Me.find_map_co1 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.find_map = New System.Windows.Forms.TextBox()
        Me.distance_panel = New System.Windows.Forms.Panel()
        Me.Add_distance = New System.Windows.Forms.CheckBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Find_distance_km_to = New System.Windows.Forms.TextBox()
        Me.find_distance_km_from = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Landmark = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Find_distance_Ref = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Find_distance_Map = New System.Windows.Forms.TextBox()
        Me.Find_on_distance = New System.Windows.Forms.RadioButton()
        Me.Find_on_map = New System.Windows.Forms.RadioButton()
        Me.enable_mapping = New System.Windows.Forms.CheckBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.opt_complex = New System.Windows.Forms.RadioButton()
        Me.Opt_standard = New System.Windows.Forms.RadioButton()
        Me.btn_clear = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        CType(Me.Adult_Age_Begins_at, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.school_to, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.school_from, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.Single_age, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Mapping_panel.SuspendLayout()
        Me.Mapping_pan.SuspendLayout()
        Me.specific_panel.SuspendLayout()
        Me.distance_panel.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.SuspendLayout()
        '
        'Btn_close
        '
        Me.Btn_close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_close.Image = CType(resources.GetObject("Btn_close.Image"), System.Drawing.Image)
        Me.Btn_close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_close.Location = New System.Drawing.Point(787, 544)
        Me.Btn_close.Name = "Btn_close"
        Me.Btn_close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_close.TabIndex = 42
        Me.Btn_close.Text = "&Close"
        Me.Btn_close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_close.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.child_Find)
        Me.GroupBox1.Controls.Add(Me.Adult_Find)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Todays_Date)
        Me.GroupBox1.Controls.Add(Me.Adult_Age_Begins_at)
        Me.GroupBox1.Controls.Add(Me.Adult_child_option)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(9, 75)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(451, 123)
        Me.GroupBox1.TabIndex = 22
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Adult / Child"
        '
        'child_Find
        '
        Me.child_Find.AutoSize = True
        Me.child_Find.Enabled = False
        Me.child_Find.Location = New System.Drawing.Point(186, 46)
        Me.child_Find.Name = "child_Find"
        Me.child_Find.Size = New System.Drawing.Size(56, 20)
        Me.child_Find.TabIndex = 6
        Me.child_Find.Text = "Child"
        Me.child_Find.UseVisualStyleBackColor = True
        '
        'Adult_Find
        '
        Me.Adult_Find.AutoSize = True
        Me.Adult_Find.Checked = True
        Me.Adult_Find.Enabled = False
        Me.Adult_Find.Location = New System.Drawing.Point(50, 46)
        Me.Adult_Find.Name = "Adult_Find"
        Me.Adult_Find.Size = New System.Drawing.Size(56, 20)
        Me.Adult_Find.TabIndex = 5
        Me.Adult_Find.TabStop = True
        Me.Adult_Find.Text = "Adult"
        Me.Adult_Find.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Enabled = False
        Me.Label4.Location = New System.Drawing.Point(75, 72)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(275, 16)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "Age calculated based on today's date being:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Enabled = False
        Me.Label3.Location = New System.Drawing.Point(280, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(66, 16)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "Adult Age"
        '
        'Todays_Date
        '
        Me.Todays_Date.Enabled = False
        Me.Todays_Date.Location = New System.Drawing.Point(78, 91)
        Me.Todays_Date.Name = "Todays_Date"
        Me.Todays_Date.Size = New System.Drawing.Size(273, 22)
        Me.Todays_Date.TabIndex = 8
        '
        'Adult_Age_Begins_at
        '
        Me.Adult_Age_Begins_at.Enabled = False
        Me.Adult_Age_Begins_at.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Adult_Age_Begins_at.Location = New System.Drawing.Point(352, 43)
        Me.Adult_Age_Begins_at.Name = "Adult_Age_Begins_at"
        Me.Adult_Age_Begins_at.Size = New System.Drawing.Size(54, 26)
        Me.Adult_Age_Begins_at.TabIndex = 7
        Me.Adult_Age_Begins_at.Value = New Decimal(New Integer() {18, 0, 0, 0})
        '
        'Adult_child_option
        '
        Me.Adult_child_option.AutoSize = True
        Me.Adult_child_option.Location = New System.Drawing.Point(22, 22)
        Me.Adult_child_option.Name = "Adult_child_option"
        Me.Adult_child_option.Size = New System.Drawing.Size(175, 20)
        Me.Adult_child_option.TabIndex = 4
        Me.Adult_child_option.Text = "Enable Adult / Child Filter"
        Me.Adult_child_option.UseVisualStyleBackColor = True
        '
        'Gender_Male
        '
        Me.Gender_Male.AutoSize = True
        Me.Gender_Male.Enabled = False
        Me.Gender_Male.Location = New System.Drawing.Point(286, 27)
        Me.Gender_Male.Name = "Gender_Male"
        Me.Gender_Male.Size = New System.Drawing.Size(56, 20)
        Me.Gender_Male.TabIndex = 2
        Me.Gender_Male.Text = "Male"
        Me.Gender_Male.UseVisualStyleBackColor = True
        '
        'Gender_Female
        '
        Me.Gender_Female.AutoSize = True
        Me.Gender_Female.Enabled = False
        Me.Gender_Female.Location = New System.Drawing.Point(358, 27)
        Me.Gender_Female.Name = "Gender_Female"
        Me.Gender_Female.Size = New System.Drawing.Size(72, 20)
        Me.Gender_Female.TabIndex = 3
        Me.Gender_Female.Text = "Female"
        Me.Gender_Female.UseVisualStyleBackColor = True
        '
        'Gender_UnKnown
        '
        Me.Gender_UnKnown.AutoSize = True
        Me.Gender_UnKnown.Checked = True
        Me.Gender_UnKnown.Enabled = False
        Me.Gender_UnKnown.Location = New System.Drawing.Point(197, 27)
        Me.Gender_UnKnown.Name = "Gender_UnKnown"
        Me.Gender_UnKnown.Size = New System.Drawing.Size(81, 20)
        Me.Gender_UnKnown.TabIndex = 1
        Me.Gender_UnKnown.TabStop = True
        Me.Gender_UnKnown.Text = "Unknown"
        Me.Gender_UnKnown.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Gender_option)
        Me.GroupBox2.Controls.Add(Me.Gender_UnKnown)
        Me.GroupBox2.Controls.Add(Me.Gender_Male)
        Me.GroupBox2.Controls.Add(Me.Gender_Female)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(9, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(451, 60)
        Me.GroupBox2.TabIndex = 23
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Gender"
        '
        'Gender_option
        '
        Me.Gender_option.AutoSize = True
        Me.Gender_option.Location = New System.Drawing.Point(22, 27)
        Me.Gender_option.Name = "Gender_option"
        Me.Gender_option.Size = New System.Drawing.Size(150, 20)
        Me.Gender_option.TabIndex = 0
        Me.Gender_option.Text = "Enable Gender Filter"
        Me.Gender_option.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.Alpha_upper)
        Me.GroupBox3.Controls.Add(Me.Alpha_lower)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(751, 453)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(146, 85)
        Me.GroupBox3.TabIndex = 24
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Alphabetical Filter"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(60, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(25, 16)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "To"
        '
        'Alpha_upper
        '
        Me.Alpha_upper.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Alpha_upper.Location = New System.Drawing.Point(91, 37)
        Me.Alpha_upper.MaxLength = 1
        Me.Alpha_upper.Name = "Alpha_upper"
        Me.Alpha_upper.Size = New System.Drawing.Size(27, 26)
        Me.Alpha_upper.TabIndex = 39
        Me.Alpha_upper.Text = "Z"
        '
        'Alpha_lower
        '
        Me.Alpha_lower.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Alpha_lower.Location = New System.Drawing.Point(27, 36)
        Me.Alpha_lower.MaxLength = 1
        Me.Alpha_lower.Name = "Alpha_lower"
        Me.Alpha_lower.Size = New System.Drawing.Size(27, 26)
        Me.Alpha_lower.TabIndex = 38
        Me.Alpha_lower.Text = "A"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.school_year_option)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Controls.Add(Me.school_to)
        Me.GroupBox4.Controls.Add(Me.school_from)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(9, 453)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(451, 85)
        Me.GroupBox4.TabIndex = 25
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "School Year Filter"
        '
        'school_year_option
        '
        Me.school_year_option.AutoSize = True
        Me.school_year_option.Location = New System.Drawing.Point(50, 41)
        Me.school_year_option.Name = "school_year_option"
        Me.school_year_option.Size = New System.Drawing.Size(179, 20)
        Me.school_year_option.TabIndex = 17
        Me.school_year_option.Text = "Enable School Year Filter"
        Me.school_year_option.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Enabled = False
        Me.Label1.Location = New System.Drawing.Point(315, 41)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(25, 16)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "To"
        '
        'school_to
        '
        Me.school_to.Enabled = False
        Me.school_to.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.school_to.Location = New System.Drawing.Point(347, 36)
        Me.school_to.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.school_to.Name = "school_to"
        Me.school_to.Size = New System.Drawing.Size(59, 26)
        Me.school_to.TabIndex = 19
        Me.school_to.Value = New Decimal(New Integer() {12, 0, 0, 0})
        '
        'school_from
        '
        Me.school_from.Enabled = False
        Me.school_from.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.school_from.Location = New System.Drawing.Point(250, 36)
        Me.school_from.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.school_from.Name = "school_from"
        Me.school_from.Size = New System.Drawing.Size(59, 26)
        Me.school_from.TabIndex = 18
        Me.school_from.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Load_Child_Adult_Passes_Through)
        Me.GroupBox5.Controls.Add(Me.Load_Adult_child_Passes_Through)
        Me.GroupBox5.Controls.Add(Me.Both_Adults)
        Me.GroupBox5.Controls.Add(Me.Load_only_children)
        Me.GroupBox5.Controls.Add(Me.Load_Only_Adults)
        Me.GroupBox5.Controls.Add(Me.Load_children)
        Me.GroupBox5.Controls.Add(Me.Load_adults)
        Me.GroupBox5.Controls.Add(Me.Family_position_load)
        Me.GroupBox5.Enabled = False
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(9, 208)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(451, 239)
        Me.GroupBox5.TabIndex = 26
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Family Position Load"
        '
        'Load_Child_Adult_Passes_Through
        '
        Me.Load_Child_Adult_Passes_Through.AutoSize = True
        Me.Load_Child_Adult_Passes_Through.Enabled = False
        Me.Load_Child_Adult_Passes_Through.Location = New System.Drawing.Point(31, 206)
        Me.Load_Child_Adult_Passes_Through.Name = "Load_Child_Adult_Passes_Through"
        Me.Load_Child_Adult_Passes_Through.Size = New System.Drawing.Size(395, 20)
        Me.Load_Child_Adult_Passes_Through.TabIndex = 16
        Me.Load_Child_Adult_Passes_Through.Text = "Load all Children and the Adult if an Adult passes through filters"
        Me.Load_Child_Adult_Passes_Through.UseVisualStyleBackColor = True
        '
        'Load_Adult_child_Passes_Through
        '
        Me.Load_Adult_child_Passes_Through.AutoSize = True
        Me.Load_Adult_child_Passes_Through.Enabled = False
        Me.Load_Adult_child_Passes_Through.Location = New System.Drawing.Point(31, 180)
        Me.Load_Adult_child_Passes_Through.Name = "Load_Adult_child_Passes_Through"
        Me.Load_Adult_child_Passes_Through.Size = New System.Drawing.Size(376, 20)
        Me.Load_Adult_child_Passes_Through.TabIndex = 15
        Me.Load_Adult_child_Passes_Through.Text = "Load all Adults and the Child if a Child passes through filters"
        Me.Load_Adult_child_Passes_Through.UseVisualStyleBackColor = True
        '
        'Both_Adults
        '
        Me.Both_Adults.AutoSize = True
        Me.Both_Adults.Enabled = False
        Me.Both_Adults.Location = New System.Drawing.Point(31, 102)
        Me.Both_Adults.Name = "Both_Adults"
        Me.Both_Adults.Size = New System.Drawing.Size(224, 20)
        Me.Both_Adults.TabIndex = 12
        Me.Both_Adults.Text = "Load Both Adults if they Both exist"
        Me.Both_Adults.UseVisualStyleBackColor = True
        '
        'Load_only_children
        '
        Me.Load_only_children.AutoSize = True
        Me.Load_only_children.Enabled = False
        Me.Load_only_children.Location = New System.Drawing.Point(31, 76)
        Me.Load_only_children.Name = "Load_only_children"
        Me.Load_only_children.Size = New System.Drawing.Size(137, 20)
        Me.Load_only_children.TabIndex = 11
        Me.Load_only_children.Text = "Load only Children"
        Me.Load_only_children.UseVisualStyleBackColor = True
        '
        'Load_Only_Adults
        '
        Me.Load_Only_Adults.AutoSize = True
        Me.Load_Only_Adults.Checked = True
        Me.Load_Only_Adults.Enabled = False
        Me.Load_Only_Adults.Location = New System.Drawing.Point(31, 50)
        Me.Load_Only_Adults.Name = "Load_Only_Adults"
        Me.Load_Only_Adults.Size = New System.Drawing.Size(125, 20)
        Me.Load_Only_Adults.TabIndex = 10
        Me.Load_Only_Adults.TabStop = True
        Me.Load_Only_Adults.Text = "Load only Adults"
        Me.Load_Only_Adults.UseVisualStyleBackColor = True
        '
        'Load_children
        '
        Me.Load_children.AutoSize = True
        Me.Load_children.Enabled = False
        Me.Load_children.Location = New System.Drawing.Point(31, 154)
        Me.Load_children.Name = "Load_children"
        Me.Load_children.Size = New System.Drawing.Size(418, 20)
        Me.Load_children.TabIndex = 14
        Me.Load_children.Text = "Load all Children if an Adult passes through filters (Adult not shown)"
        Me.Load_children.UseVisualStyleBackColor = True
        '
        'Load_adults
        '
        Me.Load_adults.AutoSize = True
        Me.Load_adults.Enabled = False
        Me.Load_adults.Location = New System.Drawing.Point(31, 128)
        Me.Load_adults.Name = "Load_adults"
        Me.Load_adults.Size = New System.Drawing.Size(399, 20)
        Me.Load_adults.TabIndex = 13
        Me.Load_adults.Text = "Load all Adults if a Child passes through filters (Child not shown)"
        Me.Load_adults.UseVisualStyleBackColor = True
        '
        'Family_position_load
        '
        Me.Family_position_load.AutoSize = True
        Me.Family_position_load.Location = New System.Drawing.Point(22, 23)
        Me.Family_position_load.Name = "Family_position_load"
        Me.Family_position_load.Size = New System.Drawing.Size(198, 20)
        Me.Family_position_load.TabIndex = 9
        Me.Family_position_load.Text = "Enable Family Position Load"
        Me.Family_position_load.UseVisualStyleBackColor = True
        '
        'btn_Help
        '
        Me.btn_Help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Help.Image = CType(resources.GetObject("btn_Help.Image"), System.Drawing.Image)
        Me.btn_Help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Help.Location = New System.Drawing.Point(555, 544)
        Me.btn_Help.Name = "btn_Help"
        Me.btn_Help.Size = New System.Drawing.Size(110, 43)
        Me.btn_Help.TabIndex = 40
        Me.btn_Help.Text = "&Help"
        Me.btn_Help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Help.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label6)
        Me.GroupBox6.Controls.Add(Me.Single_date)
        Me.GroupBox6.Controls.Add(Me.Label5)
        Me.GroupBox6.Controls.Add(Me.Single_age)
        Me.GroupBox6.Controls.Add(Me.Marital_option)
        Me.GroupBox6.Controls.Add(Me.Marital_status)
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(472, 8)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(425, 143)
        Me.GroupBox6.TabIndex = 28
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Marital Status"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Enabled = False
        Me.Label6.Location = New System.Drawing.Point(83, 87)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(240, 16)
        Me.Label6.TabIndex = 21
        Me.Label6.Text = "Adult Age based on today's date being"
        '
        'Single_date
        '
        Me.Single_date.Enabled = False
        Me.Single_date.Location = New System.Drawing.Point(75, 106)
        Me.Single_date.Name = "Single_date"
        Me.Single_date.Size = New System.Drawing.Size(273, 22)
        Me.Single_date.TabIndex = 23
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Enabled = False
        Me.Label5.Location = New System.Drawing.Point(277, 61)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(66, 16)
        Me.Label5.TabIndex = 19
        Me.Label5.Text = "Adult Age"
        '
        'Single_age
        '
        Me.Single_age.Enabled = False
        Me.Single_age.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Single_age.Location = New System.Drawing.Point(349, 56)
        Me.Single_age.Name = "Single_age"
        Me.Single_age.Size = New System.Drawing.Size(54, 26)
        Me.Single_age.TabIndex = 22
        Me.Single_age.Value = New Decimal(New Integer() {18, 0, 0, 0})
        '
        'Marital_option
        '
        Me.Marital_option.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Marital_option.Enabled = False
        Me.Marital_option.FormattingEnabled = True
        Me.Marital_option.Location = New System.Drawing.Point(47, 56)
        Me.Marital_option.Name = "Marital_option"
        Me.Marital_option.Size = New System.Drawing.Size(192, 24)
        Me.Marital_option.TabIndex = 21
        '
        'Marital_status
        '
        Me.Marital_status.AutoSize = True
        Me.Marital_status.Location = New System.Drawing.Point(22, 30)
        Me.Marital_status.Name = "Marital_status"
        Me.Marital_status.Size = New System.Drawing.Size(145, 20)
        Me.Marital_status.TabIndex = 20
        Me.Marital_status.Text = "Enable Marital Filter"
        Me.Marital_status.UseVisualStyleBackColor = True
        '
        'Mapping_panel
        '
        Me.Mapping_panel.Controls.Add(Me.Mapping_pan)
        Me.Mapping_panel.Controls.Add(Me.enable_mapping)
        Me.Mapping_panel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mapping_panel.Location = New System.Drawing.Point(472, 157)
        Me.Mapping_panel.Name = "Mapping_panel"
        Me.Mapping_panel.Size = New System.Drawing.Size(425, 290)
        Me.Mapping_panel.TabIndex = 29
        Me.Mapping_panel.TabStop = False
        Me.Mapping_panel.Text = "Mapping"
        '
        'Mapping_pan
        '
        Me.Mapping_pan.Controls.Add(Me.specific_panel)
        Me.Mapping_pan.Controls.Add(Me.distance_panel)
        Me.Mapping_pan.Controls.Add(Me.Find_on_distance)
        Me.Mapping_pan.Controls.Add(Me.Find_on_map)
        Me.Mapping_pan.Enabled = False
        Me.Mapping_pan.Location = New System.Drawing.Point(19, 53)
        Me.Mapping_pan.Name = "Mapping_pan"
        Me.Mapping_pan.Size = New System.Drawing.Size(396, 231)
        Me.Mapping_pan.TabIndex = 36
        '
        'specific_panel
        '
        Me.specific_panel.Controls.Add(Me.Label9)
        Me.specific_panel.Controls.Add(Me.Find_map_co2)
        Me.specific_panel.Controls.Add(Me.find_map_co1)
        Me.specific_panel.Controls.Add(Me.Label8)
        Me.specific_panel.Controls.Add(Me.Label7)
        Me.specific_panel.Controls.Add(Me.find_map)
        Me.specific_panel.Location = New System.Drawing.Point(40, 37)
        Me.specific_panel.Name = "specific_panel"
        Me.specific_panel.Size = New System.Drawing.Size(342, 34)
        Me.specific_panel.TabIndex = 37
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(219, 10)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(45, 16)
        Me.Label9.TabIndex = 24
        Me.Label9.Text = "Co. #2"
        '
        'Find_map_co2
        '
        Me.Find_map_co2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Find_map_co2.Location = New System.Drawing.Point(270, 7)
        Me.Find_map_co2.MaxLength = 3
        Me.Find_map_co2.Name = "Find_map_co2"
        Me.Find_map_co2.Size = New System.Drawing.Size(56, 22)
        Me.Find_map_co2.TabIndex = 28
        '
        'find_map_co1
        '
        Me.find_map_co1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.find_map_co1.Location = New System.Drawing.Point(155, 7)
        Me.find_map_co1.MaxLength = 3
        Me.find_map_co1.Name = "find_map_co1"
        Me.find_map_co1.Size = New System.Drawing.Size(56, 22)
        Me.find_map_co1.TabIndex = 27
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(104, 10)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(45, 16)
        Me.Label8.TabIndex = 21
        Me.Label8.Text = "Co. #1"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(3, 10)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(35, 16)
        Me.Label7.TabIndex = 20
        Me.Label7.Text = "Map"
        '
        'find_map
        '
        Me.find_map.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.find_map.Location = New System.Drawing.Point(41, 7)
        Me.find_map.MaxLength = 3
        Me.find_map.Name = "find_map"
        Me.find_map.Size = New System.Drawing.Size(55, 22)
        Me.find_map.TabIndex = 26
        '
        'distance_panel
        '
        Me.distance_panel.Controls.Add(Me.Add_distance)
        Me.distance_panel.Controls.Add(Me.Label14)
        Me.distance_panel.Controls.Add(Me.Find_distance_km_to)
        Me.distance_panel.Controls.Add(Me.find_distance_km_from)
        Me.distance_panel.Controls.Add(Me.Label13)
        Me.distance_panel.Controls.Add(Me.Landmark)
        Me.distance_panel.Controls.Add(Me.Label10)
        Me.distance_panel.Controls.Add(Me.Label12)
        Me.distance_panel.Controls.Add(Me.Find_distance_Ref)
        Me.distance_panel.Controls.Add(Me.Label11)
        Me.distance_panel.Controls.Add(Me.Find_distance_Map)
        Me.distance_panel.Enabled = False
        Me.distance_panel.Location = New System.Drawing.Point(107, 100)
        Me.distance_panel.Name = "distance_panel"
        Me.distance_panel.Size = New System.Drawing.Size(277, 128)
        Me.distance_panel.TabIndex = 36
        '
        'Add_distance
        '
        Me.Add_distance.AutoSize = True
        Me.Add_distance.Location = New System.Drawing.Point(22, 99)
        Me.Add_distance.Name = "Add_distance"
        Me.Add_distance.Size = New System.Drawing.Size(219, 20)
        Me.Add_distance.TabIndex = 35
        Me.Add_distance.Text = "Add distance found to 'Surname'"
        Me.Add_distance.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(171, 72)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(25, 16)
        Me.Label14.TabIndex = 35
        Me.Label14.Text = "To"
        '
        'Find_distance_km_to
        '
        Me.Find_distance_km_to.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Find_distance_km_to.Location = New System.Drawing.Point(204, 69)
        Me.Find_distance_km_to.MaxLength = 3
        Me.Find_distance_km_to.Name = "Find_distance_km_to"
        Me.Find_distance_km_to.Size = New System.Drawing.Size(56, 22)
        Me.Find_distance_km_to.TabIndex = 34
        Me.Find_distance_km_to.Text = "100"
        '
        'find_distance_km_from
        '
        Me.find_distance_km_from.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.find_distance_km_from.Location = New System.Drawing.Point(92, 69)
        Me.find_distance_km_from.MaxLength = 3
        Me.find_distance_km_from.Name = "find_distance_km_from"
        Me.find_distance_km_from.Size = New System.Drawing.Size(55, 22)
        Me.find_distance_km_from.TabIndex = 33
        Me.find_distance_km_from.Text = "0"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(52, 40)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(35, 16)
        Me.Label13.TabIndex = 32
        Me.Label13.Text = "Map"
        '
        'Landmark
        '
        Me.Landmark.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Landmark.FormattingEnabled = True
        Me.Landmark.Location = New System.Drawing.Point(89, 4)
        Me.Landmark.Name = "Landmark"
        Me.Landmark.Size = New System.Drawing.Size(171, 24)
        Me.Landmark.TabIndex = 30
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(19, 7)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(68, 16)
        Me.Label10.TabIndex = 30
        Me.Label10.Text = "Landmark"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(59, 72)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(27, 16)
        Me.Label12.TabIndex = 29
        Me.Label12.Text = "Km"
        '
        'Find_distance_Ref
        '
        Me.Find_distance_Ref.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Find_distance_Ref.Location = New System.Drawing.Point(204, 34)
        Me.Find_distance_Ref.MaxLength = 3
        Me.Find_distance_Ref.Name = "Find_distance_Ref"
        Me.Find_distance_Ref.Size = New System.Drawing.Size(56, 22)
        Me.Find_distance_Ref.TabIndex = 32
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(171, 40)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(29, 16)
        Me.Label11.TabIndex = 27
        Me.Label11.Text = "Ref"
        '
        'Find_distance_Map
        '
        Me.Find_distance_Map.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Find_distance_Map.Location = New System.Drawing.Point(92, 34)
        Me.Find_distance_Map.MaxLength = 3
        Me.Find_distance_Map.Name = "Find_distance_Map"
        Me.Find_distance_Map.Size = New System.Drawing.Size(55, 22)
        Me.Find_distance_Map.TabIndex = 31
        '
        'Find_on_distance
        '
        Me.Find_on_distance.AutoSize = True
        Me.Find_on_distance.Location = New System.Drawing.Point(15, 77)
        Me.Find_on_distance.Name = "Find_on_distance"
        Me.Find_on_distance.Size = New System.Drawing.Size(351, 20)
        Me.Find_on_distance.TabIndex = 29
        Me.Find_on_distance.Text = "Find people within a set distance from a reference point"
        Me.Find_on_distance.UseVisualStyleBackColor = True
        '
        'Find_on_map
        '
        Me.Find_on_map.AutoSize = True
        Me.Find_on_map.Checked = True
        Me.Find_on_map.Location = New System.Drawing.Point(15, 12)
        Me.Find_on_map.Name = "Find_on_map"
        Me.Find_on_map.Size = New System.Drawing.Size(206, 20)
        Me.Find_on_map.TabIndex = 25
        Me.Find_on_map.TabStop = True
        Me.Find_on_map.Text = "Find people on a specific map"
        Me.Find_on_map.UseVisualStyleBackColor = True
        '
        'enable_mapping
        '
        Me.enable_mapping.AutoSize = True
        Me.enable_mapping.Location = New System.Drawing.Point(22, 30)
        Me.enable_mapping.Name = "enable_mapping"
        Me.enable_mapping.Size = New System.Drawing.Size(126, 20)
        Me.enable_mapping.TabIndex = 24
        Me.enable_mapping.Text = "Enable Mapping"
        Me.enable_mapping.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.opt_complex)
        Me.GroupBox7.Controls.Add(Me.Opt_standard)
        Me.GroupBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(472, 453)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(273, 85)
        Me.GroupBox7.TabIndex = 30
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Complex Filtering"
        '
        'opt_complex
        '
        Me.opt_complex.AutoSize = True
        Me.opt_complex.Location = New System.Drawing.Point(59, 52)
        Me.opt_complex.Name = "opt_complex"
        Me.opt_complex.Size = New System.Drawing.Size(181, 20)
        Me.opt_complex.TabIndex = 37
        Me.opt_complex.Text = "Complex Search (slowest)"
        Me.opt_complex.UseVisualStyleBackColor = True
        '
        'Opt_standard
        '
        Me.Opt_standard.AutoSize = True
        Me.Opt_standard.Checked = True
        Me.Opt_standard.Location = New System.Drawing.Point(59, 24)
        Me.Opt_standard.Name = "Opt_standard"
        Me.Opt_standard.Size = New System.Drawing.Size(177, 20)
        Me.Opt_standard.TabIndex = 36
        Me.Opt_standard.TabStop = True
        Me.Opt_standard.Text = "Standard Search (fastest)"
        Me.Opt_standard.UseVisualStyleBackColor = True
        '
        'btn_clear
        '
        Me.btn_clear.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_clear.Image = CType(resources.GetObject("btn_clear.Image"), System.Drawing.Image)
        Me.btn_clear.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_clear.Location = New System.Drawing.Point(671, 544)
        Me.btn_clear.Name = "btn_clear"
        Me.btn_clear.Size = New System.Drawing.Size(110, 43)
        Me.btn_clear.TabIndex = 41
        Me.btn_clear.Text = "Reset"
        Me.btn_clear.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_clear.UseVisualStyleBackColor = True
        '
        'Format_Filters_More
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(911, 599)
        Me.ControlBox = False
        Me.Controls.Add(Me.btn_clear)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.Mapping_panel)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.btn_Help)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Btn_close)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Format_Filters_More"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "33"
        Me.Text = "More Filters....."
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.Adult_Age_Begins_at, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.school_to, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.school_from, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.Single_age, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Mapping_panel.ResumeLayout(False)
        Me.Mapping_panel.PerformLayout()
        Me.Mapping_pan.ResumeLayout(False)
        Me.Mapping_pan.PerformLayout()
        Me.specific_panel.ResumeLayout(False)
        Me.specific_panel.PerformLayout()
        Me.distance_panel.ResumeLayout(False)
        Me.distance_panel.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Btn_close As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Todays_Date As System.Windows.Forms.DateTimePicker
    Friend WithEvents Adult_Age_Begins_at As System.Windows.Forms.NumericUpDown
    Friend WithEvents Adult_child_option As System.Windows.Forms.CheckBox
    Friend WithEvents Gender_Male As System.Windows.Forms.RadioButton
    Friend WithEvents Gender_Female As System.Windows.Forms.RadioButton
    Friend WithEvents Gender_UnKnown As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Gender_option As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Alpha_upper As System.Windows.Forms.TextBox
    Friend WithEvents Alpha_lower As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents school_to As System.Windows.Forms.NumericUpDown
    Friend WithEvents school_from As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents child_Find As System.Windows.Forms.RadioButton
    Friend WithEvents Adult_Find As System.Windows.Forms.RadioButton
    Friend WithEvents school_year_option As System.Windows.Forms.CheckBox
    Friend WithEvents Load_children As System.Windows.Forms.RadioButton
    Friend WithEvents Load_adults As System.Windows.Forms.RadioButton
    Friend WithEvents Family_position_load As System.Windows.Forms.CheckBox
    Friend WithEvents btn_Help As System.Windows.Forms.Button
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Single_date As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Single_age As System.Windows.Forms.NumericUpDown
    Friend WithEvents Marital_option As System.Windows.Forms.ComboBox
    Friend WithEvents Marital_status As System.Windows.Forms.CheckBox
    Friend WithEvents Mapping_panel As System.Windows.Forms.GroupBox
    Friend WithEvents Mapping_pan As System.Windows.Forms.Panel
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Find_distance_km_to As System.Windows.Forms.TextBox
    Friend WithEvents find_distance_km_from As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Landmark As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Find_distance_Ref As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Find_distance_Map As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Find_map_co2 As System.Windows.Forms.TextBox
    Friend WithEvents find_map_co1 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents find_map As System.Windows.Forms.TextBox
    Friend WithEvents Find_on_distance As System.Windows.Forms.RadioButton
    Friend WithEvents Find_on_map As System.Windows.Forms.RadioButton
    Friend WithEvents enable_mapping As System.Windows.Forms.CheckBox
    Friend WithEvents specific_panel As System.Windows.Forms.Panel
    Friend WithEvents distance_panel As System.Windows.Forms.Panel
    Friend WithEvents Add_distance As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents opt_complex As System.Windows.Forms.RadioButton
    Friend WithEvents Opt_standard As System.Windows.Forms.RadioButton
    Friend WithEvents btn_clear As System.Windows.Forms.Button
    Friend WithEvents Load_only_children As System.Windows.Forms.RadioButton
    Friend WithEvents Load_Only_Adults As System.Windows.Forms.RadioButton
    Friend WithEvents Both_Adults As System.Windows.Forms.RadioButton
    Friend WithEvents Load_Adult_child_Passes_Through As System.Windows.Forms.RadioButton
    Friend WithEvents Load_Child_Adult_Passes_Through As System.Windows.Forms.RadioButton
End Class
