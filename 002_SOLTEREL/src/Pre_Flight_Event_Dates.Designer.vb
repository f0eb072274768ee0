<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pre_Flight_Event_Dates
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Pre_Flight_Event_Dates))
        Me.Btn_Cancel = New System.Windows.Forms.Button()
        Me.Btn_ok = New System.Windows.Forms.Button()
        Me.Date_filtering = New System.Windows.Forms.CheckBox()
        Me.Date_From = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.op1 = New System.Windows.Forms.RadioButton()
        Me.Op2 = New System.Windows.Forms.RadioButton()
        Me.Op3 = New System.Windows.Forms.RadioButton()
        Me.Date_To = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Btn_Cancel
        '
        Me.Btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Cancel.Image = CType(resources.GetObject("Btn_Cancel.Image"), System.Drawing.Image)
        Me.Btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Cancel.Location = New System.Drawing.Point(205, 190)
        Me.Btn_Cancel.Name = "Btn_Cancel"
        Me.Btn_Cancel.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Cancel.TabIndex = 7
        Me.Btn_Cancel.Text = "C&ancel"
        Me.Btn_Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Cancel.UseVisualStyleBackColor = True
        '
        'Btn_ok
        '
        Me.Btn_ok.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_ok.Image = CType(resources.GetObject("Btn_ok.Image"), System.Drawing.Image)
        Me.Btn_ok.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_ok.Location = New System.Drawing.Point(321, 190)
        Me.Btn_ok.Name = "Btn_ok"
        Me.Btn_ok.Size = New System.Drawing.Size(110, 43)
        Me.Btn_ok.TabIndex = 6
        Me.Btn_ok.Text = "Con&tinue"
        Me.Btn_ok.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_ok.UseVisualStyleBackColor = True
        '
        'Date_filtering
        '
        Me.Date_filtering.AutoSize = True
        Me.Date_filtering.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_filtering.Location = New System.Drawing.Point(70, 78)
        Me.Date_filtering.Name = "Date_filtering"
        Me.Date_filtering.Size = New System.Drawing.Size(157, 20)
        Me.Date_filtering.TabIndex = 3
        Me.Date_filtering.Text = "Activate Date Filtering"
        Me.Date_filtering.UseVisualStyleBackColor = True
        '
        'Date_From
        '
        Me.Date_From.Enabled = False
        Me.Date_From.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_From.Location = New System.Drawing.Point(91, 104)
        Me.Date_From.Name = "Date_From"
        Me.Date_From.Size = New System.Drawing.Size(242, 22)
        Me.Date_From.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(24, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(107, 16)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Order dates By..."
        '
        'op1
        '
        Me.op1.AutoSize = True
        Me.op1.Checked = True
        Me.op1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.op1.Location = New System.Drawing.Point(70, 40)
        Me.op1.Name = "op1"
        Me.op1.Size = New System.Drawing.Size(91, 20)
        Me.op1.TabIndex = 0
        Me.op1.TabStop = True
        Me.op1.Text = "As entered"
        Me.op1.UseVisualStyleBackColor = True
        '
        'Op2
        '
        Me.Op2.AutoSize = True
        Me.Op2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Op2.Location = New System.Drawing.Point(175, 40)
        Me.Op2.Name = "Op2"
        Me.Op2.Size = New System.Drawing.Size(90, 20)
        Me.Op2.TabIndex = 1
        Me.Op2.Text = "Ascending"
        Me.Op2.UseVisualStyleBackColor = True
        '
        'Op3
        '
        Me.Op3.AutoSize = True
        Me.Op3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Op3.Location = New System.Drawing.Point(282, 40)
        Me.Op3.Name = "Op3"
        Me.Op3.Size = New System.Drawing.Size(99, 20)
        Me.Op3.TabIndex = 2
        Me.Op3.Text = "Descending"
        Me.Op3.UseVisualStyleBackColor = True
        '
        'Date_To
        '
        Me.Date_To.Enabled = False
        Me.Date_To.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_To.Location = New System.Drawing.Point(91, 148)
        Me.Date_To.Name = "Date_To"
        Me.Date_To.Size = New System.Drawing.Size(242, 22)
        Me.Date_To.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Enabled = False
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(191, 129)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(25, 16)
        Me.Label6.TabIndex = 34
        Me.Label6.Text = "To"
        '
        'Pre_Flight_Event_Dates
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(443, 249)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Date_To)
        Me.Controls.Add(Me.Op3)
        Me.Controls.Add(Me.Op2)
        Me.Controls.Add(Me.op1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Date_From)
        Me.Controls.Add(Me.Date_filtering)
        Me.Controls.Add(Me.Btn_Cancel)
        Me.Controls.Add(Me.Btn_ok)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Pre_Flight_Event_Dates"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Dates Options"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents Btn_ok As System.Windows.Forms.Button
    Friend WithEvents Date_filtering As System.Windows.Forms.CheckBox
    Friend WithEvents Date_From As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents op1 As System.Windows.Forms.RadioButton
    Friend WithEvents Op2 As System.Windows.Forms.RadioButton
    Friend WithEvents Op3 As System.Windows.Forms.RadioButton
    Friend WithEvents Date_To As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
