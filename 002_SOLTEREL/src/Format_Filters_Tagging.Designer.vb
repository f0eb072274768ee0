<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Format_Filters_Tagging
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Format_Filters_Tagging))
        Me.Group_Filter = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Btn_close = New System.Windows.Forms.Button()
        Me.Available_Members = New System.Windows.Forms.CheckedListBox()
        Me.Include_option = New System.Windows.Forms.RadioButton()
        Me.Exclude_option = New System.Windows.Forms.RadioButton()
        Me.btn_tag = New System.Windows.Forms.Button()
        Me.btn_untag = New System.Windows.Forms.Button()
        Me.tag_in = New System.Windows.Forms.RadioButton()
        Me.panel = New System.Windows.Forms.Panel()
        Me.tag_fam = New System.Windows.Forms.RadioButton()
        Me.panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'Group_Filter
        '
        Me.Group_Filter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Group_Filter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Group_Filter.FormattingEnabled = True
        Me.Group_Filter.Location = New System.Drawing.Point(13, 68)
        Me.Group_Filter.Name = "Group_Filter"
        Me.Group_Filter.Size = New System.Drawing.Size(347, 24)
        Me.Group_Filter.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(10, 95)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(112, 16)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "Available People"
        '
        'Btn_close
        '
        Me.Btn_close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_close.Image = CType(resources.GetObject("Btn_close.Image"), System.Drawing.Image)
        Me.Btn_close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_close.Location = New System.Drawing.Point(250, 546)
        Me.Btn_close.Name = "Btn_close"
        Me.Btn_close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_close.TabIndex = 6
        Me.Btn_close.Text = "&Close"
        Me.Btn_close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_close.UseVisualStyleBackColor = True
        '
        'Available_Members
        '
        Me.Available_Members.CheckOnClick = True
        Me.Available_Members.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Available_Members.FormattingEnabled = True
        Me.Available_Members.Location = New System.Drawing.Point(13, 114)
        Me.Available_Members.Name = "Available_Members"
        Me.Available_Members.Size = New System.Drawing.Size(347, 378)
        Me.Available_Members.TabIndex = 3
        '
        'Include_option
        '
        Me.Include_option.AutoSize = True
        Me.Include_option.Checked = True
        Me.Include_option.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Include_option.Location = New System.Drawing.Point(14, 13)
        Me.Include_option.Name = "Include_option"
        Me.Include_option.Size = New System.Drawing.Size(189, 20)
        Me.Include_option.TabIndex = 0
        Me.Include_option.TabStop = True
        Me.Include_option.Text = "Include tagged people only"
        Me.Include_option.UseVisualStyleBackColor = True
        '
        'Exclude_option
        '
        Me.Exclude_option.AutoSize = True
        Me.Exclude_option.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Exclude_option.Location = New System.Drawing.Point(14, 39)
        Me.Exclude_option.Name = "Exclude_option"
        Me.Exclude_option.Size = New System.Drawing.Size(166, 20)
        Me.Exclude_option.TabIndex = 1
        Me.Exclude_option.Text = "Exclude tagged people"
        Me.Exclude_option.UseVisualStyleBackColor = True
        '
        'btn_tag
        '
        Me.btn_tag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_tag.Image = CType(resources.GetObject("btn_tag.Image"), System.Drawing.Image)
        Me.btn_tag.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_tag.Location = New System.Drawing.Point(18, 546)
        Me.btn_tag.Name = "btn_tag"
        Me.btn_tag.Size = New System.Drawing.Size(110, 43)
        Me.btn_tag.TabIndex = 8
        Me.btn_tag.Text = "Tag All"
        Me.btn_tag.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_tag.UseVisualStyleBackColor = True
        '
        'btn_untag
        '
        Me.btn_untag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_untag.Image = CType(resources.GetObject("btn_untag.Image"), System.Drawing.Image)
        Me.btn_untag.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_untag.Location = New System.Drawing.Point(134, 546)
        Me.btn_untag.Name = "btn_untag"
        Me.btn_untag.Size = New System.Drawing.Size(110, 43)
        Me.btn_untag.TabIndex = 7
        Me.btn_untag.Text = "Untag All"
        Me.btn_untag.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_untag.UseVisualStyleBackColor = True
        '
        'tag_in
        '
        Me.tag_in.AutoSize = True
        Me.tag_in.Checked = True
        Me.tag_in.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tag_in.Location = New System.Drawing.Point(20, 3)
        Me.tag_in.Name = "tag_in"
        Me.tag_in.Size = New System.Drawing.Size(111, 20)
        Me.tag_in.TabIndex = 4
        Me.tag_in.TabStop = True
        Me.tag_in.Text = "Tag Individual"
        Me.tag_in.UseVisualStyleBackColor = True
        '
        'panel
        '
        Me.panel.Controls.Add(Me.tag_fam)
        Me.panel.Controls.Add(Me.tag_in)
        Me.panel.Location = New System.Drawing.Point(57, 498)
        Me.panel.Name = "panel"
        Me.panel.Size = New System.Drawing.Size(245, 28)
        Me.panel.TabIndex = 35
        '
        'tag_fam
        '
        Me.tag_fam.AutoSize = True
        Me.tag_fam.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tag_fam.Location = New System.Drawing.Point(137, 3)
        Me.tag_fam.Name = "tag_fam"
        Me.tag_fam.Size = New System.Drawing.Size(94, 20)
        Me.tag_fam.TabIndex = 5
        Me.tag_fam.Text = "Tag Family"
        Me.tag_fam.UseVisualStyleBackColor = True
        '
        'Format_Filters_Tagging
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(374, 603)
        Me.ControlBox = False
        Me.Controls.Add(Me.panel)
        Me.Controls.Add(Me.btn_tag)
        Me.Controls.Add(Me.btn_untag)
        Me.Controls.Add(Me.Exclude_option)
        Me.Controls.Add(Me.Include_option)
        Me.Controls.Add(Me.Available_Members)
        Me.Controls.Add(Me.Btn_close)
        Me.Controls.Add(Me.Group_Filter)
        Me.Controls.Add(Me.Label3)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Format_Filters_Tagging"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Filters Tagging"
        Me.panel.ResumeLayout(False)
        Me.panel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Group_Filter As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Btn_close As System.Windows.Forms.Button
    Friend WithEvents Available_Members As System.Windows.Forms.CheckedListBox
    Friend WithEvents Include_option As System.Windows.Forms.RadioButton
    Friend WithEvents Exclude_option As System.Windows.Forms.RadioButton
    Friend WithEvents btn_tag As System.Windows.Forms.Button
    Friend WithEvents btn_untag As System.Windows.Forms.Button
    Friend WithEvents tag_in As System.Windows.Forms.RadioButton
    Friend WithEvents panel As System.Windows.Forms.Panel
    Friend WithEvents tag_fam As System.Windows.Forms.RadioButton
End Class
