<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dashboard_Asset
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Dashboard_Asset))
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.btn_button = New System.Windows.Forms.Button()
        Me.Record = New System.Windows.Forms.DataGridView()
        Me.asset_label = New System.Windows.Forms.Label()
        Me.Column1_check = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Records_Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Records_Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Records_Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Records_Column32 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Records_Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Records_Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Records_Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Records_Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Records_Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Records_Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Records_Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Records_Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Records_Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Records_Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.Record, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btn_button
        '
        Me.btn_button.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_button.Image = CType(resources.GetObject("btn_button.Image"), System.Drawing.Image)
        Me.btn_button.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_button.Location = New System.Drawing.Point(12, 12)
        Me.btn_button.Name = "btn_button"
        Me.btn_button.Size = New System.Drawing.Size(110, 43)
        Me.btn_button.TabIndex = 1
        Me.btn_button.Text = "&Close"
        Me.btn_button.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_button.UseVisualStyleBackColor = True
        '
        'Record
        '
        Me.Record.AllowUserToAddRows = False
        Me.Record.AllowUserToDeleteRows = False
        Me.Record.AllowUserToResizeRows = False
        Me.Record.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Record.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Record.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.Record.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Record.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1_check, Me.Records_Column1, Me.Records_Column2, Me.Records_Column3, Me.Records_Column32, Me.Records_Column4, Me.Records_Column5, Me.Records_Column6, Me.Records_Column7, Me.Records_Column8, Me.Records_Column9, Me.Records_Column10, Me.Records_Column11, Me.Records_Column12, Me.Records_Column13})
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Record.DefaultCellStyle = DataGridViewCellStyle8
        Me.Record.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Record.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.Record.Location = New System.Drawing.Point(12, 61)
        Me.Record.MultiSelect = False
        Me.Record.Name = "Record"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Record.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.Record.RowHeadersVisible = False
        Me.Record.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Record.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Record.Size = New System.Drawing.Size(890, 465)
        Me.Record.TabIndex = 428
        '
        'asset_label
        '
        Me.asset_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.asset_label.ForeColor = System.Drawing.Color.Navy
        Me.asset_label.Location = New System.Drawing.Point(156, 22)
        Me.asset_label.Name = "asset_label"
        Me.asset_label.Size = New System.Drawing.Size(603, 22)
        Me.asset_label.TabIndex = 429
        Me.asset_label.Text = "Asset Compliance Alert for the Category"
        '
        'Column1_check
        '
        Me.Column1_check.Frozen = True
        Me.Column1_check.HeaderText = "Tag"
        Me.Column1_check.Name = "Column1_check"
        Me.Column1_check.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Column1_check.Visible = False
        Me.Column1_check.Width = 35
        '
        'Records_Column1
        '
        Me.Records_Column1.DataPropertyName = "backup_date"
        Me.Records_Column1.Frozen = True
        Me.Records_Column1.HeaderText = "ID"
        Me.Records_Column1.MaxInputLength = 10
        Me.Records_Column1.Name = "Records_Column1"
        Me.Records_Column1.ReadOnly = True
        Me.Records_Column1.Visible = False
        Me.Records_Column1.Width = 50
        '
        'Records_Column2
        '
        DataGridViewCellStyle10.Format = "f"
        Me.Records_Column2.DefaultCellStyle = DataGridViewCellStyle10
        Me.Records_Column2.Frozen = True
        Me.Records_Column2.HeaderText = "Asset"
        Me.Records_Column2.MaxInputLength = 20
        Me.Records_Column2.Name = "Records_Column2"
        Me.Records_Column2.ReadOnly = True
        Me.Records_Column2.Width = 300
        '
        'Records_Column3
        '
        Me.Records_Column3.HeaderText = "Category"
        Me.Records_Column3.Name = "Records_Column3"
        Me.Records_Column3.ReadOnly = True
        Me.Records_Column3.Visible = False
        Me.Records_Column3.Width = 200
        '
        'Records_Column32
        '
        Me.Records_Column32.HeaderText = "Status"
        Me.Records_Column32.Name = "Records_Column32"
        Me.Records_Column32.ReadOnly = True
        Me.Records_Column32.Width = 200
        '
        'Records_Column4
        '
        Me.Records_Column4.HeaderText = "Location"
        Me.Records_Column4.Name = "Records_Column4"
        Me.Records_Column4.ReadOnly = True
        Me.Records_Column4.Width = 200
        '
        'Records_Column5
        '
        Me.Records_Column5.HeaderText = "Used By"
        Me.Records_Column5.Name = "Records_Column5"
        Me.Records_Column5.ReadOnly = True
        Me.Records_Column5.Width = 250
        '
        'Records_Column6
        '
        Me.Records_Column6.HeaderText = "Asset Tag"
        Me.Records_Column6.Name = "Records_Column6"
        Me.Records_Column6.ReadOnly = True
        Me.Records_Column6.Width = 120
        '
        'Records_Column7
        '
        Me.Records_Column7.HeaderText = "Serial #"
        Me.Records_Column7.Name = "Records_Column7"
        Me.Records_Column7.ReadOnly = True
        Me.Records_Column7.Width = 120
        '
        'Records_Column8
        '
        Me.Records_Column8.HeaderText = "Value"
        Me.Records_Column8.Name = "Records_Column8"
        Me.Records_Column8.ReadOnly = True
        '
        'Records_Column9
        '
        Me.Records_Column9.HeaderText = "Added"
        Me.Records_Column9.Name = "Records_Column9"
        Me.Records_Column9.ReadOnly = True
        '
        'Records_Column10
        '
        Me.Records_Column10.HeaderText = "Acquisition"
        Me.Records_Column10.Name = "Records_Column10"
        Me.Records_Column10.ReadOnly = True
        '
        'Records_Column11
        '
        Me.Records_Column11.HeaderText = "Warranty"
        Me.Records_Column11.Name = "Records_Column11"
        Me.Records_Column11.ReadOnly = True
        '
        'Records_Column12
        '
        Me.Records_Column12.HeaderText = "Compliance"
        Me.Records_Column12.Name = "Records_Column12"
        Me.Records_Column12.ReadOnly = True
        '
        'Records_Column13
        '
        Me.Records_Column13.HeaderText = "Notes"
        Me.Records_Column13.Name = "Records_Column13"
        Me.Records_Column13.ReadOnly = True
        Me.Records_Column13.Width = 2000
        '
        'Dashboard_Asset
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(914, 538)
        Me.Controls.Add(Me.asset_label)
        Me.Controls.Add(Me.btn_button)
        Me.Controls.Add(Me.Record)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Dashboard_Asset"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Assets Alert for Compliance"
        CType(Me.Record, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btn_button As System.Windows.Forms.Button
    Public WithEvents Record As System.Windows.Forms.DataGridView
    Friend WithEvents asset_label As System.Windows.Forms.Label
    Friend WithEvents Column1_check As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Records_Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Records_Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Records_Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Records_Column32 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Records_Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Records_Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Records_Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Records_Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Records_Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Records_Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Records_Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Records_Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Records_Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Records_Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
