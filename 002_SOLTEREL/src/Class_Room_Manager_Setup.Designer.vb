<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Class_Room_Manager_Setup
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Class_Room_Manager_Setup))
        Me.Btn_Delete = New System.Windows.Forms.Button()
        Me.btn_down = New System.Windows.Forms.Button()
        Me.btn_up = New System.Windows.Forms.Button()
        Me.Btn_help = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.Department_In = New System.Windows.Forms.TextBox()
        Me.Department_p_add = New System.Windows.Forms.Button()
        Me.Department = New System.Windows.Forms.ListBox()
        Me.Class_M_add = New System.Windows.Forms.Button()
        Me.Class_in = New System.Windows.Forms.TextBox()
        Me.Class_G = New System.Windows.Forms.ListBox()
        Me.Department_id = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Admin_password = New System.Windows.Forms.TextBox()
        Me.Class_Panel = New System.Windows.Forms.GroupBox()
        Me.Pass_Panel = New System.Windows.Forms.GroupBox()
        Me.GroupBox1.SuspendLayout()
        Me.Class_Panel.SuspendLayout()
        Me.Pass_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'Btn_Delete
        '
        Me.Btn_Delete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Delete.Image = CType(resources.GetObject("Btn_Delete.Image"), System.Drawing.Image)
        Me.Btn_Delete.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Delete.Location = New System.Drawing.Point(695, 205)
        Me.Btn_Delete.Name = "Btn_Delete"
        Me.Btn_Delete.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Delete.TabIndex = 9
        Me.Btn_Delete.Text = "Delete"
        Me.Btn_Delete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Delete.UseVisualStyleBackColor = True
        '
        'btn_down
        '
        Me.btn_down.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_down.Image = CType(resources.GetObject("btn_down.Image"), System.Drawing.Image)
        Me.btn_down.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_down.Location = New System.Drawing.Point(695, 107)
        Me.btn_down.Name = "btn_down"
        Me.btn_down.Size = New System.Drawing.Size(110, 43)
        Me.btn_down.TabIndex = 10
        Me.btn_down.Text = "Down"
        Me.btn_down.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_down.UseVisualStyleBackColor = True
        '
        'btn_up
        '
        Me.btn_up.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_up.Image = CType(resources.GetObject("btn_up.Image"), System.Drawing.Image)
        Me.btn_up.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_up.Location = New System.Drawing.Point(695, 58)
        Me.btn_up.Name = "btn_up"
        Me.btn_up.Size = New System.Drawing.Size(110, 43)
        Me.btn_up.TabIndex = 11
        Me.btn_up.Text = "Up"
        Me.btn_up.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_up.UseVisualStyleBackColor = True
        '
        'Btn_help
        '
        Me.Btn_help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_help.Image = CType(resources.GetObject("Btn_help.Image"), System.Drawing.Image)
        Me.Btn_help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_help.Location = New System.Drawing.Point(695, 317)
        Me.Btn_help.Name = "Btn_help"
        Me.Btn_help.Size = New System.Drawing.Size(110, 43)
        Me.Btn_help.TabIndex = 8
        Me.Btn_help.Text = "&Help"
        Me.Btn_help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_help.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.Location = New System.Drawing.Point(695, 366)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(110, 43)
        Me.Button2.TabIndex = 7
        Me.Button2.Text = "C&ancel"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(695, 415)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 6
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'Department_In
        '
        Me.Department_In.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Department_In.Location = New System.Drawing.Point(16, 29)
        Me.Department_In.MaxLength = 30
        Me.Department_In.Name = "Department_In"
        Me.Department_In.Size = New System.Drawing.Size(257, 22)
        Me.Department_In.TabIndex = 0
        '
        'Department_p_add
        '
        Me.Department_p_add.Enabled = False
        Me.Department_p_add.Image = CType(resources.GetObject("Department_p_add.Image"), System.Drawing.Image)
        Me.Department_p_add.Location = New System.Drawing.Point(279, 23)
        Me.Department_p_add.Name = "Department_p_add"
        Me.Department_p_add.Size = New System.Drawing.Size(30, 30)
        Me.Department_p_add.TabIndex = 54
        Me.Department_p_add.UseVisualStyleBackColor = True
        '
        'Department
        '
        Me.Department.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Department.FormattingEnabled = True
        Me.Department.ItemHeight = 16
        Me.Department.Location = New System.Drawing.Point(16, 59)
        Me.Department.Name = "Department"
        Me.Department.Size = New System.Drawing.Size(293, 372)
        Me.Department.TabIndex = 55
        '
        'Class_M_add
        '
        Me.Class_M_add.Enabled = False
        Me.Class_M_add.Image = CType(resources.GetObject("Class_M_add.Image"), System.Drawing.Image)
        Me.Class_M_add.Location = New System.Drawing.Point(280, 23)
        Me.Class_M_add.Name = "Class_M_add"
        Me.Class_M_add.Size = New System.Drawing.Size(30, 30)
        Me.Class_M_add.TabIndex = 5
        Me.Class_M_add.UseVisualStyleBackColor = True
        '
        'Class_in
        '
        Me.Class_in.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Class_in.Location = New System.Drawing.Point(17, 29)
        Me.Class_in.MaxLength = 30
        Me.Class_in.Name = "Class_in"
        Me.Class_in.Size = New System.Drawing.Size(257, 22)
        Me.Class_in.TabIndex = 3
        '
        'Class_G
        '
        Me.Class_G.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Class_G.FormattingEnabled = True
        Me.Class_G.ItemHeight = 16
        Me.Class_G.Location = New System.Drawing.Point(17, 59)
        Me.Class_G.Name = "Class_G"
        Me.Class_G.Size = New System.Drawing.Size(293, 308)
        Me.Class_G.TabIndex = 4
        '
        'Department_id
        '
        Me.Department_id.Location = New System.Drawing.Point(692, 274)
        Me.Department_id.Name = "Department_id"
        Me.Department_id.Size = New System.Drawing.Size(113, 17)
        Me.Department_id.TabIndex = 5
        Me.Department_id.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Department_p_add)
        Me.GroupBox1.Controls.Add(Me.Department_In)
        Me.GroupBox1.Controls.Add(Me.Department)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(9, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(327, 446)
        Me.GroupBox1.TabIndex = 63
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Department"
        '
        'Admin_password
        '
        Me.Admin_password.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Admin_password.Location = New System.Drawing.Point(17, 24)
        Me.Admin_password.MaxLength = 20
        Me.Admin_password.Name = "Admin_password"
        Me.Admin_password.Size = New System.Drawing.Size(293, 22)
        Me.Admin_password.TabIndex = 64
        '
        'Class_Panel
        '
        Me.Class_Panel.Controls.Add(Me.Class_G)
        Me.Class_Panel.Controls.Add(Me.Class_in)
        Me.Class_Panel.Controls.Add(Me.Class_M_add)
        Me.Class_Panel.Enabled = False
        Me.Class_Panel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Class_Panel.Location = New System.Drawing.Point(351, 12)
        Me.Class_Panel.Name = "Class_Panel"
        Me.Class_Panel.Size = New System.Drawing.Size(327, 380)
        Me.Class_Panel.TabIndex = 64
        Me.Class_Panel.TabStop = False
        Me.Class_Panel.Text = "Class"
        '
        'Pass_Panel
        '
        Me.Pass_Panel.Controls.Add(Me.Admin_password)
        Me.Pass_Panel.Enabled = False
        Me.Pass_Panel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pass_Panel.Location = New System.Drawing.Point(351, 398)
        Me.Pass_Panel.Name = "Pass_Panel"
        Me.Pass_Panel.Size = New System.Drawing.Size(327, 60)
        Me.Pass_Panel.TabIndex = 176
        Me.Pass_Panel.TabStop = False
        Me.Pass_Panel.Text = "Password to View P.I.N."
        '
        'Class_Room_Manager_Setup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(820, 470)
        Me.Controls.Add(Me.Pass_Panel)
        Me.Controls.Add(Me.Class_Panel)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Department_id)
        Me.Controls.Add(Me.Btn_Delete)
        Me.Controls.Add(Me.btn_down)
        Me.Controls.Add(Me.btn_up)
        Me.Controls.Add(Me.Btn_help)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Btn_Close)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Class_Room_Manager_Setup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "321"
        Me.Text = "Classroom Manager Setup"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Class_Panel.ResumeLayout(False)
        Me.Class_Panel.PerformLayout()
        Me.Pass_Panel.ResumeLayout(False)
        Me.Pass_Panel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Btn_Delete As Button
    Friend WithEvents btn_down As Button
    Friend WithEvents btn_up As Button
    Friend WithEvents Btn_help As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents Btn_Close As Button
    Friend WithEvents Department_In As TextBox
    Friend WithEvents Department_p_add As Button
    Friend WithEvents Department As ListBox
    Friend WithEvents Class_M_add As Button
    Friend WithEvents Class_in As TextBox
    Friend WithEvents Class_G As ListBox
    Friend WithEvents Department_id As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Admin_password As TextBox
    Friend WithEvents Class_Panel As GroupBox
    Friend WithEvents Pass_Panel As GroupBox
End Class
