<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dashboard_Roster_Person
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Dashboard_Roster_Person))
        Me.Project = New System.Windows.Forms.CheckedListBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Roster_Details = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Roster_Start_date = New System.Windows.Forms.ComboBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Roster_To_date = New System.Windows.Forms.ComboBox()
        Me.btn_button = New System.Windows.Forms.Button()
        Me.Display_Field_A = New System.Windows.Forms.Label()
        Me.Absence = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Associations = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.dummy_grid = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.Roster_Details, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Absence, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Associations, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dummy_grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Project
        '
        Me.Project.CheckOnClick = True
        Me.Project.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Project.FormattingEnabled = True
        Me.Project.Location = New System.Drawing.Point(111, 41)
        Me.Project.Name = "Project"
        Me.Project.Size = New System.Drawing.Size(192, 174)
        Me.Project.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(63, 41)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(42, 16)
        Me.Label3.TabIndex = 407
        Me.Label3.Text = "Event"
        '
        'Roster_Details
        '
        Me.Roster_Details.AllowUserToAddRows = False
        Me.Roster_Details.AllowUserToDeleteRows = False
        Me.Roster_Details.AllowUserToResizeColumns = False
        Me.Roster_Details.AllowUserToResizeRows = False
        Me.Roster_Details.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Roster_Details.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Roster_Details.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.DataGridViewTextBoxColumn6})
        Me.Roster_Details.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Roster_Details.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.Roster_Details.Location = New System.Drawing.Point(318, 41)
        Me.Roster_Details.MultiSelect = False
        Me.Roster_Details.Name = "Roster_Details"
        Me.Roster_Details.ReadOnly = True
        Me.Roster_Details.RowHeadersVisible = False
        Me.Roster_Details.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Roster_Details.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Roster_Details.Size = New System.Drawing.Size(423, 174)
        Me.Roster_Details.TabIndex = 3
        '
        'Column1
        '
        Me.Column1.HeaderText = "Date"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "Event"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Width = 300
        '
        'Roster_Start_date
        '
        Me.Roster_Start_date.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Roster_Start_date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Roster_Start_date.FormattingEnabled = True
        Me.Roster_Start_date.Location = New System.Drawing.Point(762, 87)
        Me.Roster_Start_date.Name = "Roster_Start_date"
        Me.Roster_Start_date.Size = New System.Drawing.Size(94, 24)
        Me.Roster_Start_date.TabIndex = 5
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(795, 68)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(25, 16)
        Me.Label45.TabIndex = 410
        Me.Label45.Text = "To"
        '
        'Roster_To_date
        '
        Me.Roster_To_date.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Roster_To_date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Roster_To_date.FormattingEnabled = True
        Me.Roster_To_date.Location = New System.Drawing.Point(762, 41)
        Me.Roster_To_date.Name = "Roster_To_date"
        Me.Roster_To_date.Size = New System.Drawing.Size(94, 24)
        Me.Roster_To_date.TabIndex = 4
        '
        'btn_button
        '
        Me.btn_button.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_button.Image = CType(resources.GetObject("btn_button.Image"), System.Drawing.Image)
        Me.btn_button.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_button.Location = New System.Drawing.Point(825, 568)
        Me.btn_button.Name = "btn_button"
        Me.btn_button.Size = New System.Drawing.Size(110, 43)
        Me.btn_button.TabIndex = 0
        Me.btn_button.Text = "&Close"
        Me.btn_button.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_button.UseVisualStyleBackColor = True
        '
        'Display_Field_A
        '
        Me.Display_Field_A.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Display_Field_A.ForeColor = System.Drawing.Color.Navy
        Me.Display_Field_A.Location = New System.Drawing.Point(11, 9)
        Me.Display_Field_A.Name = "Display_Field_A"
        Me.Display_Field_A.Size = New System.Drawing.Size(924, 20)
        Me.Display_Field_A.TabIndex = 412
        Me.Display_Field_A.Text = "1"
        Me.Display_Field_A.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Absence
        '
        Me.Absence.AllowUserToAddRows = False
        Me.Absence.AllowUserToDeleteRows = False
        Me.Absence.AllowUserToResizeColumns = False
        Me.Absence.AllowUserToResizeRows = False
        Me.Absence.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Absence.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Absence.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn2, Me.Column2})
        Me.Absence.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Absence.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.Absence.Location = New System.Drawing.Point(11, 234)
        Me.Absence.MultiSelect = False
        Me.Absence.Name = "Absence"
        Me.Absence.ReadOnly = True
        Me.Absence.RowHeadersVisible = False
        Me.Absence.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Absence.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Absence.Size = New System.Drawing.Size(924, 172)
        Me.Absence.TabIndex = 6
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Event"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 300
        '
        'Column2
        '
        Me.Column2.HeaderText = "Absence"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.Column2.Width = 1000
        '
        'Associations
        '
        Me.Associations.AllowUserToAddRows = False
        Me.Associations.AllowUserToDeleteRows = False
        Me.Associations.AllowUserToResizeColumns = False
        Me.Associations.AllowUserToResizeRows = False
        Me.Associations.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Associations.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Associations.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn3})
        Me.Associations.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Associations.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.Associations.Location = New System.Drawing.Point(11, 412)
        Me.Associations.MultiSelect = False
        Me.Associations.Name = "Associations"
        Me.Associations.ReadOnly = True
        Me.Associations.RowHeadersVisible = False
        Me.Associations.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Associations.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Associations.Size = New System.Drawing.Size(924, 150)
        Me.Associations.TabIndex = 7
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Associations"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn3.Width = 900
        '
        'GroupBox9
        '
        Me.GroupBox9.Location = New System.Drawing.Point(11, 220)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(924, 3)
        Me.GroupBox9.TabIndex = 415
        Me.GroupBox9.TabStop = False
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
        Me.dummy_grid.Location = New System.Drawing.Point(798, 121)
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
        'Dashboard_Roster_Person
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(947, 615)
        Me.ControlBox = False
        Me.Controls.Add(Me.dummy_grid)
        Me.Controls.Add(Me.GroupBox9)
        Me.Controls.Add(Me.Associations)
        Me.Controls.Add(Me.Absence)
        Me.Controls.Add(Me.Display_Field_A)
        Me.Controls.Add(Me.Roster_Start_date)
        Me.Controls.Add(Me.Label45)
        Me.Controls.Add(Me.Roster_To_date)
        Me.Controls.Add(Me.Roster_Details)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Project)
        Me.Controls.Add(Me.btn_button)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Dashboard_Roster_Person"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = ""
        Me.Text = "Individual Information"
        CType(Me.Roster_Details, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Absence, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Associations, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dummy_grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_button As System.Windows.Forms.Button
    Friend WithEvents Project As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Roster_Details As System.Windows.Forms.DataGridView
    Friend WithEvents Roster_Start_date As System.Windows.Forms.ComboBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Roster_To_date As System.Windows.Forms.ComboBox
    Friend WithEvents Display_Field_A As System.Windows.Forms.Label
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Public WithEvents Absence As System.Windows.Forms.DataGridView
    Public WithEvents Associations As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Public WithEvents dummy_grid As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
