<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Editor_Set_Next_Previous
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Editor_Set_Next_Previous))
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.P1 = New System.Windows.Forms.RadioButton()
        Me.P3 = New System.Windows.Forms.RadioButton()
        Me.P4 = New System.Windows.Forms.RadioButton()
        Me.P2 = New System.Windows.Forms.RadioButton()
        Me.P5 = New System.Windows.Forms.RadioButton()
        Me.P6 = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.Location = New System.Drawing.Point(286, 233)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(107, 43)
        Me.Button2.TabIndex = 0
        Me.Button2.Text = "&Close"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button3.Location = New System.Drawing.Point(175, 233)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(105, 43)
        Me.Button3.TabIndex = 7
        Me.Button3.Text = "&Help"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button3.UseVisualStyleBackColor = True
        '
        'P1
        '
        Me.P1.AutoSize = True
        Me.P1.Checked = True
        Me.P1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.P1.Location = New System.Drawing.Point(37, 65)
        Me.P1.Name = "P1"
        Me.P1.Size = New System.Drawing.Size(216, 20)
        Me.P1.TabIndex = 1
        Me.P1.TabStop = True
        Me.P1.Text = "Navigate through All Family files"
        Me.P1.UseVisualStyleBackColor = True
        '
        'P3
        '
        Me.P3.AutoSize = True
        Me.P3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.P3.Location = New System.Drawing.Point(37, 117)
        Me.P3.Name = "P3"
        Me.P3.Size = New System.Drawing.Size(219, 20)
        Me.P3.TabIndex = 3
        Me.P3.Text = "Navigate only Active Family files"
        Me.P3.UseVisualStyleBackColor = True
        '
        'P4
        '
        Me.P4.AutoSize = True
        Me.P4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.P4.Location = New System.Drawing.Point(37, 143)
        Me.P4.Name = "P4"
        Me.P4.Size = New System.Drawing.Size(281, 20)
        Me.P4.TabIndex = 4
        Me.P4.Text = "Navigate only Privacy Request Family files"
        Me.P4.UseVisualStyleBackColor = True
        '
        'P2
        '
        Me.P2.AutoSize = True
        Me.P2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.P2.Location = New System.Drawing.Point(37, 91)
        Me.P2.Name = "P2"
        Me.P2.Size = New System.Drawing.Size(347, 20)
        Me.P2.TabIndex = 2
        Me.P2.Text = "Navigate only Active and Privacy Request Family files"
        Me.P2.UseVisualStyleBackColor = True
        '
        'P5
        '
        Me.P5.AutoSize = True
        Me.P5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.P5.Location = New System.Drawing.Point(37, 169)
        Me.P5.Name = "P5"
        Me.P5.Size = New System.Drawing.Size(236, 20)
        Me.P5.TabIndex = 5
        Me.P5.Text = "Navigate only Prospect Family files"
        Me.P5.UseVisualStyleBackColor = True
        '
        'P6
        '
        Me.P6.AutoSize = True
        Me.P6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.P6.Location = New System.Drawing.Point(37, 195)
        Me.P6.Name = "P6"
        Me.P6.Size = New System.Drawing.Size(235, 20)
        Me.P6.TabIndex = 6
        Me.P6.Text = "Navigate only Archived Family files"
        Me.P6.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(28, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(365, 38)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "This setting is saved only for this workstation, if on a network each worstation c" & _
    "an set their own preference"
        '
        'Editor_Set_Next_Previous
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(406, 284)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.P6)
        Me.Controls.Add(Me.P5)
        Me.Controls.Add(Me.P2)
        Me.Controls.Add(Me.P4)
        Me.Controls.Add(Me.P3)
        Me.Controls.Add(Me.P1)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Editor_Set_Next_Previous"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "283"
        Me.Text = "Previous & Next Options"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents P1 As System.Windows.Forms.RadioButton
    Friend WithEvents P3 As System.Windows.Forms.RadioButton
    Friend WithEvents P4 As System.Windows.Forms.RadioButton
    Friend WithEvents P2 As System.Windows.Forms.RadioButton
    Friend WithEvents P5 As System.Windows.Forms.RadioButton
    Friend WithEvents P6 As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
