<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Student_Records
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Details_Label = New System.Windows.Forms.Label()
        Me.Records = New System.Windows.Forms.DataGridView()
        Me.btn_Edit = New System.Windows.Forms.Button()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Details_Label
        '
        Me.Details_Label.Location = New System.Drawing.Point(12, 10)
        Me.Details_Label.Name = "Details_Label"
        Me.Details_Label.Size = New System.Drawing.Size(536, 22)
        Me.Details_Label.TabIndex = 0
        Me.Details_Label.Text = ""
        '
        'Records
        '
        Me.Records.Location = New System.Drawing.Point(12, 38)
        Me.Records.Name = "Records"
        Me.Records.Size = New System.Drawing.Size(536, 330)
        Me.Records.TabIndex = 1
        Me.Records.AllowUserToAddRows = False
        Me.Records.ReadOnly = True
        Me.Records.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Records.ColumnCount = 5
        '
        'btn_Edit
        '
        Me.btn_Edit.Location = New System.Drawing.Point(12, 380)
        Me.btn_Edit.Name = "btn_Edit"
        Me.btn_Edit.Size = New System.Drawing.Size(110, 28)
        Me.btn_Edit.TabIndex = 2
        Me.btn_Edit.Text = "Edit Times"
        '
        'Btn_Close
        '
        Me.Btn_Close.Location = New System.Drawing.Point(463, 380)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(85, 28)
        Me.Btn_Close.TabIndex = 3
        Me.Btn_Close.Text = "Close"
        '
        'Student_Records
        '
        Me.ClientSize = New System.Drawing.Size(560, 420)
        Me.Controls.Add(Me.Details_Label)
        Me.Controls.Add(Me.Records)
        Me.Controls.Add(Me.btn_Edit)
        Me.Controls.Add(Me.Btn_Close)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Student_Records"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Sign In / Out Records"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Details_Label As System.Windows.Forms.Label
    Friend WithEvents Records As System.Windows.Forms.DataGridView
    Friend WithEvents btn_Edit As System.Windows.Forms.Button
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
End Class
