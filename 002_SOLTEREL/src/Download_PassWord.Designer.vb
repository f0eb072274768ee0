<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Download_PassWord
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.passwrd = New System.Windows.Forms.TextBox()
        Me.Opt_Backup = New System.Windows.Forms.RadioButton()
        Me.Opt_File = New System.Windows.Forms.RadioButton()
        Me.Opt_Report = New System.Windows.Forms.RadioButton()
        Me.btn_Enter = New System.Windows.Forms.Button()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(20, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(440, 40)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Support access: enter the password of a Pastoral Care user with Backup and Restore rights."
        '
        'passwrd
        '
        Me.passwrd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.passwrd.Location = New System.Drawing.Point(23, 60)
        Me.passwrd.Name = "passwrd"
        Me.passwrd.Size = New System.Drawing.Size(434, 26)
        Me.passwrd.TabIndex = 1
        Me.passwrd.Text = ""
        Me.passwrd.UseSystemPasswordChar = True
        '
        'Opt_Backup
        '
        Me.Opt_Backup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Opt_Backup.Location = New System.Drawing.Point(25, 100)
        Me.Opt_Backup.Name = "Opt_Backup"
        Me.Opt_Backup.Size = New System.Drawing.Size(430, 24)
        Me.Opt_Backup.TabIndex = 2
        Me.Opt_Backup.Text = "Upload a new backup of the church data"
        Me.Opt_Backup.Checked = True
        '
        'Opt_File
        '
        Me.Opt_File.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Opt_File.Location = New System.Drawing.Point(25, 128)
        Me.Opt_File.Name = "Opt_File"
        Me.Opt_File.Size = New System.Drawing.Size(430, 24)
        Me.Opt_File.TabIndex = 3
        Me.Opt_File.Text = "Upload a file chosen by hand"
        '
        'Opt_Report
        '
        Me.Opt_Report.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Opt_Report.Location = New System.Drawing.Point(25, 156)
        Me.Opt_Report.Name = "Opt_Report"
        Me.Opt_Report.Size = New System.Drawing.Size(430, 24)
        Me.Opt_Report.TabIndex = 4
        Me.Opt_Report.Text = "Upload an error report"
        '
        'btn_Enter
        '
        Me.btn_Enter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Enter.Location = New System.Drawing.Point(227, 200)
        Me.btn_Enter.Name = "btn_Enter"
        Me.btn_Enter.Size = New System.Drawing.Size(110, 35)
        Me.btn_Enter.TabIndex = 5
        Me.btn_Enter.Text = "&Enter"
        Me.btn_Enter.UseVisualStyleBackColor = True
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Cancel.Location = New System.Drawing.Point(347, 200)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(110, 35)
        Me.btn_Cancel.TabIndex = 6
        Me.btn_Cancel.Text = "C&ancel"
        Me.btn_Cancel.UseVisualStyleBackColor = True
        '
        'Download_PassWord
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(480, 250)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.btn_Enter)
        Me.Controls.Add(Me.Opt_Report)
        Me.Controls.Add(Me.Opt_File)
        Me.Controls.Add(Me.Opt_Backup)
        Me.Controls.Add(Me.passwrd)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Download_PassWord"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Support Access"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents passwrd As System.Windows.Forms.TextBox
    Friend WithEvents Opt_Backup As System.Windows.Forms.RadioButton
    Friend WithEvents Opt_File As System.Windows.Forms.RadioButton
    Friend WithEvents Opt_Report As System.Windows.Forms.RadioButton
    Friend WithEvents btn_Enter As System.Windows.Forms.Button
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
End Class
