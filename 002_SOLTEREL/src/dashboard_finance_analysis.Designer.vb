<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dashboard_Finance_Analysis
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Dashboard_Finance_Analysis))
        Dim DataGridViewCellStyle81 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.btn_button = New System.Windows.Forms.Button()
        Me.Highest = New System.Windows.Forms.Label()
        Me.lowest = New System.Windows.Forms.Label()
        Me.Average_received = New System.Windows.Forms.Label()
        Me.Total_received = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Analysis_Name = New System.Windows.Forms.Label()
        Me.Person_records = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn27 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn26 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Records_Total = New System.Windows.Forms.Label()
        Me.Date_Label = New System.Windows.Forms.Label()
        Me.dummy_grid = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.Person_records, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dummy_grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btn_button
        '
        Me.btn_button.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_button.Image = CType(resources.GetObject("btn_button.Image"), System.Drawing.Image)
        Me.btn_button.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_button.Location = New System.Drawing.Point(409, 493)
        Me.btn_button.Name = "btn_button"
        Me.btn_button.Size = New System.Drawing.Size(110, 43)
        Me.btn_button.TabIndex = 0
        Me.btn_button.Text = "&Close"
        Me.btn_button.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_button.UseVisualStyleBackColor = True
        '
        'Highest
        '
        Me.Highest.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Highest.Location = New System.Drawing.Point(458, 293)
        Me.Highest.Name = "Highest"
        Me.Highest.Size = New System.Drawing.Size(68, 16)
        Me.Highest.TabIndex = 370
        Me.Highest.Text = "0"
        '
        'lowest
        '
        Me.lowest.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lowest.Location = New System.Drawing.Point(458, 267)
        Me.lowest.Name = "lowest"
        Me.lowest.Size = New System.Drawing.Size(68, 16)
        Me.lowest.TabIndex = 369
        Me.lowest.Text = "0"
        '
        'Average_received
        '
        Me.Average_received.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Average_received.Location = New System.Drawing.Point(458, 241)
        Me.Average_received.Name = "Average_received"
        Me.Average_received.Size = New System.Drawing.Size(68, 16)
        Me.Average_received.TabIndex = 368
        Me.Average_received.Text = "0"
        '
        'Total_received
        '
        Me.Total_received.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Total_received.Location = New System.Drawing.Point(458, 218)
        Me.Total_received.Name = "Total_received"
        Me.Total_received.Size = New System.Drawing.Size(68, 16)
        Me.Total_received.TabIndex = 367
        Me.Total_received.Text = "0"
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(289, 293)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(173, 16)
        Me.Label31.TabIndex = 366
        Me.Label31.Text = "Highest Amount Received:"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(238, 267)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(224, 16)
        Me.Label30.TabIndex = 365
        Me.Label30.Text = "Lowest Non Zero Amount Received:"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(265, 241)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(197, 16)
        Me.Label29.TabIndex = 364
        Me.Label29.Text = "Average Amount Received:"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(262, 218)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(200, 16)
        Me.Label28.TabIndex = 363
        Me.Label28.Text = "Total Amount Received:"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Analysis_Name
        '
        Me.Analysis_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Analysis_Name.ForeColor = System.Drawing.Color.Navy
        Me.Analysis_Name.Location = New System.Drawing.Point(1, 9)
        Me.Analysis_Name.Name = "Analysis_Name"
        Me.Analysis_Name.Size = New System.Drawing.Size(525, 20)
        Me.Analysis_Name.TabIndex = 371
        Me.Analysis_Name.Text = "Analysis_Name"
        Me.Analysis_Name.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Person_records
        '
        Me.Person_records.AllowUserToAddRows = False
        Me.Person_records.AllowUserToDeleteRows = False
        Me.Person_records.AllowUserToResizeColumns = False
        Me.Person_records.AllowUserToResizeRows = False
        Me.Person_records.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Person_records.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Person_records.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn27, Me.DataGridViewTextBoxColumn26})
        Me.Person_records.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Person_records.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.Person_records.Location = New System.Drawing.Point(12, 60)
        Me.Person_records.MultiSelect = False
        Me.Person_records.Name = "Person_records"
        Me.Person_records.ReadOnly = True
        Me.Person_records.RowHeadersVisible = False
        Me.Person_records.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Person_records.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Person_records.Size = New System.Drawing.Size(224, 476)
        Me.Person_records.TabIndex = 2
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
        DataGridViewCellStyle81.Format = "f"
        DataGridViewCellStyle81.NullValue = Nothing
        Me.DataGridViewTextBoxColumn26.DefaultCellStyle = DataGridViewCellStyle81
        Me.DataGridViewTextBoxColumn26.HeaderText = "Amount"
        Me.DataGridViewTextBoxColumn26.Name = "DataGridViewTextBoxColumn26"
        Me.DataGridViewTextBoxColumn26.ReadOnly = True
        Me.DataGridViewTextBoxColumn26.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn26.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(349, 318)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(113, 16)
        Me.Label1.TabIndex = 373
        Me.Label1.Text = "Records Total:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Records_Total
        '
        Me.Records_Total.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Records_Total.Location = New System.Drawing.Point(458, 318)
        Me.Records_Total.Name = "Records_Total"
        Me.Records_Total.Size = New System.Drawing.Size(68, 16)
        Me.Records_Total.TabIndex = 374
        Me.Records_Total.Text = "0"
        '
        'Date_Label
        '
        Me.Date_Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_Label.ForeColor = System.Drawing.Color.Navy
        Me.Date_Label.Location = New System.Drawing.Point(1, 33)
        Me.Date_Label.Name = "Date_Label"
        Me.Date_Label.Size = New System.Drawing.Size(525, 20)
        Me.Date_Label.TabIndex = 375
        Me.Date_Label.Text = "Label2"
        Me.Date_Label.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        Me.dummy_grid.Location = New System.Drawing.Point(391, 84)
        Me.dummy_grid.MultiSelect = False
        Me.dummy_grid.Name = "dummy_grid"
        Me.dummy_grid.ReadOnly = True
        Me.dummy_grid.RowHeadersVisible = False
        Me.dummy_grid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dummy_grid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dummy_grid.Size = New System.Drawing.Size(108, 93)
        Me.dummy_grid.TabIndex = 418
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
        'Dashboard_Finance_Analysis
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(531, 546)
        Me.Controls.Add(Me.dummy_grid)
        Me.Controls.Add(Me.Date_Label)
        Me.Controls.Add(Me.Records_Total)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Person_records)
        Me.Controls.Add(Me.Analysis_Name)
        Me.Controls.Add(Me.Highest)
        Me.Controls.Add(Me.lowest)
        Me.Controls.Add(Me.Average_received)
        Me.Controls.Add(Me.Total_received)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.btn_button)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Dashboard_Finance_Analysis"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "232"
        Me.Text = "Financial Analysis"
        CType(Me.Person_records, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dummy_grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btn_button As System.Windows.Forms.Button
    Friend WithEvents Highest As System.Windows.Forms.Label
    Friend WithEvents lowest As System.Windows.Forms.Label
    Friend WithEvents Average_received As System.Windows.Forms.Label
    Friend WithEvents Total_received As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Analysis_Name As System.Windows.Forms.Label
    Private WithEvents Person_records As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn27 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn26 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Records_Total As System.Windows.Forms.Label
    Friend WithEvents Date_Label As System.Windows.Forms.Label
    Public WithEvents dummy_grid As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
