<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Manage_Pickup_Filters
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
        Me.Filter_3 = New System.Windows.Forms.RadioButton()
        Me.Filter_4 = New System.Windows.Forms.RadioButton()
        Me.Filter_5 = New System.Windows.Forms.RadioButton()
        Me.Filter_6 = New System.Windows.Forms.RadioButton()
        Me.Filter_7 = New System.Windows.Forms.RadioButton()
        Me.Btn_Load = New System.Windows.Forms.Button()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Filter_0
        '
        Me.Filter_0.Location = New System.Drawing.Point(20, 14)
        Me.Filter_0.Name = "Filter_0"
        Me.Filter_0.Size = New System.Drawing.Size(300, 22)
        Me.Filter_0.TabIndex = 0
        Me.Filter_0.Text = "All Pickup People"
        Me.Filter_0.Checked = True
        '
        'Filter_1
        '
        Me.Filter_1.Location = New System.Drawing.Point(20, 40)
        Me.Filter_1.Name = "Filter_1"
        Me.Filter_1.Size = New System.Drawing.Size(300, 22)
        Me.Filter_1.TabIndex = 1
        Me.Filter_1.Text = "Missing Portrait Image"
        '
        'Filter_2
        '
        Me.Filter_2.Location = New System.Drawing.Point(20, 66)
        Me.Filter_2.Name = "Filter_2"
        Me.Filter_2.Size = New System.Drawing.Size(300, 22)
        Me.Filter_2.TabIndex = 2
        Me.Filter_2.Text = "Missing a P.I.N."
        '
        'Filter_3
        '
        Me.Filter_3.Location = New System.Drawing.Point(20, 92)
        Me.Filter_3.Name = "Filter_3"
        Me.Filter_3.Size = New System.Drawing.Size(300, 22)
        Me.Filter_3.TabIndex = 3
        Me.Filter_3.Text = "Missing Mobile Number"
        '
        'Filter_4
        '
        Me.Filter_4.Location = New System.Drawing.Point(20, 118)
        Me.Filter_4.Name = "Filter_4"
        Me.Filter_4.Size = New System.Drawing.Size(300, 22)
        Me.Filter_4.TabIndex = 4
        Me.Filter_4.Text = "Missing Email Number"
        '
        'Filter_5
        '
        Me.Filter_5.Location = New System.Drawing.Point(20, 144)
        Me.Filter_5.Name = "Filter_5"
        Me.Filter_5.Size = New System.Drawing.Size(300, 22)
        Me.Filter_5.TabIndex = 5
        Me.Filter_5.Text = "Has No Pickup Students"
        '
        'Filter_6
        '
        Me.Filter_6.Location = New System.Drawing.Point(20, 170)
        Me.Filter_6.Name = "Filter_6"
        Me.Filter_6.Size = New System.Drawing.Size(300, 22)
        Me.Filter_6.TabIndex = 6
        Me.Filter_6.Text = "Has No Notes"
        '
        'Filter_7
        '
        Me.Filter_7.Location = New System.Drawing.Point(20, 196)
        Me.Filter_7.Name = "Filter_7"
        Me.Filter_7.Size = New System.Drawing.Size(300, 22)
        Me.Filter_7.TabIndex = 7
        Me.Filter_7.Text = "Has Notes"
        '
        'Btn_Load
        '
        Me.Btn_Load.Location = New System.Drawing.Point(146, 228)
        Me.Btn_Load.Name = "Btn_Load"
        Me.Btn_Load.Size = New System.Drawing.Size(85, 28)
        Me.Btn_Load.TabIndex = 8
        Me.Btn_Load.Text = "Load"
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Location = New System.Drawing.Point(240, 228)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(85, 28)
        Me.btn_Cancel.TabIndex = 9
        Me.btn_Cancel.Text = "Cancel"
        '
        'Manage_Pickup_Filters
        '
        Me.ClientSize = New System.Drawing.Size(340, 270)
        Me.Controls.Add(Me.Filter_0)
        Me.Controls.Add(Me.Filter_1)
        Me.Controls.Add(Me.Filter_2)
        Me.Controls.Add(Me.Filter_3)
        Me.Controls.Add(Me.Filter_4)
        Me.Controls.Add(Me.Filter_5)
        Me.Controls.Add(Me.Filter_6)
        Me.Controls.Add(Me.Filter_7)
        Me.Controls.Add(Me.Btn_Load)
        Me.Controls.Add(Me.btn_Cancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Manage_Pickup_Filters"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Pickup Filters"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Filter_0 As System.Windows.Forms.RadioButton
    Friend WithEvents Filter_1 As System.Windows.Forms.RadioButton
    Friend WithEvents Filter_2 As System.Windows.Forms.RadioButton
    Friend WithEvents Filter_3 As System.Windows.Forms.RadioButton
    Friend WithEvents Filter_4 As System.Windows.Forms.RadioButton
    Friend WithEvents Filter_5 As System.Windows.Forms.RadioButton
    Friend WithEvents Filter_6 As System.Windows.Forms.RadioButton
    Friend WithEvents Filter_7 As System.Windows.Forms.RadioButton
    Friend WithEvents Btn_Load As System.Windows.Forms.Button
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
End Class
