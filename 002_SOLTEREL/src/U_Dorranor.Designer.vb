<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class U_Dorranor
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
        Me.btn_Evaluate = New System.Windows.Forms.Button()
        Me.btn_Purchase = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(20, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(520, 120)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "You are using the Evaluation Edition of Pastoral Care." & vbCrLf & "" & vbCrLf & "Pastoral Care is purchased from Dorranor. Choose Evaluate Program to carry on evaluating, or Purchase Now to order the program."
        '
        'btn_Evaluate
        '
        Me.btn_Evaluate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Evaluate.Location = New System.Drawing.Point(290, 150)
        Me.btn_Evaluate.Name = "btn_Evaluate"
        Me.btn_Evaluate.Size = New System.Drawing.Size(125, 35)
        Me.btn_Evaluate.TabIndex = 1
        Me.btn_Evaluate.Text = "Evaluate Program"
        Me.btn_Evaluate.UseVisualStyleBackColor = True
        '
        'btn_Purchase
        '
        Me.btn_Purchase.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Purchase.Location = New System.Drawing.Point(425, 150)
        Me.btn_Purchase.Name = "btn_Purchase"
        Me.btn_Purchase.Size = New System.Drawing.Size(115, 35)
        Me.btn_Purchase.TabIndex = 2
        Me.btn_Purchase.Text = "Purchase Now"
        Me.btn_Purchase.UseVisualStyleBackColor = True
        '
        'U_Dorranor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(560, 200)
        Me.Controls.Add(Me.btn_Purchase)
        Me.Controls.Add(Me.btn_Evaluate)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "U_Dorranor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Evaluation Edition"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btn_Evaluate As System.Windows.Forms.Button
    Friend WithEvents btn_Purchase As System.Windows.Forms.Button
End Class
