<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Roster_View_Options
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Roster_View_Options))
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.btn_Help = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Grid_font = New System.Windows.Forms.ComboBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Grid_Font_Size = New System.Windows.Forms.ComboBox()
        Me.Bold_Titles = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Align_left = New System.Windows.Forms.RadioButton()
        Me.Align_middle = New System.Windows.Forms.RadioButton()
        Me.Align_Right = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Cell_format1 = New System.Windows.Forms.RadioButton()
        Me.Cell_format2 = New System.Windows.Forms.RadioButton()
        Me.Cell_format3 = New System.Windows.Forms.RadioButton()
        Me.Cell_format4 = New System.Windows.Forms.RadioButton()
        Me.Cell_format5 = New System.Windows.Forms.RadioButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.date_format1 = New System.Windows.Forms.RadioButton()
        Me.date_format2 = New System.Windows.Forms.RadioButton()
        Me.date_format3 = New System.Windows.Forms.RadioButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Shade = New System.Windows.Forms.CheckBox()
        Me.Title_Font_Size = New System.Windows.Forms.ComboBox()
        Me.Title_font = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(545, 314)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 17
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'btn_Help
        '
        Me.btn_Help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Help.Image = CType(resources.GetObject("btn_Help.Image"), System.Drawing.Image)
        Me.btn_Help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Help.Location = New System.Drawing.Point(429, 314)
        Me.btn_Help.Name = "btn_Help"
        Me.btn_Help.Size = New System.Drawing.Size(110, 43)
        Me.btn_Help.TabIndex = 18
        Me.btn_Help.Text = "&Help"
        Me.btn_Help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Help.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(10, 114)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(105, 16)
        Me.Label1.TabIndex = 347
        Me.Label1.Text = "Roster Grid Font"
        '
        'Grid_font
        '
        Me.Grid_font.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.Grid_font.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Grid_font.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid_font.FormattingEnabled = True
        Me.Grid_font.Location = New System.Drawing.Point(72, 133)
        Me.Grid_font.Name = "Grid_font"
        Me.Grid_font.Size = New System.Drawing.Size(187, 23)
        Me.Grid_font.TabIndex = 6
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(32, 136)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(34, 16)
        Me.Label45.TabIndex = 349
        Me.Label45.Text = "Font"
        '
        'Grid_Font_Size
        '
        Me.Grid_Font_Size.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Grid_Font_Size.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid_Font_Size.FormattingEnabled = True
        Me.Grid_Font_Size.Location = New System.Drawing.Point(274, 132)
        Me.Grid_Font_Size.Name = "Grid_Font_Size"
        Me.Grid_Font_Size.Size = New System.Drawing.Size(50, 24)
        Me.Grid_Font_Size.TabIndex = 7
        '
        'Bold_Titles
        '
        Me.Bold_Titles.AutoSize = True
        Me.Bold_Titles.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bold_Titles.Location = New System.Drawing.Point(72, 67)
        Me.Bold_Titles.Name = "Bold_Titles"
        Me.Bold_Titles.Size = New System.Drawing.Size(181, 20)
        Me.Bold_Titles.TabIndex = 2
        Me.Bold_Titles.Text = "Bold Column && Row Titles"
        Me.Bold_Titles.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(5, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(107, 16)
        Me.Label2.TabIndex = 352
        Me.Label2.Text = "Name Alignment"
        '
        'Align_left
        '
        Me.Align_left.AutoSize = True
        Me.Align_left.Checked = True
        Me.Align_left.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Align_left.Location = New System.Drawing.Point(67, 38)
        Me.Align_left.Name = "Align_left"
        Me.Align_left.Size = New System.Drawing.Size(47, 20)
        Me.Align_left.TabIndex = 3
        Me.Align_left.TabStop = True
        Me.Align_left.Text = "Left"
        Me.Align_left.UseVisualStyleBackColor = True
        '
        'Align_middle
        '
        Me.Align_middle.AutoSize = True
        Me.Align_middle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Align_middle.Location = New System.Drawing.Point(122, 38)
        Me.Align_middle.Name = "Align_middle"
        Me.Align_middle.Size = New System.Drawing.Size(65, 20)
        Me.Align_middle.TabIndex = 4
        Me.Align_middle.Text = "Centre"
        Me.Align_middle.UseVisualStyleBackColor = True
        '
        'Align_Right
        '
        Me.Align_Right.AutoSize = True
        Me.Align_Right.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Align_Right.Location = New System.Drawing.Point(195, 38)
        Me.Align_Right.Name = "Align_Right"
        Me.Align_Right.Size = New System.Drawing.Size(57, 20)
        Me.Align_Right.TabIndex = 5
        Me.Align_Right.Text = "Right"
        Me.Align_Right.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(374, 108)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 16)
        Me.Label3.TabIndex = 356
        Me.Label3.Text = "Name Format"
        '
        'Cell_format1
        '
        Me.Cell_format1.AutoSize = True
        Me.Cell_format1.Checked = True
        Me.Cell_format1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cell_format1.Location = New System.Drawing.Point(436, 136)
        Me.Cell_format1.Name = "Cell_format1"
        Me.Cell_format1.Size = New System.Drawing.Size(161, 20)
        Me.Cell_format1.TabIndex = 8
        Me.Cell_format1.TabStop = True
        Me.Cell_format1.Text = "Given Name, Surname"
        Me.Cell_format1.UseVisualStyleBackColor = True
        '
        'Cell_format2
        '
        Me.Cell_format2.AutoSize = True
        Me.Cell_format2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cell_format2.Location = New System.Drawing.Point(436, 162)
        Me.Cell_format2.Name = "Cell_format2"
        Me.Cell_format2.Size = New System.Drawing.Size(116, 20)
        Me.Cell_format2.TabIndex = 9
        Me.Cell_format2.Text = "Initial, Surname"
        Me.Cell_format2.UseVisualStyleBackColor = True
        '
        'Cell_format3
        '
        Me.Cell_format3.AutoSize = True
        Me.Cell_format3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cell_format3.Location = New System.Drawing.Point(436, 188)
        Me.Cell_format3.Name = "Cell_format3"
        Me.Cell_format3.Size = New System.Drawing.Size(161, 20)
        Me.Cell_format3.TabIndex = 10
        Me.Cell_format3.Text = "Surname, Given Name"
        Me.Cell_format3.UseVisualStyleBackColor = True
        '
        'Cell_format4
        '
        Me.Cell_format4.AutoSize = True
        Me.Cell_format4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cell_format4.Location = New System.Drawing.Point(436, 214)
        Me.Cell_format4.Name = "Cell_format4"
        Me.Cell_format4.Size = New System.Drawing.Size(80, 20)
        Me.Cell_format4.TabIndex = 11
        Me.Cell_format4.Text = "Surname"
        Me.Cell_format4.UseVisualStyleBackColor = True
        '
        'Cell_format5
        '
        Me.Cell_format5.AutoSize = True
        Me.Cell_format5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cell_format5.Location = New System.Drawing.Point(436, 240)
        Me.Cell_format5.Name = "Cell_format5"
        Me.Cell_format5.Size = New System.Drawing.Size(194, 20)
        Me.Cell_format5.TabIndex = 12
        Me.Cell_format5.Text = "Given Name, Surname Initial"
        Me.Cell_format5.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Align_Right)
        Me.Panel1.Controls.Add(Me.Align_middle)
        Me.Panel1.Controls.Add(Me.Align_left)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Location = New System.Drawing.Point(369, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(280, 71)
        Me.Panel1.TabIndex = 362
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(14, 192)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(82, 16)
        Me.Label4.TabIndex = 363
        Me.Label4.Text = "Date Format"
        '
        'date_format1
        '
        Me.date_format1.AutoSize = True
        Me.date_format1.Checked = True
        Me.date_format1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.date_format1.Location = New System.Drawing.Point(35, 3)
        Me.date_format1.Name = "date_format1"
        Me.date_format1.Size = New System.Drawing.Size(100, 20)
        Me.date_format1.TabIndex = 13
        Me.date_format1.TabStop = True
        Me.date_format1.Text = "dd/mm/yyyy"
        Me.date_format1.UseVisualStyleBackColor = True
        '
        'date_format2
        '
        Me.date_format2.AutoSize = True
        Me.date_format2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.date_format2.Location = New System.Drawing.Point(35, 29)
        Me.date_format2.Name = "date_format2"
        Me.date_format2.Size = New System.Drawing.Size(104, 20)
        Me.date_format2.TabIndex = 14
        Me.date_format2.Text = "dd-mon-yyyy"
        Me.date_format2.UseVisualStyleBackColor = True
        '
        'date_format3
        '
        Me.date_format3.AutoSize = True
        Me.date_format3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.date_format3.Location = New System.Drawing.Point(35, 55)
        Me.date_format3.Name = "date_format3"
        Me.date_format3.Size = New System.Drawing.Size(114, 20)
        Me.date_format3.TabIndex = 15
        Me.date_format3.Text = "dd-month-yyyy"
        Me.date_format3.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.date_format3)
        Me.Panel2.Controls.Add(Me.date_format2)
        Me.Panel2.Controls.Add(Me.date_format1)
        Me.Panel2.Location = New System.Drawing.Point(39, 221)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(239, 85)
        Me.Panel2.TabIndex = 367
        '
        'Shade
        '
        Me.Shade.AutoSize = True
        Me.Shade.Checked = True
        Me.Shade.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Shade.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Shade.Location = New System.Drawing.Point(377, 277)
        Me.Shade.Name = "Shade"
        Me.Shade.Size = New System.Drawing.Size(158, 20)
        Me.Shade.TabIndex = 16
        Me.Shade.Text = "Shade Alternate Days"
        Me.Shade.UseVisualStyleBackColor = True
        '
        'Title_Font_Size
        '
        Me.Title_Font_Size.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Title_Font_Size.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Title_Font_Size.FormattingEnabled = True
        Me.Title_Font_Size.Location = New System.Drawing.Point(274, 37)
        Me.Title_Font_Size.Name = "Title_Font_Size"
        Me.Title_Font_Size.Size = New System.Drawing.Size(50, 24)
        Me.Title_Font_Size.TabIndex = 1
        '
        'Title_font
        '
        Me.Title_font.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.Title_font.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Title_font.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Title_font.FormattingEnabled = True
        Me.Title_font.Location = New System.Drawing.Point(72, 38)
        Me.Title_font.Name = "Title_font"
        Me.Title_font.Size = New System.Drawing.Size(187, 23)
        Me.Title_font.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(32, 41)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(34, 16)
        Me.Label5.TabIndex = 370
        Me.Label5.Text = "Font"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(10, 13)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(160, 16)
        Me.Label6.TabIndex = 372
        Me.Label6.Text = "Column && Row Titles Font"
        '
        'Roster_View_Options
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(667, 367)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Title_Font_Size)
        Me.Controls.Add(Me.Title_font)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Shade)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Cell_format5)
        Me.Controls.Add(Me.Cell_format4)
        Me.Controls.Add(Me.Cell_format3)
        Me.Controls.Add(Me.Cell_format2)
        Me.Controls.Add(Me.Cell_format1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Bold_Titles)
        Me.Controls.Add(Me.Grid_Font_Size)
        Me.Controls.Add(Me.Grid_font)
        Me.Controls.Add(Me.Label45)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Btn_Close)
        Me.Controls.Add(Me.btn_Help)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Roster_View_Options"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "174"
        Me.Text = "Roster View Options"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Btn_Close As Button
    Friend WithEvents btn_Help As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents Grid_font As ComboBox
    Friend WithEvents Label45 As Label
    Friend WithEvents Grid_Font_Size As ComboBox
    Friend WithEvents Bold_Titles As CheckBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Align_left As RadioButton
    Friend WithEvents Align_middle As RadioButton
    Friend WithEvents Align_Right As RadioButton
    Friend WithEvents Label3 As Label
    Friend WithEvents Cell_format1 As RadioButton
    Friend WithEvents Cell_format2 As RadioButton
    Friend WithEvents Cell_format3 As RadioButton
    Friend WithEvents Cell_format4 As RadioButton
    Friend WithEvents Cell_format5 As RadioButton
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label4 As Label
    Friend WithEvents date_format1 As RadioButton
    Friend WithEvents date_format2 As RadioButton
    Friend WithEvents date_format3 As RadioButton
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Shade As CheckBox
    Friend WithEvents Title_Font_Size As ComboBox
    Friend WithEvents Title_font As ComboBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
End Class
