<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ChildSafe_Incidents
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ChildSafe_Incidents))
        Me.Incident_received = New System.Windows.Forms.DateTimePicker()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.btn_Delete = New System.Windows.Forms.Button()
        Me.Btn_Cancel = New System.Windows.Forms.Button()
        Me.incident_status_combo = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.incident_conclusion = New System.Windows.Forms.TextBox()
        Me.incident_people = New System.Windows.Forms.TextBox()
        Me.incident_investagated = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.incident_recorded_time = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.label4 = New System.Windows.Forms.Label()
        Me.incident_recorded_by = New System.Windows.Forms.TextBox()
        Me.incident_reported = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.incident_time = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.incident_recorded = New System.Windows.Forms.DateTimePicker()
        Me.SuspendLayout()
        '
        'Incident_received
        '
        Me.Incident_received.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Incident_received.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Incident_received.Location = New System.Drawing.Point(128, 9)
        Me.Incident_received.Name = "Incident_received"
        Me.Incident_received.Size = New System.Drawing.Size(233, 22)
        Me.Incident_received.TabIndex = 0
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(39, 12)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(86, 16)
        Me.Label7.TabIndex = 141
        Me.Label7.Text = "Incident Date"
        '
        'btn_Save
        '
        Me.btn_Save.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Save.Image = CType(resources.GetObject("btn_Save.Image"), System.Drawing.Image)
        Me.btn_Save.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Save.Location = New System.Drawing.Point(517, 444)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(110, 43)
        Me.btn_Save.TabIndex = 9
        Me.btn_Save.Text = "Sa&ve"
        Me.btn_Save.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Save.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.Location = New System.Drawing.Point(169, 444)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(110, 43)
        Me.Button2.TabIndex = 12
        Me.Button2.Text = "&Help"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.UseVisualStyleBackColor = True
        '
        'btn_Delete
        '
        Me.btn_Delete.Enabled = False
        Me.btn_Delete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Delete.Image = CType(resources.GetObject("btn_Delete.Image"), System.Drawing.Image)
        Me.btn_Delete.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Delete.Location = New System.Drawing.Point(401, 444)
        Me.btn_Delete.Name = "btn_Delete"
        Me.btn_Delete.Size = New System.Drawing.Size(110, 43)
        Me.btn_Delete.TabIndex = 10
        Me.btn_Delete.Text = "&Delete"
        Me.btn_Delete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Delete.UseVisualStyleBackColor = True
        '
        'Btn_Cancel
        '
        Me.Btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Cancel.Image = CType(resources.GetObject("Btn_Cancel.Image"), System.Drawing.Image)
        Me.Btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Cancel.Location = New System.Drawing.Point(285, 444)
        Me.Btn_Cancel.Name = "Btn_Cancel"
        Me.Btn_Cancel.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Cancel.TabIndex = 11
        Me.Btn_Cancel.Text = "C&ancel"
        Me.Btn_Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Cancel.UseVisualStyleBackColor = True
        '
        'incident_status_combo
        '
        Me.incident_status_combo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.incident_status_combo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.incident_status_combo.FormattingEnabled = True
        Me.incident_status_combo.Location = New System.Drawing.Point(128, 70)
        Me.incident_status_combo.Name = "incident_status_combo"
        Me.incident_status_combo.Size = New System.Drawing.Size(233, 24)
        Me.incident_status_combo.TabIndex = 4
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(51, 351)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(74, 16)
        Me.Label25.TabIndex = 217
        Me.Label25.Text = "Conclusion"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(19, 252)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(106, 16)
        Me.Label24.TabIndex = 216
        Me.Label24.Text = "People Involved"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(11, 156)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(114, 16)
        Me.Label16.TabIndex = 215
        Me.Label16.Text = "Incident Reported"
        '
        'incident_conclusion
        '
        Me.incident_conclusion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.incident_conclusion.Location = New System.Drawing.Point(128, 348)
        Me.incident_conclusion.MaxLength = 2000
        Me.incident_conclusion.Multiline = True
        Me.incident_conclusion.Name = "incident_conclusion"
        Me.incident_conclusion.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.incident_conclusion.Size = New System.Drawing.Size(499, 90)
        Me.incident_conclusion.TabIndex = 8
        '
        'incident_people
        '
        Me.incident_people.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.incident_people.Location = New System.Drawing.Point(128, 252)
        Me.incident_people.MaxLength = 2000
        Me.incident_people.Multiline = True
        Me.incident_people.Name = "incident_people"
        Me.incident_people.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.incident_people.Size = New System.Drawing.Size(499, 90)
        Me.incident_people.TabIndex = 7
        '
        'incident_investagated
        '
        Me.incident_investagated.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.incident_investagated.Location = New System.Drawing.Point(128, 128)
        Me.incident_investagated.MaxLength = 50
        Me.incident_investagated.Name = "incident_investagated"
        Me.incident_investagated.Size = New System.Drawing.Size(233, 22)
        Me.incident_investagated.TabIndex = 5
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(25, 131)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(100, 16)
        Me.Label23.TabIndex = 211
        Me.Label23.Text = "Investigated By"
        '
        'incident_recorded_time
        '
        Me.incident_recorded_time.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.incident_recorded_time.Location = New System.Drawing.Point(478, 42)
        Me.incident_recorded_time.MaxLength = 10
        Me.incident_recorded_time.Name = "incident_recorded_time"
        Me.incident_recorded_time.Size = New System.Drawing.Size(149, 22)
        Me.incident_recorded_time.TabIndex = 3
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(369, 45)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(103, 16)
        Me.Label22.TabIndex = 209
        Me.Label22.Text = "Recorded Time"
        '
        'label4
        '
        Me.label4.AutoSize = True
        Me.label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label4.Location = New System.Drawing.Point(37, 103)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(88, 16)
        Me.label4.TabIndex = 208
        Me.label4.Text = "Recorded By"
        '
        'incident_recorded_by
        '
        Me.incident_recorded_by.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.incident_recorded_by.Location = New System.Drawing.Point(128, 100)
        Me.incident_recorded_by.MaxLength = 50
        Me.incident_recorded_by.Name = "incident_recorded_by"
        Me.incident_recorded_by.ReadOnly = True
        Me.incident_recorded_by.Size = New System.Drawing.Size(233, 22)
        Me.incident_recorded_by.TabIndex = 207
        '
        'incident_reported
        '
        Me.incident_reported.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.incident_reported.Location = New System.Drawing.Point(128, 156)
        Me.incident_reported.MaxLength = 2000
        Me.incident_reported.Multiline = True
        Me.incident_reported.Name = "incident_reported"
        Me.incident_reported.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.incident_reported.Size = New System.Drawing.Size(499, 90)
        Me.incident_reported.TabIndex = 6
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(24, 45)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(101, 16)
        Me.Label19.TabIndex = 203
        Me.Label19.Text = "Recorded Date"
        '
        'incident_time
        '
        Me.incident_time.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.incident_time.Location = New System.Drawing.Point(478, 8)
        Me.incident_time.MaxLength = 10
        Me.incident_time.Name = "incident_time"
        Me.incident_time.Size = New System.Drawing.Size(149, 22)
        Me.incident_time.TabIndex = 1
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(384, 11)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(88, 16)
        Me.Label20.TabIndex = 201
        Me.Label20.Text = "Incident Time"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(31, 74)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(94, 16)
        Me.Label21.TabIndex = 200
        Me.Label21.Text = "Incident Status"
        '
        'incident_recorded
        '
        Me.incident_recorded.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.incident_recorded.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.incident_recorded.Location = New System.Drawing.Point(128, 42)
        Me.incident_recorded.Name = "incident_recorded"
        Me.incident_recorded.Size = New System.Drawing.Size(233, 22)
        Me.incident_recorded.TabIndex = 2
        '
        'ChildSafe_Incidents
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(648, 498)
        Me.Controls.Add(Me.incident_recorded)
        Me.Controls.Add(Me.incident_status_combo)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.incident_conclusion)
        Me.Controls.Add(Me.incident_people)
        Me.Controls.Add(Me.incident_investagated)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.incident_recorded_time)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.label4)
        Me.Controls.Add(Me.incident_recorded_by)
        Me.Controls.Add(Me.incident_reported)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.incident_time)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Btn_Cancel)
        Me.Controls.Add(Me.btn_Save)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.btn_Delete)
        Me.Controls.Add(Me.Incident_received)
        Me.Controls.Add(Me.Label7)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ChildSafe_Incidents"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "120"
        Me.Text = "Child Safe Incident"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Incident_received As DateTimePicker
    Friend WithEvents Label7 As Label
    Friend WithEvents btn_Delete As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents btn_Save As Button
    Friend WithEvents Btn_Cancel As Button
    Friend WithEvents incident_status_combo As ComboBox
    Friend WithEvents Label25 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents incident_conclusion As TextBox
    Friend WithEvents incident_people As TextBox
    Friend WithEvents incident_investagated As TextBox
    Friend WithEvents Label23 As Label
    Friend WithEvents incident_recorded_time As TextBox
    Friend WithEvents Label22 As Label
    Friend WithEvents label4 As Label
    Friend WithEvents incident_recorded_by As TextBox
    Friend WithEvents incident_reported As TextBox
    Friend WithEvents Label19 As Label
    Friend WithEvents incident_time As TextBox
    Friend WithEvents Label20 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents incident_recorded As DateTimePicker
End Class
