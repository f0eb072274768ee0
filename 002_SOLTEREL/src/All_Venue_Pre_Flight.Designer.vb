<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class All_Venue_Pre_Flight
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(All_Venue_Pre_Flight))
        Me.btn_Help = New System.Windows.Forms.Button()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.btn_Process = New System.Windows.Forms.Button()
        Me.Venue_Project = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.load_Decending = New System.Windows.Forms.RadioButton()
        Me.load_Ascending = New System.Windows.Forms.RadioButton()
        Me.Room_list = New System.Windows.Forms.CheckedListBox()
        Me.event_P_Match = New System.Windows.Forms.RadioButton()
        Me.event_F_match = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Event_List = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Administrator_List = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Alert_Reminder = New System.Windows.Forms.CheckBox()
        Me.Day_of_Week = New System.Windows.Forms.CheckBox()
        Me.Date_Filter = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Date_To = New System.Windows.Forms.DateTimePicker()
        Me.Date_From = New System.Windows.Forms.DateTimePicker()
        Me.Date_panel = New System.Windows.Forms.Panel()
        Me.Contact_Given = New System.Windows.Forms.TextBox()
        Me.Contact_Surname = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Btn_Find_People = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.Date_panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'btn_Help
        '
        Me.btn_Help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Help.Image = CType(resources.GetObject("btn_Help.Image"), System.Drawing.Image)
        Me.btn_Help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Help.Location = New System.Drawing.Point(216, 478)
        Me.btn_Help.Name = "btn_Help"
        Me.btn_Help.Size = New System.Drawing.Size(110, 43)
        Me.btn_Help.TabIndex = 18
        Me.btn_Help.Text = "&Help"
        Me.btn_Help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Help.UseVisualStyleBackColor = True
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Cancel.Image = CType(resources.GetObject("btn_Cancel.Image"), System.Drawing.Image)
        Me.btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Cancel.Location = New System.Drawing.Point(332, 478)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(110, 43)
        Me.btn_Cancel.TabIndex = 17
        Me.btn_Cancel.Text = "C&ancel"
        Me.btn_Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Cancel.UseVisualStyleBackColor = True
        '
        'btn_Process
        '
        Me.btn_Process.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Process.Image = CType(resources.GetObject("btn_Process.Image"), System.Drawing.Image)
        Me.btn_Process.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Process.Location = New System.Drawing.Point(448, 478)
        Me.btn_Process.Name = "btn_Process"
        Me.btn_Process.Size = New System.Drawing.Size(110, 43)
        Me.btn_Process.TabIndex = 0
        Me.btn_Process.Text = "Con&tinue"
        Me.btn_Process.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Process.UseVisualStyleBackColor = True
        '
        'Venue_Project
        '
        Me.Venue_Project.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Venue_Project.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Venue_Project.FormattingEnabled = True
        Me.Venue_Project.Location = New System.Drawing.Point(21, 25)
        Me.Venue_Project.Name = "Venue_Project"
        Me.Venue_Project.Size = New System.Drawing.Size(251, 24)
        Me.Venue_Project.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(18, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 16)
        Me.Label1.TabIndex = 581
        Me.Label1.Text = "Venue"
        '
        'load_Decending
        '
        Me.load_Decending.AutoSize = True
        Me.load_Decending.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.load_Decending.Location = New System.Drawing.Point(125, 7)
        Me.load_Decending.Name = "load_Decending"
        Me.load_Decending.Size = New System.Drawing.Size(92, 20)
        Me.load_Decending.TabIndex = 11
        Me.load_Decending.Text = "Desending"
        Me.load_Decending.UseVisualStyleBackColor = True
        '
        'load_Ascending
        '
        Me.load_Ascending.AutoSize = True
        Me.load_Ascending.Checked = True
        Me.load_Ascending.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.load_Ascending.Location = New System.Drawing.Point(6, 7)
        Me.load_Ascending.Name = "load_Ascending"
        Me.load_Ascending.Size = New System.Drawing.Size(90, 20)
        Me.load_Ascending.TabIndex = 10
        Me.load_Ascending.TabStop = True
        Me.load_Ascending.Text = "Ascending"
        Me.load_Ascending.UseVisualStyleBackColor = True
        '
        'Room_list
        '
        Me.Room_list.CheckOnClick = True
        Me.Room_list.FormattingEnabled = True
        Me.Room_list.Location = New System.Drawing.Point(21, 75)
        Me.Room_list.Name = "Room_list"
        Me.Room_list.Size = New System.Drawing.Size(251, 394)
        Me.Room_list.TabIndex = 2
        '
        'event_P_Match
        '
        Me.event_P_Match.AutoSize = True
        Me.event_P_Match.Checked = True
        Me.event_P_Match.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.event_P_Match.Location = New System.Drawing.Point(351, 75)
        Me.event_P_Match.Name = "event_P_Match"
        Me.event_P_Match.Size = New System.Drawing.Size(103, 20)
        Me.event_P_Match.TabIndex = 4
        Me.event_P_Match.TabStop = True
        Me.event_P_Match.Text = "Partial Match"
        Me.event_P_Match.UseVisualStyleBackColor = True
        '
        'event_F_match
        '
        Me.event_F_match.AutoSize = True
        Me.event_F_match.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.event_F_match.Location = New System.Drawing.Point(460, 75)
        Me.event_F_match.Name = "event_F_match"
        Me.event_F_match.Size = New System.Drawing.Size(86, 20)
        Me.event_F_match.TabIndex = 5
        Me.event_F_match.Text = "Full Match"
        Me.event_F_match.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(287, 77)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(42, 16)
        Me.Label3.TabIndex = 584
        Me.Label3.Text = "Event"
        '
        'Event_List
        '
        Me.Event_List.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Event_List.FormattingEnabled = True
        Me.Event_List.Location = New System.Drawing.Point(290, 97)
        Me.Event_List.Name = "Event_List"
        Me.Event_List.Size = New System.Drawing.Size(268, 24)
        Me.Event_List.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(286, 126)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(86, 16)
        Me.Label4.TabIndex = 586
        Me.Label4.Text = "Administrator"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Administrator_List
        '
        Me.Administrator_List.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Administrator_List.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Administrator_List.FormattingEnabled = True
        Me.Administrator_List.Location = New System.Drawing.Point(290, 145)
        Me.Administrator_List.Name = "Administrator_List"
        Me.Administrator_List.Size = New System.Drawing.Size(268, 24)
        Me.Administrator_List.TabIndex = 6
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(18, 56)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(52, 16)
        Me.Label5.TabIndex = 588
        Me.Label5.Text = "Rooms"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(286, 274)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(71, 16)
        Me.Label2.TabIndex = 592
        Me.Label2.Text = "Sort Dates"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.load_Decending)
        Me.Panel1.Controls.Add(Me.load_Ascending)
        Me.Panel1.Location = New System.Drawing.Point(284, 293)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(262, 29)
        Me.Panel1.TabIndex = 597
        '
        'Alert_Reminder
        '
        Me.Alert_Reminder.AutoSize = True
        Me.Alert_Reminder.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Alert_Reminder.Location = New System.Drawing.Point(290, 335)
        Me.Alert_Reminder.Name = "Alert_Reminder"
        Me.Alert_Reminder.Size = New System.Drawing.Size(277, 20)
        Me.Alert_Reminder.TabIndex = 12
        Me.Alert_Reminder.Text = "Only display bookings with Alert Reminder"
        Me.Alert_Reminder.UseVisualStyleBackColor = True
        '
        'Day_of_Week
        '
        Me.Day_of_Week.AutoSize = True
        Me.Day_of_Week.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Day_of_Week.Location = New System.Drawing.Point(290, 361)
        Me.Day_of_Week.Name = "Day_of_Week"
        Me.Day_of_Week.Size = New System.Drawing.Size(150, 20)
        Me.Day_of_Week.TabIndex = 13
        Me.Day_of_Week.Text = "Sort by Day of Week"
        Me.Day_of_Week.UseVisualStyleBackColor = True
        Me.Day_of_Week.Visible = False
        '
        'Date_Filter
        '
        Me.Date_Filter.AutoSize = True
        Me.Date_Filter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_Filter.Location = New System.Drawing.Point(9, 6)
        Me.Date_Filter.Name = "Date_Filter"
        Me.Date_Filter.Size = New System.Drawing.Size(152, 20)
        Me.Date_Filter.TabIndex = 14
        Me.Date_Filter.Text = "Enable Date Filtering"
        Me.Date_Filter.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Enabled = False
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(5, 64)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(25, 16)
        Me.Label6.TabIndex = 603
        Me.Label6.Text = "To"
        '
        'Date_To
        '
        Me.Date_To.Enabled = False
        Me.Date_To.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_To.Location = New System.Drawing.Point(35, 60)
        Me.Date_To.Name = "Date_To"
        Me.Date_To.Size = New System.Drawing.Size(242, 22)
        Me.Date_To.TabIndex = 16
        '
        'Date_From
        '
        Me.Date_From.Enabled = False
        Me.Date_From.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_From.Location = New System.Drawing.Point(35, 32)
        Me.Date_From.Name = "Date_From"
        Me.Date_From.Size = New System.Drawing.Size(242, 22)
        Me.Date_From.TabIndex = 15
        '
        'Date_panel
        '
        Me.Date_panel.Controls.Add(Me.Label6)
        Me.Date_panel.Controls.Add(Me.Date_To)
        Me.Date_panel.Controls.Add(Me.Date_From)
        Me.Date_panel.Controls.Add(Me.Date_Filter)
        Me.Date_panel.Location = New System.Drawing.Point(281, 381)
        Me.Date_panel.Name = "Date_panel"
        Me.Date_panel.Size = New System.Drawing.Size(285, 94)
        Me.Date_panel.TabIndex = 604
        Me.Date_panel.Visible = False
        '
        'Contact_Given
        '
        Me.Contact_Given.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Contact_Given.Location = New System.Drawing.Point(290, 246)
        Me.Contact_Given.MaxLength = 30
        Me.Contact_Given.Name = "Contact_Given"
        Me.Contact_Given.Size = New System.Drawing.Size(268, 22)
        Me.Contact_Given.TabIndex = 9
        '
        'Contact_Surname
        '
        Me.Contact_Surname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Contact_Surname.Location = New System.Drawing.Point(290, 198)
        Me.Contact_Surname.MaxLength = 30
        Me.Contact_Surname.Name = "Contact_Surname"
        Me.Contact_Surname.Size = New System.Drawing.Size(268, 22)
        Me.Contact_Surname.TabIndex = 7
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(287, 177)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(114, 18)
        Me.Label7.TabIndex = 607
        Me.Label7.Text = "Contact Surname"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Btn_Find_People
        '
        Me.Btn_Find_People.Image = CType(resources.GetObject("Btn_Find_People.Image"), System.Drawing.Image)
        Me.Btn_Find_People.Location = New System.Drawing.Point(523, 173)
        Me.Btn_Find_People.Name = "Btn_Find_People"
        Me.Btn_Find_People.Size = New System.Drawing.Size(35, 24)
        Me.Btn_Find_People.TabIndex = 8
        Me.Btn_Find_People.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(287, 225)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(114, 18)
        Me.Label14.TabIndex = 625
        Me.Label14.Text = "Contact Name"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'All_Venue_Pre_Flight
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(570, 530)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Btn_Find_People)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Contact_Given)
        Me.Controls.Add(Me.Contact_Surname)
        Me.Controls.Add(Me.Date_panel)
        Me.Controls.Add(Me.Day_of_Week)
        Me.Controls.Add(Me.Alert_Reminder)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Room_list)
        Me.Controls.Add(Me.event_P_Match)
        Me.Controls.Add(Me.event_F_match)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Event_List)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Administrator_List)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Venue_Project)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btn_Help)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.btn_Process)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Name = "All_Venue_Pre_Flight"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "280"
        Me.Text = "Venue Booking Report Setup"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Date_panel.ResumeLayout(False)
        Me.Date_panel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_Help As System.Windows.Forms.Button
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents btn_Process As System.Windows.Forms.Button
    Friend WithEvents Venue_Project As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents load_Decending As System.Windows.Forms.RadioButton
    Friend WithEvents load_Ascending As System.Windows.Forms.RadioButton
    Friend WithEvents Room_list As System.Windows.Forms.CheckedListBox
    Friend WithEvents event_P_Match As System.Windows.Forms.RadioButton
    Friend WithEvents event_F_match As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Event_List As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Administrator_List As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Alert_Reminder As System.Windows.Forms.CheckBox
    Friend WithEvents Day_of_Week As System.Windows.Forms.CheckBox
    Friend WithEvents Date_Filter As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Date_To As System.Windows.Forms.DateTimePicker
    Friend WithEvents Date_From As System.Windows.Forms.DateTimePicker
    Friend WithEvents Date_panel As System.Windows.Forms.Panel
    Friend WithEvents Contact_Given As System.Windows.Forms.TextBox
    Friend WithEvents Contact_Surname As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Btn_Find_People As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
End Class
