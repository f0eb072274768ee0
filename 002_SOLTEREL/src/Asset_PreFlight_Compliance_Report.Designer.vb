<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Asset_PreFlight_Compliance_Report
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Asset_PreFlight_Compliance_Report))
        Me.Asset_location = New System.Windows.Forms.CheckedListBox()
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
        Me.btn_Process = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.O_Serial = New System.Windows.Forms.RadioButton()
        Me.O_Tag = New System.Windows.Forms.RadioButton()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.days_Alert = New System.Windows.Forms.TextBox()
        Me.Btn_Find_People = New System.Windows.Forms.Button()
        Me.PreTag_assets = New System.Windows.Forms.CheckBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.From_Compliance = New System.Windows.Forms.DateTimePicker()
        Me.added_panel.SuspendLayout()
        Me.Acquisition_Panel.SuspendLayout()
        Me.Warranty_Panel.SuspendLayout()
        Me.Compliance_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'Asset_location
        '
        Me.Asset_location.CheckOnClick = True
        Me.Asset_location.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Asset_location.FormattingEnabled = True
        Me.Asset_location.Location = New System.Drawing.Point(466, 51)
        Me.Asset_location.Name = "Asset_location"
        Me.Asset_location.Size = New System.Drawing.Size(208, 191)
        Me.Asset_location.TabIndex = 3
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Cancel.Image = CType(resources.GetObject("btn_Cancel.Image"), System.Drawing.Image)
        Me.btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Cancel.Location = New System.Drawing.Point(448, 544)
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
        Me.Btn_help.Location = New System.Drawing.Point(217, 544)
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
        Me.Label1.Location = New System.Drawing.Point(13, 32)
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
        Me.Status.Location = New System.Drawing.Point(241, 51)
        Me.Status.Name = "Status"
        Me.Status.Size = New System.Drawing.Size(208, 191)
        Me.Status.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(238, 32)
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
        Me.Category.Location = New System.Drawing.Point(16, 51)
        Me.Category.Name = "Category"
        Me.Category.Size = New System.Drawing.Size(208, 191)
        Me.Category.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(463, 32)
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
        Me.added_panel.Location = New System.Drawing.Point(57, 283)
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
        Me.Added_To.TabIndex = 6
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
        Me.Added_from.TabIndex = 5
        '
        'Filter_added_date
        '
        Me.Filter_added_date.AutoSize = True
        Me.Filter_added_date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Filter_added_date.Location = New System.Drawing.Point(34, 260)
        Me.Filter_added_date.Name = "Filter_added_date"
        Me.Filter_added_date.Size = New System.Drawing.Size(150, 20)
        Me.Filter_added_date.TabIndex = 4
        Me.Filter_added_date.Text = "Filter on Added Date"
        Me.Filter_added_date.UseVisualStyleBackColor = True
        '
        'Acquisition_Panel
        '
        Me.Acquisition_Panel.Controls.Add(Me.Acquisition_to)
        Me.Acquisition_Panel.Controls.Add(Me.Label5)
        Me.Acquisition_Panel.Controls.Add(Me.Acquisition_from)
        Me.Acquisition_Panel.Enabled = False
        Me.Acquisition_Panel.Location = New System.Drawing.Point(388, 283)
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
        Me.Acquisition_to.TabIndex = 9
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
        Me.Acquisition_from.TabIndex = 8
        '
        'Filter_Acquisition
        '
        Me.Filter_Acquisition.AutoSize = True
        Me.Filter_Acquisition.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Filter_Acquisition.Location = New System.Drawing.Point(365, 260)
        Me.Filter_Acquisition.Name = "Filter_Acquisition"
        Me.Filter_Acquisition.Size = New System.Drawing.Size(174, 20)
        Me.Filter_Acquisition.TabIndex = 7
        Me.Filter_Acquisition.Text = "Filter on Acquisition Date"
        Me.Filter_Acquisition.UseVisualStyleBackColor = True
        '
        'Warranty_Panel
        '
        Me.Warranty_Panel.Controls.Add(Me.Warranty_To)
        Me.Warranty_Panel.Controls.Add(Me.Label6)
        Me.Warranty_Panel.Controls.Add(Me.Warranty_From)
        Me.Warranty_Panel.Enabled = False
        Me.Warranty_Panel.Location = New System.Drawing.Point(57, 357)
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
        Me.Warranty_To.TabIndex = 12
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
        Me.Warranty_From.TabIndex = 11
        '
        'Filter_Warranty
        '
        Me.Filter_Warranty.AutoSize = True
        Me.Filter_Warranty.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Filter_Warranty.Location = New System.Drawing.Point(34, 334)
        Me.Filter_Warranty.Name = "Filter_Warranty"
        Me.Filter_Warranty.Size = New System.Drawing.Size(203, 20)
        Me.Filter_Warranty.TabIndex = 10
        Me.Filter_Warranty.Text = "Filter on Warranty Expiry Date"
        Me.Filter_Warranty.UseVisualStyleBackColor = True
        '
        'Compliance_Panel
        '
        Me.Compliance_Panel.Controls.Add(Me.Compliance_To)
        Me.Compliance_Panel.Controls.Add(Me.Label7)
        Me.Compliance_Panel.Controls.Add(Me.Compliance_From)
        Me.Compliance_Panel.Enabled = False
        Me.Compliance_Panel.Location = New System.Drawing.Point(388, 357)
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
        Me.Compliance_To.TabIndex = 15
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
        Me.Compliance_From.TabIndex = 14
        '
        'Filter_Compliance
        '
        Me.Filter_Compliance.AutoSize = True
        Me.Filter_Compliance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Filter_Compliance.Location = New System.Drawing.Point(365, 334)
        Me.Filter_Compliance.Name = "Filter_Compliance"
        Me.Filter_Compliance.Size = New System.Drawing.Size(211, 20)
        Me.Filter_Compliance.TabIndex = 13
        Me.Filter_Compliance.Text = "Filter on Next Compliance Date"
        Me.Filter_Compliance.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(358, 413)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(60, 16)
        Me.Label8.TabIndex = 145
        Me.Label8.Text = "Used By"
        '
        'Used_By_Search
        '
        Me.Used_By_Search.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Used_By_Search.Location = New System.Drawing.Point(424, 410)
        Me.Used_By_Search.MaxLength = 20
        Me.Used_By_Search.Name = "Used_By_Search"
        Me.Used_By_Search.Size = New System.Drawing.Size(214, 22)
        Me.Used_By_Search.TabIndex = 17
        '
        'Tag_Search
        '
        Me.Tag_Search.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tag_Search.Location = New System.Drawing.Point(424, 438)
        Me.Tag_Search.MaxLength = 200
        Me.Tag_Search.Name = "Tag_Search"
        Me.Tag_Search.Size = New System.Drawing.Size(214, 22)
        Me.Tag_Search.TabIndex = 19
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(348, 441)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(70, 16)
        Me.Label10.TabIndex = 144
        Me.Label10.Text = "Asset Tag"
        '
        'Serial_Search
        '
        Me.Serial_Search.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Serial_Search.Location = New System.Drawing.Point(92, 438)
        Me.Serial_Search.MaxLength = 50
        Me.Serial_Search.Name = "Serial_Search"
        Me.Serial_Search.Size = New System.Drawing.Size(214, 22)
        Me.Serial_Search.TabIndex = 18
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(33, 441)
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
        Me.Asset_Title_Label.Location = New System.Drawing.Point(4, 413)
        Me.Asset_Title_Label.Name = "Asset_Title_Label"
        Me.Asset_Title_Label.Size = New System.Drawing.Size(82, 16)
        Me.Asset_Title_Label.TabIndex = 142
        Me.Asset_Title_Label.Text = "Asset Name"
        '
        'Asset_Search
        '
        Me.Asset_Search.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Asset_Search.Location = New System.Drawing.Point(92, 410)
        Me.Asset_Search.MaxLength = 50
        Me.Asset_Search.Name = "Asset_Search"
        Me.Asset_Search.Size = New System.Drawing.Size(214, 22)
        Me.Asset_Search.TabIndex = 16
        '
        'GroupBox8
        '
        Me.GroupBox8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox8.Location = New System.Drawing.Point(16, 468)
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
        Me.Btn_Reset.Location = New System.Drawing.Point(333, 544)
        Me.Btn_Reset.Name = "Btn_Reset"
        Me.Btn_Reset.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Reset.TabIndex = 2
        Me.Btn_Reset.Text = "&Reset"
        Me.Btn_Reset.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Reset.UseVisualStyleBackColor = True
        '
        'btn_Process
        '
        Me.btn_Process.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Process.Image = CType(resources.GetObject("btn_Process.Image"), System.Drawing.Image)
        Me.btn_Process.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Process.Location = New System.Drawing.Point(564, 544)
        Me.btn_Process.Name = "btn_Process"
        Me.btn_Process.Size = New System.Drawing.Size(110, 43)
        Me.btn_Process.TabIndex = 0
        Me.btn_Process.Text = "&Continue"
        Me.btn_Process.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Process.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 530)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(658, 2)
        Me.GroupBox1.TabIndex = 428
        Me.GroupBox1.TabStop = False
        '
        'O_Serial
        '
        Me.O_Serial.AutoSize = True
        Me.O_Serial.Checked = True
        Me.O_Serial.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.O_Serial.Location = New System.Drawing.Point(92, 476)
        Me.O_Serial.Name = "O_Serial"
        Me.O_Serial.Size = New System.Drawing.Size(183, 20)
        Me.O_Serial.TabIndex = 20
        Me.O_Serial.TabStop = True
        Me.O_Serial.Text = "Display 'Serial #' in Report"
        Me.O_Serial.UseVisualStyleBackColor = True
        '
        'O_Tag
        '
        Me.O_Tag.AutoSize = True
        Me.O_Tag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.O_Tag.Location = New System.Drawing.Point(92, 503)
        Me.O_Tag.Name = "O_Tag"
        Me.O_Tag.Size = New System.Drawing.Size(200, 20)
        Me.O_Tag.TabIndex = 21
        Me.O_Tag.Text = "Display 'Asset Tag' in Report"
        Me.O_Tag.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Location = New System.Drawing.Point(2, 8)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(133, 16)
        Me.Label14.TabIndex = 437
        Me.Label14.Text = "Available Filters..."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(328, 480)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(164, 16)
        Me.Label2.TabIndex = 443
        Me.Label2.Text = "Display Compliance within"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(558, 480)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(110, 16)
        Me.Label12.TabIndex = 444
        Me.Label12.Text = "Days of due date"
        '
        'days_Alert
        '
        Me.days_Alert.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.days_Alert.Location = New System.Drawing.Point(498, 477)
        Me.days_Alert.MaxLength = 3
        Me.days_Alert.Name = "days_Alert"
        Me.days_Alert.Size = New System.Drawing.Size(54, 22)
        Me.days_Alert.TabIndex = 22
        Me.days_Alert.Text = "7"
        '
        'Btn_Find_People
        '
        Me.Btn_Find_People.Image = CType(resources.GetObject("Btn_Find_People.Image"), System.Drawing.Image)
        Me.Btn_Find_People.Location = New System.Drawing.Point(640, 409)
        Me.Btn_Find_People.Name = "Btn_Find_People"
        Me.Btn_Find_People.Size = New System.Drawing.Size(35, 24)
        Me.Btn_Find_People.TabIndex = 25
        Me.Btn_Find_People.UseVisualStyleBackColor = True
        '
        'PreTag_assets
        '
        Me.PreTag_assets.AutoSize = True
        Me.PreTag_assets.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.PreTag_assets.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PreTag_assets.Location = New System.Drawing.Point(75, 556)
        Me.PreTag_assets.Name = "PreTag_assets"
        Me.PreTag_assets.Size = New System.Drawing.Size(120, 20)
        Me.PreTag_assets.TabIndex = 24
        Me.PreTag_assets.Text = "Pre Tag Assets"
        Me.PreTag_assets.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(453, 506)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(39, 16)
        Me.Label13.TabIndex = 446
        Me.Label13.Text = "From"
        '
        'From_Compliance
        '
        Me.From_Compliance.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.From_Compliance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.From_Compliance.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.From_Compliance.Location = New System.Drawing.Point(498, 503)
        Me.From_Compliance.Name = "From_Compliance"
        Me.From_Compliance.Size = New System.Drawing.Size(105, 22)
        Me.From_Compliance.TabIndex = 23
        '
        'Asset_PreFlight_Compliance_Report
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(691, 600)
        Me.ControlBox = False
        Me.Controls.Add(Me.From_Compliance)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.PreTag_assets)
        Me.Controls.Add(Me.Btn_Find_People)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.days_Alert)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.O_Tag)
        Me.Controls.Add(Me.O_Serial)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btn_Process)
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
        Me.Controls.Add(Me.btn_Cancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Asset_PreFlight_Compliance_Report"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "310"
        Me.Text = "Asset Filters Before Running the Report"
        Me.added_panel.ResumeLayout(False)
        Me.added_panel.PerformLayout()
        Me.Acquisition_Panel.ResumeLayout(False)
        Me.Acquisition_Panel.PerformLayout()
        Me.Warranty_Panel.ResumeLayout(False)
        Me.Warranty_Panel.PerformLayout()
        Me.Compliance_Panel.ResumeLayout(False)
        Me.Compliance_Panel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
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
    Friend WithEvents btn_Process As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents O_Serial As System.Windows.Forms.RadioButton
    Friend WithEvents O_Tag As System.Windows.Forms.RadioButton
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents days_Alert As System.Windows.Forms.TextBox
    Friend WithEvents Btn_Find_People As System.Windows.Forms.Button
    Friend WithEvents PreTag_assets As System.Windows.Forms.CheckBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents From_Compliance As System.Windows.Forms.DateTimePicker
End Class
