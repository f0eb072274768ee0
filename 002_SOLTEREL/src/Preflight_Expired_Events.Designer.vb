<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Preflight_Expired_Events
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Preflight_Expired_Events))
        Me.btn_Process = New System.Windows.Forms.Button()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.Filter_panel = New System.Windows.Forms.Panel()
        Me.Procedure = New System.Windows.Forms.CheckedListBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.incident_status_combo = New System.Windows.Forms.ComboBox()
        Me.Btn_filter = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Risk_label = New System.Windows.Forms.Label()
        Me.Review = New System.Windows.Forms.ComboBox()
        Me.Status = New System.Windows.Forms.ComboBox()
        Me.Risk = New System.Windows.Forms.ComboBox()
        Me.CarePlus_Filters = New System.Windows.Forms.CheckBox()
        Me.Project = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.days_text_1 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.event_in_1 = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Expiring_Today_Date = New System.Windows.Forms.DateTimePicker()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Filter_panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'btn_Process
        '
        Me.btn_Process.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Process.Image = CType(resources.GetObject("btn_Process.Image"), System.Drawing.Image)
        Me.btn_Process.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Process.Location = New System.Drawing.Point(474, 410)
        Me.btn_Process.Name = "btn_Process"
        Me.btn_Process.Size = New System.Drawing.Size(110, 43)
        Me.btn_Process.TabIndex = 0
        Me.btn_Process.Text = "Con&tinue"
        Me.btn_Process.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Process.UseVisualStyleBackColor = True
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Cancel.Image = CType(resources.GetObject("btn_Cancel.Image"), System.Drawing.Image)
        Me.btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Cancel.Location = New System.Drawing.Point(358, 410)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(110, 43)
        Me.btn_Cancel.TabIndex = 1
        Me.btn_Cancel.Text = "&Cancel"
        Me.btn_Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Cancel.UseVisualStyleBackColor = True
        '
        'Filter_panel
        '
        Me.Filter_panel.Controls.Add(Me.Procedure)
        Me.Filter_panel.Controls.Add(Me.Label4)
        Me.Filter_panel.Controls.Add(Me.Label1)
        Me.Filter_panel.Controls.Add(Me.incident_status_combo)
        Me.Filter_panel.Controls.Add(Me.Btn_filter)
        Me.Filter_panel.Controls.Add(Me.Label2)
        Me.Filter_panel.Controls.Add(Me.Label3)
        Me.Filter_panel.Controls.Add(Me.Risk_label)
        Me.Filter_panel.Controls.Add(Me.Review)
        Me.Filter_panel.Controls.Add(Me.Status)
        Me.Filter_panel.Controls.Add(Me.Risk)
        Me.Filter_panel.Enabled = False
        Me.Filter_panel.Location = New System.Drawing.Point(11, 211)
        Me.Filter_panel.Name = "Filter_panel"
        Me.Filter_panel.Size = New System.Drawing.Size(583, 193)
        Me.Filter_panel.TabIndex = 358
        '
        'Procedure
        '
        Me.Procedure.CheckOnClick = True
        Me.Procedure.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Procedure.FormattingEnabled = True
        Me.Procedure.Location = New System.Drawing.Point(235, 22)
        Me.Procedure.Name = "Procedure"
        Me.Procedure.Size = New System.Drawing.Size(214, 157)
        Me.Procedure.TabIndex = 10
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(232, 3)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(71, 16)
        Me.Label4.TabIndex = 24
        Me.Label4.Text = "Procedure"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(4, 141)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(94, 16)
        Me.Label1.TabIndex = 23
        Me.Label1.Text = "Incident Status"
        '
        'incident_status_combo
        '
        Me.incident_status_combo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.incident_status_combo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.incident_status_combo.FormattingEnabled = True
        Me.incident_status_combo.Location = New System.Drawing.Point(7, 160)
        Me.incident_status_combo.Name = "incident_status_combo"
        Me.incident_status_combo.Size = New System.Drawing.Size(214, 24)
        Me.incident_status_combo.TabIndex = 9
        '
        'Btn_filter
        '
        Me.Btn_filter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_filter.Image = CType(resources.GetObject("Btn_filter.Image"), System.Drawing.Image)
        Me.Btn_filter.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_filter.Location = New System.Drawing.Point(463, 22)
        Me.Btn_filter.Name = "Btn_filter"
        Me.Btn_filter.Size = New System.Drawing.Size(110, 43)
        Me.Btn_filter.TabIndex = 11
        Me.Btn_filter.Text = "Date Filter"
        Me.Btn_filter.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_filter.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(4, 95)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 16)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "Review"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(4, 49)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 16)
        Me.Label3.TabIndex = 19
        Me.Label3.Text = "Current Status"
        '
        'Risk_label
        '
        Me.Risk_label.AutoSize = True
        Me.Risk_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Risk_label.Location = New System.Drawing.Point(4, 3)
        Me.Risk_label.Name = "Risk_label"
        Me.Risk_label.Size = New System.Drawing.Size(77, 16)
        Me.Risk_label.TabIndex = 18
        Me.Risk_label.Text = "Risk Rating"
        '
        'Review
        '
        Me.Review.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Review.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Review.FormattingEnabled = True
        Me.Review.Location = New System.Drawing.Point(7, 114)
        Me.Review.Name = "Review"
        Me.Review.Size = New System.Drawing.Size(214, 24)
        Me.Review.TabIndex = 8
        '
        'Status
        '
        Me.Status.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Status.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status.FormattingEnabled = True
        Me.Status.Location = New System.Drawing.Point(7, 68)
        Me.Status.Name = "Status"
        Me.Status.Size = New System.Drawing.Size(214, 24)
        Me.Status.TabIndex = 7
        '
        'Risk
        '
        Me.Risk.BackColor = System.Drawing.SystemColors.Window
        Me.Risk.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Risk.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Risk.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Risk.FormattingEnabled = True
        Me.Risk.Location = New System.Drawing.Point(7, 22)
        Me.Risk.Name = "Risk"
        Me.Risk.Size = New System.Drawing.Size(214, 24)
        Me.Risk.TabIndex = 6
        '
        'CarePlus_Filters
        '
        Me.CarePlus_Filters.AutoSize = True
        Me.CarePlus_Filters.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CarePlus_Filters.Location = New System.Drawing.Point(18, 185)
        Me.CarePlus_Filters.Name = "CarePlus_Filters"
        Me.CarePlus_Filters.Size = New System.Drawing.Size(167, 20)
        Me.CarePlus_Filters.TabIndex = 5
        Me.CarePlus_Filters.Text = "Enable Child Safe Filters"
        Me.CarePlus_Filters.UseVisualStyleBackColor = True
        '
        'Project
        '
        Me.Project.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Project.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Project.FormattingEnabled = True
        Me.Project.Location = New System.Drawing.Point(179, 12)
        Me.Project.Name = "Project"
        Me.Project.Size = New System.Drawing.Size(242, 24)
        Me.Project.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(58, 15)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(115, 16)
        Me.Label8.TabIndex = 360
        Me.Label8.Text = "Compliance Type"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(236, 129)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(40, 16)
        Me.Label5.TabIndex = 365
        Me.Label5.Text = "Days"
        '
        'days_text_1
        '
        Me.days_text_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.days_text_1.Location = New System.Drawing.Point(179, 126)
        Me.days_text_1.MaxLength = 3
        Me.days_text_1.Name = "days_text_1"
        Me.days_text_1.Size = New System.Drawing.Size(52, 22)
        Me.days_text_1.TabIndex = 4
        Me.days_text_1.Text = "7"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(82, 130)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(91, 16)
        Me.Label6.TabIndex = 364
        Me.Label6.Text = "Expiring within"
        '
        'event_in_1
        '
        Me.event_in_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.event_in_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.event_in_1.FormattingEnabled = True
        Me.event_in_1.Location = New System.Drawing.Point(179, 51)
        Me.event_in_1.Name = "event_in_1"
        Me.event_in_1.Size = New System.Drawing.Size(242, 24)
        Me.event_in_1.TabIndex = 2
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(131, 55)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(42, 16)
        Me.Label7.TabIndex = 363
        Me.Label7.Text = "Event"
        '
        'Expiring_Today_Date
        '
        Me.Expiring_Today_Date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Expiring_Today_Date.Location = New System.Drawing.Point(179, 91)
        Me.Expiring_Today_Date.Name = "Expiring_Today_Date"
        Me.Expiring_Today_Date.Size = New System.Drawing.Size(242, 22)
        Me.Expiring_Today_Date.TabIndex = 3
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(82, 94)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(91, 16)
        Me.Label9.TabIndex = 367
        Me.Label9.Text = "Analysis Date"
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(18, 163)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(571, 2)
        Me.GroupBox1.TabIndex = 368
        Me.GroupBox1.TabStop = False
        '
        'Preflight_Expired_Events
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(598, 461)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Expiring_Today_Date)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.days_text_1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.event_in_1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Project)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Filter_panel)
        Me.Controls.Add(Me.CarePlus_Filters)
        Me.Controls.Add(Me.btn_Process)
        Me.Controls.Add(Me.btn_Cancel)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Preflight_Expired_Events"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Expiring Events Options"
        Me.Filter_panel.ResumeLayout(False)
        Me.Filter_panel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_Process As System.Windows.Forms.Button
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents Filter_panel As System.Windows.Forms.Panel
    Friend WithEvents Procedure As CheckedListBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents incident_status_combo As ComboBox
    Friend WithEvents Btn_filter As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Risk_label As Label
    Friend WithEvents Review As ComboBox
    Friend WithEvents Status As ComboBox
    Friend WithEvents Risk As ComboBox
    Friend WithEvents CarePlus_Filters As CheckBox
    Friend WithEvents Project As ComboBox
    Friend WithEvents Label8 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents days_text_1 As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents event_in_1 As ComboBox
    Friend WithEvents Label7 As Label
    Friend WithEvents Expiring_Today_Date As DateTimePicker
    Friend WithEvents Label9 As Label
    Friend WithEvents GroupBox1 As GroupBox
End Class
