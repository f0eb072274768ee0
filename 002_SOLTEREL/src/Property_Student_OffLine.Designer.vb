<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Property_Student_OffLine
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Property_Student_OffLine))
        Me.Comments = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.panel3 = New System.Windows.Forms.GroupBox()
        Me.btn_delete = New System.Windows.Forms.Button()
        Me.Radio_Editor = New System.Windows.Forms.RadioButton()
        Me.Btn_Image = New System.Windows.Forms.Button()
        Me.R_Webcam = New System.Windows.Forms.RadioButton()
        Me.Video_panel = New System.Windows.Forms.Panel()
        Me.Preview_image = New System.Windows.Forms.PictureBox()
        Me.Pickup = New System.Windows.Forms.ListBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Violence = New System.Windows.Forms.CheckBox()
        Me.Protection = New System.Windows.Forms.CheckBox()
        Me.Custody_Alert = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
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
        Me.Given_In = New System.Windows.Forms.TextBox()
        Me.Details_Label = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Student_age = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Btn_Birthdate = New System.Windows.Forms.Button()
        Me.Student_Birthdate = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Student_title = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Phone = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.medical = New System.Windows.Forms.CheckBox()
        Me.Btn_Link = New System.Windows.Forms.Button()
        Me.btn_Break_Link = New System.Windows.Forms.Button()
        Me.Btn_Pickup_Properties = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btn_History = New System.Windows.Forms.Button()
        Me.Btn_Class = New System.Windows.Forms.Button()
        Me.Btn_Email_Parent = New System.Windows.Forms.Button()
        Me.btn_Sms_Parent = New System.Windows.Forms.Button()
        Me.Btn_Update = New System.Windows.Forms.Button()
        Me.Btn_Delete_Student = New System.Windows.Forms.Button()
        Me.btn_Create = New System.Windows.Forms.Button()
        Me.btn_Help = New System.Windows.Forms.Button()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btn_Sms_Parent1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Btn_Sms_Student1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Btn_Email_Parent1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btn_Email_Student1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.panel3.SuspendLayout()
        Me.Video_panel.SuspendLayout()
        CType(Me.Preview_image, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Comments
        '
        Me.Comments.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Comments.Location = New System.Drawing.Point(19, 500)
        Me.Comments.MaxLength = 2000
        Me.Comments.Multiline = True
        Me.Comments.Name = "Comments"
        Me.Comments.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Comments.Size = New System.Drawing.Size(565, 97)
        Me.Comments.TabIndex = 16
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(16, 481)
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
        Me.panel3.Location = New System.Drawing.Point(17, 361)
        Me.panel3.Name = "panel3"
        Me.panel3.Size = New System.Drawing.Size(316, 107)
        Me.panel3.TabIndex = 450
        Me.panel3.TabStop = False
        Me.panel3.Text = "Add / Change Image Via..."
        '
        'btn_delete
        '
        Me.btn_delete.Enabled = False
        Me.btn_delete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_delete.Image = CType(resources.GetObject("btn_delete.Image"), System.Drawing.Image)
        Me.btn_delete.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_delete.Location = New System.Drawing.Point(163, 52)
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
        Me.Radio_Editor.Location = New System.Drawing.Point(47, 26)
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
        Me.Btn_Image.Location = New System.Drawing.Point(47, 52)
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
        Me.R_Webcam.Location = New System.Drawing.Point(163, 26)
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
        Me.Video_panel.Location = New System.Drawing.Point(8, 279)
        Me.Video_panel.Name = "Video_panel"
        Me.Video_panel.Size = New System.Drawing.Size(224, 168)
        Me.Video_panel.TabIndex = 451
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
        'Pickup
        '
        Me.Pickup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pickup.FormattingEnabled = True
        Me.Pickup.ItemHeight = 16
        Me.Pickup.Location = New System.Drawing.Point(8, 151)
        Me.Pickup.Name = "Pickup"
        Me.Pickup.Size = New System.Drawing.Size(224, 116)
        Me.Pickup.TabIndex = 21
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Enabled = False
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(6, 132)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(95, 16)
        Me.Label9.TabIndex = 455
        Me.Label9.Text = "Pickup Person"
        '
        'Violence
        '
        Me.Violence.AutoSize = True
        Me.Violence.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Violence.Location = New System.Drawing.Point(8, 87)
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
        Me.Protection.Location = New System.Drawing.Point(8, 61)
        Me.Protection.Name = "Protection"
        Me.Protection.Size = New System.Drawing.Size(157, 20)
        Me.Protection.TabIndex = 19
        Me.Protection.Text = "Child Protection Order"
        Me.Protection.UseVisualStyleBackColor = True
        '
        'Custody_Alert
        '
        Me.Custody_Alert.AutoSize = True
        Me.Custody_Alert.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Custody_Alert.Location = New System.Drawing.Point(8, 35)
        Me.Custody_Alert.Name = "Custody_Alert"
        Me.Custody_Alert.Size = New System.Drawing.Size(106, 20)
        Me.Custody_Alert.TabIndex = 18
        Me.Custody_Alert.Text = "Custody Alert"
        Me.Custody_Alert.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(52, 317)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(49, 16)
        Me.Label5.TabIndex = 189
        Me.Label5.Text = "Added"
        '
        'Added_Date
        '
        Me.Added_Date.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Added_Date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Added_Date.Location = New System.Drawing.Point(105, 315)
        Me.Added_Date.Name = "Added_Date"
        Me.Added_Date.Size = New System.Drawing.Size(228, 22)
        Me.Added_Date.TabIndex = 11
        '
        'Post
        '
        Me.Post.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Post.Location = New System.Drawing.Point(101, 201)
        Me.Post.MaxLength = 10
        Me.Post.Name = "Post"
        Me.Post.Size = New System.Drawing.Size(228, 22)
        Me.Post.TabIndex = 10
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(31, 204)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(66, 16)
        Me.Label4.TabIndex = 186
        Me.Label4.Text = "Postcode"
        '
        'Suburb
        '
        Me.Suburb.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Suburb.Location = New System.Drawing.Point(101, 173)
        Me.Suburb.MaxLength = 30
        Me.Suburb.Name = "Suburb"
        Me.Suburb.Size = New System.Drawing.Size(228, 22)
        Me.Suburb.TabIndex = 9
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(46, 176)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(51, 16)
        Me.Label3.TabIndex = 184
        Me.Label3.Text = "Suburb"
        '
        'Street
        '
        Me.Street.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Street.Location = New System.Drawing.Point(101, 145)
        Me.Street.MaxLength = 60
        Me.Street.Name = "Street"
        Me.Street.Size = New System.Drawing.Size(228, 22)
        Me.Street.TabIndex = 8
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(53, 148)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 16)
        Me.Label1.TabIndex = 182
        Me.Label1.Text = "Street"
        '
        'Email
        '
        Me.Email.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Email.Location = New System.Drawing.Point(101, 117)
        Me.Email.MaxLength = 80
        Me.Email.Name = "Email"
        Me.Email.Size = New System.Drawing.Size(228, 22)
        Me.Email.TabIndex = 7
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(55, 120)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(42, 16)
        Me.Label8.TabIndex = 181
        Me.Label8.Text = "Email"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(48, 92)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(49, 16)
        Me.Label7.TabIndex = 180
        Me.Label7.Text = "Mobile"
        '
        'Mobile
        '
        Me.Mobile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mobile.Location = New System.Drawing.Point(101, 89)
        Me.Mobile.MaxLength = 30
        Me.Mobile.Name = "Mobile"
        Me.Mobile.Size = New System.Drawing.Size(228, 22)
        Me.Mobile.TabIndex = 6
        '
        'Author_label
        '
        Me.Author_label.AutoSize = True
        Me.Author_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Author_label.Location = New System.Drawing.Point(18, 61)
        Me.Author_label.Name = "Author_label"
        Me.Author_label.Size = New System.Drawing.Size(83, 16)
        Me.Author_label.TabIndex = 179
        Me.Author_label.Text = "Given Name"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(39, 33)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 16)
        Me.Label2.TabIndex = 178
        Me.Label2.Text = "Surname"
        '
        'Surname_In
        '
        Me.Surname_In.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Surname_In.Location = New System.Drawing.Point(105, 30)
        Me.Surname_In.MaxLength = 30
        Me.Surname_In.Name = "Surname_In"
        Me.Surname_In.Size = New System.Drawing.Size(228, 22)
        Me.Surname_In.TabIndex = 1
        '
        'Given_In
        '
        Me.Given_In.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Given_In.Location = New System.Drawing.Point(105, 58)
        Me.Given_In.MaxLength = 30
        Me.Given_In.Name = "Given_In"
        Me.Given_In.Size = New System.Drawing.Size(228, 22)
        Me.Given_In.TabIndex = 2
        '
        'Details_Label
        '
        Me.Details_Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Details_Label.ForeColor = System.Drawing.Color.Navy
        Me.Details_Label.Location = New System.Drawing.Point(12, 9)
        Me.Details_Label.Name = "Details_Label"
        Me.Details_Label.Size = New System.Drawing.Size(577, 25)
        Me.Details_Label.TabIndex = 458
        Me.Details_Label.Text = "Student"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Panel4)
        Me.GroupBox3.Controls.Add(Me.Panel2)
        Me.GroupBox3.Controls.Add(Me.panel3)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.Comments)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.Given_In)
        Me.GroupBox3.Controls.Add(Me.Surname_In)
        Me.GroupBox3.Controls.Add(Me.Author_label)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.Added_Date)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 31)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(609, 614)
        Me.GroupBox3.TabIndex = 575
        Me.GroupBox3.TabStop = False
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Student_age)
        Me.Panel4.Controls.Add(Me.Label12)
        Me.Panel4.Controls.Add(Me.Btn_Birthdate)
        Me.Panel4.Controls.Add(Me.Student_Birthdate)
        Me.Panel4.Controls.Add(Me.Label6)
        Me.Panel4.Controls.Add(Me.Student_title)
        Me.Panel4.Controls.Add(Me.Label10)
        Me.Panel4.Controls.Add(Me.Phone)
        Me.Panel4.Controls.Add(Me.Mobile)
        Me.Panel4.Controls.Add(Me.Label7)
        Me.Panel4.Controls.Add(Me.Post)
        Me.Panel4.Controls.Add(Me.Label8)
        Me.Panel4.Controls.Add(Me.Label4)
        Me.Panel4.Controls.Add(Me.Email)
        Me.Panel4.Controls.Add(Me.Suburb)
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Controls.Add(Me.Street)
        Me.Panel4.Location = New System.Drawing.Point(4, 83)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(334, 226)
        Me.Panel4.TabIndex = 575
        '
        'Student_age
        '
        Me.Student_age.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Student_age.Location = New System.Drawing.Point(241, 35)
        Me.Student_age.Name = "Student_age"
        Me.Student_age.Size = New System.Drawing.Size(88, 21)
        Me.Student_age.TabIndex = 574
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(31, 35)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(66, 16)
        Me.Label12.TabIndex = 573
        Me.Label12.Text = "Birth Date"
        '
        'Btn_Birthdate
        '
        Me.Btn_Birthdate.Location = New System.Drawing.Point(201, 32)
        Me.Btn_Birthdate.Name = "Btn_Birthdate"
        Me.Btn_Birthdate.Size = New System.Drawing.Size(34, 24)
        Me.Btn_Birthdate.TabIndex = 5
        Me.Btn_Birthdate.Text = "- - -"
        Me.Btn_Birthdate.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Btn_Birthdate.UseVisualStyleBackColor = True
        '
        'Student_Birthdate
        '
        Me.Student_Birthdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Student_Birthdate.Location = New System.Drawing.Point(101, 33)
        Me.Student_Birthdate.MaxLength = 10
        Me.Student_Birthdate.Name = "Student_Birthdate"
        Me.Student_Birthdate.Size = New System.Drawing.Size(94, 22)
        Me.Student_Birthdate.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(63, 6)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(34, 16)
        Me.Label6.TabIndex = 197
        Me.Label6.Text = "Title"
        '
        'Student_title
        '
        Me.Student_title.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Student_title.FormattingEnabled = True
        Me.Student_title.ItemHeight = 16
        Me.Student_title.Location = New System.Drawing.Point(101, 3)
        Me.Student_title.MaxLength = 20
        Me.Student_title.Name = "Student_title"
        Me.Student_title.Size = New System.Drawing.Size(228, 24)
        Me.Student_title.TabIndex = 3
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(10, 64)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(87, 16)
        Me.Label10.TabIndex = 195
        Me.Label10.Text = "Home Phone"
        '
        'Phone
        '
        Me.Phone.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Phone.Location = New System.Drawing.Point(101, 61)
        Me.Phone.MaxLength = 80
        Me.Phone.Name = "Phone"
        Me.Phone.Size = New System.Drawing.Size(228, 22)
        Me.Phone.TabIndex = 5
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.medical)
        Me.Panel2.Controls.Add(Me.Btn_Link)
        Me.Panel2.Controls.Add(Me.btn_Break_Link)
        Me.Panel2.Controls.Add(Me.Video_panel)
        Me.Panel2.Controls.Add(Me.Btn_Pickup_Properties)
        Me.Panel2.Controls.Add(Me.Pickup)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.Violence)
        Me.Panel2.Controls.Add(Me.Protection)
        Me.Panel2.Controls.Add(Me.Custody_Alert)
        Me.Panel2.Location = New System.Drawing.Point(352, 23)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(242, 458)
        Me.Panel2.TabIndex = 574
        '
        'medical
        '
        Me.medical.AutoSize = True
        Me.medical.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.medical.Location = New System.Drawing.Point(8, 9)
        Me.medical.Name = "medical"
        Me.medical.Size = New System.Drawing.Size(105, 20)
        Me.medical.TabIndex = 17
        Me.medical.Text = "Medical Alert"
        Me.medical.UseVisualStyleBackColor = True
        '
        'Btn_Link
        '
        Me.Btn_Link.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Link.Image = CType(resources.GetObject("Btn_Link.Image"), System.Drawing.Image)
        Me.Btn_Link.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Link.Location = New System.Drawing.Point(129, 115)
        Me.Btn_Link.Name = "Btn_Link"
        Me.Btn_Link.Size = New System.Drawing.Size(33, 33)
        Me.Btn_Link.TabIndex = 24
        Me.Btn_Link.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Btn_Link, "Add Pickup")
        Me.Btn_Link.UseVisualStyleBackColor = True
        '
        'btn_Break_Link
        '
        Me.btn_Break_Link.Enabled = False
        Me.btn_Break_Link.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Break_Link.Image = CType(resources.GetObject("btn_Break_Link.Image"), System.Drawing.Image)
        Me.btn_Break_Link.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Break_Link.Location = New System.Drawing.Point(164, 115)
        Me.btn_Break_Link.Name = "btn_Break_Link"
        Me.btn_Break_Link.Size = New System.Drawing.Size(33, 33)
        Me.btn_Break_Link.TabIndex = 23
        Me.btn_Break_Link.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.btn_Break_Link, "Break Pickup Link")
        Me.btn_Break_Link.UseVisualStyleBackColor = True
        '
        'Btn_Pickup_Properties
        '
        Me.Btn_Pickup_Properties.Enabled = False
        Me.Btn_Pickup_Properties.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Pickup_Properties.Image = CType(resources.GetObject("Btn_Pickup_Properties.Image"), System.Drawing.Image)
        Me.Btn_Pickup_Properties.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Pickup_Properties.Location = New System.Drawing.Point(199, 115)
        Me.Btn_Pickup_Properties.Name = "Btn_Pickup_Properties"
        Me.Btn_Pickup_Properties.Size = New System.Drawing.Size(33, 33)
        Me.Btn_Pickup_Properties.TabIndex = 22
        Me.Btn_Pickup_Properties.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Btn_Pickup_Properties, "Pickup Properties")
        Me.Btn_Pickup_Properties.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btn_History)
        Me.Panel1.Controls.Add(Me.Btn_Class)
        Me.Panel1.Controls.Add(Me.Btn_Email_Parent)
        Me.Panel1.Controls.Add(Me.btn_Sms_Parent)
        Me.Panel1.Location = New System.Drawing.Point(625, 27)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(121, 218)
        Me.Panel1.TabIndex = 579
        '
        'btn_History
        '
        Me.btn_History.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_History.Image = CType(resources.GetObject("btn_History.Image"), System.Drawing.Image)
        Me.btn_History.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_History.Location = New System.Drawing.Point(2, 156)
        Me.btn_History.Name = "btn_History"
        Me.btn_History.Size = New System.Drawing.Size(110, 43)
        Me.btn_History.TabIndex = 28
        Me.btn_History.Text = "Sign In" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "&Records"
        Me.btn_History.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_History.UseVisualStyleBackColor = True
        '
        'Btn_Class
        '
        Me.Btn_Class.Enabled = False
        Me.Btn_Class.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Class.Image = CType(resources.GetObject("Btn_Class.Image"), System.Drawing.Image)
        Me.Btn_Class.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Class.Location = New System.Drawing.Point(2, 107)
        Me.Btn_Class.Name = "Btn_Class"
        Me.Btn_Class.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Class.TabIndex = 29
        Me.Btn_Class.Text = "Cl&ass"
        Me.Btn_Class.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Class.UseVisualStyleBackColor = True
        '
        'Btn_Email_Parent
        '
        Me.Btn_Email_Parent.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Email_Parent.Image = CType(resources.GetObject("Btn_Email_Parent.Image"), System.Drawing.Image)
        Me.Btn_Email_Parent.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Email_Parent.Location = New System.Drawing.Point(2, 58)
        Me.Btn_Email_Parent.Name = "Btn_Email_Parent"
        Me.Btn_Email_Parent.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Email_Parent.TabIndex = 30
        Me.Btn_Email_Parent.Text = "&Email" & Global.Microsoft.VisualBasic.ChrW(13)
        Me.Btn_Email_Parent.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Email_Parent.UseVisualStyleBackColor = True
        '
        'btn_Sms_Parent
        '
        Me.btn_Sms_Parent.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Sms_Parent.Image = CType(resources.GetObject("btn_Sms_Parent.Image"), System.Drawing.Image)
        Me.btn_Sms_Parent.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Sms_Parent.Location = New System.Drawing.Point(2, 9)
        Me.btn_Sms_Parent.Name = "btn_Sms_Parent"
        Me.btn_Sms_Parent.Size = New System.Drawing.Size(110, 43)
        Me.btn_Sms_Parent.TabIndex = 31
        Me.btn_Sms_Parent.Text = "&SMS" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.btn_Sms_Parent.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Sms_Parent.UseVisualStyleBackColor = True
        '
        'Btn_Update
        '
        Me.Btn_Update.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Update.Image = CType(resources.GetObject("Btn_Update.Image"), System.Drawing.Image)
        Me.Btn_Update.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Update.Location = New System.Drawing.Point(439, 663)
        Me.Btn_Update.Name = "Btn_Update"
        Me.Btn_Update.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Update.TabIndex = 580
        Me.Btn_Update.Text = "Btn_Update"
        Me.Btn_Update.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Update.UseVisualStyleBackColor = True
        '
        'Btn_Delete_Student
        '
        Me.Btn_Delete_Student.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Delete_Student.Image = CType(resources.GetObject("Btn_Delete_Student.Image"), System.Drawing.Image)
        Me.Btn_Delete_Student.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Delete_Student.Location = New System.Drawing.Point(627, 504)
        Me.Btn_Delete_Student.Name = "Btn_Delete_Student"
        Me.Btn_Delete_Student.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Delete_Student.TabIndex = 26
        Me.Btn_Delete_Student.Text = "De&lete " & Global.Microsoft.VisualBasic.ChrW(10) & "Student"
        Me.Btn_Delete_Student.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Delete_Student.UseVisualStyleBackColor = True
        '
        'btn_Create
        '
        Me.btn_Create.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Create.Image = CType(resources.GetObject("btn_Create.Image"), System.Drawing.Image)
        Me.btn_Create.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Create.Location = New System.Drawing.Point(627, 553)
        Me.btn_Create.Name = "btn_Create"
        Me.btn_Create.Size = New System.Drawing.Size(110, 43)
        Me.btn_Create.TabIndex = 25
        Me.btn_Create.Text = "Crea&te" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Student"
        Me.btn_Create.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Create.UseVisualStyleBackColor = True
        '
        'btn_Help
        '
        Me.btn_Help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Help.Image = CType(resources.GetObject("btn_Help.Image"), System.Drawing.Image)
        Me.btn_Help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Help.Location = New System.Drawing.Point(627, 456)
        Me.btn_Help.Name = "btn_Help"
        Me.btn_Help.Size = New System.Drawing.Size(110, 43)
        Me.btn_Help.TabIndex = 27
        Me.btn_Help.Text = "&Help"
        Me.btn_Help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Help.UseVisualStyleBackColor = True
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(627, 602)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 0
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btn_Sms_Parent1, Me.Btn_Sms_Student1})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(142, 48)
        '
        'btn_Sms_Parent1
        '
        Me.btn_Sms_Parent1.Image = CType(resources.GetObject("btn_Sms_Parent1.Image"), System.Drawing.Image)
        Me.btn_Sms_Parent1.Name = "btn_Sms_Parent1"
        Me.btn_Sms_Parent1.Size = New System.Drawing.Size(141, 22)
        Me.btn_Sms_Parent1.Text = "SMS Pickup"
        '
        'Btn_Sms_Student1
        '
        Me.Btn_Sms_Student1.Image = CType(resources.GetObject("Btn_Sms_Student1.Image"), System.Drawing.Image)
        Me.Btn_Sms_Student1.Name = "Btn_Sms_Student1"
        Me.Btn_Sms_Student1.Size = New System.Drawing.Size(141, 22)
        Me.Btn_Sms_Student1.Text = "SMS Student"
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Btn_Email_Parent1, Me.btn_Email_Student1})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(148, 48)
        '
        'Btn_Email_Parent1
        '
        Me.Btn_Email_Parent1.Image = CType(resources.GetObject("Btn_Email_Parent1.Image"), System.Drawing.Image)
        Me.Btn_Email_Parent1.Name = "Btn_Email_Parent1"
        Me.Btn_Email_Parent1.Size = New System.Drawing.Size(147, 22)
        Me.Btn_Email_Parent1.Text = "Email Pickup"
        '
        'btn_Email_Student1
        '
        Me.btn_Email_Student1.Image = CType(resources.GetObject("btn_Email_Student1.Image"), System.Drawing.Image)
        Me.btn_Email_Student1.Name = "btn_Email_Student1"
        Me.btn_Email_Student1.Size = New System.Drawing.Size(147, 22)
        Me.btn_Email_Student1.Text = "Email Student"
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 100
        Me.ToolTip1.AutoPopDelay = 2000
        Me.ToolTip1.InitialDelay = 100
        Me.ToolTip1.ReshowDelay = 20
        '
        'Property_Student_OffLine
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(742, 652)
        Me.ControlBox = False
        Me.Controls.Add(Me.Btn_Update)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Btn_Delete_Student)
        Me.Controls.Add(Me.btn_Create)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Details_Label)
        Me.Controls.Add(Me.btn_Help)
        Me.Controls.Add(Me.Btn_Close)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Property_Student_OffLine"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "329"
        Me.Text = "Visiting Student Properties"
        Me.panel3.ResumeLayout(False)
        Me.panel3.PerformLayout()
        Me.Video_panel.ResumeLayout(False)
        CType(Me.Preview_image, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btn_Help As Button
    Friend WithEvents Btn_Close As Button
    Friend WithEvents Preview_image As PictureBox
    Friend WithEvents Comments As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents panel3 As GroupBox
    Friend WithEvents btn_delete As Button
    Friend WithEvents Radio_Editor As RadioButton
    Friend WithEvents Btn_Image As Button
    Friend WithEvents R_Webcam As RadioButton
    Friend WithEvents Video_panel As Panel
    Friend WithEvents Email As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Mobile As TextBox
    Friend WithEvents Author_label As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Surname_In As TextBox
    Friend WithEvents Given_In As TextBox
    Friend WithEvents Post As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Suburb As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Street As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Added_Date As DateTimePicker
    Friend WithEvents Violence As CheckBox
    Friend WithEvents Protection As CheckBox
    Friend WithEvents Custody_Alert As CheckBox
    Friend WithEvents Btn_Pickup_Properties As Button
    Friend WithEvents Pickup As ListBox
    Friend WithEvents Label9 As Label
    Friend WithEvents Details_Label As Label
    Friend WithEvents btn_Break_Link As Button
    Friend WithEvents Btn_Email_Parent As Button
    Friend WithEvents btn_Sms_Parent As Button
    Friend WithEvents Btn_Link As Button
    Friend WithEvents Btn_Class As Button
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents Btn_Delete_Student As Button
    Friend WithEvents btn_Create As Button
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Btn_Update As Button
    Friend WithEvents btn_History As Button
    Friend WithEvents Label10 As Label
    Friend WithEvents Phone As TextBox
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents btn_Sms_Parent1 As ToolStripMenuItem
    Friend WithEvents Btn_Sms_Student1 As ToolStripMenuItem
    Friend WithEvents ContextMenuStrip2 As ContextMenuStrip
    Friend WithEvents Btn_Email_Parent1 As ToolStripMenuItem
    Friend WithEvents btn_Email_Student1 As ToolStripMenuItem
    Friend WithEvents Label6 As Label
    Friend WithEvents Student_title As ComboBox
    Friend WithEvents Student_Birthdate As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents Btn_Birthdate As Button
    Friend WithEvents Student_age As Label
    Friend WithEvents medical As CheckBox
    Friend WithEvents ToolTip1 As ToolTip
End Class
