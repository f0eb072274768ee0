<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Roster_Duty_Rules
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
        Me.Duty = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Do_List = New System.Windows.Forms.CheckedListBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Dont_List = New System.Windows.Forms.CheckedListBox()
        Me.btn_Close = New System.Windows.Forms.Button()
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
        Me.Label2.Text = "Duty"
        '
        'Duty
        '
        Me.Duty.Location = New System.Drawing.Point(110, 42)
        Me.Duty.Name = "Duty"
        Me.Duty.Size = New System.Drawing.Size(398, 22)
        Me.Duty.TabIndex = 3
        Me.Duty.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 76)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(240, 18)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "People on this duty also do"
        '
        'Do_List
        '
        Me.Do_List.Location = New System.Drawing.Point(12, 96)
        Me.Do_List.Name = "Do_List"
        Me.Do_List.Size = New System.Drawing.Size(240, 310)
        Me.Do_List.TabIndex = 5
        Me.Do_List.CheckOnClick = True
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(268, 76)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(240, 18)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "People on this duty never do"
        '
        'Dont_List
        '
        Me.Dont_List.Location = New System.Drawing.Point(268, 96)
        Me.Dont_List.Name = "Dont_List"
        Me.Dont_List.Size = New System.Drawing.Size(240, 310)
        Me.Dont_List.TabIndex = 7
        Me.Dont_List.CheckOnClick = True
        '
        'btn_Close
        '
        Me.btn_Close.Location = New System.Drawing.Point(398, 418)
        Me.btn_Close.Name = "btn_Close"
        Me.btn_Close.Size = New System.Drawing.Size(110, 40)
        Me.btn_Close.TabIndex = 8
        Me.btn_Close.Text = "&Close"
        '
        'Roster_Duty_Rules
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(520, 470)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Project)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Duty)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Do_List)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Dont_List)
        Me.Controls.Add(Me.btn_Close)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Roster_Duty_Rules"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Duty Rules"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Project As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Duty As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Do_List As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Dont_List As System.Windows.Forms.CheckedListBox
    Friend WithEvents btn_Close As System.Windows.Forms.Button
End Class
