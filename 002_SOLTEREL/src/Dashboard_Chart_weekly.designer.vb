<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dashboard_Chart_weekly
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Dashboard_Chart_weekly))
        Me.Finance = New System.Windows.Forms.CheckedListBox()
        Me.Attendance = New System.Windows.Forms.CheckedListBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btn_Process = New System.Windows.Forms.Button()
        Me.Average_A = New System.Windows.Forms.RadioButton()
        Me.Total_A = New System.Windows.Forms.RadioButton()
        Me.SuspendLayout()
        '
        'Finance
        '
        Me.Finance.CheckOnClick = True
        Me.Finance.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Finance.FormattingEnabled = True
        Me.Finance.Location = New System.Drawing.Point(12, 38)
        Me.Finance.Name = "Finance"
        Me.Finance.Size = New System.Drawing.Size(255, 310)
        Me.Finance.TabIndex = 1
        '
        'Attendance
        '
        Me.Attendance.CheckOnClick = True
        Me.Attendance.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Attendance.FormattingEnabled = True
        Me.Attendance.Location = New System.Drawing.Point(289, 38)
        Me.Attendance.Name = "Attendance"
        Me.Attendance.Size = New System.Drawing.Size(255, 310)
        Me.Attendance.TabIndex = 2
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(12, 19)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(114, 16)
        Me.Label36.TabIndex = 368
        Me.Label36.Text = "Finance Category"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(286, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(134, 16)
        Me.Label1.TabIndex = 369
        Me.Label1.Text = "Attendance Category"
        '
        'btn_Process
        '
        Me.btn_Process.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Process.Image = CType(resources.GetObject("btn_Process.Image"), System.Drawing.Image)
        Me.btn_Process.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Process.Location = New System.Drawing.Point(434, 354)
        Me.btn_Process.Name = "btn_Process"
        Me.btn_Process.Size = New System.Drawing.Size(110, 43)
        Me.btn_Process.TabIndex = 0
        Me.btn_Process.Text = "Con&tinue"
        Me.btn_Process.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Process.UseVisualStyleBackColor = True
        '
        'Average_A
        '
        Me.Average_A.AutoSize = True
        Me.Average_A.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Average_A.Location = New System.Drawing.Point(255, 365)
        Me.Average_A.Name = "Average_A"
        Me.Average_A.Size = New System.Drawing.Size(130, 20)
        Me.Average_A.TabIndex = 5
        Me.Average_A.Text = "Analyse Average"
        Me.Average_A.UseVisualStyleBackColor = True
        '
        'Total_A
        '
        Me.Total_A.AutoSize = True
        Me.Total_A.Checked = True
        Me.Total_A.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Total_A.Location = New System.Drawing.Point(120, 365)
        Me.Total_A.Name = "Total_A"
        Me.Total_A.Size = New System.Drawing.Size(109, 20)
        Me.Total_A.TabIndex = 4
        Me.Total_A.TabStop = True
        Me.Total_A.Text = "Analyse Total"
        Me.Total_A.UseVisualStyleBackColor = True
        '
        'Dashboard_Chart_weekly
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(563, 407)
        Me.ControlBox = False
        Me.Controls.Add(Me.Average_A)
        Me.Controls.Add(Me.Total_A)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.Attendance)
        Me.Controls.Add(Me.btn_Process)
        Me.Controls.Add(Me.Finance)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Dashboard_Chart_weekly"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Available Weekly Categories for Charting"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Finance As System.Windows.Forms.CheckedListBox
    Friend WithEvents btn_Process As System.Windows.Forms.Button
    Friend WithEvents Attendance As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Average_A As System.Windows.Forms.RadioButton
    Friend WithEvents Total_A As System.Windows.Forms.RadioButton
End Class
