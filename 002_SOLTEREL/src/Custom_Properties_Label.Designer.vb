<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Custom_Properties_Label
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Custom_Properties_Label))
        Me.Colour_Font = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Sample_text = New System.Windows.Forms.Label()
        Me.btn_ok = New System.Windows.Forms.Button()
        Me.btn_cancel = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Colour_Background = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Input_text = New System.Windows.Forms.TextBox()
        Me.Font_Display = New System.Windows.Forms.ComboBox()
        Me.F_bold = New System.Windows.Forms.CheckBox()
        Me.F_Italic = New System.Windows.Forms.CheckBox()
        Me.F_underline = New System.Windows.Forms.CheckBox()
        Me.Font_size = New System.Windows.Forms.ComboBox()
        Me.A_left = New System.Windows.Forms.RadioButton()
        Me.A_middle = New System.Windows.Forms.RadioButton()
        Me.A_Right = New System.Windows.Forms.RadioButton()
        Me.Cancel_Label = New System.Windows.Forms.CheckBox()
        Me.Cancel_list = New System.Windows.Forms.ComboBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Colour_Font
        '
        Me.Colour_Font.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.Colour_Font.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Colour_Font.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Colour_Font.FormattingEnabled = True
        Me.Colour_Font.Location = New System.Drawing.Point(108, 146)
        Me.Colour_Font.Name = "Colour_Font"
        Me.Colour_Font.Size = New System.Drawing.Size(225, 23)
        Me.Colour_Font.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(26, 149)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(76, 16)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "Font Colour"
        '
        'Sample_text
        '
        Me.Sample_text.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Sample_text.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sample_text.Location = New System.Drawing.Point(483, 162)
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
        Me.btn_ok.Location = New System.Drawing.Point(672, 317)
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
        Me.btn_cancel.Location = New System.Drawing.Point(556, 317)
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
        Me.Label3.Location = New System.Drawing.Point(35, 178)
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
        Me.Colour_Background.Location = New System.Drawing.Point(108, 175)
        Me.Colour_Background.Name = "Colour_Background"
        Me.Colour_Background.Size = New System.Drawing.Size(225, 23)
        Me.Colour_Background.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(65, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 16)
        Me.Label1.TabIndex = 52
        Me.Label1.Text = "Text "
        '
        'Input_text
        '
        Me.Input_text.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Input_text.Location = New System.Drawing.Point(108, 16)
        Me.Input_text.MaxLength = 500
        Me.Input_text.Multiline = True
        Me.Input_text.Name = "Input_text"
        Me.Input_text.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.Input_text.Size = New System.Drawing.Size(674, 116)
        Me.Input_text.TabIndex = 2
        Me.Input_text.WordWrap = False
        '
        'Font_Display
        '
        Me.Font_Display.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.Font_Display.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Font_Display.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Font_Display.FormattingEnabled = True
        Me.Font_Display.Location = New System.Drawing.Point(108, 204)
        Me.Font_Display.Name = "Font_Display"
        Me.Font_Display.Size = New System.Drawing.Size(225, 23)
        Me.Font_Display.TabIndex = 5
        '
        'F_bold
        '
        Me.F_bold.AutoSize = True
        Me.F_bold.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.F_bold.Location = New System.Drawing.Point(108, 233)
        Me.F_bold.Name = "F_bold"
        Me.F_bold.Size = New System.Drawing.Size(55, 20)
        Me.F_bold.TabIndex = 7
        Me.F_bold.Text = "Bold"
        Me.F_bold.UseVisualStyleBackColor = True
        '
        'F_Italic
        '
        Me.F_Italic.AutoSize = True
        Me.F_Italic.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.F_Italic.Location = New System.Drawing.Point(177, 233)
        Me.F_Italic.Name = "F_Italic"
        Me.F_Italic.Size = New System.Drawing.Size(54, 20)
        Me.F_Italic.TabIndex = 8
        Me.F_Italic.Text = "Italic"
        Me.F_Italic.UseVisualStyleBackColor = True
        '
        'F_underline
        '
        Me.F_underline.AutoSize = True
        Me.F_underline.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.F_underline.Location = New System.Drawing.Point(248, 233)
        Me.F_underline.Name = "F_underline"
        Me.F_underline.Size = New System.Drawing.Size(85, 20)
        Me.F_underline.TabIndex = 9
        Me.F_underline.Text = "Underline"
        Me.F_underline.UseVisualStyleBackColor = True
        '
        'Font_size
        '
        Me.Font_size.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Font_size.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Font_size.FormattingEnabled = True
        Me.Font_size.Location = New System.Drawing.Point(339, 203)
        Me.Font_size.Name = "Font_size"
        Me.Font_size.Size = New System.Drawing.Size(50, 24)
        Me.Font_size.TabIndex = 6
        '
        'A_left
        '
        Me.A_left.AutoSize = True
        Me.A_left.Checked = True
        Me.A_left.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.A_left.Location = New System.Drawing.Point(108, 270)
        Me.A_left.Name = "A_left"
        Me.A_left.Size = New System.Drawing.Size(47, 20)
        Me.A_left.TabIndex = 10
        Me.A_left.TabStop = True
        Me.A_left.Text = "Left"
        Me.A_left.UseVisualStyleBackColor = True
        '
        'A_middle
        '
        Me.A_middle.AutoSize = True
        Me.A_middle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.A_middle.Location = New System.Drawing.Point(177, 270)
        Me.A_middle.Name = "A_middle"
        Me.A_middle.Size = New System.Drawing.Size(67, 20)
        Me.A_middle.TabIndex = 11
        Me.A_middle.Text = "Middle"
        Me.A_middle.UseVisualStyleBackColor = True
        '
        'A_Right
        '
        Me.A_Right.AutoSize = True
        Me.A_Right.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.A_Right.Location = New System.Drawing.Point(248, 270)
        Me.A_Right.Name = "A_Right"
        Me.A_Right.Size = New System.Drawing.Size(57, 20)
        Me.A_Right.TabIndex = 12
        Me.A_Right.Text = "Right"
        Me.A_Right.UseVisualStyleBackColor = True
        '
        'Cancel_Label
        '
        Me.Cancel_Label.AutoSize = True
        Me.Cancel_Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cancel_Label.Location = New System.Drawing.Point(108, 301)
        Me.Cancel_Label.Name = "Cancel_Label"
        Me.Cancel_Label.Size = New System.Drawing.Size(288, 20)
        Me.Cancel_Label.TabIndex = 13
        Me.Cancel_Label.Text = "Hide Label if the following data field is blank:"
        Me.Cancel_Label.UseVisualStyleBackColor = True
        '
        'Cancel_list
        '
        Me.Cancel_list.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cancel_list.Enabled = False
        Me.Cancel_list.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cancel_list.FormattingEnabled = True
        Me.Cancel_list.Location = New System.Drawing.Point(108, 336)
        Me.Cancel_list.Name = "Cancel_list"
        Me.Cancel_list.Size = New System.Drawing.Size(225, 24)
        Me.Cancel_list.TabIndex = 14
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button3.Location = New System.Drawing.Point(445, 317)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(105, 43)
        Me.Button3.TabIndex = 84
        Me.Button3.Text = "&Help"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Custom_Properties_Label
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(794, 371)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Cancel_list)
        Me.Controls.Add(Me.Cancel_Label)
        Me.Controls.Add(Me.Sample_text)
        Me.Controls.Add(Me.A_Right)
        Me.Controls.Add(Me.A_middle)
        Me.Controls.Add(Me.A_left)
        Me.Controls.Add(Me.Font_size)
        Me.Controls.Add(Me.F_underline)
        Me.Controls.Add(Me.F_Italic)
        Me.Controls.Add(Me.F_bold)
        Me.Controls.Add(Me.Font_Display)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Input_text)
        Me.Controls.Add(Me.Colour_Background)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btn_ok)
        Me.Controls.Add(Me.btn_cancel)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Colour_Font)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Custom_Properties_Label"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "78"
        Me.Text = "Label Properties"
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
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Input_text As System.Windows.Forms.TextBox
    Friend WithEvents Font_Display As System.Windows.Forms.ComboBox
    Friend WithEvents F_bold As System.Windows.Forms.CheckBox
    Friend WithEvents F_Italic As System.Windows.Forms.CheckBox
    Friend WithEvents F_underline As System.Windows.Forms.CheckBox
    Friend WithEvents Font_size As System.Windows.Forms.ComboBox
    Friend WithEvents A_left As System.Windows.Forms.RadioButton
    Friend WithEvents A_middle As System.Windows.Forms.RadioButton
    Friend WithEvents A_Right As System.Windows.Forms.RadioButton
    Friend WithEvents Cancel_Label As System.Windows.Forms.CheckBox
    Friend WithEvents Cancel_list As System.Windows.Forms.ComboBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
End Class
