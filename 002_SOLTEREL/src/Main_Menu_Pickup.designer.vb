<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Main_Menu_Pickup
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main_Menu_Pickup))
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.btn_Process = New System.Windows.Forms.Button()
        Me.Btn_help = New System.Windows.Forms.Button()
        Me.Pickup = New System.Windows.Forms.ListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Pickup_Panel = New System.Windows.Forms.Panel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Pickup_ID_In = New System.Windows.Forms.TextBox()
        Me.Btn_Break_Link = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Btn_Student_Properties = New System.Windows.Forms.Button()
        Me.Comments = New System.Windows.Forms.TextBox()
        Me.Pin_panel = New System.Windows.Forms.GroupBox()
        Me.Pin_Status = New System.Windows.Forms.Label()
        Me.btn_Pin = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Radio_Editor = New System.Windows.Forms.RadioButton()
        Me.Btn_Update = New System.Windows.Forms.Button()
        Me.R_Webcam = New System.Windows.Forms.RadioButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Preview_image = New System.Windows.Forms.PictureBox()
        Me.Student = New System.Windows.Forms.ListBox()
        Me.Btn_Pickup_Properties = New System.Windows.Forms.Button()
        Me.Btn_Create_Link = New System.Windows.Forms.Button()
        Me.btn_pickup_Delete = New System.Windows.Forms.Button()
        Me.btn_delete = New System.Windows.Forms.Button()
        Me.Btn_Cancel_Pin = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.pickup_label = New System.Windows.Forms.Label()
        Me.Btn_test = New System.Windows.Forms.Button()
        Me.Pickup_Panel.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Pin_panel.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.Preview_image, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(771, 511)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 0
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'btn_Process
        '
        Me.btn_Process.Enabled = False
        Me.btn_Process.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Process.Image = CType(resources.GetObject("btn_Process.Image"), System.Drawing.Image)
        Me.btn_Process.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Process.Location = New System.Drawing.Point(740, 606)
        Me.btn_Process.Name = "btn_Process"
        Me.btn_Process.Size = New System.Drawing.Size(110, 43)
        Me.btn_Process.TabIndex = 6
        Me.btn_Process.Text = "&Save" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Notes"
        Me.btn_Process.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Process.UseVisualStyleBackColor = True
        '
        'Btn_help
        '
        Me.Btn_help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_help.Image = CType(resources.GetObject("Btn_help.Image"), System.Drawing.Image)
        Me.Btn_help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_help.Location = New System.Drawing.Point(539, 511)
        Me.Btn_help.Name = "Btn_help"
        Me.Btn_help.Size = New System.Drawing.Size(110, 43)
        Me.Btn_help.TabIndex = 13
        Me.Btn_help.Text = "&Help"
        Me.Btn_help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_help.UseVisualStyleBackColor = True
        '
        'Pickup
        '
        Me.Pickup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pickup.FormattingEnabled = True
        Me.Pickup.ItemHeight = 16
        Me.Pickup.Location = New System.Drawing.Point(15, 68)
        Me.Pickup.Name = "Pickup"
        Me.Pickup.Size = New System.Drawing.Size(281, 436)
        Me.Pickup.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(95, 16)
        Me.Label2.TabIndex = 477
        Me.Label2.Text = "Pickup Person"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(5, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(118, 16)
        Me.Label1.TabIndex = 478
        Me.Label1.Text = "Students to Pickup"
        '
        'Pickup_Panel
        '
        Me.Pickup_Panel.Controls.Add(Me.GroupBox2)
        Me.Pickup_Panel.Controls.Add(Me.Btn_Break_Link)
        Me.Pickup_Panel.Controls.Add(Me.Label3)
        Me.Pickup_Panel.Controls.Add(Me.Label11)
        Me.Pickup_Panel.Controls.Add(Me.Btn_Student_Properties)
        Me.Pickup_Panel.Controls.Add(Me.Comments)
        Me.Pickup_Panel.Controls.Add(Me.Label1)
        Me.Pickup_Panel.Controls.Add(Me.Pin_panel)
        Me.Pickup_Panel.Controls.Add(Me.GroupBox1)
        Me.Pickup_Panel.Controls.Add(Me.Panel1)
        Me.Pickup_Panel.Controls.Add(Me.Student)
        Me.Pickup_Panel.Enabled = False
        Me.Pickup_Panel.Location = New System.Drawing.Point(307, 32)
        Me.Pickup_Panel.Name = "Pickup_Panel"
        Me.Pickup_Panel.Size = New System.Drawing.Size(591, 475)
        Me.Pickup_Panel.TabIndex = 488
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Btn_test)
        Me.GroupBox2.Controls.Add(Me.Pickup_ID_In)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(303, 340)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(281, 49)
        Me.GroupBox2.TabIndex = 492
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Pickup  ID"
        '
        'Pickup_ID_In
        '
        Me.Pickup_ID_In.BackColor = System.Drawing.Color.White
        Me.Pickup_ID_In.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pickup_ID_In.Location = New System.Drawing.Point(18, 19)
        Me.Pickup_ID_In.MaxLength = 20
        Me.Pickup_ID_In.Name = "Pickup_ID_In"
        Me.Pickup_ID_In.Size = New System.Drawing.Size(182, 22)
        Me.Pickup_ID_In.TabIndex = 12
        '
        'Btn_Break_Link
        '
        Me.Btn_Break_Link.Enabled = False
        Me.Btn_Break_Link.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Break_Link.Image = CType(resources.GetObject("Btn_Break_Link.Image"), System.Drawing.Image)
        Me.Btn_Break_Link.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Break_Link.Location = New System.Drawing.Point(219, 1)
        Me.Btn_Break_Link.Name = "Btn_Break_Link"
        Me.Btn_Break_Link.Size = New System.Drawing.Size(33, 33)
        Me.Btn_Break_Link.TabIndex = 6
        Me.Btn_Break_Link.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Btn_Break_Link, "Break Student Link")
        Me.Btn_Break_Link.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(303, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(281, 16)
        Me.Label3.TabIndex = 484
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(2, 159)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(44, 16)
        Me.Label11.TabIndex = 490
        Me.Label11.Text = "Notes"
        '
        'Btn_Student_Properties
        '
        Me.Btn_Student_Properties.Enabled = False
        Me.Btn_Student_Properties.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Student_Properties.Image = CType(resources.GetObject("Btn_Student_Properties.Image"), System.Drawing.Image)
        Me.Btn_Student_Properties.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Student_Properties.Location = New System.Drawing.Point(254, 1)
        Me.Btn_Student_Properties.Name = "Btn_Student_Properties"
        Me.Btn_Student_Properties.Size = New System.Drawing.Size(33, 33)
        Me.Btn_Student_Properties.TabIndex = 5
        Me.Btn_Student_Properties.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Btn_Student_Properties, "Student Properties")
        Me.Btn_Student_Properties.UseVisualStyleBackColor = True
        '
        'Comments
        '
        Me.Comments.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Comments.Location = New System.Drawing.Point(5, 178)
        Me.Comments.MaxLength = 2000
        Me.Comments.Multiline = True
        Me.Comments.Name = "Comments"
        Me.Comments.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Comments.Size = New System.Drawing.Size(281, 294)
        Me.Comments.TabIndex = 7
        '
        'Pin_panel
        '
        Me.Pin_panel.Controls.Add(Me.Pin_Status)
        Me.Pin_panel.Controls.Add(Me.btn_Pin)
        Me.Pin_panel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pin_panel.Location = New System.Drawing.Point(303, 394)
        Me.Pin_panel.Name = "Pin_panel"
        Me.Pin_panel.Size = New System.Drawing.Size(281, 77)
        Me.Pin_panel.TabIndex = 483
        Me.Pin_panel.TabStop = False
        Me.Pin_panel.Text = "P.I.N. for Collecting the Student(s)..."
        '
        'Pin_Status
        '
        Me.Pin_Status.ForeColor = System.Drawing.Color.Navy
        Me.Pin_Status.Location = New System.Drawing.Point(13, 21)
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
        Me.btn_Pin.Location = New System.Drawing.Point(161, 25)
        Me.btn_Pin.Name = "btn_Pin"
        Me.btn_Pin.Size = New System.Drawing.Size(110, 43)
        Me.btn_Pin.TabIndex = 11
        Me.btn_Pin.Text = "Set P.I.N."
        Me.btn_Pin.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Pin.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Radio_Editor)
        Me.GroupBox1.Controls.Add(Me.Btn_Update)
        Me.GroupBox1.Controls.Add(Me.R_Webcam)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(303, 257)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(281, 77)
        Me.GroupBox1.TabIndex = 482
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Add / Change Image Via..."
        '
        'Radio_Editor
        '
        Me.Radio_Editor.AutoSize = True
        Me.Radio_Editor.Checked = True
        Me.Radio_Editor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Radio_Editor.Location = New System.Drawing.Point(18, 24)
        Me.Radio_Editor.Name = "Radio_Editor"
        Me.Radio_Editor.Size = New System.Drawing.Size(102, 20)
        Me.Radio_Editor.TabIndex = 8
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
        Me.Btn_Update.TabIndex = 10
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
        Me.R_Webcam.TabIndex = 9
        Me.R_Webcam.TabStop = True
        Me.R_Webcam.Text = "WebCam"
        Me.R_Webcam.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Preview_image)
        Me.Panel1.Location = New System.Drawing.Point(303, 36)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(281, 210)
        Me.Panel1.TabIndex = 477
        '
        'Preview_image
        '
        Me.Preview_image.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Preview_image.Location = New System.Drawing.Point(1, 1)
        Me.Preview_image.Name = "Preview_image"
        Me.Preview_image.Size = New System.Drawing.Size(276, 205)
        Me.Preview_image.TabIndex = 448
        Me.Preview_image.TabStop = False
        Me.Preview_image.Visible = False
        '
        'Student
        '
        Me.Student.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Student.FormattingEnabled = True
        Me.Student.ItemHeight = 16
        Me.Student.Location = New System.Drawing.Point(5, 36)
        Me.Student.Name = "Student"
        Me.Student.Size = New System.Drawing.Size(281, 116)
        Me.Student.TabIndex = 4
        '
        'Btn_Pickup_Properties
        '
        Me.Btn_Pickup_Properties.Enabled = False
        Me.Btn_Pickup_Properties.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Pickup_Properties.Image = CType(resources.GetObject("Btn_Pickup_Properties.Image"), System.Drawing.Image)
        Me.Btn_Pickup_Properties.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Pickup_Properties.Location = New System.Drawing.Point(263, 32)
        Me.Btn_Pickup_Properties.Name = "Btn_Pickup_Properties"
        Me.Btn_Pickup_Properties.Size = New System.Drawing.Size(33, 33)
        Me.Btn_Pickup_Properties.TabIndex = 2
        Me.Btn_Pickup_Properties.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Btn_Pickup_Properties, "Pickup Properties")
        Me.Btn_Pickup_Properties.UseVisualStyleBackColor = True
        '
        'Btn_Create_Link
        '
        Me.Btn_Create_Link.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Create_Link.Image = CType(resources.GetObject("Btn_Create_Link.Image"), System.Drawing.Image)
        Me.Btn_Create_Link.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Create_Link.Location = New System.Drawing.Point(655, 511)
        Me.Btn_Create_Link.Name = "Btn_Create_Link"
        Me.Btn_Create_Link.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Create_Link.TabIndex = 12
        Me.Btn_Create_Link.Text = "Build" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "&Link"
        Me.Btn_Create_Link.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Create_Link.UseVisualStyleBackColor = True
        '
        'btn_pickup_Delete
        '
        Me.btn_pickup_Delete.Enabled = False
        Me.btn_pickup_Delete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_pickup_Delete.Image = CType(resources.GetObject("btn_pickup_Delete.Image"), System.Drawing.Image)
        Me.btn_pickup_Delete.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_pickup_Delete.Location = New System.Drawing.Point(228, 32)
        Me.btn_pickup_Delete.Name = "btn_pickup_Delete"
        Me.btn_pickup_Delete.Size = New System.Drawing.Size(33, 33)
        Me.btn_pickup_Delete.TabIndex = 3
        Me.btn_pickup_Delete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.btn_pickup_Delete, "Delete Pickup")
        Me.btn_pickup_Delete.UseVisualStyleBackColor = True
        '
        'btn_delete
        '
        Me.btn_delete.Enabled = False
        Me.btn_delete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_delete.Image = CType(resources.GetObject("btn_delete.Image"), System.Drawing.Image)
        Me.btn_delete.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_delete.Location = New System.Drawing.Point(620, 597)
        Me.btn_delete.Name = "btn_delete"
        Me.btn_delete.Size = New System.Drawing.Size(110, 43)
        Me.btn_delete.TabIndex = 496
        Me.btn_delete.Text = "&Delete" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Image"
        Me.btn_delete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_delete.UseVisualStyleBackColor = True
        '
        'Btn_Cancel_Pin
        '
        Me.Btn_Cancel_Pin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Cancel_Pin.Image = CType(resources.GetObject("Btn_Cancel_Pin.Image"), System.Drawing.Image)
        Me.Btn_Cancel_Pin.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Cancel_Pin.Location = New System.Drawing.Point(484, 575)
        Me.Btn_Cancel_Pin.Name = "Btn_Cancel_Pin"
        Me.Btn_Cancel_Pin.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Cancel_Pin.TabIndex = 497
        Me.Btn_Cancel_Pin.Text = "Cancel" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "P.I.N."
        Me.Btn_Cancel_Pin.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Cancel_Pin.UseVisualStyleBackColor = True
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 100
        Me.ToolTip1.AutoPopDelay = 2000
        Me.ToolTip1.InitialDelay = 100
        Me.ToolTip1.ReshowDelay = 20
        '
        'pickup_label
        '
        Me.pickup_label.BackColor = System.Drawing.Color.LightGray
        Me.pickup_label.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pickup_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pickup_label.ForeColor = System.Drawing.Color.Navy
        Me.pickup_label.Location = New System.Drawing.Point(15, 5)
        Me.pickup_label.Name = "pickup_label"
        Me.pickup_label.Size = New System.Drawing.Size(876, 24)
        Me.pickup_label.TabIndex = 587
        Me.pickup_label.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Btn_test
        '
        Me.Btn_test.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_test.Image = CType(resources.GetObject("Btn_test.Image"), System.Drawing.Image)
        Me.Btn_test.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_test.Location = New System.Drawing.Point(206, 14)
        Me.Btn_test.Name = "Btn_test"
        Me.Btn_test.Size = New System.Drawing.Size(65, 29)
        Me.Btn_test.TabIndex = 15
        Me.Btn_test.Text = "Test"
        Me.Btn_test.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_test.UseVisualStyleBackColor = True
        '
        'Main_Menu_Pickup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(903, 559)
        Me.ControlBox = False
        Me.Controls.Add(Me.pickup_label)
        Me.Controls.Add(Me.Btn_Create_Link)
        Me.Controls.Add(Me.Btn_Close)
        Me.Controls.Add(Me.Btn_help)
        Me.Controls.Add(Me.Btn_Cancel_Pin)
        Me.Controls.Add(Me.btn_delete)
        Me.Controls.Add(Me.btn_pickup_Delete)
        Me.Controls.Add(Me.Btn_Pickup_Properties)
        Me.Controls.Add(Me.Pickup_Panel)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Pickup)
        Me.Controls.Add(Me.btn_Process)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "Main_Menu_Pickup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "338"
        Me.Text = "Pickup Adults"
        Me.Pickup_Panel.ResumeLayout(False)
        Me.Pickup_Panel.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.Pin_panel.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        CType(Me.Preview_image, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Btn_Close As Button
    Friend WithEvents btn_Process As Button
    Friend WithEvents Btn_help As Button
    Friend WithEvents Pickup As ListBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Pickup_Panel As Panel
    Friend WithEvents Label3 As Label
    Friend WithEvents Btn_Student_Properties As Button
    Friend WithEvents Pin_panel As GroupBox
    Friend WithEvents Pin_Status As Label
    Friend WithEvents btn_Pin As Button
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Radio_Editor As RadioButton
    Friend WithEvents Btn_Update As Button
    Friend WithEvents R_Webcam As RadioButton
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Preview_image As PictureBox
    Friend WithEvents Student As ListBox
    Friend WithEvents Comments As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents Btn_Pickup_Properties As Button
    Friend WithEvents Btn_Create_Link As Button
    Friend WithEvents btn_pickup_Delete As Button
    Friend WithEvents btn_delete As Button
    Friend WithEvents Btn_Cancel_Pin As Button
    Friend WithEvents Btn_Break_Link As Button
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents Pickup_ID_In As TextBox
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents pickup_label As Label
    Friend WithEvents Btn_test As Button
End Class
