<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pre_Flight_Dates_Min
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Pre_Flight_Dates_Min))
        Me.Btn_Cancel = New System.Windows.Forms.Button()
        Me.Btn_ok = New System.Windows.Forms.Button()
        Me.Date_filtering = New System.Windows.Forms.CheckBox()
        Me.Date_From = New System.Windows.Forms.DateTimePicker()
        Me.Date_To = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Btn_Cancel
        '
        Me.Btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Cancel.Image = CType(resources.GetObject("Btn_Cancel.Image"), System.Drawing.Image)
        Me.Btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Cancel.Location = New System.Drawing.Point(195, 130)
        Me.Btn_Cancel.Name = "Btn_Cancel"
        Me.Btn_Cancel.Size = New System.Drawing.Size(110, 43)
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
        Me.Btn_ok.Location = New System.Drawing.Point(311, 130)
        Me.Btn_ok.Name = "Btn_ok"
        Me.Btn_ok.Size = New System.Drawing.Size(110, 43)
        Me.Btn_ok.TabIndex = 3
        Me.Btn_ok.Text = "Con&tinue"
        Me.Btn_ok.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_ok.UseVisualStyleBackColor = True
        '
        'Date_filtering
        '
        Me.Date_filtering.AutoSize = True
        Me.Date_filtering.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_filtering.Location = New System.Drawing.Point(60, 18)
        Me.Date_filtering.Name = "Date_filtering"
        Me.Date_filtering.Size = New System.Drawing.Size(157, 20)
        Me.Date_filtering.TabIndex = 0
        Me.Date_filtering.Text = "Activate Date Filtering"
        Me.Date_filtering.UseVisualStyleBackColor = True
        '
        'Date_From
        '
        Me.Date_From.Enabled = False
        Me.Date_From.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_From.Location = New System.Drawing.Point(81, 44)
        Me.Date_From.Name = "Date_From"
        Me.Date_From.Size = New System.Drawing.Size(242, 22)
        Me.Date_From.TabIndex = 1
        '
        'Date_To
        '
        Me.Date_To.Enabled = False
        Me.Date_To.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_To.Location = New System.Drawing.Point(81, 88)
        Me.Date_To.Name = "Date_To"
        Me.Date_To.Size = New System.Drawing.Size(242, 22)
        Me.Date_To.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Enabled = False
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(179, 69)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(25, 16)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "To"
        '
        'Pre_Flight_Dates_Min
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(443, 185)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Date_To)
        Me.Controls.Add(Me.Date_From)
        Me.Controls.Add(Me.Date_filtering)
        Me.Controls.Add(Me.Btn_Cancel)
        Me.Controls.Add(Me.Btn_ok)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Pre_Flight_Dates_Min"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Dates Options"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents Btn_ok As System.Windows.Forms.Button
    Friend WithEvents Date_filtering As System.Windows.Forms.CheckBox
    Friend WithEvents Date_From As System.Windows.Forms.DateTimePicker
    Friend WithEvents Date_To As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As Label
End Class
