<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Sign_In_Out_Student_Preview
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
        Me.Family_Portrait = New System.Windows.Forms.PictureBox()
        Me.Btn_Edit = New System.Windows.Forms.Button()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Family_Portrait
        '
        Me.Family_Portrait.Location = New System.Drawing.Point(12, 12)
        Me.Family_Portrait.Name = "Family_Portrait"
        Me.Family_Portrait.Size = New System.Drawing.Size(336, 300)
        Me.Family_Portrait.TabIndex = 0
        Me.Family_Portrait.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Family_Portrait.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Btn_Edit
        '
        Me.Btn_Edit.Location = New System.Drawing.Point(12, 330)
        Me.Btn_Edit.Name = "Btn_Edit"
        Me.Btn_Edit.Size = New System.Drawing.Size(150, 28)
        Me.Btn_Edit.TabIndex = 1
        Me.Btn_Edit.Text = "Change Portrait"
        '
        'Btn_Close
        '
        Me.Btn_Close.Location = New System.Drawing.Point(263, 330)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(85, 28)
        Me.Btn_Close.TabIndex = 2
        Me.Btn_Close.Text = "Close"
        '
        'Sign_In_Out_Student_Preview
        '
        Me.ClientSize = New System.Drawing.Size(360, 380)
        Me.Controls.Add(Me.Family_Portrait)
        Me.Controls.Add(Me.Btn_Edit)
        Me.Controls.Add(Me.Btn_Close)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Sign_In_Out_Student_Preview"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Portrait"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Family_Portrait As System.Windows.Forms.PictureBox
    Friend WithEvents Btn_Edit As System.Windows.Forms.Button
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
End Class
