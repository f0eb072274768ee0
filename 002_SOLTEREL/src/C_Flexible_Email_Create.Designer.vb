<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class C_Flexible_Email_Create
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(C_Flexible_Email_Create))
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Email_Tracking_Text = New TXTextControl.TextControl()
        Me.Cus_letter = New TXTextControl.TextControl()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.Done_so_Far = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(12, 21)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(513, 17)
        Me.ProgressBar1.TabIndex = 0
        '
        'Email_Tracking_Text
        '
        Me.Email_Tracking_Text.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Email_Tracking_Text.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.Email_Tracking_Text.Location = New System.Drawing.Point(42, 128)
        Me.Email_Tracking_Text.Name = "Email_Tracking_Text"
        Me.Email_Tracking_Text.Size = New System.Drawing.Size(538, 38)
        Me.Email_Tracking_Text.TabIndex = 1
        '
        'Cus_letter
        '
        Me.Cus_letter.AllowDrag = True
        Me.Cus_letter.AllowDrop = True
        Me.Cus_letter.DocumentTargetMarkers = True
        Me.Cus_letter.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cus_letter.Location = New System.Drawing.Point(12, 88)
        Me.Cus_letter.Margin = New System.Windows.Forms.Padding(0)
        Me.Cus_letter.Name = "Cus_letter"
        Me.Cus_letter.Padding = New System.Windows.Forms.Padding(3)
        Me.Cus_letter.PageMargins.Bottom = 10.0R
        Me.Cus_letter.PageMargins.Left = 10.0R
        Me.Cus_letter.PageMargins.Right = 10.0R
        Me.Cus_letter.PageMargins.Top = 10.0R
        Me.Cus_letter.PageSize.Height = 1100.0R
        Me.Cus_letter.PageSize.Width = 800.0R
        Me.Cus_letter.Size = New System.Drawing.Size(925, 440)
        Me.Cus_letter.TabIndex = 79
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Cancel.Image = CType(resources.GetObject("btn_Cancel.Image"), System.Drawing.Image)
        Me.btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Cancel.Location = New System.Drawing.Point(531, 10)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(110, 43)
        Me.btn_Cancel.TabIndex = 0
        Me.btn_Cancel.Text = "C&ancel"
        Me.btn_Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Cancel.UseVisualStyleBackColor = True
        '
        'Done_so_Far
        '
        Me.Done_so_Far.AutoSize = True
        Me.Done_so_Far.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Done_so_Far.Location = New System.Drawing.Point(12, 43)
        Me.Done_so_Far.Name = "Done_so_Far"
        Me.Done_so_Far.Size = New System.Drawing.Size(0, 16)
        Me.Done_so_Far.TabIndex = 81
        '
        'Email_Create
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(645, 60)
        Me.ControlBox = False
        Me.Controls.Add(Me.Done_so_Far)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.Cus_letter)
        Me.Controls.Add(Me.Email_Tracking_Text)
        Me.Controls.Add(Me.ProgressBar1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Email_Create"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Creating Emails"
        Me.ResumeLayout(False)
        Me.PerformLayout()

End Sub
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Email_Tracking_Text As TXTextControl.TextControl
    Private WithEvents Cus_letter As TXTextControl.TextControl
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents Done_so_Far As System.Windows.Forms.Label
End Class
