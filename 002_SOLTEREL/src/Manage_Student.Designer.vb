<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Manage_Student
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Manage_Student))
        Me.Btn_help = New System.Windows.Forms.Button()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.Student = New System.Windows.Forms.ListBox()
        Me.Class_Attach = New System.Windows.Forms.CheckedListBox()
        Me.Panel_Portrait = New System.Windows.Forms.Panel()
        Me.medical = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Comments = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Preview_image = New System.Windows.Forms.PictureBox()
        Me.Violence = New System.Windows.Forms.CheckBox()
        Me.Protection = New System.Windows.Forms.CheckBox()
        Me.Custody_Alert = New System.Windows.Forms.CheckBox()
        Me.Image_Setup_Groupbox = New System.Windows.Forms.GroupBox()
        Me.Radio_Editor = New System.Windows.Forms.RadioButton()
        Me.Btn_Update = New System.Windows.Forms.Button()
        Me.R_Webcam = New System.Windows.Forms.RadioButton()
        Me.Btn_Student_Properties = New System.Windows.Forms.Button()
        Me.Btn_Load = New System.Windows.Forms.Button()
        Me.btn_delete = New System.Windows.Forms.Button()
        Me.btn_Student_Delete = New System.Windows.Forms.Button()
        Me.btn_Filter_Student = New System.Windows.Forms.Button()
        Me.btn_Student_Add = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Btn_Create_Link = New System.Windows.Forms.Button()
        Me.btn_Process = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Pickup = New System.Windows.Forms.ListBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btn_Break = New System.Windows.Forms.Button()
        Me.Btn_Pickup_Properties = New System.Windows.Forms.Button()
        Me.btn_link = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btn_Move_To_DB = New System.Windows.Forms.Button()
        Me.Department = New System.Windows.Forms.ComboBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label_All_Student = New System.Windows.Forms.Label()
        Me.Panel_Portrait.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.Preview_image, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Image_Setup_Groupbox.SuspendLayout()
        Me.SuspendLayout()
        '
        'Btn_help
        '
        Me.Btn_help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_help.Image = CType(resources.GetObject("Btn_help.Image"), System.Drawing.Image)
        Me.Btn_help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_help.Location = New System.Drawing.Point(291, 562)
        Me.Btn_help.Name = "Btn_help"
        Me.Btn_help.Size = New System.Drawing.Size(110, 43)
        Me.Btn_help.TabIndex = 25
        Me.Btn_help.Text = "&Help"
        Me.Btn_help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_help.UseVisualStyleBackColor = True
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(755, 562)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 0
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'Student
        '
        Me.Student.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Student.FormattingEnabled = True
        Me.Student.ItemHeight = 16
        Me.Student.Location = New System.Drawing.Point(13, 70)
        Me.Student.Name = "Student"
        Me.Student.Size = New System.Drawing.Size(269, 484)
        Me.Student.TabIndex = 7
        '
        'Class_Attach
        '
        Me.Class_Attach.CheckOnClick = True
        Me.Class_Attach.Enabled = False
        Me.Class_Attach.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Class_Attach.FormattingEnabled = True
        Me.Class_Attach.Location = New System.Drawing.Point(297, 226)
        Me.Class_Attach.Name = "Class_Attach"
        Me.Class_Attach.Size = New System.Drawing.Size(269, 344)
        Me.Class_Attach.TabIndex = 11
        '
        'Panel_Portrait
        '
        Me.Panel_Portrait.Controls.Add(Me.medical)
        Me.Panel_Portrait.Controls.Add(Me.Label11)
        Me.Panel_Portrait.Controls.Add(Me.Comments)
        Me.Panel_Portrait.Controls.Add(Me.Panel1)
        Me.Panel_Portrait.Controls.Add(Me.Violence)
        Me.Panel_Portrait.Controls.Add(Me.Protection)
        Me.Panel_Portrait.Controls.Add(Me.Custody_Alert)
        Me.Panel_Portrait.Controls.Add(Me.Image_Setup_Groupbox)
        Me.Panel_Portrait.Enabled = False
        Me.Panel_Portrait.Location = New System.Drawing.Point(573, 27)
        Me.Panel_Portrait.Name = "Panel_Portrait"
        Me.Panel_Portrait.Size = New System.Drawing.Size(297, 543)
        Me.Panel_Portrait.TabIndex = 488
        '
        'medical
        '
        Me.medical.AutoSize = True
        Me.medical.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.medical.Location = New System.Drawing.Point(69, 288)
        Me.medical.Name = "medical"
        Me.medical.Size = New System.Drawing.Size(105, 20)
        Me.medical.TabIndex = 17
        Me.medical.Text = "Medical Alert"
        Me.medical.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(4, 380)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(44, 16)
        Me.Label11.TabIndex = 488
        Me.Label11.Text = "Notes"
        '
        'Comments
        '
        Me.Comments.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Comments.Location = New System.Drawing.Point(7, 399)
        Me.Comments.MaxLength = 2000
        Me.Comments.Multiline = True
        Me.Comments.Name = "Comments"
        Me.Comments.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Comments.Size = New System.Drawing.Size(285, 128)
        Me.Comments.TabIndex = 21
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Preview_image)
        Me.Panel1.Location = New System.Drawing.Point(25, 8)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(252, 192)
        Me.Panel1.TabIndex = 486
        '
        'Preview_image
        '
        Me.Preview_image.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Preview_image.Location = New System.Drawing.Point(1, 1)
        Me.Preview_image.Name = "Preview_image"
        Me.Preview_image.Size = New System.Drawing.Size(248, 188)
        Me.Preview_image.TabIndex = 448
        Me.Preview_image.TabStop = False
        Me.Preview_image.Visible = False
        '
        'Violence
        '
        Me.Violence.AutoSize = True
        Me.Violence.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Violence.Location = New System.Drawing.Point(69, 365)
        Me.Violence.Name = "Violence"
        Me.Violence.Size = New System.Drawing.Size(153, 20)
        Me.Violence.TabIndex = 20
        Me.Violence.Text = "Family Violence Alert"
        Me.Violence.UseVisualStyleBackColor = True
        '
        'Protection
        '
        Me.Protection.AutoSize = True
        Me.Protection.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Protection.Location = New System.Drawing.Point(69, 340)
        Me.Protection.Name = "Protection"
        Me.Protection.Size = New System.Drawing.Size(208, 20)
        Me.Protection.TabIndex = 19
        Me.Protection.Text = "Child Protection Order in Place"
        Me.Protection.UseVisualStyleBackColor = True
        '
        'Custody_Alert
        '
        Me.Custody_Alert.AutoSize = True
        Me.Custody_Alert.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Custody_Alert.Location = New System.Drawing.Point(69, 314)
        Me.Custody_Alert.Name = "Custody_Alert"
        Me.Custody_Alert.Size = New System.Drawing.Size(106, 20)
        Me.Custody_Alert.TabIndex = 18
        Me.Custody_Alert.Text = "Custody Alert"
        Me.Custody_Alert.UseVisualStyleBackColor = True
        '
        'Image_Setup_Groupbox
        '
        Me.Image_Setup_Groupbox.Controls.Add(Me.Radio_Editor)
        Me.Image_Setup_Groupbox.Controls.Add(Me.Btn_Update)
        Me.Image_Setup_Groupbox.Controls.Add(Me.R_Webcam)
        Me.Image_Setup_Groupbox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Image_Setup_Groupbox.Location = New System.Drawing.Point(7, 204)
        Me.Image_Setup_Groupbox.Name = "Image_Setup_Groupbox"
        Me.Image_Setup_Groupbox.Size = New System.Drawing.Size(285, 77)
        Me.Image_Setup_Groupbox.TabIndex = 482
        Me.Image_Setup_Groupbox.TabStop = False
        Me.Image_Setup_Groupbox.Text = "Add/Change Image Via..."
        '
        'Radio_Editor
        '
        Me.Radio_Editor.AutoSize = True
        Me.Radio_Editor.Checked = True
        Me.Radio_Editor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Radio_Editor.Location = New System.Drawing.Point(18, 24)
        Me.Radio_Editor.Name = "Radio_Editor"
        Me.Radio_Editor.Size = New System.Drawing.Size(102, 20)
        Me.Radio_Editor.TabIndex = 14
        Me.Radio_Editor.TabStop = True
        Me.Radio_Editor.Text = "Image Editor"
        Me.Radio_Editor.UseVisualStyleBackColor = True
        '
        'Btn_Update
        '
        Me.Btn_Update.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Update.Image = CType(resources.GetObject("Btn_Update.Image"), System.Drawing.Image)
        Me.Btn_Update.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Update.Location = New System.Drawing.Point(161, 19)
        Me.Btn_Update.Name = "Btn_Update"
        Me.Btn_Update.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Update.TabIndex = 16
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
        Me.R_Webcam.TabIndex = 15
        Me.R_Webcam.TabStop = True
        Me.R_Webcam.Text = "WebCam"
        Me.R_Webcam.UseVisualStyleBackColor = True
        '
        'Btn_Student_Properties
        '
        Me.Btn_Student_Properties.Enabled = False
        Me.Btn_Student_Properties.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Student_Properties.Image = CType(resources.GetObject("Btn_Student_Properties.Image"), System.Drawing.Image)
        Me.Btn_Student_Properties.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Student_Properties.Location = New System.Drawing.Point(249, 35)
        Me.Btn_Student_Properties.Name = "Btn_Student_Properties"
        Me.Btn_Student_Properties.Size = New System.Drawing.Size(33, 33)
        Me.Btn_Student_Properties.TabIndex = 2
        Me.Btn_Student_Properties.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Btn_Student_Properties, "Student Properties")
        Me.Btn_Student_Properties.UseVisualStyleBackColor = True
        '
        'Btn_Load
        '
        Me.Btn_Load.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Load.Image = CType(resources.GetObject("Btn_Load.Image"), System.Drawing.Image)
        Me.Btn_Load.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Load.Location = New System.Drawing.Point(639, 562)
        Me.Btn_Load.Name = "Btn_Load"
        Me.Btn_Load.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Load.TabIndex = 22
        Me.Btn_Load.Text = "&ReLoad"
        Me.Btn_Load.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Load.UseVisualStyleBackColor = True
        '
        'btn_delete
        '
        Me.btn_delete.Enabled = False
        Me.btn_delete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_delete.Image = CType(resources.GetObject("btn_delete.Image"), System.Drawing.Image)
        Me.btn_delete.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_delete.Location = New System.Drawing.Point(558, 628)
        Me.btn_delete.Name = "btn_delete"
        Me.btn_delete.Size = New System.Drawing.Size(110, 43)
        Me.btn_delete.TabIndex = 493
        Me.btn_delete.Text = "&Delete" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Image"
        Me.btn_delete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_delete.UseVisualStyleBackColor = True
        '
        'btn_Student_Delete
        '
        Me.btn_Student_Delete.Enabled = False
        Me.btn_Student_Delete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Student_Delete.Image = CType(resources.GetObject("btn_Student_Delete.Image"), System.Drawing.Image)
        Me.btn_Student_Delete.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Student_Delete.Location = New System.Drawing.Point(214, 35)
        Me.btn_Student_Delete.Name = "btn_Student_Delete"
        Me.btn_Student_Delete.Size = New System.Drawing.Size(33, 33)
        Me.btn_Student_Delete.TabIndex = 3
        Me.btn_Student_Delete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.btn_Student_Delete, "Delete Student")
        Me.btn_Student_Delete.UseVisualStyleBackColor = True
        '
        'btn_Filter_Student
        '
        Me.btn_Filter_Student.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Filter_Student.Image = CType(resources.GetObject("btn_Filter_Student.Image"), System.Drawing.Image)
        Me.btn_Filter_Student.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Filter_Student.Location = New System.Drawing.Point(94, 35)
        Me.btn_Filter_Student.Name = "btn_Filter_Student"
        Me.btn_Filter_Student.Size = New System.Drawing.Size(33, 33)
        Me.btn_Filter_Student.TabIndex = 6
        Me.btn_Filter_Student.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.btn_Filter_Student, "Filter on Students")
        Me.btn_Filter_Student.UseVisualStyleBackColor = True
        Me.btn_Filter_Student.Visible = False
        '
        'btn_Student_Add
        '
        Me.btn_Student_Add.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Student_Add.Image = CType(resources.GetObject("btn_Student_Add.Image"), System.Drawing.Image)
        Me.btn_Student_Add.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Student_Add.Location = New System.Drawing.Point(144, 35)
        Me.btn_Student_Add.Name = "btn_Student_Add"
        Me.btn_Student_Add.Size = New System.Drawing.Size(33, 33)
        Me.btn_Student_Add.TabIndex = 5
        Me.btn_Student_Add.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.btn_Student_Add, "Add New Student")
        Me.btn_Student_Add.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Enabled = False
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(294, 177)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 16)
        Me.Label2.TabIndex = 497
        Me.Label2.Text = "Department"
        '
        'Btn_Create_Link
        '
        Me.Btn_Create_Link.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Create_Link.Image = CType(resources.GetObject("Btn_Create_Link.Image"), System.Drawing.Image)
        Me.Btn_Create_Link.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Create_Link.Location = New System.Drawing.Point(523, 562)
        Me.Btn_Create_Link.Name = "Btn_Create_Link"
        Me.Btn_Create_Link.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Create_Link.TabIndex = 23
        Me.Btn_Create_Link.Text = "Build" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "&Link"
        Me.Btn_Create_Link.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Create_Link.UseVisualStyleBackColor = True
        '
        'btn_Process
        '
        Me.btn_Process.Enabled = False
        Me.btn_Process.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Process.Image = CType(resources.GetObject("btn_Process.Image"), System.Drawing.Image)
        Me.btn_Process.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Process.Location = New System.Drawing.Point(674, 629)
        Me.btn_Process.Name = "btn_Process"
        Me.btn_Process.Size = New System.Drawing.Size(110, 43)
        Me.btn_Process.TabIndex = 2
        Me.btn_Process.Text = "&Save"
        Me.btn_Process.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Process.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 49)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 16)
        Me.Label1.TabIndex = 499
        Me.Label1.Text = "Students"
        '
        'Pickup
        '
        Me.Pickup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pickup.FormattingEnabled = True
        Me.Pickup.ItemHeight = 16
        Me.Pickup.Location = New System.Drawing.Point(297, 70)
        Me.Pickup.Name = "Pickup"
        Me.Pickup.Size = New System.Drawing.Size(269, 100)
        Me.Pickup.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Enabled = False
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(294, 49)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(95, 16)
        Me.Label3.TabIndex = 501
        Me.Label3.Text = "Pickup Person"
        '
        'btn_Break
        '
        Me.btn_Break.Enabled = False
        Me.btn_Break.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Break.Image = CType(resources.GetObject("btn_Break.Image"), System.Drawing.Image)
        Me.btn_Break.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Break.Location = New System.Drawing.Point(498, 34)
        Me.btn_Break.Name = "btn_Break"
        Me.btn_Break.Size = New System.Drawing.Size(33, 33)
        Me.btn_Break.TabIndex = 10
        Me.btn_Break.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.btn_Break, "Break Pickup Link")
        Me.btn_Break.UseVisualStyleBackColor = True
        '
        'Btn_Pickup_Properties
        '
        Me.Btn_Pickup_Properties.Enabled = False
        Me.Btn_Pickup_Properties.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Pickup_Properties.Image = CType(resources.GetObject("Btn_Pickup_Properties.Image"), System.Drawing.Image)
        Me.Btn_Pickup_Properties.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Pickup_Properties.Location = New System.Drawing.Point(533, 34)
        Me.Btn_Pickup_Properties.Name = "Btn_Pickup_Properties"
        Me.Btn_Pickup_Properties.Size = New System.Drawing.Size(33, 33)
        Me.Btn_Pickup_Properties.TabIndex = 9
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
        Me.btn_link.Location = New System.Drawing.Point(179, 35)
        Me.btn_link.Name = "btn_link"
        Me.btn_link.Size = New System.Drawing.Size(33, 33)
        Me.btn_link.TabIndex = 4
        Me.btn_link.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.btn_link, "Add New Pickup")
        Me.btn_link.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(10, 557)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 13)
        Me.Label4.TabIndex = 514
        Me.Label4.Text = "(v) = Visitor"
        '
        'btn_Move_To_DB
        '
        Me.btn_Move_To_DB.Enabled = False
        Me.btn_Move_To_DB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Move_To_DB.Image = CType(resources.GetObject("btn_Move_To_DB.Image"), System.Drawing.Image)
        Me.btn_Move_To_DB.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Move_To_DB.Location = New System.Drawing.Point(407, 562)
        Me.btn_Move_To_DB.Name = "btn_Move_To_DB"
        Me.btn_Move_To_DB.Size = New System.Drawing.Size(110, 43)
        Me.btn_Move_To_DB.TabIndex = 24
        Me.btn_Move_To_DB.Text = "Move To" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Church &DB"
        Me.btn_Move_To_DB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Move_To_DB.UseVisualStyleBackColor = True
        '
        'Department
        '
        Me.Department.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Department.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Department.FormattingEnabled = True
        Me.Department.Location = New System.Drawing.Point(297, 196)
        Me.Department.Name = "Department"
        Me.Department.Size = New System.Drawing.Size(269, 24)
        Me.Department.TabIndex = 13
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 100
        Me.ToolTip1.AutoPopDelay = 2000
        Me.ToolTip1.InitialDelay = 100
        Me.ToolTip1.ReshowDelay = 20
        '
        'Label_All_Student
        '
        Me.Label_All_Student.BackColor = System.Drawing.Color.LightGray
        Me.Label_All_Student.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_All_Student.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_All_Student.ForeColor = System.Drawing.Color.Navy
        Me.Label_All_Student.Location = New System.Drawing.Point(13, 4)
        Me.Label_All_Student.Name = "Label_All_Student"
        Me.Label_All_Student.Size = New System.Drawing.Size(852, 24)
        Me.Label_All_Student.TabIndex = 515
        Me.Label_All_Student.Text = "All Students"
        Me.Label_All_Student.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Manage_Student
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(876, 611)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label_All_Student)
        Me.Controls.Add(Me.Department)
        Me.Controls.Add(Me.btn_Move_To_DB)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.btn_link)
        Me.Controls.Add(Me.btn_Break)
        Me.Controls.Add(Me.Btn_Pickup_Properties)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Pickup)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Btn_Create_Link)
        Me.Controls.Add(Me.Btn_Close)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btn_Student_Add)
        Me.Controls.Add(Me.btn_Filter_Student)
        Me.Controls.Add(Me.btn_Student_Delete)
        Me.Controls.Add(Me.btn_delete)
        Me.Controls.Add(Me.btn_Process)
        Me.Controls.Add(Me.Btn_Load)
        Me.Controls.Add(Me.Btn_Student_Properties)
        Me.Controls.Add(Me.Panel_Portrait)
        Me.Controls.Add(Me.Student)
        Me.Controls.Add(Me.Btn_help)
        Me.Controls.Add(Me.Class_Attach)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Manage_Student"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "334"
        Me.Text = "Manage Students"
        Me.Panel_Portrait.ResumeLayout(False)
        Me.Panel_Portrait.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        CType(Me.Preview_image, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Image_Setup_Groupbox.ResumeLayout(False)
        Me.Image_Setup_Groupbox.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Btn_help As System.Windows.Forms.Button
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
    Friend WithEvents Student As System.Windows.Forms.ListBox
    Friend WithEvents Class_Attach As System.Windows.Forms.CheckedListBox
    Friend WithEvents Panel_Portrait As System.Windows.Forms.Panel
    Friend WithEvents Image_Setup_Groupbox As System.Windows.Forms.GroupBox
    Friend WithEvents Radio_Editor As System.Windows.Forms.RadioButton
    Friend WithEvents Btn_Update As System.Windows.Forms.Button
    Friend WithEvents R_Webcam As System.Windows.Forms.RadioButton
    Friend WithEvents Btn_Student_Properties As System.Windows.Forms.Button
    Friend WithEvents Btn_Load As System.Windows.Forms.Button
    Friend WithEvents btn_delete As System.Windows.Forms.Button
    Friend WithEvents btn_Student_Delete As System.Windows.Forms.Button
    Friend WithEvents btn_Filter_Student As System.Windows.Forms.Button
    Friend WithEvents btn_Student_Add As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Violence As System.Windows.Forms.CheckBox
    Friend WithEvents Protection As System.Windows.Forms.CheckBox
    Friend WithEvents Custody_Alert As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Preview_image As System.Windows.Forms.PictureBox
    Friend WithEvents Comments As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Btn_Create_Link As System.Windows.Forms.Button
    Friend WithEvents btn_Process As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Pickup As System.Windows.Forms.ListBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btn_Break As System.Windows.Forms.Button
    Friend WithEvents Btn_Pickup_Properties As System.Windows.Forms.Button
    Friend WithEvents btn_link As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btn_Move_To_DB As System.Windows.Forms.Button
    Friend WithEvents Department As System.Windows.Forms.ComboBox
    Friend WithEvents medical As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label_All_Student As Label
End Class
