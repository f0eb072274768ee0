<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pre_Flight_Birthday_Report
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Pre_Flight_Birthday_Report))
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Todays_Date = New System.Windows.Forms.DateTimePicker()
        Me.Btn_Cancel = New System.Windows.Forms.Button()
        Me.Btn_ok = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(20, 13)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(277, 16)
        Me.Label4.TabIndex = 23
        Me.Label4.Text = "Age Calculated based on today's date being:"
        '
        'Todays_Date
        '
        Me.Todays_Date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Todays_Date.Location = New System.Drawing.Point(23, 37)
        Me.Todays_Date.Name = "Todays_Date"
        Me.Todays_Date.Size = New System.Drawing.Size(273, 22)
        Me.Todays_Date.TabIndex = 1
        '
        'Btn_Cancel
        '
        Me.Btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Cancel.Image = CType(resources.GetObject("Btn_Cancel.Image"), System.Drawing.Image)
        Me.Btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Cancel.Location = New System.Drawing.Point(71, 72)
        Me.Btn_Cancel.Name = "Btn_Cancel"
        Me.Btn_Cancel.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Cancel.TabIndex = 2
        Me.Btn_Cancel.Text = "C&ancel"
        Me.Btn_Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Cancel.UseVisualStyleBackColor = True
        '
        'Btn_ok
        '
        Me.Btn_ok.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_ok.Image = CType(resources.GetObject("Btn_ok.Image"), System.Drawing.Image)
        Me.Btn_ok.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_ok.Location = New System.Drawing.Point(187, 72)
        Me.Btn_ok.Name = "Btn_ok"
        Me.Btn_ok.Size = New System.Drawing.Size(110, 43)
        Me.Btn_ok.TabIndex = 0
        Me.Btn_ok.Text = "Con&tinue"
        Me.Btn_ok.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_ok.UseVisualStyleBackColor = True
        '
        'Pre_Flight_Birthday_Report
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(317, 128)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Todays_Date)
        Me.Controls.Add(Me.Btn_Cancel)
        Me.Controls.Add(Me.Btn_ok)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Pre_Flight_Birthday_Report"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Birth Date Analysis"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label4 As Label
    Friend WithEvents Todays_Date As DateTimePicker
    Friend WithEvents Btn_Cancel As Button
    Friend WithEvents Btn_ok As Button
End Class
