<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Backup_Upload_Progress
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
  Me.done_s = New System.Windows.Forms.Label
  Me.speed = New System.Windows.Forms.Label
  Me.Progressbar = New System.Windows.Forms.ProgressBar
  Me.SuspendLayout()
  '
  'done_s
  '
  Me.done_s.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
  Me.done_s.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
  Me.done_s.Location = New System.Drawing.Point(267, 33)
  Me.done_s.Name = "done_s"
  Me.done_s.Size = New System.Drawing.Size(237, 19)
  Me.done_s.TabIndex = 8
  Me.done_s.TextAlign = System.Drawing.ContentAlignment.TopRight
  '
  'speed
  '
  Me.speed.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
  Me.speed.Location = New System.Drawing.Point(9, 33)
  Me.speed.Name = "speed"
  Me.speed.Size = New System.Drawing.Size(252, 19)
  Me.speed.TabIndex = 7
  '
  'Progressbar
  '
  Me.Progressbar.Location = New System.Drawing.Point(12, 12)
  Me.Progressbar.MarqueeAnimationSpeed = 40
  Me.Progressbar.Name = "Progressbar"
  Me.Progressbar.Size = New System.Drawing.Size(492, 17)
  Me.Progressbar.Style = System.Windows.Forms.ProgressBarStyle.Marquee
  Me.Progressbar.TabIndex = 6
  '
  'Backup_Upload_Progress
  '
  Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
  Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
  Me.ClientSize = New System.Drawing.Size(520, 62)
  Me.ControlBox = False
  Me.Controls.Add(Me.done_s)
  Me.Controls.Add(Me.speed)
  Me.Controls.Add(Me.Progressbar)
  Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
  Me.MaximizeBox = False
  Me.MinimizeBox = False
  Me.Name = "Backup_Upload_Progress"
  Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
  Me.Text = "Upload Progress"
  Me.ResumeLayout(False)

 End Sub
 Friend WithEvents done_s As System.Windows.Forms.Label
 Friend WithEvents speed As System.Windows.Forms.Label
 Friend WithEvents Progressbar As System.Windows.Forms.ProgressBar
End Class
