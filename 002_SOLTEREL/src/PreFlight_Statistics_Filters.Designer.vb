<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PreFlight_Statistics_Filters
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PreFlight_Statistics_Filters))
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
        Me.Project = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Btn_filter = New System.Windows.Forms.Button()
        Me.btn_Help = New System.Windows.Forms.Button()
        Me.btn_Process = New System.Windows.Forms.Button()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.CarePlus_Filters = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 112)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 16)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "Review"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 66)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 16)
        Me.Label3.TabIndex = 19
        Me.Label3.Text = "Current Status"
        '
        'Risk_label
        '
        Me.Risk_label.AutoSize = True
        Me.Risk_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Risk_label.Location = New System.Drawing.Point(6, 20)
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
        Me.Review.Location = New System.Drawing.Point(9, 131)
        Me.Review.Name = "Review"
        Me.Review.Size = New System.Drawing.Size(214, 24)
        Me.Review.TabIndex = 3
        '
        'Status
        '
        Me.Status.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Status.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status.FormattingEnabled = True
        Me.Status.Location = New System.Drawing.Point(9, 85)
        Me.Status.Name = "Status"
        Me.Status.Size = New System.Drawing.Size(214, 24)
        Me.Status.TabIndex = 2
        '
        'Risk
        '
        Me.Risk.BackColor = System.Drawing.SystemColors.Window
        Me.Risk.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Risk.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Risk.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Risk.FormattingEnabled = True
        Me.Risk.Location = New System.Drawing.Point(9, 39)
        Me.Risk.Name = "Risk"
        Me.Risk.Size = New System.Drawing.Size(214, 24)
        Me.Risk.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 158)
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
        Me.incident_status_combo.Location = New System.Drawing.Point(9, 177)
        Me.incident_status_combo.Name = "incident_status_combo"
        Me.incident_status_combo.Size = New System.Drawing.Size(214, 24)
        Me.incident_status_combo.TabIndex = 4
        '
        'Procedure
        '
        Me.Procedure.CheckOnClick = True
        Me.Procedure.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Procedure.FormattingEnabled = True
        Me.Procedure.Location = New System.Drawing.Point(279, 128)
        Me.Procedure.Name = "Procedure"
        Me.Procedure.Size = New System.Drawing.Size(214, 174)
        Me.Procedure.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(276, 109)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(71, 16)
        Me.Label4.TabIndex = 24
        Me.Label4.Text = "Procedure"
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
        'Btn_filter
        '
        Me.Btn_filter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_filter.Image = CType(resources.GetObject("Btn_filter.Image"), System.Drawing.Image)
        Me.Btn_filter.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_filter.Location = New System.Drawing.Point(279, 63)
        Me.Btn_filter.Name = "Btn_filter"
        Me.Btn_filter.Size = New System.Drawing.Size(110, 43)
        Me.Btn_filter.TabIndex = 5
        Me.Btn_filter.Text = "Date Filter"
        Me.Btn_filter.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_filter.UseVisualStyleBackColor = True
        '
        'btn_Help
        '
        Me.btn_Help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Help.Image = CType(resources.GetObject("btn_Help.Image"), System.Drawing.Image)
        Me.btn_Help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Help.Location = New System.Drawing.Point(151, 303)
        Me.btn_Help.Name = "btn_Help"
        Me.btn_Help.Size = New System.Drawing.Size(110, 43)
        Me.btn_Help.TabIndex = 9
        Me.btn_Help.Text = "&Help"
        Me.btn_Help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Help.UseVisualStyleBackColor = True
        '
        'btn_Process
        '
        Me.btn_Process.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Process.Image = CType(resources.GetObject("btn_Process.Image"), System.Drawing.Image)
        Me.btn_Process.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Process.Location = New System.Drawing.Point(383, 303)
        Me.btn_Process.Name = "btn_Process"
        Me.btn_Process.Size = New System.Drawing.Size(110, 43)
        Me.btn_Process.TabIndex = 7
        Me.btn_Process.Text = "Con&tinue"
        Me.btn_Process.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Process.UseVisualStyleBackColor = True
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Cancel.Image = CType(resources.GetObject("btn_Cancel.Image"), System.Drawing.Image)
        Me.btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Cancel.Location = New System.Drawing.Point(267, 303)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(110, 43)
        Me.btn_Cancel.TabIndex = 8
        Me.btn_Cancel.Text = "C&ancel"
        Me.btn_Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Cancel.UseVisualStyleBackColor = True
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'CarePlus_Filters
        '
        Me.CarePlus_Filters.AutoSize = True
        Me.CarePlus_Filters.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CarePlus_Filters.Location = New System.Drawing.Point(17, 63)
        Me.CarePlus_Filters.Name = "CarePlus_Filters"
        Me.CarePlus_Filters.Size = New System.Drawing.Size(167, 20)
        Me.CarePlus_Filters.TabIndex = 355
        Me.CarePlus_Filters.Text = "Enable Child Safe Filters"
        Me.CarePlus_Filters.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.incident_status_combo)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Risk_label)
        Me.Panel1.Controls.Add(Me.Review)
        Me.Panel1.Controls.Add(Me.Risk)
        Me.Panel1.Controls.Add(Me.Status)
        Me.Panel1.Enabled = False
        Me.Panel1.Location = New System.Drawing.Point(8, 89)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(239, 212)
        Me.Panel1.TabIndex = 356
        '
        'PreFlight_Statistics_Filters
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(510, 354)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.CarePlus_Filters)
        Me.Controls.Add(Me.Procedure)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Project)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Btn_filter)
        Me.Controls.Add(Me.btn_Help)
        Me.Controls.Add(Me.btn_Process)
        Me.Controls.Add(Me.btn_Cancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PreFlight_Statistics_Filters"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "124"
        Me.Text = "Child Safe Statistics Report Setup"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Risk_label As Label
    Friend WithEvents Review As ComboBox
    Friend WithEvents Status As ComboBox
    Friend WithEvents Risk As ComboBox
    Friend WithEvents Btn_filter As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents incident_status_combo As ComboBox
    Friend WithEvents Procedure As CheckedListBox
    Friend WithEvents Label4 As Label
    Friend WithEvents btn_Help As Button
    Friend WithEvents btn_Process As Button
    Friend WithEvents btn_Cancel As Button
    Friend WithEvents Project As ComboBox
    Friend WithEvents Label8 As Label
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents CarePlus_Filters As CheckBox
    Friend WithEvents Panel1 As Panel
End Class
