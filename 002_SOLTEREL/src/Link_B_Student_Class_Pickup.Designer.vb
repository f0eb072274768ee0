Partial Class Link_B_Student_Class_Pickup
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Btn_Close = New Button()
        Me.btn_filters_Parent = New Button()
        Me.Btn_Create_Link = New Button()
        Me.btn_Filter_Student = New Button()
        Me.Btn_help = New Button()
        Me.btn_Student_Properties = New System.Windows.Forms.Button()
        Me.btn_Student_Visitor_Properties = New System.Windows.Forms.Button()
        Me.Btn_Visitor_Properties = New System.Windows.Forms.Button()
        Me.Btn_Family_File_Pickup_Properties = New System.Windows.Forms.Button()
        Me.btn_Student_Add = New System.Windows.Forms.Button()
        Me.Btn_Visitor_Add = New System.Windows.Forms.Button()
        Me.btn_Student_Visitor_Delete = New System.Windows.Forms.Button()
        Me.Btn_Visitor_Delete = New System.Windows.Forms.Button()
        Me.Student_DB = New System.Windows.Forms.ListBox()
        Me.Student_Visitor = New System.Windows.Forms.ListBox()
        Me.Pickup_Family_File = New System.Windows.Forms.CheckedListBox()
        Me.Pickup_Visitor = New System.Windows.Forms.CheckedListBox()
        Me.Pickup_PC = New System.Windows.Forms.CheckedListBox()
        Me.Btn_Pickup_From_DB = New System.Windows.Forms.Button()
        Me.Class_Attach = New System.Windows.Forms.CheckedListBox()
        Me.Panel_Pickup_Family_File = New System.Windows.Forms.Panel()
        Me.Panel_Pickup_Visitors = New System.Windows.Forms.Panel()
        Me.Panel_Pickup_PC = New System.Windows.Forms.Panel()
        Me.Panel_Student_DB = New System.Windows.Forms.Panel()
        Me.Panel_Student_Visitor = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Step2 = New System.Windows.Forms.GroupBox()
        Me.Step3 = New System.Windows.Forms.GroupBox()
        Me.Pickup_Tab = New System.Windows.Forms.TabControl()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Student_Tab = New System.Windows.Forms.TabControl()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Class_Tab = New System.Windows.Forms.TabControl()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Btn_Class_Properties = New System.Windows.Forms.Button()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.Class_Students = New System.Windows.Forms.ListBox()
        Me.Class_List = New System.Windows.Forms.ListBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Btn_Class_Properties2 = New System.Windows.Forms.Button()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.Link_files = New System.Windows.Forms.ListBox()
        Me.Panel_Link_Files = New System.Windows.Forms.Panel()
        Me.Btn_All_Link_Filters = New System.Windows.Forms.Button()
        Me.Class_Teacher = New System.Windows.Forms.ListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Btn_Class_Student_Properties = New System.Windows.Forms.Button()
        Me.Btn_Teachers_properties = New System.Windows.Forms.Button()
        Me.Tab3_Select = New System.Windows.Forms.CheckBox()
        Me.Btn_All_link_filter = New System.Windows.Forms.Button()
        Me.Label_All_Student = New System.Windows.Forms.Label()
        Me.Label_no_pickup = New System.Windows.Forms.Label()
        Me.Dont_Exit = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Department = New System.Windows.Forms.ComboBox()
        Me.ToolTip1 = New ToolTip(Me.components)
        Me.Panel_Pickup_Family_File.SuspendLayout()
        Me.Panel_Pickup_Visitors.SuspendLayout()
        Me.Panel_Pickup_PC.SuspendLayout()
        Me.Panel_Student_DB.SuspendLayout()
        Me.Panel_Student_Visitor.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Step3.SuspendLayout()
        Me.Pickup_Tab.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.Student_Tab.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.Panel_Link_Files.SuspendLayout()
        Me.SuspendLayout()
        '
        'Btn_Close
        '
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.Location = New System.Drawing.Point(850, 549)
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.Name = "Btn_Close"
        '
        'btn_filters_Parent
        '
        Me.btn_filters_Parent.Location = New System.Drawing.Point(211, 6)
        Me.btn_filters_Parent.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_filters_Parent.Size = New System.Drawing.Size(33, 33)
        Me.ToolTip1.SetToolTip(Me.btn_filters_Parent, "Filter Families")
        Me.btn_filters_Parent.Name = "btn_filters_Parent"
        '
        'Btn_Create_Link
        '
        Me.Btn_Create_Link.Text = "C&reate" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Pickup"
        Me.Btn_Create_Link.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Create_Link.Location = New System.Drawing.Point(734, 549)
        Me.Btn_Create_Link.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Create_Link.Name = "Btn_Create_Link"
        '
        'btn_Filter_Student
        '
        Me.btn_Filter_Student.Location = New System.Drawing.Point(209, 6)
        Me.btn_Filter_Student.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Filter_Student.Size = New System.Drawing.Size(33, 33)
        Me.ToolTip1.SetToolTip(Me.btn_Filter_Student, "Filter Families")
        Me.btn_Filter_Student.Name = "btn_Filter_Student"
        '
        'Btn_help
        '
        Me.Btn_help.Text = "&Help"
        Me.Btn_help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_help.Location = New System.Drawing.Point(618, 549)
        Me.Btn_help.Size = New System.Drawing.Size(110, 43)
        Me.Btn_help.Name = "Btn_help"
        '
        'btn_Student_Properties
        '
        Me.btn_Student_Properties.Location = New System.Drawing.Point(2, 3)
        Me.btn_Student_Properties.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Student_Properties.Size = New System.Drawing.Size(33, 33)
        Me.ToolTip1.SetToolTip(Me.btn_Student_Properties, "Student Properties")
        Me.btn_Student_Properties.Name = "btn_Student_Properties"
        '
        'btn_Student_Visitor_Properties
        '
        Me.btn_Student_Visitor_Properties.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Student_Visitor_Properties.Size = New System.Drawing.Size(33, 33)
        Me.ToolTip1.SetToolTip(Me.btn_Student_Visitor_Properties, "Visiting Student Properties")
        Me.btn_Student_Visitor_Properties.Location = New System.Drawing.Point(37, 3)
        Me.btn_Student_Visitor_Properties.Name = "btn_Student_Visitor_Properties"
        '
        'Btn_Visitor_Properties
        '
        Me.Btn_Visitor_Properties.Location = New System.Drawing.Point(38, 3)
        Me.Btn_Visitor_Properties.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Visitor_Properties.Size = New System.Drawing.Size(33, 33)
        Me.ToolTip1.SetToolTip(Me.Btn_Visitor_Properties, "Pickup Properties")
        Me.Btn_Visitor_Properties.Name = "Btn_Visitor_Properties"
        '
        'Btn_Family_File_Pickup_Properties
        '
        Me.Btn_Family_File_Pickup_Properties.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Family_File_Pickup_Properties.Size = New System.Drawing.Size(33, 33)
        Me.ToolTip1.SetToolTip(Me.Btn_Family_File_Pickup_Properties, "Pickup Properties")
        Me.Btn_Family_File_Pickup_Properties.Location = New System.Drawing.Point(2, 3)
        Me.Btn_Family_File_Pickup_Properties.Name = "Btn_Family_File_Pickup_Properties"
        '
        'btn_Student_Add
        '
        Me.btn_Student_Add.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Student_Add.Text = "New Visitor"
        Me.btn_Student_Add.Size = New System.Drawing.Size(107, 33)
        Me.btn_Student_Add.Location = New System.Drawing.Point(9, 6)
        Me.btn_Student_Add.Name = "btn_Student_Add"
        '
        'Btn_Visitor_Add
        '
        Me.Btn_Visitor_Add.Location = New System.Drawing.Point(9, 6)
        Me.Btn_Visitor_Add.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Visitor_Add.Text = "New Visitor"
        Me.Btn_Visitor_Add.Size = New System.Drawing.Size(107, 33)
        Me.Btn_Visitor_Add.Name = "Btn_Visitor_Add"
        '
        'btn_Student_Visitor_Delete
        '
        Me.btn_Student_Visitor_Delete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Student_Visitor_Delete.Size = New System.Drawing.Size(33, 33)
        Me.ToolTip1.SetToolTip(Me.btn_Student_Visitor_Delete, "Delete Visitor")
        Me.btn_Student_Visitor_Delete.Location = New System.Drawing.Point(2, 3)
        Me.btn_Student_Visitor_Delete.Name = "btn_Student_Visitor_Delete"
        '
        'Btn_Visitor_Delete
        '
        Me.Btn_Visitor_Delete.Location = New System.Drawing.Point(3, 3)
        Me.Btn_Visitor_Delete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Visitor_Delete.Size = New System.Drawing.Size(33, 33)
        Me.ToolTip1.SetToolTip(Me.Btn_Visitor_Delete, "Delete Pickup")
        Me.Btn_Visitor_Delete.Name = "Btn_Visitor_Delete"
        '
        'Student_DB
        '
        Me.Student_DB.Location = New System.Drawing.Point(9, 45)
        Me.Student_DB.Size = New System.Drawing.Size(269, 420)
        Me.Student_DB.Name = "Student_DB"
        '
        'Student_Visitor
        '
        Me.Student_Visitor.Location = New System.Drawing.Point(9, 45)
        Me.Student_Visitor.Size = New System.Drawing.Size(269, 420)
        Me.Student_Visitor.Name = "Student_Visitor"
        '
        'Pickup_Family_File
        '
        Me.Pickup_Family_File.Location = New System.Drawing.Point(9, 45)
        Me.Pickup_Family_File.Size = New System.Drawing.Size(269, 420)
        Me.Pickup_Family_File.Name = "Pickup_Family_File"
        '
        'Pickup_Visitor
        '
        Me.Pickup_Visitor.Location = New System.Drawing.Point(9, 45)
        Me.Pickup_Visitor.Size = New System.Drawing.Size(269, 420)
        Me.Pickup_Visitor.Name = "Pickup_Visitor"
        '
        'Pickup_PC
        '
        Me.Pickup_PC.Location = New System.Drawing.Point(9, 45)
        Me.Pickup_PC.Size = New System.Drawing.Size(269, 420)
        Me.Pickup_PC.Name = "Pickup_PC"
        '
        'Btn_Pickup_From_DB
        '
        Me.Btn_Pickup_From_DB.Location = New System.Drawing.Point(2, 3)
        Me.Btn_Pickup_From_DB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Pickup_From_DB.Size = New System.Drawing.Size(33, 33)
        Me.ToolTip1.SetToolTip(Me.Btn_Pickup_From_DB, "Pickup Properties")
        Me.Btn_Pickup_From_DB.Name = "Btn_Pickup_From_DB"
        '
        'Class_Attach
        '
        Me.Class_Attach.CheckOnClick = True
        Me.Class_Attach.Location = New System.Drawing.Point(9, 45)
        Me.Class_Attach.Size = New System.Drawing.Size(269, 390)
        Me.Class_Attach.Name = "Class_Attach"
        '
        'Panel_Pickup_Family_File
        '
        Me.Panel_Pickup_Family_File.Controls.Add(Me.Btn_Family_File_Pickup_Properties)
        Me.Panel_Pickup_Family_File.Location = New System.Drawing.Point(244, 3)
        Me.Panel_Pickup_Family_File.Size = New System.Drawing.Size(44, 38)
        Me.Panel_Pickup_Family_File.Name = "Panel_Pickup_Family_File"
        '
        'Panel_Pickup_Visitors
        '
        Me.Panel_Pickup_Visitors.Controls.Add(Me.Btn_Visitor_Properties)
        Me.Panel_Pickup_Visitors.Controls.Add(Me.Btn_Visitor_Delete)
        Me.Panel_Pickup_Visitors.Location = New System.Drawing.Point(208, 3)
        Me.Panel_Pickup_Visitors.Size = New System.Drawing.Size(80, 38)
        Me.Panel_Pickup_Visitors.Name = "Panel_Pickup_Visitors"
        '
        'Panel_Pickup_PC
        '
        Me.Panel_Pickup_PC.Controls.Add(Me.Btn_Pickup_From_DB)
        Me.Panel_Pickup_PC.Location = New System.Drawing.Point(244, 3)
        Me.Panel_Pickup_PC.Size = New System.Drawing.Size(45, 38)
        Me.Panel_Pickup_PC.Name = "Panel_Pickup_PC"
        '
        'Panel_Student_DB
        '
        Me.Panel_Student_DB.Controls.Add(Me.btn_Student_Properties)
        Me.Panel_Student_DB.Location = New System.Drawing.Point(243, 3)
        Me.Panel_Student_DB.Size = New System.Drawing.Size(44, 38)
        Me.Panel_Student_DB.Name = "Panel_Student_DB"
        '
        'Panel_Student_Visitor
        '
        Me.Panel_Student_Visitor.Controls.Add(Me.btn_Student_Visitor_Properties)
        Me.Panel_Student_Visitor.Controls.Add(Me.btn_Student_Visitor_Delete)
        Me.Panel_Student_Visitor.Location = New System.Drawing.Point(202, 3)
        Me.Panel_Student_Visitor.Size = New System.Drawing.Size(76, 38)
        Me.Panel_Student_Visitor.Name = "Panel_Student_Visitor"
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(332, 12)
        Me.GroupBox1.Size = New System.Drawing.Size(306, 531)
        Me.GroupBox1.Text = "Step 2 - Choose the Students"
        Me.GroupBox1.Controls.Add(Me.Student_Tab)
        Me.GroupBox1.Name = "GroupBox1"
        '
        'Step2
        '
        Me.Step2.Controls.Add(Me.Class_Tab)
        Me.Step2.Controls.Add(Me.Department)
        Me.Step2.Location = New System.Drawing.Point(654, 12)
        Me.Step2.Size = New System.Drawing.Size(306, 531)
        Me.Step2.Text = "Step 3 - Choose the Classes"
        Me.Step2.Name = "Step2"
        '
        'Step3
        '
        Me.Step3.Location = New System.Drawing.Point(12, 12)
        Me.Step3.Size = New System.Drawing.Size(306, 531)
        Me.Step3.Text = "Step 1 - Choose the Pickup Person"
        Me.Step3.Controls.Add(Me.Pickup_Tab)
        Me.Step3.Name = "Step3"
        '
        'Pickup_Tab
        '
        Me.Pickup_Tab.Location = New System.Drawing.Point(6, 25)
        Me.Pickup_Tab.Size = New System.Drawing.Size(294, 500)
        Me.Pickup_Tab.Controls.Add(Me.TabPage1)
        Me.Pickup_Tab.Controls.Add(Me.TabPage2)
        Me.Pickup_Tab.Controls.Add(Me.TabPage3)
        Me.Pickup_Tab.Name = "Pickup_Tab"
        '
        'TabPage2
        '
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Size = New System.Drawing.Size(286, 471)
        Me.TabPage2.Text = "All Families"
        Me.TabPage2.Controls.Add(Me.btn_filters_Parent)
        Me.TabPage2.Controls.Add(Me.Panel_Pickup_PC)
        Me.TabPage2.Controls.Add(Me.Pickup_PC)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TabPage1
        '
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Size = New System.Drawing.Size(286, 471)
        Me.TabPage1.Text = "Pickups"
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.Panel_Pickup_Family_File)
        Me.TabPage1.Controls.Add(Me.Pickup_Family_File)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Btn_Visitor_Add)
        Me.TabPage3.Controls.Add(Me.Pickup_Visitor)
        Me.TabPage3.Controls.Add(Me.Panel_Pickup_Visitors)
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Size = New System.Drawing.Size(286, 471)
        Me.TabPage3.Text = "Visiting"
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Student_Tab
        '
        Me.Student_Tab.Location = New System.Drawing.Point(6, 25)
        Me.Student_Tab.Size = New System.Drawing.Size(294, 500)
        Me.Student_Tab.Controls.Add(Me.TabPage8)
        Me.Student_Tab.Controls.Add(Me.TabPage4)
        Me.Student_Tab.Controls.Add(Me.TabPage5)
        Me.Student_Tab.Name = "Student_Tab"
        '
        'TabPage4
        '
        Me.TabPage4.Location = New System.Drawing.Point(4, 25)
        Me.TabPage4.Size = New System.Drawing.Size(286, 471)
        Me.TabPage4.Text = "All Families"
        Me.TabPage4.Controls.Add(Me.btn_Filter_Student)
        Me.TabPage4.Controls.Add(Me.Panel_Student_DB)
        Me.TabPage4.Controls.Add(Me.Student_DB)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Panel_Student_Visitor)
        Me.TabPage5.Controls.Add(Me.btn_Student_Add)
        Me.TabPage5.Controls.Add(Me.Student_Visitor)
        Me.TabPage5.Text = "Visiting"
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'Class_Tab
        '
        Me.Class_Tab.Controls.Add(Me.TabPage6)
        Me.Class_Tab.Controls.Add(Me.TabPage7)
        Me.Class_Tab.Location = New System.Drawing.Point(6, 56)
        Me.Class_Tab.Size = New System.Drawing.Size(294, 469)
        Me.Class_Tab.Name = "Class_Tab"
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Panel1)
        Me.TabPage6.Controls.Add(Me.Class_Attach)
        Me.TabPage6.Text = "Classes"
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Btn_Class_Properties)
        Me.Panel1.Location = New System.Drawing.Point(244, 3)
        Me.Panel1.Size = New System.Drawing.Size(44, 38)
        Me.Panel1.Name = "Panel1"
        '
        'Btn_Class_Properties
        '
        Me.Btn_Class_Properties.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Class_Properties.Size = New System.Drawing.Size(33, 33)
        Me.ToolTip1.SetToolTip(Me.Btn_Class_Properties, "Class Properties")
        Me.Btn_Class_Properties.Location = New System.Drawing.Point(2, 3)
        Me.Btn_Class_Properties.Name = "Btn_Class_Properties"
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.Btn_Teachers_properties)
        Me.TabPage7.Controls.Add(Me.Class_Teacher)
        Me.TabPage7.Controls.Add(Me.Btn_Class_Student_Properties)
        Me.TabPage7.Controls.Add(Me.Class_Students)
        Me.TabPage7.Controls.Add(Me.Btn_Class_Properties2)
        Me.TabPage7.Controls.Add(Me.Label2)
        Me.TabPage7.Controls.Add(Me.Class_List)
        Me.TabPage7.Text = "Class List"
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'Class_Students
        '
        Me.Class_Students.Location = New System.Drawing.Point(9, 206)
        Me.Class_Students.Size = New System.Drawing.Size(269, 110)
        Me.Class_Students.Name = "Class_Students"
        '
        'Class_List
        '
        Me.Class_List.Location = New System.Drawing.Point(9, 45)
        Me.Class_List.Size = New System.Drawing.Size(269, 120)
        Me.Class_List.Name = "Class_List"
        '
        'Label3
        '
        Me.Label3.Text = "(v) = Visiting Student"
        Me.Label3.Location = New System.Drawing.Point(28, 548)
        Me.Label3.Size = New System.Drawing.Size(200, 16)
        Me.Label3.Name = "Label3"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(9, 12)
        Me.Label2.Size = New System.Drawing.Size(200, 18)
        Me.Label2.Text = "Classes"
        Me.Label2.Name = "Label2"
        '
        'Btn_Class_Properties2
        '
        Me.Btn_Class_Properties2.Size = New System.Drawing.Size(33, 33)
        Me.ToolTip1.SetToolTip(Me.Btn_Class_Properties2, "Class Properties")
        Me.Btn_Class_Properties2.Location = New System.Drawing.Point(245, 6)
        Me.Btn_Class_Properties2.Name = "Btn_Class_Properties2"
        '
        'TabPage8
        '
        Me.TabPage8.Location = New System.Drawing.Point(4, 25)
        Me.TabPage8.Size = New System.Drawing.Size(286, 471)
        Me.TabPage8.Text = "Students"
        Me.TabPage8.Controls.Add(Me.Panel_Link_Files)
        Me.TabPage8.Controls.Add(Me.Btn_All_link_filter)
        Me.TabPage8.Controls.Add(Me.Label_All_Student)
        Me.TabPage8.Controls.Add(Me.Label_no_pickup)
        Me.TabPage8.Controls.Add(Me.Link_files)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'Link_files
        '
        Me.Link_files.Location = New System.Drawing.Point(9, 45)
        Me.Link_files.Size = New System.Drawing.Size(269, 420)
        Me.Link_files.Name = "Link_files"
        '
        'Panel_Link_Files
        '
        Me.Panel_Link_Files.Controls.Add(Me.Btn_All_Link_Filters)
        Me.Panel_Link_Files.Location = New System.Drawing.Point(244, 3)
        Me.Panel_Link_Files.Size = New System.Drawing.Size(44, 38)
        Me.Panel_Link_Files.Name = "Panel_Link_Files"
        '
        'Btn_All_Link_Filters
        '
        Me.Btn_All_Link_Filters.Location = New System.Drawing.Point(1, 3)
        Me.Btn_All_Link_Filters.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_All_Link_Filters.Size = New System.Drawing.Size(33, 33)
        Me.ToolTip1.SetToolTip(Me.Btn_All_Link_Filters, "Student Properties")
        Me.Btn_All_Link_Filters.Name = "Btn_All_Link_Filters"
        '
        'Class_Teacher
        '
        Me.Class_Teacher.Location = New System.Drawing.Point(9, 358)
        Me.Class_Teacher.Size = New System.Drawing.Size(269, 80)
        Me.Class_Teacher.Name = "Class_Teacher"
        '
        'Label1
        '
        Me.Label1.Text = "All Pickup People"
        Me.Label1.Location = New System.Drawing.Point(11, 14)
        Me.Label1.Size = New System.Drawing.Size(200, 18)
        Me.Label1.Name = "Label1"
        '
        'Btn_Class_Student_Properties
        '
        Me.Btn_Class_Student_Properties.Size = New System.Drawing.Size(33, 33)
        Me.ToolTip1.SetToolTip(Me.Btn_Class_Student_Properties, "Student Properties")
        Me.Btn_Class_Student_Properties.Location = New System.Drawing.Point(245, 170)
        Me.Btn_Class_Student_Properties.Name = "Btn_Class_Student_Properties"
        '
        'Btn_Teachers_properties
        '
        Me.Btn_Teachers_properties.Size = New System.Drawing.Size(33, 33)
        Me.ToolTip1.SetToolTip(Me.Btn_Teachers_properties, "Teacher Properties")
        Me.Btn_Teachers_properties.Location = New System.Drawing.Point(245, 322)
        Me.Btn_Teachers_properties.Name = "Btn_Teachers_properties"
        '
        'Tab3_Select
        '
        Me.Tab3_Select.Checked = True
        Me.Tab3_Select.Text = "Automatically select step 3 tab after selecting step 1 student"
        Me.Tab3_Select.Location = New System.Drawing.Point(28, 568)
        Me.Tab3_Select.Size = New System.Drawing.Size(360, 20)
        Me.Tab3_Select.Name = "Tab3_Select"
        '
        'Btn_All_link_filter
        '
        Me.Btn_All_link_filter.Location = New System.Drawing.Point(209, 6)
        Me.Btn_All_link_filter.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_All_link_filter.Size = New System.Drawing.Size(33, 33)
        Me.ToolTip1.SetToolTip(Me.Btn_All_link_filter, "Filter Students")
        Me.Btn_All_link_filter.Name = "Btn_All_link_filter"
        '
        'Label_All_Student
        '
        Me.Label_All_Student.Location = New System.Drawing.Point(10, 7)
        Me.Label_All_Student.Size = New System.Drawing.Size(190, 18)
        Me.Label_All_Student.Text = "All Students"
        Me.Label_All_Student.Name = "Label_All_Student"
        '
        'Label_no_pickup
        '
        Me.Label_no_pickup.Location = New System.Drawing.Point(10, 27)
        Me.Label_no_pickup.Size = New System.Drawing.Size(190, 18)
        Me.Label_no_pickup.Text = ""
        Me.Label_no_pickup.Name = "Label_no_pickup"
        '
        'Dont_Exit
        '
        Me.Dont_Exit.Text = "Dont Exit after Creating Link"
        Me.Dont_Exit.Location = New System.Drawing.Point(396, 560)
        Me.Dont_Exit.Size = New System.Drawing.Size(200, 20)
        Me.Dont_Exit.Name = "Dont_Exit"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(286, 56)
        Me.Label4.Size = New System.Drawing.Size(166, 91)
        Me.Label4.Text = "Label4"
        Me.Label4.Name = "Label4"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(3, 8)
        Me.Label5.Size = New System.Drawing.Size(72, 16)
        Me.Label5.Text = "Flexi Field "
        Me.Label5.Name = "Label5"
        '
        'Department
        '
        Me.Department.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Department.Location = New System.Drawing.Point(9, 25)
        Me.Department.Size = New System.Drawing.Size(288, 24)
        Me.Department.Name = "Department"
        '
        'ToolTip1
        '
        '
        'Link_B_Student_Class_Pickup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(972, 600)
        Me.Controls.Add(Me.Tab3_Select)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Dont_Exit)
        Me.Controls.Add(Me.Btn_help)
        Me.Controls.Add(Me.Btn_Create_Link)
        Me.Controls.Add(Me.Btn_Close)
        Me.Controls.Add(Me.Step2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Step3)
        Me.Name = "Link_B_Student_Class_Pickup"
        Me.Tag = "0"
        Me.Text = "Student / Class / Pickup Link"
        Me.Panel_Pickup_Family_File.ResumeLayout(False)
        Me.Panel_Pickup_Family_File.PerformLayout()
        Me.Panel_Pickup_Visitors.ResumeLayout(False)
        Me.Panel_Pickup_Visitors.PerformLayout()
        Me.Panel_Pickup_PC.ResumeLayout(False)
        Me.Panel_Pickup_PC.PerformLayout()
        Me.Panel_Student_DB.ResumeLayout(False)
        Me.Panel_Student_DB.PerformLayout()
        Me.Panel_Student_Visitor.ResumeLayout(False)
        Me.Panel_Student_Visitor.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Step3.ResumeLayout(False)
        Me.Step3.PerformLayout()
        Me.Pickup_Tab.ResumeLayout(False)
        Me.Pickup_Tab.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.Student_Tab.ResumeLayout(False)
        Me.Student_Tab.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.Panel_Link_Files.ResumeLayout(False)
        Me.Panel_Link_Files.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
