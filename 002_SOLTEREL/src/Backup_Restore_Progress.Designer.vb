<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Backup_Restore_Progress
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TotalBytesProgressBar = New System.Windows.Forms.ProgressBar()
        Me.SuspendLayout()
        '
        'TotalBytesProgressBar
        '
        Me.TotalBytesProgressBar.Location = New System.Drawing.Point(11, 12)
        Me.TotalBytesProgressBar.MarqueeAnimationSpeed = 40
        Me.TotalBytesProgressBar.Name = "TotalBytesProgressBar"
        Me.TotalBytesProgressBar.Size = New System.Drawing.Size(530, 17)
        Me.TotalBytesProgressBar.Step = 1
        Me.TotalBytesProgressBar.TabIndex = 3
        '
        'Backup_Restore_Progress
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(550, 41)
        Me.ControlBox = False
        Me.Controls.Add(Me.TotalBytesProgressBar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Backup_Restore_Progress"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Zip_Progress"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TotalBytesProgressBar As ProgressBar
End Class
