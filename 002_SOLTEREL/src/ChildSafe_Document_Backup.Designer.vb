<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ChildSafe_Document_Backup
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ChildSafe_Document_Backup))
        Me.btn_Backup = New System.Windows.Forms.Button()
        Me.btn_close = New System.Windows.Forms.Button()
        Me.Btn_Restore = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'btn_Backup
        '
        Me.btn_Backup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Backup.Image = CType(resources.GetObject("btn_Backup.Image"), System.Drawing.Image)
        Me.btn_Backup.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Backup.Location = New System.Drawing.Point(136, 158)
        Me.btn_Backup.Name = "btn_Backup"
        Me.btn_Backup.Size = New System.Drawing.Size(110, 43)
        Me.btn_Backup.TabIndex = 0
        Me.btn_Backup.Text = "Backup"
        Me.btn_Backup.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Backup.UseVisualStyleBackColor = True
        '
        'btn_close
        '
        Me.btn_close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_close.Image = CType(resources.GetObject("btn_close.Image"), System.Drawing.Image)
        Me.btn_close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_close.Location = New System.Drawing.Point(368, 158)
        Me.btn_close.Name = "btn_close"
        Me.btn_close.Size = New System.Drawing.Size(110, 43)
        Me.btn_close.TabIndex = 2
        Me.btn_close.Text = "&Close"
        Me.btn_close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_close.UseVisualStyleBackColor = True
        '
        'Btn_Restore
        '
        Me.Btn_Restore.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Restore.Image = CType(resources.GetObject("Btn_Restore.Image"), System.Drawing.Image)
        Me.Btn_Restore.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Restore.Location = New System.Drawing.Point(252, 158)
        Me.Btn_Restore.Name = "Btn_Restore"
        Me.Btn_Restore.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Restore.TabIndex = 1
        Me.Btn_Restore.Text = "Restore"
        Me.Btn_Restore.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Restore.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(466, 120)
        Me.Label1.TabIndex = 175
        Me.Label1.Text = resources.GetString("Label1.Text")
        '
        'ChildSafe_Document_Backup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(502, 214)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btn_Backup)
        Me.Controls.Add(Me.btn_close)
        Me.Controls.Add(Me.Btn_Restore)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ChildSafe_Document_Backup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Child Safe Document Backup"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btn_Backup As Button
    Friend WithEvents btn_close As Button
    Friend WithEvents Btn_Restore As Button
    Friend WithEvents Label1 As Label
End Class
