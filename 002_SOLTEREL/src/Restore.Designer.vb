<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Restore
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Restore))
        Me.btn_close = New System.Windows.Forms.Button()
        Me.btn_backup = New System.Windows.Forms.Button()
        Me.Opt_Flash = New System.Windows.Forms.RadioButton()
        Me.Opt_Browse = New System.Windows.Forms.RadioButton()
        Me.Opt_HardDrive = New System.Windows.Forms.RadioButton()
        Me.Opt_Dropbox = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btn_close
        '
        Me.btn_close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_close.Image = CType(resources.GetObject("btn_close.Image"), System.Drawing.Image)
        Me.btn_close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_close.Location = New System.Drawing.Point(252, 171)
        Me.btn_close.Name = "btn_close"
        Me.btn_close.Size = New System.Drawing.Size(110, 43)
        Me.btn_close.TabIndex = 4
        Me.btn_close.Text = "&Close"
        Me.btn_close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_close.UseVisualStyleBackColor = True
        '
        'btn_backup
        '
        Me.btn_backup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_backup.Image = CType(resources.GetObject("btn_backup.Image"), System.Drawing.Image)
        Me.btn_backup.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_backup.Location = New System.Drawing.Point(136, 171)
        Me.btn_backup.Name = "btn_backup"
        Me.btn_backup.Size = New System.Drawing.Size(110, 43)
        Me.btn_backup.TabIndex = 3
        Me.btn_backup.Text = "Restore"
        Me.btn_backup.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_backup.UseVisualStyleBackColor = True
        '
        'Opt_Flash
        '
        Me.Opt_Flash.AutoSize = True
        Me.Opt_Flash.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Opt_Flash.Location = New System.Drawing.Point(43, 84)
        Me.Opt_Flash.Name = "Opt_Flash"
        Me.Opt_Flash.Size = New System.Drawing.Size(125, 20)
        Me.Opt_Flash.TabIndex = 2
        Me.Opt_Flash.Text = "USB Flash Drive"
        Me.Opt_Flash.UseVisualStyleBackColor = True
        '
        'Opt_Browse
        '
        Me.Opt_Browse.AutoSize = True
        Me.Opt_Browse.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Opt_Browse.Location = New System.Drawing.Point(43, 58)
        Me.Opt_Browse.Name = "Opt_Browse"
        Me.Opt_Browse.Size = New System.Drawing.Size(288, 20)
        Me.Opt_Browse.TabIndex = 1
        Me.Opt_Browse.Text = "Browse (Choose the Location of the Backup)"
        Me.Opt_Browse.UseVisualStyleBackColor = True
        '
        'Opt_HardDrive
        '
        Me.Opt_HardDrive.AutoSize = True
        Me.Opt_HardDrive.Checked = True
        Me.Opt_HardDrive.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Opt_HardDrive.Location = New System.Drawing.Point(43, 31)
        Me.Opt_HardDrive.Name = "Opt_HardDrive"
        Me.Opt_HardDrive.Size = New System.Drawing.Size(234, 20)
        Me.Opt_HardDrive.TabIndex = 0
        Me.Opt_HardDrive.TabStop = True
        Me.Opt_HardDrive.Text = "Local Hard Drive (Default Location)"
        Me.Opt_HardDrive.UseVisualStyleBackColor = True
        '
        'Opt_Dropbox
        '
        Me.Opt_Dropbox.AutoSize = True
        Me.Opt_Dropbox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Opt_Dropbox.Location = New System.Drawing.Point(43, 110)
        Me.Opt_Dropbox.Name = "Opt_Dropbox"
        Me.Opt_Dropbox.Size = New System.Drawing.Size(79, 20)
        Me.Opt_Dropbox.TabIndex = 15
        Me.Opt_Dropbox.Text = "DropBox"
        Me.Opt_Dropbox.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Opt_HardDrive)
        Me.GroupBox1.Controls.Add(Me.Opt_Dropbox)
        Me.GroupBox1.Controls.Add(Me.Opt_Browse)
        Me.GroupBox1.Controls.Add(Me.Opt_Flash)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(350, 153)
        Me.GroupBox1.TabIndex = 16
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Restore From..."
        '
        'Restore
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(374, 221)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btn_backup)
        Me.Controls.Add(Me.btn_close)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Restore"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Restore"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btn_close As System.Windows.Forms.Button
    Friend WithEvents btn_backup As System.Windows.Forms.Button
    Friend WithEvents Opt_Flash As System.Windows.Forms.RadioButton
    Friend WithEvents Opt_Browse As System.Windows.Forms.RadioButton
    Friend WithEvents Opt_HardDrive As System.Windows.Forms.RadioButton
    Friend WithEvents Opt_Dropbox As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
End Class
