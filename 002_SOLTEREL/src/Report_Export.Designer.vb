<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Report_Export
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Report_Export))
        Me.r_html = New System.Windows.Forms.RadioButton()
        Me.R_pdf = New System.Windows.Forms.RadioButton()
        Me.R_rtf = New System.Windows.Forms.RadioButton()
        Me.R_excel1 = New System.Windows.Forms.RadioButton()
        Me.r_excel3 = New System.Windows.Forms.RadioButton()
        Me.R_Text = New System.Windows.Forms.RadioButton()
        Me.R_Tiff = New System.Windows.Forms.RadioButton()
        Me.r_excel2 = New System.Windows.Forms.RadioButton()
        Me.Btn_Export = New System.Windows.Forms.Button()
        Me.Btn_close = New System.Windows.Forms.Button()
        Me.r_html_D = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'r_html
        '
        Me.r_html.AutoSize = True
        Me.r_html.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r_html.Location = New System.Drawing.Point(120, 140)
        Me.r_html.Name = "r_html"
        Me.r_html.Size = New System.Drawing.Size(104, 20)
        Me.r_html.TabIndex = 1
        Me.r_html.Text = "HTML Export"
        Me.r_html.UseVisualStyleBackColor = True
        '
        'R_pdf
        '
        Me.R_pdf.AutoSize = True
        Me.R_pdf.Checked = True
        Me.R_pdf.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.R_pdf.Location = New System.Drawing.Point(120, 104)
        Me.R_pdf.Name = "R_pdf"
        Me.R_pdf.Size = New System.Drawing.Size(94, 20)
        Me.R_pdf.TabIndex = 0
        Me.R_pdf.TabStop = True
        Me.R_pdf.Text = "PDF Export"
        Me.R_pdf.UseVisualStyleBackColor = True
        '
        'R_rtf
        '
        Me.R_rtf.AutoSize = True
        Me.R_rtf.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.R_rtf.Location = New System.Drawing.Point(120, 281)
        Me.R_rtf.Name = "R_rtf"
        Me.R_rtf.Size = New System.Drawing.Size(94, 20)
        Me.R_rtf.TabIndex = 5
        Me.R_rtf.Text = "RTF Export"
        Me.R_rtf.UseVisualStyleBackColor = True
        '
        'R_excel1
        '
        Me.R_excel1.AutoSize = True
        Me.R_excel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.R_excel1.Location = New System.Drawing.Point(120, 175)
        Me.R_excel1.Name = "R_excel1"
        Me.R_excel1.Size = New System.Drawing.Size(125, 20)
        Me.R_excel1.TabIndex = 2
        Me.R_excel1.Text = "Excel Export (95)"
        Me.R_excel1.UseVisualStyleBackColor = True
        '
        'r_excel3
        '
        Me.r_excel3.AutoSize = True
        Me.r_excel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r_excel3.Location = New System.Drawing.Point(120, 246)
        Me.r_excel3.Name = "r_excel3"
        Me.r_excel3.Size = New System.Drawing.Size(207, 20)
        Me.r_excel3.TabIndex = 4
        Me.r_excel3.Text = "Excel Export (2007 and above)"
        Me.r_excel3.UseVisualStyleBackColor = True
        '
        'R_Text
        '
        Me.R_Text.AutoSize = True
        Me.R_Text.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.R_Text.Location = New System.Drawing.Point(120, 317)
        Me.R_Text.Name = "R_Text"
        Me.R_Text.Size = New System.Drawing.Size(96, 20)
        Me.R_Text.TabIndex = 6
        Me.R_Text.Text = "Text Export "
        Me.R_Text.UseVisualStyleBackColor = True
        '
        'R_Tiff
        '
        Me.R_Tiff.AutoSize = True
        Me.R_Tiff.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.R_Tiff.Location = New System.Drawing.Point(120, 352)
        Me.R_Tiff.Name = "R_Tiff"
        Me.R_Tiff.Size = New System.Drawing.Size(98, 20)
        Me.R_Tiff.TabIndex = 7
        Me.R_Tiff.Text = "TIFF Export "
        Me.R_Tiff.UseVisualStyleBackColor = True
        '
        'r_excel2
        '
        Me.r_excel2.AutoSize = True
        Me.r_excel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r_excel2.Location = New System.Drawing.Point(120, 210)
        Me.r_excel2.Name = "r_excel2"
        Me.r_excel2.Size = New System.Drawing.Size(125, 20)
        Me.r_excel2.TabIndex = 3
        Me.r_excel2.Text = "Excel Export (97)"
        Me.r_excel2.UseVisualStyleBackColor = True
        '
        'Btn_Export
        '
        Me.Btn_Export.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Export.Image = CType(resources.GetObject("Btn_Export.Image"), System.Drawing.Image)
        Me.Btn_Export.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Export.Location = New System.Drawing.Point(176, 402)
        Me.Btn_Export.Name = "Btn_Export"
        Me.Btn_Export.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Export.TabIndex = 8
        Me.Btn_Export.Text = "Export"
        Me.Btn_Export.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Export.UseVisualStyleBackColor = True
        '
        'Btn_close
        '
        Me.Btn_close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_close.Image = CType(resources.GetObject("Btn_close.Image"), System.Drawing.Image)
        Me.Btn_close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_close.Location = New System.Drawing.Point(292, 402)
        Me.Btn_close.Name = "Btn_close"
        Me.Btn_close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_close.TabIndex = 9
        Me.Btn_close.Text = "&Close"
        Me.Btn_close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_close.UseVisualStyleBackColor = True
        '
        'r_html_D
        '
        Me.r_html_D.AutoSize = True
        Me.r_html_D.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r_html_D.Location = New System.Drawing.Point(-8, 434)
        Me.r_html_D.Name = "r_html_D"
        Me.r_html_D.Size = New System.Drawing.Size(178, 20)
        Me.r_html_D.TabIndex = 34
        Me.r_html_D.Text = "HTMLD Export (Dynamic)"
        Me.r_html_D.UseVisualStyleBackColor = True
        Me.r_html_D.Visible = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(401, 88)
        Me.Label1.TabIndex = 35
        Me.Label1.Text = resources.GetString("Label1.Text")
        '
        'Report_Export
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(414, 452)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.r_html_D)
        Me.Controls.Add(Me.Btn_Export)
        Me.Controls.Add(Me.Btn_close)
        Me.Controls.Add(Me.r_excel2)
        Me.Controls.Add(Me.R_Tiff)
        Me.Controls.Add(Me.R_Text)
        Me.Controls.Add(Me.r_excel3)
        Me.Controls.Add(Me.R_excel1)
        Me.Controls.Add(Me.R_rtf)
        Me.Controls.Add(Me.R_pdf)
        Me.Controls.Add(Me.r_html)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Report_Export"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Report Export"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents r_html As System.Windows.Forms.RadioButton
    Friend WithEvents R_pdf As System.Windows.Forms.RadioButton
    Friend WithEvents R_rtf As System.Windows.Forms.RadioButton
    Friend WithEvents R_excel1 As System.Windows.Forms.RadioButton
    Friend WithEvents r_excel3 As System.Windows.Forms.RadioButton
    Friend WithEvents R_Text As System.Windows.Forms.RadioButton
    Friend WithEvents R_Tiff As System.Windows.Forms.RadioButton
    Friend WithEvents r_excel2 As System.Windows.Forms.RadioButton
    Friend WithEvents Btn_Export As System.Windows.Forms.Button
    Friend WithEvents Btn_close As System.Windows.Forms.Button
    Friend WithEvents r_html_D As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
