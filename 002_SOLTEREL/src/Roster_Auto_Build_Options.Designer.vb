<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Roster_Auto_Build_Options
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Roster_Auto_Build_Options))
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.btn_Help = New System.Windows.Forms.Button()
        Me.rule_do = New System.Windows.Forms.CheckBox()
        Me.rule_dont = New System.Windows.Forms.CheckBox()
        Me.duty_frequency = New System.Windows.Forms.CheckBox()
        Me.auto_analsysis = New System.Windows.Forms.CheckBox()
        Me.ass_pos = New System.Windows.Forms.CheckBox()
        Me.enable_team_max_in = New System.Windows.Forms.CheckBox()
        Me.enable_team_prority = New System.Windows.Forms.CheckBox()
        Me.enable_max_in = New System.Windows.Forms.CheckBox()
        Me.enable_prority = New System.Windows.Forms.CheckBox()
        Me.ass_not = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Find2 = New System.Windows.Forms.RadioButton()
        Me.Find1 = New System.Windows.Forms.RadioButton()
        Me.Find3 = New System.Windows.Forms.RadioButton()
        Me.Find4 = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.view_back = New System.Windows.Forms.ComboBox()
        Me.people_priority = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(554, 309)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 0
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'btn_Help
        '
        Me.btn_Help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Help.Image = CType(resources.GetObject("btn_Help.Image"), System.Drawing.Image)
        Me.btn_Help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Help.Location = New System.Drawing.Point(438, 309)
        Me.btn_Help.Name = "btn_Help"
        Me.btn_Help.Size = New System.Drawing.Size(110, 43)
        Me.btn_Help.TabIndex = 1
        Me.btn_Help.Text = "&Help"
        Me.btn_Help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Help.UseVisualStyleBackColor = True
        '
        'rule_do
        '
        Me.rule_do.AutoSize = True
        Me.rule_do.Checked = True
        Me.rule_do.CheckState = System.Windows.Forms.CheckState.Checked
        Me.rule_do.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rule_do.Location = New System.Drawing.Point(36, 38)
        Me.rule_do.Name = "rule_do"
        Me.rule_do.Size = New System.Drawing.Size(232, 20)
        Me.rule_do.TabIndex = 2
        Me.rule_do.Text = "Enable Roster Rule Assign to Duty"
        Me.rule_do.UseVisualStyleBackColor = True
        '
        'rule_dont
        '
        Me.rule_dont.AutoSize = True
        Me.rule_dont.Checked = True
        Me.rule_dont.CheckState = System.Windows.Forms.CheckState.Checked
        Me.rule_dont.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rule_dont.Location = New System.Drawing.Point(36, 64)
        Me.rule_dont.Name = "rule_dont"
        Me.rule_dont.Size = New System.Drawing.Size(263, 20)
        Me.rule_dont.TabIndex = 3
        Me.rule_dont.Text = "Enable Roster Rule Dont Assign to Duty"
        Me.rule_dont.UseVisualStyleBackColor = True
        '
        'duty_frequency
        '
        Me.duty_frequency.AutoSize = True
        Me.duty_frequency.Checked = True
        Me.duty_frequency.CheckState = System.Windows.Forms.CheckState.Checked
        Me.duty_frequency.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.duty_frequency.Location = New System.Drawing.Point(36, 90)
        Me.duty_frequency.Name = "duty_frequency"
        Me.duty_frequency.Size = New System.Drawing.Size(246, 20)
        Me.duty_frequency.TabIndex = 4
        Me.duty_frequency.Text = "Enable Duty Setup Auto Build Pattern"
        Me.duty_frequency.UseVisualStyleBackColor = True
        '
        'auto_analsysis
        '
        Me.auto_analsysis.AutoSize = True
        Me.auto_analsysis.Checked = True
        Me.auto_analsysis.CheckState = System.Windows.Forms.CheckState.Checked
        Me.auto_analsysis.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.auto_analsysis.Location = New System.Drawing.Point(36, 116)
        Me.auto_analsysis.Name = "auto_analsysis"
        Me.auto_analsysis.Size = New System.Drawing.Size(127, 20)
        Me.auto_analsysis.TabIndex = 5
        Me.auto_analsysis.Text = "Enable Absence"
        Me.auto_analsysis.UseVisualStyleBackColor = True
        '
        'ass_pos
        '
        Me.ass_pos.AutoSize = True
        Me.ass_pos.Checked = True
        Me.ass_pos.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ass_pos.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ass_pos.Location = New System.Drawing.Point(36, 142)
        Me.ass_pos.Name = "ass_pos"
        Me.ass_pos.Size = New System.Drawing.Size(228, 20)
        Me.ass_pos.TabIndex = 6
        Me.ass_pos.Text = "Enable Associate where Possible"
        Me.ass_pos.UseVisualStyleBackColor = True
        '
        'enable_team_max_in
        '
        Me.enable_team_max_in.AutoSize = True
        Me.enable_team_max_in.Checked = True
        Me.enable_team_max_in.CheckState = System.Windows.Forms.CheckState.Checked
        Me.enable_team_max_in.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.enable_team_max_in.Location = New System.Drawing.Point(36, 272)
        Me.enable_team_max_in.Name = "enable_team_max_in"
        Me.enable_team_max_in.Size = New System.Drawing.Size(185, 20)
        Me.enable_team_max_in.TabIndex = 11
        Me.enable_team_max_in.Text = "Enable Team Max Amount"
        Me.enable_team_max_in.UseVisualStyleBackColor = True
        '
        'enable_team_prority
        '
        Me.enable_team_prority.AutoSize = True
        Me.enable_team_prority.Checked = True
        Me.enable_team_prority.CheckState = System.Windows.Forms.CheckState.Checked
        Me.enable_team_prority.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.enable_team_prority.Location = New System.Drawing.Point(36, 246)
        Me.enable_team_prority.Name = "enable_team_prority"
        Me.enable_team_prority.Size = New System.Drawing.Size(176, 20)
        Me.enable_team_prority.TabIndex = 10
        Me.enable_team_prority.Text = "Enable Team Frequency"
        Me.enable_team_prority.UseVisualStyleBackColor = True
        '
        'enable_max_in
        '
        Me.enable_max_in.AutoSize = True
        Me.enable_max_in.Checked = True
        Me.enable_max_in.CheckState = System.Windows.Forms.CheckState.Checked
        Me.enable_max_in.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.enable_max_in.Location = New System.Drawing.Point(36, 220)
        Me.enable_max_in.Name = "enable_max_in"
        Me.enable_max_in.Size = New System.Drawing.Size(206, 20)
        Me.enable_max_in.TabIndex = 9
        Me.enable_max_in.Text = "Enable Individual Max Amount"
        Me.enable_max_in.UseVisualStyleBackColor = True
        '
        'enable_prority
        '
        Me.enable_prority.AutoSize = True
        Me.enable_prority.Checked = True
        Me.enable_prority.CheckState = System.Windows.Forms.CheckState.Checked
        Me.enable_prority.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.enable_prority.Location = New System.Drawing.Point(36, 194)
        Me.enable_prority.Name = "enable_prority"
        Me.enable_prority.Size = New System.Drawing.Size(197, 20)
        Me.enable_prority.TabIndex = 8
        Me.enable_prority.Text = "Enable Individual Frequency"
        Me.enable_prority.UseVisualStyleBackColor = True
        '
        'ass_not
        '
        Me.ass_not.AutoSize = True
        Me.ass_not.Checked = True
        Me.ass_not.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ass_not.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ass_not.Location = New System.Drawing.Point(36, 168)
        Me.ass_not.Name = "ass_not"
        Me.ass_not.Size = New System.Drawing.Size(173, 20)
        Me.ass_not.TabIndex = 7
        Me.ass_not.Text = "Enable Never Associate"
        Me.ass_not.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(12, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(153, 18)
        Me.Label3.TabIndex = 188
        Me.Label3.Text = "Properties"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(370, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(225, 18)
        Me.Label1.TabIndex = 189
        Me.Label1.Text = "Finding Duty Members"
        '
        'Find2
        '
        Me.Find2.AutoSize = True
        Me.Find2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Find2.Location = New System.Drawing.Point(397, 64)
        Me.Find2.Name = "Find2"
        Me.Find2.Size = New System.Drawing.Size(164, 20)
        Me.Find2.TabIndex = 13
        Me.Find2.Text = "Find Alphabetically A-Z"
        Me.Find2.UseVisualStyleBackColor = True
        '
        'Find1
        '
        Me.Find1.AutoSize = True
        Me.Find1.Checked = True
        Me.Find1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Find1.Location = New System.Drawing.Point(397, 37)
        Me.Find1.Name = "Find1"
        Me.Find1.Size = New System.Drawing.Size(176, 20)
        Me.Find1.TabIndex = 12
        Me.Find1.TabStop = True
        Me.Find1.Text = "Find by Preference Order"
        Me.Find1.UseVisualStyleBackColor = True
        '
        'Find3
        '
        Me.Find3.AutoSize = True
        Me.Find3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Find3.Location = New System.Drawing.Point(397, 90)
        Me.Find3.Name = "Find3"
        Me.Find3.Size = New System.Drawing.Size(164, 20)
        Me.Find3.TabIndex = 14
        Me.Find3.Text = "Find Alphabetically Z-A"
        Me.Find3.UseVisualStyleBackColor = True
        '
        'Find4
        '
        Me.Find4.AutoSize = True
        Me.Find4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Find4.Location = New System.Drawing.Point(397, 116)
        Me.Find4.Name = "Find4"
        Me.Find4.Size = New System.Drawing.Size(117, 20)
        Me.Find4.TabIndex = 15
        Me.Find4.Text = "Find Randomly"
        Me.Find4.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(370, 171)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(225, 18)
        Me.Label2.TabIndex = 349
        Me.Label2.Text = "Consider Previous Records"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(394, 198)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(141, 45)
        Me.Label4.TabIndex = 350
        Me.Label4.Text = "Records to look back before build start date"
        '
        'view_back
        '
        Me.view_back.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.view_back.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.view_back.FormattingEnabled = True
        Me.view_back.Location = New System.Drawing.Point(554, 198)
        Me.view_back.Name = "view_back"
        Me.view_back.Size = New System.Drawing.Size(97, 24)
        Me.view_back.TabIndex = 16
        '
        'people_priority
        '
        Me.people_priority.AutoSize = True
        Me.people_priority.Checked = True
        Me.people_priority.CheckState = System.Windows.Forms.CheckState.Checked
        Me.people_priority.Enabled = False
        Me.people_priority.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.people_priority.Location = New System.Drawing.Point(397, 246)
        Me.people_priority.Name = "people_priority"
        Me.people_priority.Size = New System.Drawing.Size(267, 20)
        Me.people_priority.TabIndex = 17
        Me.people_priority.Text = "Priority to People not in look back period"
        Me.people_priority.UseVisualStyleBackColor = True
        '
        'Roster_Auto_Build_Options
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(681, 364)
        Me.ControlBox = False
        Me.Controls.Add(Me.people_priority)
        Me.Controls.Add(Me.view_back)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Find4)
        Me.Controls.Add(Me.Find3)
        Me.Controls.Add(Me.Find2)
        Me.Controls.Add(Me.Find1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.enable_team_max_in)
        Me.Controls.Add(Me.enable_team_prority)
        Me.Controls.Add(Me.enable_max_in)
        Me.Controls.Add(Me.enable_prority)
        Me.Controls.Add(Me.ass_not)
        Me.Controls.Add(Me.ass_pos)
        Me.Controls.Add(Me.auto_analsysis)
        Me.Controls.Add(Me.duty_frequency)
        Me.Controls.Add(Me.rule_dont)
        Me.Controls.Add(Me.rule_do)
        Me.Controls.Add(Me.Btn_Close)
        Me.Controls.Add(Me.btn_Help)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Roster_Auto_Build_Options"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "171"
        Me.Text = "Auto Build Options"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
    Friend WithEvents btn_Help As System.Windows.Forms.Button
    Friend WithEvents rule_do As System.Windows.Forms.CheckBox
    Friend WithEvents rule_dont As System.Windows.Forms.CheckBox
    Friend WithEvents duty_frequency As System.Windows.Forms.CheckBox
    Friend WithEvents auto_analsysis As System.Windows.Forms.CheckBox
    Friend WithEvents ass_pos As System.Windows.Forms.CheckBox
    Friend WithEvents enable_team_max_in As System.Windows.Forms.CheckBox
    Friend WithEvents enable_team_prority As System.Windows.Forms.CheckBox
    Friend WithEvents enable_max_in As System.Windows.Forms.CheckBox
    Friend WithEvents enable_prority As System.Windows.Forms.CheckBox
    Friend WithEvents ass_not As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Find2 As System.Windows.Forms.RadioButton
    Friend WithEvents Find1 As System.Windows.Forms.RadioButton
    Friend WithEvents Find3 As System.Windows.Forms.RadioButton
    Friend WithEvents Find4 As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents view_back As System.Windows.Forms.ComboBox
    Friend WithEvents people_priority As System.Windows.Forms.CheckBox
End Class
