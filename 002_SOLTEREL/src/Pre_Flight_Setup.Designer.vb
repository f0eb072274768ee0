<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Pre_Flight_Setup
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Pre_Flight_Setup))
        Me.Project = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.a_Exclude = New System.Windows.Forms.CheckBox()
        Me.fin_label = New System.Windows.Forms.Label()
        Me.A_Year = New System.Windows.Forms.ComboBox()
        Me.R_Range = New System.Windows.Forms.RadioButton()
        Me.r_Financial = New System.Windows.Forms.RadioButton()
        Me.R_Calender = New System.Windows.Forms.RadioButton()
        Me.Date_Panel = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.a_From = New System.Windows.Forms.ComboBox()
        Me.A_To = New System.Windows.Forms.ComboBox()
        Me.btn_Help = New System.Windows.Forms.Button()
        Me.btn_Process = New System.Windows.Forms.Button()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.Date_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'Project
        '
        Me.Project.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Project.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Project.FormattingEnabled = True
        Me.Project.Location = New System.Drawing.Point(153, 17)
        Me.Project.Name = "Project"
        Me.Project.Size = New System.Drawing.Size(253, 24)
        Me.Project.TabIndex = 55
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(24, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(101, 16)
        Me.Label2.TabIndex = 54
        Me.Label2.Text = "Finance Project"
        '
        'a_Exclude
        '
        Me.a_Exclude.AutoSize = True
        Me.a_Exclude.Checked = True
        Me.a_Exclude.CheckState = System.Windows.Forms.CheckState.Checked
        Me.a_Exclude.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.a_Exclude.Location = New System.Drawing.Point(26, 144)
        Me.a_Exclude.Name = "a_Exclude"
        Me.a_Exclude.Size = New System.Drawing.Size(218, 20)
        Me.a_Exclude.TabIndex = 7
        Me.a_Exclude.Text = "Exclude people with zero values"
        Me.a_Exclude.UseVisualStyleBackColor = True
        '
        'fin_label
        '
        Me.fin_label.BackColor = System.Drawing.SystemColors.Control
        Me.fin_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fin_label.Location = New System.Drawing.Point(243, 60)
        Me.fin_label.Name = "fin_label"
        Me.fin_label.Size = New System.Drawing.Size(172, 20)
        Me.fin_label.TabIndex = 52
        '
        'A_Year
        '
        Me.A_Year.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.A_Year.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.A_Year.FormattingEnabled = True
        Me.A_Year.Location = New System.Drawing.Point(153, 57)
        Me.A_Year.Name = "A_Year"
        Me.A_Year.Size = New System.Drawing.Size(84, 24)
        Me.A_Year.TabIndex = 2
        '
        'R_Range
        '
        Me.R_Range.AutoSize = True
        Me.R_Range.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.R_Range.Location = New System.Drawing.Point(26, 102)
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
        Me.r_Financial.Location = New System.Drawing.Point(26, 76)
        Me.r_Financial.Name = "r_Financial"
        Me.r_Financial.Size = New System.Drawing.Size(112, 20)
        Me.r_Financial.TabIndex = 3
        Me.r_Financial.Text = "Financial Year"
        Me.r_Financial.UseVisualStyleBackColor = True
        '
        'R_Calender
        '
        Me.R_Calender.AutoSize = True
        Me.R_Calender.Checked = True
        Me.R_Calender.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.R_Calender.Location = New System.Drawing.Point(26, 50)
        Me.R_Calender.Name = "R_Calender"
        Me.R_Calender.Size = New System.Drawing.Size(113, 20)
        Me.R_Calender.TabIndex = 1
        Me.R_Calender.TabStop = True
        Me.R_Calender.Text = "Calender Year"
        Me.R_Calender.UseVisualStyleBackColor = True
        '
        'Date_Panel
        '
        Me.Date_Panel.Controls.Add(Me.Label1)
        Me.Date_Panel.Controls.Add(Me.a_From)
        Me.Date_Panel.Controls.Add(Me.A_To)
        Me.Date_Panel.Enabled = False
        Me.Date_Panel.Location = New System.Drawing.Point(147, 94)
        Me.Date_Panel.Name = "Date_Panel"
        Me.Date_Panel.Size = New System.Drawing.Size(268, 32)
        Me.Date_Panel.TabIndex = 51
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
        'btn_Help
        '
        Me.btn_Help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Help.Image = CType(resources.GetObject("btn_Help.Image"), System.Drawing.Image)
        Me.btn_Help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Help.Location = New System.Drawing.Point(64, 180)
        Me.btn_Help.Name = "btn_Help"
        Me.btn_Help.Size = New System.Drawing.Size(110, 43)
        Me.btn_Help.TabIndex = 10
        Me.btn_Help.Text = "&Help"
        Me.btn_Help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Help.UseVisualStyleBackColor = True
        '
        'btn_Process
        '
        Me.btn_Process.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Process.Image = CType(resources.GetObject("btn_Process.Image"), System.Drawing.Image)
        Me.btn_Process.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Process.Location = New System.Drawing.Point(296, 180)
        Me.btn_Process.Name = "btn_Process"
        Me.btn_Process.Size = New System.Drawing.Size(110, 43)
        Me.btn_Process.TabIndex = 8
        Me.btn_Process.Text = "Con&tinue"
        Me.btn_Process.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Process.UseVisualStyleBackColor = True
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Cancel.Image = CType(resources.GetObject("btn_Cancel.Image"), System.Drawing.Image)
        Me.btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Cancel.Location = New System.Drawing.Point(180, 180)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(110, 43)
        Me.btn_Cancel.TabIndex = 9
        Me.btn_Cancel.Text = "C&ancel"
        Me.btn_Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Cancel.UseVisualStyleBackColor = True
        '
        'Pre_Flight_Setup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(427, 232)
        Me.ControlBox = False
        Me.Controls.Add(Me.Project)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.a_Exclude)
        Me.Controls.Add(Me.fin_label)
        Me.Controls.Add(Me.A_Year)
        Me.Controls.Add(Me.R_Range)
        Me.Controls.Add(Me.r_Financial)
        Me.Controls.Add(Me.R_Calender)
        Me.Controls.Add(Me.Date_Panel)
        Me.Controls.Add(Me.btn_Help)
        Me.Controls.Add(Me.btn_Process)
        Me.Controls.Add(Me.btn_Cancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Pre_Flight_Setup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "104"
        Me.Text = "Report Setup"
        Me.Date_Panel.ResumeLayout(False)
        Me.Date_Panel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btn_Help As Button
    Friend WithEvents btn_Process As Button
    Friend WithEvents btn_Cancel As Button
    Friend WithEvents Project As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents a_Exclude As CheckBox
    Friend WithEvents fin_label As Label
    Friend WithEvents A_Year As ComboBox
    Friend WithEvents R_Range As RadioButton
    Friend WithEvents r_Financial As RadioButton
    Friend WithEvents R_Calender As RadioButton
    Friend WithEvents Date_Panel As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents a_From As ComboBox
    Friend WithEvents A_To As ComboBox
End Class
