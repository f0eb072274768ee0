<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Venue_Month_Filters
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Venue_Month_Filters))
        Me.Room_list = New System.Windows.Forms.CheckedListBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.event_P_Match = New System.Windows.Forms.RadioButton()
        Me.event_F_match = New System.Windows.Forms.RadioButton()
        Me.Event_List = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Administrator_List = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Btn_Load = New System.Windows.Forms.Button()
        Me.Btn_help = New System.Windows.Forms.Button()
        Me.Btn_Clear = New System.Windows.Forms.Button()
        Me.Alert_Reminder = New System.Windows.Forms.CheckBox()
        Me.Unselect = New System.Windows.Forms.Button()
        Me.Select_All = New System.Windows.Forms.Button()
        Me.Btn_Cancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Room_list
        '
        Me.Room_list.CheckOnClick = True
        Me.Room_list.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Room_list.FormattingEnabled = True
        Me.Room_list.Location = New System.Drawing.Point(12, 32)
        Me.Room_list.Name = "Room_list"
        Me.Room_list.Size = New System.Drawing.Size(257, 378)
        Me.Room_list.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(282, 64)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(42, 16)
        Me.Label3.TabIndex = 591
        Me.Label3.Text = "Event"
        '
        'event_P_Match
        '
        Me.event_P_Match.AutoSize = True
        Me.event_P_Match.Checked = True
        Me.event_P_Match.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.event_P_Match.Location = New System.Drawing.Point(388, 59)
        Me.event_P_Match.Name = "event_P_Match"
        Me.event_P_Match.Size = New System.Drawing.Size(103, 20)
        Me.event_P_Match.TabIndex = 8
        Me.event_P_Match.TabStop = True
        Me.event_P_Match.Text = "Partial Match"
        Me.event_P_Match.UseVisualStyleBackColor = True
        '
        'event_F_match
        '
        Me.event_F_match.AutoSize = True
        Me.event_F_match.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.event_F_match.Location = New System.Drawing.Point(497, 59)
        Me.event_F_match.Name = "event_F_match"
        Me.event_F_match.Size = New System.Drawing.Size(86, 20)
        Me.event_F_match.TabIndex = 9
        Me.event_F_match.Text = "Full Match"
        Me.event_F_match.UseVisualStyleBackColor = True
        '
        'Event_List
        '
        Me.Event_List.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Event_List.FormattingEnabled = True
        Me.Event_List.Location = New System.Drawing.Point(285, 82)
        Me.Event_List.Name = "Event_List"
        Me.Event_List.Size = New System.Drawing.Size(298, 24)
        Me.Event_List.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(365, 82)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(52, 16)
        Me.Label2.TabIndex = 593
        Me.Label2.Text = "Rooms"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(282, 140)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(86, 16)
        Me.Label4.TabIndex = 592
        Me.Label4.Text = "Administrator"
        '
        'Administrator_List
        '
        Me.Administrator_List.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Administrator_List.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Administrator_List.FormattingEnabled = True
        Me.Administrator_List.Location = New System.Drawing.Point(285, 159)
        Me.Administrator_List.Name = "Administrator_List"
        Me.Administrator_List.Size = New System.Drawing.Size(298, 24)
        Me.Administrator_List.TabIndex = 10
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(9, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 16)
        Me.Label1.TabIndex = 594
        Me.Label1.Text = "Rooms"
        '
        'Btn_Load
        '
        Me.Btn_Load.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Load.Image = CType(resources.GetObject("Btn_Load.Image"), System.Drawing.Image)
        Me.Btn_Load.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Load.Location = New System.Drawing.Point(473, 352)
        Me.Btn_Load.Name = "Btn_Load"
        Me.Btn_Load.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Load.TabIndex = 0
        Me.Btn_Load.Text = "&Load"
        Me.Btn_Load.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Load.UseVisualStyleBackColor = True
        '
        'Btn_help
        '
        Me.Btn_help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_help.Image = CType(resources.GetObject("Btn_help.Image"), System.Drawing.Image)
        Me.Btn_help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_help.Location = New System.Drawing.Point(357, 303)
        Me.Btn_help.Name = "Btn_help"
        Me.Btn_help.Size = New System.Drawing.Size(110, 43)
        Me.Btn_help.TabIndex = 3
        Me.Btn_help.Text = "&Help"
        Me.Btn_help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_help.UseVisualStyleBackColor = True
        '
        'Btn_Clear
        '
        Me.Btn_Clear.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Clear.Image = CType(resources.GetObject("Btn_Clear.Image"), System.Drawing.Image)
        Me.Btn_Clear.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Clear.Location = New System.Drawing.Point(473, 303)
        Me.Btn_Clear.Name = "Btn_Clear"
        Me.Btn_Clear.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Clear.TabIndex = 2
        Me.Btn_Clear.Text = "&Clear"
        Me.Btn_Clear.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Clear.UseVisualStyleBackColor = True
        '
        'Alert_Reminder
        '
        Me.Alert_Reminder.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Alert_Reminder.Location = New System.Drawing.Point(285, 204)
        Me.Alert_Reminder.Name = "Alert_Reminder"
        Me.Alert_Reminder.Size = New System.Drawing.Size(303, 25)
        Me.Alert_Reminder.TabIndex = 11
        Me.Alert_Reminder.Text = "Only display bookings with Alert Reminder"
        Me.Alert_Reminder.UseVisualStyleBackColor = True
        '
        'Unselect
        '
        Me.Unselect.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Unselect.Image = CType(resources.GetObject("Unselect.Image"), System.Drawing.Image)
        Me.Unselect.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Unselect.Location = New System.Drawing.Point(246, 7)
        Me.Unselect.Name = "Unselect"
        Me.Unselect.Size = New System.Drawing.Size(24, 24)
        Me.Unselect.TabIndex = 6
        Me.Unselect.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Unselect.UseVisualStyleBackColor = True
        '
        'Select_All
        '
        Me.Select_All.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Select_All.Image = CType(resources.GetObject("Select_All.Image"), System.Drawing.Image)
        Me.Select_All.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Select_All.Location = New System.Drawing.Point(223, 7)
        Me.Select_All.Name = "Select_All"
        Me.Select_All.Size = New System.Drawing.Size(24, 24)
        Me.Select_All.TabIndex = 5
        Me.Select_All.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Select_All.UseVisualStyleBackColor = True
        '
        'Btn_Cancel
        '
        Me.Btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Cancel.Image = CType(resources.GetObject("Btn_Cancel.Image"), System.Drawing.Image)
        Me.Btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Cancel.Location = New System.Drawing.Point(357, 352)
        Me.Btn_Cancel.Name = "Btn_Cancel"
        Me.Btn_Cancel.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Cancel.TabIndex = 1
        Me.Btn_Cancel.Text = "C&ancel"
        Me.Btn_Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Cancel.UseVisualStyleBackColor = True
        '
        'Venue_Month_Filters
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(599, 406)
        Me.ControlBox = False
        Me.Controls.Add(Me.Btn_Cancel)
        Me.Controls.Add(Me.Unselect)
        Me.Controls.Add(Me.Select_All)
        Me.Controls.Add(Me.Alert_Reminder)
        Me.Controls.Add(Me.Btn_Clear)
        Me.Controls.Add(Me.Btn_Load)
        Me.Controls.Add(Me.Btn_help)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Room_list)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.event_P_Match)
        Me.Controls.Add(Me.event_F_match)
        Me.Controls.Add(Me.Event_List)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Administrator_List)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Venue_Month_Filters"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "292"
        Me.Text = "Filters"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label3 As Label
    Friend WithEvents event_P_Match As RadioButton
    Friend WithEvents event_F_match As RadioButton
    Friend WithEvents Event_List As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Administrator_List As ComboBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Btn_Load As Button
    Friend WithEvents Btn_help As Button
    Friend WithEvents Room_list As CheckedListBox
    Friend WithEvents Btn_Clear As Button
    Friend WithEvents Alert_Reminder As CheckBox
    Friend WithEvents Unselect As Button
    Friend WithEvents Select_All As Button
    Friend WithEvents Btn_Cancel As Button
End Class
