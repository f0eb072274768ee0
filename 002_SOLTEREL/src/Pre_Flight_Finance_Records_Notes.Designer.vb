<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pre_Flight_Finance_Records_Notes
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Project = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Date_From = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Date_To = New System.Windows.Forms.DateTimePicker()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.btn_Process = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Project"
        '
        'Project
        '
        Me.Project.Location = New System.Drawing.Point(100, 12)
        Me.Project.Name = "Project"
        Me.Project.Size = New System.Drawing.Size(308, 22)
        Me.Project.TabIndex = 1
        Me.Project.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 20)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Dates from"
        '
        'Date_From
        '
        Me.Date_From.Location = New System.Drawing.Point(100, 45)
        Me.Date_From.Name = "Date_From"
        Me.Date_From.Size = New System.Drawing.Size(140, 22)
        Me.Date_From.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(248, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(20, 20)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "to"
        '
        'Date_To
        '
        Me.Date_To.Location = New System.Drawing.Point(268, 45)
        Me.Date_To.Name = "Date_To"
        Me.Date_To.Size = New System.Drawing.Size(140, 22)
        Me.Date_To.TabIndex = 5
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Location = New System.Drawing.Point(178, 126)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(110, 40)
        Me.btn_Cancel.TabIndex = 6
        Me.btn_Cancel.Text = "C&ancel"
        '
        'btn_Process
        '
        Me.btn_Process.Location = New System.Drawing.Point(298, 126)
        Me.btn_Process.Name = "btn_Process"
        Me.btn_Process.Size = New System.Drawing.Size(110, 40)
        Me.btn_Process.TabIndex = 7
        Me.btn_Process.Text = "&Process"
        '
        'Pre_Flight_Finance_Records_Notes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(420, 180)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Project)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Date_From)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Date_To)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.btn_Process)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Pre_Flight_Finance_Records_Notes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Notes attached to records"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Project As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Date_From As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Date_To As System.Windows.Forms.DateTimePicker
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents btn_Process As System.Windows.Forms.Button
End Class
