<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Property_Teacher_Add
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.People = New System.Windows.Forms.ListBox()
        Me.btn_Create = New System.Windows.Forms.Button()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(376, 36)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Choose the person from the church database who becomes a teacher"
        '
        'People
        '
        Me.People.Location = New System.Drawing.Point(12, 50)
        Me.People.Name = "People"
        Me.People.Size = New System.Drawing.Size(376, 350)
        Me.People.TabIndex = 1
        '
        'btn_Create
        '
        Me.btn_Create.Location = New System.Drawing.Point(209, 418)
        Me.btn_Create.Name = "btn_Create"
        Me.btn_Create.Size = New System.Drawing.Size(85, 28)
        Me.btn_Create.TabIndex = 2
        Me.btn_Create.Text = "Create"
        '
        'Btn_Close
        '
        Me.Btn_Close.Location = New System.Drawing.Point(303, 418)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(85, 28)
        Me.Btn_Close.TabIndex = 3
        Me.Btn_Close.Text = "Close"
        '
        'Property_Teacher_Add
        '
        Me.ClientSize = New System.Drawing.Size(400, 460)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.People)
        Me.Controls.Add(Me.btn_Create)
        Me.Controls.Add(Me.Btn_Close)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Property_Teacher_Add"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Create a Teacher"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents People As System.Windows.Forms.ListBox
    Friend WithEvents btn_Create As System.Windows.Forms.Button
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
End Class
