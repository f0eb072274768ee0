<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Bulk_Pickup_Sms
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Department = New System.Windows.Forms.ComboBox()
        Me.All_Class = New System.Windows.Forms.CheckBox()
        Me.Class_Active = New System.Windows.Forms.ListBox()
        Me.Name_Sort = New System.Windows.Forms.RadioButton()
        Me.Class_Sort = New System.Windows.Forms.RadioButton()
        Me.chk_Duplicates = New System.Windows.Forms.CheckBox()
        Me.missing_label = New System.Windows.Forms.Label()
        Me.Pickups_Missing = New System.Windows.Forms.ListBox()
        Me.Send_Sms_Grid = New System.Windows.Forms.DataGridView()
        Me.btn_tag = New System.Windows.Forms.Button()
        Me.btn_untag = New System.Windows.Forms.Button()
        Me.Label_Return = New System.Windows.Forms.Label()
        Me.Return_Id = New System.Windows.Forms.TextBox()
        Me.Schedule = New System.Windows.Forms.CheckBox()
        Me.Schedule_Pick_Date = New System.Windows.Forms.DateTimePicker()
        Me.Schedule_Pick_Time = New System.Windows.Forms.DateTimePicker()
        Me.Sms_Text = New System.Windows.Forms.TextBox()
        Me.Create_and_Send = New System.Windows.Forms.Button()
        Me.Create_only = New System.Windows.Forms.Button()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(90, 20)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Department"
        '
        'Department
        '
        Me.Department.Location = New System.Drawing.Point(104, 10)
        Me.Department.Name = "Department"
        Me.Department.Size = New System.Drawing.Size(200, 24)
        Me.Department.TabIndex = 1
        Me.Department.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'All_Class
        '
        Me.All_Class.Location = New System.Drawing.Point(12, 40)
        Me.All_Class.Name = "All_Class"
        Me.All_Class.Size = New System.Drawing.Size(200, 22)
        Me.All_Class.TabIndex = 2
        Me.All_Class.Text = "All Classes"
        Me.All_Class.Checked = True
        '
        'Class_Active
        '
        Me.Class_Active.Location = New System.Drawing.Point(12, 66)
        Me.Class_Active.Name = "Class_Active"
        Me.Class_Active.Size = New System.Drawing.Size(292, 200)
        Me.Class_Active.TabIndex = 3
        Me.Class_Active.Enabled = False
        '
        'Name_Sort
        '
        Me.Name_Sort.Location = New System.Drawing.Point(12, 272)
        Me.Name_Sort.Name = "Name_Sort"
        Me.Name_Sort.Size = New System.Drawing.Size(140, 22)
        Me.Name_Sort.TabIndex = 4
        Me.Name_Sort.Text = "Sort by Name"
        Me.Name_Sort.Checked = True
        '
        'Class_Sort
        '
        Me.Class_Sort.Location = New System.Drawing.Point(156, 272)
        Me.Class_Sort.Name = "Class_Sort"
        Me.Class_Sort.Size = New System.Drawing.Size(140, 22)
        Me.Class_Sort.TabIndex = 5
        Me.Class_Sort.Text = "Sort by Class"
        '
        'chk_Duplicates
        '
        Me.chk_Duplicates.Location = New System.Drawing.Point(12, 298)
        Me.chk_Duplicates.Name = "chk_Duplicates"
        Me.chk_Duplicates.Size = New System.Drawing.Size(292, 22)
        Me.chk_Duplicates.TabIndex = 6
        Me.chk_Duplicates.Text = "Send once to each person"
        Me.chk_Duplicates.Checked = True
        '
        'missing_label
        '
        Me.missing_label.Location = New System.Drawing.Point(12, 326)
        Me.missing_label.Name = "missing_label"
        Me.missing_label.Size = New System.Drawing.Size(292, 20)
        Me.missing_label.TabIndex = 7
        Me.missing_label.Text = "Without a mobile number"
        '
        'Pickups_Missing
        '
        Me.Pickups_Missing.Location = New System.Drawing.Point(12, 348)
        Me.Pickups_Missing.Name = "Pickups_Missing"
        Me.Pickups_Missing.Size = New System.Drawing.Size(292, 160)
        Me.Pickups_Missing.TabIndex = 8
        '
        'Send_Sms_Grid
        '
        Me.Send_Sms_Grid.Location = New System.Drawing.Point(316, 10)
        Me.Send_Sms_Grid.Name = "Send_Sms_Grid"
        Me.Send_Sms_Grid.Size = New System.Drawing.Size(572, 400)
        Me.Send_Sms_Grid.TabIndex = 9
        Me.Send_Sms_Grid.AllowUserToAddRows = False
        Me.Send_Sms_Grid.RowHeadersVisible = False
        Me.Send_Sms_Grid.Columns.Add(New System.Windows.Forms.DataGridViewCheckBoxColumn() With {.Name = "Send", .HeaderText = "Send", .Width = 45})
        Me.Send_Sms_Grid.Columns.Add("Column1", "Student Name")
        Me.Send_Sms_Grid.Columns.Add("Column2", "Name")
        Me.Send_Sms_Grid.Columns.Add("Column3", "Mobile")
        Me.Send_Sms_Grid.Columns.Add("Column4", "Given")
        Me.Send_Sms_Grid.Columns.Add("Column5", "Surname")
        Me.Send_Sms_Grid.Columns.Add("Column6", "Id")
        Me.Send_Sms_Grid.Columns(4).Visible = False
        Me.Send_Sms_Grid.Columns(5).Visible = False
        Me.Send_Sms_Grid.Columns(6).Visible = False
        Me.Send_Sms_Grid.Columns(1).Width = 220
        Me.Send_Sms_Grid.Columns(2).Width = 200
        Me.Send_Sms_Grid.Columns(3).Width = 140
        '
        'btn_tag
        '
        Me.btn_tag.Location = New System.Drawing.Point(316, 416)
        Me.btn_tag.Name = "btn_tag"
        Me.btn_tag.Size = New System.Drawing.Size(85, 28)
        Me.btn_tag.TabIndex = 10
        Me.btn_tag.Text = "Tag All"
        '
        'btn_untag
        '
        Me.btn_untag.Location = New System.Drawing.Point(407, 416)
        Me.btn_untag.Name = "btn_untag"
        Me.btn_untag.Size = New System.Drawing.Size(85, 28)
        Me.btn_untag.TabIndex = 11
        Me.btn_untag.Text = "Untag All"
        '
        'Label_Return
        '
        Me.Label_Return.Location = New System.Drawing.Point(316, 454)
        Me.Label_Return.Name = "Label_Return"
        Me.Label_Return.Size = New System.Drawing.Size(80, 20)
        Me.Label_Return.TabIndex = 12
        Me.Label_Return.Text = "Return Id"
        '
        'Return_Id
        '
        Me.Return_Id.Location = New System.Drawing.Point(400, 452)
        Me.Return_Id.Name = "Return_Id"
        Me.Return_Id.Size = New System.Drawing.Size(160, 22)
        Me.Return_Id.TabIndex = 13
        Me.Return_Id.Text = ""
        '
        'Schedule
        '
        Me.Schedule.Location = New System.Drawing.Point(570, 452)
        Me.Schedule.Name = "Schedule"
        Me.Schedule.Size = New System.Drawing.Size(110, 22)
        Me.Schedule.TabIndex = 14
        Me.Schedule.Text = "Schedule for"
        '
        'Schedule_Pick_Date
        '
        Me.Schedule_Pick_Date.Location = New System.Drawing.Point(684, 452)
        Me.Schedule_Pick_Date.Name = "Schedule_Pick_Date"
        Me.Schedule_Pick_Date.Size = New System.Drawing.Size(110, 22)
        Me.Schedule_Pick_Date.TabIndex = 15
        Me.Schedule_Pick_Date.Format = System.Windows.Forms.DateTimePickerFormat.Short
        '
        'Schedule_Pick_Time
        '
        Me.Schedule_Pick_Time.Location = New System.Drawing.Point(798, 452)
        Me.Schedule_Pick_Time.Name = "Schedule_Pick_Time"
        Me.Schedule_Pick_Time.Size = New System.Drawing.Size(90, 22)
        Me.Schedule_Pick_Time.TabIndex = 16
        Me.Schedule_Pick_Time.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.Schedule_Pick_Time.ShowUpDown = True
        '
        'Sms_Text
        '
        Me.Sms_Text.Location = New System.Drawing.Point(316, 482)
        Me.Sms_Text.Name = "Sms_Text"
        Me.Sms_Text.Size = New System.Drawing.Size(572, 90)
        Me.Sms_Text.TabIndex = 17
        Me.Sms_Text.Text = ""
        Me.Sms_Text.Multiline = True
        Me.Sms_Text.MaxLength = 459
        '
        'Create_and_Send
        '
        Me.Create_and_Send.Location = New System.Drawing.Point(316, 580)
        Me.Create_and_Send.Name = "Create_and_Send"
        Me.Create_and_Send.Size = New System.Drawing.Size(130, 28)
        Me.Create_and_Send.TabIndex = 18
        Me.Create_and_Send.Text = "Create and Send"
        '
        'Create_only
        '
        Me.Create_only.Location = New System.Drawing.Point(452, 580)
        Me.Create_only.Name = "Create_only"
        Me.Create_only.Size = New System.Drawing.Size(160, 28)
        Me.Create_only.TabIndex = 19
        Me.Create_only.Text = "Create (Queue on Hold)"
        '
        'Btn_Close
        '
        Me.Btn_Close.Location = New System.Drawing.Point(803, 580)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(85, 28)
        Me.Btn_Close.TabIndex = 20
        Me.Btn_Close.Text = "Close"
        '
        'Bulk_Pickup_Sms
        '
        Me.ClientSize = New System.Drawing.Size(900, 620)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Department)
        Me.Controls.Add(Me.All_Class)
        Me.Controls.Add(Me.Class_Active)
        Me.Controls.Add(Me.Name_Sort)
        Me.Controls.Add(Me.Class_Sort)
        Me.Controls.Add(Me.chk_Duplicates)
        Me.Controls.Add(Me.missing_label)
        Me.Controls.Add(Me.Pickups_Missing)
        Me.Controls.Add(Me.Send_Sms_Grid)
        Me.Controls.Add(Me.btn_tag)
        Me.Controls.Add(Me.btn_untag)
        Me.Controls.Add(Me.Label_Return)
        Me.Controls.Add(Me.Return_Id)
        Me.Controls.Add(Me.Schedule)
        Me.Controls.Add(Me.Schedule_Pick_Date)
        Me.Controls.Add(Me.Schedule_Pick_Time)
        Me.Controls.Add(Me.Sms_Text)
        Me.Controls.Add(Me.Create_and_Send)
        Me.Controls.Add(Me.Create_only)
        Me.Controls.Add(Me.Btn_Close)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Bulk_Pickup_Sms"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "SMS Pickup People"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Department As System.Windows.Forms.ComboBox
    Friend WithEvents All_Class As System.Windows.Forms.CheckBox
    Friend WithEvents Class_Active As System.Windows.Forms.ListBox
    Friend WithEvents Name_Sort As System.Windows.Forms.RadioButton
    Friend WithEvents Class_Sort As System.Windows.Forms.RadioButton
    Friend WithEvents chk_Duplicates As System.Windows.Forms.CheckBox
    Friend WithEvents missing_label As System.Windows.Forms.Label
    Friend WithEvents Pickups_Missing As System.Windows.Forms.ListBox
    Friend WithEvents Send_Sms_Grid As System.Windows.Forms.DataGridView
    Friend WithEvents btn_tag As System.Windows.Forms.Button
    Friend WithEvents btn_untag As System.Windows.Forms.Button
    Friend WithEvents Label_Return As System.Windows.Forms.Label
    Friend WithEvents Return_Id As System.Windows.Forms.TextBox
    Friend WithEvents Schedule As System.Windows.Forms.CheckBox
    Friend WithEvents Schedule_Pick_Date As System.Windows.Forms.DateTimePicker
    Friend WithEvents Schedule_Pick_Time As System.Windows.Forms.DateTimePicker
    Friend WithEvents Sms_Text As System.Windows.Forms.TextBox
    Friend WithEvents Create_and_Send As System.Windows.Forms.Button
    Friend WithEvents Create_only As System.Windows.Forms.Button
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
End Class
