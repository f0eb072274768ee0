<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Email_Send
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Email_Send))
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Delay_Time = New System.Windows.Forms.Label()
        Me.label_status = New System.Windows.Forms.Label()
        Me.Label_progress = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Email_Tracking_Text = New TXTextControl.TextControl()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.Error_message = New TXTextControl.TextControl()
        Me.SuspendLayout()
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(12, 31)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(513, 17)
        Me.ProgressBar1.TabIndex = 0
        '
        'Delay_Time
        '
        Me.Delay_Time.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Delay_Time.ForeColor = System.Drawing.Color.Navy
        Me.Delay_Time.Location = New System.Drawing.Point(133, 9)
        Me.Delay_Time.Name = "Delay_Time"
        Me.Delay_Time.Size = New System.Drawing.Size(392, 16)
        Me.Delay_Time.TabIndex = 6
        Me.Delay_Time.Text = "www"
        Me.Delay_Time.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Delay_Time.Visible = False
        '
        'label_status
        '
        Me.label_status.AutoSize = True
        Me.label_status.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label_status.Location = New System.Drawing.Point(9, 55)
        Me.label_status.Name = "label_status"
        Me.label_status.Size = New System.Drawing.Size(86, 16)
        Me.label_status.TabIndex = 8
        Me.label_status.Text = "Current email"
        '
        'Label_progress
        '
        Me.Label_progress.AutoSize = True
        Me.Label_progress.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_progress.Location = New System.Drawing.Point(9, 82)
        Me.Label_progress.Name = "Label_progress"
        Me.Label_progress.Size = New System.Drawing.Size(86, 16)
        Me.Label_progress.TabIndex = 9
        Me.Label_progress.Text = "Current email"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 16)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Progress"
        '
        'Email_Tracking_Text
        '
        Me.Email_Tracking_Text.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.Email_Tracking_Text.Location = New System.Drawing.Point(37, 153)
        Me.Email_Tracking_Text.Name = "Email_Tracking_Text"
        Me.Email_Tracking_Text.Size = New System.Drawing.Size(593, 124)
        Me.Email_Tracking_Text.TabIndex = 11
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Cancel.Image = CType(resources.GetObject("btn_Cancel.Image"), System.Drawing.Image)
        Me.btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Cancel.Location = New System.Drawing.Point(415, 55)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(110, 43)
        Me.btn_Cancel.TabIndex = 0
        Me.btn_Cancel.Text = "C&ancel"
        Me.btn_Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Cancel.UseVisualStyleBackColor = True
        '
        'Error_message
        '
        Me.Error_message.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.Error_message.Location = New System.Drawing.Point(37, 283)
        Me.Error_message.Name = "Error_message"
        Me.Error_message.Size = New System.Drawing.Size(593, 210)
        Me.Error_message.TabIndex = 12
        '
        'Email_Send
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(539, 109)
        Me.ControlBox = False
        Me.Controls.Add(Me.Error_message)
        Me.Controls.Add(Me.Email_Tracking_Text)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label_progress)
        Me.Controls.Add(Me.label_status)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.Delay_Time)
        Me.Controls.Add(Me.ProgressBar1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Email_Send"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sending Emails"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Delay_Time As System.Windows.Forms.Label
    Friend WithEvents btn_Cancel As Button
    Friend WithEvents label_status As Label
    Friend WithEvents Label_progress As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Email_Tracking_Text As TXTextControl.TextControl
    Friend WithEvents Error_message As TXTextControl.TextControl
End Class
