<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Roster_Add_Participants1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Roster_Add_Participants1))
        Me.Available_people = New System.Windows.Forms.ListBox()
        Me.Members_label = New System.Windows.Forms.Label()
        Me.btn_add_people = New System.Windows.Forms.Button()
        Me.btn_remove_people = New System.Windows.Forms.Button()
        Me.Select_Duty = New System.Windows.Forms.ListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.People = New System.Windows.Forms.ListBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.display = New System.Windows.Forms.TextBox()
        Me.add_family = New System.Windows.Forms.CheckBox()
        Me.Frequency = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Max_amount = New System.Windows.Forms.ComboBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton_Close = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Filters = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton1_roll = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Help = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.Project = New System.Windows.Forms.ToolStripComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Btn_sorted = New System.Windows.Forms.Button()
        Me.btn_down = New System.Windows.Forms.Button()
        Me.btn_up = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Not_Auto = New System.Windows.Forms.CheckBox()
        Me.Focus_object = New System.Windows.Forms.TextBox()
        Me.Participants_only = New System.Windows.Forms.RadioButton()
        Me.All_people = New System.Windows.Forms.RadioButton()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Available_people
        '
        Me.Available_people.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Available_people.FormattingEnabled = True
        Me.Available_people.ItemHeight = 16
        Me.Available_people.Location = New System.Drawing.Point(635, 120)
        Me.Available_people.Name = "Available_people"
        Me.Available_people.Size = New System.Drawing.Size(240, 292)
        Me.Available_people.TabIndex = 9
        '
        'Members_label
        '
        Me.Members_label.AutoSize = True
        Me.Members_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Members_label.Location = New System.Drawing.Point(632, 101)
        Me.Members_label.Name = "Members_label"
        Me.Members_label.Size = New System.Drawing.Size(95, 16)
        Me.Members_label.TabIndex = 98
        Me.Members_label.Text = "Duty Members"
        '
        'btn_add_people
        '
        Me.btn_add_people.Enabled = False
        Me.btn_add_people.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_add_people.Image = CType(resources.GetObject("btn_add_people.Image"), System.Drawing.Image)
        Me.btn_add_people.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_add_people.Location = New System.Drawing.Point(514, 120)
        Me.btn_add_people.Name = "btn_add_people"
        Me.btn_add_people.Size = New System.Drawing.Size(110, 43)
        Me.btn_add_people.TabIndex = 3
        Me.btn_add_people.Text = "Add"
        Me.btn_add_people.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_add_people.UseVisualStyleBackColor = True
        '
        'btn_remove_people
        '
        Me.btn_remove_people.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_remove_people.Image = CType(resources.GetObject("btn_remove_people.Image"), System.Drawing.Image)
        Me.btn_remove_people.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_remove_people.Location = New System.Drawing.Point(514, 169)
        Me.btn_remove_people.Name = "btn_remove_people"
        Me.btn_remove_people.Size = New System.Drawing.Size(110, 43)
        Me.btn_remove_people.TabIndex = 4
        Me.btn_remove_people.Text = "Remove"
        Me.btn_remove_people.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_remove_people.UseVisualStyleBackColor = True
        '
        'Select_Duty
        '
        Me.Select_Duty.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Select_Duty.FormattingEnabled = True
        Me.Select_Duty.ItemHeight = 16
        Me.Select_Duty.Location = New System.Drawing.Point(264, 121)
        Me.Select_Duty.Name = "Select_Duty"
        Me.Select_Duty.Size = New System.Drawing.Size(240, 516)
        Me.Select_Duty.TabIndex = 8
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(261, 102)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 16)
        Me.Label1.TabIndex = 303
        Me.Label1.Text = "Duty"
        '
        'People
        '
        Me.People.Enabled = False
        Me.People.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.People.FormattingEnabled = True
        Me.People.ItemHeight = 16
        Me.People.Location = New System.Drawing.Point(10, 121)
        Me.People.Name = "People"
        Me.People.Size = New System.Drawing.Size(240, 516)
        Me.People.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Enabled = False
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(7, 101)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(197, 16)
        Me.Label3.TabIndex = 307
        Me.Label3.Text = "Available People to add to Duty"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(0, 28)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(95, 16)
        Me.Label5.TabIndex = 312
        Me.Label5.Text = "Substitute Text"
        '
        'display
        '
        Me.display.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.display.Location = New System.Drawing.Point(3, 47)
        Me.display.MaxLength = 30
        Me.display.Name = "display"
        Me.display.Size = New System.Drawing.Size(239, 22)
        Me.display.TabIndex = 10
        '
        'add_family
        '
        Me.add_family.AutoSize = True
        Me.add_family.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.add_family.Location = New System.Drawing.Point(3, 75)
        Me.add_family.Name = "add_family"
        Me.add_family.Size = New System.Drawing.Size(113, 20)
        Me.add_family.TabIndex = 11
        Me.add_family.Text = "Add '&& Family'"
        Me.add_family.UseVisualStyleBackColor = True
        '
        'Frequency
        '
        Me.Frequency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Frequency.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frequency.FormattingEnabled = True
        Me.Frequency.Location = New System.Drawing.Point(3, 147)
        Me.Frequency.Name = "Frequency"
        Me.Frequency.Size = New System.Drawing.Size(113, 24)
        Me.Frequency.TabIndex = 13
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(0, 128)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(148, 16)
        Me.Label6.TabIndex = 315
        Me.Label6.Text = "Frequency in Auto Build"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(0, 176)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(163, 16)
        Me.Label7.TabIndex = 316
        Me.Label7.Text = "'Max Amount' in Auto Build"
        '
        'Max_amount
        '
        Me.Max_amount.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Max_amount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Max_amount.FormattingEnabled = True
        Me.Max_amount.Location = New System.Drawing.Point(3, 195)
        Me.Max_amount.Name = "Max_amount"
        Me.Max_amount.Size = New System.Drawing.Size(111, 24)
        Me.Max_amount.TabIndex = 14
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton_Close, Me.ToolStripSeparator5, Me.ToolStripButton_Filters, Me.ToolStripSeparator3, Me.ToolStripButton1_roll, Me.ToolStripSeparator1, Me.ToolStripButton_Help, Me.ToolStripLabel2, Me.ToolStripLabel1, Me.Project})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(888, 54)
        Me.ToolStrip1.TabIndex = 318
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton_Close
        '
        Me.ToolStripButton_Close.AutoSize = False
        Me.ToolStripButton_Close.Image = CType(resources.GetObject("ToolStripButton_Close.Image"), System.Drawing.Image)
        Me.ToolStripButton_Close.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Close.Name = "ToolStripButton_Close"
        Me.ToolStripButton_Close.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Close.Text = "&Close"
        Me.ToolStripButton_Close.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripButton_Filters
        '
        Me.ToolStripButton_Filters.AutoSize = False
        Me.ToolStripButton_Filters.Enabled = False
        Me.ToolStripButton_Filters.Image = CType(resources.GetObject("ToolStripButton_Filters.Image"), System.Drawing.Image)
        Me.ToolStripButton_Filters.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Filters.Name = "ToolStripButton_Filters"
        Me.ToolStripButton_Filters.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Filters.Text = "&Filters"
        Me.ToolStripButton_Filters.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripButton1_roll
        '
        Me.ToolStripButton1_roll.AutoSize = False
        Me.ToolStripButton1_roll.Enabled = False
        Me.ToolStripButton1_roll.Image = CType(resources.GetObject("ToolStripButton1_roll.Image"), System.Drawing.Image)
        Me.ToolStripButton1_roll.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1_roll.Name = "ToolStripButton1_roll"
        Me.ToolStripButton1_roll.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton1_roll.Text = "&Roll"
        Me.ToolStripButton1_roll.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripButton_Help
        '
        Me.ToolStripButton_Help.AutoSize = False
        Me.ToolStripButton_Help.Image = CType(resources.GetObject("ToolStripButton_Help.Image"), System.Drawing.Image)
        Me.ToolStripButton_Help.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Help.Name = "ToolStripButton_Help"
        Me.ToolStripButton_Help.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Help.Text = "&Help"
        Me.ToolStripButton_Help.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.AutoSize = False
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(42, 51)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.AutoSize = False
        Me.ToolStripLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(85, 51)
        Me.ToolStripLabel1.Text = "Event"
        Me.ToolStripLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Project
        '
        Me.Project.AutoSize = False
        Me.Project.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Project.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Project.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Project.Name = "Project"
        Me.Project.Size = New System.Drawing.Size(240, 24)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(0, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(153, 16)
        Me.Label2.TabIndex = 319
        Me.Label2.Text = "Duty Member Properties"
        '
        'Btn_sorted
        '
        Me.Btn_sorted.Enabled = False
        Me.Btn_sorted.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_sorted.Image = CType(resources.GetObject("Btn_sorted.Image"), System.Drawing.Image)
        Me.Btn_sorted.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_sorted.Location = New System.Drawing.Point(514, 371)
        Me.Btn_sorted.Name = "Btn_sorted"
        Me.Btn_sorted.Size = New System.Drawing.Size(110, 43)
        Me.Btn_sorted.TabIndex = 7
        Me.Btn_sorted.Text = "Sorted"
        Me.Btn_sorted.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_sorted.UseVisualStyleBackColor = True
        '
        'btn_down
        '
        Me.btn_down.Enabled = False
        Me.btn_down.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_down.Image = CType(resources.GetObject("btn_down.Image"), System.Drawing.Image)
        Me.btn_down.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_down.Location = New System.Drawing.Point(514, 322)
        Me.btn_down.Name = "btn_down"
        Me.btn_down.Size = New System.Drawing.Size(110, 43)
        Me.btn_down.TabIndex = 6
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
        Me.btn_up.Location = New System.Drawing.Point(514, 273)
        Me.btn_up.Name = "btn_up"
        Me.btn_up.Size = New System.Drawing.Size(110, 43)
        Me.btn_up.TabIndex = 5
        Me.btn_up.Text = "Up"
        Me.btn_up.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_up.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Not_Auto)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Max_amount)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Frequency)
        Me.Panel1.Controls.Add(Me.add_family)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.display)
        Me.Panel1.Location = New System.Drawing.Point(632, 418)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(254, 226)
        Me.Panel1.TabIndex = 323
        '
        'Not_Auto
        '
        Me.Not_Auto.AutoSize = True
        Me.Not_Auto.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Not_Auto.Location = New System.Drawing.Point(3, 103)
        Me.Not_Auto.Name = "Not_Auto"
        Me.Not_Auto.Size = New System.Drawing.Size(222, 20)
        Me.Not_Auto.TabIndex = 12
        Me.Not_Auto.Text = "Dont include person in Auto Build"
        Me.Not_Auto.UseVisualStyleBackColor = True
        '
        'Focus_object
        '
        Me.Focus_object.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Focus_object.Location = New System.Drawing.Point(316, 515)
        Me.Focus_object.MaxLength = 30
        Me.Focus_object.Name = "Focus_object"
        Me.Focus_object.Size = New System.Drawing.Size(151, 22)
        Me.Focus_object.TabIndex = 324
        '
        'Participants_only
        '
        Me.Participants_only.AutoSize = True
        Me.Participants_only.Checked = True
        Me.Participants_only.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Participants_only.Location = New System.Drawing.Point(15, 70)
        Me.Participants_only.Name = "Participants_only"
        Me.Participants_only.Size = New System.Drawing.Size(173, 20)
        Me.Participants_only.TabIndex = 0
        Me.Participants_only.TabStop = True
        Me.Participants_only.Text = "Load Roster Participants"
        Me.Participants_only.UseVisualStyleBackColor = True
        '
        'All_people
        '
        Me.All_people.AutoSize = True
        Me.All_people.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.All_people.Location = New System.Drawing.Point(194, 70)
        Me.All_people.Name = "All_people"
        Me.All_people.Size = New System.Drawing.Size(135, 20)
        Me.All_people.TabIndex = 1
        Me.All_people.Text = "Load in All People"
        Me.All_people.UseVisualStyleBackColor = True
        '
        'Roster_Add_Participants1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(888, 646)
        Me.Controls.Add(Me.All_people)
        Me.Controls.Add(Me.Participants_only)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Btn_sorted)
        Me.Controls.Add(Me.btn_down)
        Me.Controls.Add(Me.btn_up)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.People)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Select_Duty)
        Me.Controls.Add(Me.btn_add_people)
        Me.Controls.Add(Me.btn_remove_people)
        Me.Controls.Add(Me.Available_people)
        Me.Controls.Add(Me.Members_label)
        Me.Controls.Add(Me.Focus_object)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Roster_Add_Participants1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "164"
        Me.Text = "Add Roster Participants Method 1"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Available_people As System.Windows.Forms.ListBox
    Friend WithEvents Members_label As System.Windows.Forms.Label
    Friend WithEvents btn_add_people As System.Windows.Forms.Button
    Friend WithEvents btn_remove_people As System.Windows.Forms.Button
    Friend WithEvents Select_Duty As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents People As System.Windows.Forms.ListBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents display As System.Windows.Forms.TextBox
    Friend WithEvents add_family As System.Windows.Forms.CheckBox
    Friend WithEvents Frequency As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Max_amount As System.Windows.Forms.ComboBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton_Close As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_Filters As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_Help As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Project As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Btn_sorted As System.Windows.Forms.Button
    Friend WithEvents btn_down As System.Windows.Forms.Button
    Friend WithEvents btn_up As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Focus_object As System.Windows.Forms.TextBox
    Friend WithEvents Participants_only As System.Windows.Forms.RadioButton
    Friend WithEvents All_people As System.Windows.Forms.RadioButton
    Friend WithEvents ToolStripButton1_roll As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Not_Auto As CheckBox
End Class
