<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pre_Flight_Group_Dates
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Pre_Flight_Group_Dates))
        Me.Date_filtering = New System.Windows.Forms.CheckBox()
        Me.Date_From = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Date_To = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Op2 = New System.Windows.Forms.RadioButton()
        Me.Op3 = New System.Windows.Forms.RadioButton()
        Me.Op5 = New System.Windows.Forms.RadioButton()
        Me.Op4 = New System.Windows.Forms.RadioButton()
        Me.Btn_Cancel = New System.Windows.Forms.Button()
        Me.Btn_ok = New System.Windows.Forms.Button()
        Me.op1 = New System.Windows.Forms.RadioButton()
        Me.Filter_In_Date = New System.Windows.Forms.RadioButton()
        Me.Filter_Out_Date = New System.Windows.Forms.RadioButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Date_filtering
        '
        Me.Date_filtering.AutoSize = True
        Me.Date_filtering.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_filtering.Location = New System.Drawing.Point(59, 170)
        Me.Date_filtering.Name = "Date_filtering"
        Me.Date_filtering.Size = New System.Drawing.Size(157, 20)
        Me.Date_filtering.TabIndex = 5
        Me.Date_filtering.Text = "Activate Date Filtering"
        Me.Date_filtering.UseVisualStyleBackColor = True
        '
        'Date_From
        '
        Me.Date_From.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_From.Location = New System.Drawing.Point(16, 40)
        Me.Date_From.Name = "Date_From"
        Me.Date_From.Size = New System.Drawing.Size(242, 22)
        Me.Date_From.TabIndex = 8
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
        'Date_To
        '
        Me.Date_To.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_To.Location = New System.Drawing.Point(16, 84)
        Me.Date_To.Name = "Date_To"
        Me.Date_To.Size = New System.Drawing.Size(242, 22)
        Me.Date_To.TabIndex = 9
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(114, 65)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(25, 16)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "To"
        '
        'Op2
        '
        Me.Op2.AutoSize = True
        Me.Op2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Op2.Location = New System.Drawing.Point(115, 59)
        Me.Op2.Name = "Op2"
        Me.Op2.Size = New System.Drawing.Size(135, 20)
        Me.Op2.TabIndex = 1
        Me.Op2.Text = "Ascending Date In"
        Me.Op2.UseVisualStyleBackColor = True
        '
        'Op3
        '
        Me.Op3.AutoSize = True
        Me.Op3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Op3.Location = New System.Drawing.Point(115, 85)
        Me.Op3.Name = "Op3"
        Me.Op3.Size = New System.Drawing.Size(144, 20)
        Me.Op3.TabIndex = 2
        Me.Op3.Text = "Descending Date In"
        Me.Op3.UseVisualStyleBackColor = True
        '
        'Op5
        '
        Me.Op5.AutoSize = True
        Me.Op5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Op5.Location = New System.Drawing.Point(115, 137)
        Me.Op5.Name = "Op5"
        Me.Op5.Size = New System.Drawing.Size(154, 20)
        Me.Op5.TabIndex = 4
        Me.Op5.Text = "Descending Date Out"
        Me.Op5.UseVisualStyleBackColor = True
        '
        'Op4
        '
        Me.Op4.AutoSize = True
        Me.Op4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Op4.Location = New System.Drawing.Point(115, 111)
        Me.Op4.Name = "Op4"
        Me.Op4.Size = New System.Drawing.Size(145, 20)
        Me.Op4.TabIndex = 3
        Me.Op4.Text = "Ascending Date Out"
        Me.Op4.UseVisualStyleBackColor = True
        '
        'Btn_Cancel
        '
        Me.Btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Cancel.Image = CType(resources.GetObject("Btn_Cancel.Image"), System.Drawing.Image)
        Me.Btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Cancel.Location = New System.Drawing.Point(144, 322)
        Me.Btn_Cancel.Name = "Btn_Cancel"
        Me.Btn_Cancel.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Cancel.TabIndex = 11
        Me.Btn_Cancel.Text = "C&ancel"
        Me.Btn_Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Cancel.UseVisualStyleBackColor = True
        '
        'Btn_ok
        '
        Me.Btn_ok.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_ok.Image = CType(resources.GetObject("Btn_ok.Image"), System.Drawing.Image)
        Me.Btn_ok.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_ok.Location = New System.Drawing.Point(260, 322)
        Me.Btn_ok.Name = "Btn_ok"
        Me.Btn_ok.Size = New System.Drawing.Size(110, 43)
        Me.Btn_ok.TabIndex = 10
        Me.Btn_ok.Text = "Con&tinue"
        Me.Btn_ok.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_ok.UseVisualStyleBackColor = True
        '
        'op1
        '
        Me.op1.AutoSize = True
        Me.op1.Checked = True
        Me.op1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.op1.Location = New System.Drawing.Point(115, 33)
        Me.op1.Name = "op1"
        Me.op1.Size = New System.Drawing.Size(71, 20)
        Me.op1.TabIndex = 0
        Me.op1.TabStop = True
        Me.op1.Text = "No Sort"
        Me.op1.UseVisualStyleBackColor = True
        '
        'Filter_In_Date
        '
        Me.Filter_In_Date.AutoSize = True
        Me.Filter_In_Date.Checked = True
        Me.Filter_In_Date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Filter_In_Date.Location = New System.Drawing.Point(51, 3)
        Me.Filter_In_Date.Name = "Filter_In_Date"
        Me.Filter_In_Date.Size = New System.Drawing.Size(100, 20)
        Me.Filter_In_Date.TabIndex = 6
        Me.Filter_In_Date.TabStop = True
        Me.Filter_In_Date.Text = "Filter Date In"
        Me.Filter_In_Date.UseVisualStyleBackColor = True
        '
        'Filter_Out_Date
        '
        Me.Filter_Out_Date.AutoSize = True
        Me.Filter_Out_Date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Filter_Out_Date.Location = New System.Drawing.Point(177, 3)
        Me.Filter_Out_Date.Name = "Filter_Out_Date"
        Me.Filter_Out_Date.Size = New System.Drawing.Size(110, 20)
        Me.Filter_Out_Date.TabIndex = 7
        Me.Filter_Out_Date.TabStop = True
        Me.Filter_Out_Date.Text = "Filter Date Out"
        Me.Filter_Out_Date.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Filter_Out_Date)
        Me.Panel1.Controls.Add(Me.Filter_In_Date)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Date_To)
        Me.Panel1.Controls.Add(Me.Date_From)
        Me.Panel1.Enabled = False
        Me.Panel1.Location = New System.Drawing.Point(64, 196)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(305, 114)
        Me.Panel1.TabIndex = 25
        '
        'Pre_Flight_Group_Dates
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(382, 375)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.op1)
        Me.Controls.Add(Me.Op5)
        Me.Controls.Add(Me.Op4)
        Me.Controls.Add(Me.Op3)
        Me.Controls.Add(Me.Op2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Date_filtering)
        Me.Controls.Add(Me.Btn_Cancel)
        Me.Controls.Add(Me.Btn_ok)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Pre_Flight_Group_Dates"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Dates Options"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents Btn_ok As System.Windows.Forms.Button
    Friend WithEvents Date_filtering As System.Windows.Forms.CheckBox
    Friend WithEvents Date_From As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Date_To As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Op2 As System.Windows.Forms.RadioButton
    Friend WithEvents Op3 As System.Windows.Forms.RadioButton
    Friend WithEvents Op5 As System.Windows.Forms.RadioButton
    Friend WithEvents Op4 As System.Windows.Forms.RadioButton
    Friend WithEvents op1 As System.Windows.Forms.RadioButton
    Friend WithEvents Filter_In_Date As System.Windows.Forms.RadioButton
    Friend WithEvents Filter_Out_Date As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
End Class
