<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Link_C_Pickup_Student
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Link_C_Pickup_Student))
        Me.Step3 = New System.Windows.Forms.GroupBox()
        Me.Pickup_Tab = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Btn_Pickup_Filter = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Btn_Pickup_Properties = New System.Windows.Forms.Button()
        Me.Pickup = New System.Windows.Forms.ListBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Pickup_Pc = New System.Windows.Forms.ListBox()
        Me.Panel_Pickup_PC = New System.Windows.Forms.Panel()
        Me.Btn_Pickup_From_DB = New System.Windows.Forms.Button()
        Me.btn_filters_Parent = New System.Windows.Forms.Button()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Pickup_Visitor = New System.Windows.Forms.ListBox()
        Me.Btn_Visitor_Add = New System.Windows.Forms.Button()
        Me.Panel_Pickup_Visitors = New System.Windows.Forms.Panel()
        Me.Btn_Visitor_Properties = New System.Windows.Forms.Button()
        Me.Btn_Visitor_Delete = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Student_Tab = New System.Windows.Forms.TabControl()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.Link_Files = New System.Windows.Forms.CheckedListBox()
        Me.Label_no_pickup = New System.Windows.Forms.Label()
        Me.Label_All_Student = New System.Windows.Forms.Label()
        Me.Btn_All_link_filter = New System.Windows.Forms.Button()
        Me.Panel_Link_Files = New System.Windows.Forms.Panel()
        Me.Btn_All_Link_Filters = New System.Windows.Forms.Button()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Student_Db = New System.Windows.Forms.CheckedListBox()
        Me.Panel_Student_DB = New System.Windows.Forms.Panel()
        Me.btn_Student_Properties = New System.Windows.Forms.Button()
        Me.btn_Filter_Student = New System.Windows.Forms.Button()
        Me.Student_Visitor = New System.Windows.Forms.ListBox()
        Me.Panel_Student_Visitor = New System.Windows.Forms.Panel()
        Me.btn_Student_Visitor_Properties = New System.Windows.Forms.Button()
        Me.btn_Student_Visitor_Delete = New System.Windows.Forms.Button()
        Me.btn_Student_Add = New System.Windows.Forms.Button()
        Me.Btn_help = New System.Windows.Forms.Button()
        Me.Btn_Create_Link = New System.Windows.Forms.Button()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.Dont_Exit = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Step3.SuspendLayout()
        Me.Pickup_Tab.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel_Pickup_PC.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.Panel_Pickup_Visitors.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Student_Tab.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.Panel_Link_Files.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.Panel_Student_DB.SuspendLayout()
        Me.Panel_Student_Visitor.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Step3
        '
        Me.Step3.Controls.Add(Me.Pickup_Tab)
        Me.Step3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Step3.ForeColor = System.Drawing.Color.Navy
        Me.Step3.Location = New System.Drawing.Point(12, 12)
        Me.Step3.Name = "Step3"
        Me.Step3.Size = New System.Drawing.Size(306, 531)
        Me.Step3.TabIndex = 469
        Me.Step3.TabStop = False
        Me.Step3.Text = "Step 1 - Choose the Pickup Person"
        '
        'Pickup_Tab
        '
        Me.Pickup_Tab.Controls.Add(Me.TabPage1)
        Me.Pickup_Tab.Controls.Add(Me.TabPage2)
        Me.Pickup_Tab.Controls.Add(Me.TabPage3)
        Me.Pickup_Tab.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pickup_Tab.ItemSize = New System.Drawing.Size(97, 21)
        Me.Pickup_Tab.Location = New System.Drawing.Point(6, 25)
        Me.Pickup_Tab.Name = "Pickup_Tab"
        Me.Pickup_Tab.SelectedIndex = 0
        Me.Pickup_Tab.Size = New System.Drawing.Size(294, 500)
        Me.Pickup_Tab.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.Pickup_Tab.TabIndex = 469
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.Btn_Pickup_Filter)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.Btn_Pickup_Properties)
        Me.TabPage1.Controls.Add(Me.Pickup)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(286, 471)
        Me.TabPage1.TabIndex = 3
        Me.TabPage1.Text = "Pickups"
        '
        'Btn_Pickup_Filter
        '
        Me.Btn_Pickup_Filter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Pickup_Filter.Image = CType(resources.GetObject("Btn_Pickup_Filter.Image"), System.Drawing.Image)
        Me.Btn_Pickup_Filter.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Pickup_Filter.Location = New System.Drawing.Point(211, 6)
        Me.Btn_Pickup_Filter.Name = "Btn_Pickup_Filter"
        Me.Btn_Pickup_Filter.Size = New System.Drawing.Size(33, 33)
        Me.Btn_Pickup_Filter.TabIndex = 2
        Me.Btn_Pickup_Filter.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Btn_Pickup_Filter, "Filter Pickups")
        Me.Btn_Pickup_Filter.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(11, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(206, 18)
        Me.Label1.TabIndex = 499
        Me.Label1.Text = "All Pickup People"
        '
        'Btn_Pickup_Properties
        '
        Me.Btn_Pickup_Properties.Enabled = False
        Me.Btn_Pickup_Properties.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Pickup_Properties.Image = CType(resources.GetObject("Btn_Pickup_Properties.Image"), System.Drawing.Image)
        Me.Btn_Pickup_Properties.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Pickup_Properties.Location = New System.Drawing.Point(246, 6)
        Me.Btn_Pickup_Properties.Name = "Btn_Pickup_Properties"
        Me.Btn_Pickup_Properties.Size = New System.Drawing.Size(33, 33)
        Me.Btn_Pickup_Properties.TabIndex = 1
        Me.Btn_Pickup_Properties.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Btn_Pickup_Properties, "Pickup Properties")
        Me.Btn_Pickup_Properties.UseVisualStyleBackColor = True
        '
        'Pickup
        '
        Me.Pickup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pickup.FormattingEnabled = True
        Me.Pickup.ItemHeight = 16
        Me.Pickup.Location = New System.Drawing.Point(9, 45)
        Me.Pickup.Name = "Pickup"
        Me.Pickup.Size = New System.Drawing.Size(269, 420)
        Me.Pickup.TabIndex = 0
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.Pickup_Pc)
        Me.TabPage2.Controls.Add(Me.Panel_Pickup_PC)
        Me.TabPage2.Controls.Add(Me.btn_filters_Parent)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(286, 471)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "All Families"
        '
        'Pickup_Pc
        '
        Me.Pickup_Pc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pickup_Pc.FormattingEnabled = True
        Me.Pickup_Pc.ItemHeight = 16
        Me.Pickup_Pc.Location = New System.Drawing.Point(9, 45)
        Me.Pickup_Pc.Name = "Pickup_Pc"
        Me.Pickup_Pc.Size = New System.Drawing.Size(269, 420)
        Me.Pickup_Pc.TabIndex = 3
        '
        'Panel_Pickup_PC
        '
        Me.Panel_Pickup_PC.Controls.Add(Me.Btn_Pickup_From_DB)
        Me.Panel_Pickup_PC.Enabled = False
        Me.Panel_Pickup_PC.Location = New System.Drawing.Point(244, 3)
        Me.Panel_Pickup_PC.Name = "Panel_Pickup_PC"
        Me.Panel_Pickup_PC.Size = New System.Drawing.Size(45, 38)
        Me.Panel_Pickup_PC.TabIndex = 463
        '
        'Btn_Pickup_From_DB
        '
        Me.Btn_Pickup_From_DB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Pickup_From_DB.Image = CType(resources.GetObject("Btn_Pickup_From_DB.Image"), System.Drawing.Image)
        Me.Btn_Pickup_From_DB.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Pickup_From_DB.Location = New System.Drawing.Point(2, 3)
        Me.Btn_Pickup_From_DB.Name = "Btn_Pickup_From_DB"
        Me.Btn_Pickup_From_DB.Size = New System.Drawing.Size(33, 33)
        Me.Btn_Pickup_From_DB.TabIndex = 4
        Me.Btn_Pickup_From_DB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Btn_Pickup_From_DB, "Pickup Properties")
        Me.Btn_Pickup_From_DB.UseVisualStyleBackColor = True
        '
        'btn_filters_Parent
        '
        Me.btn_filters_Parent.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_filters_Parent.Image = CType(resources.GetObject("btn_filters_Parent.Image"), System.Drawing.Image)
        Me.btn_filters_Parent.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_filters_Parent.Location = New System.Drawing.Point(211, 6)
        Me.btn_filters_Parent.Name = "btn_filters_Parent"
        Me.btn_filters_Parent.Size = New System.Drawing.Size(33, 33)
        Me.btn_filters_Parent.TabIndex = 5
        Me.btn_filters_Parent.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.btn_filters_Parent, "Filter Families")
        Me.btn_filters_Parent.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage3.Controls.Add(Me.Pickup_Visitor)
        Me.TabPage3.Controls.Add(Me.Btn_Visitor_Add)
        Me.TabPage3.Controls.Add(Me.Panel_Pickup_Visitors)
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(286, 471)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Visiting"
        '
        'Pickup_Visitor
        '
        Me.Pickup_Visitor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pickup_Visitor.FormattingEnabled = True
        Me.Pickup_Visitor.ItemHeight = 16
        Me.Pickup_Visitor.Location = New System.Drawing.Point(9, 45)
        Me.Pickup_Visitor.Name = "Pickup_Visitor"
        Me.Pickup_Visitor.Size = New System.Drawing.Size(269, 420)
        Me.Pickup_Visitor.TabIndex = 6
        '
        'Btn_Visitor_Add
        '
        Me.Btn_Visitor_Add.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Visitor_Add.ForeColor = System.Drawing.Color.Black
        Me.Btn_Visitor_Add.Image = CType(resources.GetObject("Btn_Visitor_Add.Image"), System.Drawing.Image)
        Me.Btn_Visitor_Add.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Visitor_Add.Location = New System.Drawing.Point(9, 6)
        Me.Btn_Visitor_Add.Name = "Btn_Visitor_Add"
        Me.Btn_Visitor_Add.Size = New System.Drawing.Size(107, 33)
        Me.Btn_Visitor_Add.TabIndex = 9
        Me.Btn_Visitor_Add.Text = "New Visitor"
        Me.Btn_Visitor_Add.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Btn_Visitor_Add, "Create a New Visiting Pickup")
        Me.Btn_Visitor_Add.UseVisualStyleBackColor = True
        '
        'Panel_Pickup_Visitors
        '
        Me.Panel_Pickup_Visitors.Controls.Add(Me.Btn_Visitor_Properties)
        Me.Panel_Pickup_Visitors.Controls.Add(Me.Btn_Visitor_Delete)
        Me.Panel_Pickup_Visitors.Enabled = False
        Me.Panel_Pickup_Visitors.Location = New System.Drawing.Point(208, 3)
        Me.Panel_Pickup_Visitors.Name = "Panel_Pickup_Visitors"
        Me.Panel_Pickup_Visitors.Size = New System.Drawing.Size(80, 38)
        Me.Panel_Pickup_Visitors.TabIndex = 462
        '
        'Btn_Visitor_Properties
        '
        Me.Btn_Visitor_Properties.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Visitor_Properties.Image = CType(resources.GetObject("Btn_Visitor_Properties.Image"), System.Drawing.Image)
        Me.Btn_Visitor_Properties.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Visitor_Properties.Location = New System.Drawing.Point(38, 3)
        Me.Btn_Visitor_Properties.Name = "Btn_Visitor_Properties"
        Me.Btn_Visitor_Properties.Size = New System.Drawing.Size(33, 33)
        Me.Btn_Visitor_Properties.TabIndex = 7
        Me.Btn_Visitor_Properties.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Btn_Visitor_Properties, "Pickup Properties")
        Me.Btn_Visitor_Properties.UseVisualStyleBackColor = True
        '
        'Btn_Visitor_Delete
        '
        Me.Btn_Visitor_Delete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Visitor_Delete.Image = CType(resources.GetObject("Btn_Visitor_Delete.Image"), System.Drawing.Image)
        Me.Btn_Visitor_Delete.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Visitor_Delete.Location = New System.Drawing.Point(3, 3)
        Me.Btn_Visitor_Delete.Name = "Btn_Visitor_Delete"
        Me.Btn_Visitor_Delete.Size = New System.Drawing.Size(33, 33)
        Me.Btn_Visitor_Delete.TabIndex = 8
        Me.Btn_Visitor_Delete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Btn_Visitor_Delete, "Delete Pickup")
        Me.Btn_Visitor_Delete.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Student_Tab)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Navy
        Me.GroupBox1.Location = New System.Drawing.Point(332, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(306, 531)
        Me.GroupBox1.TabIndex = 470
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Step 2 - Choose the Students"
        '
        'Student_Tab
        '
        Me.Student_Tab.Controls.Add(Me.TabPage8)
        Me.Student_Tab.Controls.Add(Me.TabPage4)
        Me.Student_Tab.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Student_Tab.ItemSize = New System.Drawing.Size(97, 21)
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
        Me.TabPage8.Controls.Add(Me.Link_Files)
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
        'Link_Files
        '
        Me.Link_Files.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Link_Files.FormattingEnabled = True
        Me.Link_Files.Location = New System.Drawing.Point(9, 45)
        Me.Link_Files.Name = "Link_Files"
        Me.Link_Files.Size = New System.Drawing.Size(269, 429)
        Me.Link_Files.TabIndex = 10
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
        Me.Label_All_Student.Location = New System.Drawing.Point(10, 7)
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
        Me.Btn_All_link_filter.Location = New System.Drawing.Point(209, 6)
        Me.Btn_All_link_filter.Name = "Btn_All_link_filter"
        Me.Btn_All_link_filter.Size = New System.Drawing.Size(33, 33)
        Me.Btn_All_link_filter.TabIndex = 12
        Me.Btn_All_link_filter.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Btn_All_link_filter, "Filter Students")
        Me.Btn_All_link_filter.UseVisualStyleBackColor = True
        '
        'Panel_Link_Files
        '
        Me.Panel_Link_Files.Controls.Add(Me.Btn_All_Link_Filters)
        Me.Panel_Link_Files.Enabled = False
        Me.Panel_Link_Files.Location = New System.Drawing.Point(244, 3)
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
        Me.Btn_All_Link_Filters.TabIndex = 11
        Me.Btn_All_Link_Filters.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Btn_All_Link_Filters, "Student Properties")
        Me.Btn_All_Link_Filters.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage4.Controls.Add(Me.Student_Db)
        Me.TabPage4.Controls.Add(Me.Panel_Student_DB)
        Me.TabPage4.Controls.Add(Me.btn_Filter_Student)
        Me.TabPage4.Location = New System.Drawing.Point(4, 25)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(286, 471)
        Me.TabPage4.TabIndex = 0
        Me.TabPage4.Text = "All Families"
        '
        'Student_Db
        '
        Me.Student_Db.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Student_Db.FormattingEnabled = True
        Me.Student_Db.Location = New System.Drawing.Point(9, 45)
        Me.Student_Db.Name = "Student_Db"
        Me.Student_Db.Size = New System.Drawing.Size(269, 429)
        Me.Student_Db.TabIndex = 13
        '
        'Panel_Student_DB
        '
        Me.Panel_Student_DB.Controls.Add(Me.btn_Student_Properties)
        Me.Panel_Student_DB.Enabled = False
        Me.Panel_Student_DB.Location = New System.Drawing.Point(243, 3)
        Me.Panel_Student_DB.Name = "Panel_Student_DB"
        Me.Panel_Student_DB.Size = New System.Drawing.Size(44, 38)
        Me.Panel_Student_DB.TabIndex = 464
        '
        'btn_Student_Properties
        '
        Me.btn_Student_Properties.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Student_Properties.Image = CType(resources.GetObject("btn_Student_Properties.Image"), System.Drawing.Image)
        Me.btn_Student_Properties.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Student_Properties.Location = New System.Drawing.Point(2, 3)
        Me.btn_Student_Properties.Name = "btn_Student_Properties"
        Me.btn_Student_Properties.Size = New System.Drawing.Size(33, 33)
        Me.btn_Student_Properties.TabIndex = 14
        Me.btn_Student_Properties.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.btn_Student_Properties, "Student Properties")
        Me.btn_Student_Properties.UseVisualStyleBackColor = True
        '
        'btn_Filter_Student
        '
        Me.btn_Filter_Student.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Filter_Student.Image = CType(resources.GetObject("btn_Filter_Student.Image"), System.Drawing.Image)
        Me.btn_Filter_Student.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Filter_Student.Location = New System.Drawing.Point(209, 6)
        Me.btn_Filter_Student.Name = "btn_Filter_Student"
        Me.btn_Filter_Student.Size = New System.Drawing.Size(33, 33)
        Me.btn_Filter_Student.TabIndex = 15
        Me.btn_Filter_Student.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.btn_Filter_Student, "Filter Families")
        Me.btn_Filter_Student.UseVisualStyleBackColor = True
        '
        'Student_Visitor
        '
        Me.Student_Visitor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Student_Visitor.FormattingEnabled = True
        Me.Student_Visitor.ItemHeight = 16
        Me.Student_Visitor.Location = New System.Drawing.Point(9, 95)
        Me.Student_Visitor.Name = "Student_Visitor"
        Me.Student_Visitor.Size = New System.Drawing.Size(269, 420)
        Me.Student_Visitor.TabIndex = 16
        '
        'Panel_Student_Visitor
        '
        Me.Panel_Student_Visitor.Controls.Add(Me.btn_Student_Visitor_Properties)
        Me.Panel_Student_Visitor.Controls.Add(Me.btn_Student_Visitor_Delete)
        Me.Panel_Student_Visitor.Enabled = False
        Me.Panel_Student_Visitor.Location = New System.Drawing.Point(202, 51)
        Me.Panel_Student_Visitor.Name = "Panel_Student_Visitor"
        Me.Panel_Student_Visitor.Size = New System.Drawing.Size(76, 38)
        Me.Panel_Student_Visitor.TabIndex = 465
        '
        'btn_Student_Visitor_Properties
        '
        Me.btn_Student_Visitor_Properties.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Student_Visitor_Properties.Image = CType(resources.GetObject("btn_Student_Visitor_Properties.Image"), System.Drawing.Image)
        Me.btn_Student_Visitor_Properties.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Student_Visitor_Properties.Location = New System.Drawing.Point(37, 3)
        Me.btn_Student_Visitor_Properties.Name = "btn_Student_Visitor_Properties"
        Me.btn_Student_Visitor_Properties.Size = New System.Drawing.Size(33, 33)
        Me.btn_Student_Visitor_Properties.TabIndex = 17
        Me.btn_Student_Visitor_Properties.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.btn_Student_Visitor_Properties, "Visiting Student Properties")
        Me.btn_Student_Visitor_Properties.UseVisualStyleBackColor = True
        '
        'btn_Student_Visitor_Delete
        '
        Me.btn_Student_Visitor_Delete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Student_Visitor_Delete.Image = CType(resources.GetObject("btn_Student_Visitor_Delete.Image"), System.Drawing.Image)
        Me.btn_Student_Visitor_Delete.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Student_Visitor_Delete.Location = New System.Drawing.Point(2, 3)
        Me.btn_Student_Visitor_Delete.Name = "btn_Student_Visitor_Delete"
        Me.btn_Student_Visitor_Delete.Size = New System.Drawing.Size(33, 33)
        Me.btn_Student_Visitor_Delete.TabIndex = 18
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
        Me.btn_Student_Add.Location = New System.Drawing.Point(9, 25)
        Me.btn_Student_Add.Name = "btn_Student_Add"
        Me.btn_Student_Add.Size = New System.Drawing.Size(107, 33)
        Me.btn_Student_Add.TabIndex = 19
        Me.btn_Student_Add.Text = "New Visitor"
        Me.btn_Student_Add.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.btn_Student_Add, "Create a New Visiting Student")
        Me.btn_Student_Add.UseVisualStyleBackColor = True
        '
        'Btn_help
        '
        Me.Btn_help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_help.Image = CType(resources.GetObject("Btn_help.Image"), System.Drawing.Image)
        Me.Btn_help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_help.Location = New System.Drawing.Point(602, 548)
        Me.Btn_help.Name = "Btn_help"
        Me.Btn_help.Size = New System.Drawing.Size(110, 43)
        Me.Btn_help.TabIndex = 22
        Me.Btn_help.Text = "&Help"
        Me.Btn_help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_help.UseVisualStyleBackColor = True
        '
        'Btn_Create_Link
        '
        Me.Btn_Create_Link.Enabled = False
        Me.Btn_Create_Link.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Create_Link.Image = CType(resources.GetObject("Btn_Create_Link.Image"), System.Drawing.Image)
        Me.Btn_Create_Link.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Create_Link.Location = New System.Drawing.Point(718, 549)
        Me.Btn_Create_Link.Name = "Btn_Create_Link"
        Me.Btn_Create_Link.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Create_Link.TabIndex = 20
        Me.Btn_Create_Link.Text = "C&reate" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Pickup"
        Me.Btn_Create_Link.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Create_Link.UseVisualStyleBackColor = True
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(834, 549)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 21
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'Dont_Exit
        '
        Me.Dont_Exit.AutoSize = True
        Me.Dont_Exit.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Dont_Exit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dont_Exit.Location = New System.Drawing.Point(396, 560)
        Me.Dont_Exit.Name = "Dont_Exit"
        Me.Dont_Exit.Size = New System.Drawing.Size(188, 20)
        Me.Dont_Exit.TabIndex = 23
        Me.Dont_Exit.Text = "Dont Exit after Creating Link"
        Me.Dont_Exit.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(28, 548)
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
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Student_Visitor)
        Me.GroupBox2.Controls.Add(Me.btn_Student_Add)
        Me.GroupBox2.Controls.Add(Me.Panel_Student_Visitor)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.Navy
        Me.GroupBox2.Location = New System.Drawing.Point(654, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(290, 531)
        Me.GroupBox2.TabIndex = 518
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Manage Visiting Students"
        '
        'Link_C_Pickup_Student
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(956, 600)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Dont_Exit)
        Me.Controls.Add(Me.Btn_help)
        Me.Controls.Add(Me.Btn_Create_Link)
        Me.Controls.Add(Me.Btn_Close)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Step3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "Link_C_Pickup_Student"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "366"
        Me.Text = "Create a New Pickup"
        Me.Step3.ResumeLayout(False)
        Me.Pickup_Tab.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.Panel_Pickup_PC.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.Panel_Pickup_Visitors.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.Student_Tab.ResumeLayout(False)
        Me.TabPage8.ResumeLayout(False)
        Me.Panel_Link_Files.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.Panel_Student_DB.ResumeLayout(False)
        Me.Panel_Student_Visitor.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Step3 As System.Windows.Forms.GroupBox
    Friend WithEvents Pickup_Tab As System.Windows.Forms.TabControl
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents btn_filters_Parent As System.Windows.Forms.Button
    Friend WithEvents Panel_Pickup_PC As System.Windows.Forms.Panel
    Friend WithEvents Btn_Pickup_From_DB As System.Windows.Forms.Button
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Btn_Visitor_Add As System.Windows.Forms.Button
    Friend WithEvents Panel_Pickup_Visitors As System.Windows.Forms.Panel
    Friend WithEvents Btn_Visitor_Properties As System.Windows.Forms.Button
    Friend WithEvents Btn_Visitor_Delete As System.Windows.Forms.Button
    Friend WithEvents Pickup_Pc As System.Windows.Forms.ListBox
    Friend WithEvents Pickup_Visitor As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Student_Tab As TabControl
    Friend WithEvents TabPage8 As TabPage
    Friend WithEvents Label_no_pickup As Label
    Friend WithEvents Label_All_Student As Label
    Friend WithEvents Btn_All_link_filter As Button
    Friend WithEvents Panel_Link_Files As Panel
    Friend WithEvents Btn_All_Link_Filters As Button
    Friend WithEvents TabPage4 As TabPage
    Friend WithEvents Panel_Student_DB As Panel
    Friend WithEvents btn_Student_Properties As Button
    Friend WithEvents btn_Filter_Student As Button
    Friend WithEvents Panel_Student_Visitor As Panel
    Friend WithEvents btn_Student_Visitor_Properties As Button
    Friend WithEvents btn_Student_Visitor_Delete As Button
    Friend WithEvents btn_Student_Add As Button
    Friend WithEvents Link_Files As CheckedListBox
    Friend WithEvents Student_Db As CheckedListBox
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents Pickup As ListBox
    Friend WithEvents Btn_Pickup_Properties As Button
    Friend WithEvents Btn_help As Button
    Friend WithEvents Btn_Create_Link As Button
    Friend WithEvents Btn_Close As Button
    Friend WithEvents Btn_Pickup_Filter As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents Dont_Exit As CheckBox
    Friend WithEvents Student_Visitor As ListBox
    Friend WithEvents Label3 As Label
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents GroupBox2 As GroupBox
End Class
