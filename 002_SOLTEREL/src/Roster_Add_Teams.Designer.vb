<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Roster_Add_Teams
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Roster_Add_Teams))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton_Close = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Leader = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Help = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.Project = New System.Windows.Forms.ToolStripComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.teams_duties = New System.Windows.Forms.ComboBox()
        Me.team_list = New System.Windows.Forms.ListBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.People_Teams = New System.Windows.Forms.ListBox()
        Me.teams_attached = New System.Windows.Forms.ListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.members_label = New System.Windows.Forms.Label()
        Me.btn_down = New System.Windows.Forms.Button()
        Me.btn_up = New System.Windows.Forms.Button()
        Me.btn_add_people = New System.Windows.Forms.Button()
        Me.btn_remove_people = New System.Windows.Forms.Button()
        Me.Btn_delete = New System.Windows.Forms.Button()
        Me.team_m = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.team_f = New System.Windows.Forms.ComboBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Not_Auto = New System.Windows.Forms.CheckBox()
        Me.btn_add_new = New System.Windows.Forms.Button()
        Me.Team_name = New System.Windows.Forms.TextBox()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton_Close, Me.ToolStripSeparator5, Me.ToolStripButton_Leader, Me.ToolStripSeparator3, Me.ToolStripButton_Help, Me.ToolStripLabel2, Me.ToolStripLabel1, Me.Project})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(989, 54)
        Me.ToolStrip1.TabIndex = 319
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
        'ToolStripButton_Leader
        '
        Me.ToolStripButton_Leader.AutoSize = False
        Me.ToolStripButton_Leader.Enabled = False
        Me.ToolStripButton_Leader.Image = CType(resources.GetObject("ToolStripButton_Leader.Image"), System.Drawing.Image)
        Me.ToolStripButton_Leader.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Leader.Name = "ToolStripButton_Leader"
        Me.ToolStripButton_Leader.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Leader.Text = "&Leader"
        Me.ToolStripButton_Leader.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 54)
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
        Me.ToolStripLabel2.Size = New System.Drawing.Size(96, 51)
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
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(9, 61)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 16)
        Me.Label1.TabIndex = 323
        Me.Label1.Text = "Duty"
        '
        'teams_duties
        '
        Me.teams_duties.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.teams_duties.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.teams_duties.FormattingEnabled = True
        Me.teams_duties.Location = New System.Drawing.Point(12, 82)
        Me.teams_duties.Name = "teams_duties"
        Me.teams_duties.Size = New System.Drawing.Size(240, 24)
        Me.teams_duties.TabIndex = 0
        '
        'team_list
        '
        Me.team_list.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.team_list.FormattingEnabled = True
        Me.team_list.ItemHeight = 16
        Me.team_list.Location = New System.Drawing.Point(12, 163)
        Me.team_list.Name = "team_list"
        Me.team_list.Size = New System.Drawing.Size(240, 260)
        Me.team_list.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(9, 144)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(150, 16)
        Me.Label4.TabIndex = 320
        Me.Label4.Text = "Teams attached to Duty"
        '
        'People_Teams
        '
        Me.People_Teams.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.People_Teams.FormattingEnabled = True
        Me.People_Teams.ItemHeight = 16
        Me.People_Teams.Location = New System.Drawing.Point(376, 82)
        Me.People_Teams.Name = "People_Teams"
        Me.People_Teams.Size = New System.Drawing.Size(240, 484)
        Me.People_Teams.TabIndex = 9
        '
        'teams_attached
        '
        Me.teams_attached.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.teams_attached.FormattingEnabled = True
        Me.teams_attached.ItemHeight = 16
        Me.teams_attached.Location = New System.Drawing.Point(738, 82)
        Me.teams_attached.Name = "teams_attached"
        Me.teams_attached.Size = New System.Drawing.Size(240, 484)
        Me.teams_attached.TabIndex = 12
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(373, 63)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(154, 16)
        Me.Label2.TabIndex = 326
        Me.Label2.Text = "Available people in Duty"
        '
        'members_label
        '
        Me.members_label.AutoSize = True
        Me.members_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.members_label.Location = New System.Drawing.Point(735, 63)
        Me.members_label.Name = "members_label"
        Me.members_label.Size = New System.Drawing.Size(161, 16)
        Me.members_label.TabIndex = 327
        Me.members_label.Text = "People Attached to Team"
        '
        'btn_down
        '
        Me.btn_down.Enabled = False
        Me.btn_down.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_down.Image = CType(resources.GetObject("btn_down.Image"), System.Drawing.Image)
        Me.btn_down.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_down.Location = New System.Drawing.Point(259, 212)
        Me.btn_down.Name = "btn_down"
        Me.btn_down.Size = New System.Drawing.Size(110, 43)
        Me.btn_down.TabIndex = 7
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
        Me.btn_up.Location = New System.Drawing.Point(259, 163)
        Me.btn_up.Name = "btn_up"
        Me.btn_up.Size = New System.Drawing.Size(110, 43)
        Me.btn_up.TabIndex = 6
        Me.btn_up.Text = "Up"
        Me.btn_up.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_up.UseVisualStyleBackColor = True
        '
        'btn_add_people
        '
        Me.btn_add_people.Enabled = False
        Me.btn_add_people.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_add_people.Image = CType(resources.GetObject("btn_add_people.Image"), System.Drawing.Image)
        Me.btn_add_people.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_add_people.Location = New System.Drawing.Point(622, 82)
        Me.btn_add_people.Name = "btn_add_people"
        Me.btn_add_people.Size = New System.Drawing.Size(110, 43)
        Me.btn_add_people.TabIndex = 10
        Me.btn_add_people.Text = "Add"
        Me.btn_add_people.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_add_people.UseVisualStyleBackColor = True
        '
        'btn_remove_people
        '
        Me.btn_remove_people.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_remove_people.Image = CType(resources.GetObject("btn_remove_people.Image"), System.Drawing.Image)
        Me.btn_remove_people.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_remove_people.Location = New System.Drawing.Point(622, 131)
        Me.btn_remove_people.Name = "btn_remove_people"
        Me.btn_remove_people.Size = New System.Drawing.Size(110, 43)
        Me.btn_remove_people.TabIndex = 11
        Me.btn_remove_people.Text = "Remove"
        Me.btn_remove_people.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_remove_people.UseVisualStyleBackColor = True
        '
        'Btn_delete
        '
        Me.Btn_delete.Enabled = False
        Me.Btn_delete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_delete.Image = CType(resources.GetObject("Btn_delete.Image"), System.Drawing.Image)
        Me.Btn_delete.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_delete.Location = New System.Drawing.Point(259, 380)
        Me.Btn_delete.Name = "Btn_delete"
        Me.Btn_delete.Size = New System.Drawing.Size(110, 43)
        Me.Btn_delete.TabIndex = 8
        Me.Btn_delete.Text = "Delete"
        Me.Btn_delete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_delete.UseVisualStyleBackColor = True
        '
        'team_m
        '
        Me.team_m.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.team_m.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.team_m.FormattingEnabled = True
        Me.team_m.Location = New System.Drawing.Point(5, 111)
        Me.team_m.Name = "team_m"
        Me.team_m.Size = New System.Drawing.Size(111, 24)
        Me.team_m.TabIndex = 5
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(2, 89)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(163, 16)
        Me.Label7.TabIndex = 336
        Me.Label7.Text = "'Max Amount' in Auto Build"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(2, 34)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(148, 16)
        Me.Label6.TabIndex = 335
        Me.Label6.Text = "Frequency in Auto Build"
        '
        'team_f
        '
        Me.team_f.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.team_f.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.team_f.FormattingEnabled = True
        Me.team_f.Location = New System.Drawing.Point(5, 53)
        Me.team_f.Name = "team_f"
        Me.team_f.Size = New System.Drawing.Size(113, 24)
        Me.team_f.TabIndex = 4
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Not_Auto)
        Me.Panel1.Controls.Add(Me.team_m)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.team_f)
        Me.Panel1.Enabled = False
        Me.Panel1.Location = New System.Drawing.Point(7, 431)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(267, 141)
        Me.Panel1.TabIndex = 338
        '
        'Not_Auto
        '
        Me.Not_Auto.AutoSize = True
        Me.Not_Auto.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Not_Auto.Location = New System.Drawing.Point(5, 5)
        Me.Not_Auto.Name = "Not_Auto"
        Me.Not_Auto.Size = New System.Drawing.Size(210, 20)
        Me.Not_Auto.TabIndex = 3
        Me.Not_Auto.Text = "Dont include team in Auto Build"
        Me.Not_Auto.UseVisualStyleBackColor = True
        '
        'btn_add_new
        '
        Me.btn_add_new.Enabled = False
        Me.btn_add_new.Image = CType(resources.GetObject("btn_add_new.Image"), System.Drawing.Image)
        Me.btn_add_new.Location = New System.Drawing.Point(222, 115)
        Me.btn_add_new.Name = "btn_add_new"
        Me.btn_add_new.Size = New System.Drawing.Size(30, 30)
        Me.btn_add_new.TabIndex = 340
        Me.btn_add_new.UseVisualStyleBackColor = True
        '
        'Team_name
        '
        Me.Team_name.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Team_name.Location = New System.Drawing.Point(12, 119)
        Me.Team_name.MaxLength = 30
        Me.Team_name.Name = "Team_name"
        Me.Team_name.Size = New System.Drawing.Size(204, 22)
        Me.Team_name.TabIndex = 1
        '
        'Roster_Add_Teams
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(989, 574)
        Me.Controls.Add(Me.btn_add_new)
        Me.Controls.Add(Me.Team_name)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Btn_delete)
        Me.Controls.Add(Me.btn_down)
        Me.Controls.Add(Me.btn_up)
        Me.Controls.Add(Me.btn_add_people)
        Me.Controls.Add(Me.btn_remove_people)
        Me.Controls.Add(Me.members_label)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.teams_attached)
        Me.Controls.Add(Me.People_Teams)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.teams_duties)
        Me.Controls.Add(Me.team_list)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Roster_Add_Teams"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "172"
        Me.Text = "Add Teams to Duties"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton_Close As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_Leader As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_Help As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Project As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents teams_duties As System.Windows.Forms.ComboBox
    Friend WithEvents team_list As System.Windows.Forms.ListBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents People_Teams As System.Windows.Forms.ListBox
    Friend WithEvents teams_attached As System.Windows.Forms.ListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents members_label As System.Windows.Forms.Label
    Friend WithEvents btn_down As System.Windows.Forms.Button
    Friend WithEvents btn_up As System.Windows.Forms.Button
    Friend WithEvents btn_add_people As System.Windows.Forms.Button
    Friend WithEvents btn_remove_people As System.Windows.Forms.Button
    Friend WithEvents Btn_delete As System.Windows.Forms.Button
    Friend WithEvents team_m As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents team_f As System.Windows.Forms.ComboBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btn_add_new As System.Windows.Forms.Button
    Friend WithEvents Team_name As System.Windows.Forms.TextBox
    Friend WithEvents Not_Auto As System.Windows.Forms.CheckBox
End Class
