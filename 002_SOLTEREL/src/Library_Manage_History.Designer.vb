<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Library_Manage_History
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
        Me.Find_Text = New System.Windows.Forms.TextBox()
        Me.History = New System.Windows.Forms.DataGridView()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Find"
        '
        'Find_Text
        '
        Me.Find_Text.Location = New System.Drawing.Point(56, 12)
        Me.Find_Text.Name = "Find_Text"
        Me.Find_Text.Size = New System.Drawing.Size(300, 22)
        Me.Find_Text.TabIndex = 1
        '
        'History
        '
        Me.History.Location = New System.Drawing.Point(12, 44)
        Me.History.Name = "History"
        Me.History.Size = New System.Drawing.Size(736, 370)
        Me.History.TabIndex = 2
        Me.History.AllowUserToAddRows = False
        Me.History.ReadOnly = True
        Me.History.RowHeadersVisible = False
        Me.History.ColumnCount = 5
        Me.History.Columns(0).HeaderText = "Id"
        Me.History.Columns(0).Width = 60
        Me.History.Columns(1).HeaderText = "Title"
        Me.History.Columns(1).Width = 250
        Me.History.Columns(2).HeaderText = "Borrowed by"
        Me.History.Columns(2).Width = 180
        Me.History.Columns(3).HeaderText = "Borrowed"
        Me.History.Columns(4).HeaderText = "Returned"
        '
        'Btn_Close
        '
        Me.Btn_Close.Location = New System.Drawing.Point(638, 424)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 40)
        Me.Btn_Close.TabIndex = 3
        Me.Btn_Close.Text = "&Close"
        '
        'Library_Manage_History
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(760, 480)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Find_Text)
        Me.Controls.Add(Me.History)
        Me.Controls.Add(Me.Btn_Close)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Library_Manage_History"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Asset History"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Find_Text As System.Windows.Forms.TextBox
    Friend WithEvents History As System.Windows.Forms.DataGridView
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
End Class
