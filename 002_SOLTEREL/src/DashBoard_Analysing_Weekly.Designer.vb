<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DashBoard_Analysing_Weekly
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DashBoard_Analysing_Weekly))
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Analysis_Type = New System.Windows.Forms.ComboBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Year_S = New System.Windows.Forms.ComboBox()
        Me.Weekly_Analysis = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn37 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn38 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Weekly_records = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn27 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn26 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btn_button = New System.Windows.Forms.Button()
        Me.Analysis_Name = New System.Windows.Forms.Label()
        Me.dummy_grid = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Button1 = New System.Windows.Forms.Button()
        CType(Me.Weekly_Analysis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Weekly_records, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dummy_grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(380, 43)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(94, 16)
        Me.Label38.TabIndex = 384
        Me.Label38.Text = "Analysis Type"
        '
        'Analysis_Type
        '
        Me.Analysis_Type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Analysis_Type.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Analysis_Type.FormattingEnabled = True
        Me.Analysis_Type.Location = New System.Drawing.Point(255, 40)
        Me.Analysis_Type.Name = "Analysis_Type"
        Me.Analysis_Type.Size = New System.Drawing.Size(119, 24)
        Me.Analysis_Type.TabIndex = 5
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(84, 43)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(105, 16)
        Me.Label37.TabIndex = 382
        Me.Label37.Text = "Year of Analysis"
        '
        'Year_S
        '
        Me.Year_S.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Year_S.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Year_S.FormattingEnabled = True
        Me.Year_S.Location = New System.Drawing.Point(15, 40)
        Me.Year_S.Name = "Year_S"
        Me.Year_S.Size = New System.Drawing.Size(63, 24)
        Me.Year_S.TabIndex = 3
        '
        'Weekly_Analysis
        '
        Me.Weekly_Analysis.AllowUserToAddRows = False
        Me.Weekly_Analysis.AllowUserToDeleteRows = False
        Me.Weekly_Analysis.AllowUserToResizeColumns = False
        Me.Weekly_Analysis.AllowUserToResizeRows = False
        Me.Weekly_Analysis.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Weekly_Analysis.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Weekly_Analysis.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn37, Me.DataGridViewTextBoxColumn38})
        Me.Weekly_Analysis.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Weekly_Analysis.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.Weekly_Analysis.Location = New System.Drawing.Point(255, 77)
        Me.Weekly_Analysis.MultiSelect = False
        Me.Weekly_Analysis.Name = "Weekly_Analysis"
        Me.Weekly_Analysis.ReadOnly = True
        Me.Weekly_Analysis.RowHeadersVisible = False
        Me.Weekly_Analysis.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Weekly_Analysis.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Weekly_Analysis.Size = New System.Drawing.Size(244, 355)
        Me.Weekly_Analysis.TabIndex = 6
        '
        'DataGridViewTextBoxColumn37
        '
        Me.DataGridViewTextBoxColumn37.DataPropertyName = "type_heading"
        DataGridViewCellStyle1.Format = "f"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.DataGridViewTextBoxColumn37.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewTextBoxColumn37.HeaderText = ""
        Me.DataGridViewTextBoxColumn37.Name = "DataGridViewTextBoxColumn37"
        Me.DataGridViewTextBoxColumn37.ReadOnly = True
        Me.DataGridViewTextBoxColumn37.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn37.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn37.Width = 140
        '
        'DataGridViewTextBoxColumn38
        '
        Me.DataGridViewTextBoxColumn38.DataPropertyName = "backup_where"
        Me.DataGridViewTextBoxColumn38.HeaderText = "Amount"
        Me.DataGridViewTextBoxColumn38.Name = "DataGridViewTextBoxColumn38"
        Me.DataGridViewTextBoxColumn38.ReadOnly = True
        Me.DataGridViewTextBoxColumn38.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn38.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'Weekly_records
        '
        Me.Weekly_records.AllowUserToAddRows = False
        Me.Weekly_records.AllowUserToDeleteRows = False
        Me.Weekly_records.AllowUserToResizeColumns = False
        Me.Weekly_records.AllowUserToResizeRows = False
        Me.Weekly_records.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Weekly_records.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Weekly_records.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn27, Me.DataGridViewTextBoxColumn26})
        Me.Weekly_records.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Weekly_records.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.Weekly_records.Location = New System.Drawing.Point(15, 77)
        Me.Weekly_records.MultiSelect = False
        Me.Weekly_records.Name = "Weekly_records"
        Me.Weekly_records.ReadOnly = True
        Me.Weekly_records.RowHeadersVisible = False
        Me.Weekly_records.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Weekly_records.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Weekly_records.Size = New System.Drawing.Size(224, 355)
        Me.Weekly_records.TabIndex = 4
        '
        'DataGridViewTextBoxColumn27
        '
        Me.DataGridViewTextBoxColumn27.DataPropertyName = "backup_where"
        Me.DataGridViewTextBoxColumn27.HeaderText = "Date"
        Me.DataGridViewTextBoxColumn27.Name = "DataGridViewTextBoxColumn27"
        Me.DataGridViewTextBoxColumn27.ReadOnly = True
        Me.DataGridViewTextBoxColumn27.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn27.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'DataGridViewTextBoxColumn26
        '
        Me.DataGridViewTextBoxColumn26.DataPropertyName = "backup_date"
        DataGridViewCellStyle2.Format = "f"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.DataGridViewTextBoxColumn26.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewTextBoxColumn26.HeaderText = "Amount"
        Me.DataGridViewTextBoxColumn26.Name = "DataGridViewTextBoxColumn26"
        Me.DataGridViewTextBoxColumn26.ReadOnly = True
        Me.DataGridViewTextBoxColumn26.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn26.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'btn_button
        '
        Me.btn_button.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_button.Image = CType(resources.GetObject("btn_button.Image"), System.Drawing.Image)
        Me.btn_button.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_button.Location = New System.Drawing.Point(389, 438)
        Me.btn_button.Name = "btn_button"
        Me.btn_button.Size = New System.Drawing.Size(110, 43)
        Me.btn_button.TabIndex = 0
        Me.btn_button.Text = "&Close"
        Me.btn_button.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_button.UseVisualStyleBackColor = True
        '
        'Analysis_Name
        '
        Me.Analysis_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Analysis_Name.ForeColor = System.Drawing.Color.Navy
        Me.Analysis_Name.Location = New System.Drawing.Point(15, 9)
        Me.Analysis_Name.Name = "Analysis_Name"
        Me.Analysis_Name.Size = New System.Drawing.Size(484, 20)
        Me.Analysis_Name.TabIndex = 396
        Me.Analysis_Name.Text = "Analysis_Name"
        Me.Analysis_Name.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dummy_grid
        '
        Me.dummy_grid.AllowUserToAddRows = False
        Me.dummy_grid.AllowUserToDeleteRows = False
        Me.dummy_grid.AllowUserToResizeColumns = False
        Me.dummy_grid.AllowUserToResizeRows = False
        Me.dummy_grid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dummy_grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dummy_grid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn4})
        Me.dummy_grid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dummy_grid.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.dummy_grid.Location = New System.Drawing.Point(19, 388)
        Me.dummy_grid.MultiSelect = False
        Me.dummy_grid.Name = "dummy_grid"
        Me.dummy_grid.ReadOnly = True
        Me.dummy_grid.RowHeadersVisible = False
        Me.dummy_grid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dummy_grid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dummy_grid.Size = New System.Drawing.Size(108, 93)
        Me.dummy_grid.TabIndex = 417
        Me.dummy_grid.Visible = False
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Date"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Event"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 300
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.Location = New System.Drawing.Point(273, 438)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(110, 43)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "Cha&rt"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.UseVisualStyleBackColor = True
        '
        'DashBoard_Analysing_Weekly
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(515, 488)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.dummy_grid)
        Me.Controls.Add(Me.Analysis_Name)
        Me.Controls.Add(Me.btn_button)
        Me.Controls.Add(Me.Weekly_records)
        Me.Controls.Add(Me.Weekly_Analysis)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.Analysis_Type)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.Year_S)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DashBoard_Analysing_Weekly"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = ""
        Me.Text = "Weekly Analysis"
        CType(Me.Weekly_Analysis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Weekly_records, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dummy_grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label38 As Label
    Friend WithEvents Analysis_Type As ComboBox
    Friend WithEvents Label37 As Label
    Friend WithEvents Year_S As ComboBox
    Private WithEvents Weekly_records As DataGridView
    Friend WithEvents DataGridViewTextBoxColumn27 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn26 As DataGridViewTextBoxColumn
    Friend WithEvents btn_button As Button
    Friend WithEvents Analysis_Name As Label
    Friend WithEvents DataGridViewTextBoxColumn37 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn38 As DataGridViewTextBoxColumn
    Public WithEvents dummy_grid As DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn
    Friend WithEvents Button1 As Button
    Public WithEvents Weekly_Analysis As DataGridView
End Class
