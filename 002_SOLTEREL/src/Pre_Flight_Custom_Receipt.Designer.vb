<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pre_Flight_Custom_Receipt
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Pre_Flight_Custom_Receipt))
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.btn_Process = New System.Windows.Forms.Button()
        Me.btn_load = New System.Windows.Forms.Button()
        Me.R_Calender = New System.Windows.Forms.RadioButton()
        Me.r_Financial = New System.Windows.Forms.RadioButton()
        Me.R_Range = New System.Windows.Forms.RadioButton()
        Me.A_Year = New System.Windows.Forms.ComboBox()
        Me.a_From = New System.Windows.Forms.ComboBox()
        Me.A_To = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.people = New System.Windows.Forms.CheckedListBox()
        Me.Date_Panel = New System.Windows.Forms.Panel()
        Me.fin_label = New System.Windows.Forms.Label()
        Me.btn_Help = New System.Windows.Forms.Button()
        Me.a_Exclude = New System.Windows.Forms.CheckBox()
        Me.Project = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btn_untag = New System.Windows.Forms.Button()
        Me.btn_tag = New System.Windows.Forms.Button()
        Me.Date_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Cancel.Image = CType(resources.GetObject("btn_Cancel.Image"), System.Drawing.Image)
        Me.btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Cancel.Location = New System.Drawing.Point(419, 546)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(110, 43)
        Me.btn_Cancel.TabIndex = 12
        Me.btn_Cancel.Text = "C&ancel"
        Me.btn_Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Cancel.UseVisualStyleBackColor = True
        '
        'btn_Process
        '
        Me.btn_Process.Enabled = False
        Me.btn_Process.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Process.Image = CType(resources.GetObject("btn_Process.Image"), System.Drawing.Image)
        Me.btn_Process.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Process.Location = New System.Drawing.Point(419, 595)
        Me.btn_Process.Name = "btn_Process"
        Me.btn_Process.Size = New System.Drawing.Size(110, 43)
        Me.btn_Process.TabIndex = 11
        Me.btn_Process.Text = "Con&tinue"
        Me.btn_Process.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Process.UseVisualStyleBackColor = True
        '
        'btn_load
        '
        Me.btn_load.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_load.Image = CType(resources.GetObject("btn_load.Image"), System.Drawing.Image)
        Me.btn_load.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_load.Location = New System.Drawing.Point(12, 111)
        Me.btn_load.Name = "btn_load"
        Me.btn_load.Size = New System.Drawing.Size(110, 43)
        Me.btn_load.TabIndex = 7
        Me.btn_load.Text = "&Load"
        Me.btn_load.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_load.UseVisualStyleBackColor = True
        '
        'R_Calender
        '
        Me.R_Calender.AutoSize = True
        Me.R_Calender.Checked = True
        Me.R_Calender.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.R_Calender.Location = New System.Drawing.Point(149, 40)
        Me.R_Calender.Name = "R_Calender"
        Me.R_Calender.Size = New System.Drawing.Size(113, 20)
        Me.R_Calender.TabIndex = 1
        Me.R_Calender.TabStop = True
        Me.R_Calender.Text = "Calender Year"
        Me.R_Calender.UseVisualStyleBackColor = True
        '
        'r_Financial
        '
        Me.r_Financial.AutoSize = True
        Me.r_Financial.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r_Financial.Location = New System.Drawing.Point(149, 66)
        Me.r_Financial.Name = "r_Financial"
        Me.r_Financial.Size = New System.Drawing.Size(112, 20)
        Me.r_Financial.TabIndex = 3
        Me.r_Financial.Text = "Financial Year"
        Me.r_Financial.UseVisualStyleBackColor = True
        '
        'R_Range
        '
        Me.R_Range.AutoSize = True
        Me.R_Range.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.R_Range.Location = New System.Drawing.Point(149, 92)
        Me.R_Range.Name = "R_Range"
        Me.R_Range.Size = New System.Drawing.Size(99, 20)
        Me.R_Range.TabIndex = 4
        Me.R_Range.Text = "Date Range"
        Me.R_Range.UseVisualStyleBackColor = True
        '
        'A_Year
        '
        Me.A_Year.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.A_Year.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.A_Year.FormattingEnabled = True
        Me.A_Year.Location = New System.Drawing.Point(276, 47)
        Me.A_Year.Name = "A_Year"
        Me.A_Year.Size = New System.Drawing.Size(84, 24)
        Me.A_Year.TabIndex = 2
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
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(12, 162)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(532, 3)
        Me.GroupBox1.TabIndex = 36
        Me.GroupBox1.TabStop = False
        '
        'people
        '
        Me.people.CheckOnClick = True
        Me.people.Enabled = False
        Me.people.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.people.FormattingEnabled = True
        Me.people.Location = New System.Drawing.Point(24, 200)
        Me.people.Name = "people"
        Me.people.Size = New System.Drawing.Size(370, 446)
        Me.people.TabIndex = 8
        '
        'Date_Panel
        '
        Me.Date_Panel.Controls.Add(Me.Label1)
        Me.Date_Panel.Controls.Add(Me.a_From)
        Me.Date_Panel.Controls.Add(Me.A_To)
        Me.Date_Panel.Enabled = False
        Me.Date_Panel.Location = New System.Drawing.Point(270, 84)
        Me.Date_Panel.Name = "Date_Panel"
        Me.Date_Panel.Size = New System.Drawing.Size(268, 32)
        Me.Date_Panel.TabIndex = 40
        '
        'fin_label
        '
        Me.fin_label.BackColor = System.Drawing.SystemColors.Control
        Me.fin_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fin_label.Location = New System.Drawing.Point(366, 51)
        Me.fin_label.Name = "fin_label"
        Me.fin_label.Size = New System.Drawing.Size(172, 20)
        Me.fin_label.TabIndex = 41
        '
        'btn_Help
        '
        Me.btn_Help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Help.Image = CType(resources.GetObject("btn_Help.Image"), System.Drawing.Image)
        Me.btn_Help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Help.Location = New System.Drawing.Point(419, 497)
        Me.btn_Help.Name = "btn_Help"
        Me.btn_Help.Size = New System.Drawing.Size(110, 43)
        Me.btn_Help.TabIndex = 13
        Me.btn_Help.Text = "&Help"
        Me.btn_Help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Help.UseVisualStyleBackColor = True
        '
        'a_Exclude
        '
        Me.a_Exclude.AutoSize = True
        Me.a_Exclude.Checked = True
        Me.a_Exclude.CheckState = System.Windows.Forms.CheckState.Checked
        Me.a_Exclude.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.a_Exclude.Location = New System.Drawing.Point(149, 134)
        Me.a_Exclude.Name = "a_Exclude"
        Me.a_Exclude.Size = New System.Drawing.Size(218, 20)
        Me.a_Exclude.TabIndex = 43
        Me.a_Exclude.Text = "Exclude people with zero values"
        Me.a_Exclude.UseVisualStyleBackColor = True
        '
        'Project
        '
        Me.Project.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Project.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Project.FormattingEnabled = True
        Me.Project.Location = New System.Drawing.Point(149, 8)
        Me.Project.Name = "Project"
        Me.Project.Size = New System.Drawing.Size(237, 24)
        Me.Project.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(42, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(101, 16)
        Me.Label2.TabIndex = 44
        Me.Label2.Text = "Finance Project"
        '
        'btn_untag
        '
        Me.btn_untag.Enabled = False
        Me.btn_untag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_untag.Image = CType(resources.GetObject("btn_untag.Image"), System.Drawing.Image)
        Me.btn_untag.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_untag.Location = New System.Drawing.Point(370, 171)
        Me.btn_untag.Name = "btn_untag"
        Me.btn_untag.Size = New System.Drawing.Size(24, 24)
        Me.btn_untag.TabIndex = 46
        Me.btn_untag.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_untag.UseVisualStyleBackColor = True
        '
        'btn_tag
        '
        Me.btn_tag.Enabled = False
        Me.btn_tag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_tag.Image = CType(resources.GetObject("btn_tag.Image"), System.Drawing.Image)
        Me.btn_tag.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_tag.Location = New System.Drawing.Point(346, 171)
        Me.btn_tag.Name = "btn_tag"
        Me.btn_tag.Size = New System.Drawing.Size(24, 24)
        Me.btn_tag.TabIndex = 45
        Me.btn_tag.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_tag.UseVisualStyleBackColor = True
        '
        'Pre_Flight_Custom_Receipt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(553, 655)
        Me.ControlBox = False
        Me.Controls.Add(Me.btn_untag)
        Me.Controls.Add(Me.btn_tag)
        Me.Controls.Add(Me.Project)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.a_Exclude)
        Me.Controls.Add(Me.btn_Help)
        Me.Controls.Add(Me.fin_label)
        Me.Controls.Add(Me.people)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.A_Year)
        Me.Controls.Add(Me.R_Range)
        Me.Controls.Add(Me.r_Financial)
        Me.Controls.Add(Me.R_Calender)
        Me.Controls.Add(Me.btn_load)
        Me.Controls.Add(Me.btn_Process)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.Date_Panel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Pre_Flight_Custom_Receipt"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "104"
        Me.Text = "Custom Receipt Setup"
        Me.Date_Panel.ResumeLayout(False)
        Me.Date_Panel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents btn_Process As System.Windows.Forms.Button
    Friend WithEvents btn_load As System.Windows.Forms.Button
    Friend WithEvents R_Calender As System.Windows.Forms.RadioButton
    Friend WithEvents r_Financial As System.Windows.Forms.RadioButton
    Friend WithEvents R_Range As System.Windows.Forms.RadioButton
    Friend WithEvents A_Year As System.Windows.Forms.ComboBox
    Friend WithEvents a_From As System.Windows.Forms.ComboBox
    Friend WithEvents A_To As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents people As System.Windows.Forms.CheckedListBox
    Friend WithEvents Date_Panel As System.Windows.Forms.Panel
    Friend WithEvents fin_label As System.Windows.Forms.Label
    Friend WithEvents btn_Help As System.Windows.Forms.Button
    Friend WithEvents a_Exclude As System.Windows.Forms.CheckBox
    Friend WithEvents Project As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btn_untag As System.Windows.Forms.Button
    Friend WithEvents btn_tag As System.Windows.Forms.Button
End Class
