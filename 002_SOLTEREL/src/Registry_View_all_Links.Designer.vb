<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Registry_View_all_Links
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Registry_View_all_Links))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.Btn_help = New System.Windows.Forms.Button()
        Me.btn_family = New System.Windows.Forms.Button()
        Me.Link_People = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.history_surname_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Registy_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Sur_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Rd_all = New System.Windows.Forms.RadioButton()
        Me.Rd_Specific = New System.Windows.Forms.RadioButton()
        Me.Family_File = New System.Windows.Forms.Label()
        Me.All_Commitment = New System.Windows.Forms.RadioButton()
        Me.All_Marriage = New System.Windows.Forms.RadioButton()
        Me.All_Funeral = New System.Windows.Forms.RadioButton()
        Me.btn_Registry = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Open_Family = New System.Windows.Forms.RadioButton()
        Me.open_reg = New System.Windows.Forms.RadioButton()
        CType(Me.Link_People, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(841, 590)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(123, 43)
        Me.Btn_Close.TabIndex = 1
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'Btn_help
        '
        Me.Btn_help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_help.Image = CType(resources.GetObject("Btn_help.Image"), System.Drawing.Image)
        Me.Btn_help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_help.Location = New System.Drawing.Point(454, 590)
        Me.Btn_help.Name = "Btn_help"
        Me.Btn_help.Size = New System.Drawing.Size(123, 43)
        Me.Btn_help.TabIndex = 4
        Me.Btn_help.Text = "&Help"
        Me.Btn_help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_help.UseVisualStyleBackColor = True
        '
        'btn_family
        '
        Me.btn_family.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_family.Image = CType(resources.GetObject("btn_family.Image"), System.Drawing.Image)
        Me.btn_family.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_family.Location = New System.Drawing.Point(712, 590)
        Me.btn_family.Name = "btn_family"
        Me.btn_family.Size = New System.Drawing.Size(123, 43)
        Me.btn_family.TabIndex = 2
        Me.btn_family.Text = "Open " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "&Family File"
        Me.btn_family.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_family.UseVisualStyleBackColor = True
        '
        'Link_People
        '
        Me.Link_People.AllowUserToAddRows = False
        Me.Link_People.AllowUserToDeleteRows = False
        Me.Link_People.AllowUserToResizeColumns = False
        Me.Link_People.AllowUserToResizeRows = False
        Me.Link_People.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Link_People.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Link_People.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn11, Me.Column5, Me.DataGridViewTextBoxColumn12, Me.Column1, Me.history_surname_id, Me.Registy_id, Me.Sur_id})
        Me.Link_People.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Link_People.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.Link_People.Location = New System.Drawing.Point(12, 153)
        Me.Link_People.MultiSelect = False
        Me.Link_People.Name = "Link_People"
        Me.Link_People.RowHeadersVisible = False
        Me.Link_People.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Link_People.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Link_People.Size = New System.Drawing.Size(951, 431)
        Me.Link_People.TabIndex = 0
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "backup_date"
        Me.DataGridViewTextBoxColumn11.HeaderText = "Date"
        Me.DataGridViewTextBoxColumn11.MaxInputLength = 10
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'Column5
        '
        Me.Column5.HeaderText = "Registry Type"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Width = 200
        '
        'DataGridViewTextBoxColumn12
        '
        DataGridViewCellStyle1.Format = "f"
        Me.DataGridViewTextBoxColumn12.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewTextBoxColumn12.HeaderText = "Name on Registry Record"
        Me.DataGridViewTextBoxColumn12.MaxInputLength = 40
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        Me.DataGridViewTextBoxColumn12.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn12.Width = 315
        '
        'Column1
        '
        Me.Column1.HeaderText = "Family File Linked to"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 315
        '
        'history_surname_id
        '
        Me.history_surname_id.HeaderText = "Registry_Type"
        Me.history_surname_id.Name = "history_surname_id"
        Me.history_surname_id.Visible = False
        '
        'Registy_id
        '
        Me.Registy_id.HeaderText = "Regisrty_id"
        Me.Registy_id.Name = "Registy_id"
        Me.Registy_id.Visible = False
        '
        'Sur_id
        '
        Me.Sur_id.HeaderText = "Sur_id"
        Me.Sur_id.Name = "Sur_id"
        Me.Sur_id.Visible = False
        '
        'Rd_all
        '
        Me.Rd_all.AutoSize = True
        Me.Rd_all.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Rd_all.Location = New System.Drawing.Point(22, 36)
        Me.Rd_all.Name = "Rd_all"
        Me.Rd_all.Size = New System.Drawing.Size(208, 20)
        Me.Rd_all.TabIndex = 6
        Me.Rd_all.Text = "View All Registry Link Records"
        Me.Rd_all.UseVisualStyleBackColor = True
        '
        'Rd_Specific
        '
        Me.Rd_Specific.AutoSize = True
        Me.Rd_Specific.Checked = True
        Me.Rd_Specific.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Rd_Specific.Location = New System.Drawing.Point(22, 10)
        Me.Rd_Specific.Name = "Rd_Specific"
        Me.Rd_Specific.Size = New System.Drawing.Size(281, 20)
        Me.Rd_Specific.TabIndex = 5
        Me.Rd_Specific.TabStop = True
        Me.Rd_Specific.Text = "View All Links attached to a Specific Family"
        Me.Rd_Specific.UseVisualStyleBackColor = True
        '
        'Family_File
        '
        Me.Family_File.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Family_File.ForeColor = System.Drawing.Color.Navy
        Me.Family_File.Location = New System.Drawing.Point(309, 12)
        Me.Family_File.Name = "Family_File"
        Me.Family_File.Size = New System.Drawing.Size(306, 16)
        Me.Family_File.TabIndex = 493
        '
        'All_Commitment
        '
        Me.All_Commitment.AutoSize = True
        Me.All_Commitment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.All_Commitment.Location = New System.Drawing.Point(22, 62)
        Me.All_Commitment.Name = "All_Commitment"
        Me.All_Commitment.Size = New System.Drawing.Size(184, 20)
        Me.All_Commitment.TabIndex = 7
        Me.All_Commitment.Text = "View All Commitment Links"
        Me.All_Commitment.UseVisualStyleBackColor = True
        '
        'All_Marriage
        '
        Me.All_Marriage.AutoSize = True
        Me.All_Marriage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.All_Marriage.Location = New System.Drawing.Point(22, 88)
        Me.All_Marriage.Name = "All_Marriage"
        Me.All_Marriage.Size = New System.Drawing.Size(172, 20)
        Me.All_Marriage.TabIndex = 8
        Me.All_Marriage.Text = "View All Weddings Links"
        Me.All_Marriage.UseVisualStyleBackColor = True
        '
        'All_Funeral
        '
        Me.All_Funeral.AutoSize = True
        Me.All_Funeral.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.All_Funeral.Location = New System.Drawing.Point(22, 114)
        Me.All_Funeral.Name = "All_Funeral"
        Me.All_Funeral.Size = New System.Drawing.Size(162, 20)
        Me.All_Funeral.TabIndex = 9
        Me.All_Funeral.Text = "View All Funerals Links"
        Me.All_Funeral.UseVisualStyleBackColor = True
        '
        'btn_Registry
        '
        Me.btn_Registry.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Registry.Image = CType(resources.GetObject("btn_Registry.Image"), System.Drawing.Image)
        Me.btn_Registry.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Registry.Location = New System.Drawing.Point(583, 590)
        Me.btn_Registry.Name = "btn_Registry"
        Me.btn_Registry.Size = New System.Drawing.Size(123, 43)
        Me.btn_Registry.TabIndex = 3
        Me.btn_Registry.Text = "Open " & Global.Microsoft.VisualBasic.ChrW(13) & "&Registry File"
        Me.btn_Registry.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Registry.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label58)
        Me.Panel1.Controls.Add(Me.Open_Family)
        Me.Panel1.Controls.Add(Me.open_reg)
        Me.Panel1.Location = New System.Drawing.Point(712, 36)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(241, 105)
        Me.Panel1.TabIndex = 498
        '
        'Label58
        '
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(12, 27)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(160, 16)
        Me.Label58.TabIndex = 498
        Me.Label58.Text = "Double Click on Record"
        '
        'Open_Family
        '
        Me.Open_Family.AutoSize = True
        Me.Open_Family.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Open_Family.Location = New System.Drawing.Point(68, 78)
        Me.Open_Family.Name = "Open_Family"
        Me.Open_Family.Size = New System.Drawing.Size(127, 20)
        Me.Open_Family.TabIndex = 11
        Me.Open_Family.Text = "Open Family File"
        Me.Open_Family.UseVisualStyleBackColor = True
        '
        'open_reg
        '
        Me.open_reg.AutoSize = True
        Me.open_reg.Checked = True
        Me.open_reg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.open_reg.Location = New System.Drawing.Point(68, 52)
        Me.open_reg.Name = "open_reg"
        Me.open_reg.Size = New System.Drawing.Size(137, 20)
        Me.open_reg.TabIndex = 10
        Me.open_reg.TabStop = True
        Me.open_reg.Text = "Open Registry File"
        Me.open_reg.UseVisualStyleBackColor = True
        '
        'Registry_View_all_Links
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(976, 641)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btn_Registry)
        Me.Controls.Add(Me.All_Funeral)
        Me.Controls.Add(Me.All_Marriage)
        Me.Controls.Add(Me.All_Commitment)
        Me.Controls.Add(Me.Family_File)
        Me.Controls.Add(Me.Rd_all)
        Me.Controls.Add(Me.Rd_Specific)
        Me.Controls.Add(Me.Link_People)
        Me.Controls.Add(Me.btn_family)
        Me.Controls.Add(Me.Btn_Close)
        Me.Controls.Add(Me.Btn_help)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Registry_View_all_Links"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "255"
        Me.Text = "Links attached to Family File"
        CType(Me.Link_People, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Btn_Close As Button
    Friend WithEvents Btn_help As Button
    Friend WithEvents btn_family As Button
    Public WithEvents Link_People As DataGridView
    Friend WithEvents Rd_all As RadioButton
    Friend WithEvents Rd_Specific As RadioButton
    Friend WithEvents Family_File As Label
    Friend WithEvents All_Commitment As RadioButton
    Friend WithEvents All_Marriage As RadioButton
    Friend WithEvents All_Funeral As RadioButton
    Friend WithEvents btn_Registry As Button
    Friend WithEvents DataGridViewTextBoxColumn11 As DataGridViewTextBoxColumn
    Friend WithEvents Column5 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As DataGridViewTextBoxColumn
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents history_surname_id As DataGridViewTextBoxColumn
    Friend WithEvents Registy_id As DataGridViewTextBoxColumn
    Friend WithEvents Sur_id As DataGridViewTextBoxColumn
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Open_Family As RadioButton
    Friend WithEvents open_reg As RadioButton
    Friend WithEvents Label58 As Label
End Class
