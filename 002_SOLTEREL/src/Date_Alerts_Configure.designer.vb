<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Date_Alerts_Configure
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Date_Alerts_Configure))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Available_Groups = New System.Windows.Forms.DataGridView()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.days_Alert = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Active_Alerts = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btn_add = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.In_Prospect = New System.Windows.Forms.CheckBox()
        Me.In_Privacy = New System.Windows.Forms.CheckBox()
        Me.In_Active = New System.Windows.Forms.CheckBox()
        Me.In_Archive = New System.Windows.Forms.CheckBox()
        Me.In_Contacts = New System.Windows.Forms.CheckBox()
        Me.Individual_panel = New System.Windows.Forms.GroupBox()
        Me.In_Deceased = New System.Windows.Forms.CheckBox()
        Me.Family_Panel = New System.Windows.Forms.GroupBox()
        Me.Fam_Archive = New System.Windows.Forms.CheckBox()
        Me.Fam_Prospect = New System.Windows.Forms.CheckBox()
        Me.Fam_Privacy = New System.Windows.Forms.CheckBox()
        Me.Fam_Active = New System.Windows.Forms.CheckBox()
        Me.btn_remove = New System.Windows.Forms.Button()
        Me.btn_Help = New System.Windows.Forms.Button()
        Me.btn_close = New System.Windows.Forms.Button()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Reminder = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.Available_Groups, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Active_Alerts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Individual_panel.SuspendLayout()
        Me.Family_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'Available_Groups
        '
        Me.Available_Groups.AllowUserToAddRows = False
        Me.Available_Groups.AllowUserToDeleteRows = False
        Me.Available_Groups.AllowUserToResizeColumns = False
        Me.Available_Groups.AllowUserToResizeRows = False
        Me.Available_Groups.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Available_Groups.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Available_Groups.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn13, Me.DataGridViewTextBoxColumn14, Me.Column1, Me.Column2})
        Me.Available_Groups.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Available_Groups.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.Available_Groups.Location = New System.Drawing.Point(12, 30)
        Me.Available_Groups.MultiSelect = False
        Me.Available_Groups.Name = "Available_Groups"
        Me.Available_Groups.ReadOnly = True
        Me.Available_Groups.RowHeadersVisible = False
        Me.Available_Groups.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Available_Groups.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Available_Groups.Size = New System.Drawing.Size(343, 498)
        Me.Available_Groups.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(42, 50)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 16)
        Me.Label4.TabIndex = 424
        Me.Label4.Text = "Days"
        '
        'days_Alert
        '
        Me.days_Alert.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.days_Alert.Location = New System.Drawing.Point(34, 25)
        Me.days_Alert.MaxLength = 3
        Me.days_Alert.Name = "days_Alert"
        Me.days_Alert.Size = New System.Drawing.Size(52, 22)
        Me.days_Alert.TabIndex = 2
        Me.days_Alert.Text = "7"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(24, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(74, 16)
        Me.Label3.TabIndex = 423
        Me.Label3.Text = "Alert Within"
        '
        'Active_Alerts
        '
        Me.Active_Alerts.AllowUserToAddRows = False
        Me.Active_Alerts.AllowUserToDeleteRows = False
        Me.Active_Alerts.AllowUserToResizeColumns = False
        Me.Active_Alerts.AllowUserToResizeRows = False
        Me.Active_Alerts.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Active_Alerts.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Active_Alerts.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.Reminder, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.column3, Me.Column4, Me.Column5, Me.Column6, Me.Column7, Me.Column8, Me.Column9, Me.Column10, Me.Column11, Me.Column12})
        Me.Active_Alerts.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Active_Alerts.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.Active_Alerts.Location = New System.Drawing.Point(504, 29)
        Me.Active_Alerts.MultiSelect = False
        Me.Active_Alerts.Name = "Active_Alerts"
        Me.Active_Alerts.ReadOnly = True
        Me.Active_Alerts.RowHeadersVisible = False
        Me.Active_Alerts.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Active_Alerts.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Active_Alerts.Size = New System.Drawing.Size(411, 499)
        Me.Active_Alerts.TabIndex = 15
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(500, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(136, 20)
        Me.Label1.TabIndex = 427
        Me.Label1.Text = "Active Date Alerts"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(12, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(156, 20)
        Me.Label2.TabIndex = 428
        Me.Label2.Text = "Available Date Alerts"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.btn_add)
        Me.Panel1.Controls.Add(Me.days_Alert)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Location = New System.Drawing.Point(369, 29)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(123, 118)
        Me.Panel1.TabIndex = 431
        '
        'btn_add
        '
        Me.btn_add.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_add.Image = CType(resources.GetObject("btn_add.Image"), System.Drawing.Image)
        Me.btn_add.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_add.Location = New System.Drawing.Point(6, 69)
        Me.btn_add.Name = "btn_add"
        Me.btn_add.Size = New System.Drawing.Size(110, 43)
        Me.btn_add.TabIndex = 3
        Me.btn_add.Text = "&Add"
        Me.btn_add.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_add.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(13, 540)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(343, 36)
        Me.Label5.TabIndex = 432
        Me.Label5.Text = "Alerts are notified when Pastoral Care starts up and are then displayed in the Al" & _
            "erts area within the Dashboard."
        '
        'In_Prospect
        '
        Me.In_Prospect.AutoSize = True
        Me.In_Prospect.BackColor = System.Drawing.SystemColors.Control
        Me.In_Prospect.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.In_Prospect.Location = New System.Drawing.Point(14, 73)
        Me.In_Prospect.Name = "In_Prospect"
        Me.In_Prospect.Size = New System.Drawing.Size(81, 20)
        Me.In_Prospect.TabIndex = 7
        Me.In_Prospect.Text = "Prospect"
        Me.In_Prospect.UseVisualStyleBackColor = False
        '
        'In_Privacy
        '
        Me.In_Privacy.AutoSize = True
        Me.In_Privacy.BackColor = System.Drawing.SystemColors.Control
        Me.In_Privacy.Checked = True
        Me.In_Privacy.CheckState = System.Windows.Forms.CheckState.Checked
        Me.In_Privacy.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.In_Privacy.Location = New System.Drawing.Point(14, 47)
        Me.In_Privacy.Name = "In_Privacy"
        Me.In_Privacy.Size = New System.Drawing.Size(72, 20)
        Me.In_Privacy.TabIndex = 6
        Me.In_Privacy.Text = "Privacy"
        Me.In_Privacy.UseVisualStyleBackColor = False
        '
        'In_Active
        '
        Me.In_Active.AutoSize = True
        Me.In_Active.BackColor = System.Drawing.SystemColors.Control
        Me.In_Active.Checked = True
        Me.In_Active.CheckState = System.Windows.Forms.CheckState.Checked
        Me.In_Active.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.In_Active.Location = New System.Drawing.Point(14, 21)
        Me.In_Active.Name = "In_Active"
        Me.In_Active.Size = New System.Drawing.Size(64, 20)
        Me.In_Active.TabIndex = 5
        Me.In_Active.Text = "Active"
        Me.In_Active.UseVisualStyleBackColor = False
        '
        'In_Archive
        '
        Me.In_Archive.AutoSize = True
        Me.In_Archive.BackColor = System.Drawing.SystemColors.Control
        Me.In_Archive.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.In_Archive.Location = New System.Drawing.Point(14, 99)
        Me.In_Archive.Name = "In_Archive"
        Me.In_Archive.Size = New System.Drawing.Size(80, 20)
        Me.In_Archive.TabIndex = 8
        Me.In_Archive.Text = "Archived"
        Me.In_Archive.UseVisualStyleBackColor = False
        '
        'In_Contacts
        '
        Me.In_Contacts.AutoSize = True
        Me.In_Contacts.BackColor = System.Drawing.SystemColors.Control
        Me.In_Contacts.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.In_Contacts.Location = New System.Drawing.Point(14, 125)
        Me.In_Contacts.Name = "In_Contacts"
        Me.In_Contacts.Size = New System.Drawing.Size(79, 20)
        Me.In_Contacts.TabIndex = 9
        Me.In_Contacts.Text = "Contacts"
        Me.In_Contacts.UseVisualStyleBackColor = False
        '
        'Individual_panel
        '
        Me.Individual_panel.Controls.Add(Me.In_Deceased)
        Me.Individual_panel.Controls.Add(Me.In_Contacts)
        Me.Individual_panel.Controls.Add(Me.In_Active)
        Me.Individual_panel.Controls.Add(Me.In_Archive)
        Me.Individual_panel.Controls.Add(Me.In_Privacy)
        Me.Individual_panel.Controls.Add(Me.In_Prospect)
        Me.Individual_panel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Individual_panel.Location = New System.Drawing.Point(375, 213)
        Me.Individual_panel.Name = "Individual_panel"
        Me.Individual_panel.Size = New System.Drawing.Size(110, 181)
        Me.Individual_panel.TabIndex = 434
        Me.Individual_panel.TabStop = False
        Me.Individual_panel.Text = "Individual"
        '
        'In_Deceased
        '
        Me.In_Deceased.AutoSize = True
        Me.In_Deceased.BackColor = System.Drawing.SystemColors.Control
        Me.In_Deceased.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.In_Deceased.Location = New System.Drawing.Point(14, 151)
        Me.In_Deceased.Name = "In_Deceased"
        Me.In_Deceased.Size = New System.Drawing.Size(91, 20)
        Me.In_Deceased.TabIndex = 10
        Me.In_Deceased.Text = "Deceased"
        Me.In_Deceased.UseVisualStyleBackColor = False
        '
        'Family_Panel
        '
        Me.Family_Panel.Controls.Add(Me.Fam_Archive)
        Me.Family_Panel.Controls.Add(Me.Fam_Prospect)
        Me.Family_Panel.Controls.Add(Me.Fam_Privacy)
        Me.Family_Panel.Controls.Add(Me.Fam_Active)
        Me.Family_Panel.Enabled = False
        Me.Family_Panel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Family_Panel.Location = New System.Drawing.Point(375, 400)
        Me.Family_Panel.Name = "Family_Panel"
        Me.Family_Panel.Size = New System.Drawing.Size(110, 128)
        Me.Family_Panel.TabIndex = 435
        Me.Family_Panel.TabStop = False
        Me.Family_Panel.Text = "Family"
        '
        'Fam_Archive
        '
        Me.Fam_Archive.AutoSize = True
        Me.Fam_Archive.BackColor = System.Drawing.SystemColors.Control
        Me.Fam_Archive.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Fam_Archive.Location = New System.Drawing.Point(14, 99)
        Me.Fam_Archive.Name = "Fam_Archive"
        Me.Fam_Archive.Size = New System.Drawing.Size(80, 20)
        Me.Fam_Archive.TabIndex = 14
        Me.Fam_Archive.Text = "Archived"
        Me.Fam_Archive.UseVisualStyleBackColor = False
        '
        'Fam_Prospect
        '
        Me.Fam_Prospect.AutoSize = True
        Me.Fam_Prospect.BackColor = System.Drawing.SystemColors.Control
        Me.Fam_Prospect.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Fam_Prospect.Location = New System.Drawing.Point(14, 73)
        Me.Fam_Prospect.Name = "Fam_Prospect"
        Me.Fam_Prospect.Size = New System.Drawing.Size(81, 20)
        Me.Fam_Prospect.TabIndex = 13
        Me.Fam_Prospect.Text = "Prospect"
        Me.Fam_Prospect.UseVisualStyleBackColor = False
        '
        'Fam_Privacy
        '
        Me.Fam_Privacy.AutoSize = True
        Me.Fam_Privacy.BackColor = System.Drawing.SystemColors.Control
        Me.Fam_Privacy.Checked = True
        Me.Fam_Privacy.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Fam_Privacy.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Fam_Privacy.Location = New System.Drawing.Point(14, 47)
        Me.Fam_Privacy.Name = "Fam_Privacy"
        Me.Fam_Privacy.Size = New System.Drawing.Size(72, 20)
        Me.Fam_Privacy.TabIndex = 12
        Me.Fam_Privacy.Text = "Privacy"
        Me.Fam_Privacy.UseVisualStyleBackColor = False
        '
        'Fam_Active
        '
        Me.Fam_Active.AutoSize = True
        Me.Fam_Active.BackColor = System.Drawing.SystemColors.Control
        Me.Fam_Active.Checked = True
        Me.Fam_Active.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Fam_Active.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Fam_Active.Location = New System.Drawing.Point(14, 21)
        Me.Fam_Active.Name = "Fam_Active"
        Me.Fam_Active.Size = New System.Drawing.Size(64, 20)
        Me.Fam_Active.TabIndex = 11
        Me.Fam_Active.Text = "Active"
        Me.Fam_Active.UseVisualStyleBackColor = False
        '
        'btn_remove
        '
        Me.btn_remove.Enabled = False
        Me.btn_remove.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_remove.Image = CType(resources.GetObject("btn_remove.Image"), System.Drawing.Image)
        Me.btn_remove.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_remove.Location = New System.Drawing.Point(375, 153)
        Me.btn_remove.Name = "btn_remove"
        Me.btn_remove.Size = New System.Drawing.Size(110, 43)
        Me.btn_remove.TabIndex = 4
        Me.btn_remove.Text = "&Remove"
        Me.btn_remove.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_remove.UseVisualStyleBackColor = True
        '
        'btn_Help
        '
        Me.btn_Help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Help.Image = CType(resources.GetObject("btn_Help.Image"), System.Drawing.Image)
        Me.btn_Help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Help.Location = New System.Drawing.Point(689, 534)
        Me.btn_Help.Name = "btn_Help"
        Me.btn_Help.Size = New System.Drawing.Size(110, 43)
        Me.btn_Help.TabIndex = 16
        Me.btn_Help.Text = "&Help"
        Me.btn_Help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Help.UseVisualStyleBackColor = True
        '
        'btn_close
        '
        Me.btn_close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_close.Image = CType(resources.GetObject("btn_close.Image"), System.Drawing.Image)
        Me.btn_close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_close.Location = New System.Drawing.Point(805, 534)
        Me.btn_close.Name = "btn_close"
        Me.btn_close.Size = New System.Drawing.Size(110, 43)
        Me.btn_close.TabIndex = 0
        Me.btn_close.Text = "&Close"
        Me.btn_close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_close.UseVisualStyleBackColor = True
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.DataPropertyName = "backup_date"
        DataGridViewCellStyle1.Format = "f"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.DataGridViewTextBoxColumn13.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewTextBoxColumn13.HeaderText = "Date"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = True
        Me.DataGridViewTextBoxColumn13.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn13.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn13.Width = 210
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.DataPropertyName = "backup_where"
        Me.DataGridViewTextBoxColumn14.HeaderText = "Type"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.ReadOnly = True
        Me.DataGridViewTextBoxColumn14.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn14.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn14.Width = 110
        '
        'Column1
        '
        Me.Column1.HeaderText = "Group_type_id"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Visible = False
        '
        'Column2
        '
        Me.Column2.HeaderText = "Group_id"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Visible = False
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "backup_date"
        DataGridViewCellStyle2.Format = "f"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewTextBoxColumn1.HeaderText = "Date"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn1.Width = 210
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "backup_where"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Type"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn2.Width = 110
        '
        'Reminder
        '
        Me.Reminder.HeaderText = "Days"
        Me.Reminder.Name = "Reminder"
        Me.Reminder.ReadOnly = True
        Me.Reminder.Width = 70
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Group_type_id"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Visible = False
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Group_id"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Visible = False
        '
        'column3
        '
        Me.column3.HeaderText = "individual_active"
        Me.column3.Name = "column3"
        Me.column3.ReadOnly = True
        Me.column3.Visible = False
        '
        'Column4
        '
        Me.Column4.HeaderText = "individual_privacy"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Visible = False
        '
        'Column5
        '
        Me.Column5.HeaderText = "individual_prospect"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Visible = False
        '
        'Column6
        '
        Me.Column6.HeaderText = "individual_archived"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.Visible = False
        '
        'Column7
        '
        Me.Column7.HeaderText = "individual_Contacts"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        Me.Column7.Visible = False
        '
        'Column8
        '
        Me.Column8.HeaderText = "individual_Deceased"
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        Me.Column8.Visible = False
        '
        'Column9
        '
        Me.Column9.HeaderText = "Family_active"
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        Me.Column9.Visible = False
        '
        'Column10
        '
        Me.Column10.HeaderText = "Family_Privacy"
        Me.Column10.Name = "Column10"
        Me.Column10.ReadOnly = True
        Me.Column10.Visible = False
        '
        'Column11
        '
        Me.Column11.HeaderText = "Family_Prospect"
        Me.Column11.Name = "Column11"
        Me.Column11.ReadOnly = True
        Me.Column11.Visible = False
        '
        'Column12
        '
        Me.Column12.HeaderText = "Family_archived"
        Me.Column12.Name = "Column12"
        Me.Column12.ReadOnly = True
        Me.Column12.Visible = False
        '
        'Date_Alerts_Configure
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(927, 585)
        Me.Controls.Add(Me.Family_Panel)
        Me.Controls.Add(Me.Individual_panel)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btn_remove)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Active_Alerts)
        Me.Controls.Add(Me.Available_Groups)
        Me.Controls.Add(Me.btn_Help)
        Me.Controls.Add(Me.btn_close)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Date_Alerts_Configure"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "262"
        Me.Text = "Date Alerts "
        CType(Me.Available_Groups, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Active_Alerts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Individual_panel.ResumeLayout(False)
        Me.Individual_panel.PerformLayout()
        Me.Family_Panel.ResumeLayout(False)
        Me.Family_Panel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_close As System.Windows.Forms.Button
    Friend WithEvents btn_Help As System.Windows.Forms.Button
    Public WithEvents Available_Groups As System.Windows.Forms.DataGridView
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents days_Alert As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Active_Alerts As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btn_add As System.Windows.Forms.Button
    Friend WithEvents btn_remove As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents In_Prospect As System.Windows.Forms.CheckBox
    Friend WithEvents In_Privacy As System.Windows.Forms.CheckBox
    Friend WithEvents In_Active As System.Windows.Forms.CheckBox
    Friend WithEvents In_Archive As System.Windows.Forms.CheckBox
    Friend WithEvents In_Contacts As System.Windows.Forms.CheckBox
    Friend WithEvents Individual_panel As System.Windows.Forms.GroupBox
    Friend WithEvents In_Deceased As System.Windows.Forms.CheckBox
    Friend WithEvents Family_Panel As System.Windows.Forms.GroupBox
    Friend WithEvents Fam_Active As System.Windows.Forms.CheckBox
    Friend WithEvents Fam_Privacy As System.Windows.Forms.CheckBox
    Friend WithEvents Fam_Prospect As System.Windows.Forms.CheckBox
    Friend WithEvents Fam_Archive As System.Windows.Forms.CheckBox
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Reminder As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
