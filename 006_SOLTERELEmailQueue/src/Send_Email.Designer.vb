<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Send_Email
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Send_Email))
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.label_status = New System.Windows.Forms.Label()
        Me.Delay_Time = New System.Windows.Forms.Label()
        Me.btn_min = New System.Windows.Forms.Button()
        Me.Label_progress = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(12, 31)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(506, 17)
        Me.ProgressBar1.TabIndex = 0
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Cancel.Image = CType(resources.GetObject("btn_Cancel.Image"), System.Drawing.Image)
        Me.btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Cancel.Location = New System.Drawing.Point(409, 59)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(110, 43)
        Me.btn_Cancel.TabIndex = 1
        Me.btn_Cancel.Text = "C&ancel"
        Me.btn_Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Cancel.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(9, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 16)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Progress"
        '
        'label_status
        '
        Me.label_status.AutoSize = True
        Me.label_status.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label_status.Location = New System.Drawing.Point(12, 59)
        Me.label_status.Name = "label_status"
        Me.label_status.Size = New System.Drawing.Size(86, 16)
        Me.label_status.TabIndex = 4
        Me.label_status.Text = "Current email"
        '
        'Delay_Time
        '
        Me.Delay_Time.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Delay_Time.ForeColor = System.Drawing.Color.Navy
        Me.Delay_Time.Location = New System.Drawing.Point(100, 9)
        Me.Delay_Time.Name = "Delay_Time"
        Me.Delay_Time.Size = New System.Drawing.Size(418, 16)
        Me.Delay_Time.TabIndex = 5
        Me.Delay_Time.Text = "www"
        Me.Delay_Time.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Delay_Time.Visible = False
        '
        'btn_min
        '
        Me.btn_min.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_min.Image = CType(resources.GetObject("btn_min.Image"), System.Drawing.Image)
        Me.btn_min.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_min.Location = New System.Drawing.Point(293, 59)
        Me.btn_min.Name = "btn_min"
        Me.btn_min.Size = New System.Drawing.Size(110, 43)
        Me.btn_min.TabIndex = 0
        Me.btn_min.Text = "Minimise"
        Me.btn_min.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_min.UseVisualStyleBackColor = True
        '
        'Label_progress
        '
        Me.Label_progress.AutoSize = True
        Me.Label_progress.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_progress.Location = New System.Drawing.Point(12, 86)
        Me.Label_progress.Name = "Label_progress"
        Me.Label_progress.Size = New System.Drawing.Size(86, 16)
        Me.Label_progress.TabIndex = 7
        Me.Label_progress.Text = "Current email"
        '
        'Send_Email
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(531, 114)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label_progress)
        Me.Controls.Add(Me.btn_min)
        Me.Controls.Add(Me.Delay_Time)
        Me.Controls.Add(Me.label_status)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.ProgressBar1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Send_Email"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Email Queue Dispatch"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents label_status As System.Windows.Forms.Label
    Friend WithEvents Delay_Time As System.Windows.Forms.Label
    Friend WithEvents btn_min As System.Windows.Forms.Button
    Friend WithEvents Label_progress As System.Windows.Forms.Label
End Class
