<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PreFlight_Library_Loan_Filters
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PreFlight_Library_Loan_Filters))
        Me.Category = New System.Windows.Forms.CheckedListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Borrowed_panel = New System.Windows.Forms.Panel()
        Me.loan_to = New System.Windows.Forms.DateTimePicker()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.loan_from = New System.Windows.Forms.DateTimePicker()
        Me.enabled_report_loan_date = New System.Windows.Forms.CheckBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Copy = New System.Windows.Forms.RadioButton()
        Me.Primary = New System.Windows.Forms.RadioButton()
        Me.Assets = New System.Windows.Forms.CheckedListBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.O_Title = New System.Windows.Forms.RadioButton()
        Me.O_ID = New System.Windows.Forms.RadioButton()
        Me.O_Due = New System.Windows.Forms.RadioButton()
        Me.O_Person = New System.Windows.Forms.RadioButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.O_Borrowed = New System.Windows.Forms.RadioButton()
        Me.btn_Help = New System.Windows.Forms.Button()
        Me.btn_Process = New System.Windows.Forms.Button()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Both = New System.Windows.Forms.RadioButton()
        Me.Assets_overdue = New System.Windows.Forms.RadioButton()
        Me.over_due = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Return_Panel = New System.Windows.Forms.Panel()
        Me.return_to = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Return_from = New System.Windows.Forms.DateTimePicker()
        Me.enabled_report_return = New System.Windows.Forms.CheckBox()
        Me.Assets_on_loan = New System.Windows.Forms.RadioButton()
        Me.Assets_only_panel = New System.Windows.Forms.Panel()
        Me.Borrowed_panel.SuspendLayout
        Me.Panel1.SuspendLayout
        Me.Panel2.SuspendLayout
        Me.Return_Panel.SuspendLayout
        Me.Assets_only_panel.SuspendLayout
        Me.SuspendLayout
        '
        'Category
        '
        Me.Category.CheckOnClick = true
        Me.Category.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Category.FormattingEnabled = true
        Me.Category.Location = New System.Drawing.Point(238, 98)
        Me.Category.Name = "Category"
        Me.Category.Size = New System.Drawing.Size(208, 259)
        Me.Category.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(235, 79)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(102, 16)
        Me.Label1.TabIndex = 100
        Me.Label1.Text = "Filter - Category"
        '
        'Borrowed_panel
        '
        Me.Borrowed_panel.Controls.Add(Me.loan_to)
        Me.Borrowed_panel.Controls.Add(Me.Label9)
        Me.Borrowed_panel.Controls.Add(Me.loan_from)
        Me.Borrowed_panel.Enabled = false
        Me.Borrowed_panel.Location = New System.Drawing.Point(193, 367)
        Me.Borrowed_panel.Name = "Borrowed_panel"
        Me.Borrowed_panel.Size = New System.Drawing.Size(257, 32)
        Me.Borrowed_panel.TabIndex = 131
        '
        'loan_to
        '
        Me.loan_to.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.loan_to.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.loan_to.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.loan_to.Location = New System.Drawing.Point(145, 3)
        Me.loan_to.Name = "loan_to"
        Me.loan_to.Size = New System.Drawing.Size(105, 22)
        Me.loan_to.TabIndex = 15
        '
        'Label9
        '
        Me.Label9.AutoSize = true
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label9.Location = New System.Drawing.Point(114, 5)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(25, 16)
        Me.Label9.TabIndex = 110
        Me.Label9.Text = "To"
        '
        'loan_from
        '
        Me.loan_from.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.loan_from.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.loan_from.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.loan_from.Location = New System.Drawing.Point(3, 3)
        Me.loan_from.Name = "loan_from"
        Me.loan_from.Size = New System.Drawing.Size(105, 22)
        Me.loan_from.TabIndex = 14
        '
        'enabled_report_loan_date
        '
        Me.enabled_report_loan_date.AutoSize = true
        Me.enabled_report_loan_date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.enabled_report_loan_date.Location = New System.Drawing.Point(23, 372)
        Me.enabled_report_loan_date.Name = "enabled_report_loan_date"
        Me.enabled_report_loan_date.Size = New System.Drawing.Size(167, 20)
        Me.enabled_report_loan_date.TabIndex = 13
        Me.enabled_report_loan_date.Text = "Filter on Borrowed Date"
        Me.enabled_report_loan_date.UseVisualStyleBackColor = true
        '
        'Label12
        '
        Me.Label12.AutoSize = true
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(463, 250)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(51, 16)
        Me.Label12.TabIndex = 135
        Me.Label12.Text = "Copies"
        '
        'Copy
        '
        Me.Copy.AutoSize = true
        Me.Copy.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Copy.Location = New System.Drawing.Point(3, 55)
        Me.Copy.Name = "Copy"
        Me.Copy.Size = New System.Drawing.Size(58, 20)
        Me.Copy.TabIndex = 12
        Me.Copy.Text = "Copy"
        Me.Copy.UseVisualStyleBackColor = true
        '
        'Primary
        '
        Me.Primary.AutoSize = true
        Me.Primary.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Primary.Location = New System.Drawing.Point(3, 29)
        Me.Primary.Name = "Primary"
        Me.Primary.Size = New System.Drawing.Size(72, 20)
        Me.Primary.TabIndex = 11
        Me.Primary.Text = "Primary"
        Me.Primary.UseVisualStyleBackColor = true
        '
        'Assets
        '
        Me.Assets.CheckOnClick = true
        Me.Assets.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Assets.FormattingEnabled = true
        Me.Assets.Location = New System.Drawing.Point(9, 98)
        Me.Assets.Name = "Assets"
        Me.Assets.Size = New System.Drawing.Size(208, 259)
        Me.Assets.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = true
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(6, 79)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(116, 16)
        Me.Label3.TabIndex = 136
        Me.Label3.Text = "Filter - Asset Type"
        '
        'Label5
        '
        Me.Label5.AutoSize = true
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(463, 79)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(69, 16)
        Me.Label5.TabIndex = 140
        Me.Label5.Text = "Sort Order"
        '
        'O_Title
        '
        Me.O_Title.AutoSize = true
        Me.O_Title.Checked = true
        Me.O_Title.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.O_Title.Location = New System.Drawing.Point(3, 3)
        Me.O_Title.Name = "O_Title"
        Me.O_Title.Size = New System.Drawing.Size(52, 20)
        Me.O_Title.TabIndex = 5
        Me.O_Title.TabStop = true
        Me.O_Title.Text = "Title"
        Me.O_Title.UseVisualStyleBackColor = true
        '
        'O_ID
        '
        Me.O_ID.AutoSize = true
        Me.O_ID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.O_ID.Location = New System.Drawing.Point(3, 29)
        Me.O_ID.Name = "O_ID"
        Me.O_ID.Size = New System.Drawing.Size(76, 20)
        Me.O_ID.TabIndex = 6
        Me.O_ID.Text = "Asset ID"
        Me.O_ID.UseVisualStyleBackColor = true
        '
        'O_Due
        '
        Me.O_Due.AutoSize = true
        Me.O_Due.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.O_Due.Location = New System.Drawing.Point(3, 81)
        Me.O_Due.Name = "O_Due"
        Me.O_Due.Size = New System.Drawing.Size(117, 20)
        Me.O_Due.TabIndex = 8
        Me.O_Due.Text = "Due Back Date"
        Me.O_Due.UseVisualStyleBackColor = true
        '
        'O_Person
        '
        Me.O_Person.AutoSize = true
        Me.O_Person.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.O_Person.Location = New System.Drawing.Point(3, 108)
        Me.O_Person.Name = "O_Person"
        Me.O_Person.Size = New System.Drawing.Size(103, 20)
        Me.O_Person.TabIndex = 9
        Me.O_Person.Text = "Borrowed By"
        Me.O_Person.UseVisualStyleBackColor = true
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.O_Person)
        Me.Panel1.Controls.Add(Me.O_Due)
        Me.Panel1.Controls.Add(Me.O_Borrowed)
        Me.Panel1.Controls.Add(Me.O_ID)
        Me.Panel1.Controls.Add(Me.O_Title)
        Me.Panel1.Location = New System.Drawing.Point(466, 98)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(208, 139)
        Me.Panel1.TabIndex = 148
        '
        'O_Borrowed
        '
        Me.O_Borrowed.AutoSize = true
        Me.O_Borrowed.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.O_Borrowed.Location = New System.Drawing.Point(3, 55)
        Me.O_Borrowed.Name = "O_Borrowed"
        Me.O_Borrowed.Size = New System.Drawing.Size(116, 20)
        Me.O_Borrowed.TabIndex = 7
        Me.O_Borrowed.Text = "Borrowed Date"
        Me.O_Borrowed.UseVisualStyleBackColor = true
        '
        'btn_Help
        '
        Me.btn_Help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btn_Help.Image = CType(resources.GetObject("btn_Help.Image"),System.Drawing.Image)
        Me.btn_Help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Help.Location = New System.Drawing.Point(332, 446)
        Me.btn_Help.Name = "btn_Help"
        Me.btn_Help.Size = New System.Drawing.Size(110, 43)
        Me.btn_Help.TabIndex = 21
        Me.btn_Help.Text = "&Help"
        Me.btn_Help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Help.UseVisualStyleBackColor = true
        '
        'btn_Process
        '
        Me.btn_Process.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btn_Process.Image = CType(resources.GetObject("btn_Process.Image"),System.Drawing.Image)
        Me.btn_Process.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Process.Location = New System.Drawing.Point(564, 446)
        Me.btn_Process.Name = "btn_Process"
        Me.btn_Process.Size = New System.Drawing.Size(110, 43)
        Me.btn_Process.TabIndex = 19
        Me.btn_Process.Text = "Con&tinue"
        Me.btn_Process.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Process.UseVisualStyleBackColor = true
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btn_Cancel.Image = CType(resources.GetObject("btn_Cancel.Image"),System.Drawing.Image)
        Me.btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Cancel.Location = New System.Drawing.Point(448, 446)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(110, 43)
        Me.btn_Cancel.TabIndex = 20
        Me.btn_Cancel.Text = "C&ancel"
        Me.btn_Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Cancel.UseVisualStyleBackColor = true
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Primary)
        Me.Panel2.Controls.Add(Me.Copy)
        Me.Panel2.Controls.Add(Me.Both)
        Me.Panel2.Location = New System.Drawing.Point(466, 269)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(208, 85)
        Me.Panel2.TabIndex = 349
        '
        'Both
        '
        Me.Both.AutoSize = true
        Me.Both.Checked = true
        Me.Both.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Both.Location = New System.Drawing.Point(3, 3)
        Me.Both.Name = "Both"
        Me.Both.Size = New System.Drawing.Size(119, 20)
        Me.Both.TabIndex = 10
        Me.Both.TabStop = true
        Me.Both.Text = "Primary && Copy"
        Me.Both.UseVisualStyleBackColor = true
        '
        'Assets_overdue
        '
        Me.Assets_overdue.AutoSize = true
        Me.Assets_overdue.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Assets_overdue.Location = New System.Drawing.Point(23, 38)
        Me.Assets_overdue.Name = "Assets_overdue"
        Me.Assets_overdue.Size = New System.Drawing.Size(209, 20)
        Me.Assets_overdue.TabIndex = 1
        Me.Assets_overdue.Text = "Report on overdue assets only"
        Me.Assets_overdue.UseVisualStyleBackColor = true
        '
        'over_due
        '
        Me.over_due.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.over_due.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.over_due.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.over_due.Location = New System.Drawing.Point(90, 2)
        Me.over_due.Name = "over_due"
        Me.over_due.Size = New System.Drawing.Size(105, 22)
        Me.over_due.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = true
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(3, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(84, 16)
        Me.Label4.TabIndex = 353
        Me.Label4.Text = "Due back by"
        '
        'Return_Panel
        '
        Me.Return_Panel.Controls.Add(Me.return_to)
        Me.Return_Panel.Controls.Add(Me.Label6)
        Me.Return_Panel.Controls.Add(Me.Return_from)
        Me.Return_Panel.Enabled = false
        Me.Return_Panel.Location = New System.Drawing.Point(193, 403)
        Me.Return_Panel.Name = "Return_Panel"
        Me.Return_Panel.Size = New System.Drawing.Size(257, 32)
        Me.Return_Panel.TabIndex = 355
        '
        'return_to
        '
        Me.return_to.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.return_to.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.return_to.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.return_to.Location = New System.Drawing.Point(145, 3)
        Me.return_to.Name = "return_to"
        Me.return_to.Size = New System.Drawing.Size(105, 22)
        Me.return_to.TabIndex = 18
        '
        'Label6
        '
        Me.Label6.AutoSize = true
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label6.Location = New System.Drawing.Point(114, 5)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(25, 16)
        Me.Label6.TabIndex = 110
        Me.Label6.Text = "To"
        '
        'Return_from
        '
        Me.Return_from.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Return_from.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Return_from.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Return_from.Location = New System.Drawing.Point(3, 3)
        Me.Return_from.Name = "Return_from"
        Me.Return_from.Size = New System.Drawing.Size(105, 22)
        Me.Return_from.TabIndex = 17
        '
        'enabled_report_return
        '
        Me.enabled_report_return.AutoSize = true
        Me.enabled_report_return.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.enabled_report_return.Location = New System.Drawing.Point(23, 408)
        Me.enabled_report_return.Name = "enabled_report_return"
        Me.enabled_report_return.Size = New System.Drawing.Size(168, 20)
        Me.enabled_report_return.TabIndex = 16
        Me.enabled_report_return.Text = "Filter on Due Back Date"
        Me.enabled_report_return.UseVisualStyleBackColor = true
        '
        'Assets_on_loan
        '
        Me.Assets_on_loan.AutoSize = true
        Me.Assets_on_loan.Checked = true
        Me.Assets_on_loan.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Assets_on_loan.Location = New System.Drawing.Point(23, 12)
        Me.Assets_on_loan.Name = "Assets_on_loan"
        Me.Assets_on_loan.Size = New System.Drawing.Size(192, 20)
        Me.Assets_on_loan.TabIndex = 0
        Me.Assets_on_loan.TabStop = true
        Me.Assets_on_loan.Text = "Report on all assets on loan"
        Me.Assets_on_loan.UseVisualStyleBackColor = true
        '
        'Assets_only_panel
        '
        Me.Assets_only_panel.Controls.Add(Me.Label4)
        Me.Assets_only_panel.Controls.Add(Me.over_due)
        Me.Assets_only_panel.Enabled = false
        Me.Assets_only_panel.Location = New System.Drawing.Point(250, 35)
        Me.Assets_only_panel.Name = "Assets_only_panel"
        Me.Assets_only_panel.Size = New System.Drawing.Size(199, 28)
        Me.Assets_only_panel.TabIndex = 356
        '
        'PreFlight_Library_Loan_Filters
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(688, 497)
        Me.ControlBox = false
        Me.Controls.Add(Me.Assets_only_panel)
        Me.Controls.Add(Me.Assets_on_loan)
        Me.Controls.Add(Me.Return_Panel)
        Me.Controls.Add(Me.enabled_report_return)
        Me.Controls.Add(Me.Assets_overdue)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.btn_Help)
        Me.Controls.Add(Me.btn_Process)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Assets)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Borrowed_panel)
        Me.Controls.Add(Me.enabled_report_loan_date)
        Me.Controls.Add(Me.Category)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "PreFlight_Library_Loan_Filters"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "144"
        Me.Text = "Library Report Setup"
        Me.Borrowed_panel.ResumeLayout(false)
        Me.Borrowed_panel.PerformLayout
        Me.Panel1.ResumeLayout(false)
        Me.Panel1.PerformLayout
        Me.Panel2.ResumeLayout(false)
        Me.Panel2.PerformLayout
        Me.Return_Panel.ResumeLayout(false)
        Me.Return_Panel.PerformLayout
        Me.Assets_only_panel.ResumeLayout(false)
        Me.Assets_only_panel.PerformLayout
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents Category As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Borrowed_panel As System.Windows.Forms.Panel
    Friend WithEvents loan_to As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents loan_from As System.Windows.Forms.DateTimePicker
    Friend WithEvents enabled_report_loan_date As System.Windows.Forms.CheckBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Copy As System.Windows.Forms.RadioButton
    Friend WithEvents Primary As System.Windows.Forms.RadioButton
    Friend WithEvents Assets As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents O_Title As System.Windows.Forms.RadioButton
    Friend WithEvents O_ID As System.Windows.Forms.RadioButton
    Friend WithEvents O_Due As System.Windows.Forms.RadioButton
    Friend WithEvents O_Person As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btn_Help As System.Windows.Forms.Button
    Friend WithEvents btn_Process As System.Windows.Forms.Button
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents O_Borrowed As System.Windows.Forms.RadioButton
    Friend WithEvents Both As System.Windows.Forms.RadioButton
    Friend WithEvents Assets_overdue As System.Windows.Forms.RadioButton
    Friend WithEvents over_due As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Return_Panel As System.Windows.Forms.Panel
    Friend WithEvents return_to As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Return_from As System.Windows.Forms.DateTimePicker
    Friend WithEvents enabled_report_return As System.Windows.Forms.CheckBox
    Friend WithEvents Assets_on_loan As System.Windows.Forms.RadioButton
    Friend WithEvents Assets_only_panel As System.Windows.Forms.Panel
End Class
