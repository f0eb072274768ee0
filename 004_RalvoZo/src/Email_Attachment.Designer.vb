<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Email_Attachment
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Email_Attachment))
        Me.Attachment_list = New System.Windows.Forms.ListBox()
        Me.btn_Remove = New System.Windows.Forms.Button()
        Me.bnt_Attachment = New System.Windows.Forms.Button()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Attachment_list
        '
        Me.Attachment_list.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Attachment_list.FormattingEnabled = True
        Me.Attachment_list.ItemHeight = 16
        Me.Attachment_list.Location = New System.Drawing.Point(123, 9)
        Me.Attachment_list.Name = "Attachment_list"
        Me.Attachment_list.Size = New System.Drawing.Size(595, 196)
        Me.Attachment_list.TabIndex = 2
        '
        'btn_Remove
        '
        Me.btn_Remove.Enabled = False
        Me.btn_Remove.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Remove.Image = CType(resources.GetObject("btn_Remove.Image"), System.Drawing.Image)
        Me.btn_Remove.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Remove.Location = New System.Drawing.Point(7, 58)
        Me.btn_Remove.Name = "btn_Remove"
        Me.btn_Remove.Size = New System.Drawing.Size(110, 43)
        Me.btn_Remove.TabIndex = 1
        Me.btn_Remove.Text = "Remove"
        Me.btn_Remove.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Remove.UseVisualStyleBackColor = True
        '
        'bnt_Attachment
        '
        Me.bnt_Attachment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bnt_Attachment.Image = CType(resources.GetObject("bnt_Attachment.Image"), System.Drawing.Image)
        Me.bnt_Attachment.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bnt_Attachment.Location = New System.Drawing.Point(7, 9)
        Me.bnt_Attachment.Name = "bnt_Attachment"
        Me.bnt_Attachment.Size = New System.Drawing.Size(110, 43)
        Me.bnt_Attachment.TabIndex = 0
        Me.bnt_Attachment.Text = "Attachment"
        Me.bnt_Attachment.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bnt_Attachment.UseVisualStyleBackColor = True
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Cancel.Image = CType(resources.GetObject("btn_Cancel.Image"), System.Drawing.Image)
        Me.btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Cancel.Location = New System.Drawing.Point(608, 211)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(110, 43)
        Me.btn_Cancel.TabIndex = 3
        Me.btn_Cancel.Text = "&Close"
        Me.btn_Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Cancel.UseVisualStyleBackColor = True
        '
        'Email_Attachment
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(729, 260)
        Me.ControlBox = False
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.btn_Remove)
        Me.Controls.Add(Me.bnt_Attachment)
        Me.Controls.Add(Me.Attachment_list)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Email_Attachment"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Email Attachments"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Attachment_list As ListBox
    Friend WithEvents btn_Remove As Button
    Friend WithEvents bnt_Attachment As Button
    Friend WithEvents btn_Cancel As Button
End Class
