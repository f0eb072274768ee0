<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Name_Tag_Logo
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Include_Image = New System.Windows.Forms.CheckBox()
        Me.Include_Text = New System.Windows.Forms.CheckBox()
        Me.Label_Logo_Height = New System.Windows.Forms.Label()
        Me.Logo_Height = New System.Windows.Forms.NumericUpDown()
        Me.Label_Logo_Width = New System.Windows.Forms.Label()
        Me.Logo_Width = New System.Windows.Forms.NumericUpDown()
        Me.Label_Logo_Top = New System.Windows.Forms.Label()
        Me.Logo_Top = New System.Windows.Forms.NumericUpDown()
        Me.Label_Logo_Left = New System.Windows.Forms.Label()
        Me.Logo_Left = New System.Windows.Forms.NumericUpDown()
        Me.Label_Text_Top = New System.Windows.Forms.Label()
        Me.Text_Top = New System.Windows.Forms.NumericUpDown()
        Me.Label_Text_Left = New System.Windows.Forms.Label()
        Me.Text_Left = New System.Windows.Forms.NumericUpDown()
        Me.Label_Font_Size = New System.Windows.Forms.Label()
        Me.Font_Size = New System.Windows.Forms.NumericUpDown()
        Me.Label_Logo = New System.Windows.Forms.Label()
        Me.Logo_List = New System.Windows.Forms.ListBox()
        Me.Label_Text = New System.Windows.Forms.Label()
        Me.Logo_Text = New System.Windows.Forms.TextBox()
        Me.Label_Font = New System.Windows.Forms.Label()
        Me.Logo_Font = New System.Windows.Forms.TextBox()
        Me.Label_Colour = New System.Windows.Forms.Label()
        Me.Logo_Colour = New System.Windows.Forms.TextBox()
        Me.Text_Bold = New System.Windows.Forms.CheckBox()
        Me.Text_Italic = New System.Windows.Forms.CheckBox()
        Me.Text_Underline = New System.Windows.Forms.CheckBox()
        Me.btn_Ok = New System.Windows.Forms.Button()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Include_Image
        '
        Me.Include_Image.Location = New System.Drawing.Point(12, 12)
        Me.Include_Image.Name = "Include_Image"
        Me.Include_Image.Size = New System.Drawing.Size(220, 22)
        Me.Include_Image.TabIndex = 0
        Me.Include_Image.Text = "Print the logo picture"
        '
        'Include_Text
        '
        Me.Include_Text.Location = New System.Drawing.Point(240, 12)
        Me.Include_Text.Name = "Include_Text"
        Me.Include_Text.Size = New System.Drawing.Size(220, 22)
        Me.Include_Text.TabIndex = 1
        Me.Include_Text.Text = "Print the logo text"
        '
        'Label_Logo_Height
        '
        Me.Label_Logo_Height.Location = New System.Drawing.Point(12, 46)
        Me.Label_Logo_Height.Name = "Label_Logo_Height"
        Me.Label_Logo_Height.Size = New System.Drawing.Size(130, 22)
        Me.Label_Logo_Height.TabIndex = 2
        Me.Label_Logo_Height.Text = "Logo height"
        '
        'Logo_Height
        '
        Me.Logo_Height.Location = New System.Drawing.Point(150, 44)
        Me.Logo_Height.Name = "Logo_Height"
        Me.Logo_Height.Size = New System.Drawing.Size(80, 22)
        Me.Logo_Height.TabIndex = 3
        Me.Logo_Height.Maximum = 1000
        '
        'Label_Logo_Width
        '
        Me.Label_Logo_Width.Location = New System.Drawing.Point(12, 74)
        Me.Label_Logo_Width.Name = "Label_Logo_Width"
        Me.Label_Logo_Width.Size = New System.Drawing.Size(130, 22)
        Me.Label_Logo_Width.TabIndex = 4
        Me.Label_Logo_Width.Text = "Logo width"
        '
        'Logo_Width
        '
        Me.Logo_Width.Location = New System.Drawing.Point(150, 72)
        Me.Logo_Width.Name = "Logo_Width"
        Me.Logo_Width.Size = New System.Drawing.Size(80, 22)
        Me.Logo_Width.TabIndex = 5
        Me.Logo_Width.Maximum = 1000
        '
        'Label_Logo_Top
        '
        Me.Label_Logo_Top.Location = New System.Drawing.Point(12, 102)
        Me.Label_Logo_Top.Name = "Label_Logo_Top"
        Me.Label_Logo_Top.Size = New System.Drawing.Size(130, 22)
        Me.Label_Logo_Top.TabIndex = 6
        Me.Label_Logo_Top.Text = "Logo top"
        '
        'Logo_Top
        '
        Me.Logo_Top.Location = New System.Drawing.Point(150, 100)
        Me.Logo_Top.Name = "Logo_Top"
        Me.Logo_Top.Size = New System.Drawing.Size(80, 22)
        Me.Logo_Top.TabIndex = 7
        Me.Logo_Top.Maximum = 1000
        '
        'Label_Logo_Left
        '
        Me.Label_Logo_Left.Location = New System.Drawing.Point(12, 130)
        Me.Label_Logo_Left.Name = "Label_Logo_Left"
        Me.Label_Logo_Left.Size = New System.Drawing.Size(130, 22)
        Me.Label_Logo_Left.TabIndex = 8
        Me.Label_Logo_Left.Text = "Logo left"
        '
        'Logo_Left
        '
        Me.Logo_Left.Location = New System.Drawing.Point(150, 128)
        Me.Logo_Left.Name = "Logo_Left"
        Me.Logo_Left.Size = New System.Drawing.Size(80, 22)
        Me.Logo_Left.TabIndex = 9
        Me.Logo_Left.Maximum = 1000
        '
        'Label_Text_Top
        '
        Me.Label_Text_Top.Location = New System.Drawing.Point(12, 158)
        Me.Label_Text_Top.Name = "Label_Text_Top"
        Me.Label_Text_Top.Size = New System.Drawing.Size(130, 22)
        Me.Label_Text_Top.TabIndex = 10
        Me.Label_Text_Top.Text = "Text top"
        '
        'Text_Top
        '
        Me.Text_Top.Location = New System.Drawing.Point(150, 156)
        Me.Text_Top.Name = "Text_Top"
        Me.Text_Top.Size = New System.Drawing.Size(80, 22)
        Me.Text_Top.TabIndex = 11
        Me.Text_Top.Maximum = 1000
        '
        'Label_Text_Left
        '
        Me.Label_Text_Left.Location = New System.Drawing.Point(12, 186)
        Me.Label_Text_Left.Name = "Label_Text_Left"
        Me.Label_Text_Left.Size = New System.Drawing.Size(130, 22)
        Me.Label_Text_Left.TabIndex = 12
        Me.Label_Text_Left.Text = "Text left"
        '
        'Text_Left
        '
        Me.Text_Left.Location = New System.Drawing.Point(150, 184)
        Me.Text_Left.Name = "Text_Left"
        Me.Text_Left.Size = New System.Drawing.Size(80, 22)
        Me.Text_Left.TabIndex = 13
        Me.Text_Left.Maximum = 1000
        '
        'Label_Font_Size
        '
        Me.Label_Font_Size.Location = New System.Drawing.Point(12, 214)
        Me.Label_Font_Size.Name = "Label_Font_Size"
        Me.Label_Font_Size.Size = New System.Drawing.Size(130, 22)
        Me.Label_Font_Size.TabIndex = 14
        Me.Label_Font_Size.Text = "Text font size"
        '
        'Font_Size
        '
        Me.Font_Size.Location = New System.Drawing.Point(150, 212)
        Me.Font_Size.Name = "Font_Size"
        Me.Font_Size.Size = New System.Drawing.Size(80, 22)
        Me.Font_Size.TabIndex = 15
        Me.Font_Size.Maximum = 1000
        '
        'Label_Logo
        '
        Me.Label_Logo.Location = New System.Drawing.Point(240, 46)
        Me.Label_Logo.Name = "Label_Logo"
        Me.Label_Logo.Size = New System.Drawing.Size(200, 20)
        Me.Label_Logo.TabIndex = 16
        Me.Label_Logo.Text = "Logo picture"
        '
        'Logo_List
        '
        Me.Logo_List.Location = New System.Drawing.Point(240, 68)
        Me.Logo_List.Name = "Logo_List"
        Me.Logo_List.Size = New System.Drawing.Size(220, 120)
        Me.Logo_List.TabIndex = 17
        '
        'Label_Text
        '
        Me.Label_Text.Location = New System.Drawing.Point(240, 196)
        Me.Label_Text.Name = "Label_Text"
        Me.Label_Text.Size = New System.Drawing.Size(200, 20)
        Me.Label_Text.TabIndex = 18
        Me.Label_Text.Text = "Logo text"
        '
        'Logo_Text
        '
        Me.Logo_Text.Location = New System.Drawing.Point(240, 218)
        Me.Logo_Text.Name = "Logo_Text"
        Me.Logo_Text.Size = New System.Drawing.Size(220, 22)
        Me.Logo_Text.TabIndex = 19
        Me.Logo_Text.Text = ""
        '
        'Label_Font
        '
        Me.Label_Font.Location = New System.Drawing.Point(240, 248)
        Me.Label_Font.Name = "Label_Font"
        Me.Label_Font.Size = New System.Drawing.Size(60, 20)
        Me.Label_Font.TabIndex = 20
        Me.Label_Font.Text = "Font"
        '
        'Logo_Font
        '
        Me.Logo_Font.Location = New System.Drawing.Point(300, 246)
        Me.Logo_Font.Name = "Logo_Font"
        Me.Logo_Font.Size = New System.Drawing.Size(160, 22)
        Me.Logo_Font.TabIndex = 21
        Me.Logo_Font.Text = ""
        '
        'Label_Colour
        '
        Me.Label_Colour.Location = New System.Drawing.Point(240, 276)
        Me.Label_Colour.Name = "Label_Colour"
        Me.Label_Colour.Size = New System.Drawing.Size(60, 20)
        Me.Label_Colour.TabIndex = 22
        Me.Label_Colour.Text = "Colour"
        '
        'Logo_Colour
        '
        Me.Logo_Colour.Location = New System.Drawing.Point(300, 274)
        Me.Logo_Colour.Name = "Logo_Colour"
        Me.Logo_Colour.Size = New System.Drawing.Size(160, 22)
        Me.Logo_Colour.TabIndex = 23
        Me.Logo_Colour.Text = ""
        '
        'Text_Bold
        '
        Me.Text_Bold.Location = New System.Drawing.Point(12, 250)
        Me.Text_Bold.Name = "Text_Bold"
        Me.Text_Bold.Size = New System.Drawing.Size(70, 22)
        Me.Text_Bold.TabIndex = 24
        Me.Text_Bold.Text = "Bold"
        '
        'Text_Italic
        '
        Me.Text_Italic.Location = New System.Drawing.Point(82, 250)
        Me.Text_Italic.Name = "Text_Italic"
        Me.Text_Italic.Size = New System.Drawing.Size(70, 22)
        Me.Text_Italic.TabIndex = 25
        Me.Text_Italic.Text = "Italic"
        '
        'Text_Underline
        '
        Me.Text_Underline.Location = New System.Drawing.Point(152, 250)
        Me.Text_Underline.Name = "Text_Underline"
        Me.Text_Underline.Size = New System.Drawing.Size(85, 22)
        Me.Text_Underline.TabIndex = 26
        Me.Text_Underline.Text = "Underline"
        '
        'btn_Ok
        '
        Me.btn_Ok.Location = New System.Drawing.Point(281, 316)
        Me.btn_Ok.Name = "btn_Ok"
        Me.btn_Ok.Size = New System.Drawing.Size(85, 28)
        Me.btn_Ok.TabIndex = 27
        Me.btn_Ok.Text = "OK"
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Location = New System.Drawing.Point(375, 316)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(85, 28)
        Me.btn_Cancel.TabIndex = 28
        Me.btn_Cancel.Text = "Cancel"
        '
        'Name_Tag_Logo
        '
        Me.ClientSize = New System.Drawing.Size(472, 356)
        Me.Controls.Add(Me.Include_Image)
        Me.Controls.Add(Me.Include_Text)
        Me.Controls.Add(Me.Label_Logo_Height)
        Me.Controls.Add(Me.Logo_Height)
        Me.Controls.Add(Me.Label_Logo_Width)
        Me.Controls.Add(Me.Logo_Width)
        Me.Controls.Add(Me.Label_Logo_Top)
        Me.Controls.Add(Me.Logo_Top)
        Me.Controls.Add(Me.Label_Logo_Left)
        Me.Controls.Add(Me.Logo_Left)
        Me.Controls.Add(Me.Label_Text_Top)
        Me.Controls.Add(Me.Text_Top)
        Me.Controls.Add(Me.Label_Text_Left)
        Me.Controls.Add(Me.Text_Left)
        Me.Controls.Add(Me.Label_Font_Size)
        Me.Controls.Add(Me.Font_Size)
        Me.Controls.Add(Me.Label_Logo)
        Me.Controls.Add(Me.Logo_List)
        Me.Controls.Add(Me.Label_Text)
        Me.Controls.Add(Me.Logo_Text)
        Me.Controls.Add(Me.Label_Font)
        Me.Controls.Add(Me.Logo_Font)
        Me.Controls.Add(Me.Label_Colour)
        Me.Controls.Add(Me.Logo_Colour)
        Me.Controls.Add(Me.Text_Bold)
        Me.Controls.Add(Me.Text_Italic)
        Me.Controls.Add(Me.Text_Underline)
        Me.Controls.Add(Me.btn_Ok)
        Me.Controls.Add(Me.btn_Cancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Name_Tag_Logo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Name Tag Logo"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Include_Image As System.Windows.Forms.CheckBox
    Friend WithEvents Include_Text As System.Windows.Forms.CheckBox
    Friend WithEvents Label_Logo_Height As System.Windows.Forms.Label
    Friend WithEvents Logo_Height As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_Logo_Width As System.Windows.Forms.Label
    Friend WithEvents Logo_Width As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_Logo_Top As System.Windows.Forms.Label
    Friend WithEvents Logo_Top As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_Logo_Left As System.Windows.Forms.Label
    Friend WithEvents Logo_Left As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_Text_Top As System.Windows.Forms.Label
    Friend WithEvents Text_Top As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_Text_Left As System.Windows.Forms.Label
    Friend WithEvents Text_Left As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_Font_Size As System.Windows.Forms.Label
    Friend WithEvents Font_Size As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_Logo As System.Windows.Forms.Label
    Friend WithEvents Logo_List As System.Windows.Forms.ListBox
    Friend WithEvents Label_Text As System.Windows.Forms.Label
    Friend WithEvents Logo_Text As System.Windows.Forms.TextBox
    Friend WithEvents Label_Font As System.Windows.Forms.Label
    Friend WithEvents Logo_Font As System.Windows.Forms.TextBox
    Friend WithEvents Label_Colour As System.Windows.Forms.Label
    Friend WithEvents Logo_Colour As System.Windows.Forms.TextBox
    Friend WithEvents Text_Bold As System.Windows.Forms.CheckBox
    Friend WithEvents Text_Italic As System.Windows.Forms.CheckBox
    Friend WithEvents Text_Underline As System.Windows.Forms.CheckBox
    Friend WithEvents btn_Ok As System.Windows.Forms.Button
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
End Class
