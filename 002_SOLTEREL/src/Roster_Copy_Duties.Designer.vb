<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Roster_Copy_Duties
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
        Me.Project = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.From_Duty = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.People = New System.Windows.Forms.CheckedListBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Teams = New System.Windows.Forms.CheckedListBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.To_Duty = New System.Windows.Forms.ComboBox()
        Me.Copy_Info = New System.Windows.Forms.CheckBox()
        Me.btn_Close = New System.Windows.Forms.Button()
        Me.btn_Copy = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Roster"
        '
        'Project
        '
        Me.Project.Location = New System.Drawing.Point(110, 12)
        Me.Project.Name = "Project"
        Me.Project.Size = New System.Drawing.Size(398, 22)
        Me.Project.TabIndex = 1
        Me.Project.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(90, 20)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Copy from duty"
        '
        'From_Duty
        '
        Me.From_Duty.Location = New System.Drawing.Point(110, 42)
        Me.From_Duty.Name = "From_Duty"
        Me.From_Duty.Size = New System.Drawing.Size(398, 22)
        Me.From_Duty.TabIndex = 3
        Me.From_Duty.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 74)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(240, 18)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "People"
        '
        'People
        '
        Me.People.Location = New System.Drawing.Point(12, 94)
        Me.People.Name = "People"
        Me.People.Size = New System.Drawing.Size(240, 250)
        Me.People.TabIndex = 5
        Me.People.CheckOnClick = True
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(268, 74)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(240, 18)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Teams"
        '
        'Teams
        '
        Me.Teams.Location = New System.Drawing.Point(268, 94)
        Me.Teams.Name = "Teams"
        Me.Teams.Size = New System.Drawing.Size(240, 250)
        Me.Teams.TabIndex = 7
        Me.Teams.CheckOnClick = True
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(12, 359)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(90, 20)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Copy to duty"
        '
        'To_Duty
        '
        Me.To_Duty.Location = New System.Drawing.Point(110, 356)
        Me.To_Duty.Name = "To_Duty"
        Me.To_Duty.Size = New System.Drawing.Size(398, 22)
        Me.To_Duty.TabIndex = 9
        Me.To_Duty.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Copy_Info
        '
        Me.Copy_Info.Location = New System.Drawing.Point(110, 388)
        Me.Copy_Info.Name = "Copy_Info"
        Me.Copy_Info.Size = New System.Drawing.Size(398, 22)
        Me.Copy_Info.TabIndex = 10
        Me.Copy_Info.Text = "Also copy their absences and settings"
        '
        'btn_Close
        '
        Me.btn_Close.Location = New System.Drawing.Point(278, 466)
        Me.btn_Close.Name = "btn_Close"
        Me.btn_Close.Size = New System.Drawing.Size(110, 40)
        Me.btn_Close.TabIndex = 11
        Me.btn_Close.Text = "&Close"
        '
        'btn_Copy
        '
        Me.btn_Copy.Location = New System.Drawing.Point(398, 466)
        Me.btn_Copy.Name = "btn_Copy"
        Me.btn_Copy.Size = New System.Drawing.Size(110, 40)
        Me.btn_Copy.TabIndex = 12
        Me.btn_Copy.Text = "C&opy"
        '
        'Roster_Copy_Duties
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(520, 520)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Project)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.From_Duty)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.People)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Teams)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.To_Duty)
        Me.Controls.Add(Me.Copy_Info)
        Me.Controls.Add(Me.btn_Close)
        Me.Controls.Add(Me.btn_Copy)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Roster_Copy_Duties"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Copy Duties"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Project As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents From_Duty As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents People As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Teams As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents To_Duty As System.Windows.Forms.ComboBox
    Friend WithEvents Copy_Info As System.Windows.Forms.CheckBox
    Friend WithEvents btn_Close As System.Windows.Forms.Button
    Friend WithEvents btn_Copy As System.Windows.Forms.Button
End Class
