<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Calendar_Venue_Pre_Flight
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Venue_Project = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Room_list = New System.Windows.Forms.CheckedListBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Administrator_List = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Event_List = New System.Windows.Forms.ComboBox()
        Me.event_F_match = New System.Windows.Forms.CheckBox()
        Me.Alert_Reminder = New System.Windows.Forms.CheckBox()
        Me.Label_From = New System.Windows.Forms.Label()
        Me.Date_From = New System.Windows.Forms.DateTimePicker()
        Me.Label_To = New System.Windows.Forms.Label()
        Me.Date_To = New System.Windows.Forms.DateTimePicker()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.btn_Process = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Venue"
        '
        'Venue_Project
        '
        Me.Venue_Project.Location = New System.Drawing.Point(100, 12)
        Me.Venue_Project.Name = "Venue_Project"
        Me.Venue_Project.Size = New System.Drawing.Size(328, 22)
        Me.Venue_Project.TabIndex = 1
        Me.Venue_Project.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 20)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Rooms"
        '
        'Room_list
        '
        Me.Room_list.Location = New System.Drawing.Point(100, 44)
        Me.Room_list.Name = "Room_list"
        Me.Room_list.Size = New System.Drawing.Size(328, 124)
        Me.Room_list.TabIndex = 3
        Me.Room_list.CheckOnClick = True
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 178)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(86, 20)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Administrator"
        '
        'Administrator_List
        '
        Me.Administrator_List.Location = New System.Drawing.Point(100, 175)
        Me.Administrator_List.Name = "Administrator_List"
        Me.Administrator_List.Size = New System.Drawing.Size(328, 22)
        Me.Administrator_List.TabIndex = 5
        Me.Administrator_List.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 208)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 20)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Event"
        '
        'Event_List
        '
        Me.Event_List.Location = New System.Drawing.Point(100, 205)
        Me.Event_List.Name = "Event_List"
        Me.Event_List.Size = New System.Drawing.Size(328, 22)
        Me.Event_List.TabIndex = 7
        '
        'event_F_match
        '
        Me.event_F_match.Location = New System.Drawing.Point(100, 232)
        Me.event_F_match.Name = "event_F_match"
        Me.event_F_match.Size = New System.Drawing.Size(328, 22)
        Me.event_F_match.TabIndex = 8
        Me.event_F_match.Text = "Full match of the event"
        '
        'Alert_Reminder
        '
        Me.Alert_Reminder.Location = New System.Drawing.Point(100, 258)
        Me.Alert_Reminder.Name = "Alert_Reminder"
        Me.Alert_Reminder.Size = New System.Drawing.Size(328, 22)
        Me.Alert_Reminder.TabIndex = 9
        Me.Alert_Reminder.Text = "Only bookings with an alert reminder"
        '
        'Label_From
        '
        Me.Label_From.Location = New System.Drawing.Point(12, 293)
        Me.Label_From.Name = "Label_From"
        Me.Label_From.Size = New System.Drawing.Size(80, 20)
        Me.Label_From.TabIndex = 10
        Me.Label_From.Text = "From"
        '
        'Date_From
        '
        Me.Date_From.Location = New System.Drawing.Point(100, 290)
        Me.Date_From.Name = "Date_From"
        Me.Date_From.Size = New System.Drawing.Size(150, 22)
        Me.Date_From.TabIndex = 11
        '
        'Label_To
        '
        Me.Label_To.Location = New System.Drawing.Point(12, 323)
        Me.Label_To.Name = "Label_To"
        Me.Label_To.Size = New System.Drawing.Size(80, 20)
        Me.Label_To.TabIndex = 12
        Me.Label_To.Text = "To"
        '
        'Date_To
        '
        Me.Date_To.Location = New System.Drawing.Point(100, 320)
        Me.Date_To.Name = "Date_To"
        Me.Date_To.Size = New System.Drawing.Size(150, 22)
        Me.Date_To.TabIndex = 13
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Location = New System.Drawing.Point(196, 410)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(110, 40)
        Me.btn_Cancel.TabIndex = 14
        Me.btn_Cancel.Text = "C&ancel"
        '
        'btn_Process
        '
        Me.btn_Process.Location = New System.Drawing.Point(318, 410)
        Me.btn_Process.Name = "btn_Process"
        Me.btn_Process.Size = New System.Drawing.Size(110, 40)
        Me.btn_Process.TabIndex = 15
        Me.btn_Process.Text = "&Process"
        Me.btn_Process.Enabled = False
        '
        'Calendar_Venue_Pre_Flight
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(440, 470)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Venue_Project)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Room_list)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Administrator_List)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Event_List)
        Me.Controls.Add(Me.event_F_match)
        Me.Controls.Add(Me.Alert_Reminder)
        Me.Controls.Add(Me.Label_From)
        Me.Controls.Add(Me.Date_From)
        Me.Controls.Add(Me.Label_To)
        Me.Controls.Add(Me.Date_To)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.btn_Process)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Calendar_Venue_Pre_Flight"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Venue Calendar Report"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Venue_Project As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Room_list As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Administrator_List As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Event_List As System.Windows.Forms.ComboBox
    Friend WithEvents event_F_match As System.Windows.Forms.CheckBox
    Friend WithEvents Alert_Reminder As System.Windows.Forms.CheckBox
    Friend WithEvents Label_From As System.Windows.Forms.Label
    Friend WithEvents Date_From As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label_To As System.Windows.Forms.Label
    Friend WithEvents Date_To As System.Windows.Forms.DateTimePicker
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents btn_Process As System.Windows.Forms.Button
End Class
