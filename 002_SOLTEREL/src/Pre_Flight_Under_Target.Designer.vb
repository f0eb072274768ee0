<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pre_Flight_Under_Target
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
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Pre_Flight_Under_Target))
		Me.Year_d = New System.Windows.Forms.TextBox()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.Btn_Cancel = New System.Windows.Forms.Button()
		Me.Btn_ok = New System.Windows.Forms.Button()
		Me.RadioButton1 = New System.Windows.Forms.RadioButton()
		Me.RadioButton2 = New System.Windows.Forms.RadioButton()
		Me.SuspendLayout()
		'
		'Year_d
		'
		Me.Year_d.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Year_d.Location = New System.Drawing.Point(120, 12)
		Me.Year_d.MaxLength = 4
		Me.Year_d.Name = "Year_d"
		Me.Year_d.Size = New System.Drawing.Size(44, 22)
		Me.Year_d.TabIndex = 0
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.Location = New System.Drawing.Point(34, 15)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(80, 16)
		Me.Label1.TabIndex = 236
		Me.Label1.Text = "Target Year"
		'
		'Btn_Cancel
		'
		Me.Btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Btn_Cancel.Image = CType(resources.GetObject("Btn_Cancel.Image"), System.Drawing.Image)
		Me.Btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.Btn_Cancel.Location = New System.Drawing.Point(143, 134)
		Me.Btn_Cancel.Name = "Btn_Cancel"
		Me.Btn_Cancel.Size = New System.Drawing.Size(110, 42)
		Me.Btn_Cancel.TabIndex = 4
		Me.Btn_Cancel.Text = "C&ancel"
		Me.Btn_Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.Btn_Cancel.UseVisualStyleBackColor = True
		'
		'Btn_ok
		'
		Me.Btn_ok.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Btn_ok.Image = CType(resources.GetObject("Btn_ok.Image"), System.Drawing.Image)
		Me.Btn_ok.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.Btn_ok.Location = New System.Drawing.Point(259, 134)
		Me.Btn_ok.Name = "Btn_ok"
		Me.Btn_ok.Size = New System.Drawing.Size(110, 42)
		Me.Btn_ok.TabIndex = 3
		Me.Btn_ok.Text = "Con&tinue"
		Me.Btn_ok.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.Btn_ok.UseVisualStyleBackColor = True
		'
		'RadioButton1
		'
		Me.RadioButton1.AutoSize = True
		Me.RadioButton1.Checked = True
		Me.RadioButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.RadioButton1.Location = New System.Drawing.Point(37, 50)
		Me.RadioButton1.Name = "RadioButton1"
		Me.RadioButton1.Size = New System.Drawing.Size(303, 20)
		Me.RadioButton1.TabIndex = 1
		Me.RadioButton1.TabStop = True
		Me.RadioButton1.Text = "(Requests + Completed Visitations )  Vs Target"
		Me.RadioButton1.UseVisualStyleBackColor = True
		'
		'RadioButton2
		'
		Me.RadioButton2.AutoSize = True
		Me.RadioButton2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.RadioButton2.Location = New System.Drawing.Point(37, 89)
		Me.RadioButton2.Name = "RadioButton2"
		Me.RadioButton2.Size = New System.Drawing.Size(221, 20)
		Me.RadioButton2.TabIndex = 2
		Me.RadioButton2.Text = "Completed Visitations  Vs Target"
		Me.RadioButton2.UseVisualStyleBackColor = True
		'
		'Pre_Flight_Under_Target
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(381, 186)
		Me.ControlBox = False
		Me.Controls.Add(Me.RadioButton2)
		Me.Controls.Add(Me.RadioButton1)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.Year_d)
		Me.Controls.Add(Me.Btn_Cancel)
		Me.Controls.Add(Me.Btn_ok)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "Pre_Flight_Under_Target"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Report Option"
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
    Friend WithEvents Btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents Btn_ok As System.Windows.Forms.Button
    Friend WithEvents Year_d As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
	Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
End Class
