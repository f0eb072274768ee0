<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Roster_View_Edit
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
        Me.available_people = New System.Windows.Forms.ListBox()
        Me.btn_add = New System.Windows.Forms.Button()
        Me.btn_remove = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.selected_people = New System.Windows.Forms.ListBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.selected_Teams = New System.Windows.Forms.ListBox()
        Me.Project = New System.Windows.Forms.ComboBox()
        Me.btn_Close = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(230, 18)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "People on this duty"
        '
        'available_people
        '
        Me.available_people.Location = New System.Drawing.Point(12, 32)
        Me.available_people.Name = "available_people"
        Me.available_people.Size = New System.Drawing.Size(230, 320)
        Me.available_people.TabIndex = 1
        '
        'btn_add
        '
        Me.btn_add.Location = New System.Drawing.Point(252, 120)
        Me.btn_add.Name = "btn_add"
        Me.btn_add.Size = New System.Drawing.Size(80, 32)
        Me.btn_add.TabIndex = 2
        Me.btn_add.Text = "&Add >"
        '
        'btn_remove
        '
        Me.btn_remove.Location = New System.Drawing.Point(252, 160)
        Me.btn_remove.Name = "btn_remove"
        Me.btn_remove.Size = New System.Drawing.Size(80, 32)
        Me.btn_remove.TabIndex = 3
        Me.btn_remove.Text = "< &Remove"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(342, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(166, 18)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Rostered on"
        '
        'selected_people
        '
        Me.selected_people.Location = New System.Drawing.Point(342, 32)
        Me.selected_people.Name = "selected_people"
        Me.selected_people.Size = New System.Drawing.Size(166, 220)
        Me.selected_people.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(342, 258)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(166, 18)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Teams"
        '
        'selected_Teams
        '
        Me.selected_Teams.Location = New System.Drawing.Point(342, 278)
        Me.selected_Teams.Name = "selected_Teams"
        Me.selected_Teams.Size = New System.Drawing.Size(166, 74)
        Me.selected_Teams.TabIndex = 7
        '
        'Project
        '
        Me.Project.Location = New System.Drawing.Point(12, 370)
        Me.Project.Name = "Project"
        Me.Project.Size = New System.Drawing.Size(10, 22)
        Me.Project.TabIndex = 8
        Me.Project.Visible = False
        '
        'btn_Close
        '
        Me.btn_Close.Location = New System.Drawing.Point(398, 366)
        Me.btn_Close.Name = "btn_Close"
        Me.btn_Close.Size = New System.Drawing.Size(110, 40)
        Me.btn_Close.TabIndex = 9
        Me.btn_Close.Text = "&Close"
        '
        'Roster_View_Edit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(520, 420)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.available_people)
        Me.Controls.Add(Me.btn_add)
        Me.Controls.Add(Me.btn_remove)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.selected_people)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.selected_Teams)
        Me.Controls.Add(Me.Project)
        Me.Controls.Add(Me.btn_Close)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Roster_View_Edit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Roster Cell"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents available_people As System.Windows.Forms.ListBox
    Friend WithEvents btn_add As System.Windows.Forms.Button
    Friend WithEvents btn_remove As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents selected_people As System.Windows.Forms.ListBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents selected_Teams As System.Windows.Forms.ListBox
    Friend WithEvents Project As System.Windows.Forms.ComboBox
    Friend WithEvents btn_Close As System.Windows.Forms.Button
End Class
