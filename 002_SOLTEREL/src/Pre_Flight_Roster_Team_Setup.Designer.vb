<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pre_Flight_Roster_Team_Setup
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Pre_Flight_Roster_Team_Setup))
        Me.team_event = New System.Windows.Forms.CheckBox()
        Me.Display_team_members = New System.Windows.Forms.CheckBox()
        Me.teams = New System.Windows.Forms.CheckBox()
        Me.team_output = New System.Windows.Forms.CheckedListBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btn_members = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cell_text_2 = New System.Windows.Forms.RadioButton()
        Me.cell_text_0 = New System.Windows.Forms.RadioButton()
        Me.cell_text_1 = New System.Windows.Forms.RadioButton()
        Me.btn_down = New System.Windows.Forms.Button()
        Me.btn_up = New System.Windows.Forms.Button()
        Me.event_team_list = New System.Windows.Forms.ListBox()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.btn_Help = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'team_event
        '
        Me.team_event.AutoSize = True
        Me.team_event.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.team_event.Location = New System.Drawing.Point(13, 291)
        Me.team_event.Name = "team_event"
        Me.team_event.Size = New System.Drawing.Size(187, 20)
        Me.team_event.TabIndex = 9
        Me.team_event.Text = "Include Roster Event name"
        Me.team_event.UseVisualStyleBackColor = True
        '
        'Display_team_members
        '
        Me.Display_team_members.AutoSize = True
        Me.Display_team_members.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Display_team_members.Location = New System.Drawing.Point(18, 49)
        Me.Display_team_members.Name = "Display_team_members"
        Me.Display_team_members.Size = New System.Drawing.Size(250, 20)
        Me.Display_team_members.TabIndex = 1
        Me.Display_team_members.Text = "Display Team Members after the Grid"
        Me.Display_team_members.UseVisualStyleBackColor = True
        '
        'teams
        '
        Me.teams.AutoSize = True
        Me.teams.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.teams.Location = New System.Drawing.Point(18, 14)
        Me.teams.Name = "teams"
        Me.teams.Size = New System.Drawing.Size(365, 20)
        Me.teams.TabIndex = 0
        Me.teams.Text = "Replace people assigned in Teams with the Team name"
        Me.teams.UseVisualStyleBackColor = True
        '
        'team_output
        '
        Me.team_output.CheckOnClick = True
        Me.team_output.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.team_output.FormattingEnabled = True
        Me.team_output.Location = New System.Drawing.Point(13, 26)
        Me.team_output.Name = "team_output"
        Me.team_output.Size = New System.Drawing.Size(558, 259)
        Me.team_output.TabIndex = 2
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.event_team_list)
        Me.Panel1.Controls.Add(Me.Display_team_members)
        Me.Panel1.Controls.Add(Me.teams)
        Me.Panel1.Location = New System.Drawing.Point(7, 8)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(743, 384)
        Me.Panel1.TabIndex = 417
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.btn_members)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.cell_text_2)
        Me.Panel2.Controls.Add(Me.cell_text_0)
        Me.Panel2.Controls.Add(Me.team_event)
        Me.Panel2.Controls.Add(Me.cell_text_1)
        Me.Panel2.Controls.Add(Me.btn_down)
        Me.Panel2.Controls.Add(Me.btn_up)
        Me.Panel2.Controls.Add(Me.team_output)
        Me.Panel2.Enabled = False
        Me.Panel2.Location = New System.Drawing.Point(37, 66)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(698, 316)
        Me.Panel2.TabIndex = 421
        '
        'btn_members
        '
        Me.btn_members.Enabled = False
        Me.btn_members.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_members.Image = CType(resources.GetObject("btn_members.Image"), System.Drawing.Image)
        Me.btn_members.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_members.Location = New System.Drawing.Point(581, 242)
        Me.btn_members.Name = "btn_members"
        Me.btn_members.Size = New System.Drawing.Size(110, 43)
        Me.btn_members.TabIndex = 8
        Me.btn_members.Text = "Members"
        Me.btn_members.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_members.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(10, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(233, 16)
        Me.Label1.TabIndex = 421
        Me.Label1.Text = "Team to Display and Order to Display"
        '
        'cell_text_2
        '
        Me.cell_text_2.AutoSize = True
        Me.cell_text_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cell_text_2.Location = New System.Drawing.Point(581, 176)
        Me.cell_text_2.Name = "cell_text_2"
        Me.cell_text_2.Size = New System.Drawing.Size(106, 20)
        Me.cell_text_2.TabIndex = 7
        Me.cell_text_2.Text = "Right Aligned"
        Me.cell_text_2.UseVisualStyleBackColor = True
        '
        'cell_text_0
        '
        Me.cell_text_0.AutoSize = True
        Me.cell_text_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cell_text_0.Location = New System.Drawing.Point(581, 150)
        Me.cell_text_0.Name = "cell_text_0"
        Me.cell_text_0.Size = New System.Drawing.Size(94, 20)
        Me.cell_text_0.TabIndex = 6
        Me.cell_text_0.Text = "Centre Text"
        Me.cell_text_0.UseVisualStyleBackColor = True
        '
        'cell_text_1
        '
        Me.cell_text_1.AutoSize = True
        Me.cell_text_1.Checked = True
        Me.cell_text_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cell_text_1.Location = New System.Drawing.Point(581, 124)
        Me.cell_text_1.Name = "cell_text_1"
        Me.cell_text_1.Size = New System.Drawing.Size(96, 20)
        Me.cell_text_1.TabIndex = 5
        Me.cell_text_1.TabStop = True
        Me.cell_text_1.Text = "Left Aligned"
        Me.cell_text_1.UseVisualStyleBackColor = True
        '
        'btn_down
        '
        Me.btn_down.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_down.Image = CType(resources.GetObject("btn_down.Image"), System.Drawing.Image)
        Me.btn_down.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_down.Location = New System.Drawing.Point(581, 75)
        Me.btn_down.Name = "btn_down"
        Me.btn_down.Size = New System.Drawing.Size(110, 43)
        Me.btn_down.TabIndex = 4
        Me.btn_down.Text = "Down"
        Me.btn_down.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_down.UseVisualStyleBackColor = True
        '
        'btn_up
        '
        Me.btn_up.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_up.Image = CType(resources.GetObject("btn_up.Image"), System.Drawing.Image)
        Me.btn_up.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_up.Location = New System.Drawing.Point(581, 26)
        Me.btn_up.Name = "btn_up"
        Me.btn_up.Size = New System.Drawing.Size(110, 43)
        Me.btn_up.TabIndex = 3
        Me.btn_up.Text = "Up"
        Me.btn_up.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_up.UseVisualStyleBackColor = True
        '
        'event_team_list
        '
        Me.event_team_list.FormattingEnabled = True
        Me.event_team_list.Location = New System.Drawing.Point(565, 4)
        Me.event_team_list.Name = "event_team_list"
        Me.event_team_list.Size = New System.Drawing.Size(149, 69)
        Me.event_team_list.TabIndex = 417
        Me.event_team_list.Visible = False
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(625, 398)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 10
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'btn_Help
        '
        Me.btn_Help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Help.Image = CType(resources.GetObject("btn_Help.Image"), System.Drawing.Image)
        Me.btn_Help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Help.Location = New System.Drawing.Point(509, 398)
        Me.btn_Help.Name = "btn_Help"
        Me.btn_Help.Size = New System.Drawing.Size(110, 43)
        Me.btn_Help.TabIndex = 11
        Me.btn_Help.Text = "&Help"
        Me.btn_Help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Help.UseVisualStyleBackColor = True
        '
        'Pre_Flight_Roster_Team_Setup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(741, 448)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Btn_Close)
        Me.Controls.Add(Me.btn_Help)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Pre_Flight_Roster_Team_Setup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "185"
        Me.Text = "Team Setup"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
    Friend WithEvents btn_Help As System.Windows.Forms.Button
    Friend WithEvents team_event As CheckBox
    Friend WithEvents Display_team_members As CheckBox
    Friend WithEvents teams As CheckBox
    Friend WithEvents team_output As CheckedListBox
    Friend WithEvents btn_down As Button
    Friend WithEvents btn_up As Button
    Friend WithEvents Panel1 As Panel
    Friend WithEvents event_team_list As ListBox
    Friend WithEvents Panel2 As Panel
    Friend WithEvents cell_text_2 As RadioButton
    Friend WithEvents cell_text_0 As RadioButton
    Friend WithEvents cell_text_1 As RadioButton
    Friend WithEvents Label1 As Label
    Friend WithEvents btn_members As Button
End Class
