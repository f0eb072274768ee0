<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Link_G_Student_Class_Pickup_Filters
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Option_1 = New System.Windows.Forms.RadioButton()
        Me.Option_2 = New System.Windows.Forms.RadioButton()
        Me.Option_3 = New System.Windows.Forms.RadioButton()
        Me.Option_4 = New System.Windows.Forms.RadioButton()
        Me.No_Pickups = New System.Windows.Forms.CheckBox()
        Me.Class_Active = New System.Windows.Forms.ListBox()
        Me.Btn_Load = New System.Windows.Forms.Button()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Option_1
        '
        Me.Option_1.Location = New System.Drawing.Point(20, 14)
        Me.Option_1.Name = "Option_1"
        Me.Option_1.Size = New System.Drawing.Size(240, 22)
        Me.Option_1.TabIndex = 0
        Me.Option_1.Text = "Students in all Classes"
        '
        'Option_2
        '
        Me.Option_2.Location = New System.Drawing.Point(20, 40)
        Me.Option_2.Name = "Option_2"
        Me.Option_2.Size = New System.Drawing.Size(240, 22)
        Me.Option_2.TabIndex = 1
        Me.Option_2.Text = "Students in a specific Class"
        '
        'Option_3
        '
        Me.Option_3.Location = New System.Drawing.Point(20, 66)
        Me.Option_3.Name = "Option_3"
        Me.Option_3.Size = New System.Drawing.Size(240, 22)
        Me.Option_3.TabIndex = 2
        Me.Option_3.Text = "Students not in a Class"
        '
        'Option_4
        '
        Me.Option_4.Location = New System.Drawing.Point(20, 92)
        Me.Option_4.Name = "Option_4"
        Me.Option_4.Size = New System.Drawing.Size(240, 22)
        Me.Option_4.TabIndex = 3
        Me.Option_4.Text = "All Students"
        Me.Option_4.Checked = True
        '
        'No_Pickups
        '
        Me.No_Pickups.Location = New System.Drawing.Point(20, 136)
        Me.No_Pickups.Name = "No_Pickups"
        Me.No_Pickups.Size = New System.Drawing.Size(250, 22)
        Me.No_Pickups.TabIndex = 4
        Me.No_Pickups.Text = "Only students with no Pickup Person"
        '
        'Class_Active
        '
        Me.Class_Active.Location = New System.Drawing.Point(280, 14)
        Me.Class_Active.Name = "Class_Active"
        Me.Class_Active.Size = New System.Drawing.Size(260, 230)
        Me.Class_Active.TabIndex = 5
        Me.Class_Active.Enabled = False
        '
        'Btn_Load
        '
        Me.Btn_Load.Location = New System.Drawing.Point(361, 258)
        Me.Btn_Load.Name = "Btn_Load"
        Me.Btn_Load.Size = New System.Drawing.Size(85, 28)
        Me.Btn_Load.TabIndex = 6
        Me.Btn_Load.Text = "Load"
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Location = New System.Drawing.Point(455, 258)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(85, 28)
        Me.btn_Cancel.TabIndex = 7
        Me.btn_Cancel.Text = "Cancel"
        '
        'Link_G_Student_Class_Pickup_Filters
        '
        Me.ClientSize = New System.Drawing.Size(560, 300)
        Me.Controls.Add(Me.Option_1)
        Me.Controls.Add(Me.Option_2)
        Me.Controls.Add(Me.Option_3)
        Me.Controls.Add(Me.Option_4)
        Me.Controls.Add(Me.No_Pickups)
        Me.Controls.Add(Me.Class_Active)
        Me.Controls.Add(Me.Btn_Load)
        Me.Controls.Add(Me.btn_Cancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Link_G_Student_Class_Pickup_Filters"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Student Filters"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Option_1 As System.Windows.Forms.RadioButton
    Friend WithEvents Option_2 As System.Windows.Forms.RadioButton
    Friend WithEvents Option_3 As System.Windows.Forms.RadioButton
    Friend WithEvents Option_4 As System.Windows.Forms.RadioButton
    Friend WithEvents No_Pickups As System.Windows.Forms.CheckBox
    Friend WithEvents Class_Active As System.Windows.Forms.ListBox
    Friend WithEvents Btn_Load As System.Windows.Forms.Button
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
End Class
