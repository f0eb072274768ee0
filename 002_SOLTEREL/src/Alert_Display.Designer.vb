<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Alert_Display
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Alert_Display))
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Date_Alert_Displays = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn80 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn81 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn82 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.CarePlus_Alert_Displays = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SMS_Email_Alert_Displays = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Btn_Email_Queue = New System.Windows.Forms.Button()
        Me.Btn_Sms_Queue = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.btn_button = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Btn_Open_Dash = New System.Windows.Forms.Button()
        Me.Venue_Alert_Display = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Asset_Alert_Display = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.Date_Alert_Displays, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CarePlus_Alert_Displays, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SMS_Email_Alert_Displays, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Venue_Alert_Display, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Asset_Alert_Display, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Date_Alert_Displays
        '
        Me.Date_Alert_Displays.AllowUserToAddRows = False
        Me.Date_Alert_Displays.AllowUserToDeleteRows = False
        Me.Date_Alert_Displays.AllowUserToResizeColumns = False
        Me.Date_Alert_Displays.AllowUserToResizeRows = False
        Me.Date_Alert_Displays.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Date_Alert_Displays.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Date_Alert_Displays.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn80, Me.DataGridViewTextBoxColumn81, Me.DataGridViewTextBoxColumn82, Me.Column1})
        Me.Date_Alert_Displays.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Date_Alert_Displays.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.Date_Alert_Displays.Location = New System.Drawing.Point(16, 187)
        Me.Date_Alert_Displays.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Date_Alert_Displays.MultiSelect = False
        Me.Date_Alert_Displays.Name = "Date_Alert_Displays"
        Me.Date_Alert_Displays.ReadOnly = True
        Me.Date_Alert_Displays.RowHeadersVisible = False
        Me.Date_Alert_Displays.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Date_Alert_Displays.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Date_Alert_Displays.Size = New System.Drawing.Size(371, 108)
        Me.Date_Alert_Displays.TabIndex = 1
        '
        'DataGridViewTextBoxColumn80
        '
        Me.DataGridViewTextBoxColumn80.DataPropertyName = "backup_date"
        DataGridViewCellStyle1.Format = "f"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.DataGridViewTextBoxColumn80.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewTextBoxColumn80.HeaderText = "Date Alerts"
        Me.DataGridViewTextBoxColumn80.Name = "DataGridViewTextBoxColumn80"
        Me.DataGridViewTextBoxColumn80.ReadOnly = True
        Me.DataGridViewTextBoxColumn80.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn80.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn80.Width = 280
        '
        'DataGridViewTextBoxColumn81
        '
        Me.DataGridViewTextBoxColumn81.DataPropertyName = "backup_where"
        Me.DataGridViewTextBoxColumn81.HeaderText = "Total"
        Me.DataGridViewTextBoxColumn81.Name = "DataGridViewTextBoxColumn81"
        Me.DataGridViewTextBoxColumn81.ReadOnly = True
        Me.DataGridViewTextBoxColumn81.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn81.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn81.Width = 70
        '
        'DataGridViewTextBoxColumn82
        '
        Me.DataGridViewTextBoxColumn82.HeaderText = "Cat_id"
        Me.DataGridViewTextBoxColumn82.Name = "DataGridViewTextBoxColumn82"
        Me.DataGridViewTextBoxColumn82.ReadOnly = True
        Me.DataGridViewTextBoxColumn82.Visible = False
        Me.DataGridViewTextBoxColumn82.Width = 120
        '
        'Column1
        '
        Me.Column1.HeaderText = "Group_id"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(187, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(182, 31)
        Me.Label1.TabIndex = 431
        Me.Label1.Text = "Current Alerts"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(384, 6)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(53, 51)
        Me.PictureBox2.TabIndex = 432
        Me.PictureBox2.TabStop = False
        '
        'CarePlus_Alert_Displays
        '
        Me.CarePlus_Alert_Displays.AllowUserToAddRows = False
        Me.CarePlus_Alert_Displays.AllowUserToDeleteRows = False
        Me.CarePlus_Alert_Displays.AllowUserToResizeColumns = False
        Me.CarePlus_Alert_Displays.AllowUserToResizeRows = False
        Me.CarePlus_Alert_Displays.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CarePlus_Alert_Displays.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.CarePlus_Alert_Displays.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.Column2, Me.Column10})
        Me.CarePlus_Alert_Displays.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.CarePlus_Alert_Displays.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.CarePlus_Alert_Displays.Location = New System.Drawing.Point(16, 71)
        Me.CarePlus_Alert_Displays.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CarePlus_Alert_Displays.MultiSelect = False
        Me.CarePlus_Alert_Displays.Name = "CarePlus_Alert_Displays"
        Me.CarePlus_Alert_Displays.ReadOnly = True
        Me.CarePlus_Alert_Displays.RowHeadersVisible = False
        Me.CarePlus_Alert_Displays.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.CarePlus_Alert_Displays.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.CarePlus_Alert_Displays.Size = New System.Drawing.Size(371, 108)
        Me.CarePlus_Alert_Displays.TabIndex = 433
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "backup_date"
        DataGridViewCellStyle2.Format = "f"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewTextBoxColumn1.HeaderText = "Child Safe Alerts"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn1.Width = 280
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "backup_where"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Total"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn2.Width = 70
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Compliance_id"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Visible = False
        Me.DataGridViewTextBoxColumn3.Width = 120
        '
        'Column2
        '
        Me.Column2.HeaderText = "Event_id"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Visible = False
        '
        'Column10
        '
        Me.Column10.HeaderText = "Display_id"
        Me.Column10.Name = "Column10"
        Me.Column10.ReadOnly = True
        Me.Column10.Visible = False
        '
        'SMS_Email_Alert_Displays
        '
        Me.SMS_Email_Alert_Displays.AllowUserToAddRows = False
        Me.SMS_Email_Alert_Displays.AllowUserToDeleteRows = False
        Me.SMS_Email_Alert_Displays.AllowUserToResizeColumns = False
        Me.SMS_Email_Alert_Displays.AllowUserToResizeRows = False
        Me.SMS_Email_Alert_Displays.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SMS_Email_Alert_Displays.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.SMS_Email_Alert_Displays.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6})
        Me.SMS_Email_Alert_Displays.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.SMS_Email_Alert_Displays.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.SMS_Email_Alert_Displays.Location = New System.Drawing.Point(16, 419)
        Me.SMS_Email_Alert_Displays.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SMS_Email_Alert_Displays.MultiSelect = False
        Me.SMS_Email_Alert_Displays.Name = "SMS_Email_Alert_Displays"
        Me.SMS_Email_Alert_Displays.ReadOnly = True
        Me.SMS_Email_Alert_Displays.RowHeadersVisible = False
        Me.SMS_Email_Alert_Displays.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.SMS_Email_Alert_Displays.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.SMS_Email_Alert_Displays.Size = New System.Drawing.Size(371, 108)
        Me.SMS_Email_Alert_Displays.TabIndex = 435
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "backup_date"
        DataGridViewCellStyle3.Format = "f"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn4.HeaderText = "SMS & Email Alerts"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn4.Width = 280
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "backup_where"
        Me.DataGridViewTextBoxColumn5.HeaderText = "Total"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn5.Width = 70
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "Cat_id"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Visible = False
        Me.DataGridViewTextBoxColumn6.Width = 120
        '
        'Btn_Email_Queue
        '
        Me.Btn_Email_Queue.Enabled = False
        Me.Btn_Email_Queue.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Email_Queue.Image = CType(resources.GetObject("Btn_Email_Queue.Image"), System.Drawing.Image)
        Me.Btn_Email_Queue.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Email_Queue.Location = New System.Drawing.Point(426, 71)
        Me.Btn_Email_Queue.Name = "Btn_Email_Queue"
        Me.Btn_Email_Queue.Size = New System.Drawing.Size(125, 43)
        Me.Btn_Email_Queue.TabIndex = 441
        Me.Btn_Email_Queue.Text = "Email Queue"
        Me.Btn_Email_Queue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Email_Queue.UseVisualStyleBackColor = True
        '
        'Btn_Sms_Queue
        '
        Me.Btn_Sms_Queue.Enabled = False
        Me.Btn_Sms_Queue.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Sms_Queue.Image = CType(resources.GetObject("Btn_Sms_Queue.Image"), System.Drawing.Image)
        Me.Btn_Sms_Queue.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Sms_Queue.Location = New System.Drawing.Point(426, 120)
        Me.Btn_Sms_Queue.Name = "Btn_Sms_Queue"
        Me.Btn_Sms_Queue.Size = New System.Drawing.Size(125, 43)
        Me.Btn_Sms_Queue.TabIndex = 440
        Me.Btn_Sms_Queue.Text = "SMS Queue"
        Me.Btn_Sms_Queue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Sms_Queue.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.Location = New System.Drawing.Point(426, 218)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(125, 43)
        Me.Button2.TabIndex = 442
        Me.Button2.Text = "&Help"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.UseVisualStyleBackColor = True
        '
        'btn_button
        '
        Me.btn_button.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_button.Image = CType(resources.GetObject("btn_button.Image"), System.Drawing.Image)
        Me.btn_button.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_button.Location = New System.Drawing.Point(426, 267)
        Me.btn_button.Name = "btn_button"
        Me.btn_button.Size = New System.Drawing.Size(125, 43)
        Me.btn_button.TabIndex = 443
        Me.btn_button.Text = "&Close"
        Me.btn_button.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_button.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(-10, 58)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(600, 3)
        Me.GroupBox1.TabIndex = 444
        Me.GroupBox1.TabStop = False
        '
        'Btn_Open_Dash
        '
        Me.Btn_Open_Dash.Enabled = False
        Me.Btn_Open_Dash.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Open_Dash.Image = CType(resources.GetObject("Btn_Open_Dash.Image"), System.Drawing.Image)
        Me.Btn_Open_Dash.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Open_Dash.Location = New System.Drawing.Point(426, 169)
        Me.Btn_Open_Dash.Name = "Btn_Open_Dash"
        Me.Btn_Open_Dash.Size = New System.Drawing.Size(125, 43)
        Me.Btn_Open_Dash.TabIndex = 449
        Me.Btn_Open_Dash.Text = "Dashboard"
        Me.Btn_Open_Dash.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Open_Dash.UseVisualStyleBackColor = True
        '
        'Venue_Alert_Display
        '
        Me.Venue_Alert_Display.AllowUserToAddRows = False
        Me.Venue_Alert_Display.AllowUserToDeleteRows = False
        Me.Venue_Alert_Display.AllowUserToResizeColumns = False
        Me.Venue_Alert_Display.AllowUserToResizeRows = False
        Me.Venue_Alert_Display.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Venue_Alert_Display.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Venue_Alert_Display.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn10})
        Me.Venue_Alert_Display.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Venue_Alert_Display.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.Venue_Alert_Display.Location = New System.Drawing.Point(16, 303)
        Me.Venue_Alert_Display.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Venue_Alert_Display.MultiSelect = False
        Me.Venue_Alert_Display.Name = "Venue_Alert_Display"
        Me.Venue_Alert_Display.ReadOnly = True
        Me.Venue_Alert_Display.RowHeadersVisible = False
        Me.Venue_Alert_Display.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Venue_Alert_Display.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Venue_Alert_Display.Size = New System.Drawing.Size(371, 108)
        Me.Venue_Alert_Display.TabIndex = 448
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "backup_date"
        DataGridViewCellStyle4.Format = "f"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridViewTextBoxColumn7.HeaderText = "Venue Booking Alerts"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn7.Width = 280
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "backup_where"
        Me.DataGridViewTextBoxColumn8.HeaderText = "Total"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn8.Width = 70
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.HeaderText = "Cat_id"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.Visible = False
        Me.DataGridViewTextBoxColumn9.Width = 120
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.HeaderText = "Group_id"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Location = New System.Drawing.Point(403, 54)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(2, 660)
        Me.GroupBox2.TabIndex = 451
        Me.GroupBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(120, 6)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(53, 51)
        Me.PictureBox1.TabIndex = 452
        Me.PictureBox1.TabStop = False
        '
        'Asset_Alert_Display
        '
        Me.Asset_Alert_Display.AllowUserToAddRows = False
        Me.Asset_Alert_Display.AllowUserToDeleteRows = False
        Me.Asset_Alert_Display.AllowUserToResizeColumns = False
        Me.Asset_Alert_Display.AllowUserToResizeRows = False
        Me.Asset_Alert_Display.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Asset_Alert_Display.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Asset_Alert_Display.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn11, Me.DataGridViewTextBoxColumn12, Me.DataGridViewTextBoxColumn13, Me.DataGridViewTextBoxColumn14})
        Me.Asset_Alert_Display.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Asset_Alert_Display.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.Asset_Alert_Display.Location = New System.Drawing.Point(16, 534)
        Me.Asset_Alert_Display.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Asset_Alert_Display.MultiSelect = False
        Me.Asset_Alert_Display.Name = "Asset_Alert_Display"
        Me.Asset_Alert_Display.ReadOnly = True
        Me.Asset_Alert_Display.RowHeadersVisible = False
        Me.Asset_Alert_Display.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Asset_Alert_Display.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Asset_Alert_Display.Size = New System.Drawing.Size(371, 108)
        Me.Asset_Alert_Display.TabIndex = 453
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "backup_date"
        DataGridViewCellStyle5.Format = "f"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.DataGridViewTextBoxColumn11.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridViewTextBoxColumn11.HeaderText = "Asset Compliance Alerts"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn11.Width = 280
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "backup_where"
        Me.DataGridViewTextBoxColumn12.HeaderText = "Total"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        Me.DataGridViewTextBoxColumn12.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn12.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn12.Width = 70
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.HeaderText = "Cat_id"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = True
        Me.DataGridViewTextBoxColumn13.Visible = False
        Me.DataGridViewTextBoxColumn13.Width = 120
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.HeaderText = "Group_id"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.ReadOnly = True
        Me.DataGridViewTextBoxColumn14.Visible = False
        '
        'Alert_Display
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(571, 652)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Asset_Alert_Display)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Btn_Open_Dash)
        Me.Controls.Add(Me.Venue_Alert_Display)
        Me.Controls.Add(Me.btn_button)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Btn_Email_Queue)
        Me.Controls.Add(Me.Btn_Sms_Queue)
        Me.Controls.Add(Me.SMS_Email_Alert_Displays)
        Me.Controls.Add(Me.CarePlus_Alert_Displays)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Date_Alert_Displays)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Alert_Display"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "263"
        Me.Text = "Alerts"
        CType(Me.Date_Alert_Displays, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CarePlus_Alert_Displays, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SMS_Email_Alert_Displays, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Venue_Alert_Display, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Asset_Alert_Display, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

End Sub
    Public WithEvents Date_Alert_Displays As DataGridView
    Friend WithEvents Label1 As Label
    Friend WithEvents PictureBox2 As PictureBox
    Public WithEvents CarePlus_Alert_Displays As DataGridView
    Public WithEvents SMS_Email_Alert_Displays As DataGridView
    Friend WithEvents Btn_Email_Queue As Button
    Friend WithEvents Btn_Sms_Queue As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents btn_button As Button
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Btn_Open_Dash As Button
    Public WithEvents Venue_Alert_Display As DataGridView
    Friend WithEvents DataGridViewTextBoxColumn80 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn81 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn82 As DataGridViewTextBoxColumn
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As DataGridViewTextBoxColumn
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents DataGridViewTextBoxColumn7 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents Column2 As DataGridViewTextBoxColumn
    Friend WithEvents Column10 As DataGridViewTextBoxColumn
    Friend WithEvents PictureBox1 As PictureBox
    Public WithEvents Asset_Alert_Display As DataGridView
    Friend WithEvents DataGridViewTextBoxColumn11 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As DataGridViewTextBoxColumn
End Class
