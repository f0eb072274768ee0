<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Roster_Add_Teams_Leader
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
        Me.Leader = New System.Windows.Forms.ListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Outside_Name = New System.Windows.Forms.Label()
        Me.btn_Outside = New System.Windows.Forms.Button()
        Me.btn_Clear_Outside = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Leader_Phone = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Team_Info = New System.Windows.Forms.TextBox()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(200, 18)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Leader from the team"
        '
        'Leader
        '
        Me.Leader.Location = New System.Drawing.Point(12, 32)
        Me.Leader.Name = "Leader"
        Me.Leader.Size = New System.Drawing.Size(436, 130)
        Me.Leader.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 172)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(200, 18)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Or someone outside the team"
        '
        'Outside_Name
        '
        Me.Outside_Name.Location = New System.Drawing.Point(12, 194)
        Me.Outside_Name.Name = "Outside_Name"
        Me.Outside_Name.Size = New System.Drawing.Size(250, 22)
        Me.Outside_Name.TabIndex = 3
        Me.Outside_Name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'btn_Outside
        '
        Me.btn_Outside.Location = New System.Drawing.Point(270, 190)
        Me.btn_Outside.Name = "btn_Outside"
        Me.btn_Outside.Size = New System.Drawing.Size(86, 28)
        Me.btn_Outside.TabIndex = 4
        Me.btn_Outside.Text = "&Choose..."
        '
        'btn_Clear_Outside
        '
        Me.btn_Clear_Outside.Location = New System.Drawing.Point(362, 190)
        Me.btn_Clear_Outside.Name = "btn_Clear_Outside"
        Me.btn_Clear_Outside.Size = New System.Drawing.Size(86, 28)
        Me.btn_Clear_Outside.TabIndex = 5
        Me.btn_Clear_Outside.Text = "C&lear"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 230)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 18)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Leader's phone"
        '
        'Leader_Phone
        '
        Me.Leader_Phone.Location = New System.Drawing.Point(120, 227)
        Me.Leader_Phone.Name = "Leader_Phone"
        Me.Leader_Phone.Size = New System.Drawing.Size(200, 22)
        Me.Leader_Phone.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 258)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 18)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Team notes"
        '
        'Team_Info
        '
        Me.Team_Info.Location = New System.Drawing.Point(12, 278)
        Me.Team_Info.Name = "Team_Info"
        Me.Team_Info.Size = New System.Drawing.Size(436, 60)
        Me.Team_Info.TabIndex = 9
        Me.Team_Info.Multiline = True
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Location = New System.Drawing.Point(218, 348)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(110, 40)
        Me.btn_Cancel.TabIndex = 10
        Me.btn_Cancel.Text = "C&ancel"
        '
        'btn_Save
        '
        Me.btn_Save.Location = New System.Drawing.Point(338, 348)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(110, 40)
        Me.btn_Save.TabIndex = 11
        Me.btn_Save.Text = "&Save"
        '
        'Roster_Add_Teams_Leader
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(460, 400)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Leader)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Outside_Name)
        Me.Controls.Add(Me.btn_Outside)
        Me.Controls.Add(Me.btn_Clear_Outside)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Leader_Phone)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Team_Info)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.btn_Save)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Roster_Add_Teams_Leader"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Team Leader"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Leader As System.Windows.Forms.ListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Outside_Name As System.Windows.Forms.Label
    Friend WithEvents btn_Outside As System.Windows.Forms.Button
    Friend WithEvents btn_Clear_Outside As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Leader_Phone As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Team_Info As System.Windows.Forms.TextBox
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
End Class
