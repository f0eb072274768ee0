<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Custom_Properties_Portrait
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Silouette = New System.Windows.Forms.ComboBox()
        Me.Force_Settings = New System.Windows.Forms.CheckBox()
        Me.No_Portrait_No_Print = New System.Windows.Forms.CheckBox()
        Me.btn_Ok = New System.Windows.Forms.Button()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(356, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Silhouette shown where a person has no portrait"
        '
        'Silouette
        '
        Me.Silouette.Location = New System.Drawing.Point(12, 36)
        Me.Silouette.Name = "Silouette"
        Me.Silouette.Size = New System.Drawing.Size(200, 24)
        Me.Silouette.TabIndex = 1
        Me.Silouette.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Silouette.Items.AddRange(New Object() {"None", "Silhouette 1", "Silhouette 2", "Silhouette 3", "Silhouette 4", "Silhouette 5", "Silhouette 6", "Silhouette 7", "Silhouette 8", "Silhouette 9"})
        '
        'Force_Settings
        '
        Me.Force_Settings.Location = New System.Drawing.Point(12, 76)
        Me.Force_Settings.Name = "Force_Settings"
        Me.Force_Settings.Size = New System.Drawing.Size(356, 22)
        Me.Force_Settings.TabIndex = 2
        Me.Force_Settings.Text = "Use this report's own portrait settings"
        '
        'No_Portrait_No_Print
        '
        Me.No_Portrait_No_Print.Location = New System.Drawing.Point(12, 102)
        Me.No_Portrait_No_Print.Name = "No_Portrait_No_Print"
        Me.No_Portrait_No_Print.Size = New System.Drawing.Size(356, 22)
        Me.No_Portrait_No_Print.TabIndex = 3
        Me.No_Portrait_No_Print.Text = "Leave out people who have no portrait"
        '
        'btn_Ok
        '
        Me.btn_Ok.Location = New System.Drawing.Point(189, 168)
        Me.btn_Ok.Name = "btn_Ok"
        Me.btn_Ok.Size = New System.Drawing.Size(85, 28)
        Me.btn_Ok.TabIndex = 4
        Me.btn_Ok.Text = "OK"
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Location = New System.Drawing.Point(283, 168)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(85, 28)
        Me.btn_Cancel.TabIndex = 5
        Me.btn_Cancel.Text = "Cancel"
        '
        'Custom_Properties_Portrait
        '
        Me.ClientSize = New System.Drawing.Size(380, 210)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Silouette)
        Me.Controls.Add(Me.Force_Settings)
        Me.Controls.Add(Me.No_Portrait_No_Print)
        Me.Controls.Add(Me.btn_Ok)
        Me.Controls.Add(Me.btn_Cancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Custom_Properties_Portrait"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Portrait Properties"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Silouette As System.Windows.Forms.ComboBox
    Friend WithEvents Force_Settings As System.Windows.Forms.CheckBox
    Friend WithEvents No_Portrait_No_Print As System.Windows.Forms.CheckBox
    Friend WithEvents btn_Ok As System.Windows.Forms.Button
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
End Class
