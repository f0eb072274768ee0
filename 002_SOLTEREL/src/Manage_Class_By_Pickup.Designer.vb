<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Manage_Class_By_Pickup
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Manage_Class_By_Pickup))
        Me.Student = New System.Windows.Forms.ListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Btn_Create_Link = New System.Windows.Forms.Button()
        Me.Btn_Student_Properties = New System.Windows.Forms.Button()
        Me.Pickup = New System.Windows.Forms.ListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Preview_image = New System.Windows.Forms.PictureBox()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Radio_Editor = New System.Windows.Forms.RadioButton()
        Me.Btn_Update = New System.Windows.Forms.Button()
        Me.R_Webcam = New System.Windows.Forms.RadioButton()
        Me.Pin_panel = New System.Windows.Forms.GroupBox()
        Me.Pin_Status = New System.Windows.Forms.Label()
        Me.btn_Pin = New System.Windows.Forms.Button()
        Me.Class_Active = New System.Windows.Forms.ListBox()
        Me.All_Class = New System.Windows.Forms.CheckBox()
        Me.Pickup_Links = New System.Windows.Forms.Panel()
        Me.Btn_Break = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Btn_Pickup_Properties = New System.Windows.Forms.Button()
        Me.btn_link = New System.Windows.Forms.Button()
        Me.Btn_help = New System.Windows.Forms.Button()
        Me.btn_delete = New System.Windows.Forms.Button()
        Me.Btn_Cancel_Pin = New System.Windows.Forms.Button()
        Me.btn_Student_Delete = New System.Windows.Forms.Button()
        Me.Missing_pickup = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Department = New System.Windows.Forms.ComboBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btn_Class_property = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        CType(Me.Preview_image, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.Pin_panel.SuspendLayout()
        Me.Pickup_Links.SuspendLayout()
        Me.SuspendLayout()
        '
        'Student
        '
        Me.Student.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Student.FormattingEnabled = True
        Me.Student.ItemHeight = 16
        Me.Student.Location = New System.Drawing.Point(297, 39)
        Me.Student.Name = "Student"
        Me.Student.Size = New System.Drawing.Size(281, 420)
        Me.Student.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(294, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 16)
        Me.Label1.TabIndex = 453
        Me.Label1.Text = "Student"
        '
        'Btn_Create_Link
        '
        Me.Btn_Create_Link.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Create_Link.Image = CType(resources.GetObject("Btn_Create_Link.Image"), System.Drawing.Image)
        Me.Btn_Create_Link.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Create_Link.Location = New System.Drawing.Point(623, 469)
        Me.Btn_Create_Link.Name = "Btn_Create_Link"
        Me.Btn_Create_Link.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Create_Link.TabIndex = 16
        Me.Btn_Create_Link.Text = "Build " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "&Links"
        Me.Btn_Create_Link.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Create_Link.UseVisualStyleBackColor = True
        '
        'Btn_Student_Properties
        '
        Me.Btn_Student_Properties.Enabled = False
        Me.Btn_Student_Properties.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Student_Properties.Image = CType(resources.GetObject("Btn_Student_Properties.Image"), System.Drawing.Image)
        Me.Btn_Student_Properties.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Student_Properties.Location = New System.Drawing.Point(545, 5)
        Me.Btn_Student_Properties.Name = "Btn_Student_Properties"
        Me.Btn_Student_Properties.Size = New System.Drawing.Size(33, 33)
        Me.Btn_Student_Properties.TabIndex = 6
        Me.Btn_Student_Properties.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Btn_Student_Properties, "Student Properties")
        Me.Btn_Student_Properties.UseVisualStyleBackColor = True
        '
        'Pickup
        '
        Me.Pickup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pickup.FormattingEnabled = True
        Me.Pickup.ItemHeight = 16
        Me.Pickup.Location = New System.Drawing.Point(7, 36)
        Me.Pickup.Name = "Pickup"
        Me.Pickup.Size = New System.Drawing.Size(269, 84)
        Me.Pickup.TabIndex = 9
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(4, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(95, 16)
        Me.Label2.TabIndex = 476
        Me.Label2.Text = "Pickup Person"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Preview_image)
        Me.Panel1.Location = New System.Drawing.Point(46, 143)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(190, 144)
        Me.Panel1.TabIndex = 477
        '
        'Preview_image
        '
        Me.Preview_image.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Preview_image.Location = New System.Drawing.Point(1, 1)
        Me.Preview_image.Name = "Preview_image"
        Me.Preview_image.Size = New System.Drawing.Size(186, 140)
        Me.Preview_image.TabIndex = 448
        Me.Preview_image.TabStop = False
        Me.Preview_image.Visible = False
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(739, 469)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 0
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Radio_Editor)
        Me.GroupBox1.Controls.Add(Me.Btn_Update)
        Me.GroupBox1.Controls.Add(Me.R_Webcam)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(7, 297)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(269, 77)
        Me.GroupBox1.TabIndex = 482
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Add/Change Image Via..."
        '
        'Radio_Editor
        '
        Me.Radio_Editor.AutoSize = True
        Me.Radio_Editor.Checked = True
        Me.Radio_Editor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Radio_Editor.Location = New System.Drawing.Point(18, 24)
        Me.Radio_Editor.Name = "Radio_Editor"
        Me.Radio_Editor.Size = New System.Drawing.Size(102, 20)
        Me.Radio_Editor.TabIndex = 12
        Me.Radio_Editor.TabStop = True
        Me.Radio_Editor.Text = "Image Editor"
        Me.Radio_Editor.UseVisualStyleBackColor = True
        '
        'Btn_Update
        '
        Me.Btn_Update.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Update.Image = CType(resources.GetObject("Btn_Update.Image"), System.Drawing.Image)
        Me.Btn_Update.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Update.Location = New System.Drawing.Point(145, 21)
        Me.Btn_Update.Name = "Btn_Update"
        Me.Btn_Update.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Update.TabIndex = 14
        Me.Btn_Update.Text = "Load" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "&Image"
        Me.Btn_Update.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Update.UseVisualStyleBackColor = True
        '
        'R_Webcam
        '
        Me.R_Webcam.AutoSize = True
        Me.R_Webcam.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.R_Webcam.Location = New System.Drawing.Point(18, 48)
        Me.R_Webcam.Name = "R_Webcam"
        Me.R_Webcam.Size = New System.Drawing.Size(83, 20)
        Me.R_Webcam.TabIndex = 13
        Me.R_Webcam.TabStop = True
        Me.R_Webcam.Text = "WebCam"
        Me.R_Webcam.UseVisualStyleBackColor = True
        '
        'Pin_panel
        '
        Me.Pin_panel.Controls.Add(Me.Pin_Status)
        Me.Pin_panel.Controls.Add(Me.btn_Pin)
        Me.Pin_panel.Enabled = False
        Me.Pin_panel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pin_panel.Location = New System.Drawing.Point(7, 380)
        Me.Pin_panel.Name = "Pin_panel"
        Me.Pin_panel.Size = New System.Drawing.Size(269, 77)
        Me.Pin_panel.TabIndex = 483
        Me.Pin_panel.TabStop = False
        Me.Pin_panel.Text = "P.I.N. for Collecting the Student(s)..."
        '
        'Pin_Status
        '
        Me.Pin_Status.ForeColor = System.Drawing.Color.Navy
        Me.Pin_Status.Location = New System.Drawing.Point(3, 21)
        Me.Pin_Status.Name = "Pin_Status"
        Me.Pin_Status.Size = New System.Drawing.Size(142, 43)
        Me.Pin_Status.TabIndex = 459
        Me.Pin_Status.Text = "Currently NO P.I.N."
        Me.Pin_Status.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn_Pin
        '
        Me.btn_Pin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Pin.Image = CType(resources.GetObject("btn_Pin.Image"), System.Drawing.Image)
        Me.btn_Pin.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Pin.Location = New System.Drawing.Point(145, 21)
        Me.btn_Pin.Name = "btn_Pin"
        Me.btn_Pin.Size = New System.Drawing.Size(110, 43)
        Me.btn_Pin.TabIndex = 15
        Me.btn_Pin.Text = "Set P.I.N."
        Me.btn_Pin.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Pin.UseVisualStyleBackColor = True
        '
        'Class_Active
        '
        Me.Class_Active.Enabled = False
        Me.Class_Active.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Class_Active.FormattingEnabled = True
        Me.Class_Active.ItemHeight = 16
        Me.Class_Active.Location = New System.Drawing.Point(12, 68)
        Me.Class_Active.Name = "Class_Active"
        Me.Class_Active.Size = New System.Drawing.Size(269, 388)
        Me.Class_Active.TabIndex = 1
        '
        'All_Class
        '
        Me.All_Class.AutoSize = True
        Me.All_Class.Checked = True
        Me.All_Class.CheckState = System.Windows.Forms.CheckState.Checked
        Me.All_Class.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.All_Class.Location = New System.Drawing.Point(12, 12)
        Me.All_Class.Name = "All_Class"
        Me.All_Class.Size = New System.Drawing.Size(194, 20)
        Me.All_Class.TabIndex = 4
        Me.All_Class.Text = "View All Students in Classes"
        Me.All_Class.UseVisualStyleBackColor = True
        '
        'Pickup_Links
        '
        Me.Pickup_Links.Controls.Add(Me.Btn_Break)
        Me.Pickup_Links.Controls.Add(Me.Label3)
        Me.Pickup_Links.Controls.Add(Me.Btn_Pickup_Properties)
        Me.Pickup_Links.Controls.Add(Me.Pin_panel)
        Me.Pickup_Links.Controls.Add(Me.GroupBox1)
        Me.Pickup_Links.Controls.Add(Me.Panel1)
        Me.Pickup_Links.Controls.Add(Me.Label2)
        Me.Pickup_Links.Controls.Add(Me.Pickup)
        Me.Pickup_Links.Enabled = False
        Me.Pickup_Links.Location = New System.Drawing.Point(587, 3)
        Me.Pickup_Links.Name = "Pickup_Links"
        Me.Pickup_Links.Size = New System.Drawing.Size(285, 466)
        Me.Pickup_Links.TabIndex = 487
        '
        'Btn_Break
        '
        Me.Btn_Break.Enabled = False
        Me.Btn_Break.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Break.Image = CType(resources.GetObject("Btn_Break.Image"), System.Drawing.Image)
        Me.Btn_Break.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Break.Location = New System.Drawing.Point(208, 2)
        Me.Btn_Break.Name = "Btn_Break"
        Me.Btn_Break.Size = New System.Drawing.Size(33, 33)
        Me.Btn_Break.TabIndex = 11
        Me.Btn_Break.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Btn_Break, "Break Pickup Link")
        Me.Btn_Break.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(7, 123)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(269, 16)
        Me.Label3.TabIndex = 484
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Btn_Pickup_Properties
        '
        Me.Btn_Pickup_Properties.Enabled = False
        Me.Btn_Pickup_Properties.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Pickup_Properties.Image = CType(resources.GetObject("Btn_Pickup_Properties.Image"), System.Drawing.Image)
        Me.Btn_Pickup_Properties.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Pickup_Properties.Location = New System.Drawing.Point(243, 2)
        Me.Btn_Pickup_Properties.Name = "Btn_Pickup_Properties"
        Me.Btn_Pickup_Properties.Size = New System.Drawing.Size(33, 33)
        Me.Btn_Pickup_Properties.TabIndex = 10
        Me.Btn_Pickup_Properties.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Btn_Pickup_Properties, "Pickup Properties")
        Me.Btn_Pickup_Properties.UseVisualStyleBackColor = True
        '
        'btn_link
        '
        Me.btn_link.Enabled = False
        Me.btn_link.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_link.Image = CType(resources.GetObject("btn_link.Image"), System.Drawing.Image)
        Me.btn_link.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_link.Location = New System.Drawing.Point(475, 5)
        Me.btn_link.Name = "btn_link"
        Me.btn_link.Size = New System.Drawing.Size(33, 33)
        Me.btn_link.TabIndex = 8
        Me.btn_link.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.btn_link, "Add a New Pickup")
        Me.btn_link.UseVisualStyleBackColor = True
        '
        'Btn_help
        '
        Me.Btn_help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_help.Image = CType(resources.GetObject("Btn_help.Image"), System.Drawing.Image)
        Me.Btn_help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_help.Location = New System.Drawing.Point(391, 469)
        Me.Btn_help.Name = "Btn_help"
        Me.Btn_help.Size = New System.Drawing.Size(110, 43)
        Me.Btn_help.TabIndex = 17
        Me.Btn_help.Text = "&Help"
        Me.Btn_help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_help.UseVisualStyleBackColor = True
        '
        'btn_delete
        '
        Me.btn_delete.Enabled = False
        Me.btn_delete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_delete.Image = CType(resources.GetObject("btn_delete.Image"), System.Drawing.Image)
        Me.btn_delete.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_delete.Location = New System.Drawing.Point(638, 555)
        Me.btn_delete.Name = "btn_delete"
        Me.btn_delete.Size = New System.Drawing.Size(110, 43)
        Me.btn_delete.TabIndex = 491
        Me.btn_delete.Text = "&Delete" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Image"
        Me.btn_delete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_delete.UseVisualStyleBackColor = True
        '
        'Btn_Cancel_Pin
        '
        Me.Btn_Cancel_Pin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Cancel_Pin.Image = CType(resources.GetObject("Btn_Cancel_Pin.Image"), System.Drawing.Image)
        Me.Btn_Cancel_Pin.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Cancel_Pin.Location = New System.Drawing.Point(497, 555)
        Me.Btn_Cancel_Pin.Name = "Btn_Cancel_Pin"
        Me.Btn_Cancel_Pin.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Cancel_Pin.TabIndex = 492
        Me.Btn_Cancel_Pin.Text = "Cancel" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "P.I.N."
        Me.Btn_Cancel_Pin.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Cancel_Pin.UseVisualStyleBackColor = True
        '
        'btn_Student_Delete
        '
        Me.btn_Student_Delete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Student_Delete.Image = CType(resources.GetObject("btn_Student_Delete.Image"), System.Drawing.Image)
        Me.btn_Student_Delete.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Student_Delete.Location = New System.Drawing.Point(510, 5)
        Me.btn_Student_Delete.Name = "btn_Student_Delete"
        Me.btn_Student_Delete.Size = New System.Drawing.Size(33, 33)
        Me.btn_Student_Delete.TabIndex = 7
        Me.btn_Student_Delete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.btn_Student_Delete, "Delete Student")
        Me.btn_Student_Delete.UseVisualStyleBackColor = True
        '
        'Missing_pickup
        '
        Me.Missing_pickup.AutoSize = True
        Me.Missing_pickup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Missing_pickup.Location = New System.Drawing.Point(12, 481)
        Me.Missing_pickup.Name = "Missing_pickup"
        Me.Missing_pickup.Size = New System.Drawing.Size(231, 20)
        Me.Missing_pickup.TabIndex = 18
        Me.Missing_pickup.Text = "Display Students missing a pickup"
        Me.Missing_pickup.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(294, 462)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 13)
        Me.Label4.TabIndex = 514
        Me.Label4.Text = "(v) = Visitor"
        '
        'Department
        '
        Me.Department.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Department.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Department.FormattingEnabled = True
        Me.Department.Location = New System.Drawing.Point(12, 38)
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
        Me.btn_Class_property.Location = New System.Drawing.Point(507, 469)
        Me.btn_Class_property.Name = "btn_Class_property"
        Me.btn_Class_property.Size = New System.Drawing.Size(110, 43)
        Me.btn_Class_property.TabIndex = 515
        Me.btn_Class_property.Text = "&Teachers"
        Me.btn_Class_property.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Class_property.UseVisualStyleBackColor = True
        '
        'Manage_Class_By_Pickup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(874, 519)
        Me.ControlBox = False
        Me.Controls.Add(Me.btn_Class_property)
        Me.Controls.Add(Me.Department)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.btn_link)
        Me.Controls.Add(Me.Missing_pickup)
        Me.Controls.Add(Me.btn_Student_Delete)
        Me.Controls.Add(Me.Btn_Cancel_Pin)
        Me.Controls.Add(Me.btn_delete)
        Me.Controls.Add(Me.Btn_help)
        Me.Controls.Add(Me.Pickup_Links)
        Me.Controls.Add(Me.All_Class)
        Me.Controls.Add(Me.Class_Active)
        Me.Controls.Add(Me.Btn_Close)
        Me.Controls.Add(Me.Student)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Btn_Create_Link)
        Me.Controls.Add(Me.Btn_Student_Properties)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Manage_Class_By_Pickup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "330"
        Me.Text = "Manage Class Pickups"
        Me.Panel1.ResumeLayout(False)
        CType(Me.Preview_image, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Pin_panel.ResumeLayout(False)
        Me.Pickup_Links.ResumeLayout(False)
        Me.Pickup_Links.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Student As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Btn_Create_Link As Button
    Friend WithEvents Btn_Student_Properties As Button
    Friend WithEvents Pickup As ListBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Btn_Close As Button
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Radio_Editor As RadioButton
    Friend WithEvents Btn_Update As Button
    Friend WithEvents R_Webcam As RadioButton
    Friend WithEvents Pin_panel As GroupBox
    Friend WithEvents Pin_Status As Label
    Friend WithEvents btn_Pin As Button
    Friend WithEvents Class_Active As ListBox
    Friend WithEvents All_Class As CheckBox
    Friend WithEvents Pickup_Links As Panel
    Friend WithEvents Btn_Pickup_Properties As Button
    Friend WithEvents Label3 As Label
    Friend WithEvents Btn_help As Button
    Friend WithEvents Preview_image As PictureBox
    Friend WithEvents btn_delete As Button
    Friend WithEvents Btn_Cancel_Pin As Button
    Friend WithEvents btn_Student_Delete As Button
    Friend WithEvents Missing_pickup As CheckBox
    Friend WithEvents Btn_Break As Button
    Friend WithEvents btn_link As Button
    Friend WithEvents Label4 As Label
    Friend WithEvents Department As ComboBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btn_Class_property As System.Windows.Forms.Button
End Class
