<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Roster_Comment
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Roster_Comment))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.comment = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.which_one_1 = New System.Windows.Forms.RadioButton()
        Me.which_one_2 = New System.Windows.Forms.RadioButton()
        Me.which_one_3 = New System.Windows.Forms.RadioButton()
        Me.btn_Ok = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(685, 57)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = resources.GetString("Label1.Text")
        '
        'comment
        '
        Me.comment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comment.Location = New System.Drawing.Point(9, 69)
        Me.comment.MaxLength = 200
        Me.comment.Multiline = True
        Me.comment.Name = "comment"
        Me.comment.Size = New System.Drawing.Size(682, 87)
        Me.comment.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(169, 175)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(184, 18)
        Me.Label2.TabIndex = 82
        Me.Label2.Text = "For the Event \ Date Chosen"
        '
        'which_one_1
        '
        Me.which_one_1.AutoSize = True
        Me.which_one_1.Checked = True
        Me.which_one_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.which_one_1.Location = New System.Drawing.Point(264, 196)
        Me.which_one_1.Name = "which_one_1"
        Me.which_one_1.Size = New System.Drawing.Size(150, 20)
        Me.which_one_1.TabIndex = 1
        Me.which_one_1.TabStop = True
        Me.which_one_1.Text = "Add to selected Duty"
        Me.which_one_1.UseVisualStyleBackColor = True
        '
        'which_one_2
        '
        Me.which_one_2.AutoSize = True
        Me.which_one_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.which_one_2.Location = New System.Drawing.Point(264, 222)
        Me.which_one_2.Name = "which_one_2"
        Me.which_one_2.Size = New System.Drawing.Size(123, 20)
        Me.which_one_2.TabIndex = 3
        Me.which_one_2.Text = "Add to all Duties"
        Me.which_one_2.UseVisualStyleBackColor = True
        '
        'which_one_3
        '
        Me.which_one_3.AutoSize = True
        Me.which_one_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.which_one_3.Location = New System.Drawing.Point(264, 248)
        Me.which_one_3.Name = "which_one_3"
        Me.which_one_3.Size = New System.Drawing.Size(267, 20)
        Me.which_one_3.TabIndex = 4
        Me.which_one_3.Text = "Add to all Duties with no people attached"
        Me.which_one_3.UseVisualStyleBackColor = True
        '
        'btn_Ok
        '
        Me.btn_Ok.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Ok.Image = CType(resources.GetObject("btn_Ok.Image"), System.Drawing.Image)
        Me.btn_Ok.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Ok.Location = New System.Drawing.Point(581, 286)
        Me.btn_Ok.Name = "btn_Ok"
        Me.btn_Ok.Size = New System.Drawing.Size(110, 43)
        Me.btn_Ok.TabIndex = 5
        Me.btn_Ok.Text = "&OK"
        Me.btn_Ok.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Ok.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.Location = New System.Drawing.Point(465, 286)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(110, 43)
        Me.Button2.TabIndex = 6
        Me.Button2.Text = "C&ancel"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Roster_Comment
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(700, 335)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.btn_Ok)
        Me.Controls.Add(Me.which_one_3)
        Me.Controls.Add(Me.which_one_2)
        Me.Controls.Add(Me.which_one_1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.comment)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Roster_Comment"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Add Comment"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents comment As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents which_one_1 As RadioButton
    Friend WithEvents which_one_2 As RadioButton
    Friend WithEvents which_one_3 As RadioButton
    Friend WithEvents btn_Ok As Button
    Friend WithEvents Button2 As Button
End Class
