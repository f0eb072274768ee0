<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Suburb_Sort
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Suburb_Sort))
        Me.Btn_cancel = New System.Windows.Forms.Button()
        Me.Btn_sorted = New System.Windows.Forms.Button()
        Me.suburb = New System.Windows.Forms.RadioButton()
        Me.post = New System.Windows.Forms.RadioButton()
        Me.SuspendLayout()
        'Btn_cancel
        Me.Btn_cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_cancel.Image = CType(resources.GetObject("Btn_cancel.Image"), System.Drawing.Image)
        Me.Btn_cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_cancel.Location = New System.Drawing.Point(126, 103)
        Me.Btn_cancel.Margin = New System.Windows.Forms.Padding(4)
        Me.Btn_cancel.Name = "Btn_cancel"
        Me.Btn_cancel.Size = New System.Drawing.Size(110, 43)
        Me.Btn_cancel.TabIndex = 15
        Me.Btn_cancel.Text = "C&ancel"
        Me.Btn_cancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_cancel.UseVisualStyleBackColor = True
        'Btn_sorted
        Me.Btn_sorted.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_sorted.Image = CType(resources.GetObject("Btn_sorted.Image"), System.Drawing.Image)
        Me.Btn_sorted.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_sorted.Location = New System.Drawing.Point(243, 103)
        Me.Btn_sorted.Name = "Btn_sorted"
        Me.Btn_sorted.Size = New System.Drawing.Size(110, 43)
        Me.Btn_sorted.TabIndex = 52
        Me.Btn_sorted.Text = "Sorted"
        Me.Btn_sorted.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_sorted.UseVisualStyleBackColor = True
        'suburb
        Me.suburb.AutoSize = True
        Me.suburb.Checked = True
        Me.suburb.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.suburb.Location = New System.Drawing.Point(122, 25)
        Me.suburb.Name = "suburb"
        Me.suburb.Size = New System.Drawing.Size(114, 20)
        Me.suburb.TabIndex = 53
        Me.suburb.TabStop = True
        Me.suburb.Text = "Sort by Suburb"
        Me.suburb.UseVisualStyleBackColor = True
        'post
        Me.post.AutoSize = True
        Me.post.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.post.Location = New System.Drawing.Point(122, 64)
        Me.post.Name = "post"
        Me.post.Size = New System.Drawing.Size(129, 20)
        Me.post.TabIndex = 54
        Me.post.Text = "Sort by Postcode"
        Me.post.UseVisualStyleBackColor = True
        'Suburb_Sort
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(363, 157)
        Me.ControlBox = False
        Me.Controls.Add(Me.post)
        Me.Controls.Add(Me.suburb)
        Me.Controls.Add(Me.Btn_sorted)
        Me.Controls.Add(Me.Btn_cancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Suburb_Sort"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Suburb Sort"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Btn_cancel As System.Windows.Forms.Button
    Friend WithEvents Btn_sorted As System.Windows.Forms.Button
    Friend WithEvents suburb As System.Windows.Forms.RadioButton
    Friend WithEvents post As System.Windows.Forms.RadioButton
End Class
