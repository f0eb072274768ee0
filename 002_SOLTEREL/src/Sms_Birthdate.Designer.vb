<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Sms_Birthdate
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Sms_Birthdate))
        Me.From_date = New System.Windows.Forms.MonthCalendar()
        Me.to_date = New System.Windows.Forms.MonthCalendar()
        Me.Schedule_Pick_Time = New System.Windows.Forms.DateTimePicker()
        Me.btn_Close = New System.Windows.Forms.Button()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Date_Age_To = New System.Windows.Forms.TextBox()
        Me.Date_Age_From = New System.Windows.Forms.TextBox()
        Me.Age_filter = New System.Windows.Forms.CheckBox()
        Me.Birthday_filter = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Btn_help = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'From_date
        '
        Me.From_date.Location = New System.Drawing.Point(36, 134)
        Me.From_date.MaxSelectionCount = 1
        Me.From_date.Name = "From_date"
        Me.From_date.TabIndex = 0
        '
        'to_date
        '
        Me.to_date.Location = New System.Drawing.Point(312, 134)
        Me.to_date.MaxSelectionCount = 1
        Me.to_date.Name = "to_date"
        Me.to_date.TabIndex = 1
        '
        'Schedule_Pick_Time
        '
        Me.Schedule_Pick_Time.CustomFormat = "hh:mm tt"
        Me.Schedule_Pick_Time.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Schedule_Pick_Time.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Schedule_Pick_Time.Location = New System.Drawing.Point(312, 322)
        Me.Schedule_Pick_Time.Name = "Schedule_Pick_Time"
        Me.Schedule_Pick_Time.ShowUpDown = True
        Me.Schedule_Pick_Time.Size = New System.Drawing.Size(100, 26)
        Me.Schedule_Pick_Time.TabIndex = 2
        '
        'btn_Close
        '
        Me.btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Close.Image = CType(resources.GetObject("btn_Close.Image"), System.Drawing.Image)
        Me.btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Close.Location = New System.Drawing.Point(453, 446)
        Me.btn_Close.Name = "btn_Close"
        Me.btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.btn_Close.TabIndex = 7
        Me.btn_Close.Text = "&Load"
        Me.btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Close.UseVisualStyleBackColor = True
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Cancel.Image = CType(resources.GetObject("btn_Cancel.Image"), System.Drawing.Image)
        Me.btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Cancel.Location = New System.Drawing.Point(337, 446)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(110, 43)
        Me.btn_Cancel.TabIndex = 8
        Me.btn_Cancel.Text = "C&ancel"
        Me.btn_Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Cancel.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Enabled = False
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(372, 412)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 16)
        Me.Label3.TabIndex = 104
        Me.Label3.Text = "Years"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Enabled = False
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(291, 412)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(25, 16)
        Me.Label1.TabIndex = 103
        Me.Label1.Text = "To"
        '
        'Date_Age_To
        '
        Me.Date_Age_To.Enabled = False
        Me.Date_Age_To.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_Age_To.Location = New System.Drawing.Point(322, 406)
        Me.Date_Age_To.MaxLength = 2
        Me.Date_Age_To.Name = "Date_Age_To"
        Me.Date_Age_To.Size = New System.Drawing.Size(44, 22)
        Me.Date_Age_To.TabIndex = 6
        Me.Date_Age_To.Text = "18"
        '
        'Date_Age_From
        '
        Me.Date_Age_From.Enabled = False
        Me.Date_Age_From.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_Age_From.Location = New System.Drawing.Point(241, 406)
        Me.Date_Age_From.MaxLength = 2
        Me.Date_Age_From.Name = "Date_Age_From"
        Me.Date_Age_From.Size = New System.Drawing.Size(44, 22)
        Me.Date_Age_From.TabIndex = 5
        Me.Date_Age_From.Text = "1"
        '
        'Age_filter
        '
        Me.Age_filter.AutoSize = True
        Me.Age_filter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Age_filter.Location = New System.Drawing.Point(36, 406)
        Me.Age_filter.Name = "Age_filter"
        Me.Age_filter.Size = New System.Drawing.Size(130, 20)
        Me.Age_filter.TabIndex = 4
        Me.Age_filter.Text = "Enable Age Filter"
        Me.Age_filter.UseVisualStyleBackColor = True
        '
        'Birthday_filter
        '
        Me.Birthday_filter.AutoSize = True
        Me.Birthday_filter.Checked = True
        Me.Birthday_filter.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Birthday_filter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Birthday_filter.Location = New System.Drawing.Point(36, 368)
        Me.Birthday_filter.Name = "Birthday_filter"
        Me.Birthday_filter.Size = New System.Drawing.Size(468, 20)
        Me.Birthday_filter.TabIndex = 3
        Me.Birthday_filter.Text = " Do not load people who have already received a birthday SMS in the year"
        Me.Birthday_filter.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(33, 109)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 16)
        Me.Label2.TabIndex = 108
        Me.Label2.Text = "From:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(309, 109)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(28, 16)
        Me.Label4.TabIndex = 109
        Me.Label4.Text = "To:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(75, 330)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(231, 16)
        Me.Label5.TabIndex = 110
        Me.Label5.Text = "Time the SMS is sent on their Birthday"
        '
        'Btn_help
        '
        Me.Btn_help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_help.Image = CType(resources.GetObject("Btn_help.Image"), System.Drawing.Image)
        Me.Btn_help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_help.Location = New System.Drawing.Point(221, 446)
        Me.Btn_help.Name = "Btn_help"
        Me.Btn_help.Size = New System.Drawing.Size(110, 43)
        Me.Btn_help.TabIndex = 9
        Me.Btn_help.Text = "&Help"
        Me.Btn_help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_help.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(21, 11)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(535, 16)
        Me.Label6.TabIndex = 112
        Me.Label6.Text = "People who have a mobile phone and their birthdate falls in the date range will b" &
    "e loaded."
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(21, 38)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(535, 62)
        Me.Label7.TabIndex = 113
        Me.Label7.Text = resources.GetString("Label7.Text")
        '
        'Sms_Birthdate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(575, 498)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Btn_help)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Birthday_filter)
        Me.Controls.Add(Me.Age_filter)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Date_Age_To)
        Me.Controls.Add(Me.Date_Age_From)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.btn_Close)
        Me.Controls.Add(Me.Schedule_Pick_Time)
        Me.Controls.Add(Me.to_date)
        Me.Controls.Add(Me.From_date)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Sms_Birthdate"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "35"
        Me.Text = "SMS Birthdate Load"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents From_date As System.Windows.Forms.MonthCalendar
    Friend WithEvents to_date As System.Windows.Forms.MonthCalendar
    Friend WithEvents Schedule_Pick_Time As System.Windows.Forms.DateTimePicker
    Friend WithEvents btn_Close As System.Windows.Forms.Button
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Date_Age_To As System.Windows.Forms.TextBox
    Friend WithEvents Date_Age_From As System.Windows.Forms.TextBox
    Friend WithEvents Age_filter As System.Windows.Forms.CheckBox
    Friend WithEvents Birthday_filter As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Btn_help As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As Label
End Class
