<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pre_Flight_Class_Common
    Inherits Pre_Flight_Class2_Common

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Shadows Sub InitializeComponent()
        Me.Include_Students = New System.Windows.Forms.CheckBox()
        Me.Include_Teachers = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'Include_Students
        '
        Me.Include_Students.Location = New System.Drawing.Point(0, 14)
        Me.Include_Students.Name = "Include_Students"
        Me.Include_Students.Size = New System.Drawing.Size(200, 22)
        Me.Include_Students.TabIndex = 0
        Me.Include_Students.Text = "Include Students"
        '
        'Include_Teachers
        '
        Me.Include_Teachers.Location = New System.Drawing.Point(0, 40)
        Me.Include_Teachers.Name = "Include_Teachers"
        Me.Include_Teachers.Size = New System.Drawing.Size(200, 22)
        Me.Include_Teachers.TabIndex = 1
        Me.Include_Teachers.Text = "Include Teachers"
        '
        'Pre_Flight_Class_Common
        '
        Me.Controls.Add(Me.Include_Students)
        Me.Controls.Add(Me.Include_Teachers)
        Me.Name = "Pre_Flight_Class_Common"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Include_Students As System.Windows.Forms.CheckBox
    Friend WithEvents Include_Teachers As System.Windows.Forms.CheckBox
End Class
