<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class General_Error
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(General_Error))
        Me.details = New System.Windows.Forms.TextBox
        Me.area = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.message = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Additional = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.btn_Clipboard = New System.Windows.Forms.Button
        Me.btn_Shutdown = New System.Windows.Forms.Button
        Me.btn_continue = New System.Windows.Forms.Button
        Me.btn_report = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'details
        '
        Me.details.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.details.ForeColor = System.Drawing.Color.Black
        Me.details.Location = New System.Drawing.Point(15, 161)
        Me.details.Multiline = True
        Me.details.Name = "details"
        Me.details.ReadOnly = True
        Me.details.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.details.Size = New System.Drawing.Size(601, 62)
        Me.details.TabIndex = 6
        '
        'area
        '
        Me.area.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.area.ForeColor = System.Drawing.Color.Black
        Me.area.Location = New System.Drawing.Point(15, 33)
        Me.area.Name = "area"
        Me.area.ReadOnly = True
        Me.area.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.area.Size = New System.Drawing.Size(601, 22)
        Me.area.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(12, 138)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(345, 20)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "The full error details is as follows..."
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(12, 58)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(378, 22)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "The error message was..."
        '
        'message
        '
        Me.message.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.message.ForeColor = System.Drawing.Color.Black
        Me.message.Location = New System.Drawing.Point(15, 83)
        Me.message.Multiline = True
        Me.message.Name = "message"
        Me.message.ReadOnly = True
        Me.message.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.message.Size = New System.Drawing.Size(601, 45)
        Me.message.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(12, 236)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(345, 20)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "Aditional Information (If supplied)"
        '
        'Additional
        '
        Me.Additional.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Additional.ForeColor = System.Drawing.Color.Black
        Me.Additional.Location = New System.Drawing.Point(15, 259)
        Me.Additional.Multiline = True
        Me.Additional.Name = "Additional"
        Me.Additional.ReadOnly = True
        Me.Additional.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.Additional.Size = New System.Drawing.Size(602, 89)
        Me.Additional.TabIndex = 7
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(16, 354)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(600, 49)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = resources.GetString("Label7.Text")
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(10, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(422, 22)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "The following error message was created in the area..."
        '
        'btn_Clipboard
        '
        Me.btn_Clipboard.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Clipboard.Image = CType(resources.GetObject("btn_Clipboard.Image"), System.Drawing.Image)
        Me.btn_Clipboard.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Clipboard.Location = New System.Drawing.Point(15, 414)
        Me.btn_Clipboard.Name = "btn_Clipboard"
        Me.btn_Clipboard.Size = New System.Drawing.Size(146, 43)
        Me.btn_Clipboard.TabIndex = 3
        Me.btn_Clipboard.Text = "Clipboard"
        Me.btn_Clipboard.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Clipboard.UseVisualStyleBackColor = True
        '
        'btn_Shutdown
        '
        Me.btn_Shutdown.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Shutdown.Image = CType(resources.GetObject("btn_Shutdown.Image"), System.Drawing.Image)
        Me.btn_Shutdown.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Shutdown.Location = New System.Drawing.Point(319, 414)
        Me.btn_Shutdown.Name = "btn_Shutdown"
        Me.btn_Shutdown.Size = New System.Drawing.Size(146, 43)
        Me.btn_Shutdown.TabIndex = 1
        Me.btn_Shutdown.Text = "Forced Shutdown"
        Me.btn_Shutdown.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Shutdown.UseVisualStyleBackColor = True
        '
        'btn_continue
        '
        Me.btn_continue.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_continue.Image = CType(resources.GetObject("btn_continue.Image"), System.Drawing.Image)
        Me.btn_continue.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_continue.Location = New System.Drawing.Point(471, 414)
        Me.btn_continue.Name = "btn_continue"
        Me.btn_continue.Size = New System.Drawing.Size(146, 43)
        Me.btn_continue.TabIndex = 0
        Me.btn_continue.Text = "Continue..."
        Me.btn_continue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_continue.UseVisualStyleBackColor = True
        '
        'btn_report
        '
        Me.btn_report.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_report.Image = CType(resources.GetObject("btn_report.Image"), System.Drawing.Image)
        Me.btn_report.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_report.Location = New System.Drawing.Point(167, 414)
        Me.btn_report.Name = "btn_report"
        Me.btn_report.Size = New System.Drawing.Size(146, 43)
        Me.btn_report.TabIndex = 2
        Me.btn_report.Text = "Export to File"
        Me.btn_report.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_report.UseVisualStyleBackColor = True
        '
        'General_Error
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(638, 466)
        Me.ControlBox = False
        Me.Controls.Add(Me.btn_Clipboard)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.btn_Shutdown)
        Me.Controls.Add(Me.Additional)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.message)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.btn_continue)
        Me.Controls.Add(Me.btn_report)
        Me.Controls.Add(Me.details)
        Me.Controls.Add(Me.area)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "General_Error"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pastoral Care General Error"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_continue As System.Windows.Forms.Button
    Friend WithEvents btn_report As System.Windows.Forms.Button
    Friend WithEvents details As System.Windows.Forms.TextBox
    Friend WithEvents area As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents message As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Additional As System.Windows.Forms.TextBox
    Friend WithEvents btn_Shutdown As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btn_Clipboard As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
