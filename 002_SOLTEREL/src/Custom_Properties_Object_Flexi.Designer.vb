<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Custom_Properties_Object_Flexi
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Custom_Properties_Object_Flexi))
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
        Me.Variable_objects = New System.Windows.Forms.CheckedListBox()
        Me.Btn_down = New System.Windows.Forms.Button()
        Me.Btn_up = New System.Windows.Forms.Button()
        Me.Include_State = New System.Windows.Forms.CheckBox()
        Me.Include_Country = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Include_map = New System.Windows.Forms.CheckBox()
        Me.Adult_Personal_details = New System.Windows.Forms.CheckBox()
        Me.Child_Personal_details = New System.Windows.Forms.CheckBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Display_Name = New System.Windows.Forms.CheckBox()
        Me.Dont_Label = New System.Windows.Forms.CheckBox()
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
        Me.Sample_text.Location = New System.Drawing.Point(451, 43)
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
        Me.btn_ok.Location = New System.Drawing.Point(641, 323)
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
        Me.btn_cancel.Location = New System.Drawing.Point(525, 323)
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
        Me.F_bold.Location = New System.Drawing.Point(100, 101)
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
        Me.F_Italic.Location = New System.Drawing.Point(170, 101)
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
        'Variable_objects
        '
        Me.Variable_objects.CheckOnClick = True
        Me.Variable_objects.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Variable_objects.FormattingEnabled = True
        Me.Variable_objects.Location = New System.Drawing.Point(100, 226)
        Me.Variable_objects.Name = "Variable_objects"
        Me.Variable_objects.Size = New System.Drawing.Size(225, 140)
        Me.Variable_objects.TabIndex = 14
        '
        'Btn_down
        '
        Me.Btn_down.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_down.Image = CType(resources.GetObject("Btn_down.Image"), System.Drawing.Image)
        Me.Btn_down.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_down.Location = New System.Drawing.Point(331, 268)
        Me.Btn_down.Name = "Btn_down"
        Me.Btn_down.Size = New System.Drawing.Size(76, 35)
        Me.Btn_down.TabIndex = 16
        Me.Btn_down.Text = "Down"
        Me.Btn_down.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_down.UseVisualStyleBackColor = True
        '
        'Btn_up
        '
        Me.Btn_up.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_up.Image = CType(resources.GetObject("Btn_up.Image"), System.Drawing.Image)
        Me.Btn_up.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_up.Location = New System.Drawing.Point(331, 227)
        Me.Btn_up.Name = "Btn_up"
        Me.Btn_up.Size = New System.Drawing.Size(76, 35)
        Me.Btn_up.TabIndex = 15
        Me.Btn_up.Text = "Up"
        Me.Btn_up.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_up.UseVisualStyleBackColor = True
        '
        'Include_State
        '
        Me.Include_State.AutoSize = True
        Me.Include_State.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Include_State.Location = New System.Drawing.Point(473, 226)
        Me.Include_State.Name = "Include_State"
        Me.Include_State.Size = New System.Drawing.Size(171, 20)
        Me.Include_State.TabIndex = 96
        Me.Include_State.Text = "Include State in Address"
        Me.Include_State.UseVisualStyleBackColor = True
        Me.Include_State.Visible = False
        '
        'Include_Country
        '
        Me.Include_Country.AutoSize = True
        Me.Include_Country.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Include_Country.Location = New System.Drawing.Point(473, 252)
        Me.Include_Country.Name = "Include_Country"
        Me.Include_Country.Size = New System.Drawing.Size(185, 20)
        Me.Include_Country.TabIndex = 97
        Me.Include_Country.Text = "Include Country in Address"
        Me.Include_Country.UseVisualStyleBackColor = True
        Me.Include_Country.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(10, 227)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 16)
        Me.Label1.TabIndex = 98
        Me.Label1.Text = "Object Order"
        '
        'Include_map
        '
        Me.Include_map.AutoSize = True
        Me.Include_map.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Include_map.Location = New System.Drawing.Point(473, 279)
        Me.Include_map.Name = "Include_map"
        Me.Include_map.Size = New System.Drawing.Size(166, 20)
        Me.Include_map.TabIndex = 99
        Me.Include_map.Text = "Include Map Reference"
        Me.Include_map.UseVisualStyleBackColor = True
        Me.Include_map.Visible = False
        '
        'Adult_Personal_details
        '
        Me.Adult_Personal_details.AutoSize = True
        Me.Adult_Personal_details.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Adult_Personal_details.Location = New System.Drawing.Point(473, 226)
        Me.Adult_Personal_details.Name = "Adult_Personal_details"
        Me.Adult_Personal_details.Size = New System.Drawing.Size(205, 20)
        Me.Adult_Personal_details.TabIndex = 100
        Me.Adult_Personal_details.Text = "Display Adult personal details"
        Me.Adult_Personal_details.UseVisualStyleBackColor = True
        Me.Adult_Personal_details.Visible = False
        '
        'Child_Personal_details
        '
        Me.Child_Personal_details.AutoSize = True
        Me.Child_Personal_details.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Child_Personal_details.Location = New System.Drawing.Point(473, 253)
        Me.Child_Personal_details.Name = "Child_Personal_details"
        Me.Child_Personal_details.Size = New System.Drawing.Size(224, 20)
        Me.Child_Personal_details.TabIndex = 101
        Me.Child_Personal_details.Text = "Display Children personal details"
        Me.Child_Personal_details.UseVisualStyleBackColor = True
        Me.Child_Personal_details.Visible = False
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button3.Location = New System.Drawing.Point(414, 323)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(105, 43)
        Me.Button3.TabIndex = 102
        Me.Button3.Text = "&Help"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Display_Name
        '
        Me.Display_Name.AutoSize = True
        Me.Display_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Display_Name.Location = New System.Drawing.Point(473, 278)
        Me.Display_Name.Name = "Display_Name"
        Me.Display_Name.Size = New System.Drawing.Size(257, 20)
        Me.Display_Name.TabIndex = 103
        Me.Display_Name.Text = "Show Name Field only in Family format"
        Me.Display_Name.UseVisualStyleBackColor = True
        Me.Display_Name.Visible = False
        '
        'Dont_Label
        '
        Me.Dont_Label.AutoSize = True
        Me.Dont_Label.Enabled = False
        Me.Dont_Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dont_Label.Location = New System.Drawing.Point(473, 200)
        Me.Dont_Label.Name = "Dont_Label"
        Me.Dont_Label.Size = New System.Drawing.Size(260, 20)
        Me.Dont_Label.TabIndex = 104
        Me.Dont_Label.Text = "Dont display Residential if Postal exists"
        Me.Dont_Label.UseVisualStyleBackColor = True
        '
        'Custom_Properties_Object_Flexi
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(763, 379)
        Me.Controls.Add(Me.Dont_Label)
        Me.Controls.Add(Me.Display_Name)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Child_Personal_details)
        Me.Controls.Add(Me.Adult_Personal_details)
        Me.Controls.Add(Me.Include_map)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Include_Country)
        Me.Controls.Add(Me.Include_State)
        Me.Controls.Add(Me.Btn_down)
        Me.Controls.Add(Me.Btn_up)
        Me.Controls.Add(Me.Variable_objects)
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
        Me.Name = "Custom_Properties_Object_Flexi"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "82"
        Me.Text = "Flexible Object Properties"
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
    Friend WithEvents Variable_objects As System.Windows.Forms.CheckedListBox
    Friend WithEvents Btn_down As System.Windows.Forms.Button
    Friend WithEvents Btn_up As System.Windows.Forms.Button
    Friend WithEvents Include_State As System.Windows.Forms.CheckBox
    Friend WithEvents Include_Country As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Include_map As System.Windows.Forms.CheckBox
    Friend WithEvents Adult_Personal_details As System.Windows.Forms.CheckBox
    Friend WithEvents Child_Personal_details As System.Windows.Forms.CheckBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Display_Name As System.Windows.Forms.CheckBox
    Friend WithEvents Dont_Label As System.Windows.Forms.CheckBox
End Class
