<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Manage_Class_By_Class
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Manage_Class_By_Class))
        Me.Btn_help = New System.Windows.Forms.Button()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.Btn_Create_Link = New System.Windows.Forms.Button()
        Me.btn_Student_Delete = New System.Windows.Forms.Button()
        Me.All_Class = New System.Windows.Forms.CheckBox()
        Me.Class_Active = New System.Windows.Forms.ListBox()
        Me.Student = New System.Windows.Forms.ListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Btn_Student_Properties = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Class_Attach = New System.Windows.Forms.CheckedListBox()
        Me.Violence = New System.Windows.Forms.CheckBox()
        Me.Protection = New System.Windows.Forms.CheckBox()
        Me.Custody_Alert = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Comments = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.medical = New System.Windows.Forms.CheckBox()
        Me.Department2 = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Department = New System.Windows.Forms.ComboBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btn_Class_property = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Btn_help
        '
        Me.Btn_help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_help.Image = CType(resources.GetObject("Btn_help.Image"), System.Drawing.Image)
        Me.Btn_help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_help.Location = New System.Drawing.Point(392, 468)
        Me.Btn_help.Name = "Btn_help"
        Me.Btn_help.Size = New System.Drawing.Size(110, 43)
        Me.Btn_help.TabIndex = 17
        Me.Btn_help.Text = "&Help"
        Me.Btn_help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_help.UseVisualStyleBackColor = True
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(740, 468)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 0
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'Btn_Create_Link
        '
        Me.Btn_Create_Link.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Create_Link.Image = CType(resources.GetObject("Btn_Create_Link.Image"), System.Drawing.Image)
        Me.Btn_Create_Link.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Create_Link.Location = New System.Drawing.Point(624, 468)
        Me.Btn_Create_Link.Name = "Btn_Create_Link"
        Me.Btn_Create_Link.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Create_Link.TabIndex = 16
        Me.Btn_Create_Link.Text = "Build " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "&Links"
        Me.Btn_Create_Link.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Create_Link.UseVisualStyleBackColor = True
        '
        'btn_Student_Delete
        '
        Me.btn_Student_Delete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Student_Delete.Image = CType(resources.GetObject("btn_Student_Delete.Image"), System.Drawing.Image)
        Me.btn_Student_Delete.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Student_Delete.Location = New System.Drawing.Point(498, 6)
        Me.btn_Student_Delete.Name = "btn_Student_Delete"
        Me.btn_Student_Delete.Size = New System.Drawing.Size(33, 33)
        Me.btn_Student_Delete.TabIndex = 7
        Me.btn_Student_Delete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.btn_Student_Delete, "Delete Student")
        Me.btn_Student_Delete.UseVisualStyleBackColor = True
        '
        'All_Class
        '
        Me.All_Class.AutoSize = True
        Me.All_Class.Checked = True
        Me.All_Class.CheckState = System.Windows.Forms.CheckState.Checked
        Me.All_Class.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.All_Class.Location = New System.Drawing.Point(15, 13)
        Me.All_Class.Name = "All_Class"
        Me.All_Class.Size = New System.Drawing.Size(194, 20)
        Me.All_Class.TabIndex = 4
        Me.All_Class.Text = "View All Students in Classes"
        Me.All_Class.UseVisualStyleBackColor = True
        '
        'Class_Active
        '
        Me.Class_Active.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Class_Active.FormattingEnabled = True
        Me.Class_Active.ItemHeight = 16
        Me.Class_Active.Location = New System.Drawing.Point(15, 74)
        Me.Class_Active.Name = "Class_Active"
        Me.Class_Active.Size = New System.Drawing.Size(269, 388)
        Me.Class_Active.TabIndex = 1
        '
        'Student
        '
        Me.Student.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Student.FormattingEnabled = True
        Me.Student.ItemHeight = 16
        Me.Student.Location = New System.Drawing.Point(297, 42)
        Me.Student.Name = "Student"
        Me.Student.Size = New System.Drawing.Size(269, 420)
        Me.Student.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(294, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 16)
        Me.Label1.TabIndex = 501
        Me.Label1.Text = "Student"
        '
        'Btn_Student_Properties
        '
        Me.Btn_Student_Properties.Enabled = False
        Me.Btn_Student_Properties.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Student_Properties.Image = CType(resources.GetObject("Btn_Student_Properties.Image"), System.Drawing.Image)
        Me.Btn_Student_Properties.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Student_Properties.Location = New System.Drawing.Point(533, 6)
        Me.Btn_Student_Properties.Name = "Btn_Student_Properties"
        Me.Btn_Student_Properties.Size = New System.Drawing.Size(33, 33)
        Me.Btn_Student_Properties.TabIndex = 6
        Me.Btn_Student_Properties.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Btn_Student_Properties, "Student Properties")
        Me.Btn_Student_Properties.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Enabled = False
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(3, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 16)
        Me.Label2.TabIndex = 506
        Me.Label2.Text = "Department"
        '
        'Class_Attach
        '
        Me.Class_Attach.CheckOnClick = True
        Me.Class_Attach.Enabled = False
        Me.Class_Attach.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Class_Attach.FormattingEnabled = True
        Me.Class_Attach.Location = New System.Drawing.Point(6, 77)
        Me.Class_Attach.Name = "Class_Attach"
        Me.Class_Attach.Size = New System.Drawing.Size(269, 140)
        Me.Class_Attach.TabIndex = 8
        '
        'Violence
        '
        Me.Violence.AutoSize = True
        Me.Violence.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Violence.Location = New System.Drawing.Point(47, 298)
        Me.Violence.Name = "Violence"
        Me.Violence.Size = New System.Drawing.Size(153, 20)
        Me.Violence.TabIndex = 14
        Me.Violence.Text = "Family Violence Alert"
        Me.Violence.UseVisualStyleBackColor = True
        '
        'Protection
        '
        Me.Protection.AutoSize = True
        Me.Protection.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Protection.Location = New System.Drawing.Point(47, 273)
        Me.Protection.Name = "Protection"
        Me.Protection.Size = New System.Drawing.Size(208, 20)
        Me.Protection.TabIndex = 13
        Me.Protection.Text = "Child Protection Order in Place"
        Me.Protection.UseVisualStyleBackColor = True
        '
        'Custody_Alert
        '
        Me.Custody_Alert.AutoSize = True
        Me.Custody_Alert.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Custody_Alert.Location = New System.Drawing.Point(47, 247)
        Me.Custody_Alert.Name = "Custody_Alert"
        Me.Custody_Alert.Size = New System.Drawing.Size(106, 20)
        Me.Custody_Alert.TabIndex = 12
        Me.Custody_Alert.Text = "Custody Alert"
        Me.Custody_Alert.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(3, 317)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(44, 16)
        Me.Label11.TabIndex = 511
        Me.Label11.Text = "Notes"
        '
        'Comments
        '
        Me.Comments.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Comments.Location = New System.Drawing.Point(6, 336)
        Me.Comments.MaxLength = 2000
        Me.Comments.Multiline = True
        Me.Comments.Name = "Comments"
        Me.Comments.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Comments.Size = New System.Drawing.Size(269, 130)
        Me.Comments.TabIndex = 15
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.medical)
        Me.Panel1.Controls.Add(Me.Department2)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Comments)
        Me.Panel1.Controls.Add(Me.Violence)
        Me.Panel1.Controls.Add(Me.Protection)
        Me.Panel1.Controls.Add(Me.Custody_Alert)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Class_Attach)
        Me.Panel1.Enabled = False
        Me.Panel1.Location = New System.Drawing.Point(575, -4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(283, 477)
        Me.Panel1.TabIndex = 512
        '
        'medical
        '
        Me.medical.AutoSize = True
        Me.medical.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.medical.Location = New System.Drawing.Point(47, 221)
        Me.medical.Name = "medical"
        Me.medical.Size = New System.Drawing.Size(105, 20)
        Me.medical.TabIndex = 11
        Me.medical.Text = "Medical Alert"
        Me.medical.UseVisualStyleBackColor = True
        '
        'Department2
        '
        Me.Department2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Department2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Department2.FormattingEnabled = True
        Me.Department2.Location = New System.Drawing.Point(6, 47)
        Me.Department2.Name = "Department2"
        Me.Department2.Size = New System.Drawing.Size(269, 24)
        Me.Department2.TabIndex = 10
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(294, 468)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 13)
        Me.Label3.TabIndex = 513
        Me.Label3.Text = "(v) = Visitor"
        '
        'Department
        '
        Me.Department.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Department.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Department.FormattingEnabled = True
        Me.Department.Location = New System.Drawing.Point(15, 42)
        Me.Department.Name = "Department"
        Me.Department.Size = New System.Drawing.Size(269, 24)
        Me.Department.TabIndex = 3
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 100
        Me.ToolTip1.AutoPopDelay = 2000
        Me.ToolTip1.InitialDelay = 100
        Me.ToolTip1.ReshowDelay = 20
        '
        'btn_Class_property
        '
        Me.btn_Class_property.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Class_property.Image = CType(resources.GetObject("btn_Class_property.Image"), System.Drawing.Image)
        Me.btn_Class_property.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Class_property.Location = New System.Drawing.Point(508, 468)
        Me.btn_Class_property.Name = "btn_Class_property"
        Me.btn_Class_property.Size = New System.Drawing.Size(110, 43)
        Me.btn_Class_property.TabIndex = 514
        Me.btn_Class_property.Text = "&Teachers"
        Me.btn_Class_property.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Class_property.UseVisualStyleBackColor = True
        '
        'Manage_Class_By_Class
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(866, 517)
        Me.ControlBox = False
        Me.Controls.Add(Me.btn_Class_property)
        Me.Controls.Add(Me.Department)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Btn_help)
        Me.Controls.Add(Me.Btn_Close)
        Me.Controls.Add(Me.Btn_Create_Link)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btn_Student_Delete)
        Me.Controls.Add(Me.All_Class)
        Me.Controls.Add(Me.Class_Active)
        Me.Controls.Add(Me.Student)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Btn_Student_Properties)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Manage_Class_By_Class"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "356"
        Me.Text = "Manage Class Student Participation"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Btn_help As System.Windows.Forms.Button
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
    Friend WithEvents Btn_Create_Link As System.Windows.Forms.Button
    Friend WithEvents btn_Student_Delete As System.Windows.Forms.Button
    Friend WithEvents All_Class As System.Windows.Forms.CheckBox
    Friend WithEvents Class_Active As System.Windows.Forms.ListBox
    Friend WithEvents Student As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Btn_Student_Properties As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Class_Attach As System.Windows.Forms.CheckedListBox
    Friend WithEvents Violence As System.Windows.Forms.CheckBox
    Friend WithEvents Protection As System.Windows.Forms.CheckBox
    Friend WithEvents Custody_Alert As System.Windows.Forms.CheckBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Comments As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Department As System.Windows.Forms.ComboBox
    Friend WithEvents Department2 As System.Windows.Forms.ComboBox
    Friend WithEvents medical As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btn_Class_property As Button
End Class
