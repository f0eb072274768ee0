<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pre_Flight_Attendance_Percentage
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Pre_Flight_Attendance_Percentage))
        Me.btn_Help = New System.Windows.Forms.Button()
        Me.btn_Process = New System.Windows.Forms.Button()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.Project = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.fin_label = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.a_From = New System.Windows.Forms.ComboBox()
        Me.A_To = New System.Windows.Forms.ComboBox()
        Me.attendance = New System.Windows.Forms.CheckedListBox()
        Me.Match_any = New System.Windows.Forms.RadioButton()
        Me.Match_all = New System.Windows.Forms.RadioButton()
        Me.Ignore_Family = New System.Windows.Forms.CheckedListBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Report_tree = New System.Windows.Forms.TreeView()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Match_Any_Any = New System.Windows.Forms.RadioButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Individual_format = New System.Windows.Forms.RadioButton()
        Me.family_format = New System.Windows.Forms.RadioButton()
        Me.Percentage_panel = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Include_percentage = New System.Windows.Forms.CheckBox()
        Me.p_from = New System.Windows.Forms.TextBox()
        Me.p_to = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btn_untag = New System.Windows.Forms.Button()
        Me.Btn_Tag = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.Percentage_panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'btn_Help
        '
        Me.btn_Help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Help.Image = CType(resources.GetObject("btn_Help.Image"), System.Drawing.Image)
        Me.btn_Help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Help.Location = New System.Drawing.Point(608, 478)
        Me.btn_Help.Name = "btn_Help"
        Me.btn_Help.Size = New System.Drawing.Size(110, 43)
        Me.btn_Help.TabIndex = 13
        Me.btn_Help.Text = "&Help"
        Me.btn_Help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Help.UseVisualStyleBackColor = True
        '
        'btn_Process
        '
        Me.btn_Process.Enabled = False
        Me.btn_Process.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Process.Image = CType(resources.GetObject("btn_Process.Image"), System.Drawing.Image)
        Me.btn_Process.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Process.Location = New System.Drawing.Point(840, 478)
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
        Me.btn_Cancel.Location = New System.Drawing.Point(724, 478)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(110, 43)
        Me.btn_Cancel.TabIndex = 12
        Me.btn_Cancel.Text = "&Close"
        Me.btn_Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Cancel.UseVisualStyleBackColor = True
        '
        'Project
        '
        Me.Project.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Project.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Project.FormattingEnabled = True
        Me.Project.Location = New System.Drawing.Point(152, 10)
        Me.Project.Name = "Project"
        Me.Project.Size = New System.Drawing.Size(253, 24)
        Me.Project.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(69, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 16)
        Me.Label2.TabIndex = 68
        Me.Label2.Text = "Roll Project"
        '
        'fin_label
        '
        Me.fin_label.BackColor = System.Drawing.SystemColors.Control
        Me.fin_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fin_label.Location = New System.Drawing.Point(243, 67)
        Me.fin_label.Name = "fin_label"
        Me.fin_label.Size = New System.Drawing.Size(172, 20)
        Me.fin_label.TabIndex = 75
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(267, 67)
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
        Me.a_From.Location = New System.Drawing.Point(152, 63)
        Me.a_From.Name = "a_From"
        Me.a_From.Size = New System.Drawing.Size(110, 24)
        Me.a_From.TabIndex = 1
        '
        'A_To
        '
        Me.A_To.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.A_To.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.A_To.FormattingEnabled = True
        Me.A_To.Location = New System.Drawing.Point(296, 63)
        Me.A_To.Name = "A_To"
        Me.A_To.Size = New System.Drawing.Size(110, 24)
        Me.A_To.TabIndex = 2
        '
        'attendance
        '
        Me.attendance.CheckOnClick = True
        Me.attendance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.attendance.FormattingEnabled = True
        Me.attendance.Location = New System.Drawing.Point(14, 136)
        Me.attendance.Name = "attendance"
        Me.attendance.Size = New System.Drawing.Size(256, 191)
        Me.attendance.TabIndex = 3
        '
        'Match_any
        '
        Me.Match_any.AutoSize = True
        Me.Match_any.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Match_any.Location = New System.Drawing.Point(72, 416)
        Me.Match_any.Name = "Match_any"
        Me.Match_any.Size = New System.Drawing.Size(369, 20)
        Me.Match_any.TabIndex = 1
        Me.Match_any.Text = "Match ALL dates with ANY selected attendance / absence"
        Me.Match_any.UseVisualStyleBackColor = True
        '
        'Match_all
        '
        Me.Match_all.AutoSize = True
        Me.Match_all.Checked = True
        Me.Match_all.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Match_all.Location = New System.Drawing.Point(72, 390)
        Me.Match_all.Name = "Match_all"
        Me.Match_all.Size = New System.Drawing.Size(364, 20)
        Me.Match_all.TabIndex = 0
        Me.Match_all.TabStop = True
        Me.Match_all.Text = "Match ALL dates with ALL selected attendance / absence"
        Me.Match_all.UseVisualStyleBackColor = True
        '
        'Ignore_Family
        '
        Me.Ignore_Family.CheckOnClick = True
        Me.Ignore_Family.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ignore_Family.FormattingEnabled = True
        Me.Ignore_Family.Location = New System.Drawing.Point(278, 208)
        Me.Ignore_Family.Name = "Ignore_Family"
        Me.Ignore_Family.Size = New System.Drawing.Size(215, 123)
        Me.Ignore_Family.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(11, 113)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(218, 17)
        Me.Label5.TabIndex = 318
        Me.Label5.Text = "Attendance or Absence to search for"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(275, 151)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(218, 50)
        Me.Label6.TabIndex = 319
        Me.Label6.Text = "Ignore family if any family member attended any of the below selected events durin" &
    "g the analysis period"
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(11, 44)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(479, 2)
        Me.GroupBox1.TabIndex = 320
        Me.GroupBox1.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Location = New System.Drawing.Point(11, 100)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(479, 3)
        Me.GroupBox2.TabIndex = 321
        Me.GroupBox2.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Location = New System.Drawing.Point(11, 348)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(479, 3)
        Me.GroupBox3.TabIndex = 322
        Me.GroupBox3.TabStop = False
        '
        'Report_tree
        '
        Me.Report_tree.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Report_tree.HideSelection = False
        Me.Report_tree.Location = New System.Drawing.Point(503, 45)
        Me.Report_tree.Name = "Report_tree"
        Me.Report_tree.Size = New System.Drawing.Size(447, 418)
        Me.Report_tree.TabIndex = 10
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(67, 66)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(80, 16)
        Me.Label8.TabIndex = 326
        Me.Label8.Text = "Search from"
        '
        'Match_Any_Any
        '
        Me.Match_Any_Any.AutoSize = True
        Me.Match_Any_Any.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Match_Any_Any.Location = New System.Drawing.Point(72, 442)
        Me.Match_Any_Any.Name = "Match_Any_Any"
        Me.Match_Any_Any.Size = New System.Drawing.Size(374, 20)
        Me.Match_Any_Any.TabIndex = 327
        Me.Match_Any_Any.Text = "Match ANY dates with ANY selected attendance / absence"
        Me.Match_Any_Any.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Individual_format)
        Me.Panel1.Controls.Add(Me.family_format)
        Me.Panel1.Location = New System.Drawing.Point(701, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(258, 29)
        Me.Panel1.TabIndex = 328
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(5, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(87, 16)
        Me.Label3.TabIndex = 38
        Me.Label3.Text = "Report Mode"
        '
        'Individual_format
        '
        Me.Individual_format.AutoSize = True
        Me.Individual_format.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Individual_format.Location = New System.Drawing.Point(170, 4)
        Me.Individual_format.Name = "Individual_format"
        Me.Individual_format.Size = New System.Drawing.Size(83, 20)
        Me.Individual_format.TabIndex = 9
        Me.Individual_format.Text = "Individual"
        Me.Individual_format.UseVisualStyleBackColor = True
        '
        'family_format
        '
        Me.family_format.AutoSize = True
        Me.family_format.Checked = True
        Me.family_format.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.family_format.Location = New System.Drawing.Point(98, 4)
        Me.family_format.Name = "family_format"
        Me.family_format.Size = New System.Drawing.Size(66, 20)
        Me.family_format.TabIndex = 8
        Me.family_format.TabStop = True
        Me.family_format.Text = "Family"
        Me.family_format.UseVisualStyleBackColor = True
        '
        'Percentage_panel
        '
        Me.Percentage_panel.Controls.Add(Me.Label7)
        Me.Percentage_panel.Controls.Add(Me.Include_percentage)
        Me.Percentage_panel.Controls.Add(Me.p_from)
        Me.Percentage_panel.Controls.Add(Me.p_to)
        Me.Percentage_panel.Controls.Add(Me.Label4)
        Me.Percentage_panel.Location = New System.Drawing.Point(24, 364)
        Me.Percentage_panel.Name = "Percentage_panel"
        Me.Percentage_panel.Size = New System.Drawing.Size(450, 106)
        Me.Percentage_panel.TabIndex = 329
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(206, 38)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(25, 16)
        Me.Label7.TabIndex = 324
        Me.Label7.Text = "To"
        '
        'Include_percentage
        '
        Me.Include_percentage.AutoSize = True
        Me.Include_percentage.Checked = True
        Me.Include_percentage.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Include_percentage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Include_percentage.Location = New System.Drawing.Point(96, 72)
        Me.Include_percentage.Name = "Include_percentage"
        Me.Include_percentage.Size = New System.Drawing.Size(240, 20)
        Me.Include_percentage.TabIndex = 7
        Me.Include_percentage.Text = "Include percentage with given name"
        Me.Include_percentage.UseVisualStyleBackColor = True
        '
        'p_from
        '
        Me.p_from.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.p_from.Location = New System.Drawing.Point(156, 35)
        Me.p_from.MaxLength = 3
        Me.p_from.Name = "p_from"
        Me.p_from.Size = New System.Drawing.Size(46, 22)
        Me.p_from.TabIndex = 5
        Me.p_from.Text = "0"
        '
        'p_to
        '
        Me.p_to.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.p_to.Location = New System.Drawing.Point(235, 35)
        Me.p_to.MaxLength = 3
        Me.p_to.Name = "p_to"
        Me.p_to.Size = New System.Drawing.Size(46, 22)
        Me.p_to.TabIndex = 6
        Me.p_to.Text = "100"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(9, 7)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(410, 17)
        Me.Label4.TabIndex = 319
        Me.Label4.Text = "Include in report only those with the following percentage range..."
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(30, 364)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(357, 16)
        Me.Label9.TabIndex = 330
        Me.Label9.Text = "The following MUST be TRUE to be included in the report..."
        '
        'btn_untag
        '
        Me.btn_untag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_untag.Image = CType(resources.GetObject("btn_untag.Image"), System.Drawing.Image)
        Me.btn_untag.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_untag.Location = New System.Drawing.Point(246, 109)
        Me.btn_untag.Name = "btn_untag"
        Me.btn_untag.Size = New System.Drawing.Size(24, 24)
        Me.btn_untag.TabIndex = 344
        Me.btn_untag.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_untag.UseVisualStyleBackColor = True
        '
        'Btn_Tag
        '
        Me.Btn_Tag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Tag.Image = CType(resources.GetObject("Btn_Tag.Image"), System.Drawing.Image)
        Me.Btn_Tag.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Tag.Location = New System.Drawing.Point(223, 109)
        Me.Btn_Tag.Name = "Btn_Tag"
        Me.Btn_Tag.Size = New System.Drawing.Size(24, 24)
        Me.Btn_Tag.TabIndex = 343
        Me.Btn_Tag.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Tag.UseVisualStyleBackColor = True
        '
        'Pre_Flight_Attendance_Percentage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(963, 530)
        Me.ControlBox = False
        Me.Controls.Add(Me.btn_untag)
        Me.Controls.Add(Me.Btn_Tag)
        Me.Controls.Add(Me.Percentage_panel)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Match_Any_Any)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Match_any)
        Me.Controls.Add(Me.A_To)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Match_all)
        Me.Controls.Add(Me.a_From)
        Me.Controls.Add(Me.Report_tree)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Ignore_Family)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.attendance)
        Me.Controls.Add(Me.fin_label)
        Me.Controls.Add(Me.Project)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btn_Help)
        Me.Controls.Add(Me.btn_Process)
        Me.Controls.Add(Me.btn_Cancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Pre_Flight_Attendance_Percentage"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "113"
        Me.Text = "Report Setup"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Percentage_panel.ResumeLayout(False)
        Me.Percentage_panel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_Help As Button
    Friend WithEvents btn_Process As Button
    Friend WithEvents btn_Cancel As Button
    Friend WithEvents Project As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents fin_label As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents a_From As ComboBox
    Friend WithEvents A_To As ComboBox
    Friend WithEvents attendance As CheckedListBox
    Friend WithEvents Match_any As RadioButton
    Friend WithEvents Match_all As RadioButton
    Friend WithEvents Ignore_Family As CheckedListBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents Report_tree As TreeView
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents Label8 As Label
    Friend WithEvents Match_Any_Any As RadioButton
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label3 As Label
    Friend WithEvents Individual_format As RadioButton
    Friend WithEvents family_format As RadioButton
    Friend WithEvents Percentage_panel As Panel
    Friend WithEvents Label4 As Label
    Friend WithEvents Include_percentage As CheckBox
    Friend WithEvents p_from As TextBox
    Friend WithEvents p_to As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents btn_untag As Button
    Friend WithEvents Btn_Tag As Button
End Class
