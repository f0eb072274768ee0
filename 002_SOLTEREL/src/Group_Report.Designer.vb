<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Group_Report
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Group_Report))
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.Btn_OK = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.G_both = New System.Windows.Forms.RadioButton()
        Me.G_selected = New System.Windows.Forms.RadioButton()
        Me.G_relationship = New System.Windows.Forms.RadioButton()
        Me.SuspendLayout()
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Cancel.Image = CType(resources.GetObject("btn_Cancel.Image"), System.Drawing.Image)
        Me.btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Cancel.Location = New System.Drawing.Point(246, 140)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(110, 43)
        Me.btn_Cancel.TabIndex = 4
        Me.btn_Cancel.Text = "C&ancel"
        Me.btn_Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Cancel.UseVisualStyleBackColor = True
        '
        'Btn_OK
        '
        Me.Btn_OK.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_OK.Image = CType(resources.GetObject("Btn_OK.Image"), System.Drawing.Image)
        Me.Btn_OK.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_OK.Location = New System.Drawing.Point(362, 140)
        Me.Btn_OK.Name = "Btn_OK"
        Me.Btn_OK.Size = New System.Drawing.Size(110, 43)
        Me.Btn_OK.TabIndex = 3
        Me.Btn_OK.Text = "Con&tinue"
        Me.Btn_OK.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_OK.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(11, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(274, 16)
        Me.Label1.TabIndex = 70
        Me.Label1.Text = "Which group of people to create a report on..."
        '
        'G_both
        '
        Me.G_both.AutoSize = True
        Me.G_both.Checked = True
        Me.G_both.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.G_both.Location = New System.Drawing.Point(130, 45)
        Me.G_both.Name = "G_both"
        Me.G_both.Size = New System.Drawing.Size(157, 20)
        Me.G_both.TabIndex = 0
        Me.G_both.TabStop = True
        Me.G_both.Text = "People in both groups"
        Me.G_both.UseVisualStyleBackColor = True
        '
        'G_selected
        '
        Me.G_selected.AutoSize = True
        Me.G_selected.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.G_selected.Location = New System.Drawing.Point(130, 71)
        Me.G_selected.Name = "G_selected"
        Me.G_selected.Size = New System.Drawing.Size(157, 20)
        Me.G_selected.TabIndex = 1
        Me.G_selected.Text = "People in both groups"
        Me.G_selected.UseVisualStyleBackColor = True
        '
        'G_relationship
        '
        Me.G_relationship.AutoSize = True
        Me.G_relationship.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.G_relationship.Location = New System.Drawing.Point(130, 97)
        Me.G_relationship.Name = "G_relationship"
        Me.G_relationship.Size = New System.Drawing.Size(157, 20)
        Me.G_relationship.TabIndex = 2
        Me.G_relationship.Text = "People in both groups"
        Me.G_relationship.UseVisualStyleBackColor = True
        '
        'Group_Report
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(484, 192)
        Me.ControlBox = False
        Me.Controls.Add(Me.G_relationship)
        Me.Controls.Add(Me.G_selected)
        Me.Controls.Add(Me.G_both)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.Btn_OK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Group_Report"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Report"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_Cancel As Button
    Friend WithEvents Btn_OK As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents G_both As RadioButton
    Friend WithEvents G_selected As RadioButton
    Friend WithEvents G_relationship As RadioButton
End Class
