<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Barcode_Quick_Find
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
        Me.Bar_Entry = New System.Windows.Forms.TextBox()
        Me.btn_Find = New System.Windows.Forms.Button()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(356, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Scan or type the student bar code"
        '
        'Bar_Entry
        '
        Me.Bar_Entry.Location = New System.Drawing.Point(12, 38)
        Me.Bar_Entry.Name = "Bar_Entry"
        Me.Bar_Entry.Size = New System.Drawing.Size(356, 24)
        Me.Bar_Entry.TabIndex = 1
        Me.Bar_Entry.Text = ""
        '
        'btn_Find
        '
        Me.btn_Find.Location = New System.Drawing.Point(189, 98)
        Me.btn_Find.Name = "btn_Find"
        Me.btn_Find.Size = New System.Drawing.Size(85, 28)
        Me.btn_Find.TabIndex = 2
        Me.btn_Find.Text = "Find"
        '
        'Btn_Close
        '
        Me.Btn_Close.Location = New System.Drawing.Point(283, 98)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(85, 28)
        Me.Btn_Close.TabIndex = 3
        Me.Btn_Close.Text = "Close"
        '
        'Barcode_Quick_Find
        '
        Me.ClientSize = New System.Drawing.Size(380, 140)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Bar_Entry)
        Me.Controls.Add(Me.btn_Find)
        Me.Controls.Add(Me.Btn_Close)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Barcode_Quick_Find"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Find a Student by Bar Code"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Bar_Entry As System.Windows.Forms.TextBox
    Friend WithEvents btn_Find As System.Windows.Forms.Button
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
End Class
