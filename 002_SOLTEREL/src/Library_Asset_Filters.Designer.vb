<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Library_Asset_Filters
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Library_Asset_Filters))
        Me.Btn_help = New System.Windows.Forms.Button()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.Status = New System.Windows.Forms.CheckedListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Category = New System.Windows.Forms.CheckedListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Title = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Author = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Comment = New System.Windows.Forms.TextBox()
        Me.ISBN = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Added_To = New System.Windows.Forms.DateTimePicker()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Added_Lower = New System.Windows.Forms.DateTimePicker()
        Me.added_date = New System.Windows.Forms.CheckBox()
        Me.Loaned_Date = New System.Windows.Forms.CheckBox()
        Me.Loaned_To = New System.Windows.Forms.DateTimePicker()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Loaned_lower = New System.Windows.Forms.DateTimePicker()
        Me.Due_Asset = New System.Windows.Forms.CheckBox()
        Me.Due_To = New System.Windows.Forms.DateTimePicker()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Due_Lower = New System.Windows.Forms.DateTimePicker()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Surname = New System.Windows.Forms.TextBox()
        Me.Both = New System.Windows.Forms.RadioButton()
        Me.Primary = New System.Windows.Forms.RadioButton()
        Me.Copy = New System.Windows.Forms.RadioButton()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.added_panel = New System.Windows.Forms.Panel()
        Me.due_panel = New System.Windows.Forms.Panel()
        Me.loan_panel = New System.Windows.Forms.Panel()
        Me.Btn_Reset = New System.Windows.Forms.Button()
        Me.added_panel.SuspendLayout()
        Me.due_panel.SuspendLayout()
        Me.loan_panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'Btn_help
        '
        Me.Btn_help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_help.Image = CType(resources.GetObject("Btn_help.Image"), System.Drawing.Image)
        Me.Btn_help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_help.Location = New System.Drawing.Point(514, 392)
        Me.Btn_help.Name = "Btn_help"
        Me.Btn_help.Size = New System.Drawing.Size(110, 43)
        Me.Btn_help.TabIndex = 20
        Me.Btn_help.Text = "&Help"
        Me.Btn_help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_help.UseVisualStyleBackColor = True
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(746, 392)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 19
        Me.Btn_Close.Text = "Con&tinue"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'Status
        '
        Me.Status.CheckOnClick = True
        Me.Status.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status.FormattingEnabled = True
        Me.Status.Location = New System.Drawing.Point(12, 26)
        Me.Status.Name = "Status"
        Me.Status.Size = New System.Drawing.Size(208, 191)
        Me.Status.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(9, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(45, 16)
        Me.Label2.TabIndex = 96
        Me.Label2.Text = "Status"
        '
        'Category
        '
        Me.Category.CheckOnClick = True
        Me.Category.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Category.FormattingEnabled = True
        Me.Category.Location = New System.Drawing.Point(246, 26)
        Me.Category.Name = "Category"
        Me.Category.Size = New System.Drawing.Size(208, 191)
        Me.Category.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(243, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 16)
        Me.Label1.TabIndex = 98
        Me.Label1.Text = "Category"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(476, 7)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(137, 16)
        Me.Label3.TabIndex = 100
        Me.Label3.Text = "Filter on Asset Details"
        '
        'Title
        '
        Me.Title.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Title.Location = New System.Drawing.Point(547, 39)
        Me.Title.MaxLength = 50
        Me.Title.Name = "Title"
        Me.Title.Size = New System.Drawing.Size(309, 22)
        Me.Title.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(507, 42)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(34, 16)
        Me.Label4.TabIndex = 102
        Me.Label4.Text = "Title"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(495, 79)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(46, 16)
        Me.Label5.TabIndex = 103
        Me.Label5.Text = "Author"
        '
        'Author
        '
        Me.Author.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Author.Location = New System.Drawing.Point(547, 76)
        Me.Author.MaxLength = 50
        Me.Author.Name = "Author"
        Me.Author.Size = New System.Drawing.Size(309, 22)
        Me.Author.TabIndex = 3
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(476, 118)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(65, 16)
        Me.Label6.TabIndex = 105
        Me.Label6.Text = "Comment"
        '
        'Comment
        '
        Me.Comment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Comment.Location = New System.Drawing.Point(547, 115)
        Me.Comment.MaxLength = 200
        Me.Comment.Name = "Comment"
        Me.Comment.Size = New System.Drawing.Size(309, 22)
        Me.Comment.TabIndex = 4
        '
        'ISBN
        '
        Me.ISBN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ISBN.Location = New System.Drawing.Point(547, 157)
        Me.ISBN.MaxLength = 20
        Me.ISBN.Name = "ISBN"
        Me.ISBN.Size = New System.Drawing.Size(309, 22)
        Me.ISBN.TabIndex = 5
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(502, 160)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(39, 16)
        Me.Label7.TabIndex = 108
        Me.Label7.Text = "ISBN"
        '
        'Added_To
        '
        Me.Added_To.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Added_To.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Added_To.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Added_To.Location = New System.Drawing.Point(144, 3)
        Me.Added_To.Name = "Added_To"
        Me.Added_To.Size = New System.Drawing.Size(105, 22)
        Me.Added_To.TabIndex = 11
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Enabled = False
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(115, 5)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(25, 16)
        Me.Label9.TabIndex = 110
        Me.Label9.Text = "To"
        '
        'Added_Lower
        '
        Me.Added_Lower.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Added_Lower.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Added_Lower.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Added_Lower.Location = New System.Drawing.Point(7, 3)
        Me.Added_Lower.Name = "Added_Lower"
        Me.Added_Lower.Size = New System.Drawing.Size(105, 22)
        Me.Added_Lower.TabIndex = 10
        '
        'added_date
        '
        Me.added_date.AutoSize = True
        Me.added_date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.added_date.Location = New System.Drawing.Point(69, 253)
        Me.added_date.Name = "added_date"
        Me.added_date.Size = New System.Drawing.Size(150, 20)
        Me.added_date.TabIndex = 9
        Me.added_date.Text = "Filter on Added Date"
        Me.added_date.UseVisualStyleBackColor = True
        '
        'Loaned_Date
        '
        Me.Loaned_Date.AutoSize = True
        Me.Loaned_Date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Loaned_Date.Location = New System.Drawing.Point(483, 251)
        Me.Loaned_Date.Name = "Loaned_Date"
        Me.Loaned_Date.Size = New System.Drawing.Size(199, 20)
        Me.Loaned_Date.TabIndex = 12
        Me.Loaned_Date.Text = "Filter on Assets Loaned Date"
        Me.Loaned_Date.UseVisualStyleBackColor = True
        '
        'Loaned_To
        '
        Me.Loaned_To.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Loaned_To.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Loaned_To.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Loaned_To.Location = New System.Drawing.Point(148, 5)
        Me.Loaned_To.Name = "Loaned_To"
        Me.Loaned_To.Size = New System.Drawing.Size(105, 22)
        Me.Loaned_To.TabIndex = 14
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Enabled = False
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(119, 7)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(25, 16)
        Me.Label8.TabIndex = 115
        Me.Label8.Text = "To"
        '
        'Loaned_lower
        '
        Me.Loaned_lower.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Loaned_lower.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Loaned_lower.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Loaned_lower.Location = New System.Drawing.Point(11, 5)
        Me.Loaned_lower.Name = "Loaned_lower"
        Me.Loaned_lower.Size = New System.Drawing.Size(105, 22)
        Me.Loaned_lower.TabIndex = 13
        '
        'Due_Asset
        '
        Me.Due_Asset.AutoSize = True
        Me.Due_Asset.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Due_Asset.Location = New System.Drawing.Point(69, 325)
        Me.Due_Asset.Name = "Due_Asset"
        Me.Due_Asset.Size = New System.Drawing.Size(178, 20)
        Me.Due_Asset.TabIndex = 15
        Me.Due_Asset.Text = "Filter on Assets Due Date"
        Me.Due_Asset.UseVisualStyleBackColor = True
        '
        'Due_To
        '
        Me.Due_To.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Due_To.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Due_To.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Due_To.Location = New System.Drawing.Point(141, 8)
        Me.Due_To.Name = "Due_To"
        Me.Due_To.Size = New System.Drawing.Size(105, 22)
        Me.Due_To.TabIndex = 17
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Enabled = False
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(112, 10)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(25, 16)
        Me.Label10.TabIndex = 119
        Me.Label10.Text = "To"
        '
        'Due_Lower
        '
        Me.Due_Lower.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Due_Lower.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Due_Lower.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Due_Lower.Location = New System.Drawing.Point(4, 8)
        Me.Due_Lower.Name = "Due_Lower"
        Me.Due_Lower.Size = New System.Drawing.Size(105, 22)
        Me.Due_Lower.TabIndex = 16
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(480, 332)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(263, 16)
        Me.Label11.TabIndex = 122
        Me.Label11.Text = "Filter on part of a Surname Asset Loaned to"
        '
        'Surname
        '
        Me.Surname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Surname.Location = New System.Drawing.Point(514, 351)
        Me.Surname.MaxLength = 30
        Me.Surname.Name = "Surname"
        Me.Surname.Size = New System.Drawing.Size(241, 22)
        Me.Surname.TabIndex = 18
        '
        'Both
        '
        Me.Both.AutoSize = True
        Me.Both.Checked = True
        Me.Both.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Both.Location = New System.Drawing.Point(547, 199)
        Me.Both.Name = "Both"
        Me.Both.Size = New System.Drawing.Size(119, 20)
        Me.Both.TabIndex = 6
        Me.Both.TabStop = True
        Me.Both.Text = "Primary && Copy"
        Me.Both.UseVisualStyleBackColor = True
        '
        'Primary
        '
        Me.Primary.AutoSize = True
        Me.Primary.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Primary.Location = New System.Drawing.Point(679, 199)
        Me.Primary.Name = "Primary"
        Me.Primary.Size = New System.Drawing.Size(72, 20)
        Me.Primary.TabIndex = 7
        Me.Primary.Text = "Primary"
        Me.Primary.UseVisualStyleBackColor = True
        '
        'Copy
        '
        Me.Copy.AutoSize = True
        Me.Copy.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Copy.Location = New System.Drawing.Point(771, 199)
        Me.Copy.Name = "Copy"
        Me.Copy.Size = New System.Drawing.Size(58, 20)
        Me.Copy.TabIndex = 8
        Me.Copy.Text = "Copy"
        Me.Copy.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(464, 201)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(77, 16)
        Me.Label12.TabIndex = 127
        Me.Label12.Text = "Asset Type"
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(12, 237)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(846, 3)
        Me.GroupBox1.TabIndex = 128
        Me.GroupBox1.TabStop = False
        '
        'added_panel
        '
        Me.added_panel.Controls.Add(Me.Added_To)
        Me.added_panel.Controls.Add(Me.Label9)
        Me.added_panel.Controls.Add(Me.Added_Lower)
        Me.added_panel.Enabled = False
        Me.added_panel.Location = New System.Drawing.Point(92, 276)
        Me.added_panel.Name = "added_panel"
        Me.added_panel.Size = New System.Drawing.Size(267, 34)
        Me.added_panel.TabIndex = 129
        '
        'due_panel
        '
        Me.due_panel.Controls.Add(Me.Due_To)
        Me.due_panel.Controls.Add(Me.Label10)
        Me.due_panel.Controls.Add(Me.Due_Lower)
        Me.due_panel.Enabled = False
        Me.due_panel.Location = New System.Drawing.Point(96, 351)
        Me.due_panel.Name = "due_panel"
        Me.due_panel.Size = New System.Drawing.Size(263, 42)
        Me.due_panel.TabIndex = 130
        '
        'loan_panel
        '
        Me.loan_panel.Controls.Add(Me.Loaned_To)
        Me.loan_panel.Controls.Add(Me.Label8)
        Me.loan_panel.Controls.Add(Me.Loaned_lower)
        Me.loan_panel.Enabled = False
        Me.loan_panel.Location = New System.Drawing.Point(502, 272)
        Me.loan_panel.Name = "loan_panel"
        Me.loan_panel.Size = New System.Drawing.Size(273, 35)
        Me.loan_panel.TabIndex = 131
        '
        'Btn_Reset
        '
        Me.Btn_Reset.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Reset.Image = CType(resources.GetObject("Btn_Reset.Image"), System.Drawing.Image)
        Me.Btn_Reset.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Reset.Location = New System.Drawing.Point(630, 392)
        Me.Btn_Reset.Name = "Btn_Reset"
        Me.Btn_Reset.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Reset.TabIndex = 132
        Me.Btn_Reset.Text = "Reset"
        Me.Btn_Reset.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Reset.UseVisualStyleBackColor = True
        '
        'Library_Asset_Filters
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(875, 446)
        Me.Controls.Add(Me.Btn_Reset)
        Me.Controls.Add(Me.loan_panel)
        Me.Controls.Add(Me.due_panel)
        Me.Controls.Add(Me.added_panel)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Copy)
        Me.Controls.Add(Me.Primary)
        Me.Controls.Add(Me.Both)
        Me.Controls.Add(Me.Surname)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Due_Asset)
        Me.Controls.Add(Me.Loaned_Date)
        Me.Controls.Add(Me.added_date)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.ISBN)
        Me.Controls.Add(Me.Comment)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Author)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Title)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Category)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Status)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Btn_help)
        Me.Controls.Add(Me.Btn_Close)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Library_Asset_Filters"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "130"
        Me.Text = "Library Asset Filters"
        Me.added_panel.ResumeLayout(False)
        Me.added_panel.PerformLayout()
        Me.due_panel.ResumeLayout(False)
        Me.due_panel.PerformLayout()
        Me.loan_panel.ResumeLayout(False)
        Me.loan_panel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Btn_help As System.Windows.Forms.Button
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
    Friend WithEvents Status As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Category As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Title As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Author As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Comment As System.Windows.Forms.TextBox
    Friend WithEvents ISBN As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Added_To As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Added_Lower As System.Windows.Forms.DateTimePicker
    Friend WithEvents added_date As System.Windows.Forms.CheckBox
    Friend WithEvents Loaned_Date As System.Windows.Forms.CheckBox
    Friend WithEvents Loaned_To As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Loaned_lower As System.Windows.Forms.DateTimePicker
    Friend WithEvents Due_Asset As System.Windows.Forms.CheckBox
    Friend WithEvents Due_To As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Due_Lower As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Surname As System.Windows.Forms.TextBox
    Friend WithEvents Both As System.Windows.Forms.RadioButton
    Friend WithEvents Primary As System.Windows.Forms.RadioButton
    Friend WithEvents Copy As System.Windows.Forms.RadioButton
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents added_panel As System.Windows.Forms.Panel
    Friend WithEvents due_panel As System.Windows.Forms.Panel
    Friend WithEvents loan_panel As System.Windows.Forms.Panel
    Friend WithEvents Btn_Reset As System.Windows.Forms.Button
End Class
