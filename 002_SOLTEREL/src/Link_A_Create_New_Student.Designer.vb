<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Link_A_Create_New_Student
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
        Me.Opt_Online = New System.Windows.Forms.RadioButton()
        Me.People = New System.Windows.Forms.ListBox()
        Me.Opt_Visitor = New System.Windows.Forms.RadioButton()
        Me.btn_Create = New System.Windows.Forms.Button()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Opt_Online
        '
        Me.Opt_Online.Location = New System.Drawing.Point(12, 10)
        Me.Opt_Online.Name = "Opt_Online"
        Me.Opt_Online.Size = New System.Drawing.Size(376, 22)
        Me.Opt_Online.TabIndex = 0
        Me.Opt_Online.Text = "A person in the church database"
        Me.Opt_Online.Checked = True
        '
        'People
        '
        Me.People.Location = New System.Drawing.Point(30, 36)
        Me.People.Name = "People"
        Me.People.Size = New System.Drawing.Size(358, 340)
        Me.People.TabIndex = 1
        '
        'Opt_Visitor
        '
        Me.Opt_Visitor.Location = New System.Drawing.Point(12, 386)
        Me.Opt_Visitor.Name = "Opt_Visitor"
        Me.Opt_Visitor.Size = New System.Drawing.Size(376, 22)
        Me.Opt_Visitor.TabIndex = 2
        Me.Opt_Visitor.Text = "A visiting student (not in the church database)"
        '
        'btn_Create
        '
        Me.btn_Create.Location = New System.Drawing.Point(209, 458)
        Me.btn_Create.Name = "btn_Create"
        Me.btn_Create.Size = New System.Drawing.Size(85, 28)
        Me.btn_Create.TabIndex = 3
        Me.btn_Create.Text = "Create"
        '
        'Btn_Close
        '
        Me.Btn_Close.Location = New System.Drawing.Point(303, 458)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(85, 28)
        Me.Btn_Close.TabIndex = 4
        Me.Btn_Close.Text = "Close"
        '
        'Link_A_Create_New_Student
        '
        Me.ClientSize = New System.Drawing.Size(400, 500)
        Me.Controls.Add(Me.Opt_Online)
        Me.Controls.Add(Me.People)
        Me.Controls.Add(Me.Opt_Visitor)
        Me.Controls.Add(Me.btn_Create)
        Me.Controls.Add(Me.Btn_Close)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Link_A_Create_New_Student"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Create a New Student"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Opt_Online As System.Windows.Forms.RadioButton
    Friend WithEvents People As System.Windows.Forms.ListBox
    Friend WithEvents Opt_Visitor As System.Windows.Forms.RadioButton
    Friend WithEvents btn_Create As System.Windows.Forms.Button
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
End Class
