<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Link_D_Student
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Link_D_Student))
        Me.btn_Student_Visitor_Delete = New System.Windows.Forms.Button()
        Me.btn_Student_Add = New System.Windows.Forms.Button()
        Me.btn_Student_Visitor_Properties = New System.Windows.Forms.Button()
        Me.btn_Student_Properties = New System.Windows.Forms.Button()
        Me.Btn_help = New System.Windows.Forms.Button()
        Me.btn_Filter_Student = New System.Windows.Forms.Button()
        Me.Btn_Create_Link = New System.Windows.Forms.Button()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.Panel_Student_DB = New System.Windows.Forms.Panel()
        Me.Panel_Student_Visitor = New System.Windows.Forms.Panel()
        Me.step1 = New System.Windows.Forms.GroupBox()
        Me.Student_Tab = New System.Windows.Forms.TabControl()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.Link_files = New System.Windows.Forms.CheckedListBox()
        Me.Label_no_pickup = New System.Windows.Forms.Label()
        Me.Label_All_Student = New System.Windows.Forms.Label()
        Me.Btn_All_link_filter = New System.Windows.Forms.Button()
        Me.Panel_Link_Files = New System.Windows.Forms.Panel()
        Me.Btn_All_Link_Filters = New System.Windows.Forms.Button()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Student_DB = New System.Windows.Forms.CheckedListBox()
        Me.Student_Visitor = New System.Windows.Forms.ListBox()
        Me.Dont_Exit = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Pickup_label = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Panel_Student_DB.SuspendLayout()
        Me.Panel_Student_Visitor.SuspendLayout()
        Me.step1.SuspendLayout()
        Me.Student_Tab.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.Panel_Link_Files.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btn_Student_Visitor_Delete
        '
        Me.btn_Student_Visitor_Delete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Student_Visitor_Delete.Image = CType(resources.GetObject("btn_Student_Visitor_Delete.Image"), System.Drawing.Image)
        Me.btn_Student_Visitor_Delete.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Student_Visitor_Delete.Location = New System.Drawing.Point(2, 3)
        Me.btn_Student_Visitor_Delete.Name = "btn_Student_Visitor_Delete"
        Me.btn_Student_Visitor_Delete.Size = New System.Drawing.Size(33, 33)
        Me.btn_Student_Visitor_Delete.TabIndex = 8
        Me.btn_Student_Visitor_Delete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.btn_Student_Visitor_Delete, "Delete Visitor")
        Me.btn_Student_Visitor_Delete.UseVisualStyleBackColor = True
        '
        'btn_Student_Add
        '
        Me.btn_Student_Add.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Student_Add.ForeColor = System.Drawing.Color.Black
        Me.btn_Student_Add.Image = CType(resources.GetObject("btn_Student_Add.Image"), System.Drawing.Image)
        Me.btn_Student_Add.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Student_Add.Location = New System.Drawing.Point(10, 25)
        Me.btn_Student_Add.Name = "btn_Student_Add"
        Me.btn_Student_Add.Size = New System.Drawing.Size(107, 33)
        Me.btn_Student_Add.TabIndex = 9
        Me.btn_Student_Add.Text = "New Visitor"
        Me.btn_Student_Add.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.btn_Student_Add, "Create a New Visiting Student")
        Me.btn_Student_Add.UseVisualStyleBackColor = True
        '
        'btn_Student_Visitor_Properties
        '
        Me.btn_Student_Visitor_Properties.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Student_Visitor_Properties.Image = CType(resources.GetObject("btn_Student_Visitor_Properties.Image"), System.Drawing.Image)
        Me.btn_Student_Visitor_Properties.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Student_Visitor_Properties.Location = New System.Drawing.Point(37, 3)
        Me.btn_Student_Visitor_Properties.Name = "btn_Student_Visitor_Properties"
        Me.btn_Student_Visitor_Properties.Size = New System.Drawing.Size(33, 33)
        Me.btn_Student_Visitor_Properties.TabIndex = 7
        Me.btn_Student_Visitor_Properties.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.btn_Student_Visitor_Properties, "Visiting Student Properties")
        Me.btn_Student_Visitor_Properties.UseVisualStyleBackColor = True
        '
        'btn_Student_Properties
        '
        Me.btn_Student_Properties.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Student_Properties.Image = CType(resources.GetObject("btn_Student_Properties.Image"), System.Drawing.Image)
        Me.btn_Student_Properties.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Student_Properties.Location = New System.Drawing.Point(2, 3)
        Me.btn_Student_Properties.Name = "btn_Student_Properties"
        Me.btn_Student_Properties.Size = New System.Drawing.Size(33, 33)
        Me.btn_Student_Properties.TabIndex = 4
        Me.btn_Student_Properties.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.btn_Student_Properties, "Student Properties")
        Me.btn_Student_Properties.UseVisualStyleBackColor = True
        '
        'Btn_help
        '
        Me.Btn_help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_help.Image = CType(resources.GetObject("Btn_help.Image"), System.Drawing.Image)
        Me.Btn_help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_help.Location = New System.Drawing.Point(283, 594)
        Me.Btn_help.Name = "Btn_help"
        Me.Btn_help.Size = New System.Drawing.Size(110, 43)
        Me.Btn_help.TabIndex = 12
        Me.Btn_help.Text = "&Help"
        Me.Btn_help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_help.UseVisualStyleBackColor = True
        '
        'btn_Filter_Student
        '
        Me.btn_Filter_Student.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Filter_Student.Image = CType(resources.GetObject("btn_Filter_Student.Image"), System.Drawing.Image)
        Me.btn_Filter_Student.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Filter_Student.Location = New System.Drawing.Point(211, 10)
        Me.btn_Filter_Student.Name = "btn_Filter_Student"
        Me.btn_Filter_Student.Size = New System.Drawing.Size(33, 33)
        Me.btn_Filter_Student.TabIndex = 5
        Me.btn_Filter_Student.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.btn_Filter_Student, "Filter Families")
        Me.btn_Filter_Student.UseVisualStyleBackColor = True
        '
        'Btn_Create_Link
        '
        Me.Btn_Create_Link.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Create_Link.Image = CType(resources.GetObject("Btn_Create_Link.Image"), System.Drawing.Image)
        Me.Btn_Create_Link.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Create_Link.Location = New System.Drawing.Point(399, 594)
        Me.Btn_Create_Link.Name = "Btn_Create_Link"
        Me.Btn_Create_Link.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Create_Link.TabIndex = 10
        Me.Btn_Create_Link.Text = "C&reate" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Link"
        Me.Btn_Create_Link.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Create_Link.UseVisualStyleBackColor = True
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(515, 594)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 11
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'Panel_Student_DB
        '
        Me.Panel_Student_DB.Controls.Add(Me.btn_Student_Properties)
        Me.Panel_Student_DB.Enabled = False
        Me.Panel_Student_DB.Location = New System.Drawing.Point(244, 7)
        Me.Panel_Student_DB.Name = "Panel_Student_DB"
        Me.Panel_Student_DB.Size = New System.Drawing.Size(44, 38)
        Me.Panel_Student_DB.TabIndex = 464
        '
        'Panel_Student_Visitor
        '
        Me.Panel_Student_Visitor.Controls.Add(Me.btn_Student_Visitor_Properties)
        Me.Panel_Student_Visitor.Controls.Add(Me.btn_Student_Visitor_Delete)
        Me.Panel_Student_Visitor.Enabled = False
        Me.Panel_Student_Visitor.Location = New System.Drawing.Point(210, 53)
        Me.Panel_Student_Visitor.Name = "Panel_Student_Visitor"
        Me.Panel_Student_Visitor.Size = New System.Drawing.Size(81, 38)
        Me.Panel_Student_Visitor.TabIndex = 465
        '
        'step1
        '
        Me.step1.Controls.Add(Me.Student_Tab)
        Me.step1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.step1.ForeColor = System.Drawing.Color.Navy
        Me.step1.Location = New System.Drawing.Point(8, 57)
        Me.step1.Name = "step1"
        Me.step1.Size = New System.Drawing.Size(306, 531)
        Me.step1.TabIndex = 466
        Me.step1.TabStop = False
        Me.step1.Text = "Select the Student"
        '
        'Student_Tab
        '
        Me.Student_Tab.Controls.Add(Me.TabPage8)
        Me.Student_Tab.Controls.Add(Me.TabPage4)
        Me.Student_Tab.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Student_Tab.ItemSize = New System.Drawing.Size(145, 21)
        Me.Student_Tab.Location = New System.Drawing.Point(6, 25)
        Me.Student_Tab.Name = "Student_Tab"
        Me.Student_Tab.SelectedIndex = 0
        Me.Student_Tab.Size = New System.Drawing.Size(294, 500)
        Me.Student_Tab.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.Student_Tab.TabIndex = 470
        '
        'TabPage8
        '
        Me.TabPage8.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage8.Controls.Add(Me.Link_files)
        Me.TabPage8.Controls.Add(Me.Label_no_pickup)
        Me.TabPage8.Controls.Add(Me.Label_All_Student)
        Me.TabPage8.Controls.Add(Me.Btn_All_link_filter)
        Me.TabPage8.Controls.Add(Me.Panel_Link_Files)
        Me.TabPage8.Location = New System.Drawing.Point(4, 25)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(286, 471)
        Me.TabPage8.TabIndex = 2
        Me.TabPage8.Text = "Students"
        '
        'Link_files
        '
        Me.Link_files.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Link_files.FormattingEnabled = True
        Me.Link_files.Location = New System.Drawing.Point(9, 45)
        Me.Link_files.Name = "Link_files"
        Me.Link_files.Size = New System.Drawing.Size(269, 429)
        Me.Link_files.TabIndex = 0
        '
        'Label_no_pickup
        '
        Me.Label_no_pickup.Location = New System.Drawing.Point(10, 27)
        Me.Label_no_pickup.Name = "Label_no_pickup"
        Me.Label_no_pickup.Size = New System.Drawing.Size(190, 18)
        Me.Label_no_pickup.TabIndex = 469
        '
        'Label_All_Student
        '
        Me.Label_All_Student.Location = New System.Drawing.Point(10, 11)
        Me.Label_All_Student.Name = "Label_All_Student"
        Me.Label_All_Student.Size = New System.Drawing.Size(190, 18)
        Me.Label_All_Student.TabIndex = 468
        Me.Label_All_Student.Text = "All Students"
        '
        'Btn_All_link_filter
        '
        Me.Btn_All_link_filter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_All_link_filter.Image = CType(resources.GetObject("Btn_All_link_filter.Image"), System.Drawing.Image)
        Me.Btn_All_link_filter.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_All_link_filter.Location = New System.Drawing.Point(211, 10)
        Me.Btn_All_link_filter.Name = "Btn_All_link_filter"
        Me.Btn_All_link_filter.Size = New System.Drawing.Size(33, 33)
        Me.Btn_All_link_filter.TabIndex = 2
        Me.Btn_All_link_filter.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Btn_All_link_filter, "Filter Students")
        Me.Btn_All_link_filter.UseVisualStyleBackColor = True
        '
        'Panel_Link_Files
        '
        Me.Panel_Link_Files.Controls.Add(Me.Btn_All_Link_Filters)
        Me.Panel_Link_Files.Enabled = False
        Me.Panel_Link_Files.Location = New System.Drawing.Point(245, 7)
        Me.Panel_Link_Files.Name = "Panel_Link_Files"
        Me.Panel_Link_Files.Size = New System.Drawing.Size(44, 38)
        Me.Panel_Link_Files.TabIndex = 466
        '
        'Btn_All_Link_Filters
        '
        Me.Btn_All_Link_Filters.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_All_Link_Filters.Image = CType(resources.GetObject("Btn_All_Link_Filters.Image"), System.Drawing.Image)
        Me.Btn_All_Link_Filters.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_All_Link_Filters.Location = New System.Drawing.Point(1, 3)
        Me.Btn_All_Link_Filters.Name = "Btn_All_Link_Filters"
        Me.Btn_All_Link_Filters.Size = New System.Drawing.Size(33, 33)
        Me.Btn_All_Link_Filters.TabIndex = 1
        Me.Btn_All_Link_Filters.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Btn_All_Link_Filters, "Student Properties")
        Me.Btn_All_Link_Filters.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage4.Controls.Add(Me.Student_DB)
        Me.TabPage4.Controls.Add(Me.btn_Filter_Student)
        Me.TabPage4.Controls.Add(Me.Panel_Student_DB)
        Me.TabPage4.Location = New System.Drawing.Point(4, 25)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(286, 471)
        Me.TabPage4.TabIndex = 0
        Me.TabPage4.Text = "All Families"
        '
        'Student_DB
        '
        Me.Student_DB.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Student_DB.FormattingEnabled = True
        Me.Student_DB.Location = New System.Drawing.Point(9, 45)
        Me.Student_DB.Name = "Student_DB"
        Me.Student_DB.Size = New System.Drawing.Size(269, 429)
        Me.Student_DB.TabIndex = 3
        '
        'Student_Visitor
        '
        Me.Student_Visitor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Student_Visitor.FormattingEnabled = True
        Me.Student_Visitor.ItemHeight = 16
        Me.Student_Visitor.Location = New System.Drawing.Point(10, 95)
        Me.Student_Visitor.Name = "Student_Visitor"
        Me.Student_Visitor.Size = New System.Drawing.Size(269, 420)
        Me.Student_Visitor.TabIndex = 6
        '
        'Dont_Exit
        '
        Me.Dont_Exit.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Dont_Exit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dont_Exit.Location = New System.Drawing.Point(77, 603)
        Me.Dont_Exit.Name = "Dont_Exit"
        Me.Dont_Exit.Size = New System.Drawing.Size(200, 26)
        Me.Dont_Exit.TabIndex = 13
        Me.Dont_Exit.Text = "Dont Exit after Creating Link"
        Me.Dont_Exit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Dont_Exit.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(11, 38)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(104, 13)
        Me.Label3.TabIndex = 514
        Me.Label3.Text = "(v) = Visiting Student"
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 100
        Me.ToolTip1.AutoPopDelay = 2000
        Me.ToolTip1.InitialDelay = 100
        Me.ToolTip1.ReshowDelay = 20
        '
        'Pickup_label
        '
        Me.Pickup_label.BackColor = System.Drawing.Color.LightGray
        Me.Pickup_label.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pickup_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pickup_label.ForeColor = System.Drawing.Color.Navy
        Me.Pickup_label.Location = New System.Drawing.Point(10, 8)
        Me.Pickup_label.Name = "Pickup_label"
        Me.Pickup_label.Size = New System.Drawing.Size(615, 24)
        Me.Pickup_label.TabIndex = 516
        Me.Pickup_label.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btn_Student_Add)
        Me.GroupBox1.Controls.Add(Me.Student_Visitor)
        Me.GroupBox1.Controls.Add(Me.Panel_Student_Visitor)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Navy
        Me.GroupBox1.Location = New System.Drawing.Point(331, 57)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(294, 531)
        Me.GroupBox1.TabIndex = 517
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Manage Visiting Students"
        '
        'Link_D_Student
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(636, 643)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Pickup_label)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Dont_Exit)
        Me.Controls.Add(Me.step1)
        Me.Controls.Add(Me.Btn_help)
        Me.Controls.Add(Me.Btn_Create_Link)
        Me.Controls.Add(Me.Btn_Close)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Link_D_Student"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "372"
        Me.Text = "Create a New Student Link"
        Me.Panel_Student_DB.ResumeLayout(False)
        Me.Panel_Student_Visitor.ResumeLayout(False)
        Me.step1.ResumeLayout(False)
        Me.Student_Tab.ResumeLayout(False)
        Me.TabPage8.ResumeLayout(False)
        Me.Panel_Link_Files.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Btn_Close As Button
    Friend WithEvents Btn_Create_Link As Button
    Friend WithEvents btn_Filter_Student As Button
    Friend WithEvents Btn_help As Button
    Friend WithEvents btn_Student_Properties As Button
    Friend WithEvents btn_Student_Visitor_Properties As Button
    Friend WithEvents btn_Student_Add As Button
    Friend WithEvents btn_Student_Visitor_Delete As Button
    Friend WithEvents Panel_Student_DB As Panel
    Friend WithEvents Panel_Student_Visitor As Panel
    Friend WithEvents step1 As GroupBox
    Friend WithEvents Student_Tab As TabControl
    Friend WithEvents TabPage4 As TabPage
    Friend WithEvents TabPage8 As TabPage
    Friend WithEvents Panel_Link_Files As Panel
    Friend WithEvents Btn_All_Link_Filters As Button
    Friend WithEvents Btn_All_link_filter As Button
    Friend WithEvents Label_All_Student As Label
    Friend WithEvents Label_no_pickup As Label
    Friend WithEvents Dont_Exit As CheckBox
    Friend WithEvents Link_files As CheckedListBox
    Friend WithEvents Student_DB As CheckedListBox
    Friend WithEvents Student_Visitor As ListBox
    Friend WithEvents Label3 As Label
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents Pickup_label As Label
    Friend WithEvents GroupBox1 As GroupBox
End Class
