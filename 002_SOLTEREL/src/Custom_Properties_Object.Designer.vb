<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Custom_Properties_Object
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(disposing As Boolean)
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Custom_Properties_Object))
        Me.Colour_Font = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Sample_text = New System.Windows.Forms.Label()
        Me.btn_ok = New System.Windows.Forms.Button()
        Me.btn_cancel = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Colour_Background = New System.Windows.Forms.ComboBox()
        Me.Font_Display = New System.Windows.Forms.ComboBox()
        Me.F_bold = New System.Windows.Forms.CheckBox()
        Me.F_Italic = New System.Windows.Forms.CheckBox()
        Me.F_underline = New System.Windows.Forms.CheckBox()
        Me.Font_size = New System.Windows.Forms.ComboBox()
        Me.A_left = New System.Windows.Forms.RadioButton()
        Me.A_middle = New System.Windows.Forms.RadioButton()
        Me.A_Right = New System.Windows.Forms.RadioButton()
        Me.can_grow = New System.Windows.Forms.CheckBox()
        Me.can_shrink = New System.Windows.Forms.CheckBox()
        Me.Names_Horizontal = New System.Windows.Forms.RadioButton()
        Me.Names_Vertical = New System.Windows.Forms.RadioButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btn_Help = New System.Windows.Forms.Button()
        Me.Individual_option = New System.Windows.Forms.CheckBox()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Colour_Font
        '
        Me.Colour_Font.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.Colour_Font.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Colour_Font.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Colour_Font.FormattingEnabled = True
        Me.Colour_Font.Location = New System.Drawing.Point(100, 14)
        Me.Colour_Font.Name = "Colour_Font"
        Me.Colour_Font.Size = New System.Drawing.Size(225, 23)
        Me.Colour_Font.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(18, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(76, 16)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "Font Colour"
        '
        'Sample_text
        '
        Me.Sample_text.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Sample_text.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sample_text.Location = New System.Drawing.Point(434, 14)
        Me.Sample_text.Name = "Sample_text"
        Me.Sample_text.Size = New System.Drawing.Size(265, 128)
        Me.Sample_text.TabIndex = 0
        Me.Sample_text.Text = "Sample Text"
        Me.Sample_text.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn_ok
        '
        Me.btn_ok.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ok.Image = CType(resources.GetObject("btn_ok.Image"), System.Drawing.Image)
        Me.btn_ok.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ok.Location = New System.Drawing.Point(623, 177)
        Me.btn_ok.Name = "btn_ok"
        Me.btn_ok.Size = New System.Drawing.Size(110, 43)
        Me.btn_ok.TabIndex = 0
        Me.btn_ok.Text = "&OK"
        Me.btn_ok.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ok.UseVisualStyleBackColor = True
        '
        'btn_cancel
        '
        Me.btn_cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_cancel.Image = CType(resources.GetObject("btn_cancel.Image"), System.Drawing.Image)
        Me.btn_cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_cancel.Location = New System.Drawing.Point(507, 177)
        Me.btn_cancel.Name = "btn_cancel"
        Me.btn_cancel.Size = New System.Drawing.Size(110, 43)
        Me.btn_cancel.TabIndex = 1
        Me.btn_cancel.Text = "C&ancel"
        Me.btn_cancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_cancel.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(27, 46)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(67, 16)
        Me.Label3.TabIndex = 49
        Me.Label3.Text = "Fill Colour"
        '
        'Colour_Background
        '
        Me.Colour_Background.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.Colour_Background.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Colour_Background.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Colour_Background.FormattingEnabled = True
        Me.Colour_Background.Location = New System.Drawing.Point(100, 43)
        Me.Colour_Background.Name = "Colour_Background"
        Me.Colour_Background.Size = New System.Drawing.Size(225, 23)
        Me.Colour_Background.TabIndex = 3
        '
        'Font_Display
        '
        Me.Font_Display.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.Font_Display.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Font_Display.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Font_Display.FormattingEnabled = True
        Me.Font_Display.Location = New System.Drawing.Point(100, 72)
        Me.Font_Display.Name = "Font_Display"
        Me.Font_Display.Size = New System.Drawing.Size(225, 23)
        Me.Font_Display.TabIndex = 4
        '
        'F_bold
        '
        Me.F_bold.AutoSize = True
        Me.F_bold.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.F_bold.Location = New System.Drawing.Point(103, 101)
        Me.F_bold.Name = "F_bold"
        Me.F_bold.Size = New System.Drawing.Size(55, 20)
        Me.F_bold.TabIndex = 6
        Me.F_bold.Text = "Bold"
        Me.F_bold.UseVisualStyleBackColor = True
        '
        'F_Italic
        '
        Me.F_Italic.AutoSize = True
        Me.F_Italic.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.F_Italic.Location = New System.Drawing.Point(172, 101)
        Me.F_Italic.Name = "F_Italic"
        Me.F_Italic.Size = New System.Drawing.Size(54, 20)
        Me.F_Italic.TabIndex = 7
        Me.F_Italic.Text = "Italic"
        Me.F_Italic.UseVisualStyleBackColor = True
        '
        'F_underline
        '
        Me.F_underline.AutoSize = True
        Me.F_underline.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.F_underline.Location = New System.Drawing.Point(240, 101)
        Me.F_underline.Name = "F_underline"
        Me.F_underline.Size = New System.Drawing.Size(85, 20)
        Me.F_underline.TabIndex = 8
        Me.F_underline.Text = "Underline"
        Me.F_underline.UseVisualStyleBackColor = True
        '
        'Font_size
        '
        Me.Font_size.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Font_size.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Font_size.FormattingEnabled = True
        Me.Font_size.Location = New System.Drawing.Point(331, 71)
        Me.Font_size.Name = "Font_size"
        Me.Font_size.Size = New System.Drawing.Size(50, 24)
        Me.Font_size.TabIndex = 5
        '
        'A_left
        '
        Me.A_left.AutoSize = True
        Me.A_left.Checked = True
        Me.A_left.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.A_left.Location = New System.Drawing.Point(100, 138)
        Me.A_left.Name = "A_left"
        Me.A_left.Size = New System.Drawing.Size(47, 20)
        Me.A_left.TabIndex = 9
        Me.A_left.TabStop = True
        Me.A_left.Text = "Left"
        Me.A_left.UseVisualStyleBackColor = True
        '
        'A_middle
        '
        Me.A_middle.AutoSize = True
        Me.A_middle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.A_middle.Location = New System.Drawing.Point(170, 138)
        Me.A_middle.Name = "A_middle"
        Me.A_middle.Size = New System.Drawing.Size(67, 20)
        Me.A_middle.TabIndex = 10
        Me.A_middle.Text = "Middle"
        Me.A_middle.UseVisualStyleBackColor = True
        '
        'A_Right
        '
        Me.A_Right.AutoSize = True
        Me.A_Right.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.A_Right.Location = New System.Drawing.Point(240, 138)
        Me.A_Right.Name = "A_Right"
        Me.A_Right.Size = New System.Drawing.Size(57, 20)
        Me.A_Right.TabIndex = 11
        Me.A_Right.Text = "Right"
        Me.A_Right.UseVisualStyleBackColor = True
        '
        'can_grow
        '
        Me.can_grow.AutoSize = True
        Me.can_grow.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.can_grow.Location = New System.Drawing.Point(100, 174)
        Me.can_grow.Name = "can_grow"
        Me.can_grow.Size = New System.Drawing.Size(125, 20)
        Me.can_grow.TabIndex = 12
        Me.can_grow.Text = "Object can Grow"
        Me.can_grow.UseVisualStyleBackColor = True
        '
        'can_shrink
        '
        Me.can_shrink.AutoSize = True
        Me.can_shrink.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.can_shrink.Location = New System.Drawing.Point(100, 200)
        Me.can_shrink.Name = "can_shrink"
        Me.can_shrink.Size = New System.Drawing.Size(133, 20)
        Me.can_shrink.TabIndex = 13
        Me.can_shrink.Text = "Object Can Shrink"
        Me.can_shrink.UseVisualStyleBackColor = True
        '
        'Names_Horizontal
        '
        Me.Names_Horizontal.AutoSize = True
        Me.Names_Horizontal.Checked = True
        Me.Names_Horizontal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Names_Horizontal.Location = New System.Drawing.Point(22, 4)
        Me.Names_Horizontal.Name = "Names_Horizontal"
        Me.Names_Horizontal.Size = New System.Drawing.Size(228, 20)
        Me.Names_Horizontal.TabIndex = 85
        Me.Names_Horizontal.TabStop = True
        Me.Names_Horizontal.Text = "Place children names Horizontally"
        Me.Names_Horizontal.UseVisualStyleBackColor = True
        '
        'Names_Vertical
        '
        Me.Names_Vertical.AutoSize = True
        Me.Names_Vertical.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Names_Vertical.Location = New System.Drawing.Point(22, 30)
        Me.Names_Vertical.Name = "Names_Vertical"
        Me.Names_Vertical.Size = New System.Drawing.Size(213, 20)
        Me.Names_Vertical.TabIndex = 86
        Me.Names_Vertical.Text = "Place children names Vertically"
        Me.Names_Vertical.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Names_Vertical)
        Me.Panel1.Controls.Add(Me.Names_Horizontal)
        Me.Panel1.Location = New System.Drawing.Point(78, 234)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(265, 61)
        Me.Panel1.TabIndex = 87
        '
        'btn_Help
        '
        Me.btn_Help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Help.Image = CType(resources.GetObject("btn_Help.Image"), System.Drawing.Image)
        Me.btn_Help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Help.Location = New System.Drawing.Point(396, 177)
        Me.btn_Help.Name = "btn_Help"
        Me.btn_Help.Size = New System.Drawing.Size(105, 43)
        Me.btn_Help.TabIndex = 88
        Me.btn_Help.Text = "&Help"
        Me.btn_Help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Help.UseVisualStyleBackColor = True
        '
        'Individual_option
        '
        Me.Individual_option.AutoSize = True
        Me.Individual_option.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Individual_option.Location = New System.Drawing.Point(397, 151)
        Me.Individual_option.Name = "Individual_option"
        Me.Individual_option.Size = New System.Drawing.Size(330, 20)
        Me.Individual_option.TabIndex = 89
        Me.Individual_option.Text = "Only display Individual Name in family format mode"
        Me.Individual_option.UseVisualStyleBackColor = True
        Me.Individual_option.Visible = False
        '
        'Custom_Properties_Object
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(749, 230)
        Me.Controls.Add(Me.Individual_option)
        Me.Controls.Add(Me.btn_Help)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.can_shrink)
        Me.Controls.Add(Me.can_grow)
        Me.Controls.Add(Me.Sample_text)
        Me.Controls.Add(Me.A_Right)
        Me.Controls.Add(Me.A_middle)
        Me.Controls.Add(Me.A_left)
        Me.Controls.Add(Me.Font_size)
        Me.Controls.Add(Me.F_underline)
        Me.Controls.Add(Me.F_Italic)
        Me.Controls.Add(Me.F_bold)
        Me.Controls.Add(Me.Font_Display)
        Me.Controls.Add(Me.Colour_Background)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btn_ok)
        Me.Controls.Add(Me.btn_cancel)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Colour_Font)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Custom_Properties_Object"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "81"
        Me.Text = "Object Properties"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Colour_Font As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btn_cancel As System.Windows.Forms.Button
    Friend WithEvents btn_ok As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Colour_Background As System.Windows.Forms.ComboBox
    Friend WithEvents Sample_text As System.Windows.Forms.Label
    Friend WithEvents Font_Display As System.Windows.Forms.ComboBox
    Friend WithEvents F_bold As System.Windows.Forms.CheckBox
    Friend WithEvents F_Italic As System.Windows.Forms.CheckBox
    Friend WithEvents F_underline As System.Windows.Forms.CheckBox
    Friend WithEvents Font_size As System.Windows.Forms.ComboBox
    Friend WithEvents A_left As System.Windows.Forms.RadioButton
    Friend WithEvents A_middle As System.Windows.Forms.RadioButton
    Friend WithEvents A_Right As System.Windows.Forms.RadioButton
    Friend WithEvents can_grow As System.Windows.Forms.CheckBox
    Friend WithEvents can_shrink As System.Windows.Forms.CheckBox
    Friend WithEvents Names_Horizontal As System.Windows.Forms.RadioButton
    Friend WithEvents Names_Vertical As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btn_Help As System.Windows.Forms.Button
    Friend WithEvents Individual_option As System.Windows.Forms.CheckBox
End Class
