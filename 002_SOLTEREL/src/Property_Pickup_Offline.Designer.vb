<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Property_Pickup_Offline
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Property_Pickup_Offline))
        Me.btn_Update = New System.Windows.Forms.Button()
        Me.btn_Help = New System.Windows.Forms.Button()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.Preview_image = New System.Windows.Forms.PictureBox()
        Me.Comments = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.panel3 = New System.Windows.Forms.GroupBox()
        Me.btn_delete = New System.Windows.Forms.Button()
        Me.Radio_Editor = New System.Windows.Forms.RadioButton()
        Me.Btn_Image = New System.Windows.Forms.Button()
        Me.R_Webcam = New System.Windows.Forms.RadioButton()
        Me.Video_panel = New System.Windows.Forms.Panel()
        Me.Btn_Link = New System.Windows.Forms.Button()
        Me.btn_Break_Link = New System.Windows.Forms.Button()
        Me.Btn_Pickup_Properties = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Student = New System.Windows.Forms.ListBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Added_Date = New System.Windows.Forms.DateTimePicker()
        Me.Post = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Suburb = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Street = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Email = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Mobile = New System.Windows.Forms.TextBox()
        Me.Author_label = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Surname_In = New System.Windows.Forms.TextBox()
        Me.Given_in = New System.Windows.Forms.TextBox()
        Me.btn_Pin = New System.Windows.Forms.Button()
        Me.Panel5 = New System.Windows.Forms.GroupBox()
        Me.Btn_Cancel_Pin = New System.Windows.Forms.Button()
        Me.Pin_Status = New System.Windows.Forms.Label()
        Me.Details_Label = New System.Windows.Forms.Label()
        Me.Btn_Email_Parent = New System.Windows.Forms.Button()
        Me.btn_Sms_Parent = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Btn_test = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Pickup_Id_In = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Pickup_title = New System.Windows.Forms.ComboBox()
        Me.Phone = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Btn_Delete_Pickup = New System.Windows.Forms.Button()
        Me.btn_Create = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.Preview_image, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panel3.SuspendLayout()
        Me.Video_panel.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btn_Update
        '
        Me.btn_Update.Enabled = False
        Me.btn_Update.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Update.Image = CType(resources.GetObject("btn_Update.Image"), System.Drawing.Image)
        Me.btn_Update.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Update.Location = New System.Drawing.Point(466, 714)
        Me.btn_Update.Name = "btn_Update"
        Me.btn_Update.Size = New System.Drawing.Size(110, 43)
        Me.btn_Update.TabIndex = 15
        Me.btn_Update.Text = "&Save"
        Me.btn_Update.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Update.UseVisualStyleBackColor = True
        '
        'btn_Help
        '
        Me.btn_Help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Help.Image = CType(resources.GetObject("btn_Help.Image"), System.Drawing.Image)
        Me.btn_Help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Help.Location = New System.Drawing.Point(612, 473)
        Me.btn_Help.Name = "btn_Help"
        Me.btn_Help.Size = New System.Drawing.Size(110, 43)
        Me.btn_Help.TabIndex = 21
        Me.btn_Help.Text = "&Help"
        Me.btn_Help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Help.UseVisualStyleBackColor = True
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(612, 620)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 0
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'Preview_image
        '
        Me.Preview_image.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Preview_image.Location = New System.Drawing.Point(2, 1)
        Me.Preview_image.Name = "Preview_image"
        Me.Preview_image.Size = New System.Drawing.Size(219, 164)
        Me.Preview_image.TabIndex = 447
        Me.Preview_image.TabStop = False
        Me.Preview_image.Visible = False
        '
        'Comments
        '
        Me.Comments.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Comments.Location = New System.Drawing.Point(12, 539)
        Me.Comments.MaxLength = 2000
        Me.Comments.Multiline = True
        Me.Comments.Name = "Comments"
        Me.Comments.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Comments.Size = New System.Drawing.Size(560, 80)
        Me.Comments.TabIndex = 18
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(9, 520)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(44, 16)
        Me.Label11.TabIndex = 449
        Me.Label11.Text = "Notes"
        '
        'panel3
        '
        Me.panel3.Controls.Add(Me.btn_delete)
        Me.panel3.Controls.Add(Me.Radio_Editor)
        Me.panel3.Controls.Add(Me.Btn_Image)
        Me.panel3.Controls.Add(Me.R_Webcam)
        Me.panel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panel3.Location = New System.Drawing.Point(12, 328)
        Me.panel3.Name = "panel3"
        Me.panel3.Size = New System.Drawing.Size(316, 97)
        Me.panel3.TabIndex = 777
        Me.panel3.TabStop = False
        Me.panel3.Text = "Add / Change Image Via..."
        '
        'btn_delete
        '
        Me.btn_delete.Enabled = False
        Me.btn_delete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_delete.Image = CType(resources.GetObject("btn_delete.Image"), System.Drawing.Image)
        Me.btn_delete.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_delete.Location = New System.Drawing.Point(163, 46)
        Me.btn_delete.Name = "btn_delete"
        Me.btn_delete.Size = New System.Drawing.Size(110, 43)
        Me.btn_delete.TabIndex = 15
        Me.btn_delete.Text = "&Delete" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Image"
        Me.btn_delete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_delete.UseVisualStyleBackColor = True
        '
        'Radio_Editor
        '
        Me.Radio_Editor.AutoSize = True
        Me.Radio_Editor.Checked = True
        Me.Radio_Editor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Radio_Editor.Location = New System.Drawing.Point(47, 20)
        Me.Radio_Editor.Name = "Radio_Editor"
        Me.Radio_Editor.Size = New System.Drawing.Size(102, 20)
        Me.Radio_Editor.TabIndex = 12
        Me.Radio_Editor.TabStop = True
        Me.Radio_Editor.Text = "Image Editor"
        Me.Radio_Editor.UseVisualStyleBackColor = True
        '
        'Btn_Image
        '
        Me.Btn_Image.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Image.Image = CType(resources.GetObject("Btn_Image.Image"), System.Drawing.Image)
        Me.Btn_Image.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Image.Location = New System.Drawing.Point(47, 46)
        Me.Btn_Image.Name = "Btn_Image"
        Me.Btn_Image.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Image.TabIndex = 14
        Me.Btn_Image.Text = "Load" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "&Image"
        Me.Btn_Image.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Image.UseVisualStyleBackColor = True
        '
        'R_Webcam
        '
        Me.R_Webcam.AutoSize = True
        Me.R_Webcam.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.R_Webcam.Location = New System.Drawing.Point(163, 20)
        Me.R_Webcam.Name = "R_Webcam"
        Me.R_Webcam.Size = New System.Drawing.Size(83, 20)
        Me.R_Webcam.TabIndex = 13
        Me.R_Webcam.TabStop = True
        Me.R_Webcam.Text = "WebCam"
        Me.R_Webcam.UseVisualStyleBackColor = True
        '
        'Video_panel
        '
        Me.Video_panel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Video_panel.Controls.Add(Me.Preview_image)
        Me.Video_panel.Location = New System.Drawing.Point(10, 232)
        Me.Video_panel.Name = "Video_panel"
        Me.Video_panel.Size = New System.Drawing.Size(224, 168)
        Me.Video_panel.TabIndex = 451
        '
        'Btn_Link
        '
        Me.Btn_Link.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Link.Image = CType(resources.GetObject("Btn_Link.Image"), System.Drawing.Image)
        Me.Btn_Link.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Link.Location = New System.Drawing.Point(131, 22)
        Me.Btn_Link.Name = "Btn_Link"
        Me.Btn_Link.Size = New System.Drawing.Size(33, 33)
        Me.Btn_Link.TabIndex = 21
        Me.Btn_Link.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Btn_Link, "Add Student for Pickup")
        Me.Btn_Link.UseVisualStyleBackColor = True
        '
        'btn_Break_Link
        '
        Me.btn_Break_Link.Enabled = False
        Me.btn_Break_Link.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Break_Link.Image = CType(resources.GetObject("btn_Break_Link.Image"), System.Drawing.Image)
        Me.btn_Break_Link.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Break_Link.Location = New System.Drawing.Point(166, 22)
        Me.btn_Break_Link.Name = "btn_Break_Link"
        Me.btn_Break_Link.Size = New System.Drawing.Size(33, 33)
        Me.btn_Break_Link.TabIndex = 20
        Me.btn_Break_Link.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.btn_Break_Link, "Break Student Link")
        Me.btn_Break_Link.UseVisualStyleBackColor = True
        '
        'Btn_Pickup_Properties
        '
        Me.Btn_Pickup_Properties.Enabled = False
        Me.Btn_Pickup_Properties.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Pickup_Properties.Image = CType(resources.GetObject("Btn_Pickup_Properties.Image"), System.Drawing.Image)
        Me.Btn_Pickup_Properties.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Pickup_Properties.Location = New System.Drawing.Point(201, 22)
        Me.Btn_Pickup_Properties.Name = "Btn_Pickup_Properties"
        Me.Btn_Pickup_Properties.Size = New System.Drawing.Size(33, 33)
        Me.Btn_Pickup_Properties.TabIndex = 19
        Me.Btn_Pickup_Properties.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Btn_Pickup_Properties, "Student Properties")
        Me.Btn_Pickup_Properties.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(43, 300)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(49, 16)
        Me.Label5.TabIndex = 189
        Me.Label5.Text = "Added"
        '
        'Student
        '
        Me.Student.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Student.FormattingEnabled = True
        Me.Student.ItemHeight = 16
        Me.Student.Location = New System.Drawing.Point(7, 58)
        Me.Student.Name = "Student"
        Me.Student.Size = New System.Drawing.Size(227, 132)
        Me.Student.TabIndex = 18
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Enabled = False
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(4, 39)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(118, 16)
        Me.Label6.TabIndex = 465
        Me.Label6.Text = "Students to Pickup"
        '
        'Added_Date
        '
        Me.Added_Date.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Added_Date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Added_Date.Location = New System.Drawing.Point(98, 297)
        Me.Added_Date.Name = "Added_Date"
        Me.Added_Date.Size = New System.Drawing.Size(228, 22)
        Me.Added_Date.TabIndex = 11
        '
        'Post
        '
        Me.Post.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Post.Location = New System.Drawing.Point(86, 172)
        Me.Post.MaxLength = 10
        Me.Post.Name = "Post"
        Me.Post.Size = New System.Drawing.Size(228, 22)
        Me.Post.TabIndex = 9
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(16, 175)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(66, 16)
        Me.Label4.TabIndex = 186
        Me.Label4.Text = "Postcode"
        '
        'Suburb
        '
        Me.Suburb.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Suburb.Location = New System.Drawing.Point(86, 144)
        Me.Suburb.MaxLength = 30
        Me.Suburb.Name = "Suburb"
        Me.Suburb.Size = New System.Drawing.Size(228, 22)
        Me.Suburb.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(31, 147)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(51, 16)
        Me.Label3.TabIndex = 184
        Me.Label3.Text = "Suburb"
        '
        'Street
        '
        Me.Street.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Street.Location = New System.Drawing.Point(86, 116)
        Me.Street.MaxLength = 60
        Me.Street.Name = "Street"
        Me.Street.Size = New System.Drawing.Size(228, 22)
        Me.Street.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(39, 119)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 16)
        Me.Label1.TabIndex = 182
        Me.Label1.Text = "Street"
        '
        'Email
        '
        Me.Email.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Email.Location = New System.Drawing.Point(86, 88)
        Me.Email.MaxLength = 80
        Me.Email.Name = "Email"
        Me.Email.Size = New System.Drawing.Size(228, 22)
        Me.Email.TabIndex = 6
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(40, 91)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(42, 16)
        Me.Label8.TabIndex = 181
        Me.Label8.Text = "Email"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(33, 63)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(49, 16)
        Me.Label7.TabIndex = 180
        Me.Label7.Text = "Mobile"
        '
        'Mobile
        '
        Me.Mobile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mobile.Location = New System.Drawing.Point(86, 60)
        Me.Mobile.MaxLength = 30
        Me.Mobile.Name = "Mobile"
        Me.Mobile.Size = New System.Drawing.Size(228, 22)
        Me.Mobile.TabIndex = 5
        '
        'Author_label
        '
        Me.Author_label.AutoSize = True
        Me.Author_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Author_label.Location = New System.Drawing.Point(11, 46)
        Me.Author_label.Name = "Author_label"
        Me.Author_label.Size = New System.Drawing.Size(83, 16)
        Me.Author_label.TabIndex = 179
        Me.Author_label.Text = "Given Name"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(32, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 16)
        Me.Label2.TabIndex = 178
        Me.Label2.Text = "Surname"
        '
        'Surname_In
        '
        Me.Surname_In.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Surname_In.Location = New System.Drawing.Point(98, 15)
        Me.Surname_In.MaxLength = 30
        Me.Surname_In.Name = "Surname_In"
        Me.Surname_In.Size = New System.Drawing.Size(228, 22)
        Me.Surname_In.TabIndex = 1
        '
        'Given_in
        '
        Me.Given_in.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Given_in.Location = New System.Drawing.Point(98, 43)
        Me.Given_in.MaxLength = 30
        Me.Given_in.Name = "Given_in"
        Me.Given_in.Size = New System.Drawing.Size(228, 22)
        Me.Given_in.TabIndex = 2
        '
        'btn_Pin
        '
        Me.btn_Pin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Pin.Image = CType(resources.GetObject("btn_Pin.Image"), System.Drawing.Image)
        Me.btn_Pin.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Pin.Location = New System.Drawing.Point(334, 21)
        Me.btn_Pin.Name = "btn_Pin"
        Me.btn_Pin.Size = New System.Drawing.Size(110, 43)
        Me.btn_Pin.TabIndex = 16
        Me.btn_Pin.Text = "Set P.I.N."
        Me.btn_Pin.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Pin.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Btn_Cancel_Pin)
        Me.Panel5.Controls.Add(Me.Pin_Status)
        Me.Panel5.Controls.Add(Me.btn_Pin)
        Me.Panel5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel5.Location = New System.Drawing.Point(12, 439)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(566, 74)
        Me.Panel5.TabIndex = 461
        Me.Panel5.TabStop = False
        Me.Panel5.Text = "P.I.N. for Collecting the Student(s)..."
        '
        'Btn_Cancel_Pin
        '
        Me.Btn_Cancel_Pin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Cancel_Pin.Image = CType(resources.GetObject("Btn_Cancel_Pin.Image"), System.Drawing.Image)
        Me.Btn_Cancel_Pin.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Cancel_Pin.Location = New System.Drawing.Point(450, 21)
        Me.Btn_Cancel_Pin.Name = "Btn_Cancel_Pin"
        Me.Btn_Cancel_Pin.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Cancel_Pin.TabIndex = 17
        Me.Btn_Cancel_Pin.Text = "Cancel" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "P.I.N."
        Me.Btn_Cancel_Pin.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Cancel_Pin.UseVisualStyleBackColor = True
        '
        'Pin_Status
        '
        Me.Pin_Status.ForeColor = System.Drawing.Color.Navy
        Me.Pin_Status.Location = New System.Drawing.Point(18, 28)
        Me.Pin_Status.Name = "Pin_Status"
        Me.Pin_Status.Size = New System.Drawing.Size(263, 18)
        Me.Pin_Status.TabIndex = 459
        Me.Pin_Status.Text = "Currently NO P.I.N. has been Assigned"
        Me.Pin_Status.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Details_Label
        '
        Me.Details_Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Details_Label.ForeColor = System.Drawing.Color.Navy
        Me.Details_Label.Location = New System.Drawing.Point(12, 7)
        Me.Details_Label.Name = "Details_Label"
        Me.Details_Label.Size = New System.Drawing.Size(680, 25)
        Me.Details_Label.TabIndex = 462
        Me.Details_Label.Text = "Pickup"
        '
        'Btn_Email_Parent
        '
        Me.Btn_Email_Parent.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Email_Parent.Image = CType(resources.GetObject("Btn_Email_Parent.Image"), System.Drawing.Image)
        Me.Btn_Email_Parent.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Email_Parent.Location = New System.Drawing.Point(3, 59)
        Me.Btn_Email_Parent.Name = "Btn_Email_Parent"
        Me.Btn_Email_Parent.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Email_Parent.TabIndex = 22
        Me.Btn_Email_Parent.Text = "&Email"
        Me.Btn_Email_Parent.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Email_Parent.UseVisualStyleBackColor = True
        '
        'btn_Sms_Parent
        '
        Me.btn_Sms_Parent.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Sms_Parent.Image = CType(resources.GetObject("btn_Sms_Parent.Image"), System.Drawing.Image)
        Me.btn_Sms_Parent.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Sms_Parent.Location = New System.Drawing.Point(3, 10)
        Me.btn_Sms_Parent.Name = "btn_Sms_Parent"
        Me.btn_Sms_Parent.Size = New System.Drawing.Size(110, 43)
        Me.btn_Sms_Parent.TabIndex = 23
        Me.btn_Sms_Parent.Text = "&SMS"
        Me.btn_Sms_Parent.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Sms_Parent.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Panel2)
        Me.GroupBox3.Controls.Add(Me.Panel4)
        Me.GroupBox3.Controls.Add(Me.Surname_In)
        Me.GroupBox3.Controls.Add(Me.Given_in)
        Me.GroupBox3.Controls.Add(Me.Panel5)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.Comments)
        Me.GroupBox3.Controls.Add(Me.panel3)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.Author_label)
        Me.GroupBox3.Controls.Add(Me.Added_Date)
        Me.GroupBox3.Location = New System.Drawing.Point(16, 30)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(589, 635)
        Me.GroupBox3.TabIndex = 575
        Me.GroupBox3.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Btn_Link)
        Me.Panel2.Controls.Add(Me.btn_Break_Link)
        Me.Panel2.Controls.Add(Me.Btn_Pickup_Properties)
        Me.Panel2.Controls.Add(Me.Student)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.Video_panel)
        Me.Panel2.Location = New System.Drawing.Point(338, 20)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(248, 411)
        Me.Panel2.TabIndex = 576
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Btn_test)
        Me.Panel4.Controls.Add(Me.Label12)
        Me.Panel4.Controls.Add(Me.Pickup_Id_In)
        Me.Panel4.Controls.Add(Me.Label10)
        Me.Panel4.Controls.Add(Me.Pickup_title)
        Me.Panel4.Controls.Add(Me.Phone)
        Me.Panel4.Controls.Add(Me.Label9)
        Me.Panel4.Controls.Add(Me.Mobile)
        Me.Panel4.Controls.Add(Me.Label7)
        Me.Panel4.Controls.Add(Me.Label8)
        Me.Panel4.Controls.Add(Me.Post)
        Me.Panel4.Controls.Add(Me.Email)
        Me.Panel4.Controls.Add(Me.Label4)
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Controls.Add(Me.Suburb)
        Me.Panel4.Controls.Add(Me.Street)
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Location = New System.Drawing.Point(12, 69)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(316, 228)
        Me.Panel4.TabIndex = 575
        '
        'Btn_test
        '
        Me.Btn_test.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_test.Image = CType(resources.GetObject("Btn_test.Image"), System.Drawing.Image)
        Me.Btn_test.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_test.Location = New System.Drawing.Point(249, 197)
        Me.Btn_test.Name = "Btn_test"
        Me.Btn_test.Size = New System.Drawing.Size(65, 29)
        Me.Btn_test.TabIndex = 584
        Me.Btn_test.Text = "Test"
        Me.Btn_test.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_test.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(17, 203)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(65, 16)
        Me.Label12.TabIndex = 201
        Me.Label12.Text = "Pickup ID"
        '
        'Pickup_Id_In
        '
        Me.Pickup_Id_In.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pickup_Id_In.Location = New System.Drawing.Point(86, 200)
        Me.Pickup_Id_In.MaxLength = 20
        Me.Pickup_Id_In.Name = "Pickup_Id_In"
        Me.Pickup_Id_In.Size = New System.Drawing.Size(157, 22)
        Me.Pickup_Id_In.TabIndex = 10
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(48, 6)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(34, 16)
        Me.Label10.TabIndex = 199
        Me.Label10.Text = "Title"
        '
        'Pickup_title
        '
        Me.Pickup_title.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pickup_title.FormattingEnabled = True
        Me.Pickup_title.ItemHeight = 16
        Me.Pickup_title.Location = New System.Drawing.Point(86, 2)
        Me.Pickup_title.MaxLength = 20
        Me.Pickup_title.Name = "Pickup_title"
        Me.Pickup_title.Size = New System.Drawing.Size(228, 24)
        Me.Pickup_title.TabIndex = 3
        '
        'Phone
        '
        Me.Phone.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Phone.Location = New System.Drawing.Point(86, 32)
        Me.Phone.MaxLength = 20
        Me.Phone.Name = "Phone"
        Me.Phone.Size = New System.Drawing.Size(228, 22)
        Me.Phone.TabIndex = 4
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(35, 35)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(47, 16)
        Me.Label9.TabIndex = 187
        Me.Label9.Text = "Phone"
        '
        'Btn_Delete_Pickup
        '
        Me.Btn_Delete_Pickup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Delete_Pickup.Image = CType(resources.GetObject("Btn_Delete_Pickup.Image"), System.Drawing.Image)
        Me.Btn_Delete_Pickup.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Delete_Pickup.Location = New System.Drawing.Point(612, 522)
        Me.Btn_Delete_Pickup.Name = "Btn_Delete_Pickup"
        Me.Btn_Delete_Pickup.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Delete_Pickup.TabIndex = 20
        Me.Btn_Delete_Pickup.Text = "Delete " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Pic&kup"
        Me.Btn_Delete_Pickup.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Delete_Pickup.UseVisualStyleBackColor = True
        '
        'btn_Create
        '
        Me.btn_Create.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Create.Image = CType(resources.GetObject("btn_Create.Image"), System.Drawing.Image)
        Me.btn_Create.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Create.Location = New System.Drawing.Point(612, 571)
        Me.btn_Create.Name = "btn_Create"
        Me.btn_Create.Size = New System.Drawing.Size(110, 43)
        Me.btn_Create.TabIndex = 19
        Me.btn_Create.Text = "Create" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "&Pickup"
        Me.btn_Create.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Create.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Btn_Email_Parent)
        Me.Panel1.Controls.Add(Me.btn_Sms_Parent)
        Me.Panel1.Location = New System.Drawing.Point(609, 28)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(129, 111)
        Me.Panel1.TabIndex = 583
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 100
        Me.ToolTip1.AutoPopDelay = 2000
        Me.ToolTip1.InitialDelay = 100
        Me.ToolTip1.ReshowDelay = 20
        '
        'Property_Pickup_Offline
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(730, 671)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Btn_Delete_Pickup)
        Me.Controls.Add(Me.btn_Create)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Details_Label)
        Me.Controls.Add(Me.btn_Update)
        Me.Controls.Add(Me.btn_Help)
        Me.Controls.Add(Me.Btn_Close)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Property_Pickup_Offline"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "328"
        Me.Text = "Visiting Pickup Person Properties"
        CType(Me.Preview_image, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panel3.ResumeLayout(False)
        Me.panel3.PerformLayout()
        Me.Video_panel.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btn_Update As Button
    Friend WithEvents btn_Help As Button
    Friend WithEvents Btn_Close As Button
    Friend WithEvents Preview_image As PictureBox
    Friend WithEvents Comments As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents btn_delete As Button
    Friend WithEvents Radio_Editor As RadioButton
    Friend WithEvents Btn_Image As Button
    Friend WithEvents R_Webcam As RadioButton
    Friend WithEvents Video_panel As Panel
    Friend WithEvents btn_Pin As Button
    Friend WithEvents Panel5 As GroupBox
    Friend WithEvents Pin_Status As Label
    Friend WithEvents Btn_Cancel_Pin As Button
    Friend WithEvents Email As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Mobile As TextBox
    Friend WithEvents Author_label As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Surname_In As TextBox
    Friend WithEvents Given_in As TextBox
    Friend WithEvents Post As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Suburb As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Street As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Added_Date As DateTimePicker
    Friend WithEvents Btn_Pickup_Properties As Button
    Friend WithEvents Student As ListBox
    Friend WithEvents Label6 As Label
    Friend WithEvents Details_Label As Label
    Friend WithEvents btn_Break_Link As Button
    Friend WithEvents Btn_Email_Parent As Button
    Friend WithEvents btn_Sms_Parent As Button
    Friend WithEvents Btn_Link As Button
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents Btn_Delete_Pickup As Button
    Friend WithEvents btn_Create As Button
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents panel3 As GroupBox
    Friend WithEvents Phone As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Pickup_title As ComboBox
    Friend WithEvents Label12 As Label
    Friend WithEvents Pickup_Id_In As TextBox
    Friend WithEvents Btn_test As Button
    Friend WithEvents ToolTip1 As ToolTip
End Class
