<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Comments_Edit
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Comments_Edit))
        Me.comment = New System.Windows.Forms.TextBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.btn_Ok = New System.Windows.Forms.Button
        Me.btn_remove_people = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'comment
        '
        Me.comment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comment.Location = New System.Drawing.Point(10, 12)
        Me.comment.MaxLength = 50
        Me.comment.Multiline = True
        Me.comment.Name = "comment"
        Me.comment.Size = New System.Drawing.Size(682, 87)
        Me.comment.TabIndex = 0
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.Location = New System.Drawing.Point(350, 105)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(110, 43)
        Me.Button2.TabIndex = 3
        Me.Button2.Text = "C&ancel"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.UseVisualStyleBackColor = True
        '
        'btn_Ok
        '
        Me.btn_Ok.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Ok.Image = CType(resources.GetObject("btn_Ok.Image"), System.Drawing.Image)
        Me.btn_Ok.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Ok.Location = New System.Drawing.Point(582, 105)
        Me.btn_Ok.Name = "btn_Ok"
        Me.btn_Ok.Size = New System.Drawing.Size(110, 43)
        Me.btn_Ok.TabIndex = 1
        Me.btn_Ok.Text = "&OK"
        Me.btn_Ok.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Ok.UseVisualStyleBackColor = True
        '
        'btn_remove_people
        '
        Me.btn_remove_people.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_remove_people.Image = CType(resources.GetObject("btn_remove_people.Image"), System.Drawing.Image)
        Me.btn_remove_people.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_remove_people.Location = New System.Drawing.Point(466, 105)
        Me.btn_remove_people.Name = "btn_remove_people"
        Me.btn_remove_people.Size = New System.Drawing.Size(110, 43)
        Me.btn_remove_people.TabIndex = 2
        Me.btn_remove_people.Text = "Delete"
        Me.btn_remove_people.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_remove_people.UseVisualStyleBackColor = True
        '
        'Comments_Edit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(701, 156)
        Me.ControlBox = False
        Me.Controls.Add(Me.btn_remove_people)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.btn_Ok)
        Me.Controls.Add(Me.comment)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "Comments_Edit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Edit Comments"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents comment As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents btn_Ok As System.Windows.Forms.Button
    Friend WithEvents btn_remove_people As System.Windows.Forms.Button
End Class
