<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Editor_Transfer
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Editor_Transfer))
        Me.transfer_existing = New System.Windows.Forms.RadioButton()
        Me.Transfer_New_File = New System.Windows.Forms.RadioButton()
        Me.Available_members = New System.Windows.Forms.ListBox()
        Me.Transfer_text = New System.Windows.Forms.TextBox()
        Me.Transfer_list = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewCheckBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Btn_help = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.btn_Transfer = New System.Windows.Forms.Button()
        Me.Btn_Family_event_new = New System.Windows.Forms.Button()
        Me.Btn_Family_event_delete = New System.Windows.Forms.Button()
        Me.Btn_Family_event_down = New System.Windows.Forms.Button()
        Me.Btn_Family_event_up = New System.Windows.Forms.Button()
        Me.btn_open = New System.Windows.Forms.Button()
        Me.Group_Filter = New System.Windows.Forms.ComboBox()
        Me.visitation_label = New System.Windows.Forms.Label()
        CType(Me.Transfer_list, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'transfer_existing
        '
        Me.transfer_existing.AutoSize = True
        Me.transfer_existing.Checked = True
        Me.transfer_existing.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.transfer_existing.Location = New System.Drawing.Point(339, 16)
        Me.transfer_existing.Name = "transfer_existing"
        Me.transfer_existing.Size = New System.Drawing.Size(182, 20)
        Me.transfer_existing.TabIndex = 1
        Me.transfer_existing.TabStop = True
        Me.transfer_existing.Text = "Transfer to an Existing File"
        Me.transfer_existing.UseVisualStyleBackColor = True
        '
        'Transfer_New_File
        '
        Me.Transfer_New_File.AutoSize = True
        Me.Transfer_New_File.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Transfer_New_File.Location = New System.Drawing.Point(533, 16)
        Me.Transfer_New_File.Name = "Transfer_New_File"
        Me.Transfer_New_File.Size = New System.Drawing.Size(156, 20)
        Me.Transfer_New_File.TabIndex = 2
        Me.Transfer_New_File.Text = "Transfer to a New File"
        Me.Transfer_New_File.UseVisualStyleBackColor = True
        '
        'Available_members
        '
        Me.Available_members.ColumnWidth = 160
        Me.Available_members.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Available_members.FormattingEnabled = True
        Me.Available_members.ItemHeight = 16
        Me.Available_members.Location = New System.Drawing.Point(12, 52)
        Me.Available_members.MultiColumn = True
        Me.Available_members.Name = "Available_members"
        Me.Available_members.Size = New System.Drawing.Size(843, 276)
        Me.Available_members.TabIndex = 3
        '
        'Transfer_text
        '
        Me.Transfer_text.Location = New System.Drawing.Point(719, 17)
        Me.Transfer_text.MaxLength = 10
        Me.Transfer_text.Name = "Transfer_text"
        Me.Transfer_text.Size = New System.Drawing.Size(119, 20)
        Me.Transfer_text.TabIndex = 38
        Me.Transfer_text.Text = "family_date_Filter"
        Me.Transfer_text.Visible = False
        '
        'Transfer_list
        '
        Me.Transfer_list.AllowUserToAddRows = False
        Me.Transfer_list.AllowUserToDeleteRows = False
        Me.Transfer_list.AllowUserToResizeColumns = False
        Me.Transfer_list.AllowUserToResizeRows = False
        Me.Transfer_list.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Transfer_list.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.Transfer_list.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Transfer_list.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn4, Me.DataGridViewCheckBoxColumn2, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.ID})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Transfer_list.DefaultCellStyle = DataGridViewCellStyle2
        Me.Transfer_list.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Transfer_list.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.Transfer_list.Location = New System.Drawing.Point(128, 350)
        Me.Transfer_list.MultiSelect = False
        Me.Transfer_list.Name = "Transfer_list"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Transfer_list.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.Transfer_list.RowHeadersVisible = False
        Me.Transfer_list.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Transfer_list.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Transfer_list.Size = New System.Drawing.Size(854, 239)
        Me.Transfer_list.TabIndex = 9
        '
        'DataGridViewTextBoxColumn4
        '
        DataGridViewCellStyle4.Format = "f"
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridViewTextBoxColumn4.HeaderText = "Date"
        Me.DataGridViewTextBoxColumn4.MaxInputLength = 10
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'DataGridViewCheckBoxColumn2
        '
        Me.DataGridViewCheckBoxColumn2.HeaderText = "Person Transferred"
        Me.DataGridViewCheckBoxColumn2.MaxInputLength = 30
        Me.DataGridViewCheckBoxColumn2.Name = "DataGridViewCheckBoxColumn2"
        Me.DataGridViewCheckBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewCheckBoxColumn2.Width = 200
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "backup_date"
        Me.DataGridViewTextBoxColumn5.HeaderText = "Family Transferred From/To"
        Me.DataGridViewTextBoxColumn5.MaxInputLength = 30
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Width = 250
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "Comments"
        Me.DataGridViewTextBoxColumn6.MaxInputLength = 60
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.Width = 280
        '
        'ID
        '
        Me.ID.HeaderText = "Column1"
        Me.ID.Name = "ID"
        Me.ID.Visible = False
        '
        'Btn_help
        '
        Me.Btn_help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_help.Image = CType(resources.GetObject("Btn_help.Image"), System.Drawing.Image)
        Me.Btn_help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_help.Location = New System.Drawing.Point(872, 101)
        Me.Btn_help.Name = "Btn_help"
        Me.Btn_help.Size = New System.Drawing.Size(110, 43)
        Me.Btn_help.TabIndex = 13
        Me.Btn_help.Text = "&Help"
        Me.Btn_help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_help.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.Location = New System.Drawing.Point(872, 150)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(110, 43)
        Me.Button2.TabIndex = 12
        Me.Button2.Text = "C&ancel"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(872, 199)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 11
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'btn_Transfer
        '
        Me.btn_Transfer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Transfer.Image = CType(resources.GetObject("btn_Transfer.Image"), System.Drawing.Image)
        Me.btn_Transfer.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Transfer.Location = New System.Drawing.Point(872, 52)
        Me.btn_Transfer.Name = "btn_Transfer"
        Me.btn_Transfer.Size = New System.Drawing.Size(110, 43)
        Me.btn_Transfer.TabIndex = 10
        Me.btn_Transfer.Text = "Move"
        Me.btn_Transfer.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Transfer.UseVisualStyleBackColor = True
        '
        'Btn_Family_event_new
        '
        Me.Btn_Family_event_new.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Family_event_new.Image = CType(resources.GetObject("Btn_Family_event_new.Image"), System.Drawing.Image)
        Me.Btn_Family_event_new.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Family_event_new.Location = New System.Drawing.Point(12, 350)
        Me.Btn_Family_event_new.Name = "Btn_Family_event_new"
        Me.Btn_Family_event_new.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Family_event_new.TabIndex = 4
        Me.Btn_Family_event_new.Text = "New"
        Me.Btn_Family_event_new.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Family_event_new.UseVisualStyleBackColor = True
        '
        'Btn_Family_event_delete
        '
        Me.Btn_Family_event_delete.Enabled = False
        Me.Btn_Family_event_delete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Family_event_delete.Image = CType(resources.GetObject("Btn_Family_event_delete.Image"), System.Drawing.Image)
        Me.Btn_Family_event_delete.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Family_event_delete.Location = New System.Drawing.Point(12, 497)
        Me.Btn_Family_event_delete.Name = "Btn_Family_event_delete"
        Me.Btn_Family_event_delete.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Family_event_delete.TabIndex = 7
        Me.Btn_Family_event_delete.Text = "Delete"
        Me.Btn_Family_event_delete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Family_event_delete.UseVisualStyleBackColor = True
        '
        'Btn_Family_event_down
        '
        Me.Btn_Family_event_down.Enabled = False
        Me.Btn_Family_event_down.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Family_event_down.Image = CType(resources.GetObject("Btn_Family_event_down.Image"), System.Drawing.Image)
        Me.Btn_Family_event_down.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Family_event_down.Location = New System.Drawing.Point(12, 448)
        Me.Btn_Family_event_down.Name = "Btn_Family_event_down"
        Me.Btn_Family_event_down.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Family_event_down.TabIndex = 6
        Me.Btn_Family_event_down.Text = "Down"
        Me.Btn_Family_event_down.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Family_event_down.UseVisualStyleBackColor = True
        '
        'Btn_Family_event_up
        '
        Me.Btn_Family_event_up.Enabled = False
        Me.Btn_Family_event_up.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Family_event_up.Image = CType(resources.GetObject("Btn_Family_event_up.Image"), System.Drawing.Image)
        Me.Btn_Family_event_up.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Family_event_up.Location = New System.Drawing.Point(12, 399)
        Me.Btn_Family_event_up.Name = "Btn_Family_event_up"
        Me.Btn_Family_event_up.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Family_event_up.TabIndex = 5
        Me.Btn_Family_event_up.Text = "Up"
        Me.Btn_Family_event_up.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Family_event_up.UseVisualStyleBackColor = True
        '
        'btn_open
        '
        Me.btn_open.Enabled = False
        Me.btn_open.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_open.Image = CType(resources.GetObject("btn_open.Image"), System.Drawing.Image)
        Me.btn_open.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_open.Location = New System.Drawing.Point(12, 546)
        Me.btn_open.Name = "btn_open"
        Me.btn_open.Size = New System.Drawing.Size(110, 43)
        Me.btn_open.TabIndex = 8
        Me.btn_open.Text = "Open"
        Me.btn_open.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_open.UseVisualStyleBackColor = True
        '
        'Group_Filter
        '
        Me.Group_Filter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Group_Filter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Group_Filter.FormattingEnabled = True
        Me.Group_Filter.Location = New System.Drawing.Point(12, 12)
        Me.Group_Filter.Name = "Group_Filter"
        Me.Group_Filter.Size = New System.Drawing.Size(275, 24)
        Me.Group_Filter.TabIndex = 0
        '
        'visitation_label
        '
        Me.visitation_label.AutoSize = True
        Me.visitation_label.Location = New System.Drawing.Point(125, 334)
        Me.visitation_label.Name = "visitation_label"
        Me.visitation_label.Size = New System.Drawing.Size(182, 13)
        Me.visitation_label.TabIndex = 63
        Me.visitation_label.Text = "Click on a cell to add/edit information"
        '
        'Editor_Transfer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(994, 601)
        Me.Controls.Add(Me.visitation_label)
        Me.Controls.Add(Me.Group_Filter)
        Me.Controls.Add(Me.btn_open)
        Me.Controls.Add(Me.Btn_Family_event_new)
        Me.Controls.Add(Me.Btn_Family_event_delete)
        Me.Controls.Add(Me.Btn_Family_event_down)
        Me.Controls.Add(Me.Btn_Family_event_up)
        Me.Controls.Add(Me.btn_Transfer)
        Me.Controls.Add(Me.Btn_help)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Btn_Close)
        Me.Controls.Add(Me.Transfer_text)
        Me.Controls.Add(Me.Transfer_list)
        Me.Controls.Add(Me.Available_members)
        Me.Controls.Add(Me.Transfer_New_File)
        Me.Controls.Add(Me.transfer_existing)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Editor_Transfer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "45"
        Me.Text = "Move"
        CType(Me.Transfer_list, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents transfer_existing As System.Windows.Forms.RadioButton
    Friend WithEvents Transfer_New_File As System.Windows.Forms.RadioButton
    Friend WithEvents Available_members As System.Windows.Forms.ListBox
    Friend WithEvents Transfer_text As TextBox
    Private WithEvents Transfer_list As DataGridView
    Friend WithEvents Btn_help As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents Btn_Close As Button
    Friend WithEvents btn_Transfer As Button
    Friend WithEvents Btn_Family_event_new As Button
    Friend WithEvents Btn_Family_event_delete As Button
    Friend WithEvents Btn_Family_event_down As Button
    Friend WithEvents Btn_Family_event_up As Button
    Friend WithEvents btn_open As Button
    Friend WithEvents Group_Filter As ComboBox
    Friend WithEvents DataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As DataGridViewTextBoxColumn
    Friend WithEvents ID As DataGridViewTextBoxColumn
    Friend WithEvents visitation_label As Label
End Class
