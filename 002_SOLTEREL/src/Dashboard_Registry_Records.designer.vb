<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dashboard_Registry_Records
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Dashboard_Registry_Records))
        Dim DataGridViewCellStyle119 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle120 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle121 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.btn_button = New System.Windows.Forms.Button()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Funeral_Find = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Marriage_Find = New System.Windows.Forms.DataGridView()
        Me.history_surname_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Commitment_find = New System.Windows.Forms.DataGridView()
        Me.Record_type = New System.Windows.Forms.Label()
        Me.Commitment_Type = New System.Windows.Forms.ComboBox()
        Me.Directors = New System.Windows.Forms.ComboBox()
        Me.btn_Registry = New System.Windows.Forms.Button()
        CType(Me.Funeral_Find, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Marriage_Find, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Commitment_find, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btn_button
        '
        Me.btn_button.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_button.Image = CType(resources.GetObject("btn_button.Image"), System.Drawing.Image)
        Me.btn_button.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_button.Location = New System.Drawing.Point(786, 485)
        Me.btn_button.Name = "btn_button"
        Me.btn_button.Size = New System.Drawing.Size(110, 43)
        Me.btn_button.TabIndex = 3
        Me.btn_button.Text = "&Close"
        Me.btn_button.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_button.UseVisualStyleBackColor = True
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.HeaderText = "Funeral_id"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.Visible = False
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "Funeral Directors"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Width = 300
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.HeaderText = "Given"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.Width = 230
        '
        'DataGridViewTextBoxColumn8
        '
        DataGridViewCellStyle119.Format = "f"
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle119
        Me.DataGridViewTextBoxColumn8.HeaderText = "Surname"
        Me.DataGridViewTextBoxColumn8.MaxInputLength = 40
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn8.Width = 230
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "backup_date"
        Me.DataGridViewTextBoxColumn6.HeaderText = "Date"
        Me.DataGridViewTextBoxColumn6.MaxInputLength = 10
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'Funeral_Find
        '
        Me.Funeral_Find.AllowUserToAddRows = False
        Me.Funeral_Find.AllowUserToDeleteRows = False
        Me.Funeral_Find.AllowUserToResizeColumns = False
        Me.Funeral_Find.AllowUserToResizeRows = False
        Me.Funeral_Find.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Funeral_Find.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Funeral_Find.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn10})
        Me.Funeral_Find.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Funeral_Find.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.Funeral_Find.Location = New System.Drawing.Point(12, 32)
        Me.Funeral_Find.MultiSelect = False
        Me.Funeral_Find.Name = "Funeral_Find"
        Me.Funeral_Find.RowHeadersVisible = False
        Me.Funeral_Find.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Funeral_Find.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Funeral_Find.Size = New System.Drawing.Size(884, 447)
        Me.Funeral_Find.TabIndex = 0
        Me.Funeral_Find.Visible = False
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Marriage_id"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Visible = False
        '
        'Column3
        '
        Me.Column3.HeaderText = "Bride Given"
        Me.Column3.Name = "Column3"
        Me.Column3.Width = 190
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Bride Surname"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 190
        '
        'DataGridViewTextBoxColumn3
        '
        DataGridViewCellStyle120.Format = "f"
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle120
        Me.DataGridViewTextBoxColumn3.HeaderText = "Groom Given"
        Me.DataGridViewTextBoxColumn3.MaxInputLength = 40
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn3.Width = 190
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Groom Surname"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 190
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "backup_date"
        Me.DataGridViewTextBoxColumn1.HeaderText = "Date"
        Me.DataGridViewTextBoxColumn1.MaxInputLength = 10
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'Marriage_Find
        '
        Me.Marriage_Find.AllowUserToAddRows = False
        Me.Marriage_Find.AllowUserToDeleteRows = False
        Me.Marriage_Find.AllowUserToResizeColumns = False
        Me.Marriage_Find.AllowUserToResizeRows = False
        Me.Marriage_Find.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Marriage_Find.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Marriage_Find.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.Column3, Me.DataGridViewTextBoxColumn5})
        Me.Marriage_Find.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Marriage_Find.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.Marriage_Find.Location = New System.Drawing.Point(12, 32)
        Me.Marriage_Find.MultiSelect = False
        Me.Marriage_Find.Name = "Marriage_Find"
        Me.Marriage_Find.RowHeadersVisible = False
        Me.Marriage_Find.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Marriage_Find.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Marriage_Find.Size = New System.Drawing.Size(884, 447)
        Me.Marriage_Find.TabIndex = 1
        Me.Marriage_Find.Visible = False
        '
        'history_surname_id
        '
        Me.history_surname_id.HeaderText = "Commitment_id"
        Me.history_surname_id.Name = "history_surname_id"
        Me.history_surname_id.Visible = False
        '
        'Column1
        '
        Me.Column1.HeaderText = "Given"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 265
        '
        'DataGridViewTextBoxColumn12
        '
        DataGridViewCellStyle121.Format = "f"
        Me.DataGridViewTextBoxColumn12.DefaultCellStyle = DataGridViewCellStyle121
        Me.DataGridViewTextBoxColumn12.HeaderText = "Surname"
        Me.DataGridViewTextBoxColumn12.MaxInputLength = 40
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        Me.DataGridViewTextBoxColumn12.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn12.Width = 265
        '
        'Column5
        '
        Me.Column5.HeaderText = "Commitment Type"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Width = 230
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
        'Commitment_find
        '
        Me.Commitment_find.AllowUserToAddRows = False
        Me.Commitment_find.AllowUserToDeleteRows = False
        Me.Commitment_find.AllowUserToResizeColumns = False
        Me.Commitment_find.AllowUserToResizeRows = False
        Me.Commitment_find.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Commitment_find.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Commitment_find.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn11, Me.Column5, Me.DataGridViewTextBoxColumn12, Me.Column1, Me.history_surname_id})
        Me.Commitment_find.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Commitment_find.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.Commitment_find.Location = New System.Drawing.Point(12, 32)
        Me.Commitment_find.MultiSelect = False
        Me.Commitment_find.Name = "Commitment_find"
        Me.Commitment_find.RowHeadersVisible = False
        Me.Commitment_find.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Commitment_find.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Commitment_find.Size = New System.Drawing.Size(884, 447)
        Me.Commitment_find.TabIndex = 2
        Me.Commitment_find.Visible = False
        '
        'Record_type
        '
        Me.Record_type.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Record_type.ForeColor = System.Drawing.Color.Navy
        Me.Record_type.Location = New System.Drawing.Point(12, 9)
        Me.Record_type.Name = "Record_type"
        Me.Record_type.Size = New System.Drawing.Size(647, 20)
        Me.Record_type.TabIndex = 548
        Me.Record_type.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Commitment_Type
        '
        Me.Commitment_Type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Commitment_Type.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Commitment_Type.FormattingEnabled = True
        Me.Commitment_Type.Location = New System.Drawing.Point(52, 550)
        Me.Commitment_Type.Name = "Commitment_Type"
        Me.Commitment_Type.Size = New System.Drawing.Size(260, 24)
        Me.Commitment_Type.TabIndex = 549
        Me.Commitment_Type.Visible = False
        '
        'Directors
        '
        Me.Directors.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Directors.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Directors.FormattingEnabled = True
        Me.Directors.Location = New System.Drawing.Point(389, 550)
        Me.Directors.Name = "Directors"
        Me.Directors.Size = New System.Drawing.Size(260, 24)
        Me.Directors.TabIndex = 550
        Me.Directors.Visible = False
        '
        'btn_Registry
        '
        Me.btn_Registry.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Registry.Image = CType(resources.GetObject("btn_Registry.Image"), System.Drawing.Image)
        Me.btn_Registry.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Registry.Location = New System.Drawing.Point(657, 485)
        Me.btn_Registry.Name = "btn_Registry"
        Me.btn_Registry.Size = New System.Drawing.Size(123, 43)
        Me.btn_Registry.TabIndex = 551
        Me.btn_Registry.Text = "Open " & Global.Microsoft.VisualBasic.ChrW(13) & "&Registry File"
        Me.btn_Registry.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Registry.UseVisualStyleBackColor = True
        '
        'Dashboard_Registry_Records
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(908, 536)
        Me.Controls.Add(Me.btn_Registry)
        Me.Controls.Add(Me.Directors)
        Me.Controls.Add(Me.Commitment_Type)
        Me.Controls.Add(Me.Record_type)
        Me.Controls.Add(Me.Commitment_find)
        Me.Controls.Add(Me.Marriage_Find)
        Me.Controls.Add(Me.Funeral_Find)
        Me.Controls.Add(Me.btn_button)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Dashboard_Registry_Records"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Registry Records"
        CType(Me.Funeral_Find, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Marriage_Find, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Commitment_find, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btn_button As Button
    Friend WithEvents DataGridViewTextBoxColumn10 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As DataGridViewTextBoxColumn
    Public WithEvents Funeral_Find As DataGridView
    Friend WithEvents DataGridViewTextBoxColumn5 As DataGridViewTextBoxColumn
    Friend WithEvents Column3 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Public WithEvents Marriage_Find As DataGridView
    Friend WithEvents history_surname_id As DataGridViewTextBoxColumn
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As DataGridViewTextBoxColumn
    Friend WithEvents Column5 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As DataGridViewTextBoxColumn
    Public WithEvents Commitment_find As DataGridView
    Friend WithEvents Record_type As Label
    Friend WithEvents Commitment_Type As ComboBox
    Friend WithEvents Directors As ComboBox
    Friend WithEvents btn_Registry As Button
End Class
