<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Roll_Barcode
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
        Me.attendance = New System.Windows.Forms.CheckedListBox()
        Me.Individual = New System.Windows.Forms.RadioButton()
        Me.Family = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.bar_entry = New System.Windows.Forms.TextBox()
        Me.Bar_Code = New System.Windows.Forms.Label()
        Me.last_person = New System.Windows.Forms.Label()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(200, 18)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "A scan marks"
        '
        'attendance
        '
        Me.attendance.Location = New System.Drawing.Point(12, 32)
        Me.attendance.Name = "attendance"
        Me.attendance.Size = New System.Drawing.Size(436, 180)
        Me.attendance.TabIndex = 1
        Me.attendance.CheckOnClick = True
        '
        'Individual
        '
        Me.Individual.Location = New System.Drawing.Point(12, 220)
        Me.Individual.Name = "Individual"
        Me.Individual.Size = New System.Drawing.Size(200, 22)
        Me.Individual.TabIndex = 2
        Me.Individual.Text = "The person only"
        '
        'Family
        '
        Me.Family.Location = New System.Drawing.Point(220, 220)
        Me.Family.Name = "Family"
        Me.Family.Size = New System.Drawing.Size(200, 22)
        Me.Family.TabIndex = 3
        Me.Family.Text = "The whole family"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 258)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 18)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Scan a card"
        '
        'bar_entry
        '
        Me.bar_entry.Location = New System.Drawing.Point(12, 278)
        Me.bar_entry.Name = "bar_entry"
        Me.bar_entry.Size = New System.Drawing.Size(200, 22)
        Me.bar_entry.TabIndex = 5
        '
        'Bar_Code
        '
        Me.Bar_Code.Location = New System.Drawing.Point(220, 281)
        Me.Bar_Code.Name = "Bar_Code"
        Me.Bar_Code.Size = New System.Drawing.Size(228, 20)
        Me.Bar_Code.TabIndex = 6
        '
        'last_person
        '
        Me.last_person.Location = New System.Drawing.Point(12, 312)
        Me.last_person.Name = "last_person"
        Me.last_person.Size = New System.Drawing.Size(436, 24)
        Me.last_person.TabIndex = 7
        Me.last_person.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Btn_Close
        '
        Me.Btn_Close.Location = New System.Drawing.Point(338, 366)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 40)
        Me.Btn_Close.TabIndex = 8
        Me.Btn_Close.Text = "&Close"
        '
        'Roll_Barcode
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(460, 420)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.attendance)
        Me.Controls.Add(Me.Individual)
        Me.Controls.Add(Me.Family)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.bar_entry)
        Me.Controls.Add(Me.Bar_Code)
        Me.Controls.Add(Me.last_person)
        Me.Controls.Add(Me.Btn_Close)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Roll_Barcode"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Bar Code Roll"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents attendance As System.Windows.Forms.CheckedListBox
    Friend WithEvents Individual As System.Windows.Forms.RadioButton
    Friend WithEvents Family As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents bar_entry As System.Windows.Forms.TextBox
    Friend WithEvents Bar_Code As System.Windows.Forms.Label
    Friend WithEvents last_person As System.Windows.Forms.Label
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
End Class
