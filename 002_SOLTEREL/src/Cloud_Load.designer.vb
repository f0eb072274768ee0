<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Cloud_Load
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
        Me.TotalBytesProgressBar = New System.Windows.Forms.ProgressBar
        Me.File_List1 = New System.Windows.Forms.ListBox
        Me.File_List2 = New System.Windows.Forms.ListBox
        Me.SuspendLayout()
        '
        'TotalBytesProgressBar
        '
        Me.TotalBytesProgressBar.Location = New System.Drawing.Point(12, 12)
        Me.TotalBytesProgressBar.MarqueeAnimationSpeed = 50
        Me.TotalBytesProgressBar.Name = "TotalBytesProgressBar"
        Me.TotalBytesProgressBar.Size = New System.Drawing.Size(438, 17)
        Me.TotalBytesProgressBar.Step = 1
        Me.TotalBytesProgressBar.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.TotalBytesProgressBar.TabIndex = 4
        '
        'File_List1
        '
        Me.File_List1.FormattingEnabled = True
        Me.File_List1.Location = New System.Drawing.Point(21, 85)
        Me.File_List1.Name = "File_List1"
        Me.File_List1.Size = New System.Drawing.Size(143, 56)
        Me.File_List1.TabIndex = 5
        '
        'File_List2
        '
        Me.File_List2.FormattingEnabled = True
        Me.File_List2.Location = New System.Drawing.Point(170, 85)
        Me.File_List2.Name = "File_List2"
        Me.File_List2.Size = New System.Drawing.Size(143, 56)
        Me.File_List2.TabIndex = 6
        '
        'Cloud_Load
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(462, 41)
        Me.ControlBox = False
        Me.Controls.Add(Me.File_List2)
        Me.Controls.Add(Me.File_List1)
        Me.Controls.Add(Me.TotalBytesProgressBar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Cloud_Load"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pastoral Care Cloud Sync"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TotalBytesProgressBar As System.Windows.Forms.ProgressBar
    Friend WithEvents File_List1 As System.Windows.Forms.ListBox
    Friend WithEvents File_List2 As System.Windows.Forms.ListBox
End Class
