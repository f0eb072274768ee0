<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Manage_Teacher_Filter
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
        Me.Filter_0 = New System.Windows.Forms.RadioButton()
        Me.Filter_1 = New System.Windows.Forms.RadioButton()
        Me.Filter_2 = New System.Windows.Forms.RadioButton()
        Me.Missing_Portrait = New System.Windows.Forms.CheckBox()
        Me.Missing_Mobile = New System.Windows.Forms.CheckBox()
        Me.Missing_Email = New System.Windows.Forms.CheckBox()
        Me.All_Class = New System.Windows.Forms.CheckBox()
        Me.Class_Active = New System.Windows.Forms.ListBox()
        Me.Btn_Load = New System.Windows.Forms.Button()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Filter_0
        '
        Me.Filter_0.Location = New System.Drawing.Point(20, 14)
        Me.Filter_0.Name = "Filter_0"
        Me.Filter_0.Size = New System.Drawing.Size(240, 22)
        Me.Filter_0.TabIndex = 0
        Me.Filter_0.Text = "No Filter"
        Me.Filter_0.Checked = True
        '
        'Filter_1
        '
        Me.Filter_1.Location = New System.Drawing.Point(20, 40)
        Me.Filter_1.Name = "Filter_1"
        Me.Filter_1.Size = New System.Drawing.Size(240, 22)
        Me.Filter_1.TabIndex = 1
        Me.Filter_1.Text = "Teachers in a Class"
        '
        'Filter_2
        '
        Me.Filter_2.Location = New System.Drawing.Point(20, 66)
        Me.Filter_2.Name = "Filter_2"
        Me.Filter_2.Size = New System.Drawing.Size(240, 22)
        Me.Filter_2.TabIndex = 2
        Me.Filter_2.Text = "Teachers Not in a Class"
        '
        'Missing_Portrait
        '
        Me.Missing_Portrait.Location = New System.Drawing.Point(20, 110)
        Me.Missing_Portrait.Name = "Missing_Portrait"
        Me.Missing_Portrait.Size = New System.Drawing.Size(240, 22)
        Me.Missing_Portrait.TabIndex = 3
        Me.Missing_Portrait.Text = "Missing Portrait Image"
        '
        'Missing_Mobile
        '
        Me.Missing_Mobile.Location = New System.Drawing.Point(20, 136)
        Me.Missing_Mobile.Name = "Missing_Mobile"
        Me.Missing_Mobile.Size = New System.Drawing.Size(240, 22)
        Me.Missing_Mobile.TabIndex = 4
        Me.Missing_Mobile.Text = "Missing Mobile Number"
        '
        'Missing_Email
        '
        Me.Missing_Email.Location = New System.Drawing.Point(20, 162)
        Me.Missing_Email.Name = "Missing_Email"
        Me.Missing_Email.Size = New System.Drawing.Size(240, 22)
        Me.Missing_Email.TabIndex = 5
        Me.Missing_Email.Text = "Missing Email Address"
        '
        'All_Class
        '
        Me.All_Class.Location = New System.Drawing.Point(280, 14)
        Me.All_Class.Name = "All_Class"
        Me.All_Class.Size = New System.Drawing.Size(200, 22)
        Me.All_Class.TabIndex = 6
        Me.All_Class.Text = "All Classes"
        Me.All_Class.Enabled = False
        '
        'Class_Active
        '
        Me.Class_Active.Location = New System.Drawing.Point(280, 40)
        Me.Class_Active.Name = "Class_Active"
        Me.Class_Active.Size = New System.Drawing.Size(260, 230)
        Me.Class_Active.TabIndex = 7
        Me.Class_Active.Enabled = False
        '
        'Btn_Load
        '
        Me.Btn_Load.Location = New System.Drawing.Point(361, 288)
        Me.Btn_Load.Name = "Btn_Load"
        Me.Btn_Load.Size = New System.Drawing.Size(85, 28)
        Me.Btn_Load.TabIndex = 8
        Me.Btn_Load.Text = "Load"
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Location = New System.Drawing.Point(455, 288)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(85, 28)
        Me.btn_Cancel.TabIndex = 9
        Me.btn_Cancel.Text = "Cancel"
        '
        'Manage_Teacher_Filter
        '
        Me.ClientSize = New System.Drawing.Size(560, 330)
        Me.Controls.Add(Me.Filter_0)
        Me.Controls.Add(Me.Filter_1)
        Me.Controls.Add(Me.Filter_2)
        Me.Controls.Add(Me.Missing_Portrait)
        Me.Controls.Add(Me.Missing_Mobile)
        Me.Controls.Add(Me.Missing_Email)
        Me.Controls.Add(Me.All_Class)
        Me.Controls.Add(Me.Class_Active)
        Me.Controls.Add(Me.Btn_Load)
        Me.Controls.Add(Me.btn_Cancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Manage_Teacher_Filter"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Teacher Filters"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Filter_0 As System.Windows.Forms.RadioButton
    Friend WithEvents Filter_1 As System.Windows.Forms.RadioButton
    Friend WithEvents Filter_2 As System.Windows.Forms.RadioButton
    Friend WithEvents Missing_Portrait As System.Windows.Forms.CheckBox
    Friend WithEvents Missing_Mobile As System.Windows.Forms.CheckBox
    Friend WithEvents Missing_Email As System.Windows.Forms.CheckBox
    Friend WithEvents All_Class As System.Windows.Forms.CheckBox
    Friend WithEvents Class_Active As System.Windows.Forms.ListBox
    Friend WithEvents Btn_Load As System.Windows.Forms.Button
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
End Class
