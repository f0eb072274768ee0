<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dashboard_Roster_Teams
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Dashboard_Roster_Teams))
        Me.btn_button = New System.Windows.Forms.Button()
        Me.available_people = New System.Windows.Forms.ListBox()
        Me.Display_Field_A = New System.Windows.Forms.Label()
        Me.Team_Notes = New System.Windows.Forms.TextBox()
        Me.available_teams = New System.Windows.Forms.ListBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'btn_button
        '
        Me.btn_button.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_button.Image = CType(resources.GetObject("btn_button.Image"), System.Drawing.Image)
        Me.btn_button.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_button.Location = New System.Drawing.Point(652, 295)
        Me.btn_button.Name = "btn_button"
        Me.btn_button.Size = New System.Drawing.Size(110, 43)
        Me.btn_button.TabIndex = 0
        Me.btn_button.Text = "&Close"
        Me.btn_button.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_button.UseVisualStyleBackColor = True
        '
        'available_people
        '
        Me.available_people.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.available_people.FormattingEnabled = True
        Me.available_people.ItemHeight = 16
        Me.available_people.Location = New System.Drawing.Point(268, 61)
        Me.available_people.Name = "available_people"
        Me.available_people.Size = New System.Drawing.Size(240, 228)
        Me.available_people.TabIndex = 3
        '
        'Display_Field_A
        '
        Me.Display_Field_A.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Display_Field_A.ForeColor = System.Drawing.Color.Navy
        Me.Display_Field_A.Location = New System.Drawing.Point(12, 9)
        Me.Display_Field_A.Name = "Display_Field_A"
        Me.Display_Field_A.Size = New System.Drawing.Size(750, 20)
        Me.Display_Field_A.TabIndex = 79
        Me.Display_Field_A.Text = "1"
        Me.Display_Field_A.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Team_Notes
        '
        Me.Team_Notes.Enabled = False
        Me.Team_Notes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Team_Notes.Location = New System.Drawing.Point(522, 61)
        Me.Team_Notes.Multiline = True
        Me.Team_Notes.Name = "Team_Notes"
        Me.Team_Notes.ReadOnly = True
        Me.Team_Notes.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.Team_Notes.Size = New System.Drawing.Size(240, 228)
        Me.Team_Notes.TabIndex = 80
        '
        'available_teams
        '
        Me.available_teams.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.available_teams.FormattingEnabled = True
        Me.available_teams.ItemHeight = 16
        Me.available_teams.Location = New System.Drawing.Point(16, 61)
        Me.available_teams.Name = "available_teams"
        Me.available_teams.Size = New System.Drawing.Size(240, 228)
        Me.available_teams.TabIndex = 2
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(13, 42)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(114, 16)
        Me.Label38.TabIndex = 378
        Me.Label38.Text = "Available Teams "
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(265, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 16)
        Me.Label1.TabIndex = 379
        Me.Label1.Text = "Team Members"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(519, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(141, 16)
        Me.Label2.TabIndex = 380
        Me.Label2.Text = "Team Leader && Notes"
        '
        'Dashboard_Roster_Teams
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(777, 349)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.available_teams)
        Me.Controls.Add(Me.Team_Notes)
        Me.Controls.Add(Me.Display_Field_A)
        Me.Controls.Add(Me.available_people)
        Me.Controls.Add(Me.btn_button)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Dashboard_Roster_Teams"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = ""
        Me.Text = "Roster Teams"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btn_button As Button
    Friend WithEvents available_people As ListBox
    Friend WithEvents Display_Field_A As Label
    Friend WithEvents Team_Notes As TextBox
    Friend WithEvents available_teams As ListBox
    Friend WithEvents Label38 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
End Class
