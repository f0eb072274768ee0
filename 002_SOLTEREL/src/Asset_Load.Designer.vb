<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Asset_Load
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Asset_Load))
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Asset_location = New System.Windows.Forms.CheckedListBox()
        Me.Btn_Load = New System.Windows.Forms.Button()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.Btn_help = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Status = New System.Windows.Forms.CheckedListBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Category = New System.Windows.Forms.CheckedListBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.added_panel = New System.Windows.Forms.Panel()
        Me.Added_To = New System.Windows.Forms.DateTimePicker()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Added_from = New System.Windows.Forms.DateTimePicker()
        Me.Filter_added_date = New System.Windows.Forms.CheckBox()
        Me.Acquisition_Panel = New System.Windows.Forms.Panel()
        Me.Acquisition_to = New System.Windows.Forms.DateTimePicker()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Acquisition_from = New System.Windows.Forms.DateTimePicker()
        Me.Filter_Acquisition = New System.Windows.Forms.CheckBox()
        Me.Warranty_Panel = New System.Windows.Forms.Panel()
        Me.Warranty_To = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Warranty_From = New System.Windows.Forms.DateTimePicker()
        Me.Filter_Warranty = New System.Windows.Forms.CheckBox()
        Me.Compliance_Panel = New System.Windows.Forms.Panel()
        Me.Compliance_To = New System.Windows.Forms.DateTimePicker()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Compliance_From = New System.Windows.Forms.DateTimePicker()
        Me.Filter_Compliance = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Used_By_Search = New System.Windows.Forms.TextBox()
        Me.Tag_Search = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Serial_Search = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Asset_Title_Label = New System.Windows.Forms.Label()
        Me.Asset_Search = New System.Windows.Forms.TextBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Btn_Reset = New System.Windows.Forms.Button()
        Me.Btn_Find_People = New System.Windows.Forms.Button()
        Me.load_Image = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.R_Large = New System.Windows.Forms.RadioButton()
        Me.R_Medium = New System.Windows.Forms.RadioButton()
        Me.R_small = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.added_panel.SuspendLayout()
        Me.Acquisition_Panel.SuspendLayout()
        Me.Warranty_Panel.SuspendLayout()
        Me.Compliance_Panel.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(28, 5)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(133, 16)
        Me.Label2.TabIndex = 92
        Me.Label2.Text = "Available Filters..."
        '
        'Asset_location
        '
        Me.Asset_location.CheckOnClick = True
        Me.Asset_location.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Asset_location.FormattingEnabled = True
        Me.Asset_location.Location = New System.Drawing.Point(481, 50)
        Me.Asset_location.Name = "Asset_location"
        Me.Asset_location.Size = New System.Drawing.Size(208, 191)
        Me.Asset_location.TabIndex = 6
        '
        'Btn_Load
        '
        Me.Btn_Load.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Load.Image = CType(resources.GetObject("Btn_Load.Image"), System.Drawing.Image)
        Me.Btn_Load.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Load.Location = New System.Drawing.Point(562, 527)
        Me.Btn_Load.Name = "Btn_Load"
        Me.Btn_Load.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Load.TabIndex = 0
        Me.Btn_Load.Text = "&Load"
        Me.Btn_Load.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Load.UseVisualStyleBackColor = True
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Cancel.Image = CType(resources.GetObject("btn_Cancel.Image"), System.Drawing.Image)
        Me.btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Cancel.Location = New System.Drawing.Point(446, 527)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(110, 43)
        Me.btn_Cancel.TabIndex = 1
        Me.btn_Cancel.Text = "C&ancel"
        Me.btn_Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Cancel.UseVisualStyleBackColor = True
        '
        'Btn_help
        '
        Me.Btn_help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_help.Image = CType(resources.GetObject("Btn_help.Image"), System.Drawing.Image)
        Me.Btn_help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_help.Location = New System.Drawing.Point(214, 527)
        Me.Btn_help.Name = "Btn_help"
        Me.Btn_help.Size = New System.Drawing.Size(110, 43)
        Me.Btn_help.TabIndex = 3
        Me.Btn_help.Text = "&Help"
        Me.Btn_help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_help.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(28, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 16)
        Me.Label1.TabIndex = 101
        Me.Label1.Text = "Category"
        '
        'Status
        '
        Me.Status.CheckOnClick = True
        Me.Status.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status.FormattingEnabled = True
        Me.Status.Location = New System.Drawing.Point(256, 50)
        Me.Status.Name = "Status"
        Me.Status.Size = New System.Drawing.Size(208, 191)
        Me.Status.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(253, 31)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(45, 16)
        Me.Label3.TabIndex = 100
        Me.Label3.Text = "Status"
        '
        'Category
        '
        Me.Category.CheckOnClick = True
        Me.Category.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Category.FormattingEnabled = True
        Me.Category.Location = New System.Drawing.Point(31, 50)
        Me.Category.Name = "Category"
        Me.Category.Size = New System.Drawing.Size(208, 191)
        Me.Category.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(478, 31)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 16)
        Me.Label4.TabIndex = 103
        Me.Label4.Text = "Location"
        '
        'added_panel
        '
        Me.added_panel.Controls.Add(Me.Added_To)
        Me.added_panel.Controls.Add(Me.Label9)
        Me.added_panel.Controls.Add(Me.Added_from)
        Me.added_panel.Enabled = False
        Me.added_panel.Location = New System.Drawing.Point(54, 282)
        Me.added_panel.Name = "added_panel"
        Me.added_panel.Size = New System.Drawing.Size(267, 34)
        Me.added_panel.TabIndex = 131
        '
        'Added_To
        '
        Me.Added_To.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Added_To.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Added_To.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Added_To.Location = New System.Drawing.Point(144, 3)
        Me.Added_To.Name = "Added_To"
        Me.Added_To.Size = New System.Drawing.Size(105, 22)
        Me.Added_To.TabIndex = 9
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(115, 5)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(25, 16)
        Me.Label9.TabIndex = 110
        Me.Label9.Text = "To"
        '
        'Added_from
        '
        Me.Added_from.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Added_from.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Added_from.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Added_from.Location = New System.Drawing.Point(7, 3)
        Me.Added_from.Name = "Added_from"
        Me.Added_from.Size = New System.Drawing.Size(105, 22)
        Me.Added_from.TabIndex = 8
        '
        'Filter_added_date
        '
        Me.Filter_added_date.AutoSize = True
        Me.Filter_added_date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Filter_added_date.Location = New System.Drawing.Point(31, 259)
        Me.Filter_added_date.Name = "Filter_added_date"
        Me.Filter_added_date.Size = New System.Drawing.Size(150, 20)
        Me.Filter_added_date.TabIndex = 7
        Me.Filter_added_date.Text = "Filter on Added Date"
        Me.Filter_added_date.UseVisualStyleBackColor = True
        '
        'Acquisition_Panel
        '
        Me.Acquisition_Panel.Controls.Add(Me.Acquisition_to)
        Me.Acquisition_Panel.Controls.Add(Me.Label5)
        Me.Acquisition_Panel.Controls.Add(Me.Acquisition_from)
        Me.Acquisition_Panel.Enabled = False
        Me.Acquisition_Panel.Location = New System.Drawing.Point(385, 282)
        Me.Acquisition_Panel.Name = "Acquisition_Panel"
        Me.Acquisition_Panel.Size = New System.Drawing.Size(267, 34)
        Me.Acquisition_Panel.TabIndex = 133
        '
        'Acquisition_to
        '
        Me.Acquisition_to.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Acquisition_to.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Acquisition_to.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Acquisition_to.Location = New System.Drawing.Point(144, 3)
        Me.Acquisition_to.Name = "Acquisition_to"
        Me.Acquisition_to.Size = New System.Drawing.Size(105, 22)
        Me.Acquisition_to.TabIndex = 12
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(115, 5)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(25, 16)
        Me.Label5.TabIndex = 110
        Me.Label5.Text = "To"
        '
        'Acquisition_from
        '
        Me.Acquisition_from.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Acquisition_from.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Acquisition_from.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Acquisition_from.Location = New System.Drawing.Point(7, 3)
        Me.Acquisition_from.Name = "Acquisition_from"
        Me.Acquisition_from.Size = New System.Drawing.Size(105, 22)
        Me.Acquisition_from.TabIndex = 11
        '
        'Filter_Acquisition
        '
        Me.Filter_Acquisition.AutoSize = True
        Me.Filter_Acquisition.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Filter_Acquisition.Location = New System.Drawing.Point(362, 259)
        Me.Filter_Acquisition.Name = "Filter_Acquisition"
        Me.Filter_Acquisition.Size = New System.Drawing.Size(174, 20)
        Me.Filter_Acquisition.TabIndex = 10
        Me.Filter_Acquisition.Text = "Filter on Acquisition Date"
        Me.Filter_Acquisition.UseVisualStyleBackColor = True
        '
        'Warranty_Panel
        '
        Me.Warranty_Panel.Controls.Add(Me.Warranty_To)
        Me.Warranty_Panel.Controls.Add(Me.Label6)
        Me.Warranty_Panel.Controls.Add(Me.Warranty_From)
        Me.Warranty_Panel.Enabled = False
        Me.Warranty_Panel.Location = New System.Drawing.Point(54, 356)
        Me.Warranty_Panel.Name = "Warranty_Panel"
        Me.Warranty_Panel.Size = New System.Drawing.Size(267, 34)
        Me.Warranty_Panel.TabIndex = 135
        '
        'Warranty_To
        '
        Me.Warranty_To.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Warranty_To.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Warranty_To.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Warranty_To.Location = New System.Drawing.Point(144, 3)
        Me.Warranty_To.Name = "Warranty_To"
        Me.Warranty_To.Size = New System.Drawing.Size(105, 22)
        Me.Warranty_To.TabIndex = 15
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(115, 5)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(25, 16)
        Me.Label6.TabIndex = 110
        Me.Label6.Text = "To"
        '
        'Warranty_From
        '
        Me.Warranty_From.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Warranty_From.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Warranty_From.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Warranty_From.Location = New System.Drawing.Point(7, 3)
        Me.Warranty_From.Name = "Warranty_From"
        Me.Warranty_From.Size = New System.Drawing.Size(105, 22)
        Me.Warranty_From.TabIndex = 14
        '
        'Filter_Warranty
        '
        Me.Filter_Warranty.AutoSize = True
        Me.Filter_Warranty.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Filter_Warranty.Location = New System.Drawing.Point(31, 333)
        Me.Filter_Warranty.Name = "Filter_Warranty"
        Me.Filter_Warranty.Size = New System.Drawing.Size(203, 20)
        Me.Filter_Warranty.TabIndex = 13
        Me.Filter_Warranty.Text = "Filter on Warranty Expiry Date"
        Me.Filter_Warranty.UseVisualStyleBackColor = True
        '
        'Compliance_Panel
        '
        Me.Compliance_Panel.Controls.Add(Me.Compliance_To)
        Me.Compliance_Panel.Controls.Add(Me.Label7)
        Me.Compliance_Panel.Controls.Add(Me.Compliance_From)
        Me.Compliance_Panel.Enabled = False
        Me.Compliance_Panel.Location = New System.Drawing.Point(385, 356)
        Me.Compliance_Panel.Name = "Compliance_Panel"
        Me.Compliance_Panel.Size = New System.Drawing.Size(267, 34)
        Me.Compliance_Panel.TabIndex = 137
        '
        'Compliance_To
        '
        Me.Compliance_To.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Compliance_To.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Compliance_To.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Compliance_To.Location = New System.Drawing.Point(144, 3)
        Me.Compliance_To.Name = "Compliance_To"
        Me.Compliance_To.Size = New System.Drawing.Size(105, 22)
        Me.Compliance_To.TabIndex = 18
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(115, 5)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(25, 16)
        Me.Label7.TabIndex = 110
        Me.Label7.Text = "To"
        '
        'Compliance_From
        '
        Me.Compliance_From.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Compliance_From.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Compliance_From.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Compliance_From.Location = New System.Drawing.Point(7, 3)
        Me.Compliance_From.Name = "Compliance_From"
        Me.Compliance_From.Size = New System.Drawing.Size(105, 22)
        Me.Compliance_From.TabIndex = 17
        '
        'Filter_Compliance
        '
        Me.Filter_Compliance.AutoSize = True
        Me.Filter_Compliance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Filter_Compliance.Location = New System.Drawing.Point(362, 333)
        Me.Filter_Compliance.Name = "Filter_Compliance"
        Me.Filter_Compliance.Size = New System.Drawing.Size(211, 20)
        Me.Filter_Compliance.TabIndex = 16
        Me.Filter_Compliance.Text = "Filter on Next Compliance Date"
        Me.Filter_Compliance.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(355, 412)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(60, 16)
        Me.Label8.TabIndex = 145
        Me.Label8.Text = "Used By"
        '
        'Used_By_Search
        '
        Me.Used_By_Search.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Used_By_Search.Location = New System.Drawing.Point(421, 409)
        Me.Used_By_Search.MaxLength = 20
        Me.Used_By_Search.Name = "Used_By_Search"
        Me.Used_By_Search.Size = New System.Drawing.Size(214, 22)
        Me.Used_By_Search.TabIndex = 20
        '
        'Tag_Search
        '
        Me.Tag_Search.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tag_Search.Location = New System.Drawing.Point(117, 437)
        Me.Tag_Search.MaxLength = 200
        Me.Tag_Search.Name = "Tag_Search"
        Me.Tag_Search.Size = New System.Drawing.Size(214, 22)
        Me.Tag_Search.TabIndex = 21
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(40, 440)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(70, 16)
        Me.Label10.TabIndex = 144
        Me.Label10.Text = "Asset Tag"
        '
        'Serial_Search
        '
        Me.Serial_Search.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Serial_Search.Location = New System.Drawing.Point(421, 438)
        Me.Serial_Search.MaxLength = 50
        Me.Serial_Search.Name = "Serial_Search"
        Me.Serial_Search.Size = New System.Drawing.Size(214, 22)
        Me.Serial_Search.TabIndex = 22
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(362, 440)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(53, 16)
        Me.Label11.TabIndex = 143
        Me.Label11.Text = "Serial #"
        '
        'Asset_Title_Label
        '
        Me.Asset_Title_Label.AutoSize = True
        Me.Asset_Title_Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Asset_Title_Label.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Asset_Title_Label.Location = New System.Drawing.Point(29, 412)
        Me.Asset_Title_Label.Name = "Asset_Title_Label"
        Me.Asset_Title_Label.Size = New System.Drawing.Size(82, 16)
        Me.Asset_Title_Label.TabIndex = 142
        Me.Asset_Title_Label.Text = "Asset Name"
        '
        'Asset_Search
        '
        Me.Asset_Search.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Asset_Search.Location = New System.Drawing.Point(117, 409)
        Me.Asset_Search.MaxLength = 50
        Me.Asset_Search.Name = "Asset_Search"
        Me.Asset_Search.Size = New System.Drawing.Size(214, 22)
        Me.Asset_Search.TabIndex = 19
        '
        'GroupBox8
        '
        Me.GroupBox8.Location = New System.Drawing.Point(28, 475)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(658, 2)
        Me.GroupBox8.TabIndex = 424
        Me.GroupBox8.TabStop = False
        '
        'Btn_Reset
        '
        Me.Btn_Reset.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Reset.Image = CType(resources.GetObject("Btn_Reset.Image"), System.Drawing.Image)
        Me.Btn_Reset.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Reset.Location = New System.Drawing.Point(330, 527)
        Me.Btn_Reset.Name = "Btn_Reset"
        Me.Btn_Reset.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Reset.TabIndex = 2
        Me.Btn_Reset.Text = "&Reset"
        Me.Btn_Reset.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Reset.UseVisualStyleBackColor = True
        '
        'Btn_Find_People
        '
        Me.Btn_Find_People.Image = CType(resources.GetObject("Btn_Find_People.Image"), System.Drawing.Image)
        Me.Btn_Find_People.Location = New System.Drawing.Point(637, 408)
        Me.Btn_Find_People.Name = "Btn_Find_People"
        Me.Btn_Find_People.Size = New System.Drawing.Size(35, 24)
        Me.Btn_Find_People.TabIndex = 21
        Me.Btn_Find_People.UseVisualStyleBackColor = True
        '
        'load_Image
        '
        Me.load_Image.AutoSize = True
        Me.load_Image.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.load_Image.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.load_Image.Location = New System.Drawing.Point(145, 487)
        Me.load_Image.Name = "load_Image"
        Me.load_Image.Size = New System.Drawing.Size(143, 20)
        Me.load_Image.TabIndex = 425
        Me.load_Image.Text = "Load Asset Images"
        Me.load_Image.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.R_Large)
        Me.Panel1.Controls.Add(Me.R_Medium)
        Me.Panel1.Controls.Add(Me.R_small)
        Me.Panel1.Enabled = False
        Me.Panel1.Location = New System.Drawing.Point(316, 483)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(283, 32)
        Me.Panel1.TabIndex = 426
        '
        'R_Large
        '
        Me.R_Large.AutoSize = True
        Me.R_Large.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.R_Large.Location = New System.Drawing.Point(185, 3)
        Me.R_Large.Name = "R_Large"
        Me.R_Large.Size = New System.Drawing.Size(61, 20)
        Me.R_Large.TabIndex = 2
        Me.R_Large.Text = "Large"
        Me.R_Large.UseVisualStyleBackColor = True
        '
        'R_Medium
        '
        Me.R_Medium.AutoSize = True
        Me.R_Medium.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.R_Medium.Location = New System.Drawing.Point(92, 3)
        Me.R_Medium.Name = "R_Medium"
        Me.R_Medium.Size = New System.Drawing.Size(74, 20)
        Me.R_Medium.TabIndex = 1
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
        Me.R_small.TabIndex = 0
        Me.R_small.TabStop = True
        Me.R_small.Text = "Small"
        Me.R_small.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(28, 516)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(658, 2)
        Me.GroupBox1.TabIndex = 427
        Me.GroupBox1.TabStop = False
        '
        'Asset_Load
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(714, 580)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.load_Image)
        Me.Controls.Add(Me.Btn_Find_People)
        Me.Controls.Add(Me.Btn_Reset)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Used_By_Search)
        Me.Controls.Add(Me.Tag_Search)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Serial_Search)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Asset_Title_Label)
        Me.Controls.Add(Me.Asset_Search)
        Me.Controls.Add(Me.Compliance_Panel)
        Me.Controls.Add(Me.Filter_Compliance)
        Me.Controls.Add(Me.Warranty_Panel)
        Me.Controls.Add(Me.Filter_Warranty)
        Me.Controls.Add(Me.Acquisition_Panel)
        Me.Controls.Add(Me.Filter_Acquisition)
        Me.Controls.Add(Me.added_panel)
        Me.Controls.Add(Me.Filter_added_date)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Category)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Status)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Btn_help)
        Me.Controls.Add(Me.Asset_location)
        Me.Controls.Add(Me.Btn_Load)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.Label2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Asset_Load"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "303"
        Me.Text = "Assets Load"
        Me.added_panel.ResumeLayout(False)
        Me.added_panel.PerformLayout()
        Me.Acquisition_Panel.ResumeLayout(False)
        Me.Acquisition_Panel.PerformLayout()
        Me.Warranty_Panel.ResumeLayout(False)
        Me.Warranty_Panel.PerformLayout()
        Me.Compliance_Panel.ResumeLayout(False)
        Me.Compliance_Panel.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents Btn_Load As System.Windows.Forms.Button
    Friend WithEvents Asset_location As System.Windows.Forms.CheckedListBox
    Friend WithEvents Btn_help As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Status As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Category As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents added_panel As System.Windows.Forms.Panel
    Friend WithEvents Added_To As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Added_from As System.Windows.Forms.DateTimePicker
    Friend WithEvents Filter_added_date As System.Windows.Forms.CheckBox
    Friend WithEvents Acquisition_Panel As System.Windows.Forms.Panel
    Friend WithEvents Acquisition_to As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Acquisition_from As System.Windows.Forms.DateTimePicker
    Friend WithEvents Filter_Acquisition As System.Windows.Forms.CheckBox
    Friend WithEvents Warranty_Panel As System.Windows.Forms.Panel
    Friend WithEvents Warranty_To As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Warranty_From As System.Windows.Forms.DateTimePicker
    Friend WithEvents Filter_Warranty As System.Windows.Forms.CheckBox
    Friend WithEvents Compliance_Panel As System.Windows.Forms.Panel
    Friend WithEvents Compliance_To As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Compliance_From As System.Windows.Forms.DateTimePicker
    Friend WithEvents Filter_Compliance As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Used_By_Search As System.Windows.Forms.TextBox
    Friend WithEvents Tag_Search As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Serial_Search As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Asset_Title_Label As System.Windows.Forms.Label
    Friend WithEvents Asset_Search As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents Btn_Reset As System.Windows.Forms.Button
    Friend WithEvents Btn_Find_People As System.Windows.Forms.Button
    Friend WithEvents load_Image As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents R_Large As System.Windows.Forms.RadioButton
    Friend WithEvents R_Medium As System.Windows.Forms.RadioButton
    Friend WithEvents R_small As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
End Class
