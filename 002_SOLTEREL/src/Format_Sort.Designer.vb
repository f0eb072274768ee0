<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Format_Sort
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Format_Sort))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton_Close = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1_load_now = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_English = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton1_Clear = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton1_Save = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_Retrieve = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Help = New System.Windows.Forms.ToolStripButton()
        Me.Family_Format = New System.Windows.Forms.RadioButton()
        Me.Individual_Format = New System.Windows.Forms.RadioButton()
        Me.Family_Frame = New System.Windows.Forms.GroupBox()
        Me.Family_show_Hidden = New System.Windows.Forms.CheckBox()
        Me.Family_Add_in_Surname = New System.Windows.Forms.CheckBox()
        Me.Indiviudal_Frame = New System.Windows.Forms.GroupBox()
        Me.In_Use_In_surname_hidden = New System.Windows.Forms.CheckBox()
        Me.In_Use_In_surname = New System.Windows.Forms.RadioButton()
        Me.In_Use_Family_surname = New System.Windows.Forms.RadioButton()
        Me.Enable_sort_order = New System.Windows.Forms.CheckBox()
        Me.Sort_list = New System.Windows.Forms.ListBox()
        Me.Search_list = New System.Windows.Forms.GroupBox()
        Me.Search_Not_exist = New System.Windows.Forms.RadioButton()
        Me.Search_exist = New System.Windows.Forms.RadioButton()
        Me.Search_All = New System.Windows.Forms.RadioButton()
        Me.Order_list = New System.Windows.Forms.GroupBox()
        Me.Order_Date = New System.Windows.Forms.RadioButton()
        Me.Order_Month = New System.Windows.Forms.RadioButton()
        Me.Order_Surname = New System.Windows.Forms.RadioButton()
        Me.Date_list = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Ignore_Date_Filter = New System.Windows.Forms.CheckBox()
        Me.Date_Date_To = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Date_Date_From = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Date_Age_To = New System.Windows.Forms.TextBox()
        Me.Date_Age_From = New System.Windows.Forms.TextBox()
        Me.Date_Search_Month = New System.Windows.Forms.ComboBox()
        Me.Date_Does_Not_Exist = New System.Windows.Forms.RadioButton()
        Me.Date_anniversary = New System.Windows.Forms.RadioButton()
        Me.Date_Date = New System.Windows.Forms.RadioButton()
        Me.Date_Age = New System.Windows.Forms.RadioButton()
        Me.Date_month = New System.Windows.Forms.RadioButton()
        Me.Date_All_Dates = New System.Windows.Forms.RadioButton()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.add_preferred = New System.Windows.Forms.CheckBox()
        Me.ToolStrip1.SuspendLayout()
        Me.Family_Frame.SuspendLayout()
        Me.Indiviudal_Frame.SuspendLayout()
        Me.Search_list.SuspendLayout()
        Me.Order_list.SuspendLayout()
        Me.Date_list.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton_Close, Me.ToolStripButton1_load_now, Me.ToolStripSeparator5, Me.ToolStripButton_English, Me.ToolStripSeparator4, Me.ToolStripButton1_Clear, Me.ToolStripSeparator2, Me.ToolStripButton1_Save, Me.ToolStripButton_Retrieve, Me.ToolStripSeparator6, Me.ToolStripButton_Help})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(634, 54)
        Me.ToolStrip1.TabIndex = 53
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
        'ToolStripButton1_load_now
        '
        Me.ToolStripButton1_load_now.AutoSize = False
        Me.ToolStripButton1_load_now.Image = CType(resources.GetObject("ToolStripButton1_load_now.Image"), System.Drawing.Image)
        Me.ToolStripButton1_load_now.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1_load_now.Name = "ToolStripButton1_load_now"
        Me.ToolStripButton1_load_now.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton1_load_now.Text = "&Process"
        Me.ToolStripButton1_load_now.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripButton_English
        '
        Me.ToolStripButton_English.AutoSize = False
        Me.ToolStripButton_English.Image = CType(resources.GetObject("ToolStripButton_English.Image"), System.Drawing.Image)
        Me.ToolStripButton_English.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_English.Name = "ToolStripButton_English"
        Me.ToolStripButton_English.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_English.Text = "&English"
        Me.ToolStripButton_English.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripButton1_Clear
        '
        Me.ToolStripButton1_Clear.AutoSize = False
        Me.ToolStripButton1_Clear.Image = CType(resources.GetObject("ToolStripButton1_Clear.Image"), System.Drawing.Image)
        Me.ToolStripButton1_Clear.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1_Clear.Name = "ToolStripButton1_Clear"
        Me.ToolStripButton1_Clear.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton1_Clear.Text = "Rese&t"
        Me.ToolStripButton1_Clear.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripButton1_Save
        '
        Me.ToolStripButton1_Save.AutoSize = False
        Me.ToolStripButton1_Save.Image = CType(resources.GetObject("ToolStripButton1_Save.Image"), System.Drawing.Image)
        Me.ToolStripButton1_Save.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1_Save.Name = "ToolStripButton1_Save"
        Me.ToolStripButton1_Save.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton1_Save.Text = "Sa&ve"
        Me.ToolStripButton1_Save.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton_Retrieve
        '
        Me.ToolStripButton_Retrieve.AutoSize = False
        Me.ToolStripButton_Retrieve.Image = CType(resources.GetObject("ToolStripButton_Retrieve.Image"), System.Drawing.Image)
        Me.ToolStripButton_Retrieve.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Retrieve.Name = "ToolStripButton_Retrieve"
        Me.ToolStripButton_Retrieve.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Retrieve.Text = "&Retrieve"
        Me.ToolStripButton_Retrieve.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 54)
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
        'Family_Format
        '
        Me.Family_Format.AutoSize = True
        Me.Family_Format.Checked = True
        Me.Family_Format.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Family_Format.Location = New System.Drawing.Point(22, 77)
        Me.Family_Format.Name = "Family_Format"
        Me.Family_Format.Size = New System.Drawing.Size(127, 24)
        Me.Family_Format.TabIndex = 0
        Me.Family_Format.TabStop = True
        Me.Family_Format.Text = "Family Format"
        Me.Family_Format.UseVisualStyleBackColor = True
        '
        'Individual_Format
        '
        Me.Individual_Format.AutoSize = True
        Me.Individual_Format.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Individual_Format.Location = New System.Drawing.Point(164, 77)
        Me.Individual_Format.Name = "Individual_Format"
        Me.Individual_Format.Size = New System.Drawing.Size(148, 24)
        Me.Individual_Format.TabIndex = 1
        Me.Individual_Format.Text = "Individual Format"
        Me.Individual_Format.UseVisualStyleBackColor = True
        '
        'Family_Frame
        '
        Me.Family_Frame.Controls.Add(Me.Family_show_Hidden)
        Me.Family_Frame.Controls.Add(Me.Family_Add_in_Surname)
        Me.Family_Frame.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Family_Frame.Location = New System.Drawing.Point(13, 116)
        Me.Family_Frame.Name = "Family_Frame"
        Me.Family_Frame.Size = New System.Drawing.Size(293, 105)
        Me.Family_Frame.TabIndex = 58
        Me.Family_Frame.TabStop = False
        Me.Family_Frame.Text = "Family Format"
        '
        'Family_show_Hidden
        '
        Me.Family_show_Hidden.AutoSize = True
        Me.Family_show_Hidden.Enabled = False
        Me.Family_show_Hidden.Location = New System.Drawing.Point(46, 62)
        Me.Family_show_Hidden.Name = "Family_show_Hidden"
        Me.Family_show_Hidden.Size = New System.Drawing.Size(224, 20)
        Me.Family_show_Hidden.TabIndex = 3
        Me.Family_show_Hidden.Text = "Show Hidden Individual Surname"
        Me.Family_show_Hidden.UseVisualStyleBackColor = True
        '
        'Family_Add_in_Surname
        '
        Me.Family_Add_in_Surname.AutoSize = True
        Me.Family_Add_in_Surname.Location = New System.Drawing.Point(26, 36)
        Me.Family_Add_in_Surname.Name = "Family_Add_in_Surname"
        Me.Family_Add_in_Surname.Size = New System.Drawing.Size(261, 20)
        Me.Family_Add_in_Surname.TabIndex = 2
        Me.Family_Add_in_Surname.Text = "Add Individual Surname to Given Name"
        Me.Family_Add_in_Surname.UseVisualStyleBackColor = True
        '
        'Indiviudal_Frame
        '
        Me.Indiviudal_Frame.Controls.Add(Me.In_Use_In_surname_hidden)
        Me.Indiviudal_Frame.Controls.Add(Me.In_Use_In_surname)
        Me.Indiviudal_Frame.Controls.Add(Me.In_Use_Family_surname)
        Me.Indiviudal_Frame.Enabled = False
        Me.Indiviudal_Frame.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Indiviudal_Frame.Location = New System.Drawing.Point(315, 116)
        Me.Indiviudal_Frame.Name = "Indiviudal_Frame"
        Me.Indiviudal_Frame.Size = New System.Drawing.Size(301, 105)
        Me.Indiviudal_Frame.TabIndex = 59
        Me.Indiviudal_Frame.TabStop = False
        Me.Indiviudal_Frame.Text = "Individual Format"
        '
        'In_Use_In_surname_hidden
        '
        Me.In_Use_In_surname_hidden.AutoSize = True
        Me.In_Use_In_surname_hidden.Enabled = False
        Me.In_Use_In_surname_hidden.Location = New System.Drawing.Point(56, 73)
        Me.In_Use_In_surname_hidden.Name = "In_Use_In_surname_hidden"
        Me.In_Use_In_surname_hidden.Size = New System.Drawing.Size(224, 20)
        Me.In_Use_In_surname_hidden.TabIndex = 6
        Me.In_Use_In_surname_hidden.Text = "Show Hidden Individual Surname"
        Me.In_Use_In_surname_hidden.UseVisualStyleBackColor = True
        '
        'In_Use_In_surname
        '
        Me.In_Use_In_surname.AutoSize = True
        Me.In_Use_In_surname.Location = New System.Drawing.Point(43, 47)
        Me.In_Use_In_surname.Name = "In_Use_In_surname"
        Me.In_Use_In_surname.Size = New System.Drawing.Size(231, 20)
        Me.In_Use_In_surname.TabIndex = 5
        Me.In_Use_In_surname.Text = "Use Individual Surname (if it exists)"
        Me.In_Use_In_surname.UseVisualStyleBackColor = True
        '
        'In_Use_Family_surname
        '
        Me.In_Use_Family_surname.AutoSize = True
        Me.In_Use_Family_surname.Checked = True
        Me.In_Use_Family_surname.Location = New System.Drawing.Point(43, 21)
        Me.In_Use_Family_surname.Name = "In_Use_Family_surname"
        Me.In_Use_Family_surname.Size = New System.Drawing.Size(151, 20)
        Me.In_Use_Family_surname.TabIndex = 4
        Me.In_Use_Family_surname.TabStop = True
        Me.In_Use_Family_surname.Text = "Use Family Surname"
        Me.In_Use_Family_surname.UseVisualStyleBackColor = True
        '
        'Enable_sort_order
        '
        Me.Enable_sort_order.AutoSize = True
        Me.Enable_sort_order.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Enable_sort_order.Location = New System.Drawing.Point(250, 241)
        Me.Enable_sort_order.Name = "Enable_sort_order"
        Me.Enable_sort_order.Size = New System.Drawing.Size(112, 24)
        Me.Enable_sort_order.TabIndex = 7
        Me.Enable_sort_order.Text = "Enable Sort"
        Me.Enable_sort_order.UseVisualStyleBackColor = True
        '
        'Sort_list
        '
        Me.Sort_list.Enabled = False
        Me.Sort_list.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sort_list.FormattingEnabled = True
        Me.Sort_list.ItemHeight = 16
        Me.Sort_list.Location = New System.Drawing.Point(13, 245)
        Me.Sort_list.Name = "Sort_list"
        Me.Sort_list.Size = New System.Drawing.Size(220, 404)
        Me.Sort_list.TabIndex = 61
        '
        'Search_list
        '
        Me.Search_list.Controls.Add(Me.Search_Not_exist)
        Me.Search_list.Controls.Add(Me.Search_exist)
        Me.Search_list.Controls.Add(Me.Search_All)
        Me.Search_list.Enabled = False
        Me.Search_list.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Search_list.Location = New System.Drawing.Point(250, 267)
        Me.Search_list.Name = "Search_list"
        Me.Search_list.Size = New System.Drawing.Size(366, 48)
        Me.Search_list.TabIndex = 63
        Me.Search_list.TabStop = False
        Me.Search_list.Text = "Search Criteria"
        '
        'Search_Not_exist
        '
        Me.Search_Not_exist.AutoSize = True
        Me.Search_Not_exist.Location = New System.Drawing.Point(221, 21)
        Me.Search_Not_exist.Name = "Search_Not_exist"
        Me.Search_Not_exist.Size = New System.Drawing.Size(122, 20)
        Me.Search_Not_exist.TabIndex = 10
        Me.Search_Not_exist.Text = "Does NOT Exist"
        Me.Search_Not_exist.UseVisualStyleBackColor = True
        '
        'Search_exist
        '
        Me.Search_exist.AutoSize = True
        Me.Search_exist.Location = New System.Drawing.Point(125, 21)
        Me.Search_exist.Name = "Search_exist"
        Me.Search_exist.Size = New System.Drawing.Size(90, 20)
        Me.Search_exist.TabIndex = 9
        Me.Search_exist.Text = "Does Exist"
        Me.Search_exist.UseVisualStyleBackColor = True
        '
        'Search_All
        '
        Me.Search_All.AutoSize = True
        Me.Search_All.Checked = True
        Me.Search_All.Location = New System.Drawing.Point(15, 21)
        Me.Search_All.Name = "Search_All"
        Me.Search_All.Size = New System.Drawing.Size(41, 20)
        Me.Search_All.TabIndex = 8
        Me.Search_All.TabStop = True
        Me.Search_All.Text = "All"
        Me.Search_All.UseVisualStyleBackColor = True
        '
        'Order_list
        '
        Me.Order_list.Controls.Add(Me.Order_Date)
        Me.Order_list.Controls.Add(Me.Order_Month)
        Me.Order_list.Controls.Add(Me.Order_Surname)
        Me.Order_list.Enabled = False
        Me.Order_list.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Order_list.Location = New System.Drawing.Point(250, 321)
        Me.Order_list.Name = "Order_list"
        Me.Order_list.Size = New System.Drawing.Size(366, 49)
        Me.Order_list.TabIndex = 64
        Me.Order_list.TabStop = False
        Me.Order_list.Text = "Order Date by"
        '
        'Order_Date
        '
        Me.Order_Date.AutoSize = True
        Me.Order_Date.Location = New System.Drawing.Point(221, 21)
        Me.Order_Date.Name = "Order_Date"
        Me.Order_Date.Size = New System.Drawing.Size(74, 20)
        Me.Order_Date.TabIndex = 13
        Me.Order_Date.Text = "By Date"
        Me.Order_Date.UseVisualStyleBackColor = True
        '
        'Order_Month
        '
        Me.Order_Month.AutoSize = True
        Me.Order_Month.Location = New System.Drawing.Point(125, 21)
        Me.Order_Month.Name = "Order_Month"
        Me.Order_Month.Size = New System.Drawing.Size(81, 20)
        Me.Order_Month.TabIndex = 12
        Me.Order_Month.Text = "By Month"
        Me.Order_Month.UseVisualStyleBackColor = True
        '
        'Order_Surname
        '
        Me.Order_Surname.AutoSize = True
        Me.Order_Surname.Checked = True
        Me.Order_Surname.Location = New System.Drawing.Point(15, 21)
        Me.Order_Surname.Name = "Order_Surname"
        Me.Order_Surname.Size = New System.Drawing.Size(99, 20)
        Me.Order_Surname.TabIndex = 11
        Me.Order_Surname.TabStop = True
        Me.Order_Surname.Text = "By Surname"
        Me.Order_Surname.UseVisualStyleBackColor = True
        '
        'Date_list
        '
        Me.Date_list.Controls.Add(Me.Label4)
        Me.Date_list.Controls.Add(Me.Ignore_Date_Filter)
        Me.Date_list.Controls.Add(Me.Date_Date_To)
        Me.Date_list.Controls.Add(Me.Label2)
        Me.Date_list.Controls.Add(Me.Date_Date_From)
        Me.Date_list.Controls.Add(Me.Label3)
        Me.Date_list.Controls.Add(Me.Label1)
        Me.Date_list.Controls.Add(Me.Date_Age_To)
        Me.Date_list.Controls.Add(Me.Date_Age_From)
        Me.Date_list.Controls.Add(Me.Date_Search_Month)
        Me.Date_list.Controls.Add(Me.Date_Does_Not_Exist)
        Me.Date_list.Controls.Add(Me.Date_anniversary)
        Me.Date_list.Controls.Add(Me.Date_Date)
        Me.Date_list.Controls.Add(Me.Date_Age)
        Me.Date_list.Controls.Add(Me.Date_month)
        Me.Date_list.Controls.Add(Me.Date_All_Dates)
        Me.Date_list.Controls.Add(Me.ShapeContainer1)
        Me.Date_list.Enabled = False
        Me.Date_list.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_list.Location = New System.Drawing.Point(250, 376)
        Me.Date_list.Name = "Date_list"
        Me.Date_list.Size = New System.Drawing.Size(366, 273)
        Me.Date_list.TabIndex = 65
        Me.Date_list.TabStop = False
        Me.Date_list.Text = "Date Search Criteria"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Enabled = False
        Me.Label4.Location = New System.Drawing.Point(212, 142)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(69, 16)
        Me.Label4.TabIndex = 70
        Me.Label4.Text = "Date Filter"
        '
        'Ignore_Date_Filter
        '
        Me.Ignore_Date_Filter.AutoSize = True
        Me.Ignore_Date_Filter.Checked = True
        Me.Ignore_Date_Filter.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Ignore_Date_Filter.Enabled = False
        Me.Ignore_Date_Filter.Location = New System.Drawing.Point(50, 245)
        Me.Ignore_Date_Filter.Name = "Ignore_Date_Filter"
        Me.Ignore_Date_Filter.Size = New System.Drawing.Size(129, 20)
        Me.Ignore_Date_Filter.TabIndex = 25
        Me.Ignore_Date_Filter.Text = "Ignore Date Filter"
        Me.Ignore_Date_Filter.UseVisualStyleBackColor = True
        '
        'Date_Date_To
        '
        Me.Date_Date_To.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_Date_To.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_Date_To.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Date_Date_To.Location = New System.Drawing.Point(193, 207)
        Me.Date_Date_To.Name = "Date_Date_To"
        Me.Date_Date_To.Size = New System.Drawing.Size(105, 22)
        Me.Date_Date_To.TabIndex = 22
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Enabled = False
        Me.Label2.Location = New System.Drawing.Point(232, 188)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(25, 16)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "To"
        '
        'Date_Date_From
        '
        Me.Date_Date_From.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_Date_From.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_Date_From.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Date_Date_From.Location = New System.Drawing.Point(193, 163)
        Me.Date_Date_From.Name = "Date_Date_From"
        Me.Date_Date_From.Size = New System.Drawing.Size(105, 22)
        Me.Date_Date_From.TabIndex = 21
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Enabled = False
        Me.Label3.Location = New System.Drawing.Point(259, 103)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 16)
        Me.Label3.TabIndex = 68
        Me.Label3.Text = "Years"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Enabled = False
        Me.Label1.Location = New System.Drawing.Point(181, 103)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(25, 16)
        Me.Label1.TabIndex = 66
        Me.Label1.Text = "To"
        '
        'Date_Age_To
        '
        Me.Date_Age_To.Enabled = False
        Me.Date_Age_To.Location = New System.Drawing.Point(209, 99)
        Me.Date_Age_To.MaxLength = 2
        Me.Date_Age_To.Name = "Date_Age_To"
        Me.Date_Age_To.Size = New System.Drawing.Size(44, 22)
        Me.Date_Age_To.TabIndex = 19
        Me.Date_Age_To.Text = "18"
        '
        'Date_Age_From
        '
        Me.Date_Age_From.Enabled = False
        Me.Date_Age_From.Location = New System.Drawing.Point(135, 99)
        Me.Date_Age_From.MaxLength = 2
        Me.Date_Age_From.Name = "Date_Age_From"
        Me.Date_Age_From.Size = New System.Drawing.Size(44, 22)
        Me.Date_Age_From.TabIndex = 18
        Me.Date_Age_From.Text = "1"
        '
        'Date_Search_Month
        '
        Me.Date_Search_Month.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Date_Search_Month.Enabled = False
        Me.Date_Search_Month.FormattingEnabled = True
        Me.Date_Search_Month.Location = New System.Drawing.Point(135, 62)
        Me.Date_Search_Month.Name = "Date_Search_Month"
        Me.Date_Search_Month.Size = New System.Drawing.Size(163, 24)
        Me.Date_Search_Month.TabIndex = 16
        '
        'Date_Does_Not_Exist
        '
        Me.Date_Does_Not_Exist.AutoSize = True
        Me.Date_Does_Not_Exist.Location = New System.Drawing.Point(15, 223)
        Me.Date_Does_Not_Exist.Name = "Date_Does_Not_Exist"
        Me.Date_Does_Not_Exist.Size = New System.Drawing.Size(160, 20)
        Me.Date_Does_Not_Exist.TabIndex = 24
        Me.Date_Does_Not_Exist.Text = "If Date does NOT exist"
        Me.Date_Does_Not_Exist.UseVisualStyleBackColor = True
        '
        'Date_anniversary
        '
        Me.Date_anniversary.AutoSize = True
        Me.Date_anniversary.Location = New System.Drawing.Point(15, 183)
        Me.Date_anniversary.Name = "Date_anniversary"
        Me.Date_anniversary.Size = New System.Drawing.Size(129, 20)
        Me.Date_anniversary.TabIndex = 23
        Me.Date_anniversary.Text = "Anniversary Date"
        Me.Date_anniversary.UseVisualStyleBackColor = True
        '
        'Date_Date
        '
        Me.Date_Date.AutoSize = True
        Me.Date_Date.Location = New System.Drawing.Point(15, 143)
        Me.Date_Date.Name = "Date_Date"
        Me.Date_Date.Size = New System.Drawing.Size(55, 20)
        Me.Date_Date.TabIndex = 20
        Me.Date_Date.Text = "Date"
        Me.Date_Date.UseVisualStyleBackColor = True
        '
        'Date_Age
        '
        Me.Date_Age.AutoSize = True
        Me.Date_Age.Location = New System.Drawing.Point(15, 103)
        Me.Date_Age.Name = "Date_Age"
        Me.Date_Age.Size = New System.Drawing.Size(51, 20)
        Me.Date_Age.TabIndex = 17
        Me.Date_Age.Text = "Age"
        Me.Date_Age.UseVisualStyleBackColor = True
        '
        'Date_month
        '
        Me.Date_month.AutoSize = True
        Me.Date_month.Location = New System.Drawing.Point(15, 62)
        Me.Date_month.Name = "Date_month"
        Me.Date_month.Size = New System.Drawing.Size(62, 20)
        Me.Date_month.TabIndex = 15
        Me.Date_month.Text = "Month"
        Me.Date_month.UseVisualStyleBackColor = True
        '
        'Date_All_Dates
        '
        Me.Date_All_Dates.AutoSize = True
        Me.Date_All_Dates.Checked = True
        Me.Date_All_Dates.Location = New System.Drawing.Point(15, 21)
        Me.Date_All_Dates.Name = "Date_All_Dates"
        Me.Date_All_Dates.Size = New System.Drawing.Size(80, 20)
        Me.Date_All_Dates.TabIndex = 12
        Me.Date_All_Dates.TabStop = True
        Me.Date_All_Dates.Text = "All Dates"
        Me.Date_All_Dates.UseVisualStyleBackColor = True
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(3, 18)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(360, 252)
        Me.ShapeContainer1.TabIndex = 67
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape1
        '
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 21
        Me.LineShape1.X2 = 353
        Me.LineShape1.Y1 = 114
        Me.LineShape1.Y2 = 114
        '
        'add_preferred
        '
        Me.add_preferred.AutoSize = True
        Me.add_preferred.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.add_preferred.Location = New System.Drawing.Point(358, 79)
        Me.add_preferred.Name = "add_preferred"
        Me.add_preferred.Size = New System.Drawing.Size(243, 20)
        Me.add_preferred.TabIndex = 66
        Me.add_preferred.Text = "Add Preferred Name to Given Name"
        Me.add_preferred.UseVisualStyleBackColor = True
        '
        'Format_Sort
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(634, 660)
        Me.ControlBox = False
        Me.Controls.Add(Me.add_preferred)
        Me.Controls.Add(Me.Date_list)
        Me.Controls.Add(Me.Order_list)
        Me.Controls.Add(Me.Search_list)
        Me.Controls.Add(Me.Sort_list)
        Me.Controls.Add(Me.Enable_sort_order)
        Me.Controls.Add(Me.Indiviudal_Frame)
        Me.Controls.Add(Me.Family_Frame)
        Me.Controls.Add(Me.Individual_Format)
        Me.Controls.Add(Me.Family_Format)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Format_Sort"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "34"
        Me.Text = "Sort"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Family_Frame.ResumeLayout(False)
        Me.Family_Frame.PerformLayout()
        Me.Indiviudal_Frame.ResumeLayout(False)
        Me.Indiviudal_Frame.PerformLayout()
        Me.Search_list.ResumeLayout(False)
        Me.Search_list.PerformLayout()
        Me.Order_list.ResumeLayout(False)
        Me.Order_list.PerformLayout()
        Me.Date_list.ResumeLayout(False)
        Me.Date_list.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton_Close As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_English As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton1_Clear As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton1_Save As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton_Retrieve As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_Help As System.Windows.Forms.ToolStripButton
    Friend WithEvents Family_Format As System.Windows.Forms.RadioButton
    Friend WithEvents Individual_Format As System.Windows.Forms.RadioButton
    Friend WithEvents Family_Frame As System.Windows.Forms.GroupBox
    Friend WithEvents Family_show_Hidden As System.Windows.Forms.CheckBox
    Friend WithEvents Indiviudal_Frame As System.Windows.Forms.GroupBox
    Friend WithEvents In_Use_In_surname_hidden As System.Windows.Forms.CheckBox
    Friend WithEvents In_Use_In_surname As System.Windows.Forms.RadioButton
    Friend WithEvents In_Use_Family_surname As System.Windows.Forms.RadioButton
    Friend WithEvents Enable_sort_order As System.Windows.Forms.CheckBox
    Friend WithEvents Sort_list As System.Windows.Forms.ListBox
    Friend WithEvents Search_list As System.Windows.Forms.GroupBox
    Friend WithEvents Search_Not_exist As System.Windows.Forms.RadioButton
    Friend WithEvents Search_exist As System.Windows.Forms.RadioButton
    Friend WithEvents Search_All As System.Windows.Forms.RadioButton
    Friend WithEvents Order_list As System.Windows.Forms.GroupBox
    Friend WithEvents Order_Date As System.Windows.Forms.RadioButton
    Friend WithEvents Order_Month As System.Windows.Forms.RadioButton
    Friend WithEvents Order_Surname As System.Windows.Forms.RadioButton
    Friend WithEvents Date_list As System.Windows.Forms.GroupBox
    Friend WithEvents Date_Age As System.Windows.Forms.RadioButton
    Friend WithEvents Date_month As System.Windows.Forms.RadioButton
    Friend WithEvents Date_All_Dates As System.Windows.Forms.RadioButton
    Friend WithEvents Date_Does_Not_Exist As System.Windows.Forms.RadioButton
    Friend WithEvents Date_anniversary As System.Windows.Forms.RadioButton
    Friend WithEvents Date_Date As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Date_Age_To As System.Windows.Forms.TextBox
    Friend WithEvents Date_Age_From As System.Windows.Forms.TextBox
    Friend WithEvents Date_Search_Month As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ToolStripButton1_load_now As System.Windows.Forms.ToolStripButton
    Friend WithEvents Family_Add_in_Surname As System.Windows.Forms.CheckBox
    Friend WithEvents Date_Date_From As System.Windows.Forms.DateTimePicker
    Friend WithEvents Date_Date_To As System.Windows.Forms.DateTimePicker
    Friend WithEvents Ignore_Date_Filter As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents add_preferred As CheckBox
End Class
