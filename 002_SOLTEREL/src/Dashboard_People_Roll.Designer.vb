<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dashboard_People_Roll
    Inherits System.Windows.Forms.Form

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
        Me.Stat = New System.Windows.Forms.Label()
        Me.total = New System.Windows.Forms.Label()
        Me.Roll_Date_Label = New System.Windows.Forms.Label()
        Me.Group_people = New System.Windows.Forms.ListBox()
        Me.Total_people = New System.Windows.Forms.Label()
        Me.btn_group_email = New System.Windows.Forms.Button()
        Me.btn_group_sms = New System.Windows.Forms.Button()
        Me.btn_button = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.Stat.AutoSize = True
        Me.Stat.Location = New System.Drawing.Point(12, 9)
        Me.Stat.Name = "Stat"
        Me.total.AutoSize = True
        Me.total.Location = New System.Drawing.Point(12, 29)
        Me.total.Name = "total"
        Me.Roll_Date_Label.AutoSize = True
        Me.Roll_Date_Label.Location = New System.Drawing.Point(300, 29)
        Me.Roll_Date_Label.Name = "Roll_Date_Label"
        Me.Group_people.Location = New System.Drawing.Point(12, 52)
        Me.Group_people.Name = "Group_people"
        Me.Group_people.Size = New System.Drawing.Size(420, 342)
        Me.Group_people.TabIndex = 0
        Me.Total_people.AutoSize = True
        Me.Total_people.Location = New System.Drawing.Point(12, 400)
        Me.Total_people.Name = "Total_people"
        Me.btn_group_email.Location = New System.Drawing.Point(444, 52)
        Me.btn_group_email.Name = "btn_group_email"
        Me.btn_group_email.Size = New System.Drawing.Size(110, 43)
        Me.btn_group_email.TabIndex = 1
        Me.btn_group_email.Text = "&Email"
        Me.btn_group_sms.Location = New System.Drawing.Point(444, 101)
        Me.btn_group_sms.Name = "btn_group_sms"
        Me.btn_group_sms.Size = New System.Drawing.Size(110, 43)
        Me.btn_group_sms.TabIndex = 2
        Me.btn_group_sms.Text = "&SMS"
        Me.btn_button.Location = New System.Drawing.Point(444, 351)
        Me.btn_button.Name = "btn_button"
        Me.btn_button.Size = New System.Drawing.Size(110, 43)
        Me.btn_button.TabIndex = 3
        Me.btn_button.Text = "&Close"
        Me.ClientSize = New System.Drawing.Size(566, 425)
        Me.Controls.Add(Me.Stat)
        Me.Controls.Add(Me.total)
        Me.Controls.Add(Me.Roll_Date_Label)
        Me.Controls.Add(Me.Group_people)
        Me.Controls.Add(Me.Total_people)
        Me.Controls.Add(Me.btn_group_email)
        Me.Controls.Add(Me.btn_group_sms)
        Me.Controls.Add(Me.btn_button)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "Dashboard_People_Roll"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Roll Attendance"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents Stat As System.Windows.Forms.Label
    Friend WithEvents total As System.Windows.Forms.Label
    Friend WithEvents Roll_Date_Label As System.Windows.Forms.Label
    Friend WithEvents Group_people As System.Windows.Forms.ListBox
    Friend WithEvents Total_people As System.Windows.Forms.Label
    Friend WithEvents btn_group_email As System.Windows.Forms.Button
    Friend WithEvents btn_group_sms As System.Windows.Forms.Button
    Friend WithEvents btn_button As System.Windows.Forms.Button
End Class
