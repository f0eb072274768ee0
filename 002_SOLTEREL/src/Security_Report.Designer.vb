<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Security_Report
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Security_Report))
        Me.chk_Pass = New System.Windows.Forms.CheckBox()
        Me.btn_Report = New System.Windows.Forms.Button()
        Me.btn_Close = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'chk_Pass
        '
        Me.chk_Pass.AutoSize = True
        Me.chk_Pass.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Pass.Location = New System.Drawing.Point(31, 22)
        Me.chk_Pass.Name = "chk_Pass"
        Me.chk_Pass.Size = New System.Drawing.Size(206, 20)
        Me.chk_Pass.TabIndex = 0
        Me.chk_Pass.Text = "Include Password within report"
        Me.chk_Pass.UseVisualStyleBackColor = True
        '
        'btn_Report
        '
        Me.btn_Report.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Report.Image = CType(resources.GetObject("btn_Report.Image"), System.Drawing.Image)
        Me.btn_Report.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Report.Location = New System.Drawing.Point(17, 59)
        Me.btn_Report.Name = "btn_Report"
        Me.btn_Report.Size = New System.Drawing.Size(110, 43)
        Me.btn_Report.TabIndex = 32
        Me.btn_Report.Text = "&Run Report"
        Me.btn_Report.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Report.UseVisualStyleBackColor = True
        '
        'btn_Close
        '
        Me.btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Close.Image = CType(resources.GetObject("btn_Close.Image"), System.Drawing.Image)
        Me.btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Close.Location = New System.Drawing.Point(133, 59)
        Me.btn_Close.Name = "btn_Close"
        Me.btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.btn_Close.TabIndex = 33
        Me.btn_Close.Text = "&Close"
        Me.btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Close.UseVisualStyleBackColor = True
        '
        'Security_Report
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(254, 112)
        Me.ControlBox = False
        Me.Controls.Add(Me.btn_Report)
        Me.Controls.Add(Me.btn_Close)
        Me.Controls.Add(Me.chk_Pass)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "Security_Report"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Security Report"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chk_Pass As System.Windows.Forms.CheckBox
    Friend WithEvents btn_Report As System.Windows.Forms.Button
    Friend WithEvents btn_Close As System.Windows.Forms.Button
End Class
