<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Email_Roster_Options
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Email_Roster_Options))
        Me.Only_Duties = New System.Windows.Forms.RadioButton()
        Me.All_Duties = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Display_Tagged = New System.Windows.Forms.RadioButton()
        Me.Display_All = New System.Windows.Forms.RadioButton()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Only_Rostered_event = New System.Windows.Forms.RadioButton()
        Me.All_events = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Add_church = New System.Windows.Forms.CheckBox()
        Me.Btn_Contact = New System.Windows.Forms.Button()
        Me.btn_title = New System.Windows.Forms.Button()
        Me.Btn_Team_Setup = New System.Windows.Forms.Button()
        Me.btn_Roster_Setup = New System.Windows.Forms.Button()
        Me.btn_Help = New System.Windows.Forms.Button()
        Me.btn_Process = New System.Windows.Forms.Button()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Design2 = New System.Windows.Forms.RadioButton()
        Me.Design1 = New System.Windows.Forms.RadioButton()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Only_Duties
        '
        Me.Only_Duties.AutoSize = True
        Me.Only_Duties.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Only_Duties.Location = New System.Drawing.Point(162, 138)
        Me.Only_Duties.Name = "Only_Duties"
        Me.Only_Duties.Size = New System.Drawing.Size(173, 20)
        Me.Only_Duties.TabIndex = 5
        Me.Only_Duties.Text = "Only Duties Rostered On"
        Me.Only_Duties.UseVisualStyleBackColor = True
        '
        'All_Duties
        '
        Me.All_Duties.AutoSize = True
        Me.All_Duties.Checked = True
        Me.All_Duties.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.All_Duties.Location = New System.Drawing.Point(162, 112)
        Me.All_Duties.Name = "All_Duties"
        Me.All_Duties.Size = New System.Drawing.Size(139, 20)
        Me.All_Duties.TabIndex = 4
        Me.All_Duties.TabStop = True
        Me.All_Duties.Text = "All Selected Duties"
        Me.All_Duties.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(81, 93)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(75, 16)
        Me.Label2.TabIndex = 420
        Me.Label2.Text = "Duty Focus"
        '
        'Display_Tagged
        '
        Me.Display_Tagged.AutoSize = True
        Me.Display_Tagged.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Display_Tagged.Location = New System.Drawing.Point(131, 51)
        Me.Display_Tagged.Name = "Display_Tagged"
        Me.Display_Tagged.Size = New System.Drawing.Size(105, 20)
        Me.Display_Tagged.TabIndex = 9
        Me.Display_Tagged.Text = "Only Tagged"
        Me.Display_Tagged.UseVisualStyleBackColor = True
        '
        'Display_All
        '
        Me.Display_All.AutoSize = True
        Me.Display_All.Checked = True
        Me.Display_All.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Display_All.Location = New System.Drawing.Point(131, 25)
        Me.Display_All.Name = "Display_All"
        Me.Display_All.Size = New System.Drawing.Size(120, 20)
        Me.Display_All.TabIndex = 8
        Me.Display_All.TabStop = True
        Me.Display_All.Text = "All Rostered On"
        Me.Display_All.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(13, 3)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(112, 16)
        Me.Label8.TabIndex = 417
        Me.Label8.Text = "People to Include"
        '
        'Only_Rostered_event
        '
        Me.Only_Rostered_event.AutoSize = True
        Me.Only_Rostered_event.Checked = True
        Me.Only_Rostered_event.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Only_Rostered_event.Location = New System.Drawing.Point(111, 50)
        Me.Only_Rostered_event.Name = "Only_Rostered_event"
        Me.Only_Rostered_event.Size = New System.Drawing.Size(176, 20)
        Me.Only_Rostered_event.TabIndex = 7
        Me.Only_Rostered_event.TabStop = True
        Me.Only_Rostered_event.Text = "Only Events Rostered On"
        Me.Only_Rostered_event.UseVisualStyleBackColor = True
        '
        'All_events
        '
        Me.All_events.AutoSize = True
        Me.All_events.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.All_events.Location = New System.Drawing.Point(111, 24)
        Me.All_events.Name = "All_events"
        Me.All_events.Size = New System.Drawing.Size(142, 20)
        Me.All_events.TabIndex = 6
        Me.All_events.Text = "All Selected Events"
        Me.All_events.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(14, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(91, 16)
        Me.Label1.TabIndex = 417
        Me.Label1.Text = "Event Display"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Only_Rostered_event)
        Me.Panel1.Controls.Add(Me.All_events)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(51, 163)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(316, 73)
        Me.Panel1.TabIndex = 423
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Display_Tagged)
        Me.Panel2.Controls.Add(Me.Display_All)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Location = New System.Drawing.Point(31, 246)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(335, 74)
        Me.Panel2.TabIndex = 424
        '
        'Add_church
        '
        Me.Add_church.AutoSize = True
        Me.Add_church.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Add_church.Location = New System.Drawing.Point(162, 332)
        Me.Add_church.Name = "Add_church"
        Me.Add_church.Size = New System.Drawing.Size(282, 20)
        Me.Add_church.TabIndex = 10
        Me.Add_church.Text = "Include Church Roster with Personal Roster"
        Me.Add_church.UseVisualStyleBackColor = True
        '
        'Btn_Contact
        '
        Me.Btn_Contact.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Contact.Image = CType(resources.GetObject("Btn_Contact.Image"), System.Drawing.Image)
        Me.Btn_Contact.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Contact.Location = New System.Drawing.Point(478, 110)
        Me.Btn_Contact.Name = "Btn_Contact"
        Me.Btn_Contact.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Contact.TabIndex = 12
        Me.Btn_Contact.Text = "Contact" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Setup"
        Me.Btn_Contact.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Contact.UseVisualStyleBackColor = True
        '
        'btn_title
        '
        Me.btn_title.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_title.Image = CType(resources.GetObject("btn_title.Image"), System.Drawing.Image)
        Me.btn_title.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_title.Location = New System.Drawing.Point(478, 159)
        Me.btn_title.Name = "btn_title"
        Me.btn_title.Size = New System.Drawing.Size(110, 43)
        Me.btn_title.TabIndex = 14
        Me.btn_title.Text = "Title"
        Me.btn_title.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_title.UseVisualStyleBackColor = True
        '
        'Btn_Team_Setup
        '
        Me.Btn_Team_Setup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Team_Setup.Image = CType(resources.GetObject("Btn_Team_Setup.Image"), System.Drawing.Image)
        Me.Btn_Team_Setup.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Team_Setup.Location = New System.Drawing.Point(478, 12)
        Me.Btn_Team_Setup.Name = "Btn_Team_Setup"
        Me.Btn_Team_Setup.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Team_Setup.TabIndex = 11
        Me.Btn_Team_Setup.Text = "Team" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Setup"
        Me.Btn_Team_Setup.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Team_Setup.UseVisualStyleBackColor = True
        '
        'btn_Roster_Setup
        '
        Me.btn_Roster_Setup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Roster_Setup.Image = CType(resources.GetObject("btn_Roster_Setup.Image"), System.Drawing.Image)
        Me.btn_Roster_Setup.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Roster_Setup.Location = New System.Drawing.Point(478, 61)
        Me.btn_Roster_Setup.Name = "btn_Roster_Setup"
        Me.btn_Roster_Setup.Size = New System.Drawing.Size(110, 43)
        Me.btn_Roster_Setup.TabIndex = 12
        Me.btn_Roster_Setup.Text = "Roster" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Design"
        Me.btn_Roster_Setup.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Roster_Setup.UseVisualStyleBackColor = True
        '
        'btn_Help
        '
        Me.btn_Help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Help.Image = CType(resources.GetObject("btn_Help.Image"), System.Drawing.Image)
        Me.btn_Help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Help.Location = New System.Drawing.Point(478, 208)
        Me.btn_Help.Name = "btn_Help"
        Me.btn_Help.Size = New System.Drawing.Size(110, 43)
        Me.btn_Help.TabIndex = 15
        Me.btn_Help.Text = "&Help"
        Me.btn_Help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Help.UseVisualStyleBackColor = True
        '
        'btn_Process
        '
        Me.btn_Process.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Process.Image = CType(resources.GetObject("btn_Process.Image"), System.Drawing.Image)
        Me.btn_Process.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Process.Location = New System.Drawing.Point(478, 309)
        Me.btn_Process.Name = "btn_Process"
        Me.btn_Process.Size = New System.Drawing.Size(110, 43)
        Me.btn_Process.TabIndex = 0
        Me.btn_Process.Text = "Con&tinue"
        Me.btn_Process.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Process.UseVisualStyleBackColor = True
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Cancel.Image = CType(resources.GetObject("btn_Cancel.Image"), System.Drawing.Image)
        Me.btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Cancel.Location = New System.Drawing.Point(478, 260)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(110, 43)
        Me.btn_Cancel.TabIndex = 16
        Me.btn_Cancel.Text = "C&ancel"
        Me.btn_Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Cancel.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Design2)
        Me.Panel4.Controls.Add(Me.Design1)
        Me.Panel4.Controls.Add(Me.Label9)
        Me.Panel4.Location = New System.Drawing.Point(47, 5)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(320, 85)
        Me.Panel4.TabIndex = 460
        '
        'Design2
        '
        Me.Design2.AutoSize = True
        Me.Design2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Design2.Location = New System.Drawing.Point(115, 56)
        Me.Design2.Name = "Design2"
        Me.Design2.Size = New System.Drawing.Size(99, 20)
        Me.Design2.TabIndex = 3
        Me.Design2.Text = "Duty / Dates"
        Me.Design2.UseVisualStyleBackColor = True
        '
        'Design1
        '
        Me.Design1.AutoSize = True
        Me.Design1.Checked = True
        Me.Design1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Design1.Location = New System.Drawing.Point(115, 30)
        Me.Design1.Name = "Design1"
        Me.Design1.Size = New System.Drawing.Size(99, 20)
        Me.Design1.TabIndex = 2
        Me.Design1.TabStop = True
        Me.Design1.Text = "Dates / Duty"
        Me.Design1.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(19, 7)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(90, 16)
        Me.Label9.TabIndex = 406
        Me.Label9.Text = "Row / Column"
        '
        'Email_Roster_Options
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(602, 368)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Btn_Contact)
        Me.Controls.Add(Me.btn_title)
        Me.Controls.Add(Me.Add_church)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Only_Duties)
        Me.Controls.Add(Me.All_Duties)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Btn_Team_Setup)
        Me.Controls.Add(Me.btn_Roster_Setup)
        Me.Controls.Add(Me.btn_Help)
        Me.Controls.Add(Me.btn_Process)
        Me.Controls.Add(Me.btn_Cancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Email_Roster_Options"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "184"
        Me.Text = "Pre Roster Create Options"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_Help As Button
    Friend WithEvents btn_Process As Button
    Friend WithEvents btn_Cancel As Button
    Friend WithEvents btn_Roster_Setup As Button
    Friend WithEvents Btn_Team_Setup As Button
    Friend WithEvents Only_Duties As RadioButton
    Friend WithEvents All_Duties As RadioButton
    Friend WithEvents Label2 As Label
    Friend WithEvents Display_Tagged As RadioButton
    Friend WithEvents Display_All As RadioButton
    Friend WithEvents Label8 As Label
    Friend WithEvents Only_Rostered_event As RadioButton
    Friend WithEvents All_events As RadioButton
    Friend WithEvents Label1 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Add_church As CheckBox
    Friend WithEvents btn_title As Button
    Friend WithEvents Btn_Contact As Button
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Design2 As RadioButton
    Friend WithEvents Design1 As RadioButton
    Friend WithEvents Label9 As Label
End Class
