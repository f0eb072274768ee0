<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pre_Flight_Record_Last_Attendance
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Pre_Flight_Record_Last_Attendance))
        Me.Project = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.a_From = New System.Windows.Forms.ComboBox()
        Me.fin_label = New System.Windows.Forms.Label()
        Me.btn_Process = New System.Windows.Forms.Button()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.Last_Attendance = New System.Windows.Forms.CheckBox()
        Me.House_separate = New System.Windows.Forms.CheckBox()
        Me.individual_Separator = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'Project
        '
        Me.Project.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Project.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Project.FormattingEnabled = True
        Me.Project.Location = New System.Drawing.Point(109, 17)
        Me.Project.Name = "Project"
        Me.Project.Size = New System.Drawing.Size(278, 24)
        Me.Project.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(5, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(98, 16)
        Me.Label2.TabIndex = 70
        Me.Label2.Text = "Roll Project"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(8, 61)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(95, 16)
        Me.Label8.TabIndex = 331
        Me.Label8.Text = "Search Date"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'a_From
        '
        Me.a_From.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.a_From.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.a_From.FormattingEnabled = True
        Me.a_From.Location = New System.Drawing.Point(109, 57)
        Me.a_From.Name = "a_From"
        Me.a_From.Size = New System.Drawing.Size(110, 24)
        Me.a_From.TabIndex = 1
        '
        'fin_label
        '
        Me.fin_label.BackColor = System.Drawing.SystemColors.Control
        Me.fin_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fin_label.Location = New System.Drawing.Point(199, 61)
        Me.fin_label.Name = "fin_label"
        Me.fin_label.Size = New System.Drawing.Size(172, 20)
        Me.fin_label.TabIndex = 330
        '
        'btn_Process
        '
        Me.btn_Process.Enabled = False
        Me.btn_Process.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Process.Image = CType(resources.GetObject("btn_Process.Image"), System.Drawing.Image)
        Me.btn_Process.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Process.Location = New System.Drawing.Point(277, 174)
        Me.btn_Process.Name = "btn_Process"
        Me.btn_Process.Size = New System.Drawing.Size(110, 43)
        Me.btn_Process.TabIndex = 5
        Me.btn_Process.Text = "Con&tinue"
        Me.btn_Process.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Process.UseVisualStyleBackColor = True
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Cancel.Image = CType(resources.GetObject("btn_Cancel.Image"), System.Drawing.Image)
        Me.btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Cancel.Location = New System.Drawing.Point(161, 174)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(110, 43)
        Me.btn_Cancel.TabIndex = 6
        Me.btn_Cancel.Text = "C&ancel"
        Me.btn_Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Cancel.UseVisualStyleBackColor = True
        '
        'Last_Attendance
        '
        Me.Last_Attendance.AutoSize = True
        Me.Last_Attendance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Last_Attendance.Location = New System.Drawing.Point(109, 93)
        Me.Last_Attendance.Name = "Last_Attendance"
        Me.Last_Attendance.Size = New System.Drawing.Size(278, 20)
        Me.Last_Attendance.TabIndex = 2
        Me.Last_Attendance.Text = "Only show people absence at search date"
        Me.Last_Attendance.UseVisualStyleBackColor = True
        '
        'House_separate
        '
        Me.House_separate.AutoSize = True
        Me.House_separate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.House_separate.Location = New System.Drawing.Point(109, 119)
        Me.House_separate.Name = "House_separate"
        Me.House_separate.Size = New System.Drawing.Size(190, 20)
        Me.House_separate.TabIndex = 3
        Me.House_separate.Text = "Separate Families by a line"
        Me.House_separate.UseVisualStyleBackColor = True
        '
        'individual_Separator
        '
        Me.individual_Separator.AutoSize = True
        Me.individual_Separator.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.individual_Separator.Location = New System.Drawing.Point(109, 145)
        Me.individual_Separator.Name = "individual_Separator"
        Me.individual_Separator.Size = New System.Drawing.Size(203, 20)
        Me.individual_Separator.TabIndex = 4
        Me.individual_Separator.Text = "Separate Individuals by a line"
        Me.individual_Separator.UseVisualStyleBackColor = True
        '
        'Pre_Flight_Record_Last_Attendance
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(400, 225)
        Me.ControlBox = False
        Me.Controls.Add(Me.individual_Separator)
        Me.Controls.Add(Me.House_separate)
        Me.Controls.Add(Me.Last_Attendance)
        Me.Controls.Add(Me.btn_Process)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.a_From)
        Me.Controls.Add(Me.fin_label)
        Me.Controls.Add(Me.Project)
        Me.Controls.Add(Me.Label2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Pre_Flight_Record_Last_Attendance"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Report Setup"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Project As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents a_From As System.Windows.Forms.ComboBox
    Friend WithEvents fin_label As System.Windows.Forms.Label
    Friend WithEvents btn_Process As System.Windows.Forms.Button
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents Last_Attendance As System.Windows.Forms.CheckBox
    Friend WithEvents House_separate As System.Windows.Forms.CheckBox
    Friend WithEvents individual_Separator As System.Windows.Forms.CheckBox
End Class
