<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pre_Flight_Weekly_Monthly_Analysis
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Pre_Flight_Weekly_Monthly_Analysis))
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Project = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Money_in = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Finance_ID = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btn_Help = New System.Windows.Forms.Button()
        Me.btn_Process = New System.Windows.Forms.Button()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.Attendance_in = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewCheckBoxColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewCheckBoxColumn2 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btn_Graph = New System.Windows.Forms.Button()
        Me.fin_label = New System.Windows.Forms.Label()
        Me.A_Year = New System.Windows.Forms.ComboBox()
        Me.R_Range = New System.Windows.Forms.RadioButton()
        Me.r_Financial = New System.Windows.Forms.RadioButton()
        Me.R_Calendar = New System.Windows.Forms.RadioButton()
        Me.Date_Panel = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.a_From = New System.Windows.Forms.ComboBox()
        Me.A_To = New System.Windows.Forms.ComboBox()
        CType(Me.Money_in, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Attendance_in, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Date_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'Project
        '
        Me.Project.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Project.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Project.FormattingEnabled = True
        Me.Project.Location = New System.Drawing.Point(165, 13)
        Me.Project.Name = "Project"
        Me.Project.Size = New System.Drawing.Size(253, 24)
        Me.Project.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(51, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(99, 16)
        Me.Label2.TabIndex = 46
        Me.Label2.Text = "Weekly Project"
        '
        'Money_in
        '
        Me.Money_in.AllowUserToAddRows = False
        Me.Money_in.AllowUserToDeleteRows = False
        Me.Money_in.AllowUserToResizeColumns = False
        Me.Money_in.AllowUserToResizeRows = False
        Me.Money_in.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Money_in.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.Money_in.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Money_in.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.Finance_ID, Me.Column1})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Money_in.DefaultCellStyle = DataGridViewCellStyle2
        Me.Money_in.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Money_in.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.Money_in.Location = New System.Drawing.Point(12, 147)
        Me.Money_in.MultiSelect = False
        Me.Money_in.Name = "Money_in"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Money_in.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.Money_in.RowHeadersVisible = False
        Me.Money_in.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Money_in.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Money_in.Size = New System.Drawing.Size(455, 212)
        Me.Money_in.TabIndex = 7
        '
        'DataGridViewTextBoxColumn4
        '
        DataGridViewCellStyle4.Format = "f"
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridViewTextBoxColumn4.HeaderText = "Giving Category"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn4.Width = 290
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "backup_date"
        Me.DataGridViewTextBoxColumn5.HeaderText = "Analyse"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn5.Width = 70
        '
        'Finance_ID
        '
        Me.Finance_ID.HeaderText = "Graph"
        Me.Finance_ID.Name = "Finance_ID"
        Me.Finance_ID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Finance_ID.Width = 70
        '
        'Column1
        '
        Me.Column1.HeaderText = "ID"
        Me.Column1.Name = "Column1"
        Me.Column1.Visible = False
        '
        'btn_Help
        '
        Me.btn_Help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Help.Image = CType(resources.GetObject("btn_Help.Image"), System.Drawing.Image)
        Me.btn_Help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Help.Location = New System.Drawing.Point(9, 593)
        Me.btn_Help.Name = "btn_Help"
        Me.btn_Help.Size = New System.Drawing.Size(110, 43)
        Me.btn_Help.TabIndex = 12
        Me.btn_Help.Text = "&Help"
        Me.btn_Help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Help.UseVisualStyleBackColor = True
        '
        'btn_Process
        '
        Me.btn_Process.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Process.Image = CType(resources.GetObject("btn_Process.Image"), System.Drawing.Image)
        Me.btn_Process.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Process.Location = New System.Drawing.Point(357, 593)
        Me.btn_Process.Name = "btn_Process"
        Me.btn_Process.Size = New System.Drawing.Size(110, 43)
        Me.btn_Process.TabIndex = 9
        Me.btn_Process.Text = "Con&tinue"
        Me.btn_Process.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Process.UseVisualStyleBackColor = True
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Cancel.Image = CType(resources.GetObject("btn_Cancel.Image"), System.Drawing.Image)
        Me.btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Cancel.Location = New System.Drawing.Point(241, 593)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(110, 43)
        Me.btn_Cancel.TabIndex = 10
        Me.btn_Cancel.Text = "C&ancel"
        Me.btn_Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Cancel.UseVisualStyleBackColor = True
        '
        'Attendance_in
        '
        Me.Attendance_in.AllowUserToAddRows = False
        Me.Attendance_in.AllowUserToDeleteRows = False
        Me.Attendance_in.AllowUserToResizeColumns = False
        Me.Attendance_in.AllowUserToResizeRows = False
        Me.Attendance_in.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Attendance_in.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.Attendance_in.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Attendance_in.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewCheckBoxColumn1, Me.DataGridViewCheckBoxColumn2, Me.DataGridViewTextBoxColumn2})
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Attendance_in.DefaultCellStyle = DataGridViewCellStyle6
        Me.Attendance_in.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Attendance_in.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.Attendance_in.Location = New System.Drawing.Point(12, 365)
        Me.Attendance_in.MultiSelect = False
        Me.Attendance_in.Name = "Attendance_in"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Attendance_in.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.Attendance_in.RowHeadersVisible = False
        Me.Attendance_in.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Attendance_in.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Attendance_in.Size = New System.Drawing.Size(455, 212)
        Me.Attendance_in.TabIndex = 8
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewCellStyle8.Format = "f"
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridViewTextBoxColumn1.HeaderText = "Attendance Category"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn1.Width = 290
        '
        'DataGridViewCheckBoxColumn1
        '
        Me.DataGridViewCheckBoxColumn1.DataPropertyName = "backup_date"
        Me.DataGridViewCheckBoxColumn1.HeaderText = "Analyse"
        Me.DataGridViewCheckBoxColumn1.Name = "DataGridViewCheckBoxColumn1"
        Me.DataGridViewCheckBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewCheckBoxColumn1.Width = 70
        '
        'DataGridViewCheckBoxColumn2
        '
        Me.DataGridViewCheckBoxColumn2.HeaderText = "Graph"
        Me.DataGridViewCheckBoxColumn2.Name = "DataGridViewCheckBoxColumn2"
        Me.DataGridViewCheckBoxColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewCheckBoxColumn2.Width = 70
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Visible = False
        '
        'btn_Graph
        '
        Me.btn_Graph.Enabled = False
        Me.btn_Graph.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Graph.Image = CType(resources.GetObject("btn_Graph.Image"), System.Drawing.Image)
        Me.btn_Graph.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Graph.Location = New System.Drawing.Point(125, 593)
        Me.btn_Graph.Name = "btn_Graph"
        Me.btn_Graph.Size = New System.Drawing.Size(110, 43)
        Me.btn_Graph.TabIndex = 11
        Me.btn_Graph.Text = "Graph"
        Me.btn_Graph.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Graph.UseVisualStyleBackColor = True
        '
        'fin_label
        '
        Me.fin_label.BackColor = System.Drawing.SystemColors.Control
        Me.fin_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fin_label.Location = New System.Drawing.Point(255, 63)
        Me.fin_label.Name = "fin_label"
        Me.fin_label.Size = New System.Drawing.Size(172, 20)
        Me.fin_label.TabIndex = 59
        '
        'A_Year
        '
        Me.A_Year.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.A_Year.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.A_Year.FormattingEnabled = True
        Me.A_Year.Location = New System.Drawing.Point(165, 59)
        Me.A_Year.Name = "A_Year"
        Me.A_Year.Size = New System.Drawing.Size(84, 24)
        Me.A_Year.TabIndex = 2
        '
        'R_Range
        '
        Me.R_Range.AutoSize = True
        Me.R_Range.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.R_Range.Location = New System.Drawing.Point(38, 104)
        Me.R_Range.Name = "R_Range"
        Me.R_Range.Size = New System.Drawing.Size(99, 20)
        Me.R_Range.TabIndex = 4
        Me.R_Range.Text = "Date Range"
        Me.R_Range.UseVisualStyleBackColor = True
        '
        'r_Financial
        '
        Me.r_Financial.AutoSize = True
        Me.r_Financial.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r_Financial.Location = New System.Drawing.Point(38, 78)
        Me.r_Financial.Name = "r_Financial"
        Me.r_Financial.Size = New System.Drawing.Size(112, 20)
        Me.r_Financial.TabIndex = 3
        Me.r_Financial.Text = "Financial Year"
        Me.r_Financial.UseVisualStyleBackColor = True
        '
        'R_Calendar
        '
        Me.R_Calendar.AutoSize = True
        Me.R_Calendar.Checked = True
        Me.R_Calendar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.R_Calendar.Location = New System.Drawing.Point(38, 52)
        Me.R_Calendar.Name = "R_Calendar"
        Me.R_Calendar.Size = New System.Drawing.Size(113, 20)
        Me.R_Calendar.TabIndex = 1
        Me.R_Calendar.TabStop = True
        Me.R_Calendar.Text = "Calender Year"
        Me.R_Calendar.UseVisualStyleBackColor = True
        '
        'Date_Panel
        '
        Me.Date_Panel.Controls.Add(Me.Label1)
        Me.Date_Panel.Controls.Add(Me.a_From)
        Me.Date_Panel.Controls.Add(Me.A_To)
        Me.Date_Panel.Enabled = False
        Me.Date_Panel.Location = New System.Drawing.Point(159, 96)
        Me.Date_Panel.Name = "Date_Panel"
        Me.Date_Panel.Size = New System.Drawing.Size(268, 32)
        Me.Date_Panel.TabIndex = 58
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(120, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(25, 16)
        Me.Label1.TabIndex = 34
        Me.Label1.Text = "To"
        '
        'a_From
        '
        Me.a_From.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.a_From.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.a_From.FormattingEnabled = True
        Me.a_From.Location = New System.Drawing.Point(6, 5)
        Me.a_From.Name = "a_From"
        Me.a_From.Size = New System.Drawing.Size(110, 24)
        Me.a_From.TabIndex = 5
        '
        'A_To
        '
        Me.A_To.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.A_To.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.A_To.FormattingEnabled = True
        Me.A_To.Location = New System.Drawing.Point(149, 5)
        Me.A_To.Name = "A_To"
        Me.A_To.Size = New System.Drawing.Size(110, 24)
        Me.A_To.TabIndex = 6
        '
        'Pre_Flight_Weekly_Monthly_Analysis
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(479, 648)
        Me.ControlBox = False
        Me.Controls.Add(Me.fin_label)
        Me.Controls.Add(Me.A_Year)
        Me.Controls.Add(Me.R_Range)
        Me.Controls.Add(Me.r_Financial)
        Me.Controls.Add(Me.R_Calendar)
        Me.Controls.Add(Me.Date_Panel)
        Me.Controls.Add(Me.btn_Graph)
        Me.Controls.Add(Me.Attendance_in)
        Me.Controls.Add(Me.btn_Help)
        Me.Controls.Add(Me.btn_Process)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.Money_in)
        Me.Controls.Add(Me.Project)
        Me.Controls.Add(Me.Label2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Pre_Flight_Weekly_Monthly_Analysis"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "105"
        Me.Text = "Report Setup"
        CType(Me.Money_in, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Attendance_in, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Date_Panel.ResumeLayout(False)
        Me.Date_Panel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Project As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents btn_Help As Button
    Friend WithEvents btn_Process As Button
    Friend WithEvents btn_Cancel As Button
    Friend WithEvents btn_Graph As Button
    Friend WithEvents fin_label As Label
    Friend WithEvents A_Year As ComboBox
    Friend WithEvents R_Range As RadioButton
    Friend WithEvents r_Financial As RadioButton
    Friend WithEvents R_Calendar As RadioButton
    Friend WithEvents Date_Panel As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents a_From As ComboBox
    Friend WithEvents A_To As ComboBox
    Friend WithEvents Money_in As DataGridView
    Friend WithEvents Attendance_in As DataGridView
    Friend WithEvents DataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As DataGridViewCheckBoxColumn
    Friend WithEvents Finance_ID As DataGridViewCheckBoxColumn
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn1 As DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn2 As DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
End Class
