<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pre_Flight_Roster_Church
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Pre_Flight_Roster_Church))
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Finish = New System.Windows.Forms.ListBox()
        Me.Duty_label = New System.Windows.Forms.Label()
        Me.Duty = New System.Windows.Forms.CheckedListBox()
        Me.date_label = New System.Windows.Forms.Label()
        Me.start = New System.Windows.Forms.ListBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Project = New System.Windows.Forms.CheckedListBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Btn_Load = New System.Windows.Forms.Button()
        Me.Btn_Save = New System.Windows.Forms.Button()
        Me.btn_down = New System.Windows.Forms.Button()
        Me.btn_up = New System.Windows.Forms.Button()
        Me.Btn_Team_Setup = New System.Windows.Forms.Button()
        Me.btn_Roster_Setup = New System.Windows.Forms.Button()
        Me.btn_Help = New System.Windows.Forms.Button()
        Me.btn_Process = New System.Windows.Forms.Button()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.Btn_Contact = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Design1 = New System.Windows.Forms.RadioButton()
        Me.Design2 = New System.Windows.Forms.RadioButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btn_duty_Untag = New System.Windows.Forms.Button()
        Me.btn_Duty_tag = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Enabled = False
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(820, 13)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(25, 16)
        Me.Label4.TabIndex = 398
        Me.Label4.Text = "To"
        '
        'Finish
        '
        Me.Finish.ColumnWidth = 75
        Me.Finish.Enabled = False
        Me.Finish.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Finish.FormattingEnabled = True
        Me.Finish.ItemHeight = 16
        Me.Finish.Location = New System.Drawing.Point(823, 32)
        Me.Finish.Name = "Finish"
        Me.Finish.Size = New System.Drawing.Size(110, 292)
        Me.Finish.TabIndex = 7
        '
        'Duty_label
        '
        Me.Duty_label.AutoSize = True
        Me.Duty_label.Enabled = False
        Me.Duty_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Duty_label.Location = New System.Drawing.Point(205, 14)
        Me.Duty_label.Name = "Duty_label"
        Me.Duty_label.Size = New System.Drawing.Size(35, 16)
        Me.Duty_label.TabIndex = 396
        Me.Duty_label.Text = "Duty"
        '
        'Duty
        '
        Me.Duty.CheckOnClick = True
        Me.Duty.Enabled = False
        Me.Duty.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Duty.FormattingEnabled = True
        Me.Duty.Location = New System.Drawing.Point(208, 33)
        Me.Duty.Name = "Duty"
        Me.Duty.Size = New System.Drawing.Size(378, 293)
        Me.Duty.TabIndex = 1
        '
        'date_label
        '
        Me.date_label.AutoSize = True
        Me.date_label.Enabled = False
        Me.date_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.date_label.Location = New System.Drawing.Point(704, 13)
        Me.date_label.Name = "date_label"
        Me.date_label.Size = New System.Drawing.Size(39, 16)
        Me.date_label.TabIndex = 394
        Me.date_label.Text = "From"
        '
        'start
        '
        Me.start.ColumnWidth = 75
        Me.start.Enabled = False
        Me.start.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.start.FormattingEnabled = True
        Me.start.ItemHeight = 16
        Me.start.Location = New System.Drawing.Point(707, 32)
        Me.start.Name = "start"
        Me.start.Size = New System.Drawing.Size(110, 292)
        Me.start.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(7, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(42, 16)
        Me.Label3.TabIndex = 392
        Me.Label3.Text = "Event"
        '
        'Project
        '
        Me.Project.CheckOnClick = True
        Me.Project.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Project.FormattingEnabled = True
        Me.Project.Location = New System.Drawing.Point(10, 33)
        Me.Project.Name = "Project"
        Me.Project.Size = New System.Drawing.Size(192, 293)
        Me.Project.TabIndex = 0
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Enabled = False
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(589, 13)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(72, 16)
        Me.Label7.TabIndex = 405
        Me.Label7.Text = "Duty Order"
        '
        'Btn_Load
        '
        Me.Btn_Load.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Load.Image = CType(resources.GetObject("Btn_Load.Image"), System.Drawing.Image)
        Me.Btn_Load.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Load.Location = New System.Drawing.Point(244, 338)
        Me.Btn_Load.Name = "Btn_Load"
        Me.Btn_Load.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Load.TabIndex = 13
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
        Me.Btn_Save.Location = New System.Drawing.Point(128, 338)
        Me.Btn_Save.Name = "Btn_Save"
        Me.Btn_Save.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Save.TabIndex = 14
        Me.Btn_Save.Text = "Sa&ve"
        Me.Btn_Save.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Save.UseVisualStyleBackColor = True
        '
        'btn_down
        '
        Me.btn_down.Enabled = False
        Me.btn_down.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_down.Image = CType(resources.GetObject("btn_down.Image"), System.Drawing.Image)
        Me.btn_down.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_down.Location = New System.Drawing.Point(592, 81)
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
        Me.btn_up.Location = New System.Drawing.Point(592, 32)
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
        Me.Btn_Team_Setup.Location = New System.Drawing.Point(360, 338)
        Me.Btn_Team_Setup.Name = "Btn_Team_Setup"
        Me.Btn_Team_Setup.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Team_Setup.TabIndex = 12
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
        Me.btn_Roster_Setup.Location = New System.Drawing.Point(592, 338)
        Me.btn_Roster_Setup.Name = "btn_Roster_Setup"
        Me.btn_Roster_Setup.Size = New System.Drawing.Size(110, 43)
        Me.btn_Roster_Setup.TabIndex = 10
        Me.btn_Roster_Setup.Text = "Roster" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Design"
        Me.btn_Roster_Setup.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Roster_Setup.UseVisualStyleBackColor = True
        '
        'btn_Help
        '
        Me.btn_Help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Help.Image = CType(resources.GetObject("btn_Help.Image"), System.Drawing.Image)
        Me.btn_Help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Help.Location = New System.Drawing.Point(12, 338)
        Me.btn_Help.Name = "btn_Help"
        Me.btn_Help.Size = New System.Drawing.Size(110, 43)
        Me.btn_Help.TabIndex = 15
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
        Me.btn_Process.Location = New System.Drawing.Point(823, 338)
        Me.btn_Process.Name = "btn_Process"
        Me.btn_Process.Size = New System.Drawing.Size(110, 43)
        Me.btn_Process.TabIndex = 8
        Me.btn_Process.Text = "Con&tinue"
        Me.btn_Process.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Process.UseVisualStyleBackColor = True
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Cancel.Image = CType(resources.GetObject("btn_Cancel.Image"), System.Drawing.Image)
        Me.btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Cancel.Location = New System.Drawing.Point(707, 338)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(110, 43)
        Me.btn_Cancel.TabIndex = 9
        Me.btn_Cancel.Text = "C&ancel"
        Me.btn_Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Cancel.UseVisualStyleBackColor = True
        '
        'Btn_Contact
        '
        Me.Btn_Contact.Enabled = False
        Me.Btn_Contact.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Contact.Image = CType(resources.GetObject("Btn_Contact.Image"), System.Drawing.Image)
        Me.Btn_Contact.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Contact.Location = New System.Drawing.Point(476, 338)
        Me.Btn_Contact.Name = "Btn_Contact"
        Me.Btn_Contact.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Contact.TabIndex = 11
        Me.Btn_Contact.Text = "Contact" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Setup"
        Me.Btn_Contact.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Contact.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 16)
        Me.Label1.TabIndex = 406
        Me.Label1.Text = "Row / Column"
        '
        'Design1
        '
        Me.Design1.AutoSize = True
        Me.Design1.Checked = True
        Me.Design1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Design1.Location = New System.Drawing.Point(6, 28)
        Me.Design1.Name = "Design1"
        Me.Design1.Size = New System.Drawing.Size(99, 20)
        Me.Design1.TabIndex = 4
        Me.Design1.TabStop = True
        Me.Design1.Text = "Dates / Duty"
        Me.Design1.UseVisualStyleBackColor = True
        '
        'Design2
        '
        Me.Design2.AutoSize = True
        Me.Design2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Design2.Location = New System.Drawing.Point(6, 54)
        Me.Design2.Name = "Design2"
        Me.Design2.Size = New System.Drawing.Size(99, 20)
        Me.Design2.TabIndex = 5
        Me.Design2.Text = "Duty / Dates"
        Me.Design2.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Design2)
        Me.Panel1.Controls.Add(Me.Design1)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Enabled = False
        Me.Panel1.Location = New System.Drawing.Point(591, 248)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(110, 77)
        Me.Panel1.TabIndex = 409
        '
        'btn_duty_Untag
        '
        Me.btn_duty_Untag.Enabled = False
        Me.btn_duty_Untag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_duty_Untag.Image = CType(resources.GetObject("btn_duty_Untag.Image"), System.Drawing.Image)
        Me.btn_duty_Untag.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_duty_Untag.Location = New System.Drawing.Point(562, 6)
        Me.btn_duty_Untag.Name = "btn_duty_Untag"
        Me.btn_duty_Untag.Size = New System.Drawing.Size(24, 24)
        Me.btn_duty_Untag.TabIndex = 17
        Me.btn_duty_Untag.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_duty_Untag.UseVisualStyleBackColor = True
        '
        'btn_Duty_tag
        '
        Me.btn_Duty_tag.Enabled = False
        Me.btn_Duty_tag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Duty_tag.Image = CType(resources.GetObject("btn_Duty_tag.Image"), System.Drawing.Image)
        Me.btn_Duty_tag.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Duty_tag.Location = New System.Drawing.Point(539, 6)
        Me.btn_Duty_tag.Name = "btn_Duty_tag"
        Me.btn_Duty_tag.Size = New System.Drawing.Size(24, 24)
        Me.btn_Duty_tag.TabIndex = 16
        Me.btn_Duty_tag.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Duty_tag.UseVisualStyleBackColor = True
        '
        'Pre_Flight_Roster_Church
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(946, 391)
        Me.ControlBox = False
        Me.Controls.Add(Me.btn_duty_Untag)
        Me.Controls.Add(Me.btn_Duty_tag)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Btn_Contact)
        Me.Controls.Add(Me.Btn_Load)
        Me.Controls.Add(Me.Btn_Save)
        Me.Controls.Add(Me.Label7)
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
        Me.Controls.Add(Me.Btn_Team_Setup)
        Me.Controls.Add(Me.btn_Roster_Setup)
        Me.Controls.Add(Me.btn_Help)
        Me.Controls.Add(Me.btn_Process)
        Me.Controls.Add(Me.btn_Cancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Pre_Flight_Roster_Church"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "181"
        Me.Text = "Church Roster Options"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btn_Help As System.Windows.Forms.Button
    Friend WithEvents btn_Process As System.Windows.Forms.Button
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents btn_Roster_Setup As System.Windows.Forms.Button
    Friend WithEvents Btn_Team_Setup As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Finish As System.Windows.Forms.ListBox
    Friend WithEvents Duty_label As System.Windows.Forms.Label
    Friend WithEvents Duty As System.Windows.Forms.CheckedListBox
    Friend WithEvents date_label As System.Windows.Forms.Label
    Friend WithEvents start As System.Windows.Forms.ListBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Project As System.Windows.Forms.CheckedListBox
    Friend WithEvents btn_down As System.Windows.Forms.Button
    Friend WithEvents btn_up As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Btn_Load As System.Windows.Forms.Button
    Friend WithEvents Btn_Save As System.Windows.Forms.Button
    Friend WithEvents Btn_Contact As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Design1 As System.Windows.Forms.RadioButton
    Friend WithEvents Design2 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btn_duty_Untag As System.Windows.Forms.Button
    Friend WithEvents btn_Duty_tag As System.Windows.Forms.Button
End Class
