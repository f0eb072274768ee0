<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PreFlight_Standard_Report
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PreFlight_Standard_Report))
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Risk_label = New System.Windows.Forms.Label()
        Me.Review = New System.Windows.Forms.ComboBox()
        Me.Status = New System.Windows.Forms.ComboBox()
        Me.Risk = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.incident_status_combo = New System.Windows.Forms.ComboBox()
        Me.Procedure = New System.Windows.Forms.CheckedListBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CarePlus_Filters = New System.Windows.Forms.CheckBox()
        Me.Project = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Filter_panel = New System.Windows.Forms.Panel()
        Me.Btn_filter = New System.Windows.Forms.Button()
        Me.btn_Help = New System.Windows.Forms.Button()
        Me.btn_Process = New System.Windows.Forms.Button()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.Report_tree = New System.Windows.Forms.TreeView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Individual_format = New System.Windows.Forms.RadioButton()
        Me.family_format = New System.Windows.Forms.RadioButton()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.No_Data = New System.Windows.Forms.CheckBox()
        Me.Filter_panel.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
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
        Me.Review.TabIndex = 4
        '
        'Status
        '
        Me.Status.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Status.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status.FormattingEnabled = True
        Me.Status.Location = New System.Drawing.Point(7, 68)
        Me.Status.Name = "Status"
        Me.Status.Size = New System.Drawing.Size(214, 24)
        Me.Status.TabIndex = 3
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
        Me.Risk.TabIndex = 2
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
        Me.incident_status_combo.TabIndex = 5
        '
        'Procedure
        '
        Me.Procedure.CheckOnClick = True
        Me.Procedure.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Procedure.FormattingEnabled = True
        Me.Procedure.Location = New System.Drawing.Point(7, 206)
        Me.Procedure.Name = "Procedure"
        Me.Procedure.Size = New System.Drawing.Size(214, 157)
        Me.Procedure.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(4, 187)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(71, 16)
        Me.Label4.TabIndex = 24
        Me.Label4.Text = "Procedure"
        '
        'CarePlus_Filters
        '
        Me.CarePlus_Filters.AutoSize = True
        Me.CarePlus_Filters.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CarePlus_Filters.Location = New System.Drawing.Point(17, 85)
        Me.CarePlus_Filters.Name = "CarePlus_Filters"
        Me.CarePlus_Filters.Size = New System.Drawing.Size(167, 20)
        Me.CarePlus_Filters.TabIndex = 1
        Me.CarePlus_Filters.Text = "Enable Child Safe Filters"
        Me.CarePlus_Filters.UseVisualStyleBackColor = True
        '
        'Project
        '
        Me.Project.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Project.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Project.FormattingEnabled = True
        Me.Project.Location = New System.Drawing.Point(17, 24)
        Me.Project.Name = "Project"
        Me.Project.Size = New System.Drawing.Size(214, 24)
        Me.Project.TabIndex = 0
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(14, 5)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(115, 16)
        Me.Label8.TabIndex = 354
        Me.Label8.Text = "Compliance Type"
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
        Me.Filter_panel.Location = New System.Drawing.Point(10, 108)
        Me.Filter_panel.Name = "Filter_panel"
        Me.Filter_panel.Size = New System.Drawing.Size(241, 418)
        Me.Filter_panel.TabIndex = 356
        '
        'Btn_filter
        '
        Me.Btn_filter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_filter.Image = CType(resources.GetObject("Btn_filter.Image"), System.Drawing.Image)
        Me.Btn_filter.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_filter.Location = New System.Drawing.Point(7, 369)
        Me.Btn_filter.Name = "Btn_filter"
        Me.Btn_filter.Size = New System.Drawing.Size(110, 43)
        Me.Btn_filter.TabIndex = 7
        Me.Btn_filter.Text = "Date Filter"
        Me.Btn_filter.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_filter.UseVisualStyleBackColor = True
        '
        'btn_Help
        '
        Me.btn_Help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Help.Image = CType(resources.GetObject("btn_Help.Image"), System.Drawing.Image)
        Me.btn_Help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Help.Location = New System.Drawing.Point(383, 530)
        Me.btn_Help.Name = "btn_Help"
        Me.btn_Help.Size = New System.Drawing.Size(110, 43)
        Me.btn_Help.TabIndex = 13
        Me.btn_Help.Text = "&Help"
        Me.btn_Help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Help.UseVisualStyleBackColor = True
        '
        'btn_Process
        '
        Me.btn_Process.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Process.Image = CType(resources.GetObject("btn_Process.Image"), System.Drawing.Image)
        Me.btn_Process.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Process.Location = New System.Drawing.Point(615, 530)
        Me.btn_Process.Name = "btn_Process"
        Me.btn_Process.Size = New System.Drawing.Size(110, 43)
        Me.btn_Process.TabIndex = 11
        Me.btn_Process.Text = "Con&tinue"
        Me.btn_Process.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Process.UseVisualStyleBackColor = True
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Cancel.Image = CType(resources.GetObject("btn_Cancel.Image"), System.Drawing.Image)
        Me.btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Cancel.Location = New System.Drawing.Point(499, 530)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(110, 43)
        Me.btn_Cancel.TabIndex = 12
        Me.btn_Cancel.Text = "&Close"
        Me.btn_Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Cancel.UseVisualStyleBackColor = True
        '
        'Report_tree
        '
        Me.Report_tree.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Report_tree.HideSelection = False
        Me.Report_tree.Location = New System.Drawing.Point(278, 59)
        Me.Report_tree.Name = "Report_tree"
        Me.Report_tree.Size = New System.Drawing.Size(447, 461)
        Me.Report_tree.TabIndex = 10
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Individual_format)
        Me.Panel1.Controls.Add(Me.family_format)
        Me.Panel1.Location = New System.Drawing.Point(467, 19)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(258, 29)
        Me.Panel1.TabIndex = 358
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(5, 6)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(87, 16)
        Me.Label5.TabIndex = 38
        Me.Label5.Text = "Report Mode"
        '
        'Individual_format
        '
        Me.Individual_format.AutoSize = True
        Me.Individual_format.Checked = True
        Me.Individual_format.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Individual_format.Location = New System.Drawing.Point(170, 4)
        Me.Individual_format.Name = "Individual_format"
        Me.Individual_format.Size = New System.Drawing.Size(83, 20)
        Me.Individual_format.TabIndex = 9
        Me.Individual_format.TabStop = True
        Me.Individual_format.Text = "Individual"
        Me.Individual_format.UseVisualStyleBackColor = True
        '
        'family_format
        '
        Me.family_format.AutoSize = True
        Me.family_format.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.family_format.Location = New System.Drawing.Point(98, 4)
        Me.family_format.Name = "family_format"
        Me.family_format.Size = New System.Drawing.Size(66, 20)
        Me.family_format.TabIndex = 8
        Me.family_format.Text = "Family"
        Me.family_format.UseVisualStyleBackColor = True
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'No_Data
        '
        Me.No_Data.AutoSize = True
        Me.No_Data.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.No_Data.Location = New System.Drawing.Point(17, 59)
        Me.No_Data.Name = "No_Data"
        Me.No_Data.Size = New System.Drawing.Size(235, 20)
        Me.No_Data.TabIndex = 359
        Me.No_Data.Text = "Find People with No Child Safe Data"
        Me.No_Data.UseVisualStyleBackColor = True
        '
        'PreFlight_Standard_Report
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(751, 583)
        Me.ControlBox = False
        Me.Controls.Add(Me.No_Data)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Report_tree)
        Me.Controls.Add(Me.Filter_panel)
        Me.Controls.Add(Me.Project)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.btn_Help)
        Me.Controls.Add(Me.btn_Process)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.CarePlus_Filters)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PreFlight_Standard_Report"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "124"
        Me.Text = "Child Safe Standard Report Setup"
        Me.Filter_panel.ResumeLayout(False)
        Me.Filter_panel.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Risk_label As System.Windows.Forms.Label
    Friend WithEvents Review As System.Windows.Forms.ComboBox
    Friend WithEvents Status As System.Windows.Forms.ComboBox
    Friend WithEvents Risk As System.Windows.Forms.ComboBox
    Friend WithEvents Btn_filter As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents incident_status_combo As System.Windows.Forms.ComboBox
    Friend WithEvents Procedure As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CarePlus_Filters As System.Windows.Forms.CheckBox
    Friend WithEvents btn_Help As System.Windows.Forms.Button
    Friend WithEvents btn_Process As System.Windows.Forms.Button
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents Project As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Filter_panel As System.Windows.Forms.Panel
    Friend WithEvents Report_tree As System.Windows.Forms.TreeView
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label5 As Label
    Friend WithEvents Individual_format As RadioButton
    Friend WithEvents family_format As RadioButton
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents No_Data As CheckBox
End Class
