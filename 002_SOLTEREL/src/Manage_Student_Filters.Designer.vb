<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Manage_Student_Filters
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Manage_Student_Filters))
        Me.Btn_Load = New System.Windows.Forms.Button()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.Custody = New System.Windows.Forms.CheckBox()
        Me.Protection = New System.Windows.Forms.CheckBox()
        Me.Violience = New System.Windows.Forms.CheckBox()
        Me.btn_Help = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Include_Frame = New System.Windows.Forms.GroupBox()
        Me.medical = New System.Windows.Forms.CheckBox()
        Me.missing_Email = New System.Windows.Forms.CheckBox()
        Me.missing_mobile = New System.Windows.Forms.CheckBox()
        Me.Students_With_notes = New System.Windows.Forms.CheckBox()
        Me.Students_No_Notes = New System.Windows.Forms.CheckBox()
        Me.Students_No_Pickups = New System.Windows.Forms.CheckBox()
        Me.Portrait = New System.Windows.Forms.CheckBox()
        Me.Classes_Frame = New System.Windows.Forms.GroupBox()
        Me.btn_untag = New System.Windows.Forms.Button()
        Me.btn_tag = New System.Windows.Forms.Button()
        Me.All_Class = New System.Windows.Forms.CheckBox()
        Me.Class_Active = New System.Windows.Forms.CheckedListBox()
        Me.Department = New System.Windows.Forms.ComboBox()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.Include_Frame.SuspendLayout()
        Me.Classes_Frame.SuspendLayout()
        Me.SuspendLayout()
        '
        'Btn_Load
        '
        Me.Btn_Load.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Load.Image = CType(resources.GetObject("Btn_Load.Image"), System.Drawing.Image)
        Me.Btn_Load.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Load.Location = New System.Drawing.Point(599, 437)
        Me.Btn_Load.Name = "Btn_Load"
        Me.Btn_Load.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Load.TabIndex = 0
        Me.Btn_Load.Text = "&Load"
        Me.Btn_Load.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Load.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton1.Location = New System.Drawing.Point(35, 50)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(146, 20)
        Me.RadioButton1.TabIndex = 2
        Me.RadioButton1.Text = "All Students in Class"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton3.Location = New System.Drawing.Point(35, 102)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(196, 20)
        Me.RadioButton3.TabIndex = 4
        Me.RadioButton3.Text = "All Students Not in Any Class"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Checked = True
        Me.RadioButton4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton4.Location = New System.Drawing.Point(35, 25)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(96, 20)
        Me.RadioButton4.TabIndex = 1
        Me.RadioButton4.TabStop = True
        Me.RadioButton4.Text = "All Students"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton5.Location = New System.Drawing.Point(35, 128)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(193, 20)
        Me.RadioButton5.TabIndex = 5
        Me.RadioButton5.Text = "All Families in Pastoral Care"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'RadioButton6
        '
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton6.Location = New System.Drawing.Point(35, 76)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(197, 20)
        Me.RadioButton6.TabIndex = 3
        Me.RadioButton6.Text = "All Student Visitors in a Class"
        Me.RadioButton6.UseVisualStyleBackColor = True
        '
        'Custody
        '
        Me.Custody.AutoSize = True
        Me.Custody.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Custody.Location = New System.Drawing.Point(35, 52)
        Me.Custody.Name = "Custody"
        Me.Custody.Size = New System.Drawing.Size(106, 20)
        Me.Custody.TabIndex = 7
        Me.Custody.Text = "Custody Alert"
        Me.Custody.UseVisualStyleBackColor = True
        '
        'Protection
        '
        Me.Protection.AutoSize = True
        Me.Protection.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Protection.Location = New System.Drawing.Point(35, 78)
        Me.Protection.Name = "Protection"
        Me.Protection.Size = New System.Drawing.Size(157, 20)
        Me.Protection.TabIndex = 8
        Me.Protection.Text = "Child Protection Order"
        Me.Protection.UseVisualStyleBackColor = True
        '
        'Violience
        '
        Me.Violience.AutoSize = True
        Me.Violience.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Violience.Location = New System.Drawing.Point(35, 104)
        Me.Violience.Name = "Violience"
        Me.Violience.Size = New System.Drawing.Size(153, 20)
        Me.Violience.TabIndex = 9
        Me.Violience.Text = "Family Violence Alert"
        Me.Violience.UseVisualStyleBackColor = True
        '
        'btn_Help
        '
        Me.btn_Help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Help.Image = CType(resources.GetObject("btn_Help.Image"), System.Drawing.Image)
        Me.btn_Help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Help.Location = New System.Drawing.Point(599, 339)
        Me.btn_Help.Name = "btn_Help"
        Me.btn_Help.Size = New System.Drawing.Size(110, 43)
        Me.btn_Help.TabIndex = 22
        Me.btn_Help.Text = "&Help"
        Me.btn_Help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Help.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioButton4)
        Me.GroupBox1.Controls.Add(Me.RadioButton1)
        Me.GroupBox1.Controls.Add(Me.RadioButton3)
        Me.GroupBox1.Controls.Add(Me.RadioButton5)
        Me.GroupBox1.Controls.Add(Me.RadioButton6)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(14, 15)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(262, 165)
        Me.GroupBox1.TabIndex = 461
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Load Options"
        '
        'Include_Frame
        '
        Me.Include_Frame.Controls.Add(Me.medical)
        Me.Include_Frame.Controls.Add(Me.missing_Email)
        Me.Include_Frame.Controls.Add(Me.missing_mobile)
        Me.Include_Frame.Controls.Add(Me.Students_With_notes)
        Me.Include_Frame.Controls.Add(Me.Students_No_Notes)
        Me.Include_Frame.Controls.Add(Me.Students_No_Pickups)
        Me.Include_Frame.Controls.Add(Me.Portrait)
        Me.Include_Frame.Controls.Add(Me.Custody)
        Me.Include_Frame.Controls.Add(Me.Protection)
        Me.Include_Frame.Controls.Add(Me.Violience)
        Me.Include_Frame.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Include_Frame.Location = New System.Drawing.Point(14, 186)
        Me.Include_Frame.Name = "Include_Frame"
        Me.Include_Frame.Size = New System.Drawing.Size(262, 294)
        Me.Include_Frame.TabIndex = 462
        Me.Include_Frame.TabStop = False
        Me.Include_Frame.Text = "Filter Students on..."
        '
        'medical
        '
        Me.medical.AutoSize = True
        Me.medical.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.medical.Location = New System.Drawing.Point(35, 26)
        Me.medical.Name = "medical"
        Me.medical.Size = New System.Drawing.Size(105, 20)
        Me.medical.TabIndex = 6
        Me.medical.Text = "Medical Alert"
        Me.medical.UseVisualStyleBackColor = True
        '
        'missing_Email
        '
        Me.missing_Email.AutoSize = True
        Me.missing_Email.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.missing_Email.Location = New System.Drawing.Point(35, 182)
        Me.missing_Email.Name = "missing_Email"
        Me.missing_Email.Size = New System.Drawing.Size(110, 20)
        Me.missing_Email.TabIndex = 12
        Me.missing_Email.Text = "Missing Email"
        Me.missing_Email.UseVisualStyleBackColor = True
        '
        'missing_mobile
        '
        Me.missing_mobile.AutoSize = True
        Me.missing_mobile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.missing_mobile.Location = New System.Drawing.Point(35, 156)
        Me.missing_mobile.Name = "missing_mobile"
        Me.missing_mobile.Size = New System.Drawing.Size(117, 20)
        Me.missing_mobile.TabIndex = 11
        Me.missing_mobile.Text = "Missing Mobile"
        Me.missing_mobile.UseVisualStyleBackColor = True
        '
        'Students_With_notes
        '
        Me.Students_With_notes.AutoSize = True
        Me.Students_With_notes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Students_With_notes.Location = New System.Drawing.Point(35, 260)
        Me.Students_With_notes.Name = "Students_With_notes"
        Me.Students_With_notes.Size = New System.Drawing.Size(143, 20)
        Me.Students_With_notes.TabIndex = 15
        Me.Students_With_notes.Text = "Students with Notes"
        Me.Students_With_notes.UseVisualStyleBackColor = True
        '
        'Students_No_Notes
        '
        Me.Students_No_Notes.AutoSize = True
        Me.Students_No_Notes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Students_No_Notes.Location = New System.Drawing.Point(35, 234)
        Me.Students_No_Notes.Name = "Students_No_Notes"
        Me.Students_No_Notes.Size = New System.Drawing.Size(164, 20)
        Me.Students_No_Notes.TabIndex = 14
        Me.Students_No_Notes.Text = "Students with No Notes"
        Me.Students_No_Notes.UseVisualStyleBackColor = True
        '
        'Students_No_Pickups
        '
        Me.Students_No_Pickups.AutoSize = True
        Me.Students_No_Pickups.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Students_No_Pickups.Location = New System.Drawing.Point(35, 208)
        Me.Students_No_Pickups.Name = "Students_No_Pickups"
        Me.Students_No_Pickups.Size = New System.Drawing.Size(176, 20)
        Me.Students_No_Pickups.TabIndex = 13
        Me.Students_No_Pickups.Text = "Students with No Pickups"
        Me.Students_No_Pickups.UseVisualStyleBackColor = True
        '
        'Portrait
        '
        Me.Portrait.AutoSize = True
        Me.Portrait.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Portrait.Location = New System.Drawing.Point(35, 130)
        Me.Portrait.Name = "Portrait"
        Me.Portrait.Size = New System.Drawing.Size(170, 20)
        Me.Portrait.TabIndex = 10
        Me.Portrait.Text = "Missing a Portrait Image"
        Me.Portrait.UseVisualStyleBackColor = True
        '
        'Classes_Frame
        '
        Me.Classes_Frame.Controls.Add(Me.btn_untag)
        Me.Classes_Frame.Controls.Add(Me.btn_tag)
        Me.Classes_Frame.Controls.Add(Me.All_Class)
        Me.Classes_Frame.Controls.Add(Me.Class_Active)
        Me.Classes_Frame.Controls.Add(Me.Department)
        Me.Classes_Frame.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Classes_Frame.Location = New System.Drawing.Point(290, 15)
        Me.Classes_Frame.Name = "Classes_Frame"
        Me.Classes_Frame.Size = New System.Drawing.Size(298, 465)
        Me.Classes_Frame.TabIndex = 463
        Me.Classes_Frame.TabStop = False
        Me.Classes_Frame.Text = "Department"
        '
        'btn_untag
        '
        Me.btn_untag.Enabled = False
        Me.btn_untag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_untag.Image = CType(resources.GetObject("btn_untag.Image"), System.Drawing.Image)
        Me.btn_untag.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_untag.Location = New System.Drawing.Point(260, 67)
        Me.btn_untag.Name = "btn_untag"
        Me.btn_untag.Size = New System.Drawing.Size(24, 24)
        Me.btn_untag.TabIndex = 20
        Me.btn_untag.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_untag.UseVisualStyleBackColor = True
        '
        'btn_tag
        '
        Me.btn_tag.Enabled = False
        Me.btn_tag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_tag.Image = CType(resources.GetObject("btn_tag.Image"), System.Drawing.Image)
        Me.btn_tag.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_tag.Location = New System.Drawing.Point(237, 67)
        Me.btn_tag.Name = "btn_tag"
        Me.btn_tag.Size = New System.Drawing.Size(24, 24)
        Me.btn_tag.TabIndex = 19
        Me.btn_tag.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_tag.UseVisualStyleBackColor = True
        '
        'All_Class
        '
        Me.All_Class.AutoSize = True
        Me.All_Class.Checked = True
        Me.All_Class.CheckState = System.Windows.Forms.CheckState.Checked
        Me.All_Class.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.All_Class.Location = New System.Drawing.Point(15, 69)
        Me.All_Class.Name = "All_Class"
        Me.All_Class.Size = New System.Drawing.Size(196, 20)
        Me.All_Class.TabIndex = 18
        Me.All_Class.Text = "Load All Students in Classes"
        Me.All_Class.UseVisualStyleBackColor = True
        '
        'Class_Active
        '
        Me.Class_Active.CheckOnClick = True
        Me.Class_Active.Enabled = False
        Me.Class_Active.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Class_Active.FormattingEnabled = True
        Me.Class_Active.Location = New System.Drawing.Point(15, 95)
        Me.Class_Active.Name = "Class_Active"
        Me.Class_Active.Size = New System.Drawing.Size(269, 361)
        Me.Class_Active.TabIndex = 17
        '
        'Department
        '
        Me.Department.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Department.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Department.FormattingEnabled = True
        Me.Department.Location = New System.Drawing.Point(15, 24)
        Me.Department.Name = "Department"
        Me.Department.Size = New System.Drawing.Size(269, 24)
        Me.Department.TabIndex = 16
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Cancel.Image = CType(resources.GetObject("btn_Cancel.Image"), System.Drawing.Image)
        Me.btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Cancel.Location = New System.Drawing.Point(599, 388)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(110, 43)
        Me.btn_Cancel.TabIndex = 21
        Me.btn_Cancel.Text = "C&ancel"
        Me.btn_Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Cancel.UseVisualStyleBackColor = True
        '
        'Manage_Student_Filters
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(720, 492)
        Me.ControlBox = False
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.Classes_Frame)
        Me.Controls.Add(Me.Include_Frame)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btn_Help)
        Me.Controls.Add(Me.Btn_Load)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "Manage_Student_Filters"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "335"
        Me.Text = "Student Load Options"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Include_Frame.ResumeLayout(False)
        Me.Include_Frame.PerformLayout()
        Me.Classes_Frame.ResumeLayout(False)
        Me.Classes_Frame.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Btn_Load As System.Windows.Forms.Button
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents Custody As System.Windows.Forms.CheckBox
    Friend WithEvents Protection As System.Windows.Forms.CheckBox
    Friend WithEvents Violience As System.Windows.Forms.CheckBox
    Friend WithEvents btn_Help As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Include_Frame As System.Windows.Forms.GroupBox
    Friend WithEvents Classes_Frame As System.Windows.Forms.GroupBox
    Friend WithEvents Portrait As System.Windows.Forms.CheckBox
    Friend WithEvents Department As System.Windows.Forms.ComboBox
    Friend WithEvents Class_Active As System.Windows.Forms.CheckedListBox
    Friend WithEvents All_Class As System.Windows.Forms.CheckBox
    Friend WithEvents btn_untag As System.Windows.Forms.Button
    Friend WithEvents btn_tag As System.Windows.Forms.Button
    Friend WithEvents Students_With_notes As System.Windows.Forms.CheckBox
    Friend WithEvents Students_No_Notes As System.Windows.Forms.CheckBox
    Friend WithEvents Students_No_Pickups As System.Windows.Forms.CheckBox
    Friend WithEvents missing_Email As System.Windows.Forms.CheckBox
    Friend WithEvents missing_mobile As System.Windows.Forms.CheckBox
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents medical As System.Windows.Forms.CheckBox
End Class
