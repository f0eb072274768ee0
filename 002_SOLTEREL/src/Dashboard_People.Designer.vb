<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dashboard_People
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
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Dashboard_People))
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Group_people = New System.Windows.Forms.ListBox()
        Me.Stat = New System.Windows.Forms.Label()
        Me.total = New System.Windows.Forms.Label()
        Me.percentage = New System.Windows.Forms.Label()
        Me.address2 = New System.Windows.Forms.TextBox()
        Me.Total_people = New System.Windows.Forms.Label()
        Me.Age_Grid = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grid_Surname_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.date_grid = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.date_tag = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Btn_Family_Visitation = New System.Windows.Forms.Button()
        Me.btn_group_map = New System.Windows.Forms.Button()
        Me.btn_group_email = New System.Windows.Forms.Button()
        Me.btn_group_sms = New System.Windows.Forms.Button()
        Me.btn_button = New System.Windows.Forms.Button()
        Me.btn_group_report = New System.Windows.Forms.Button()
        Me.dummy_grid = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CarePlus_Event = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CarePlus_Comment = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel1 = New System.Windows.Forms.Panel()
        CType(Me.Age_Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.date_grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.date_tag, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dummy_grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CarePlus_Event, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CarePlus_Comment, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Group_people
        '
        Me.Group_people.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Group_people.FormattingEnabled = True
        Me.Group_people.ItemHeight = 18
        Me.Group_people.Location = New System.Drawing.Point(18, 40)
        Me.Group_people.Name = "Group_people"
        Me.Group_people.Size = New System.Drawing.Size(376, 508)
        Me.Group_people.TabIndex = 6
        '
        'Stat
        '
        Me.Stat.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Stat.ForeColor = System.Drawing.Color.Navy
        Me.Stat.Location = New System.Drawing.Point(14, 9)
        Me.Stat.Name = "Stat"
        Me.Stat.Size = New System.Drawing.Size(671, 20)
        Me.Stat.TabIndex = 13
        Me.Stat.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'total
        '
        Me.total.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.total.ForeColor = System.Drawing.Color.Navy
        Me.total.Location = New System.Drawing.Point(7, 7)
        Me.total.Name = "total"
        Me.total.Size = New System.Drawing.Size(261, 20)
        Me.total.TabIndex = 14
        Me.total.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'percentage
        '
        Me.percentage.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.percentage.ForeColor = System.Drawing.Color.Navy
        Me.percentage.Location = New System.Drawing.Point(7, 35)
        Me.percentage.Name = "percentage"
        Me.percentage.Size = New System.Drawing.Size(261, 20)
        Me.percentage.TabIndex = 15
        Me.percentage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'address2
        '
        Me.address2.Enabled = False
        Me.address2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.address2.Location = New System.Drawing.Point(12, 109)
        Me.address2.Multiline = True
        Me.address2.Name = "address2"
        Me.address2.ReadOnly = True
        Me.address2.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.address2.Size = New System.Drawing.Size(256, 241)
        Me.address2.TabIndex = 36
        '
        'Total_people
        '
        Me.Total_people.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Total_people.ForeColor = System.Drawing.Color.Navy
        Me.Total_people.Location = New System.Drawing.Point(7, 64)
        Me.Total_people.Name = "Total_people"
        Me.Total_people.Size = New System.Drawing.Size(260, 20)
        Me.Total_people.TabIndex = 37
        Me.Total_people.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Age_Grid
        '
        Me.Age_Grid.AllowUserToAddRows = False
        Me.Age_Grid.AllowUserToDeleteRows = False
        Me.Age_Grid.AllowUserToResizeColumns = False
        Me.Age_Grid.AllowUserToResizeRows = False
        Me.Age_Grid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Age_Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Age_Grid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn10, Me.grid_Surname_id, Me.DataGridViewTextBoxColumn11})
        Me.Age_Grid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Age_Grid.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.Age_Grid.Location = New System.Drawing.Point(18, 40)
        Me.Age_Grid.MultiSelect = False
        Me.Age_Grid.Name = "Age_Grid"
        Me.Age_Grid.ReadOnly = True
        Me.Age_Grid.RowHeadersVisible = False
        Me.Age_Grid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Age_Grid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Age_Grid.Size = New System.Drawing.Size(376, 508)
        Me.Age_Grid.TabIndex = 7
        Me.Age_Grid.Visible = False
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "backup_date"
        DataGridViewCellStyle2.Format = "f"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.DataGridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewTextBoxColumn10.HeaderText = "Name"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn10.Width = 210
        '
        'grid_Surname_id
        '
        Me.grid_Surname_id.HeaderText = "Date"
        Me.grid_Surname_id.Name = "grid_Surname_id"
        Me.grid_Surname_id.ReadOnly = True
        Me.grid_Surname_id.Width = 90
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "backup_where"
        Me.DataGridViewTextBoxColumn11.HeaderText = "Age"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn11.Width = 50
        '
        'date_grid
        '
        Me.date_grid.AllowUserToAddRows = False
        Me.date_grid.AllowUserToDeleteRows = False
        Me.date_grid.AllowUserToResizeColumns = False
        Me.date_grid.AllowUserToResizeRows = False
        Me.date_grid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.date_grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.date_grid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3})
        Me.date_grid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.date_grid.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.date_grid.Location = New System.Drawing.Point(18, 40)
        Me.date_grid.MultiSelect = False
        Me.date_grid.Name = "date_grid"
        Me.date_grid.ReadOnly = True
        Me.date_grid.RowHeadersVisible = False
        Me.date_grid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.date_grid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.date_grid.Size = New System.Drawing.Size(376, 508)
        Me.date_grid.TabIndex = 8
        Me.date_grid.Visible = False
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "backup_date"
        DataGridViewCellStyle1.Format = "f"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewTextBoxColumn1.HeaderText = "Name"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn1.Width = 210
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "backup_where"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Date"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn2.Width = 90
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Period"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 50
        '
        'date_tag
        '
        Me.date_tag.AllowUserToAddRows = False
        Me.date_tag.AllowUserToDeleteRows = False
        Me.date_tag.AllowUserToResizeColumns = False
        Me.date_tag.AllowUserToResizeRows = False
        Me.date_tag.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.date_tag.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.date_tag.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6})
        Me.date_tag.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.date_tag.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.date_tag.Location = New System.Drawing.Point(18, 40)
        Me.date_tag.MultiSelect = False
        Me.date_tag.Name = "date_tag"
        Me.date_tag.ReadOnly = True
        Me.date_tag.RowHeadersVisible = False
        Me.date_tag.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.date_tag.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.date_tag.Size = New System.Drawing.Size(376, 508)
        Me.date_tag.TabIndex = 9
        Me.date_tag.Visible = False
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "backup_date"
        DataGridViewCellStyle3.Format = "f"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn4.HeaderText = "Name"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn4.Width = 210
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "backup_where"
        Me.DataGridViewTextBoxColumn5.HeaderText = "Date"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn5.Width = 90
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "Tag"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Width = 50
        '
        'Btn_Family_Visitation
        '
        Me.Btn_Family_Visitation.Enabled = False
        Me.Btn_Family_Visitation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Family_Visitation.Image = CType(resources.GetObject("Btn_Family_Visitation.Image"), System.Drawing.Image)
        Me.Btn_Family_Visitation.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Family_Visitation.Location = New System.Drawing.Point(143, 414)
        Me.Btn_Family_Visitation.Margin = New System.Windows.Forms.Padding(4)
        Me.Btn_Family_Visitation.Name = "Btn_Family_Visitation"
        Me.Btn_Family_Visitation.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Family_Visitation.TabIndex = 2
        Me.Btn_Family_Visitation.Text = "&Visitation"
        Me.Btn_Family_Visitation.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Family_Visitation.UseVisualStyleBackColor = True
        '
        'btn_group_map
        '
        Me.btn_group_map.Enabled = False
        Me.btn_group_map.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_group_map.Image = CType(resources.GetObject("btn_group_map.Image"), System.Drawing.Image)
        Me.btn_group_map.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_group_map.Location = New System.Drawing.Point(28, 414)
        Me.btn_group_map.Name = "btn_group_map"
        Me.btn_group_map.Size = New System.Drawing.Size(110, 43)
        Me.btn_group_map.TabIndex = 3
        Me.btn_group_map.Text = "&Map"
        Me.btn_group_map.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_group_map.UseVisualStyleBackColor = True
        '
        'btn_group_email
        '
        Me.btn_group_email.Enabled = False
        Me.btn_group_email.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_group_email.Image = CType(resources.GetObject("btn_group_email.Image"), System.Drawing.Image)
        Me.btn_group_email.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_group_email.Location = New System.Drawing.Point(28, 364)
        Me.btn_group_email.Name = "btn_group_email"
        Me.btn_group_email.Size = New System.Drawing.Size(110, 43)
        Me.btn_group_email.TabIndex = 5
        Me.btn_group_email.Text = "&Email"
        Me.btn_group_email.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_group_email.UseVisualStyleBackColor = True
        '
        'btn_group_sms
        '
        Me.btn_group_sms.Enabled = False
        Me.btn_group_sms.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_group_sms.Image = CType(resources.GetObject("btn_group_sms.Image"), System.Drawing.Image)
        Me.btn_group_sms.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_group_sms.Location = New System.Drawing.Point(143, 364)
        Me.btn_group_sms.Name = "btn_group_sms"
        Me.btn_group_sms.Size = New System.Drawing.Size(110, 43)
        Me.btn_group_sms.TabIndex = 4
        Me.btn_group_sms.Text = "&SMS"
        Me.btn_group_sms.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_group_sms.UseVisualStyleBackColor = True
        '
        'btn_button
        '
        Me.btn_button.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_button.Image = CType(resources.GetObject("btn_button.Image"), System.Drawing.Image)
        Me.btn_button.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_button.Location = New System.Drawing.Point(143, 464)
        Me.btn_button.Name = "btn_button"
        Me.btn_button.Size = New System.Drawing.Size(110, 43)
        Me.btn_button.TabIndex = 0
        Me.btn_button.Text = "&Close"
        Me.btn_button.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_button.UseVisualStyleBackColor = True
        '
        'btn_group_report
        '
        Me.btn_group_report.Enabled = False
        Me.btn_group_report.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_group_report.Image = CType(resources.GetObject("btn_group_report.Image"), System.Drawing.Image)
        Me.btn_group_report.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_group_report.Location = New System.Drawing.Point(28, 464)
        Me.btn_group_report.Name = "btn_group_report"
        Me.btn_group_report.Size = New System.Drawing.Size(110, 43)
        Me.btn_group_report.TabIndex = 1
        Me.btn_group_report.Text = "&Report"
        Me.btn_group_report.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_group_report.UseVisualStyleBackColor = True
        '
        'dummy_grid
        '
        Me.dummy_grid.AllowUserToAddRows = False
        Me.dummy_grid.AllowUserToDeleteRows = False
        Me.dummy_grid.AllowUserToResizeColumns = False
        Me.dummy_grid.AllowUserToResizeRows = False
        Me.dummy_grid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dummy_grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dummy_grid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8})
        Me.dummy_grid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dummy_grid.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.dummy_grid.Location = New System.Drawing.Point(82, 212)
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
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "Date"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "Event"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Width = 300
        '
        'CarePlus_Event
        '
        Me.CarePlus_Event.AllowUserToAddRows = False
        Me.CarePlus_Event.AllowUserToDeleteRows = False
        Me.CarePlus_Event.AllowUserToResizeColumns = False
        Me.CarePlus_Event.AllowUserToResizeRows = False
        Me.CarePlus_Event.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CarePlus_Event.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.CarePlus_Event.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn12})
        Me.CarePlus_Event.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.CarePlus_Event.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.CarePlus_Event.Location = New System.Drawing.Point(18, 40)
        Me.CarePlus_Event.MultiSelect = False
        Me.CarePlus_Event.Name = "CarePlus_Event"
        Me.CarePlus_Event.ReadOnly = True
        Me.CarePlus_Event.RowHeadersVisible = False
        Me.CarePlus_Event.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.CarePlus_Event.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.CarePlus_Event.Size = New System.Drawing.Size(376, 508)
        Me.CarePlus_Event.TabIndex = 419
        Me.CarePlus_Event.Visible = False
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "backup_date"
        DataGridViewCellStyle4.Format = "f"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.DataGridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridViewTextBoxColumn9.HeaderText = "Name"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn9.Width = 260
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "backup_where"
        Me.DataGridViewTextBoxColumn12.HeaderText = "Date"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        Me.DataGridViewTextBoxColumn12.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn12.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn12.Width = 90
        '
        'CarePlus_Comment
        '
        Me.CarePlus_Comment.AllowUserToAddRows = False
        Me.CarePlus_Comment.AllowUserToDeleteRows = False
        Me.CarePlus_Comment.AllowUserToResizeColumns = False
        Me.CarePlus_Comment.AllowUserToResizeRows = False
        Me.CarePlus_Comment.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CarePlus_Comment.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.CarePlus_Comment.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn13, Me.DataGridViewTextBoxColumn14})
        Me.CarePlus_Comment.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.CarePlus_Comment.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.CarePlus_Comment.Location = New System.Drawing.Point(18, 40)
        Me.CarePlus_Comment.MultiSelect = False
        Me.CarePlus_Comment.Name = "CarePlus_Comment"
        Me.CarePlus_Comment.ReadOnly = True
        Me.CarePlus_Comment.RowHeadersVisible = False
        Me.CarePlus_Comment.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.CarePlus_Comment.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.CarePlus_Comment.Size = New System.Drawing.Size(596, 508)
        Me.CarePlus_Comment.TabIndex = 420
        Me.CarePlus_Comment.Visible = False
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.DataPropertyName = "backup_date"
        DataGridViewCellStyle5.Format = "f"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.DataGridViewTextBoxColumn13.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridViewTextBoxColumn13.HeaderText = "Name"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = True
        Me.DataGridViewTextBoxColumn13.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn13.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn13.Width = 260
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.DataPropertyName = "backup_where"
        Me.DataGridViewTextBoxColumn14.HeaderText = "Comment"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.ReadOnly = True
        Me.DataGridViewTextBoxColumn14.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn14.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn14.Width = 315
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.dummy_grid)
        Me.Panel1.Controls.Add(Me.Total_people)
        Me.Panel1.Controls.Add(Me.address2)
        Me.Panel1.Controls.Add(Me.Btn_Family_Visitation)
        Me.Panel1.Controls.Add(Me.btn_group_map)
        Me.Panel1.Controls.Add(Me.btn_group_email)
        Me.Panel1.Controls.Add(Me.total)
        Me.Panel1.Controls.Add(Me.btn_group_sms)
        Me.Panel1.Controls.Add(Me.percentage)
        Me.Panel1.Controls.Add(Me.btn_button)
        Me.Panel1.Controls.Add(Me.btn_group_report)
        Me.Panel1.Location = New System.Drawing.Point(404, 42)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(281, 515)
        Me.Panel1.TabIndex = 421
        '
        'Dashboard_People
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(683, 560)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.CarePlus_Comment)
        Me.Controls.Add(Me.CarePlus_Event)
        Me.Controls.Add(Me.date_tag)
        Me.Controls.Add(Me.date_grid)
        Me.Controls.Add(Me.Age_Grid)
        Me.Controls.Add(Me.Stat)
        Me.Controls.Add(Me.Group_people)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Dashboard_People"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "230"
        Me.Text = "People behind the Statistic"
        CType(Me.Age_Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.date_grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.date_tag, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dummy_grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CarePlus_Event, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CarePlus_Comment, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Group_people As System.Windows.Forms.ListBox
    Friend WithEvents btn_group_report As System.Windows.Forms.Button
    Friend WithEvents btn_button As System.Windows.Forms.Button
    Friend WithEvents Stat As System.Windows.Forms.Label
    Friend WithEvents total As System.Windows.Forms.Label
    Friend WithEvents percentage As System.Windows.Forms.Label
    Friend WithEvents Btn_Family_Visitation As System.Windows.Forms.Button
    Friend WithEvents btn_group_map As System.Windows.Forms.Button
    Friend WithEvents btn_group_email As System.Windows.Forms.Button
    Friend WithEvents btn_group_sms As System.Windows.Forms.Button
    Friend WithEvents address2 As System.Windows.Forms.TextBox
    Friend WithEvents Total_people As System.Windows.Forms.Label
    Public WithEvents Age_Grid As System.Windows.Forms.DataGridView
    Public WithEvents date_grid As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents grid_Surname_id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Public WithEvents date_tag As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Public WithEvents dummy_grid As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Public WithEvents CarePlus_Event As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Public WithEvents CarePlus_Comment As System.Windows.Forms.DataGridView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
