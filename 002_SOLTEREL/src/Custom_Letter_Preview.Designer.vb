<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Custom_Letter_Preview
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Custom_Letter_Preview))
        Me.Group_Filter = New System.Windows.Forms.ComboBox()
        Me.Available_Members = New System.Windows.Forms.CheckedListBox()
        Me.family_format = New System.Windows.Forms.RadioButton()
        Me.Individual_format = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.preview_amount_in = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btn_help = New System.Windows.Forms.Button()
        Me.btn_preview_run = New System.Windows.Forms.Button()
        Me.btn_preview_tag = New System.Windows.Forms.Button()
        Me.btn_preview_family = New System.Windows.Forms.Button()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.Btn_Tag = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Group_Filter
        '
        Me.Group_Filter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Group_Filter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Group_Filter.FormattingEnabled = True
        Me.Group_Filter.Location = New System.Drawing.Point(12, 28)
        Me.Group_Filter.Name = "Group_Filter"
        Me.Group_Filter.Size = New System.Drawing.Size(286, 24)
        Me.Group_Filter.TabIndex = 1
        '
        'Available_Members
        '
        Me.Available_Members.CheckOnClick = True
        Me.Available_Members.ColumnWidth = 200
        Me.Available_Members.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Available_Members.FormattingEnabled = True
        Me.Available_Members.Location = New System.Drawing.Point(12, 79)
        Me.Available_Members.MultiColumn = True
        Me.Available_Members.Name = "Available_Members"
        Me.Available_Members.Size = New System.Drawing.Size(704, 429)
        Me.Available_Members.TabIndex = 0
        '
        'family_format
        '
        Me.family_format.AutoSize = True
        Me.family_format.Checked = True
        Me.family_format.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.family_format.Location = New System.Drawing.Point(399, 31)
        Me.family_format.Name = "family_format"
        Me.family_format.Size = New System.Drawing.Size(66, 20)
        Me.family_format.TabIndex = 5
        Me.family_format.TabStop = True
        Me.family_format.Text = "Family"
        Me.family_format.UseVisualStyleBackColor = True
        '
        'Individual_format
        '
        Me.Individual_format.AutoSize = True
        Me.Individual_format.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Individual_format.Location = New System.Drawing.Point(471, 30)
        Me.Individual_format.Name = "Individual_format"
        Me.Individual_format.Size = New System.Drawing.Size(83, 20)
        Me.Individual_format.TabIndex = 6
        Me.Individual_format.Text = "Individual"
        Me.Individual_format.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(306, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(87, 16)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "Report Mode"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(567, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(124, 16)
        Me.Label3.TabIndex = 88
        Me.Label3.Text = "Preview run amount"
        '
        'preview_amount_in
        '
        Me.preview_amount_in.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.preview_amount_in.Location = New System.Drawing.Point(570, 27)
        Me.preview_amount_in.MaxLength = 3
        Me.preview_amount_in.Name = "preview_amount_in"
        Me.preview_amount_in.Size = New System.Drawing.Size(41, 22)
        Me.preview_amount_in.TabIndex = 7
        Me.preview_amount_in.Text = "20"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(617, 27)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 16)
        Me.Label4.TabIndex = 90
        Me.Label4.Text = "Families"
        '
        'btn_help
        '
        Me.btn_help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_help.Image = CType(resources.GetObject("btn_help.Image"), System.Drawing.Image)
        Me.btn_help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_help.Location = New System.Drawing.Point(722, 406)
        Me.btn_help.Name = "btn_help"
        Me.btn_help.Size = New System.Drawing.Size(146, 43)
        Me.btn_help.TabIndex = 7
        Me.btn_help.Text = "&Help"
        Me.btn_help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_help.UseVisualStyleBackColor = True
        '
        'btn_preview_run
        '
        Me.btn_preview_run.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_preview_run.Image = CType(resources.GetObject("btn_preview_run.Image"), System.Drawing.Image)
        Me.btn_preview_run.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_preview_run.Location = New System.Drawing.Point(722, 177)
        Me.btn_preview_run.Name = "btn_preview_run"
        Me.btn_preview_run.Size = New System.Drawing.Size(146, 43)
        Me.btn_preview_run.TabIndex = 4
        Me.btn_preview_run.Text = "Preview Run"
        Me.btn_preview_run.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_preview_run.UseVisualStyleBackColor = True
        '
        'btn_preview_tag
        '
        Me.btn_preview_tag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_preview_tag.Image = CType(resources.GetObject("btn_preview_tag.Image"), System.Drawing.Image)
        Me.btn_preview_tag.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_preview_tag.Location = New System.Drawing.Point(722, 128)
        Me.btn_preview_tag.Name = "btn_preview_tag"
        Me.btn_preview_tag.Size = New System.Drawing.Size(146, 43)
        Me.btn_preview_tag.TabIndex = 3
        Me.btn_preview_tag.Text = "Preview Tag"
        Me.btn_preview_tag.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_preview_tag.UseVisualStyleBackColor = True
        '
        'btn_preview_family
        '
        Me.btn_preview_family.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_preview_family.Image = CType(resources.GetObject("btn_preview_family.Image"), System.Drawing.Image)
        Me.btn_preview_family.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_preview_family.Location = New System.Drawing.Point(722, 79)
        Me.btn_preview_family.Name = "btn_preview_family"
        Me.btn_preview_family.Size = New System.Drawing.Size(146, 43)
        Me.btn_preview_family.TabIndex = 2
        Me.btn_preview_family.Text = "Preview Family"
        Me.btn_preview_family.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_preview_family.UseVisualStyleBackColor = True
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Cancel.Image = CType(resources.GetObject("btn_Cancel.Image"), System.Drawing.Image)
        Me.btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Cancel.Location = New System.Drawing.Point(722, 455)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(146, 43)
        Me.btn_Cancel.TabIndex = 9
        Me.btn_Cancel.Text = "&Close"
        Me.btn_Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Cancel.UseVisualStyleBackColor = True
        '
        'Btn_Tag
        '
        Me.Btn_Tag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Tag.Image = CType(resources.GetObject("Btn_Tag.Image"), System.Drawing.Image)
        Me.Btn_Tag.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Tag.Location = New System.Drawing.Point(722, 275)
        Me.Btn_Tag.Name = "Btn_Tag"
        Me.Btn_Tag.Size = New System.Drawing.Size(146, 43)
        Me.Btn_Tag.TabIndex = 5
        Me.Btn_Tag.Text = "Tag All"
        Me.Btn_Tag.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Tag.UseVisualStyleBackColor = True
        '
        'Custom_Letter_Preview
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(876, 511)
        Me.Controls.Add(Me.Btn_Tag)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.preview_amount_in)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btn_help)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Individual_format)
        Me.Controls.Add(Me.family_format)
        Me.Controls.Add(Me.btn_preview_run)
        Me.Controls.Add(Me.btn_preview_tag)
        Me.Controls.Add(Me.btn_preview_family)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.Available_Members)
        Me.Controls.Add(Me.Group_Filter)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Custom_Letter_Preview"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "87"
        Me.Text = "Preview"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Group_Filter As ComboBox
    Friend WithEvents Available_Members As CheckedListBox
    Friend WithEvents btn_preview_tag As Button
    Friend WithEvents btn_preview_family As Button
    Friend WithEvents btn_Cancel As Button
    Friend WithEvents btn_preview_run As Button
    Friend WithEvents family_format As RadioButton
    Friend WithEvents Individual_format As RadioButton
    Friend WithEvents Label1 As Label
    Friend WithEvents btn_help As Button
    Friend WithEvents Label3 As Label
    Friend WithEvents preview_amount_in As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Btn_Tag As Button
End Class
