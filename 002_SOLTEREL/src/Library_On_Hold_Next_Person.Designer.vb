<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Library_On_Hold_Next_Person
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
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Library_On_Hold_Next_Person))
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Reserved = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.on_hold = New System.Windows.Forms.CheckBox()
        Me.Asset_label = New System.Windows.Forms.Label()
        Me.btn_Help = New System.Windows.Forms.Button()
        Me.btn_address_phone = New System.Windows.Forms.Button()
        Me.btn_address_email = New System.Windows.Forms.Button()
        Me.btn_address_sms = New System.Windows.Forms.Button()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        CType(Me.Reserved, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(3, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(706, 20)
        Me.Label5.TabIndex = 186
        Me.Label5.Text = "Now the Asset has been returned the following people are awaiting notification whe" &
    "n it is available..."
        '
        'Reserved
        '
        Me.Reserved.AllowUserToAddRows = False
        Me.Reserved.AllowUserToDeleteRows = False
        Me.Reserved.AllowUserToResizeColumns = False
        Me.Reserved.AllowUserToResizeRows = False
        Me.Reserved.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Reserved.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.Reserved.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Reserved.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.Column6, Me.Column7})
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Reserved.DefaultCellStyle = DataGridViewCellStyle9
        Me.Reserved.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Reserved.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.Reserved.Location = New System.Drawing.Point(6, 57)
        Me.Reserved.MultiSelect = False
        Me.Reserved.Name = "Reserved"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Reserved.RowHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.Reserved.RowHeadersVisible = False
        Me.Reserved.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Reserved.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Reserved.Size = New System.Drawing.Size(944, 182)
        Me.Reserved.TabIndex = 0
        '
        'DataGridViewTextBoxColumn3
        '
        DataGridViewCellStyle11.Format = "f"
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle11
        Me.DataGridViewTextBoxColumn3.HeaderText = "Reserved"
        Me.DataGridViewTextBoxColumn3.MaxInputLength = 40
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn3.Width = 200
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Email Sent"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "SMS Sent"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "Phoned"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "Name"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Width = 420
        '
        'Column6
        '
        Me.Column6.HeaderText = "Surname_id"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.Visible = False
        '
        'Column7
        '
        Me.Column7.HeaderText = "Person_id"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        Me.Column7.Visible = False
        '
        'on_hold
        '
        Me.on_hold.AutoSize = True
        Me.on_hold.Checked = True
        Me.on_hold.CheckState = System.Windows.Forms.CheckState.Checked
        Me.on_hold.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.on_hold.Location = New System.Drawing.Point(668, 37)
        Me.on_hold.Name = "on_hold"
        Me.on_hold.Size = New System.Drawing.Size(282, 20)
        Me.on_hold.TabIndex = 6
        Me.on_hold.Text = "Place Asset 'On Hold' after contacting them"
        Me.on_hold.UseVisualStyleBackColor = True
        '
        'Asset_label
        '
        Me.Asset_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Asset_label.ForeColor = System.Drawing.Color.Navy
        Me.Asset_label.Location = New System.Drawing.Point(4, 38)
        Me.Asset_label.Name = "Asset_label"
        Me.Asset_label.Size = New System.Drawing.Size(654, 16)
        Me.Asset_label.TabIndex = 202
        Me.Asset_label.Text = "Asset"
        '
        'btn_Help
        '
        Me.btn_Help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Help.Image = CType(resources.GetObject("btn_Help.Image"), System.Drawing.Image)
        Me.btn_Help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Help.Location = New System.Drawing.Point(724, 266)
        Me.btn_Help.Name = "btn_Help"
        Me.btn_Help.Size = New System.Drawing.Size(110, 43)
        Me.btn_Help.TabIndex = 5
        Me.btn_Help.Text = "&Help"
        Me.btn_Help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Help.UseVisualStyleBackColor = True
        '
        'btn_address_phone
        '
        Me.btn_address_phone.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_address_phone.Image = CType(resources.GetObject("btn_address_phone.Image"), System.Drawing.Image)
        Me.btn_address_phone.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_address_phone.Location = New System.Drawing.Point(238, 266)
        Me.btn_address_phone.Name = "btn_address_phone"
        Me.btn_address_phone.Size = New System.Drawing.Size(110, 43)
        Me.btn_address_phone.TabIndex = 3
        Me.btn_address_phone.Text = "Phone"
        Me.btn_address_phone.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_address_phone.UseVisualStyleBackColor = True
        '
        'btn_address_email
        '
        Me.btn_address_email.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_address_email.Image = CType(resources.GetObject("btn_address_email.Image"), System.Drawing.Image)
        Me.btn_address_email.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_address_email.Location = New System.Drawing.Point(122, 266)
        Me.btn_address_email.Name = "btn_address_email"
        Me.btn_address_email.Size = New System.Drawing.Size(110, 43)
        Me.btn_address_email.TabIndex = 2
        Me.btn_address_email.Text = "Email"
        Me.btn_address_email.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_address_email.UseVisualStyleBackColor = True
        '
        'btn_address_sms
        '
        Me.btn_address_sms.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_address_sms.Image = CType(resources.GetObject("btn_address_sms.Image"), System.Drawing.Image)
        Me.btn_address_sms.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_address_sms.Location = New System.Drawing.Point(6, 266)
        Me.btn_address_sms.Name = "btn_address_sms"
        Me.btn_address_sms.Size = New System.Drawing.Size(110, 43)
        Me.btn_address_sms.TabIndex = 1
        Me.btn_address_sms.Text = "SMS"
        Me.btn_address_sms.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_address_sms.UseVisualStyleBackColor = True
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(840, 266)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 4
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(4, 247)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(99, 16)
        Me.Label6.TabIndex = 203
        Me.Label6.Text = "Make Contact..."
        '
        'Library_On_Hold_Next_Person
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(962, 317)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Asset_label)
        Me.Controls.Add(Me.on_hold)
        Me.Controls.Add(Me.btn_Help)
        Me.Controls.Add(Me.btn_address_phone)
        Me.Controls.Add(Me.btn_address_email)
        Me.Controls.Add(Me.btn_address_sms)
        Me.Controls.Add(Me.Btn_Close)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Reserved)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Library_On_Hold_Next_Person"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "138"
        Me.Text = "Request to Loan Asset"
        CType(Me.Reserved, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label5 As Label
    Private WithEvents Reserved As DataGridView
    Friend WithEvents DataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As DataGridViewTextBoxColumn
    Friend WithEvents Column6 As DataGridViewTextBoxColumn
    Friend WithEvents Column7 As DataGridViewTextBoxColumn
    Friend WithEvents btn_Help As Button
    Friend WithEvents btn_address_phone As Button
    Friend WithEvents btn_address_email As Button
    Friend WithEvents btn_address_sms As Button
    Friend WithEvents Btn_Close As Button
    Friend WithEvents on_hold As CheckBox
    Friend WithEvents Asset_label As Label
    Friend WithEvents Label6 As Label
End Class
