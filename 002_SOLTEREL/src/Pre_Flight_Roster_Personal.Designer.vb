<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pre_Flight_Roster_Personal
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
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Pre_Flight_Roster_Personal))
        Me.Fm_Format = New System.Windows.Forms.RadioButton()
        Me.In_Format = New System.Windows.Forms.RadioButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Finish = New System.Windows.Forms.ListBox()
        Me.Duty_label = New System.Windows.Forms.Label()
        Me.Duty = New System.Windows.Forms.CheckedListBox()
        Me.date_label = New System.Windows.Forms.Label()
        Me.start = New System.Windows.Forms.ListBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Project = New System.Windows.Forms.CheckedListBox()
        Me.Name_List = New System.Windows.Forms.DataGridView()
        Me.DataGridViewCheckBoxColumn2 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Only_Rostered_On = New System.Windows.Forms.RadioButton()
        Me.All_Duties = New System.Windows.Forms.RadioButton()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Btn_Details = New System.Windows.Forms.Button()
        Me.btn_down = New System.Windows.Forms.Button()
        Me.btn_up = New System.Windows.Forms.Button()
        Me.Btn_Team_Setup = New System.Windows.Forms.Button()
        Me.btn_Roster_Setup = New System.Windows.Forms.Button()
        Me.btn_Help = New System.Windows.Forms.Button()
        Me.btn_Process = New System.Windows.Forms.Button()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Display_Tagged = New System.Windows.Forms.RadioButton()
        Me.Display_All = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Btn_Load = New System.Windows.Forms.Button()
        Me.Btn_Save = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Only_Rostered_event = New System.Windows.Forms.RadioButton()
        Me.All_events = New System.Windows.Forms.RadioButton()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Btn_Contact = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Design2 = New System.Windows.Forms.RadioButton()
        Me.Design1 = New System.Windows.Forms.RadioButton()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btn_duty_Untag = New System.Windows.Forms.Button()
        Me.btn_untag = New System.Windows.Forms.Button()
        Me.btn_tag = New System.Windows.Forms.Button()
        CType(Me.Name_List, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Fm_Format
        '
        Me.Fm_Format.AutoSize = True
        Me.Fm_Format.Checked = True
        Me.Fm_Format.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Fm_Format.Location = New System.Drawing.Point(21, 259)
        Me.Fm_Format.Name = "Fm_Format"
        Me.Fm_Format.Size = New System.Drawing.Size(66, 20)
        Me.Fm_Format.TabIndex = 6
        Me.Fm_Format.TabStop = True
        Me.Fm_Format.Text = "Family"
        Me.Fm_Format.UseVisualStyleBackColor = True
        '
        'In_Format
        '
        Me.In_Format.AutoSize = True
        Me.In_Format.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.In_Format.Location = New System.Drawing.Point(21, 285)
        Me.In_Format.Name = "In_Format"
        Me.In_Format.Size = New System.Drawing.Size(83, 20)
        Me.In_Format.TabIndex = 7
        Me.In_Format.Text = "Individual"
        Me.In_Format.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(18, 240)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(50, 16)
        Me.Label6.TabIndex = 402
        Me.Label6.Text = "Format"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Enabled = False
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(822, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(25, 16)
        Me.Label4.TabIndex = 412
        Me.Label4.Text = "To"
        '
        'Finish
        '
        Me.Finish.ColumnWidth = 75
        Me.Finish.Enabled = False
        Me.Finish.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Finish.FormattingEnabled = True
        Me.Finish.ItemHeight = 16
        Me.Finish.Location = New System.Drawing.Point(825, 28)
        Me.Finish.Name = "Finish"
        Me.Finish.Size = New System.Drawing.Size(110, 196)
        Me.Finish.TabIndex = 5
        '
        'Duty_label
        '
        Me.Duty_label.AutoSize = True
        Me.Duty_label.Enabled = False
        Me.Duty_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Duty_label.Location = New System.Drawing.Point(207, 10)
        Me.Duty_label.Name = "Duty_label"
        Me.Duty_label.Size = New System.Drawing.Size(35, 16)
        Me.Duty_label.TabIndex = 410
        Me.Duty_label.Text = "Duty"
        '
        'Duty
        '
        Me.Duty.CheckOnClick = True
        Me.Duty.Enabled = False
        Me.Duty.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Duty.FormattingEnabled = True
        Me.Duty.Location = New System.Drawing.Point(210, 29)
        Me.Duty.Name = "Duty"
        Me.Duty.Size = New System.Drawing.Size(378, 208)
        Me.Duty.TabIndex = 1
        '
        'date_label
        '
        Me.date_label.AutoSize = True
        Me.date_label.Enabled = False
        Me.date_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.date_label.Location = New System.Drawing.Point(706, 9)
        Me.date_label.Name = "date_label"
        Me.date_label.Size = New System.Drawing.Size(39, 16)
        Me.date_label.TabIndex = 408
        Me.date_label.Text = "From"
        '
        'start
        '
        Me.start.ColumnWidth = 75
        Me.start.Enabled = False
        Me.start.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.start.FormattingEnabled = True
        Me.start.ItemHeight = 16
        Me.start.Location = New System.Drawing.Point(709, 28)
        Me.start.Name = "start"
        Me.start.Size = New System.Drawing.Size(110, 196)
        Me.start.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(9, 10)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(42, 16)
        Me.Label3.TabIndex = 406
        Me.Label3.Text = "Event"
        '
        'Project
        '
        Me.Project.CheckOnClick = True
        Me.Project.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Project.FormattingEnabled = True
        Me.Project.Location = New System.Drawing.Point(12, 29)
        Me.Project.Name = "Project"
        Me.Project.Size = New System.Drawing.Size(192, 208)
        Me.Project.TabIndex = 0
        '
        'Name_List
        '
        Me.Name_List.AllowUserToAddRows = False
        Me.Name_List.AllowUserToDeleteRows = False
        Me.Name_List.AllowUserToResizeRows = False
        Me.Name_List.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle26.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle26.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle26.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle26.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle26.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Name_List.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle26
        Me.Name_List.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Name_List.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewCheckBoxColumn2, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.Column4, Me.Column1})
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle27.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle27.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle27.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle27.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle27.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Name_List.DefaultCellStyle = DataGridViewCellStyle27
        Me.Name_List.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Name_List.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.Name_List.Location = New System.Drawing.Point(210, 257)
        Me.Name_List.MultiSelect = False
        Me.Name_List.Name = "Name_List"
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle28.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle28.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle28.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle28.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle28.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Name_List.RowHeadersDefaultCellStyle = DataGridViewCellStyle28
        Me.Name_List.RowHeadersVisible = False
        Me.Name_List.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Name_List.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Name_List.Size = New System.Drawing.Size(609, 305)
        Me.Name_List.TabIndex = 14
        '
        'DataGridViewCheckBoxColumn2
        '
        Me.DataGridViewCheckBoxColumn2.HeaderText = "Tag"
        Me.DataGridViewCheckBoxColumn2.Name = "DataGridViewCheckBoxColumn2"
        Me.DataGridViewCheckBoxColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewCheckBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewCheckBoxColumn2.Width = 50
        '
        'DataGridViewTextBoxColumn4
        '
        DataGridViewCellStyle29.Format = "f"
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle29
        Me.DataGridViewTextBoxColumn4.HeaderText = "Surname"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 172
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "backup_date"
        Me.DataGridViewTextBoxColumn5.HeaderText = "Given"
        Me.DataGridViewTextBoxColumn5.MaxInputLength = 10
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 365
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn6.Visible = False
        '
        'Column4
        '
        Me.Column4.HeaderText = "Family_Id"
        Me.Column4.Name = "Column4"
        Me.Column4.Visible = False
        '
        'Column1
        '
        Me.Column1.HeaderText = "Rosterd On"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(207, 238)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(173, 16)
        Me.Label5.TabIndex = 416
        Me.Label5.Text = "Available People on Roster"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(4, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 16)
        Me.Label1.TabIndex = 417
        Me.Label1.Text = "Duty Display"
        '
        'Only_Rostered_On
        '
        Me.Only_Rostered_On.AutoSize = True
        Me.Only_Rostered_On.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Only_Rostered_On.Location = New System.Drawing.Point(7, 48)
        Me.Only_Rostered_On.Name = "Only_Rostered_On"
        Me.Only_Rostered_On.Size = New System.Drawing.Size(173, 20)
        Me.Only_Rostered_On.TabIndex = 11
        Me.Only_Rostered_On.Text = "Only Duties Rostered On"
        Me.Only_Rostered_On.UseVisualStyleBackColor = True
        '
        'All_Duties
        '
        Me.All_Duties.AutoSize = True
        Me.All_Duties.Checked = True
        Me.All_Duties.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.All_Duties.Location = New System.Drawing.Point(7, 22)
        Me.All_Duties.Name = "All_Duties"
        Me.All_Duties.Size = New System.Drawing.Size(82, 20)
        Me.All_Duties.TabIndex = 10
        Me.All_Duties.TabStop = True
        Me.All_Duties.Text = "All Duties"
        Me.All_Duties.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Enabled = False
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(591, 10)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(72, 16)
        Me.Label7.TabIndex = 420
        Me.Label7.Text = "Duty Order"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Only_Rostered_On)
        Me.Panel1.Controls.Add(Me.All_Duties)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Enabled = False
        Me.Panel1.Location = New System.Drawing.Point(14, 404)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(183, 68)
        Me.Panel1.TabIndex = 424
        '
        'Btn_Details
        '
        Me.Btn_Details.Enabled = False
        Me.Btn_Details.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Details.Image = CType(resources.GetObject("Btn_Details.Image"), System.Drawing.Image)
        Me.Btn_Details.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Details.Location = New System.Drawing.Point(825, 257)
        Me.Btn_Details.Name = "Btn_Details"
        Me.Btn_Details.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Details.TabIndex = 15
        Me.Btn_Details.Text = "Details"
        Me.Btn_Details.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Details.UseVisualStyleBackColor = True
        '
        'btn_down
        '
        Me.btn_down.Enabled = False
        Me.btn_down.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_down.Image = CType(resources.GetObject("btn_down.Image"), System.Drawing.Image)
        Me.btn_down.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_down.Location = New System.Drawing.Point(594, 77)
        Me.btn_down.Name = "btn_down"
        Me.btn_down.Size = New System.Drawing.Size(110, 43)
        Me.btn_down.TabIndex = 3
        Me.btn_down.Text = "Down"
        Me.btn_down.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_down.UseVisualStyleBackColor = True
        '
        'btn_up
        '
        Me.btn_up.Enabled = False
        Me.btn_up.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_up.Image = CType(resources.GetObject("btn_up.Image"), System.Drawing.Image)
        Me.btn_up.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_up.Location = New System.Drawing.Point(594, 28)
        Me.btn_up.Name = "btn_up"
        Me.btn_up.Size = New System.Drawing.Size(110, 43)
        Me.btn_up.TabIndex = 2
        Me.btn_up.Text = "Up"
        Me.btn_up.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_up.UseVisualStyleBackColor = True
        '
        'Btn_Team_Setup
        '
        Me.Btn_Team_Setup.Enabled = False
        Me.Btn_Team_Setup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Team_Setup.Image = CType(resources.GetObject("Btn_Team_Setup.Image"), System.Drawing.Image)
        Me.Btn_Team_Setup.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Team_Setup.Location = New System.Drawing.Point(361, 568)
        Me.Btn_Team_Setup.Name = "Btn_Team_Setup"
        Me.Btn_Team_Setup.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Team_Setup.TabIndex = 22
        Me.Btn_Team_Setup.Text = "Team" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Setup"
        Me.Btn_Team_Setup.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Team_Setup.UseVisualStyleBackColor = True
        '
        'btn_Roster_Setup
        '
        Me.btn_Roster_Setup.Enabled = False
        Me.btn_Roster_Setup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Roster_Setup.Image = CType(resources.GetObject("btn_Roster_Setup.Image"), System.Drawing.Image)
        Me.btn_Roster_Setup.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Roster_Setup.Location = New System.Drawing.Point(593, 568)
        Me.btn_Roster_Setup.Name = "btn_Roster_Setup"
        Me.btn_Roster_Setup.Size = New System.Drawing.Size(110, 43)
        Me.btn_Roster_Setup.TabIndex = 20
        Me.btn_Roster_Setup.Text = "Roster" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Design"
        Me.btn_Roster_Setup.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Roster_Setup.UseVisualStyleBackColor = True
        '
        'btn_Help
        '
        Me.btn_Help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Help.Image = CType(resources.GetObject("btn_Help.Image"), System.Drawing.Image)
        Me.btn_Help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Help.Location = New System.Drawing.Point(13, 568)
        Me.btn_Help.Name = "btn_Help"
        Me.btn_Help.Size = New System.Drawing.Size(110, 43)
        Me.btn_Help.TabIndex = 25
        Me.btn_Help.Text = "&Help"
        Me.btn_Help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Help.UseVisualStyleBackColor = True
        '
        'btn_Process
        '
        Me.btn_Process.Enabled = False
        Me.btn_Process.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Process.Image = CType(resources.GetObject("btn_Process.Image"), System.Drawing.Image)
        Me.btn_Process.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Process.Location = New System.Drawing.Point(825, 568)
        Me.btn_Process.Name = "btn_Process"
        Me.btn_Process.Size = New System.Drawing.Size(110, 43)
        Me.btn_Process.TabIndex = 18
        Me.btn_Process.Text = "Con&tinue"
        Me.btn_Process.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Process.UseVisualStyleBackColor = True
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Cancel.Image = CType(resources.GetObject("btn_Cancel.Image"), System.Drawing.Image)
        Me.btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Cancel.Location = New System.Drawing.Point(709, 568)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(110, 43)
        Me.btn_Cancel.TabIndex = 19
        Me.btn_Cancel.Text = "C&ancel"
        Me.btn_Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Cancel.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Display_Tagged)
        Me.Panel2.Controls.Add(Me.Display_All)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Enabled = False
        Me.Panel2.Location = New System.Drawing.Point(14, 486)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(183, 70)
        Me.Panel2.TabIndex = 425
        '
        'Display_Tagged
        '
        Me.Display_Tagged.AutoSize = True
        Me.Display_Tagged.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Display_Tagged.Location = New System.Drawing.Point(7, 48)
        Me.Display_Tagged.Name = "Display_Tagged"
        Me.Display_Tagged.Size = New System.Drawing.Size(105, 20)
        Me.Display_Tagged.TabIndex = 13
        Me.Display_Tagged.Text = "Only Tagged"
        Me.Display_Tagged.UseVisualStyleBackColor = True
        '
        'Display_All
        '
        Me.Display_All.AutoSize = True
        Me.Display_All.Checked = True
        Me.Display_All.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Display_All.Location = New System.Drawing.Point(7, 22)
        Me.Display_All.Name = "Display_All"
        Me.Display_All.Size = New System.Drawing.Size(120, 20)
        Me.Display_All.TabIndex = 12
        Me.Display_All.TabStop = True
        Me.Display_All.Text = "All Rostered On"
        Me.Display_All.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(4, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(112, 16)
        Me.Label2.TabIndex = 417
        Me.Label2.Text = "People to Include"
        '
        'Btn_Load
        '
        Me.Btn_Load.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Load.Image = CType(resources.GetObject("Btn_Load.Image"), System.Drawing.Image)
        Me.Btn_Load.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Load.Location = New System.Drawing.Point(245, 568)
        Me.Btn_Load.Name = "Btn_Load"
        Me.Btn_Load.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Load.TabIndex = 23
        Me.Btn_Load.Text = "&Load"
        Me.Btn_Load.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Load.UseVisualStyleBackColor = True
        '
        'Btn_Save
        '
        Me.Btn_Save.Enabled = False
        Me.Btn_Save.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Save.Image = CType(resources.GetObject("Btn_Save.Image"), System.Drawing.Image)
        Me.Btn_Save.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Save.Location = New System.Drawing.Point(129, 568)
        Me.Btn_Save.Name = "Btn_Save"
        Me.Btn_Save.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Save.TabIndex = 24
        Me.Btn_Save.Text = "Sa&ve"
        Me.Btn_Save.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Save.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Only_Rostered_event)
        Me.Panel3.Controls.Add(Me.All_events)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Enabled = False
        Me.Panel3.Location = New System.Drawing.Point(14, 321)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(183, 67)
        Me.Panel3.TabIndex = 458
        '
        'Only_Rostered_event
        '
        Me.Only_Rostered_event.AutoSize = True
        Me.Only_Rostered_event.Checked = True
        Me.Only_Rostered_event.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Only_Rostered_event.Location = New System.Drawing.Point(7, 48)
        Me.Only_Rostered_event.Name = "Only_Rostered_event"
        Me.Only_Rostered_event.Size = New System.Drawing.Size(176, 20)
        Me.Only_Rostered_event.TabIndex = 9
        Me.Only_Rostered_event.TabStop = True
        Me.Only_Rostered_event.Text = "Only Events Rostered On"
        Me.Only_Rostered_event.UseVisualStyleBackColor = True
        '
        'All_events
        '
        Me.All_events.AutoSize = True
        Me.All_events.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.All_events.Location = New System.Drawing.Point(7, 22)
        Me.All_events.Name = "All_events"
        Me.All_events.Size = New System.Drawing.Size(85, 20)
        Me.All_events.TabIndex = 8
        Me.All_events.Text = "All Events"
        Me.All_events.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(4, 3)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(91, 16)
        Me.Label8.TabIndex = 417
        Me.Label8.Text = "Event Display"
        '
        'Btn_Contact
        '
        Me.Btn_Contact.Enabled = False
        Me.Btn_Contact.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Contact.Image = CType(resources.GetObject("Btn_Contact.Image"), System.Drawing.Image)
        Me.Btn_Contact.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Contact.Location = New System.Drawing.Point(477, 568)
        Me.Btn_Contact.Name = "Btn_Contact"
        Me.Btn_Contact.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Contact.TabIndex = 21
        Me.Btn_Contact.Text = "Contact" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Setup"
        Me.Btn_Contact.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Contact.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Design2)
        Me.Panel4.Controls.Add(Me.Design1)
        Me.Panel4.Controls.Add(Me.Label9)
        Me.Panel4.Enabled = False
        Me.Panel4.Location = New System.Drawing.Point(828, 485)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(110, 77)
        Me.Panel4.TabIndex = 459
        '
        'Design2
        '
        Me.Design2.AutoSize = True
        Me.Design2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Design2.Location = New System.Drawing.Point(6, 54)
        Me.Design2.Name = "Design2"
        Me.Design2.Size = New System.Drawing.Size(99, 20)
        Me.Design2.TabIndex = 17
        Me.Design2.Text = "Duty / Dates"
        Me.Design2.UseVisualStyleBackColor = True
        '
        'Design1
        '
        Me.Design1.AutoSize = True
        Me.Design1.Checked = True
        Me.Design1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Design1.Location = New System.Drawing.Point(6, 28)
        Me.Design1.Name = "Design1"
        Me.Design1.Size = New System.Drawing.Size(99, 20)
        Me.Design1.TabIndex = 16
        Me.Design1.TabStop = True
        Me.Design1.Text = "Dates / Duty"
        Me.Design1.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(3, 9)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(90, 16)
        Me.Label9.TabIndex = 406
        Me.Label9.Text = "Row / Column"
        '
        'Button1
        '
        Me.Button1.Enabled = False
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.Location = New System.Drawing.Point(563, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(24, 24)
        Me.Button1.TabIndex = 27
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.UseVisualStyleBackColor = True
        '
        'btn_duty_Untag
        '
        Me.btn_duty_Untag.Enabled = False
        Me.btn_duty_Untag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_duty_Untag.Image = CType(resources.GetObject("btn_duty_Untag.Image"), System.Drawing.Image)
        Me.btn_duty_Untag.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_duty_Untag.Location = New System.Drawing.Point(540, 3)
        Me.btn_duty_Untag.Name = "btn_duty_Untag"
        Me.btn_duty_Untag.Size = New System.Drawing.Size(24, 24)
        Me.btn_duty_Untag.TabIndex = 26
        Me.btn_duty_Untag.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_duty_Untag.UseVisualStyleBackColor = True
        '
        'btn_untag
        '
        Me.btn_untag.Enabled = False
        Me.btn_untag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_untag.Image = CType(resources.GetObject("btn_untag.Image"), System.Drawing.Image)
        Me.btn_untag.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_untag.Location = New System.Drawing.Point(795, 232)
        Me.btn_untag.Name = "btn_untag"
        Me.btn_untag.Size = New System.Drawing.Size(24, 24)
        Me.btn_untag.TabIndex = 29
        Me.btn_untag.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_untag.UseVisualStyleBackColor = True
        '
        'btn_tag
        '
        Me.btn_tag.Enabled = False
        Me.btn_tag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_tag.Image = CType(resources.GetObject("btn_tag.Image"), System.Drawing.Image)
        Me.btn_tag.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_tag.Location = New System.Drawing.Point(772, 232)
        Me.btn_tag.Name = "btn_tag"
        Me.btn_tag.Size = New System.Drawing.Size(24, 24)
        Me.btn_tag.TabIndex = 28
        Me.btn_tag.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_tag.UseVisualStyleBackColor = True
        '
        'Pre_Flight_Roster_Personal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(948, 618)
        Me.ControlBox = False
        Me.Controls.Add(Me.btn_untag)
        Me.Controls.Add(Me.btn_tag)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btn_duty_Untag)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Btn_Contact)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Btn_Load)
        Me.Controls.Add(Me.Btn_Save)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Btn_Details)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Name_List)
        Me.Controls.Add(Me.btn_down)
        Me.Controls.Add(Me.btn_up)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Finish)
        Me.Controls.Add(Me.Duty_label)
        Me.Controls.Add(Me.Duty)
        Me.Controls.Add(Me.date_label)
        Me.Controls.Add(Me.start)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Project)
        Me.Controls.Add(Me.Fm_Format)
        Me.Controls.Add(Me.In_Format)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Btn_Team_Setup)
        Me.Controls.Add(Me.btn_Roster_Setup)
        Me.Controls.Add(Me.btn_Help)
        Me.Controls.Add(Me.btn_Process)
        Me.Controls.Add(Me.btn_Cancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Pre_Flight_Roster_Personal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "182"
        Me.Text = "Personal Roster Options"
        CType(Me.Name_List, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_Help As System.Windows.Forms.Button
    Friend WithEvents btn_Process As System.Windows.Forms.Button
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents btn_Roster_Setup As System.Windows.Forms.Button
    Friend WithEvents Btn_Team_Setup As System.Windows.Forms.Button
    Friend WithEvents Fm_Format As System.Windows.Forms.RadioButton
    Friend WithEvents In_Format As System.Windows.Forms.RadioButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btn_down As System.Windows.Forms.Button
    Friend WithEvents btn_up As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Finish As System.Windows.Forms.ListBox
    Friend WithEvents Duty_label As System.Windows.Forms.Label
    Friend WithEvents Duty As System.Windows.Forms.CheckedListBox
    Friend WithEvents date_label As System.Windows.Forms.Label
    Friend WithEvents start As System.Windows.Forms.ListBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Project As System.Windows.Forms.CheckedListBox
    Private WithEvents Name_List As System.Windows.Forms.DataGridView
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Only_Rostered_On As System.Windows.Forms.RadioButton
    Friend WithEvents All_Duties As System.Windows.Forms.RadioButton
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Btn_Details As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents DataGridViewCheckBoxColumn2 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Display_Tagged As System.Windows.Forms.RadioButton
    Friend WithEvents Display_All As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Btn_Load As System.Windows.Forms.Button
    Friend WithEvents Btn_Save As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Only_Rostered_event As System.Windows.Forms.RadioButton
    Friend WithEvents All_events As System.Windows.Forms.RadioButton
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Btn_Contact As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Design2 As System.Windows.Forms.RadioButton
    Friend WithEvents Design1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btn_duty_Untag As System.Windows.Forms.Button
    Friend WithEvents btn_untag As System.Windows.Forms.Button
    Friend WithEvents btn_tag As System.Windows.Forms.Button

End Class
