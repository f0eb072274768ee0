<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pre_Flight_Event_Duty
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Pre_Flight_Event_Duty))
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Project = New System.Windows.Forms.CheckedListBox()
        Me.btn_Process = New System.Windows.Forms.Button()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.Duty = New System.Windows.Forms.CheckedListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Team_check = New System.Windows.Forms.CheckBox()
        Me.Include_Event = New System.Windows.Forms.CheckBox()
        Me.btn_untag = New System.Windows.Forms.Button()
        Me.Btn_Tag = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 10)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(42, 16)
        Me.Label3.TabIndex = 408
        Me.Label3.Text = "Event"
        '
        'Project
        '
        Me.Project.CheckOnClick = True
        Me.Project.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Project.FormattingEnabled = True
        Me.Project.Location = New System.Drawing.Point(11, 29)
        Me.Project.Name = "Project"
        Me.Project.Size = New System.Drawing.Size(192, 293)
        Me.Project.TabIndex = 0
        '
        'btn_Process
        '
        Me.btn_Process.Enabled = False
        Me.btn_Process.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Process.Image = CType(resources.GetObject("btn_Process.Image"), System.Drawing.Image)
        Me.btn_Process.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Process.Location = New System.Drawing.Point(593, 279)
        Me.btn_Process.Name = "btn_Process"
        Me.btn_Process.Size = New System.Drawing.Size(110, 43)
        Me.btn_Process.TabIndex = 2
        Me.btn_Process.Text = "Con&tinue"
        Me.btn_Process.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Process.UseVisualStyleBackColor = True
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Cancel.Image = CType(resources.GetObject("btn_Cancel.Image"), System.Drawing.Image)
        Me.btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Cancel.Location = New System.Drawing.Point(593, 228)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(110, 43)
        Me.btn_Cancel.TabIndex = 3
        Me.btn_Cancel.Text = "C&ancel"
        Me.btn_Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Cancel.UseVisualStyleBackColor = True
        '
        'Duty
        '
        Me.Duty.CheckOnClick = True
        Me.Duty.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Duty.FormattingEnabled = True
        Me.Duty.Location = New System.Drawing.Point(209, 29)
        Me.Duty.Name = "Duty"
        Me.Duty.Size = New System.Drawing.Size(378, 293)
        Me.Duty.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(206, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 16)
        Me.Label1.TabIndex = 410
        Me.Label1.Text = "Duty"
        '
        'Team_check
        '
        Me.Team_check.AutoSize = True
        Me.Team_check.Checked = True
        Me.Team_check.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Team_check.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Team_check.Location = New System.Drawing.Point(12, 328)
        Me.Team_check.Name = "Team_check"
        Me.Team_check.Size = New System.Drawing.Size(376, 20)
        Me.Team_check.TabIndex = 411
        Me.Team_check.Text = "Include Frequency && Max Amount in Auto build if data exists"
        Me.Team_check.UseVisualStyleBackColor = True
        '
        'Include_Event
        '
        Me.Include_Event.AutoSize = True
        Me.Include_Event.Checked = True
        Me.Include_Event.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Include_Event.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Include_Event.Location = New System.Drawing.Point(265, 8)
        Me.Include_Event.Name = "Include_Event"
        Me.Include_Event.Size = New System.Drawing.Size(262, 20)
        Me.Include_Event.TabIndex = 4
        Me.Include_Event.Text = "Include Event Title with Duty Description"
        Me.Include_Event.UseVisualStyleBackColor = True
        '
        'btn_untag
        '
        Me.btn_untag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_untag.Image = CType(resources.GetObject("btn_untag.Image"), System.Drawing.Image)
        Me.btn_untag.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_untag.Location = New System.Drawing.Point(563, 4)
        Me.btn_untag.Name = "btn_untag"
        Me.btn_untag.Size = New System.Drawing.Size(24, 24)
        Me.btn_untag.TabIndex = 6
        Me.btn_untag.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_untag.UseVisualStyleBackColor = True
        '
        'Btn_Tag
        '
        Me.Btn_Tag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Tag.Image = CType(resources.GetObject("Btn_Tag.Image"), System.Drawing.Image)
        Me.Btn_Tag.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Tag.Location = New System.Drawing.Point(540, 4)
        Me.Btn_Tag.Name = "Btn_Tag"
        Me.Btn_Tag.Size = New System.Drawing.Size(24, 24)
        Me.Btn_Tag.TabIndex = 5
        Me.Btn_Tag.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Tag.UseVisualStyleBackColor = True
        '
        'Pre_Flight_Event_Duty
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(713, 330)
        Me.ControlBox = False
        Me.Controls.Add(Me.btn_untag)
        Me.Controls.Add(Me.Btn_Tag)
        Me.Controls.Add(Me.Include_Event)
        Me.Controls.Add(Me.Team_check)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Duty)
        Me.Controls.Add(Me.btn_Process)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Project)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Pre_Flight_Event_Duty"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Report Setup"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Project As System.Windows.Forms.CheckedListBox
    Friend WithEvents btn_Process As System.Windows.Forms.Button
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents Duty As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Team_check As System.Windows.Forms.CheckBox
    Friend WithEvents Include_Event As System.Windows.Forms.CheckBox
    Friend WithEvents btn_untag As System.Windows.Forms.Button
    Friend WithEvents Btn_Tag As System.Windows.Forms.Button
End Class
