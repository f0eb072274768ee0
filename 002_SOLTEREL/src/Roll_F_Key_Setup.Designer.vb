<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Roll_F_Key_Setup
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
        Me.Keys_Grid = New System.Windows.Forms.DataGridView()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Keys_Grid
        '
        Me.Keys_Grid.Location = New System.Drawing.Point(12, 12)
        Me.Keys_Grid.Name = "Keys_Grid"
        Me.Keys_Grid.Size = New System.Drawing.Size(736, 480)
        Me.Keys_Grid.TabIndex = 0
        Me.Keys_Grid.AllowUserToAddRows = False
        Me.Keys_Grid.RowHeadersVisible = False
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Location = New System.Drawing.Point(518, 504)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(110, 40)
        Me.btn_Cancel.TabIndex = 1
        Me.btn_Cancel.Text = "C&ancel"
        '
        'btn_Save
        '
        Me.btn_Save.Location = New System.Drawing.Point(638, 504)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(110, 40)
        Me.btn_Save.TabIndex = 2
        Me.btn_Save.Text = "&Save"
        '
        'Roll_F_Key_Setup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(760, 560)
        Me.Controls.Add(Me.Keys_Grid)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.btn_Save)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Roll_F_Key_Setup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Quick Keys"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents Keys_Grid As System.Windows.Forms.DataGridView
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
End Class
