<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Cloud_Unique_Id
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
        Me.Opt_Mac = New System.Windows.Forms.RadioButton()
        Me.Opt_Random = New System.Windows.Forms.RadioButton()
        Me.Btn_OK = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(20, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(500, 50)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Choose how the Cloud Host identifies this computer."
        '
        'Opt_Mac
        '
        Me.Opt_Mac.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Opt_Mac.Location = New System.Drawing.Point(25, 70)
        Me.Opt_Mac.Name = "Opt_Mac"
        Me.Opt_Mac.Size = New System.Drawing.Size(480, 24)
        Me.Opt_Mac.TabIndex = 1
        Me.Opt_Mac.Text = "Use the address of this computer's network card"
        Me.Opt_Mac.Checked = True
        '
        'Opt_Random
        '
        Me.Opt_Random.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Opt_Random.Location = New System.Drawing.Point(25, 100)
        Me.Opt_Random.Name = "Opt_Random"
        Me.Opt_Random.Size = New System.Drawing.Size(480, 24)
        Me.Opt_Random.TabIndex = 2
        Me.Opt_Random.Text = "Use a random identity (for computers whose network card changes)"
        '
        'Btn_OK
        '
        Me.Btn_OK.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_OK.Location = New System.Drawing.Point(410, 150)
        Me.Btn_OK.Name = "Btn_OK"
        Me.Btn_OK.Size = New System.Drawing.Size(110, 35)
        Me.Btn_OK.TabIndex = 3
        Me.Btn_OK.Text = "&OK"
        Me.Btn_OK.UseVisualStyleBackColor = True
        '
        'Cloud_Unique_Id
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(540, 200)
        Me.Controls.Add(Me.Btn_OK)
        Me.Controls.Add(Me.Opt_Random)
        Me.Controls.Add(Me.Opt_Mac)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Cloud_Unique_Id"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cloud Computer Identity"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Opt_Mac As System.Windows.Forms.RadioButton
    Friend WithEvents Opt_Random As System.Windows.Forms.RadioButton
    Friend WithEvents Btn_OK As System.Windows.Forms.Button
End Class
