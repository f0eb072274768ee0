<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Update_Records_Progress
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Update_Records_Progress))
        Me.TotalBytesProgressBar = New System.Windows.Forms.ProgressBar()
        Me.file_names = New System.Windows.Forms.ListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'TotalBytesProgressBar
        '
        Me.TotalBytesProgressBar.Location = New System.Drawing.Point(0, 156)
        Me.TotalBytesProgressBar.MarqueeAnimationSpeed = 50
        Me.TotalBytesProgressBar.Name = "TotalBytesProgressBar"
        Me.TotalBytesProgressBar.Size = New System.Drawing.Size(598, 17)
        Me.TotalBytesProgressBar.Step = 1
        Me.TotalBytesProgressBar.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.TotalBytesProgressBar.TabIndex = 5
        '
        'file_names
        '
        Me.file_names.FormattingEnabled = True
        Me.file_names.Location = New System.Drawing.Point(77, 197)
        Me.file_names.Name = "file_names"
        Me.file_names.Size = New System.Drawing.Size(187, 69)
        Me.file_names.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(112, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(365, 24)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Updating Family Records Now in Progress"
        '
        'Update_Records_Progress
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(596, 172)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.file_names)
        Me.Controls.Add(Me.TotalBytesProgressBar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Update_Records_Progress"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TotalBytesProgressBar As ProgressBar
    Friend WithEvents file_names As ListBox
    Friend WithEvents Label1 As Label
End Class
