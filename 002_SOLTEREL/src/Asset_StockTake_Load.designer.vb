<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Asset_StockTake_Load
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Asset_StockTake_Load))
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Asset_location = New System.Windows.Forms.CheckedListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Status = New System.Windows.Forms.CheckedListBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Category = New System.Windows.Forms.CheckedListBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.add_date = New System.Windows.Forms.DateTimePicker()
        Me.View_Record = New System.Windows.Forms.RadioButton()
        Me.Add_Record = New System.Windows.Forms.RadioButton()
        Me.Old_Record = New System.Windows.Forms.ListBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btn_edit_date = New System.Windows.Forms.Button()
        Me.btn_Delete = New System.Windows.Forms.Button()
        Me.Btn_help = New System.Windows.Forms.Button()
        Me.Btn_Load = New System.Windows.Forms.Button()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.O_Tag = New System.Windows.Forms.RadioButton()
        Me.O_Serial = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.O_Not_Found = New System.Windows.Forms.RadioButton()
        Me.O_All_Assets = New System.Windows.Forms.RadioButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Acquisition_Panel = New System.Windows.Forms.Panel()
        Me.Acquisition_to = New System.Windows.Forms.DateTimePicker()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Acquisition_from = New System.Windows.Forms.DateTimePicker()
        Me.Filter_Acquisition = New System.Windows.Forms.CheckBox()
        Me.added_panel = New System.Windows.Forms.Panel()
        Me.Added_To = New System.Windows.Forms.DateTimePicker()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Added_from = New System.Windows.Forms.DateTimePicker()
        Me.Filter_added_date = New System.Windows.Forms.CheckBox()
        Me.Stock_Exclude = New System.Windows.Forms.CheckBox()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Acquisition_Panel.SuspendLayout()
        Me.added_panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(15, 302)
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
        Me.Asset_location.Location = New System.Drawing.Point(489, 349)
        Me.Asset_location.Name = "Asset_location"
        Me.Asset_location.Size = New System.Drawing.Size(220, 191)
        Me.Asset_location.TabIndex = 15
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(15, 330)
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
        Me.Status.Location = New System.Drawing.Point(253, 349)
        Me.Status.Name = "Status"
        Me.Status.Size = New System.Drawing.Size(221, 191)
        Me.Status.TabIndex = 13
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(250, 330)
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
        Me.Category.Location = New System.Drawing.Point(18, 349)
        Me.Category.Name = "Category"
        Me.Category.Size = New System.Drawing.Size(221, 191)
        Me.Category.TabIndex = 14
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(486, 330)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 16)
        Me.Label4.TabIndex = 103
        Me.Label4.Text = "Location"
        '
        'add_date
        '
        Me.add_date.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.add_date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.add_date.Location = New System.Drawing.Point(237, 9)
        Me.add_date.Name = "add_date"
        Me.add_date.Size = New System.Drawing.Size(237, 22)
        Me.add_date.TabIndex = 1
        '
        'View_Record
        '
        Me.View_Record.AutoSize = True
        Me.View_Record.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.View_Record.Location = New System.Drawing.Point(18, 53)
        Me.View_Record.Name = "View_Record"
        Me.View_Record.Size = New System.Drawing.Size(203, 20)
        Me.View_Record.TabIndex = 2
        Me.View_Record.Text = "View / Alter Stocktake Record"
        Me.View_Record.UseVisualStyleBackColor = True
        '
        'Add_Record
        '
        Me.Add_Record.AutoSize = True
        Me.Add_Record.Checked = True
        Me.Add_Record.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Add_Record.Location = New System.Drawing.Point(18, 12)
        Me.Add_Record.Name = "Add_Record"
        Me.Add_Record.Size = New System.Drawing.Size(201, 20)
        Me.Add_Record.TabIndex = 0
        Me.Add_Record.TabStop = True
        Me.Add_Record.Text = "Add New Stocktake Record"
        Me.Add_Record.UseVisualStyleBackColor = True
        '
        'Old_Record
        '
        Me.Old_Record.ColumnWidth = 77
        Me.Old_Record.Enabled = False
        Me.Old_Record.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Old_Record.FormattingEnabled = True
        Me.Old_Record.ItemHeight = 16
        Me.Old_Record.Location = New System.Drawing.Point(18, 95)
        Me.Old_Record.MultiColumn = True
        Me.Old_Record.Name = "Old_Record"
        Me.Old_Record.Size = New System.Drawing.Size(547, 100)
        Me.Old_Record.TabIndex = 3
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(12, 231)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(702, 2)
        Me.GroupBox1.TabIndex = 431
        Me.GroupBox1.TabStop = False
        '
        'btn_edit_date
        '
        Me.btn_edit_date.Enabled = False
        Me.btn_edit_date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_edit_date.Image = CType(resources.GetObject("btn_edit_date.Image"), System.Drawing.Image)
        Me.btn_edit_date.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_edit_date.Location = New System.Drawing.Point(237, 45)
        Me.btn_edit_date.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_edit_date.Name = "btn_edit_date"
        Me.btn_edit_date.Size = New System.Drawing.Size(115, 43)
        Me.btn_edit_date.TabIndex = 4
        Me.btn_edit_date.Text = "&Edit Date"
        Me.btn_edit_date.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_edit_date.UseVisualStyleBackColor = True
        '
        'btn_Delete
        '
        Me.btn_Delete.Enabled = False
        Me.btn_Delete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Delete.Image = CType(resources.GetObject("btn_Delete.Image"), System.Drawing.Image)
        Me.btn_Delete.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Delete.Location = New System.Drawing.Point(359, 45)
        Me.btn_Delete.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_Delete.Name = "btn_Delete"
        Me.btn_Delete.Size = New System.Drawing.Size(115, 43)
        Me.btn_Delete.TabIndex = 5
        Me.btn_Delete.Text = "&Delete"
        Me.btn_Delete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Delete.UseVisualStyleBackColor = True
        '
        'Btn_help
        '
        Me.Btn_help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_help.Image = CType(resources.GetObject("Btn_help.Image"), System.Drawing.Image)
        Me.Btn_help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_help.Location = New System.Drawing.Point(599, 106)
        Me.Btn_help.Name = "Btn_help"
        Me.Btn_help.Size = New System.Drawing.Size(110, 43)
        Me.Btn_help.TabIndex = 8
        Me.Btn_help.Text = "&Help"
        Me.Btn_help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_help.UseVisualStyleBackColor = True
        '
        'Btn_Load
        '
        Me.Btn_Load.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Load.Image = CType(resources.GetObject("Btn_Load.Image"), System.Drawing.Image)
        Me.Btn_Load.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Load.Location = New System.Drawing.Point(599, 8)
        Me.Btn_Load.Name = "Btn_Load"
        Me.Btn_Load.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Load.TabIndex = 6
        Me.Btn_Load.Text = "&Load"
        Me.Btn_Load.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Load.UseVisualStyleBackColor = True
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Cancel.Image = CType(resources.GetObject("btn_Cancel.Image"), System.Drawing.Image)
        Me.btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Cancel.Location = New System.Drawing.Point(599, 57)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(110, 43)
        Me.btn_Cancel.TabIndex = 7
        Me.btn_Cancel.Text = "C&ancel"
        Me.btn_Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Cancel.UseVisualStyleBackColor = True
        '
        'O_Tag
        '
        Me.O_Tag.AutoSize = True
        Me.O_Tag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.O_Tag.Location = New System.Drawing.Point(9, 27)
        Me.O_Tag.Name = "O_Tag"
        Me.O_Tag.Size = New System.Drawing.Size(219, 20)
        Me.O_Tag.TabIndex = 10
        Me.O_Tag.Text = "Display 'Asset Tag' in Stocktake"
        Me.O_Tag.UseVisualStyleBackColor = True
        '
        'O_Serial
        '
        Me.O_Serial.AutoSize = True
        Me.O_Serial.Checked = True
        Me.O_Serial.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.O_Serial.Location = New System.Drawing.Point(9, 4)
        Me.O_Serial.Name = "O_Serial"
        Me.O_Serial.Size = New System.Drawing.Size(208, 20)
        Me.O_Serial.TabIndex = 9
        Me.O_Serial.TabStop = True
        Me.O_Serial.Text = "Display 'Serial #' in StockTake"
        Me.O_Serial.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Location = New System.Drawing.Point(14, 292)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(702, 2)
        Me.GroupBox2.TabIndex = 434
        Me.GroupBox2.TabStop = False
        '
        'O_Not_Found
        '
        Me.O_Not_Found.AutoSize = True
        Me.O_Not_Found.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.O_Not_Found.Location = New System.Drawing.Point(9, 25)
        Me.O_Not_Found.Name = "O_Not_Found"
        Me.O_Not_Found.Size = New System.Drawing.Size(204, 20)
        Me.O_Not_Found.TabIndex = 12
        Me.O_Not_Found.Text = "Only show Assets not Located"
        Me.O_Not_Found.UseVisualStyleBackColor = True
        '
        'O_All_Assets
        '
        Me.O_All_Assets.AutoSize = True
        Me.O_All_Assets.Checked = True
        Me.O_All_Assets.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.O_All_Assets.Location = New System.Drawing.Point(9, 2)
        Me.O_All_Assets.Name = "O_All_Assets"
        Me.O_All_Assets.Size = New System.Drawing.Size(120, 20)
        Me.O_All_Assets.TabIndex = 11
        Me.O_All_Assets.TabStop = True
        Me.O_All_Assets.Text = "Show all Assets"
        Me.O_All_Assets.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.O_Not_Found)
        Me.Panel1.Controls.Add(Me.O_All_Assets)
        Me.Panel1.Location = New System.Drawing.Point(437, 238)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(242, 49)
        Me.Panel1.TabIndex = 437
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.O_Tag)
        Me.Panel2.Controls.Add(Me.O_Serial)
        Me.Panel2.Location = New System.Drawing.Point(65, 236)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(246, 51)
        Me.Panel2.TabIndex = 438
        '
        'Acquisition_Panel
        '
        Me.Acquisition_Panel.Controls.Add(Me.Acquisition_to)
        Me.Acquisition_Panel.Controls.Add(Me.Label5)
        Me.Acquisition_Panel.Controls.Add(Me.Acquisition_from)
        Me.Acquisition_Panel.Enabled = False
        Me.Acquisition_Panel.Location = New System.Drawing.Point(393, 578)
        Me.Acquisition_Panel.Name = "Acquisition_Panel"
        Me.Acquisition_Panel.Size = New System.Drawing.Size(267, 34)
        Me.Acquisition_Panel.TabIndex = 442
        '
        'Acquisition_to
        '
        Me.Acquisition_to.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Acquisition_to.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Acquisition_to.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Acquisition_to.Location = New System.Drawing.Point(144, 3)
        Me.Acquisition_to.Name = "Acquisition_to"
        Me.Acquisition_to.Size = New System.Drawing.Size(105, 22)
        Me.Acquisition_to.TabIndex = 21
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
        Me.Acquisition_from.TabIndex = 20
        '
        'Filter_Acquisition
        '
        Me.Filter_Acquisition.AutoSize = True
        Me.Filter_Acquisition.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Filter_Acquisition.Location = New System.Drawing.Point(370, 555)
        Me.Filter_Acquisition.Name = "Filter_Acquisition"
        Me.Filter_Acquisition.Size = New System.Drawing.Size(174, 20)
        Me.Filter_Acquisition.TabIndex = 19
        Me.Filter_Acquisition.Text = "Filter on Acquisition Date"
        Me.Filter_Acquisition.UseVisualStyleBackColor = True
        '
        'added_panel
        '
        Me.added_panel.Controls.Add(Me.Added_To)
        Me.added_panel.Controls.Add(Me.Label9)
        Me.added_panel.Controls.Add(Me.Added_from)
        Me.added_panel.Enabled = False
        Me.added_panel.Location = New System.Drawing.Point(62, 578)
        Me.added_panel.Name = "added_panel"
        Me.added_panel.Size = New System.Drawing.Size(267, 34)
        Me.added_panel.TabIndex = 440
        '
        'Added_To
        '
        Me.Added_To.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Added_To.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Added_To.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Added_To.Location = New System.Drawing.Point(144, 3)
        Me.Added_To.Name = "Added_To"
        Me.Added_To.Size = New System.Drawing.Size(105, 22)
        Me.Added_To.TabIndex = 18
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
        Me.Added_from.TabIndex = 17
        '
        'Filter_added_date
        '
        Me.Filter_added_date.AutoSize = True
        Me.Filter_added_date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Filter_added_date.Location = New System.Drawing.Point(39, 555)
        Me.Filter_added_date.Name = "Filter_added_date"
        Me.Filter_added_date.Size = New System.Drawing.Size(150, 20)
        Me.Filter_added_date.TabIndex = 16
        Me.Filter_added_date.Text = "Filter on Added Date"
        Me.Filter_added_date.UseVisualStyleBackColor = True
        '
        'Stock_Exclude
        '
        Me.Stock_Exclude.Checked = True
        Me.Stock_Exclude.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Stock_Exclude.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Stock_Exclude.Location = New System.Drawing.Point(18, 201)
        Me.Stock_Exclude.Name = "Stock_Exclude"
        Me.Stock_Exclude.Size = New System.Drawing.Size(334, 24)
        Me.Stock_Exclude.TabIndex = 443
        Me.Stock_Exclude.Text = "Dont include assets added after stocktake date"
        Me.Stock_Exclude.UseVisualStyleBackColor = True
        '
        'Asset_StockTake_Load
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(730, 625)
        Me.ControlBox = False
        Me.Controls.Add(Me.Stock_Exclude)
        Me.Controls.Add(Me.Acquisition_Panel)
        Me.Controls.Add(Me.Filter_Acquisition)
        Me.Controls.Add(Me.added_panel)
        Me.Controls.Add(Me.Filter_added_date)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Old_Record)
        Me.Controls.Add(Me.btn_edit_date)
        Me.Controls.Add(Me.btn_Delete)
        Me.Controls.Add(Me.add_date)
        Me.Controls.Add(Me.View_Record)
        Me.Controls.Add(Me.Add_Record)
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
        Me.Name = "Asset_StockTake_Load"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "309"
        Me.Text = "Asset Stocktake Load"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Acquisition_Panel.ResumeLayout(False)
        Me.Acquisition_Panel.PerformLayout()
        Me.added_panel.ResumeLayout(False)
        Me.added_panel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As Label
    Friend WithEvents btn_Cancel As Button
    Friend WithEvents Btn_Load As Button
    Friend WithEvents Asset_location As CheckedListBox
    Friend WithEvents Btn_help As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents Status As CheckedListBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Category As CheckedListBox
    Friend WithEvents Label4 As Label
    Friend WithEvents btn_edit_date As Button
    Friend WithEvents btn_Delete As Button
    Friend WithEvents add_date As DateTimePicker
    Friend WithEvents View_Record As RadioButton
    Friend WithEvents Add_Record As RadioButton
    Friend WithEvents Old_Record As ListBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents O_Tag As RadioButton
    Friend WithEvents O_Serial As RadioButton
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents O_Not_Found As RadioButton
    Friend WithEvents O_All_Assets As RadioButton
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Acquisition_Panel As Panel
    Friend WithEvents Acquisition_to As DateTimePicker
    Friend WithEvents Label5 As Label
    Friend WithEvents Acquisition_from As DateTimePicker
    Friend WithEvents Filter_Acquisition As CheckBox
    Friend WithEvents added_panel As Panel
    Friend WithEvents Added_To As DateTimePicker
    Friend WithEvents Label9 As Label
    Friend WithEvents Added_from As DateTimePicker
    Friend WithEvents Filter_added_date As CheckBox
    Friend WithEvents Stock_Exclude As CheckBox
End Class
