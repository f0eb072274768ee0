<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Manage_Teacher_In_Class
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
        Me.Teacher = New System.Windows.Forms.ListBox()
        Me.Btn_Properties = New System.Windows.Forms.Button()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Details_Label
        '
        Me.Details_Label.Location = New System.Drawing.Point(12, 10)
        Me.Details_Label.Name = "Details_Label"
        Me.Details_Label.Size = New System.Drawing.Size(376, 36)
        Me.Details_Label.TabIndex = 0
        Me.Details_Label.Text = ""
        '
        'Teacher
        '
        Me.Teacher.Location = New System.Drawing.Point(12, 50)
        Me.Teacher.Name = "Teacher"
        Me.Teacher.Size = New System.Drawing.Size(376, 310)
        Me.Teacher.TabIndex = 1
        '
        'Btn_Properties
        '
        Me.Btn_Properties.Location = New System.Drawing.Point(12, 376)
        Me.Btn_Properties.Name = "Btn_Properties"
        Me.Btn_Properties.Size = New System.Drawing.Size(110, 28)
        Me.Btn_Properties.TabIndex = 2
        Me.Btn_Properties.Text = "Properties"
        '
        'Btn_Close
        '
        Me.Btn_Close.Location = New System.Drawing.Point(303, 376)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(85, 28)
        Me.Btn_Close.TabIndex = 3
        Me.Btn_Close.Text = "Close"
        '
        'Manage_Teacher_In_Class
        '
        Me.ClientSize = New System.Drawing.Size(400, 420)
        Me.Controls.Add(Me.Details_Label)
        Me.Controls.Add(Me.Teacher)
        Me.Controls.Add(Me.Btn_Properties)
        Me.Controls.Add(Me.Btn_Close)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Manage_Teacher_In_Class"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Teachers of the Class"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Details_Label As System.Windows.Forms.Label
    Friend WithEvents Teacher As System.Windows.Forms.ListBox
    Friend WithEvents Btn_Properties As System.Windows.Forms.Button
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
End Class
