<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pre_Flight_Families_with_Request
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Date_filtering = New System.Windows.Forms.CheckBox()
        Me.Date_From = New System.Windows.Forms.DateTimePicker()
        Me.Date_To = New System.Windows.Forms.DateTimePicker()
        Me.Page_Break = New System.Windows.Forms.CheckBox()
        Me.Btn_Cancel = New System.Windows.Forms.Button()
        Me.Btn_ok = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Date_filtering
        '
        Me.Date_filtering.Location = New System.Drawing.Point(12, 14)
        Me.Date_filtering.Name = "Date_filtering"
        Me.Date_filtering.Size = New System.Drawing.Size(150, 22)
        Me.Date_filtering.TabIndex = 0
        Me.Date_filtering.Text = "Requested between"
        '
        'Date_From
        '
        Me.Date_From.Location = New System.Drawing.Point(12, 40)
        Me.Date_From.Name = "Date_From"
        Me.Date_From.Size = New System.Drawing.Size(180, 22)
        Me.Date_From.TabIndex = 1
        Me.Date_From.Enabled = False
        '
        'Date_To
        '
        Me.Date_To.Location = New System.Drawing.Point(204, 40)
        Me.Date_To.Name = "Date_To"
        Me.Date_To.Size = New System.Drawing.Size(180, 22)
        Me.Date_To.TabIndex = 2
        Me.Date_To.Enabled = False
        '
        'Page_Break
        '
        Me.Page_Break.Location = New System.Drawing.Point(12, 72)
        Me.Page_Break.Name = "Page_Break"
        Me.Page_Break.Size = New System.Drawing.Size(300, 22)
        Me.Page_Break.TabIndex = 3
        Me.Page_Break.Text = "A new page for each family"
        '
        'Btn_Cancel
        '
        Me.Btn_Cancel.Location = New System.Drawing.Point(154, 116)
        Me.Btn_Cancel.Name = "Btn_Cancel"
        Me.Btn_Cancel.Size = New System.Drawing.Size(110, 40)
        Me.Btn_Cancel.TabIndex = 4
        Me.Btn_Cancel.Text = "C&ancel"
        '
        'Btn_ok
        '
        Me.Btn_ok.Location = New System.Drawing.Point(274, 116)
        Me.Btn_ok.Name = "Btn_ok"
        Me.Btn_ok.Size = New System.Drawing.Size(110, 40)
        Me.Btn_ok.TabIndex = 5
        Me.Btn_ok.Text = "&OK"
        '
        'Pre_Flight_Families_with_Request
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(400, 170)
        Me.Controls.Add(Me.Date_filtering)
        Me.Controls.Add(Me.Date_From)
        Me.Controls.Add(Me.Date_To)
        Me.Controls.Add(Me.Page_Break)
        Me.Controls.Add(Me.Btn_Cancel)
        Me.Controls.Add(Me.Btn_ok)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Pre_Flight_Families_with_Request"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Report Options"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents Date_filtering As System.Windows.Forms.CheckBox
    Friend WithEvents Date_From As System.Windows.Forms.DateTimePicker
    Friend WithEvents Date_To As System.Windows.Forms.DateTimePicker
    Friend WithEvents Page_Break As System.Windows.Forms.CheckBox
    Friend WithEvents Btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents Btn_ok As System.Windows.Forms.Button
End Class
