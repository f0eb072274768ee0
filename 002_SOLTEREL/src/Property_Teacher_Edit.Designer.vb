<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Property_Teacher_Edit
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Property_Teacher_Edit))
        Me.Comments = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btn_delete = New System.Windows.Forms.Button()
        Me.Radio_Editor = New System.Windows.Forms.RadioButton()
        Me.Btn_Image = New System.Windows.Forms.Button()
        Me.R_Webcam = New System.Windows.Forms.RadioButton()
        Me.Video_panel = New System.Windows.Forms.Panel()
        Me.Preview_image = New System.Windows.Forms.PictureBox()
        Me.Mobile_Alternative = New System.Windows.Forms.CheckBox()
        Me.Alternative_Mobile = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Sms_Options = New System.Windows.Forms.ComboBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Email_Options = New System.Windows.Forms.ComboBox()
        Me.Alternative_Email = New System.Windows.Forms.TextBox()
        Me.Email_Alternative = New System.Windows.Forms.CheckBox()
        Me.Temp_color = New System.Windows.Forms.TextBox()
        Me.Details_Label = New System.Windows.Forms.Label()
        Me.panel1 = New System.Windows.Forms.GroupBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Btn_Class = New System.Windows.Forms.Button()
        Me.btn_Child_Safe = New System.Windows.Forms.Button()
        Me.Btn_Address = New System.Windows.Forms.Button()
        Me.Btn_Family_Visitation = New System.Windows.Forms.Button()
        Me.Btn_Email_Parent = New System.Windows.Forms.Button()
        Me.btn_Sms_Parent = New System.Windows.Forms.Button()
        Me.Btn_Delete_Pickup = New System.Windows.Forms.Button()
        Me.btn_Update = New System.Windows.Forms.Button()
        Me.btn_Help = New System.Windows.Forms.Button()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.Video_panel.SuspendLayout()
        CType(Me.Preview_image, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Comments
        '
        Me.Comments.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Comments.Location = New System.Drawing.Point(32, 213)
        Me.Comments.MaxLength = 2000
        Me.Comments.Multiline = True
        Me.Comments.Name = "Comments"
        Me.Comments.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Comments.Size = New System.Drawing.Size(540, 113)
        Me.Comments.TabIndex = 5
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(29, 195)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(44, 16)
        Me.Label11.TabIndex = 449
        Me.Label11.Text = "Notes"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btn_delete)
        Me.GroupBox1.Controls.Add(Me.Radio_Editor)
        Me.GroupBox1.Controls.Add(Me.Btn_Image)
        Me.GroupBox1.Controls.Add(Me.R_Webcam)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(16, 19)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(293, 173)
        Me.GroupBox1.TabIndex = 450
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Add / Change Image Via..."
        '
        'btn_delete
        '
        Me.btn_delete.Enabled = False
        Me.btn_delete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_delete.Image = CType(resources.GetObject("btn_delete.Image"), System.Drawing.Image)
        Me.btn_delete.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_delete.Location = New System.Drawing.Point(149, 103)
        Me.btn_delete.Name = "btn_delete"
        Me.btn_delete.Size = New System.Drawing.Size(110, 43)
        Me.btn_delete.TabIndex = 4
        Me.btn_delete.Text = "&Delete" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Image"
        Me.btn_delete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_delete.UseVisualStyleBackColor = True
        '
        'Radio_Editor
        '
        Me.Radio_Editor.AutoSize = True
        Me.Radio_Editor.Checked = True
        Me.Radio_Editor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Radio_Editor.Location = New System.Drawing.Point(97, 34)
        Me.Radio_Editor.Name = "Radio_Editor"
        Me.Radio_Editor.Size = New System.Drawing.Size(102, 20)
        Me.Radio_Editor.TabIndex = 1
        Me.Radio_Editor.TabStop = True
        Me.Radio_Editor.Text = "Image Editor"
        Me.Radio_Editor.UseVisualStyleBackColor = True
        '
        'Btn_Image
        '
        Me.Btn_Image.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Image.Image = CType(resources.GetObject("Btn_Image.Image"), System.Drawing.Image)
        Me.Btn_Image.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Image.Location = New System.Drawing.Point(33, 103)
        Me.Btn_Image.Name = "Btn_Image"
        Me.Btn_Image.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Image.TabIndex = 3
        Me.Btn_Image.Text = "Load" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "&Image"
        Me.Btn_Image.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Image.UseVisualStyleBackColor = True
        '
        'R_Webcam
        '
        Me.R_Webcam.AutoSize = True
        Me.R_Webcam.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.R_Webcam.Location = New System.Drawing.Point(97, 62)
        Me.R_Webcam.Name = "R_Webcam"
        Me.R_Webcam.Size = New System.Drawing.Size(83, 20)
        Me.R_Webcam.TabIndex = 2
        Me.R_Webcam.TabStop = True
        Me.R_Webcam.Text = "WebCam"
        Me.R_Webcam.UseVisualStyleBackColor = True
        '
        'Video_panel
        '
        Me.Video_panel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Video_panel.Controls.Add(Me.Preview_image)
        Me.Video_panel.Location = New System.Drawing.Point(348, 24)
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
        'Mobile_Alternative
        '
        Me.Mobile_Alternative.AutoSize = True
        Me.Mobile_Alternative.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Mobile_Alternative.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mobile_Alternative.Location = New System.Drawing.Point(222, 23)
        Me.Mobile_Alternative.Name = "Mobile_Alternative"
        Me.Mobile_Alternative.Size = New System.Drawing.Size(162, 20)
        Me.Mobile_Alternative.TabIndex = 6
        Me.Mobile_Alternative.Text = "Use Alternative Mobile"
        Me.Mobile_Alternative.UseVisualStyleBackColor = True
        '
        'Alternative_Mobile
        '
        Me.Alternative_Mobile.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Alternative_Mobile.Enabled = False
        Me.Alternative_Mobile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Alternative_Mobile.Location = New System.Drawing.Point(392, 21)
        Me.Alternative_Mobile.MaxLength = 20
        Me.Alternative_Mobile.Name = "Alternative_Mobile"
        Me.Alternative_Mobile.Size = New System.Drawing.Size(164, 22)
        Me.Alternative_Mobile.TabIndex = 7
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Sms_Options)
        Me.GroupBox2.Controls.Add(Me.Alternative_Mobile)
        Me.GroupBox2.Controls.Add(Me.Mobile_Alternative)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(16, 345)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(573, 86)
        Me.GroupBox2.TabIndex = 457
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Mobile Preference"
        '
        'Sms_Options
        '
        Me.Sms_Options.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Sms_Options.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sms_Options.FormattingEnabled = True
        Me.Sms_Options.Location = New System.Drawing.Point(16, 49)
        Me.Sms_Options.Name = "Sms_Options"
        Me.Sms_Options.Size = New System.Drawing.Size(540, 24)
        Me.Sms_Options.TabIndex = 8
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Email_Options)
        Me.GroupBox3.Controls.Add(Me.Alternative_Email)
        Me.GroupBox3.Controls.Add(Me.Email_Alternative)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(16, 437)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(573, 86)
        Me.GroupBox3.TabIndex = 459
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Email Preference"
        '
        'Email_Options
        '
        Me.Email_Options.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Email_Options.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Email_Options.FormattingEnabled = True
        Me.Email_Options.Location = New System.Drawing.Point(16, 49)
        Me.Email_Options.Name = "Email_Options"
        Me.Email_Options.Size = New System.Drawing.Size(540, 24)
        Me.Email_Options.TabIndex = 11
        '
        'Alternative_Email
        '
        Me.Alternative_Email.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Alternative_Email.Enabled = False
        Me.Alternative_Email.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Alternative_Email.Location = New System.Drawing.Point(202, 21)
        Me.Alternative_Email.MaxLength = 80
        Me.Alternative_Email.Name = "Alternative_Email"
        Me.Alternative_Email.Size = New System.Drawing.Size(354, 22)
        Me.Alternative_Email.TabIndex = 10
        '
        'Email_Alternative
        '
        Me.Email_Alternative.AutoSize = True
        Me.Email_Alternative.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Email_Alternative.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Email_Alternative.Location = New System.Drawing.Point(41, 23)
        Me.Email_Alternative.Name = "Email_Alternative"
        Me.Email_Alternative.Size = New System.Drawing.Size(155, 20)
        Me.Email_Alternative.TabIndex = 9
        Me.Email_Alternative.Text = "Use Alternative Email"
        Me.Email_Alternative.UseVisualStyleBackColor = True
        '
        'Temp_color
        '
        Me.Temp_color.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Temp_color.Enabled = False
        Me.Temp_color.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Temp_color.Location = New System.Drawing.Point(340, 635)
        Me.Temp_color.MaxLength = 20
        Me.Temp_color.Name = "Temp_color"
        Me.Temp_color.Size = New System.Drawing.Size(148, 22)
        Me.Temp_color.TabIndex = 460
        '
        'Details_Label
        '
        Me.Details_Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Details_Label.ForeColor = System.Drawing.Color.Navy
        Me.Details_Label.Location = New System.Drawing.Point(7, 6)
        Me.Details_Label.Name = "Details_Label"
        Me.Details_Label.Size = New System.Drawing.Size(561, 25)
        Me.Details_Label.TabIndex = 461
        Me.Details_Label.Text = "Teacher"
        '
        'panel1
        '
        Me.panel1.Controls.Add(Me.GroupBox3)
        Me.panel1.Controls.Add(Me.GroupBox2)
        Me.panel1.Controls.Add(Me.GroupBox1)
        Me.panel1.Controls.Add(Me.Video_panel)
        Me.panel1.Controls.Add(Me.Comments)
        Me.panel1.Controls.Add(Me.Label11)
        Me.panel1.Location = New System.Drawing.Point(10, 31)
        Me.panel1.Name = "panel1"
        Me.panel1.Size = New System.Drawing.Size(604, 534)
        Me.panel1.TabIndex = 582
        Me.panel1.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Btn_Class)
        Me.Panel2.Controls.Add(Me.btn_Child_Safe)
        Me.Panel2.Controls.Add(Me.Btn_Address)
        Me.Panel2.Controls.Add(Me.Btn_Family_Visitation)
        Me.Panel2.Controls.Add(Me.Btn_Email_Parent)
        Me.Panel2.Controls.Add(Me.btn_Sms_Parent)
        Me.Panel2.Location = New System.Drawing.Point(620, 28)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(121, 340)
        Me.Panel2.TabIndex = 583
        '
        'Btn_Class
        '
        Me.Btn_Class.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Class.Image = CType(resources.GetObject("Btn_Class.Image"), System.Drawing.Image)
        Me.Btn_Class.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Class.Location = New System.Drawing.Point(4, 107)
        Me.Btn_Class.Name = "Btn_Class"
        Me.Btn_Class.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Class.TabIndex = 17
        Me.Btn_Class.Text = "Cl&ass"
        Me.Btn_Class.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Class.UseVisualStyleBackColor = True
        '
        'btn_Child_Safe
        '
        Me.btn_Child_Safe.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Child_Safe.Image = CType(resources.GetObject("btn_Child_Safe.Image"), System.Drawing.Image)
        Me.btn_Child_Safe.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Child_Safe.Location = New System.Drawing.Point(4, 259)
        Me.btn_Child_Safe.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_Child_Safe.Name = "btn_Child_Safe"
        Me.btn_Child_Safe.Size = New System.Drawing.Size(110, 43)
        Me.btn_Child_Safe.TabIndex = 14
        Me.btn_Child_Safe.Text = "Child Sa&fe"
        Me.btn_Child_Safe.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Child_Safe.UseVisualStyleBackColor = True
        '
        'Btn_Address
        '
        Me.Btn_Address.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Address.Image = CType(resources.GetObject("Btn_Address.Image"), System.Drawing.Image)
        Me.Btn_Address.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Address.Location = New System.Drawing.Point(4, 157)
        Me.Btn_Address.Margin = New System.Windows.Forms.Padding(4)
        Me.Btn_Address.Name = "Btn_Address"
        Me.Btn_Address.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Address.TabIndex = 16
        Me.Btn_Address.Text = "Co&ntact"
        Me.Btn_Address.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Address.UseVisualStyleBackColor = True
        '
        'Btn_Family_Visitation
        '
        Me.Btn_Family_Visitation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Family_Visitation.Image = CType(resources.GetObject("Btn_Family_Visitation.Image"), System.Drawing.Image)
        Me.Btn_Family_Visitation.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Family_Visitation.Location = New System.Drawing.Point(4, 208)
        Me.Btn_Family_Visitation.Margin = New System.Windows.Forms.Padding(4)
        Me.Btn_Family_Visitation.Name = "Btn_Family_Visitation"
        Me.Btn_Family_Visitation.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Family_Visitation.TabIndex = 15
        Me.Btn_Family_Visitation.Text = "&Visitation"
        Me.Btn_Family_Visitation.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Family_Visitation.UseVisualStyleBackColor = True
        '
        'Btn_Email_Parent
        '
        Me.Btn_Email_Parent.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Email_Parent.Image = CType(resources.GetObject("Btn_Email_Parent.Image"), System.Drawing.Image)
        Me.Btn_Email_Parent.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Email_Parent.Location = New System.Drawing.Point(4, 56)
        Me.Btn_Email_Parent.Name = "Btn_Email_Parent"
        Me.Btn_Email_Parent.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Email_Parent.TabIndex = 18
        Me.Btn_Email_Parent.Text = "&Email"
        Me.Btn_Email_Parent.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Email_Parent.UseVisualStyleBackColor = True
        '
        'btn_Sms_Parent
        '
        Me.btn_Sms_Parent.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Sms_Parent.Image = CType(resources.GetObject("btn_Sms_Parent.Image"), System.Drawing.Image)
        Me.btn_Sms_Parent.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Sms_Parent.Location = New System.Drawing.Point(4, 9)
        Me.btn_Sms_Parent.Name = "btn_Sms_Parent"
        Me.btn_Sms_Parent.Size = New System.Drawing.Size(110, 43)
        Me.btn_Sms_Parent.TabIndex = 19
        Me.btn_Sms_Parent.Text = "&SMS"
        Me.btn_Sms_Parent.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Sms_Parent.UseVisualStyleBackColor = True
        '
        'Btn_Delete_Pickup
        '
        Me.Btn_Delete_Pickup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Delete_Pickup.Image = CType(resources.GetObject("Btn_Delete_Pickup.Image"), System.Drawing.Image)
        Me.Btn_Delete_Pickup.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Delete_Pickup.Location = New System.Drawing.Point(624, 473)
        Me.Btn_Delete_Pickup.Name = "Btn_Delete_Pickup"
        Me.Btn_Delete_Pickup.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Delete_Pickup.TabIndex = 12
        Me.Btn_Delete_Pickup.Text = "Delete " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "&Teacher"
        Me.Btn_Delete_Pickup.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Delete_Pickup.UseVisualStyleBackColor = True
        '
        'btn_Update
        '
        Me.btn_Update.Enabled = False
        Me.btn_Update.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Update.Image = CType(resources.GetObject("btn_Update.Image"), System.Drawing.Image)
        Me.btn_Update.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Update.Location = New System.Drawing.Point(544, 595)
        Me.btn_Update.Name = "btn_Update"
        Me.btn_Update.Size = New System.Drawing.Size(110, 43)
        Me.btn_Update.TabIndex = 12
        Me.btn_Update.Text = "&Save"
        Me.btn_Update.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Update.UseVisualStyleBackColor = True
        '
        'btn_Help
        '
        Me.btn_Help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Help.Image = CType(resources.GetObject("btn_Help.Image"), System.Drawing.Image)
        Me.btn_Help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Help.Location = New System.Drawing.Point(624, 424)
        Me.btn_Help.Name = "btn_Help"
        Me.btn_Help.Size = New System.Drawing.Size(110, 43)
        Me.btn_Help.TabIndex = 13
        Me.btn_Help.Text = "&Help"
        Me.btn_Help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Help.UseVisualStyleBackColor = True
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(624, 522)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 0
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'Property_Teacher_Edit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(740, 577)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.panel1)
        Me.Controls.Add(Me.Btn_Delete_Pickup)
        Me.Controls.Add(Me.Details_Label)
        Me.Controls.Add(Me.Temp_color)
        Me.Controls.Add(Me.btn_Update)
        Me.Controls.Add(Me.btn_Help)
        Me.Controls.Add(Me.Btn_Close)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Property_Teacher_Edit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "333"
        Me.Text = "Teacher Properties"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Video_panel.ResumeLayout(False)
        CType(Me.Preview_image, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.panel1.ResumeLayout(False)
        Me.panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btn_Update As System.Windows.Forms.Button
    Friend WithEvents btn_Help As System.Windows.Forms.Button
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
    Friend WithEvents Preview_image As System.Windows.Forms.PictureBox
    Friend WithEvents Comments As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btn_delete As System.Windows.Forms.Button
    Friend WithEvents Radio_Editor As System.Windows.Forms.RadioButton
    Friend WithEvents Btn_Image As System.Windows.Forms.Button
    Friend WithEvents R_Webcam As System.Windows.Forms.RadioButton
    Friend WithEvents Video_panel As System.Windows.Forms.Panel
    Friend WithEvents Mobile_Alternative As System.Windows.Forms.CheckBox
    Friend WithEvents Alternative_Mobile As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Alternative_Email As System.Windows.Forms.TextBox
    Friend WithEvents Email_Alternative As System.Windows.Forms.CheckBox
    Friend WithEvents Sms_Options As System.Windows.Forms.ComboBox
    Friend WithEvents Email_Options As System.Windows.Forms.ComboBox
    Friend WithEvents Temp_color As System.Windows.Forms.TextBox
    Friend WithEvents Details_Label As System.Windows.Forms.Label
    Friend WithEvents Btn_Email_Parent As System.Windows.Forms.Button
    Friend WithEvents btn_Sms_Parent As System.Windows.Forms.Button
    Friend WithEvents Btn_Delete_Pickup As System.Windows.Forms.Button
    Friend WithEvents panel1 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Btn_Family_Visitation As System.Windows.Forms.Button
    Friend WithEvents Btn_Address As System.Windows.Forms.Button
    Friend WithEvents btn_Child_Safe As System.Windows.Forms.Button
    Friend WithEvents Btn_Class As System.Windows.Forms.Button
End Class
