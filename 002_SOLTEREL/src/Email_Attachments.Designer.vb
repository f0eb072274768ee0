<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Email_Attachments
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Email_Attachments))
        Me.Attachment_list = New System.Windows.Forms.ListBox()
        Me.btn_Remove = New System.Windows.Forms.Button()
        Me.bnt_Attachment = New System.Windows.Forms.Button()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Attachment_list
        '
        Me.Attachment_list.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Attachment_list.FormattingEnabled = True
        Me.Attachment_list.ItemHeight = 16
        Me.Attachment_list.Location = New System.Drawing.Point(122, 12)
        Me.Attachment_list.Name = "Attachment_list"
        Me.Attachment_list.Size = New System.Drawing.Size(597, 148)
        Me.Attachment_list.TabIndex = 23
        '
        'btn_Remove
        '
        Me.btn_Remove.Enabled = False
        Me.btn_Remove.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Remove.Image = CType(resources.GetObject("btn_Remove.Image"), System.Drawing.Image)
        Me.btn_Remove.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Remove.Location = New System.Drawing.Point(6, 61)
        Me.btn_Remove.Name = "btn_Remove"
        Me.btn_Remove.Size = New System.Drawing.Size(110, 43)
        Me.btn_Remove.TabIndex = 22
        Me.btn_Remove.Text = "Re&move"
        Me.btn_Remove.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Remove.UseVisualStyleBackColor = True
        '
        'bnt_Attachment
        '
        Me.bnt_Attachment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bnt_Attachment.Image = CType(resources.GetObject("bnt_Attachment.Image"), System.Drawing.Image)
        Me.bnt_Attachment.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bnt_Attachment.Location = New System.Drawing.Point(6, 12)
        Me.bnt_Attachment.Name = "bnt_Attachment"
        Me.bnt_Attachment.Size = New System.Drawing.Size(110, 43)
        Me.bnt_Attachment.TabIndex = 21
        Me.bnt_Attachment.Text = "&Attachment"
        Me.bnt_Attachment.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bnt_Attachment.UseVisualStyleBackColor = True
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(609, 166)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 24
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'Email_Attachments
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(729, 218)
        Me.ControlBox = False
        Me.Controls.Add(Me.Btn_Close)
        Me.Controls.Add(Me.Attachment_list)
        Me.Controls.Add(Me.btn_Remove)
        Me.Controls.Add(Me.bnt_Attachment)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Email_Attachments"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Email Attachments"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Attachment_list As System.Windows.Forms.ListBox
    Friend WithEvents btn_Remove As System.Windows.Forms.Button
    Friend WithEvents bnt_Attachment As System.Windows.Forms.Button
    Friend WithEvents Btn_Close As Button
End Class
