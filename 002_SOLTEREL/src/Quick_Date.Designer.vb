<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Quick_Date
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Quick_Date))
        Me.Family_Format = New System.Windows.Forms.RadioButton()
        Me.Individual_Format = New System.Windows.Forms.RadioButton()
        Me.Sort_list = New System.Windows.Forms.ListBox()
        Me.Order_list = New System.Windows.Forms.GroupBox()
        Me.Order_Date = New System.Windows.Forms.RadioButton()
        Me.Order_Month = New System.Windows.Forms.RadioButton()
        Me.Order_Surname = New System.Windows.Forms.RadioButton()
        Me.Date_list = New System.Windows.Forms.GroupBox()
        Me.Ignore_Date_Filter = New System.Windows.Forms.CheckBox()
        Me.Date_Date_To = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Date_Date_From = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.within = New System.Windows.Forms.ComboBox()
        Me.within_date = New System.Windows.Forms.RadioButton()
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
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.btn_Process = New System.Windows.Forms.Button()
        Me.btn_Help = New System.Windows.Forms.Button()
        Me.Btn_Filters = New System.Windows.Forms.Button()
        Me.Order_list.SuspendLayout()
        Me.Date_list.SuspendLayout()
        Me.SuspendLayout()
        '
        'Family_Format
        '
        Me.Family_Format.AutoSize = True
        Me.Family_Format.Checked = True
        Me.Family_Format.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Family_Format.Location = New System.Drawing.Point(262, 30)
        Me.Family_Format.Name = "Family_Format"
        Me.Family_Format.Size = New System.Drawing.Size(127, 24)
        Me.Family_Format.TabIndex = 1
        Me.Family_Format.TabStop = True
        Me.Family_Format.Text = "Family Format"
        Me.Family_Format.UseVisualStyleBackColor = True
        '
        'Individual_Format
        '
        Me.Individual_Format.AutoSize = True
        Me.Individual_Format.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Individual_Format.Location = New System.Drawing.Point(430, 30)
        Me.Individual_Format.Name = "Individual_Format"
        Me.Individual_Format.Size = New System.Drawing.Size(148, 24)
        Me.Individual_Format.TabIndex = 2
        Me.Individual_Format.Text = "Individual Format"
        Me.Individual_Format.UseVisualStyleBackColor = True
        '
        'Sort_list
        '
        Me.Sort_list.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sort_list.FormattingEnabled = True
        Me.Sort_list.ItemHeight = 16
        Me.Sort_list.Location = New System.Drawing.Point(12, 22)
        Me.Sort_list.Name = "Sort_list"
        Me.Sort_list.Size = New System.Drawing.Size(220, 356)
        Me.Sort_list.TabIndex = 0
        '
        'Order_list
        '
        Me.Order_list.Controls.Add(Me.Order_Date)
        Me.Order_list.Controls.Add(Me.Order_Month)
        Me.Order_list.Controls.Add(Me.Order_Surname)
        Me.Order_list.Enabled = False
        Me.Order_list.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Order_list.Location = New System.Drawing.Point(247, 330)
        Me.Order_list.Name = "Order_list"
        Me.Order_list.Size = New System.Drawing.Size(344, 49)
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
        Me.Order_Date.TabIndex = 18
        Me.Order_Date.Text = "By Date"
        Me.Order_Date.UseVisualStyleBackColor = True
        '
        'Order_Month
        '
        Me.Order_Month.AutoSize = True
        Me.Order_Month.Location = New System.Drawing.Point(122, 21)
        Me.Order_Month.Name = "Order_Month"
        Me.Order_Month.Size = New System.Drawing.Size(81, 20)
        Me.Order_Month.TabIndex = 17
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
        Me.Order_Surname.TabIndex = 16
        Me.Order_Surname.TabStop = True
        Me.Order_Surname.Text = "By Surname"
        Me.Order_Surname.UseVisualStyleBackColor = True
        '
        'Date_list
        '
        Me.Date_list.Controls.Add(Me.Ignore_Date_Filter)
        Me.Date_list.Controls.Add(Me.Date_Date_To)
        Me.Date_list.Controls.Add(Me.Label2)
        Me.Date_list.Controls.Add(Me.Date_Date_From)
        Me.Date_list.Controls.Add(Me.Label4)
        Me.Date_list.Controls.Add(Me.within)
        Me.Date_list.Controls.Add(Me.within_date)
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
        Me.Date_list.Location = New System.Drawing.Point(247, 65)
        Me.Date_list.Name = "Date_list"
        Me.Date_list.Size = New System.Drawing.Size(344, 254)
        Me.Date_list.TabIndex = 65
        Me.Date_list.TabStop = False
        Me.Date_list.Text = "Date Search Criteria"
        '
        'Ignore_Date_Filter
        '
        Me.Ignore_Date_Filter.AutoSize = True
        Me.Ignore_Date_Filter.Enabled = False
        Me.Ignore_Date_Filter.Location = New System.Drawing.Point(203, 21)
        Me.Ignore_Date_Filter.Name = "Ignore_Date_Filter"
        Me.Ignore_Date_Filter.Size = New System.Drawing.Size(129, 20)
        Me.Ignore_Date_Filter.TabIndex = 73
        Me.Ignore_Date_Filter.Text = "Ignore Date Filter"
        Me.Ignore_Date_Filter.UseVisualStyleBackColor = True
        Me.Ignore_Date_Filter.Visible = False
        '
        'Date_Date_To
        '
        Me.Date_Date_To.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_Date_To.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_Date_To.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Date_Date_To.Location = New System.Drawing.Point(193, 214)
        Me.Date_Date_To.Name = "Date_Date_To"
        Me.Date_Date_To.Size = New System.Drawing.Size(105, 22)
        Me.Date_Date_To.TabIndex = 13
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Enabled = False
        Me.Label2.Location = New System.Drawing.Point(232, 195)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(25, 16)
        Me.Label2.TabIndex = 72
        Me.Label2.Text = "To"
        '
        'Date_Date_From
        '
        Me.Date_Date_From.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_Date_From.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_Date_From.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Date_Date_From.Location = New System.Drawing.Point(193, 170)
        Me.Date_Date_From.Name = "Date_Date_From"
        Me.Date_Date_From.Size = New System.Drawing.Size(105, 22)
        Me.Date_Date_From.TabIndex = 12
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Enabled = False
        Me.Label4.Location = New System.Drawing.Point(169, 59)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 16)
        Me.Label4.TabIndex = 71
        Me.Label4.Text = "Days"
        '
        'within
        '
        Me.within.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.within.Enabled = False
        Me.within.FormattingEnabled = True
        Me.within.Location = New System.Drawing.Point(119, 56)
        Me.within.Name = "within"
        Me.within.Size = New System.Drawing.Size(44, 24)
        Me.within.TabIndex = 5
        '
        'within_date
        '
        Me.within_date.AutoSize = True
        Me.within_date.Location = New System.Drawing.Point(15, 57)
        Me.within_date.Name = "within_date"
        Me.within_date.Size = New System.Drawing.Size(84, 20)
        Me.within_date.TabIndex = 4
        Me.within_date.Text = "In the next"
        Me.within_date.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Enabled = False
        Me.Label3.Location = New System.Drawing.Point(243, 134)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 16)
        Me.Label3.TabIndex = 68
        Me.Label3.Text = "Years"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Enabled = False
        Me.Label1.Location = New System.Drawing.Point(165, 134)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(25, 16)
        Me.Label1.TabIndex = 66
        Me.Label1.Text = "To"
        '
        'Date_Age_To
        '
        Me.Date_Age_To.Enabled = False
        Me.Date_Age_To.Location = New System.Drawing.Point(193, 130)
        Me.Date_Age_To.MaxLength = 2
        Me.Date_Age_To.Name = "Date_Age_To"
        Me.Date_Age_To.Size = New System.Drawing.Size(44, 22)
        Me.Date_Age_To.TabIndex = 10
        Me.Date_Age_To.Text = "18"
        '
        'Date_Age_From
        '
        Me.Date_Age_From.Enabled = False
        Me.Date_Age_From.Location = New System.Drawing.Point(119, 130)
        Me.Date_Age_From.MaxLength = 2
        Me.Date_Age_From.Name = "Date_Age_From"
        Me.Date_Age_From.Size = New System.Drawing.Size(44, 22)
        Me.Date_Age_From.TabIndex = 9
        Me.Date_Age_From.Text = "1"
        '
        'Date_Search_Month
        '
        Me.Date_Search_Month.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Date_Search_Month.Enabled = False
        Me.Date_Search_Month.FormattingEnabled = True
        Me.Date_Search_Month.Location = New System.Drawing.Point(119, 93)
        Me.Date_Search_Month.Name = "Date_Search_Month"
        Me.Date_Search_Month.Size = New System.Drawing.Size(163, 24)
        Me.Date_Search_Month.TabIndex = 7
        '
        'Date_Does_Not_Exist
        '
        Me.Date_Does_Not_Exist.AutoSize = True
        Me.Date_Does_Not_Exist.Location = New System.Drawing.Point(181, 18)
        Me.Date_Does_Not_Exist.Name = "Date_Does_Not_Exist"
        Me.Date_Does_Not_Exist.Size = New System.Drawing.Size(160, 20)
        Me.Date_Does_Not_Exist.TabIndex = 15
        Me.Date_Does_Not_Exist.Text = "If Date does NOT exist"
        Me.Date_Does_Not_Exist.UseVisualStyleBackColor = True
        Me.Date_Does_Not_Exist.Visible = False
        '
        'Date_anniversary
        '
        Me.Date_anniversary.AutoSize = True
        Me.Date_anniversary.Location = New System.Drawing.Point(15, 208)
        Me.Date_anniversary.Name = "Date_anniversary"
        Me.Date_anniversary.Size = New System.Drawing.Size(129, 20)
        Me.Date_anniversary.TabIndex = 14
        Me.Date_anniversary.Text = "Anniversary Date"
        Me.Date_anniversary.UseVisualStyleBackColor = True
        '
        'Date_Date
        '
        Me.Date_Date.AutoSize = True
        Me.Date_Date.Location = New System.Drawing.Point(15, 171)
        Me.Date_Date.Name = "Date_Date"
        Me.Date_Date.Size = New System.Drawing.Size(55, 20)
        Me.Date_Date.TabIndex = 11
        Me.Date_Date.Text = "Date"
        Me.Date_Date.UseVisualStyleBackColor = True
        '
        'Date_Age
        '
        Me.Date_Age.AutoSize = True
        Me.Date_Age.Location = New System.Drawing.Point(15, 132)
        Me.Date_Age.Name = "Date_Age"
        Me.Date_Age.Size = New System.Drawing.Size(51, 20)
        Me.Date_Age.TabIndex = 8
        Me.Date_Age.Text = "Age"
        Me.Date_Age.UseVisualStyleBackColor = True
        '
        'Date_month
        '
        Me.Date_month.AutoSize = True
        Me.Date_month.Location = New System.Drawing.Point(15, 95)
        Me.Date_month.Name = "Date_month"
        Me.Date_month.Size = New System.Drawing.Size(62, 20)
        Me.Date_month.TabIndex = 6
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
        Me.Date_All_Dates.TabIndex = 3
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
        Me.ShapeContainer1.Size = New System.Drawing.Size(338, 233)
        Me.ShapeContainer1.TabIndex = 67
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape1
        '
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 21
        Me.LineShape1.X2 = 315
        Me.LineShape1.Y1 = 143
        Me.LineShape1.Y2 = 143
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(481, 391)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 19
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'btn_Process
        '
        Me.btn_Process.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Process.Image = CType(resources.GetObject("btn_Process.Image"), System.Drawing.Image)
        Me.btn_Process.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Process.Location = New System.Drawing.Point(365, 391)
        Me.btn_Process.Name = "btn_Process"
        Me.btn_Process.Size = New System.Drawing.Size(110, 43)
        Me.btn_Process.TabIndex = 20
        Me.btn_Process.Text = "&Process"
        Me.btn_Process.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Process.UseVisualStyleBackColor = True
        '
        'btn_Help
        '
        Me.btn_Help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Help.Image = CType(resources.GetObject("btn_Help.Image"), System.Drawing.Image)
        Me.btn_Help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Help.Location = New System.Drawing.Point(136, 391)
        Me.btn_Help.Name = "btn_Help"
        Me.btn_Help.Size = New System.Drawing.Size(110, 43)
        Me.btn_Help.TabIndex = 22
        Me.btn_Help.Text = "&Help"
        Me.btn_Help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Help.UseVisualStyleBackColor = True
        '
        'Btn_Filters
        '
        Me.Btn_Filters.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Filters.Image = CType(resources.GetObject("Btn_Filters.Image"), System.Drawing.Image)
        Me.Btn_Filters.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Filters.Location = New System.Drawing.Point(249, 391)
        Me.Btn_Filters.Name = "Btn_Filters"
        Me.Btn_Filters.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Filters.TabIndex = 21
        Me.Btn_Filters.Text = "&Filters"
        Me.Btn_Filters.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Filters.UseVisualStyleBackColor = True
        '
        'Quick_Date
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(603, 446)
        Me.Controls.Add(Me.Btn_Filters)
        Me.Controls.Add(Me.Btn_Close)
        Me.Controls.Add(Me.btn_Process)
        Me.Controls.Add(Me.btn_Help)
        Me.Controls.Add(Me.Date_list)
        Me.Controls.Add(Me.Order_list)
        Me.Controls.Add(Me.Sort_list)
        Me.Controls.Add(Me.Individual_Format)
        Me.Controls.Add(Me.Family_Format)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Quick_Date"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "98"
        Me.Text = "Quick Date"
        Me.Order_list.ResumeLayout(False)
        Me.Order_list.PerformLayout()
        Me.Date_list.ResumeLayout(False)
        Me.Date_list.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Family_Format As System.Windows.Forms.RadioButton
    Friend WithEvents Individual_Format As System.Windows.Forms.RadioButton
    Friend WithEvents Sort_list As System.Windows.Forms.ListBox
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
    Friend WithEvents Date_Age_To As System.Windows.Forms.TextBox
    Friend WithEvents Date_Age_From As System.Windows.Forms.TextBox
    Friend WithEvents Date_Search_Month As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
    Friend WithEvents btn_Process As System.Windows.Forms.Button
    Friend WithEvents btn_Help As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents within As System.Windows.Forms.ComboBox
    Friend WithEvents within_date As System.Windows.Forms.RadioButton
    Friend WithEvents Date_Date_To As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Date_Date_From As System.Windows.Forms.DateTimePicker
    Friend WithEvents Ignore_Date_Filter As System.Windows.Forms.CheckBox
    Friend WithEvents Btn_Filters As System.Windows.Forms.Button
End Class
