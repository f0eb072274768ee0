<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Manage_Delete_Sign_In_Out_Records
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Manage_Delete_Sign_In_Out_Records))
        Me.All_Class = New System.Windows.Forms.CheckBox()
        Me.Class_Active = New System.Windows.Forms.CheckedListBox()
        Me.panel2 = New System.Windows.Forms.GroupBox()
        Me.Department = New System.Windows.Forms.ComboBox()
        Me.btn_untag = New System.Windows.Forms.Button()
        Me.btn_tag = New System.Windows.Forms.Button()
        Me.btn_Help = New System.Windows.Forms.Button()
        Me.Btn_Load = New System.Windows.Forms.Button()
        Me.Specific_Date = New System.Windows.Forms.RadioButton()
        Me.Old_Record = New System.Windows.Forms.ListBox()
        Me.panel1 = New System.Windows.Forms.GroupBox()
        Me.Dates_Label = New System.Windows.Forms.Label()
        Me.Date_View = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Date_To = New System.Windows.Forms.DateTimePicker()
        Me.Date_Range = New System.Windows.Forms.RadioButton()
        Me.Date_From = New System.Windows.Forms.DateTimePicker()
        Me.Add_Dates = New System.Windows.Forms.RadioButton()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.by_Date = New System.Windows.Forms.RadioButton()
        Me.by_Class = New System.Windows.Forms.RadioButton()
        Me.panel2.SuspendLayout()
        Me.panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'All_Class
        '
        Me.All_Class.AutoSize = True
        Me.All_Class.Checked = True
        Me.All_Class.CheckState = System.Windows.Forms.CheckState.Checked
        Me.All_Class.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.All_Class.Location = New System.Drawing.Point(15, 60)
        Me.All_Class.Name = "All_Class"
        Me.All_Class.Size = New System.Drawing.Size(166, 20)
        Me.All_Class.TabIndex = 468
        Me.All_Class.Text = "Delete from All Classes"
        Me.All_Class.UseVisualStyleBackColor = True
        '
        'Class_Active
        '
        Me.Class_Active.CheckOnClick = True
        Me.Class_Active.Enabled = False
        Me.Class_Active.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Class_Active.FormattingEnabled = True
        Me.Class_Active.Location = New System.Drawing.Point(15, 86)
        Me.Class_Active.Name = "Class_Active"
        Me.Class_Active.Size = New System.Drawing.Size(269, 412)
        Me.Class_Active.TabIndex = 469
        '
        'panel2
        '
        Me.panel2.Controls.Add(Me.Department)
        Me.panel2.Controls.Add(Me.btn_untag)
        Me.panel2.Controls.Add(Me.btn_tag)
        Me.panel2.Controls.Add(Me.All_Class)
        Me.panel2.Controls.Add(Me.Class_Active)
        Me.panel2.Enabled = False
        Me.panel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panel2.Location = New System.Drawing.Point(443, 62)
        Me.panel2.Name = "panel2"
        Me.panel2.Size = New System.Drawing.Size(300, 506)
        Me.panel2.TabIndex = 479
        Me.panel2.TabStop = False
        Me.panel2.Text = "Department"
        '
        'Department
        '
        Me.Department.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Department.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Department.FormattingEnabled = True
        Me.Department.Location = New System.Drawing.Point(15, 24)
        Me.Department.Name = "Department"
        Me.Department.Size = New System.Drawing.Size(269, 24)
        Me.Department.TabIndex = 473
        '
        'btn_untag
        '
        Me.btn_untag.Enabled = False
        Me.btn_untag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_untag.Image = CType(resources.GetObject("btn_untag.Image"), System.Drawing.Image)
        Me.btn_untag.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_untag.Location = New System.Drawing.Point(260, 56)
        Me.btn_untag.Name = "btn_untag"
        Me.btn_untag.Size = New System.Drawing.Size(24, 24)
        Me.btn_untag.TabIndex = 471
        Me.btn_untag.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_untag.UseVisualStyleBackColor = True
        '
        'btn_tag
        '
        Me.btn_tag.Enabled = False
        Me.btn_tag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_tag.Image = CType(resources.GetObject("btn_tag.Image"), System.Drawing.Image)
        Me.btn_tag.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_tag.Location = New System.Drawing.Point(237, 56)
        Me.btn_tag.Name = "btn_tag"
        Me.btn_tag.Size = New System.Drawing.Size(24, 24)
        Me.btn_tag.TabIndex = 470
        Me.btn_tag.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_tag.UseVisualStyleBackColor = True
        '
        'btn_Help
        '
        Me.btn_Help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Help.Image = CType(resources.GetObject("btn_Help.Image"), System.Drawing.Image)
        Me.btn_Help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Help.Location = New System.Drawing.Point(401, 574)
        Me.btn_Help.Name = "btn_Help"
        Me.btn_Help.Size = New System.Drawing.Size(110, 43)
        Me.btn_Help.TabIndex = 466
        Me.btn_Help.Text = "&Help"
        Me.btn_Help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Help.UseVisualStyleBackColor = True
        '
        'Btn_Load
        '
        Me.Btn_Load.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Load.Image = CType(resources.GetObject("Btn_Load.Image"), System.Drawing.Image)
        Me.Btn_Load.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Load.Location = New System.Drawing.Point(517, 574)
        Me.Btn_Load.Name = "Btn_Load"
        Me.Btn_Load.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Load.TabIndex = 464
        Me.Btn_Load.Text = "&Delete"
        Me.Btn_Load.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Load.UseVisualStyleBackColor = True
        '
        'Specific_Date
        '
        Me.Specific_Date.AutoSize = True
        Me.Specific_Date.Checked = True
        Me.Specific_Date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Specific_Date.Location = New System.Drawing.Point(19, 25)
        Me.Specific_Date.Name = "Specific_Date"
        Me.Specific_Date.Size = New System.Drawing.Size(160, 20)
        Me.Specific_Date.TabIndex = 482
        Me.Specific_Date.TabStop = True
        Me.Specific_Date.Text = "Delete a Specific Date"
        Me.Specific_Date.UseVisualStyleBackColor = True
        '
        'Old_Record
        '
        Me.Old_Record.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Old_Record.ColumnWidth = 77
        Me.Old_Record.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Old_Record.FormattingEnabled = True
        Me.Old_Record.ItemHeight = 16
        Me.Old_Record.Location = New System.Drawing.Point(38, 86)
        Me.Old_Record.MultiColumn = True
        Me.Old_Record.Name = "Old_Record"
        Me.Old_Record.Size = New System.Drawing.Size(358, 292)
        Me.Old_Record.TabIndex = 485
        '
        'panel1
        '
        Me.panel1.Controls.Add(Me.Dates_Label)
        Me.panel1.Controls.Add(Me.Date_View)
        Me.panel1.Controls.Add(Me.Label6)
        Me.panel1.Controls.Add(Me.Date_To)
        Me.panel1.Controls.Add(Me.Date_Range)
        Me.panel1.Controls.Add(Me.Date_From)
        Me.panel1.Controls.Add(Me.Old_Record)
        Me.panel1.Controls.Add(Me.Add_Dates)
        Me.panel1.Controls.Add(Me.Specific_Date)
        Me.panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panel1.Location = New System.Drawing.Point(15, 62)
        Me.panel1.Name = "panel1"
        Me.panel1.Size = New System.Drawing.Size(414, 506)
        Me.panel1.TabIndex = 486
        Me.panel1.TabStop = False
        Me.panel1.Text = "Delete Date Option"
        '
        'Dates_Label
        '
        Me.Dates_Label.AutoSize = True
        Me.Dates_Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dates_Label.Location = New System.Drawing.Point(36, 60)
        Me.Dates_Label.Name = "Dates_Label"
        Me.Dates_Label.Size = New System.Drawing.Size(114, 16)
        Me.Dates_Label.TabIndex = 616
        Me.Dates_Label.Text = "Dates Attached to"
        '
        'Date_View
        '
        Me.Date_View.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Date_View.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_View.FormattingEnabled = True
        Me.Date_View.Location = New System.Drawing.Point(163, 56)
        Me.Date_View.Name = "Date_View"
        Me.Date_View.Size = New System.Drawing.Size(233, 24)
        Me.Date_View.TabIndex = 615
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Enabled = False
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(127, 443)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(25, 16)
        Me.Label6.TabIndex = 607
        Me.Label6.Text = "To"
        '
        'Date_To
        '
        Me.Date_To.Enabled = False
        Me.Date_To.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_To.Location = New System.Drawing.Point(154, 440)
        Me.Date_To.Name = "Date_To"
        Me.Date_To.Size = New System.Drawing.Size(242, 22)
        Me.Date_To.TabIndex = 606
        '
        'Date_Range
        '
        Me.Date_Range.AutoSize = True
        Me.Date_Range.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_Range.Location = New System.Drawing.Point(21, 387)
        Me.Date_Range.Name = "Date_Range"
        Me.Date_Range.Size = New System.Drawing.Size(153, 20)
        Me.Date_Range.TabIndex = 486
        Me.Date_Range.Text = "Delete a Date Range"
        Me.Date_Range.UseVisualStyleBackColor = True
        '
        'Date_From
        '
        Me.Date_From.Enabled = False
        Me.Date_From.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_From.Location = New System.Drawing.Point(154, 412)
        Me.Date_From.Name = "Date_From"
        Me.Date_From.Size = New System.Drawing.Size(242, 22)
        Me.Date_From.TabIndex = 605
        '
        'Add_Dates
        '
        Me.Add_Dates.AutoSize = True
        Me.Add_Dates.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Add_Dates.Location = New System.Drawing.Point(21, 474)
        Me.Add_Dates.Name = "Add_Dates"
        Me.Add_Dates.Size = New System.Drawing.Size(126, 20)
        Me.Add_Dates.TabIndex = 480
        Me.Add_Dates.Text = "Delete All  Dates"
        Me.Add_Dates.UseVisualStyleBackColor = True
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(633, 574)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 487
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'by_Date
        '
        Me.by_Date.AutoSize = True
        Me.by_Date.Checked = True
        Me.by_Date.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.by_Date.ForeColor = System.Drawing.Color.Navy
        Me.by_Date.Location = New System.Drawing.Point(34, 21)
        Me.by_Date.Name = "by_Date"
        Me.by_Date.Size = New System.Drawing.Size(199, 24)
        Me.by_Date.TabIndex = 488
        Me.by_Date.TabStop = True
        Me.by_Date.Text = "Delete Records By Date"
        Me.by_Date.UseVisualStyleBackColor = True
        '
        'by_Class
        '
        Me.by_Class.AutoSize = True
        Me.by_Class.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.by_Class.ForeColor = System.Drawing.Color.Navy
        Me.by_Class.Location = New System.Drawing.Point(253, 21)
        Me.by_Class.Name = "by_Class"
        Me.by_Class.Size = New System.Drawing.Size(203, 24)
        Me.by_Class.TabIndex = 489
        Me.by_Class.Text = "Delete Records By Class"
        Me.by_Class.UseVisualStyleBackColor = True
        '
        'Manage_Delete_Sign_In_Out_Records
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(757, 625)
        Me.ControlBox = False
        Me.Controls.Add(Me.by_Class)
        Me.Controls.Add(Me.by_Date)
        Me.Controls.Add(Me.Btn_Close)
        Me.Controls.Add(Me.panel1)
        Me.Controls.Add(Me.panel2)
        Me.Controls.Add(Me.btn_Help)
        Me.Controls.Add(Me.Btn_Load)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "Manage_Delete_Sign_In_Out_Records"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "364"
        Me.Text = "Delete Student Sign In / Out Records"
        Me.panel2.ResumeLayout(False)
        Me.panel2.PerformLayout()
        Me.panel1.ResumeLayout(False)
        Me.panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Btn_Load As System.Windows.Forms.Button
    Friend WithEvents btn_Help As System.Windows.Forms.Button
    Friend WithEvents All_Class As System.Windows.Forms.CheckBox
    Friend WithEvents Class_Active As System.Windows.Forms.CheckedListBox
    Friend WithEvents btn_untag As System.Windows.Forms.Button
    Friend WithEvents btn_tag As System.Windows.Forms.Button
    Friend WithEvents panel2 As System.Windows.Forms.GroupBox
    Friend WithEvents Specific_Date As System.Windows.Forms.RadioButton
    Friend WithEvents Old_Record As System.Windows.Forms.ListBox
    Friend WithEvents panel1 As System.Windows.Forms.GroupBox
    Friend WithEvents Date_Range As System.Windows.Forms.RadioButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Date_To As System.Windows.Forms.DateTimePicker
    Friend WithEvents Date_From As System.Windows.Forms.DateTimePicker
    Friend WithEvents Add_Dates As System.Windows.Forms.RadioButton
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
    Friend WithEvents by_Date As System.Windows.Forms.RadioButton
    Friend WithEvents by_Class As System.Windows.Forms.RadioButton
    Friend WithEvents Department As System.Windows.Forms.ComboBox
    Friend WithEvents Dates_Label As System.Windows.Forms.Label
    Friend WithEvents Date_View As System.Windows.Forms.ComboBox
End Class
