<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dropbox_Download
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Dropbox_Download))
        Me.Progressbar = New System.Windows.Forms.ProgressBar()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.done_s = New System.Windows.Forms.Label()
        Me.speed = New System.Windows.Forms.Label()
        Me.btn_abort = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Progressbar
        '
        Me.Progressbar.Location = New System.Drawing.Point(21, 53)
        Me.Progressbar.MarqueeAnimationSpeed = 10
        Me.Progressbar.Name = "Progressbar"
        Me.Progressbar.Size = New System.Drawing.Size(492, 17)
        Me.Progressbar.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.Progressbar.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(17, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(147, 20)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Download Progress"
        '
        'done_s
        '
        Me.done_s.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.done_s.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.done_s.Location = New System.Drawing.Point(276, 74)
        Me.done_s.Name = "done_s"
        Me.done_s.Size = New System.Drawing.Size(237, 19)
        Me.done_s.TabIndex = 5
        Me.done_s.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'speed
        '
        Me.speed.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.speed.Location = New System.Drawing.Point(18, 74)
        Me.speed.Name = "speed"
        Me.speed.Size = New System.Drawing.Size(252, 19)
        Me.speed.TabIndex = 4
        '
        'btn_abort
        '
        Me.btn_abort.Enabled = False
        Me.btn_abort.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_abort.Image = CType(resources.GetObject("btn_abort.Image"), System.Drawing.Image)
        Me.btn_abort.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_abort.Location = New System.Drawing.Point(403, 4)
        Me.btn_abort.Name = "btn_abort"
        Me.btn_abort.Size = New System.Drawing.Size(110, 43)
        Me.btn_abort.TabIndex = 0
        Me.btn_abort.Text = "Abort"
        Me.btn_abort.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_abort.UseVisualStyleBackColor = True
        '
        'Dropbox_Download
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(534, 99)
        Me.ControlBox = False
        Me.Controls.Add(Me.btn_abort)
        Me.Controls.Add(Me.done_s)
        Me.Controls.Add(Me.speed)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Progressbar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Dropbox_Download"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Downloading DropBox"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Progressbar As System.Windows.Forms.ProgressBar
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents done_s As System.Windows.Forms.Label
    Friend WithEvents speed As System.Windows.Forms.Label
    Friend WithEvents btn_abort As System.Windows.Forms.Button
End Class
