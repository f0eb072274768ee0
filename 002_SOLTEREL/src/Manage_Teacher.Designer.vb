<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Manage_Teacher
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Manage_Teacher))
        Me.Teacher = New System.Windows.Forms.ListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel_Teacher = New System.Windows.Forms.Panel()
        Me.btn_Teracher_Properties = New System.Windows.Forms.Button()
        Me.btn_Teacher_Delete = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Preview_image = New System.Windows.Forms.PictureBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Radio_Editor = New System.Windows.Forms.RadioButton()
        Me.Btn_Update = New System.Windows.Forms.Button()
        Me.R_Webcam = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Class_Attach = New System.Windows.Forms.CheckedListBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Comments = New System.Windows.Forms.TextBox()
        Me.btn_Process = New System.Windows.Forms.Button()
        Me.btn_Child_Safe = New System.Windows.Forms.Button()
        Me.Btn_Email_Teacher = New System.Windows.Forms.Button()
        Me.btn_Sms_Teacher = New System.Windows.Forms.Button()
        Me.btn_delete = New System.Windows.Forms.Button()
        Me.Btn_help = New System.Windows.Forms.Button()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.btn_Teacher_Add = New System.Windows.Forms.Button()
        Me.Department = New System.Windows.Forms.ComboBox()
        Me.Btn_Load = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label_Teacher = New System.Windows.Forms.Label()
        Me.Panel_Teacher.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.Preview_image, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Teacher
        '
        Me.Teacher.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Teacher.FormattingEnabled = True
        Me.Teacher.ItemHeight = 16
        Me.Teacher.Location = New System.Drawing.Point(11, 73)
        Me.Teacher.Name = "Teacher"
        Me.Teacher.Size = New System.Drawing.Size(269, 388)
        Me.Teacher.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 16)
        Me.Label2.TabIndex = 489
        Me.Label2.Text = "Teacher"
        '
        'Panel_Teacher
        '
        Me.Panel_Teacher.Controls.Add(Me.btn_Teracher_Properties)
        Me.Panel_Teacher.Controls.Add(Me.btn_Teacher_Delete)
        Me.Panel_Teacher.Enabled = False
        Me.Panel_Teacher.Location = New System.Drawing.Point(211, 32)
        Me.Panel_Teacher.Name = "Panel_Teacher"
        Me.Panel_Teacher.Size = New System.Drawing.Size(74, 38)
        Me.Panel_Teacher.TabIndex = 492
        '
        'btn_Teracher_Properties
        '
        Me.btn_Teracher_Properties.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Teracher_Properties.Image = CType(resources.GetObject("btn_Teracher_Properties.Image"), System.Drawing.Image)
        Me.btn_Teracher_Properties.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Teracher_Properties.Location = New System.Drawing.Point(37, 3)
        Me.btn_Teracher_Properties.Name = "btn_Teracher_Properties"
        Me.btn_Teracher_Properties.Size = New System.Drawing.Size(33, 33)
        Me.btn_Teracher_Properties.TabIndex = 2
        Me.btn_Teracher_Properties.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.btn_Teracher_Properties, "Teacher Properties")
        Me.btn_Teracher_Properties.UseVisualStyleBackColor = True
        '
        'btn_Teacher_Delete
        '
        Me.btn_Teacher_Delete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Teacher_Delete.Image = CType(resources.GetObject("btn_Teacher_Delete.Image"), System.Drawing.Image)
        Me.btn_Teacher_Delete.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Teacher_Delete.Location = New System.Drawing.Point(2, 3)
        Me.btn_Teacher_Delete.Name = "btn_Teacher_Delete"
        Me.btn_Teacher_Delete.Size = New System.Drawing.Size(33, 33)
        Me.btn_Teacher_Delete.TabIndex = 3
        Me.btn_Teacher_Delete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.btn_Teacher_Delete, "Delete Teacher")
        Me.btn_Teacher_Delete.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Enabled = False
        Me.Panel1.Location = New System.Drawing.Point(571, 50)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(300, 374)
        Me.Panel1.TabIndex = 493
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Preview_image)
        Me.Panel2.Location = New System.Drawing.Point(5, 24)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(285, 215)
        Me.Panel2.TabIndex = 487
        '
        'Preview_image
        '
        Me.Preview_image.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Preview_image.Location = New System.Drawing.Point(1, 1)
        Me.Preview_image.Name = "Preview_image"
        Me.Preview_image.Size = New System.Drawing.Size(281, 210)
        Me.Preview_image.TabIndex = 448
        Me.Preview_image.TabStop = False
        Me.Preview_image.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Radio_Editor)
        Me.GroupBox1.Controls.Add(Me.Btn_Update)
        Me.GroupBox1.Controls.Add(Me.R_Webcam)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(6, 270)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(284, 77)
        Me.GroupBox1.TabIndex = 483
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Add/Change Image Via..."
        '
        'Radio_Editor
        '
        Me.Radio_Editor.AutoSize = True
        Me.Radio_Editor.Checked = True
        Me.Radio_Editor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Radio_Editor.Location = New System.Drawing.Point(18, 22)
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
        Me.Btn_Update.Location = New System.Drawing.Point(161, 21)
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
        Me.R_Webcam.Location = New System.Drawing.Point(18, 46)
        Me.R_Webcam.Name = "R_Webcam"
        Me.R_Webcam.Size = New System.Drawing.Size(83, 20)
        Me.R_Webcam.TabIndex = 9
        Me.R_Webcam.TabStop = True
        Me.R_Webcam.Text = "WebCam"
        Me.R_Webcam.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Enabled = False
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(290, 52)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(78, 16)
        Me.Label3.TabIndex = 582
        Me.Label3.Text = "Department"
        '
        'Class_Attach
        '
        Me.Class_Attach.CheckOnClick = True
        Me.Class_Attach.Enabled = False
        Me.Class_Attach.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Class_Attach.FormattingEnabled = True
        Me.Class_Attach.Location = New System.Drawing.Point(294, 104)
        Me.Class_Attach.Name = "Class_Attach"
        Me.Class_Attach.Size = New System.Drawing.Size(268, 191)
        Me.Class_Attach.TabIndex = 5
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Enabled = False
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(291, 300)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(44, 16)
        Me.Label11.TabIndex = 585
        Me.Label11.Text = "Notes"
        '
        'Comments
        '
        Me.Comments.Enabled = False
        Me.Comments.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Comments.Location = New System.Drawing.Point(294, 320)
        Me.Comments.MaxLength = 2000
        Me.Comments.Multiline = True
        Me.Comments.Name = "Comments"
        Me.Comments.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Comments.Size = New System.Drawing.Size(269, 141)
        Me.Comments.TabIndex = 7
        '
        'btn_Process
        '
        Me.btn_Process.Enabled = False
        Me.btn_Process.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Process.Image = CType(resources.GetObject("btn_Process.Image"), System.Drawing.Image)
        Me.btn_Process.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Process.Location = New System.Drawing.Point(744, 585)
        Me.btn_Process.Name = "btn_Process"
        Me.btn_Process.Size = New System.Drawing.Size(110, 43)
        Me.btn_Process.TabIndex = 583
        Me.btn_Process.Text = "&Save"
        Me.btn_Process.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Process.UseVisualStyleBackColor = True
        '
        'btn_Child_Safe
        '
        Me.btn_Child_Safe.Enabled = False
        Me.btn_Child_Safe.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Child_Safe.Image = CType(resources.GetObject("btn_Child_Safe.Image"), System.Drawing.Image)
        Me.btn_Child_Safe.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Child_Safe.Location = New System.Drawing.Point(273, 467)
        Me.btn_Child_Safe.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_Child_Safe.Name = "btn_Child_Safe"
        Me.btn_Child_Safe.Size = New System.Drawing.Size(110, 43)
        Me.btn_Child_Safe.TabIndex = 14
        Me.btn_Child_Safe.Text = "C&hild Safe"
        Me.btn_Child_Safe.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Child_Safe.UseVisualStyleBackColor = True
        '
        'Btn_Email_Teacher
        '
        Me.Btn_Email_Teacher.Enabled = False
        Me.Btn_Email_Teacher.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Email_Teacher.Image = CType(resources.GetObject("Btn_Email_Teacher.Image"), System.Drawing.Image)
        Me.Btn_Email_Teacher.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Email_Teacher.Location = New System.Drawing.Point(390, 467)
        Me.Btn_Email_Teacher.Name = "Btn_Email_Teacher"
        Me.Btn_Email_Teacher.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Email_Teacher.TabIndex = 13
        Me.Btn_Email_Teacher.Text = "&Email"
        Me.Btn_Email_Teacher.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Email_Teacher.UseVisualStyleBackColor = True
        '
        'btn_Sms_Teacher
        '
        Me.btn_Sms_Teacher.Enabled = False
        Me.btn_Sms_Teacher.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Sms_Teacher.Image = CType(resources.GetObject("btn_Sms_Teacher.Image"), System.Drawing.Image)
        Me.btn_Sms_Teacher.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Sms_Teacher.Location = New System.Drawing.Point(506, 467)
        Me.btn_Sms_Teacher.Name = "btn_Sms_Teacher"
        Me.btn_Sms_Teacher.Size = New System.Drawing.Size(110, 43)
        Me.btn_Sms_Teacher.TabIndex = 12
        Me.btn_Sms_Teacher.Text = "&SMS"
        Me.btn_Sms_Teacher.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Sms_Teacher.UseVisualStyleBackColor = True
        '
        'btn_delete
        '
        Me.btn_delete.Enabled = False
        Me.btn_delete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_delete.Image = CType(resources.GetObject("btn_delete.Image"), System.Drawing.Image)
        Me.btn_delete.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_delete.Location = New System.Drawing.Point(744, 657)
        Me.btn_delete.Name = "btn_delete"
        Me.btn_delete.Size = New System.Drawing.Size(110, 43)
        Me.btn_delete.TabIndex = 496
        Me.btn_delete.Text = "&Delete" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Image"
        Me.btn_delete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_delete.UseVisualStyleBackColor = True
        '
        'Btn_help
        '
        Me.Btn_help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_help.Image = CType(resources.GetObject("Btn_help.Image"), System.Drawing.Image)
        Me.Btn_help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_help.Location = New System.Drawing.Point(156, 467)
        Me.Btn_help.Name = "Btn_help"
        Me.Btn_help.Size = New System.Drawing.Size(110, 43)
        Me.Btn_help.TabIndex = 15
        Me.Btn_help.Text = "&Help"
        Me.Btn_help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_help.UseVisualStyleBackColor = True
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(738, 467)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 0
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'btn_Teacher_Add
        '
        Me.btn_Teacher_Add.Enabled = False
        Me.btn_Teacher_Add.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Teacher_Add.Image = CType(resources.GetObject("btn_Teacher_Add.Image"), System.Drawing.Image)
        Me.btn_Teacher_Add.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Teacher_Add.Location = New System.Drawing.Point(177, 35)
        Me.btn_Teacher_Add.Name = "btn_Teacher_Add"
        Me.btn_Teacher_Add.Size = New System.Drawing.Size(33, 33)
        Me.btn_Teacher_Add.TabIndex = 4
        Me.btn_Teacher_Add.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.btn_Teacher_Add, "Add New Teacher")
        Me.btn_Teacher_Add.UseVisualStyleBackColor = True
        '
        'Department
        '
        Me.Department.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Department.Enabled = False
        Me.Department.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Department.FormattingEnabled = True
        Me.Department.Location = New System.Drawing.Point(293, 74)
        Me.Department.Name = "Department"
        Me.Department.Size = New System.Drawing.Size(269, 24)
        Me.Department.TabIndex = 6
        '
        'Btn_Load
        '
        Me.Btn_Load.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Load.Image = CType(resources.GetObject("Btn_Load.Image"), System.Drawing.Image)
        Me.Btn_Load.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Load.Location = New System.Drawing.Point(622, 467)
        Me.Btn_Load.Name = "Btn_Load"
        Me.Btn_Load.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Load.TabIndex = 11
        Me.Btn_Load.Text = "&ReLoad"
        Me.Btn_Load.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Load.UseVisualStyleBackColor = True
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 100
        Me.ToolTip1.AutoPopDelay = 2000
        Me.ToolTip1.InitialDelay = 100
        Me.ToolTip1.ReshowDelay = 20
        '
        'Label_Teacher
        '
        Me.Label_Teacher.BackColor = System.Drawing.Color.LightGray
        Me.Label_Teacher.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_Teacher.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Teacher.ForeColor = System.Drawing.Color.Navy
        Me.Label_Teacher.Location = New System.Drawing.Point(11, 4)
        Me.Label_Teacher.Name = "Label_Teacher"
        Me.Label_Teacher.Size = New System.Drawing.Size(850, 24)
        Me.Label_Teacher.TabIndex = 586
        Me.Label_Teacher.Text = "No Filters"
        Me.Label_Teacher.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Manage_Teacher
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(871, 517)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label_Teacher)
        Me.Controls.Add(Me.Btn_Load)
        Me.Controls.Add(Me.Department)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Comments)
        Me.Controls.Add(Me.btn_Process)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Class_Attach)
        Me.Controls.Add(Me.btn_Child_Safe)
        Me.Controls.Add(Me.Btn_Email_Teacher)
        Me.Controls.Add(Me.btn_Sms_Teacher)
        Me.Controls.Add(Me.btn_delete)
        Me.Controls.Add(Me.Btn_help)
        Me.Controls.Add(Me.Btn_Close)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btn_Teacher_Add)
        Me.Controls.Add(Me.Panel_Teacher)
        Me.Controls.Add(Me.Teacher)
        Me.Controls.Add(Me.Label2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "Manage_Teacher"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "331"
        Me.Text = "Manage Teachers"
        Me.Panel_Teacher.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.Preview_image, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Teacher As System.Windows.Forms.ListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btn_Teacher_Add As System.Windows.Forms.Button
    Friend WithEvents btn_Teacher_Delete As System.Windows.Forms.Button
    Friend WithEvents Panel_Teacher As System.Windows.Forms.Panel
    Friend WithEvents btn_Teracher_Properties As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Radio_Editor As System.Windows.Forms.RadioButton
    Friend WithEvents Btn_Update As System.Windows.Forms.Button
    Friend WithEvents R_Webcam As System.Windows.Forms.RadioButton
    Friend WithEvents Btn_help As System.Windows.Forms.Button
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
    Friend WithEvents btn_delete As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Preview_image As System.Windows.Forms.PictureBox
    Friend WithEvents Btn_Email_Teacher As System.Windows.Forms.Button
    Friend WithEvents btn_Sms_Teacher As System.Windows.Forms.Button
    Friend WithEvents btn_Child_Safe As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Class_Attach As System.Windows.Forms.CheckedListBox
    Friend WithEvents btn_Process As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Comments As System.Windows.Forms.TextBox
    Friend WithEvents Department As System.Windows.Forms.ComboBox
    Friend WithEvents Btn_Load As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label_Teacher As System.Windows.Forms.Label
End Class
