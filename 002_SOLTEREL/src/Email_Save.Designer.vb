<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Email_Save
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Email_Save))
        Me.File_Name = New System.Windows.Forms.TextBox()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.btn_group_edit = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'File_Name
        '
        Me.File_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.File_Name.Location = New System.Drawing.Point(12, 22)
        Me.File_Name.MaxLength = 50
        Me.File_Name.Name = "File_Name"
        Me.File_Name.Size = New System.Drawing.Size(553, 22)
        Me.File_Name.TabIndex = 0
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Cancel.Image = CType(resources.GetObject("btn_Cancel.Image"), System.Drawing.Image)
        Me.btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Cancel.Location = New System.Drawing.Point(339, 50)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(110, 43)
        Me.btn_Cancel.TabIndex = 2
        Me.btn_Cancel.Text = "C&ancel"
        Me.btn_Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Cancel.UseVisualStyleBackColor = True
        '
        'btn_group_edit
        '
        Me.btn_group_edit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_group_edit.Image = CType(resources.GetObject("btn_group_edit.Image"), System.Drawing.Image)
        Me.btn_group_edit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_group_edit.Location = New System.Drawing.Point(455, 50)
        Me.btn_group_edit.Name = "btn_group_edit"
        Me.btn_group_edit.Size = New System.Drawing.Size(110, 43)
        Me.btn_group_edit.TabIndex = 1
        Me.btn_group_edit.Text = "&Save"
        Me.btn_group_edit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_group_edit.UseVisualStyleBackColor = True
        '
        'Email_Save
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(580, 102)
        Me.ControlBox = False
        Me.Controls.Add(Me.btn_group_edit)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.File_Name)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Email_Save"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Save Email As..."
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents File_Name As TextBox
    Friend WithEvents btn_Cancel As Button
    Friend WithEvents btn_group_edit As Button
End Class
