' Layout of Link_B_Student_Class_Pickup: the files declare its controls but hold no InitializeComponent.
Partial Public Class Link_B_Student_Class_Pickup
    ''' <summary>Makes the controls that this form's code uses and lays them out plainly: the strips at the
    ''' top and bottom, the other controls one after another in a scrolling panel (the files hold no
    ''' layout for this form).</summary>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.SuspendLayout()
        Dim layout As New System.Windows.Forms.FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoScroll = True, .Name = "Layout_Panel"}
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
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Text = "Btn Close"
        layout.Controls.Add(Me.Btn_Close)
        Me.btn_filters_Parent.Name = "btn_filters_Parent"
        Me.btn_filters_Parent.Text = "btn filters Parent"
        layout.Controls.Add(Me.btn_filters_Parent)
        Me.Btn_Create_Link.Name = "Btn_Create_Link"
        Me.Btn_Create_Link.Text = "Btn Create Link"
        layout.Controls.Add(Me.Btn_Create_Link)
        Me.btn_Filter_Student.Name = "btn_Filter_Student"
        Me.btn_Filter_Student.Text = "btn Filter Student"
        layout.Controls.Add(Me.btn_Filter_Student)
        Me.Btn_help.Name = "Btn_help"
        Me.Btn_help.Text = "Btn help"
        layout.Controls.Add(Me.Btn_help)
        Me.btn_Student_Properties.Name = "btn_Student_Properties"
        Me.btn_Student_Properties.Text = "btn Student Properties"
        layout.Controls.Add(Me.btn_Student_Properties)
        Me.btn_Student_Visitor_Properties.Name = "btn_Student_Visitor_Properties"
        Me.btn_Student_Visitor_Properties.Text = "btn Student Visitor Properties"
        layout.Controls.Add(Me.btn_Student_Visitor_Properties)
        Me.Btn_Visitor_Properties.Name = "Btn_Visitor_Properties"
        Me.Btn_Visitor_Properties.Text = "Btn Visitor Properties"
        layout.Controls.Add(Me.Btn_Visitor_Properties)
        Me.Btn_Family_File_Pickup_Properties.Name = "Btn_Family_File_Pickup_Properties"
        Me.Btn_Family_File_Pickup_Properties.Text = "Btn Family File Pickup Properties"
        layout.Controls.Add(Me.Btn_Family_File_Pickup_Properties)
        Me.btn_Student_Add.Name = "btn_Student_Add"
        Me.btn_Student_Add.Text = "btn Student Add"
        layout.Controls.Add(Me.btn_Student_Add)
        Me.Btn_Visitor_Add.Name = "Btn_Visitor_Add"
        Me.Btn_Visitor_Add.Text = "Btn Visitor Add"
        layout.Controls.Add(Me.Btn_Visitor_Add)
        Me.btn_Student_Visitor_Delete.Name = "btn_Student_Visitor_Delete"
        Me.btn_Student_Visitor_Delete.Text = "btn Student Visitor Delete"
        layout.Controls.Add(Me.btn_Student_Visitor_Delete)
        Me.Btn_Visitor_Delete.Name = "Btn_Visitor_Delete"
        Me.Btn_Visitor_Delete.Text = "Btn Visitor Delete"
        layout.Controls.Add(Me.Btn_Visitor_Delete)
        Me.Student_DB.Name = "Student_DB"
        Me.Student_DB.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Student_DB)
        Me.Student_Visitor.Name = "Student_Visitor"
        Me.Student_Visitor.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Student_Visitor)
        Me.Pickup_Family_File.Name = "Pickup_Family_File"
        Me.Pickup_Family_File.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Pickup_Family_File)
        Me.Pickup_Visitor.Name = "Pickup_Visitor"
        Me.Pickup_Visitor.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Pickup_Visitor)
        Me.Pickup_PC.Name = "Pickup_PC"
        Me.Pickup_PC.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Pickup_PC)
        Me.Btn_Pickup_From_DB.Name = "Btn_Pickup_From_DB"
        Me.Btn_Pickup_From_DB.Text = "Btn Pickup From DB"
        layout.Controls.Add(Me.Btn_Pickup_From_DB)
        Me.Class_Attach.Name = "Class_Attach"
        Me.Class_Attach.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Class_Attach)
        Me.Panel_Pickup_Family_File.Name = "Panel_Pickup_Family_File"
        Me.Panel_Pickup_Family_File.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Panel_Pickup_Family_File)
        Me.Panel_Pickup_Visitors.Name = "Panel_Pickup_Visitors"
        Me.Panel_Pickup_Visitors.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Panel_Pickup_Visitors)
        Me.Panel_Pickup_PC.Name = "Panel_Pickup_PC"
        Me.Panel_Pickup_PC.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Panel_Pickup_PC)
        Me.Panel_Student_DB.Name = "Panel_Student_DB"
        Me.Panel_Student_DB.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Panel_Student_DB)
        Me.Panel_Student_Visitor.Name = "Panel_Student_Visitor"
        Me.Panel_Student_Visitor.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Panel_Student_Visitor)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Text = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.GroupBox1)
        Me.Step2.Name = "Step2"
        Me.Step2.Text = "Step2"
        Me.Step2.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Step2)
        Me.Step3.Name = "Step3"
        Me.Step3.Text = "Step3"
        Me.Step3.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Step3)
        Me.Pickup_Tab.Name = "Pickup_Tab"
        Me.Pickup_Tab.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Pickup_Tab)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Text = "TabPage2"
        Me.Pickup_Tab.TabPages.Add(Me.TabPage2)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Text = "TabPage1"
        Me.Pickup_Tab.TabPages.Add(Me.TabPage1)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Text = "TabPage3"
        Me.Pickup_Tab.TabPages.Add(Me.TabPage3)
        Me.Student_Tab.Name = "Student_Tab"
        Me.Student_Tab.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Student_Tab)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Text = "TabPage4"
        Me.Pickup_Tab.TabPages.Add(Me.TabPage4)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Text = "TabPage5"
        Me.Pickup_Tab.TabPages.Add(Me.TabPage5)
        Me.Class_Tab.Name = "Class_Tab"
        Me.Class_Tab.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Class_Tab)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Text = "TabPage6"
        Me.Pickup_Tab.TabPages.Add(Me.TabPage6)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Panel1)
        Me.Btn_Class_Properties.Name = "Btn_Class_Properties"
        Me.Btn_Class_Properties.Text = "Btn Class Properties"
        layout.Controls.Add(Me.Btn_Class_Properties)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Text = "TabPage7"
        Me.Pickup_Tab.TabPages.Add(Me.TabPage7)
        Me.Class_Students.Name = "Class_Students"
        Me.Class_Students.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Class_Students)
        Me.Class_List.Name = "Class_List"
        Me.Class_List.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Class_List)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Label3"
        layout.Controls.Add(Me.Label3)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Label2"
        layout.Controls.Add(Me.Label2)
        Me.Btn_Class_Properties2.Name = "Btn_Class_Properties2"
        Me.Btn_Class_Properties2.Text = "Btn Class Properties2"
        layout.Controls.Add(Me.Btn_Class_Properties2)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Text = "TabPage8"
        Me.Pickup_Tab.TabPages.Add(Me.TabPage8)
        Me.Link_files.Name = "Link_files"
        Me.Link_files.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Link_files)
        Me.Panel_Link_Files.Name = "Panel_Link_Files"
        Me.Panel_Link_Files.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Panel_Link_Files)
        Me.Btn_All_Link_Filters.Name = "Btn_All_Link_Filters"
        Me.Btn_All_Link_Filters.Text = "Btn All Link Filters"
        layout.Controls.Add(Me.Btn_All_Link_Filters)
        Me.Class_Teacher.Name = "Class_Teacher"
        Me.Class_Teacher.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Class_Teacher)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Label1"
        layout.Controls.Add(Me.Label1)
        Me.Btn_Class_Student_Properties.Name = "Btn_Class_Student_Properties"
        Me.Btn_Class_Student_Properties.Text = "Btn Class Student Properties"
        layout.Controls.Add(Me.Btn_Class_Student_Properties)
        Me.Btn_Teachers_properties.Name = "Btn_Teachers_properties"
        Me.Btn_Teachers_properties.Text = "Btn Teachers properties"
        layout.Controls.Add(Me.Btn_Teachers_properties)
        Me.Tab3_Select.Name = "Tab3_Select"
        Me.Tab3_Select.Text = "Tab3 Select"
        layout.Controls.Add(Me.Tab3_Select)
        Me.Btn_All_link_filter.Name = "Btn_All_link_filter"
        Me.Btn_All_link_filter.Text = "Btn All link filter"
        layout.Controls.Add(Me.Btn_All_link_filter)
        Me.Label_All_Student.Name = "Label_All_Student"
        Me.Label_All_Student.Text = "Label All Student"
        layout.Controls.Add(Me.Label_All_Student)
        Me.Label_no_pickup.Name = "Label_no_pickup"
        Me.Label_no_pickup.Text = "Label no pickup"
        layout.Controls.Add(Me.Label_no_pickup)
        Me.Dont_Exit.Name = "Dont_Exit"
        Me.Dont_Exit.Text = "Dont Exit"
        layout.Controls.Add(Me.Dont_Exit)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Label4"
        layout.Controls.Add(Me.Label4)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Label5"
        layout.Controls.Add(Me.Label5)
        Me.Department.Name = "Department"
        layout.Controls.Add(Me.Department)
        Me.Controls.Add(layout)
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.Name = "Link_B_Student_Class_Pickup"
        Me.Text = "Link B Student Class Pickup"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
