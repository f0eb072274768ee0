<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Library_Setup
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Library_Setup))
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Library_p_add = New System.Windows.Forms.Button()
        Me.Library_In = New System.Windows.Forms.TextBox()
        Me.Library_Project = New System.Windows.Forms.ListBox()
        Me.Library_Panel = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.period = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Borrow = New System.Windows.Forms.TextBox()
        Me.Library_id = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Attendance_A_add = New System.Windows.Forms.Button()
        Me.Category_in = New System.Windows.Forms.TextBox()
        Me.Category = New System.Windows.Forms.ListBox()
        Me.Assets_M_add = New System.Windows.Forms.Button()
        Me.Asset_in = New System.Windows.Forms.TextBox()
        Me.Assets = New System.Windows.Forms.ListBox()
        Me.Btn_Delete = New System.Windows.Forms.Button()
        Me.btn_down = New System.Windows.Forms.Button()
        Me.btn_up = New System.Windows.Forms.Button()
        Me.Btn_help = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.Library_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(10, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(89, 16)
        Me.Label2.TabIndex = 45
        Me.Label2.Text = "Library Name"
        '
        'Library_p_add
        '
        Me.Library_p_add.Enabled = False
        Me.Library_p_add.Image = CType(resources.GetObject("Library_p_add.Image"), System.Drawing.Image)
        Me.Library_p_add.Location = New System.Drawing.Point(271, 25)
        Me.Library_p_add.Name = "Library_p_add"
        Me.Library_p_add.Size = New System.Drawing.Size(30, 30)
        Me.Library_p_add.TabIndex = 1
        Me.Library_p_add.UseVisualStyleBackColor = True
        '
        'Library_In
        '
        Me.Library_In.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Library_In.Location = New System.Drawing.Point(13, 29)
        Me.Library_In.MaxLength = 30
        Me.Library_In.Name = "Library_In"
        Me.Library_In.Size = New System.Drawing.Size(251, 22)
        Me.Library_In.TabIndex = 0
        '
        'Library_Project
        '
        Me.Library_Project.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Library_Project.FormattingEnabled = True
        Me.Library_Project.ItemHeight = 16
        Me.Library_Project.Location = New System.Drawing.Point(13, 60)
        Me.Library_Project.Name = "Library_Project"
        Me.Library_Project.Size = New System.Drawing.Size(287, 500)
        Me.Library_Project.TabIndex = 2
        '
        'Library_Panel
        '
        Me.Library_Panel.Controls.Add(Me.GroupBox1)
        Me.Library_Panel.Controls.Add(Me.Label6)
        Me.Library_Panel.Controls.Add(Me.Label5)
        Me.Library_Panel.Controls.Add(Me.period)
        Me.Library_Panel.Controls.Add(Me.Label1)
        Me.Library_Panel.Controls.Add(Me.Borrow)
        Me.Library_Panel.Controls.Add(Me.Library_id)
        Me.Library_Panel.Controls.Add(Me.Label4)
        Me.Library_Panel.Controls.Add(Me.Label3)
        Me.Library_Panel.Controls.Add(Me.Attendance_A_add)
        Me.Library_Panel.Controls.Add(Me.Category_in)
        Me.Library_Panel.Controls.Add(Me.Category)
        Me.Library_Panel.Controls.Add(Me.Assets_M_add)
        Me.Library_Panel.Controls.Add(Me.Asset_in)
        Me.Library_Panel.Controls.Add(Me.Assets)
        Me.Library_Panel.Enabled = False
        Me.Library_Panel.Location = New System.Drawing.Point(307, 6)
        Me.Library_Panel.Name = "Library_Panel"
        Me.Library_Panel.Size = New System.Drawing.Size(413, 559)
        Me.Library_Panel.TabIndex = 46
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(10, 515)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(388, 3)
        Me.GroupBox1.TabIndex = 50
        Me.GroupBox1.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(323, 23)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 16)
        Me.Label6.TabIndex = 49
        Me.Label6.Text = "Days"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(212, 4)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(111, 16)
        Me.Label5.TabIndex = 48
        Me.Label5.Text = "Borrowing Period"
        '
        'period
        '
        Me.period.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.period.Location = New System.Drawing.Point(215, 23)
        Me.period.MaxLength = 3
        Me.period.Name = "period"
        Me.period.Size = New System.Drawing.Size(102, 22)
        Me.period.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(81, 537)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(237, 16)
        Me.Label1.TabIndex = 46
        Me.Label1.Text = "Maximum Assets a person can borrow "
        '
        'Borrow
        '
        Me.Borrow.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Borrow.Location = New System.Drawing.Point(320, 534)
        Me.Borrow.MaxLength = 3
        Me.Borrow.Name = "Borrow"
        Me.Borrow.Size = New System.Drawing.Size(79, 22)
        Me.Borrow.TabIndex = 10
        '
        'Library_id
        '
        Me.Library_id.Location = New System.Drawing.Point(125, 261)
        Me.Library_id.Name = "Library_id"
        Me.Library_id.Size = New System.Drawing.Size(113, 17)
        Me.Library_id.TabIndex = 44
        Me.Library_id.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(5, 262)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(103, 16)
        Me.Label4.TabIndex = 43
        Me.Label4.Text = "Category Name"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(5, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(77, 16)
        Me.Label3.TabIndex = 42
        Me.Label3.Text = "Asset Type"
        '
        'Attendance_A_add
        '
        Me.Attendance_A_add.Enabled = False
        Me.Attendance_A_add.Image = CType(resources.GetObject("Attendance_A_add.Image"), System.Drawing.Image)
        Me.Attendance_A_add.Location = New System.Drawing.Point(369, 276)
        Me.Attendance_A_add.Name = "Attendance_A_add"
        Me.Attendance_A_add.Size = New System.Drawing.Size(30, 30)
        Me.Attendance_A_add.TabIndex = 8
        Me.Attendance_A_add.UseVisualStyleBackColor = True
        '
        'Category_in
        '
        Me.Category_in.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Category_in.Location = New System.Drawing.Point(8, 281)
        Me.Category_in.MaxLength = 30
        Me.Category_in.Name = "Category_in"
        Me.Category_in.Size = New System.Drawing.Size(355, 22)
        Me.Category_in.TabIndex = 7
        '
        'Category
        '
        Me.Category.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Category.FormattingEnabled = True
        Me.Category.ItemHeight = 16
        Me.Category.Location = New System.Drawing.Point(8, 310)
        Me.Category.Name = "Category"
        Me.Category.Size = New System.Drawing.Size(391, 196)
        Me.Category.TabIndex = 9
        '
        'Assets_M_add
        '
        Me.Assets_M_add.Enabled = False
        Me.Assets_M_add.Image = CType(resources.GetObject("Assets_M_add.Image"), System.Drawing.Image)
        Me.Assets_M_add.Location = New System.Drawing.Point(369, 19)
        Me.Assets_M_add.Name = "Assets_M_add"
        Me.Assets_M_add.Size = New System.Drawing.Size(30, 30)
        Me.Assets_M_add.TabIndex = 5
        Me.Assets_M_add.UseVisualStyleBackColor = True
        '
        'Asset_in
        '
        Me.Asset_in.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Asset_in.Location = New System.Drawing.Point(8, 23)
        Me.Asset_in.MaxLength = 30
        Me.Asset_in.Name = "Asset_in"
        Me.Asset_in.Size = New System.Drawing.Size(200, 22)
        Me.Asset_in.TabIndex = 3
        '
        'Assets
        '
        Me.Assets.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Assets.FormattingEnabled = True
        Me.Assets.ItemHeight = 16
        Me.Assets.Location = New System.Drawing.Point(8, 53)
        Me.Assets.Name = "Assets"
        Me.Assets.Size = New System.Drawing.Size(391, 196)
        Me.Assets.TabIndex = 6
        '
        'Btn_Delete
        '
        Me.Btn_Delete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Delete.Image = CType(resources.GetObject("Btn_Delete.Image"), System.Drawing.Image)
        Me.Btn_Delete.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Delete.Location = New System.Drawing.Point(726, 159)
        Me.Btn_Delete.Name = "Btn_Delete"
        Me.Btn_Delete.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Delete.TabIndex = 13
        Me.Btn_Delete.Text = "Delete"
        Me.Btn_Delete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Delete.UseVisualStyleBackColor = True
        '
        'btn_down
        '
        Me.btn_down.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_down.Image = CType(resources.GetObject("btn_down.Image"), System.Drawing.Image)
        Me.btn_down.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_down.Location = New System.Drawing.Point(726, 61)
        Me.btn_down.Name = "btn_down"
        Me.btn_down.Size = New System.Drawing.Size(110, 43)
        Me.btn_down.TabIndex = 12
        Me.btn_down.Text = "Down"
        Me.btn_down.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_down.UseVisualStyleBackColor = True
        '
        'btn_up
        '
        Me.btn_up.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_up.Image = CType(resources.GetObject("btn_up.Image"), System.Drawing.Image)
        Me.btn_up.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_up.Location = New System.Drawing.Point(726, 12)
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
        Me.Btn_help.Location = New System.Drawing.Point(726, 424)
        Me.Btn_help.Name = "Btn_help"
        Me.Btn_help.Size = New System.Drawing.Size(110, 43)
        Me.Btn_help.TabIndex = 16
        Me.Btn_help.Text = "&Help"
        Me.Btn_help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_help.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.Location = New System.Drawing.Point(726, 473)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(110, 43)
        Me.Button2.TabIndex = 15
        Me.Button2.Text = "C&ancel"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(726, 522)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 14
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'Library_Setup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(848, 571)
        Me.Controls.Add(Me.Btn_Delete)
        Me.Controls.Add(Me.btn_down)
        Me.Controls.Add(Me.btn_up)
        Me.Controls.Add(Me.Btn_help)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Btn_Close)
        Me.Controls.Add(Me.Library_Panel)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Library_p_add)
        Me.Controls.Add(Me.Library_In)
        Me.Controls.Add(Me.Library_Project)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Library_Setup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "128"
        Me.Text = "Library Setup"
        Me.Library_Panel.ResumeLayout(False)
        Me.Library_Panel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Library_p_add As System.Windows.Forms.Button
    Friend WithEvents Library_In As System.Windows.Forms.TextBox
    Friend WithEvents Library_Project As System.Windows.Forms.ListBox
    Friend WithEvents Library_Panel As System.Windows.Forms.Panel
    Friend WithEvents Library_id As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Attendance_A_add As System.Windows.Forms.Button
    Friend WithEvents Category_in As System.Windows.Forms.TextBox
    Friend WithEvents Category As System.Windows.Forms.ListBox
    Friend WithEvents Assets_M_add As System.Windows.Forms.Button
    Friend WithEvents Asset_in As System.Windows.Forms.TextBox
    Friend WithEvents Assets As System.Windows.Forms.ListBox
    Friend WithEvents Btn_Delete As System.Windows.Forms.Button
    Friend WithEvents btn_down As System.Windows.Forms.Button
    Friend WithEvents btn_up As System.Windows.Forms.Button
    Friend WithEvents Btn_help As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents period As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Borrow As System.Windows.Forms.TextBox

End Class
