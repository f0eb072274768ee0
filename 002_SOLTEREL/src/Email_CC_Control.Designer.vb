<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Email_CC_Control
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Email_CC_Control))
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Email_CC = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Btn_help = New System.Windows.Forms.Button()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.CC_Message = New System.Windows.Forms.TextBox()
        Me.Group_Filter = New System.Windows.Forms.ComboBox()
        Me.btn_untag = New System.Windows.Forms.Button()
        Me.btn_tag = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.R_Cc = New System.Windows.Forms.RadioButton()
        Me.R_To = New System.Windows.Forms.RadioButton()
        Me.R_Bcc = New System.Windows.Forms.RadioButton()
        Me.Tag_Tracking = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.s_Surname = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.s_entry = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.S_Exit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.Email_CC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Email_CC
        '
        Me.Email_CC.AllowUserToAddRows = False
        Me.Email_CC.AllowUserToDeleteRows = False
        Me.Email_CC.AllowUserToResizeColumns = False
        Me.Email_CC.AllowUserToResizeRows = False
        Me.Email_CC.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Email_CC.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.Email_CC.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Email_CC.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Tag_Tracking, Me.s_Surname, Me.s_entry, Me.S_Exit, Me.Column1, Me.Column2})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Email_CC.DefaultCellStyle = DataGridViewCellStyle2
        Me.Email_CC.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Email_CC.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.Email_CC.Location = New System.Drawing.Point(12, 61)
        Me.Email_CC.MultiSelect = False
        Me.Email_CC.Name = "Email_CC"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Email_CC.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.Email_CC.RowHeadersVisible = False
        Me.Email_CC.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Email_CC.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Email_CC.Size = New System.Drawing.Size(833, 410)
        Me.Email_CC.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 39)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(223, 16)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "Send Carbon Copy of the Email To..."
        '
        'Btn_help
        '
        Me.Btn_help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_help.Image = CType(resources.GetObject("Btn_help.Image"), System.Drawing.Image)
        Me.Btn_help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_help.Location = New System.Drawing.Point(620, 596)
        Me.Btn_help.Name = "Btn_help"
        Me.Btn_help.Size = New System.Drawing.Size(110, 43)
        Me.Btn_help.TabIndex = 30
        Me.Btn_help.Text = "&Help"
        Me.Btn_help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_help.UseVisualStyleBackColor = True
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(736, 596)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 29
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'CC_Message
        '
        Me.CC_Message.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CC_Message.Location = New System.Drawing.Point(12, 499)
        Me.CC_Message.Multiline = True
        Me.CC_Message.Name = "CC_Message"
        Me.CC_Message.Size = New System.Drawing.Size(833, 87)
        Me.CC_Message.TabIndex = 32
        '
        'Group_Filter
        '
        Me.Group_Filter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Group_Filter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Group_Filter.FormattingEnabled = True
        Me.Group_Filter.Location = New System.Drawing.Point(12, 9)
        Me.Group_Filter.Name = "Group_Filter"
        Me.Group_Filter.Size = New System.Drawing.Size(275, 24)
        Me.Group_Filter.TabIndex = 33
        '
        'btn_untag
        '
        Me.btn_untag.Enabled = False
        Me.btn_untag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_untag.Image = CType(resources.GetObject("btn_untag.Image"), System.Drawing.Image)
        Me.btn_untag.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_untag.Location = New System.Drawing.Point(821, 35)
        Me.btn_untag.Name = "btn_untag"
        Me.btn_untag.Size = New System.Drawing.Size(24, 24)
        Me.btn_untag.TabIndex = 35
        Me.btn_untag.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_untag.UseVisualStyleBackColor = True
        '
        'btn_tag
        '
        Me.btn_tag.Enabled = False
        Me.btn_tag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_tag.Image = CType(resources.GetObject("btn_tag.Image"), System.Drawing.Image)
        Me.btn_tag.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_tag.Location = New System.Drawing.Point(798, 35)
        Me.btn_tag.Name = "btn_tag"
        Me.btn_tag.Size = New System.Drawing.Size(24, 24)
        Me.btn_tag.TabIndex = 34
        Me.btn_tag.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_tag.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(552, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(240, 13)
        Me.Label2.TabIndex = 36
        Me.Label2.Text = "Only people with a email address will be displayed"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(12, 480)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(189, 16)
        Me.Label3.TabIndex = 37
        Me.Label3.Text = "Additional Text to add to Email"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(14, 596)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(125, 16)
        Me.Label4.TabIndex = 38
        Me.Label4.Text = "Send Email Method"
        '
        'R_Cc
        '
        Me.R_Cc.AutoSize = True
        Me.R_Cc.Checked = True
        Me.R_Cc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.R_Cc.Location = New System.Drawing.Point(158, 595)
        Me.R_Cc.Name = "R_Cc"
        Me.R_Cc.Size = New System.Drawing.Size(44, 20)
        Me.R_Cc.TabIndex = 39
        Me.R_Cc.TabStop = True
        Me.R_Cc.Text = "CC"
        Me.R_Cc.UseVisualStyleBackColor = True
        '
        'R_To
        '
        Me.R_To.AutoSize = True
        Me.R_To.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.R_To.Location = New System.Drawing.Point(208, 595)
        Me.R_To.Name = "R_To"
        Me.R_To.Size = New System.Drawing.Size(43, 20)
        Me.R_To.TabIndex = 40
        Me.R_To.Text = "To"
        Me.R_To.UseVisualStyleBackColor = True
        '
        'R_Bcc
        '
        Me.R_Bcc.AutoSize = True
        Me.R_Bcc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.R_Bcc.Location = New System.Drawing.Point(257, 595)
        Me.R_Bcc.Name = "R_Bcc"
        Me.R_Bcc.Size = New System.Drawing.Size(49, 20)
        Me.R_Bcc.TabIndex = 41
        Me.R_Bcc.Text = "Bcc"
        Me.R_Bcc.UseVisualStyleBackColor = True
        '
        'Tag_Tracking
        '
        Me.Tag_Tracking.HeaderText = "Tag"
        Me.Tag_Tracking.Name = "Tag_Tracking"
        Me.Tag_Tracking.Width = 50
        '
        's_Surname
        '
        DataGridViewCellStyle4.Format = "f"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.s_Surname.DefaultCellStyle = DataGridViewCellStyle4
        Me.s_Surname.HeaderText = "Surname"
        Me.s_Surname.Name = "s_Surname"
        Me.s_Surname.ReadOnly = True
        Me.s_Surname.Width = 200
        '
        's_entry
        '
        Me.s_entry.HeaderText = "Given Name"
        Me.s_entry.Name = "s_entry"
        Me.s_entry.ReadOnly = True
        Me.s_entry.Width = 180
        '
        'S_Exit
        '
        Me.S_Exit.HeaderText = "Email Address"
        Me.S_Exit.Name = "S_Exit"
        Me.S_Exit.ReadOnly = True
        Me.S_Exit.Width = 500
        '
        'Column1
        '
        Me.Column1.HeaderText = "Email Type"
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 250
        '
        'Column2
        '
        Me.Column2.HeaderText = "Person_id"
        Me.Column2.Name = "Column2"
        Me.Column2.Visible = False
        '
        'Email_CC_Control
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(858, 647)
        Me.ControlBox = False
        Me.Controls.Add(Me.R_Bcc)
        Me.Controls.Add(Me.R_To)
        Me.Controls.Add(Me.R_Cc)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btn_untag)
        Me.Controls.Add(Me.btn_tag)
        Me.Controls.Add(Me.Group_Filter)
        Me.Controls.Add(Me.CC_Message)
        Me.Controls.Add(Me.Btn_help)
        Me.Controls.Add(Me.Btn_Close)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Email_CC)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "Email_CC_Control"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "388"
        Me.Text = "CC Email"
        CType(Me.Email_CC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Private WithEvents Email_CC As DataGridView
    Friend WithEvents Label1 As Label
    Friend WithEvents Btn_help As Button
    Friend WithEvents Btn_Close As Button
    Friend WithEvents CC_Message As TextBox
    Friend WithEvents Group_Filter As ComboBox
    Friend WithEvents btn_untag As Button
    Friend WithEvents btn_tag As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents R_Cc As RadioButton
    Friend WithEvents R_To As RadioButton
    Friend WithEvents R_Bcc As RadioButton
    Friend WithEvents Tag_Tracking As DataGridViewCheckBoxColumn
    Friend WithEvents s_Surname As DataGridViewTextBoxColumn
    Friend WithEvents s_entry As DataGridViewTextBoxColumn
    Friend WithEvents S_Exit As DataGridViewTextBoxColumn
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents Column2 As DataGridViewTextBoxColumn
End Class
