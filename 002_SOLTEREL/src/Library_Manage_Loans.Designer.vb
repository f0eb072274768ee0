<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Library_Manage_Loans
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
        Me.Loans = New System.Windows.Forms.DataGridView()
        Me.Only_Overdue = New System.Windows.Forms.CheckBox()
        Me.btn_Return = New System.Windows.Forms.Button()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Loans
        '
        Me.Loans.Location = New System.Drawing.Point(12, 12)
        Me.Loans.Name = "Loans"
        Me.Loans.Size = New System.Drawing.Size(736, 400)
        Me.Loans.TabIndex = 0
        Me.Loans.AllowUserToAddRows = False
        Me.Loans.ReadOnly = True
        Me.Loans.RowHeadersVisible = False
        Me.Loans.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Loans.ColumnCount = 5
        Me.Loans.Columns(0).HeaderText = "Id"
        Me.Loans.Columns(0).Width = 60
        Me.Loans.Columns(1).HeaderText = "Title"
        Me.Loans.Columns(1).Width = 250
        Me.Loans.Columns(2).HeaderText = "Borrowed by"
        Me.Loans.Columns(2).Width = 180
        Me.Loans.Columns(3).HeaderText = "Borrowed"
        Me.Loans.Columns(4).HeaderText = "Due"
        '
        'Only_Overdue
        '
        Me.Only_Overdue.Location = New System.Drawing.Point(12, 424)
        Me.Only_Overdue.Name = "Only_Overdue"
        Me.Only_Overdue.Size = New System.Drawing.Size(200, 24)
        Me.Only_Overdue.TabIndex = 1
        Me.Only_Overdue.Text = "Only overdue assets"
        '
        'btn_Return
        '
        Me.btn_Return.Location = New System.Drawing.Point(518, 424)
        Me.btn_Return.Name = "btn_Return"
        Me.btn_Return.Size = New System.Drawing.Size(110, 40)
        Me.btn_Return.TabIndex = 2
        Me.btn_Return.Text = "&Return"
        '
        'Btn_Close
        '
        Me.Btn_Close.Location = New System.Drawing.Point(638, 424)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 40)
        Me.Btn_Close.TabIndex = 3
        Me.Btn_Close.Text = "&Close"
        '
        'Library_Manage_Loans
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(760, 480)
        Me.Controls.Add(Me.Loans)
        Me.Controls.Add(Me.Only_Overdue)
        Me.Controls.Add(Me.btn_Return)
        Me.Controls.Add(Me.Btn_Close)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Library_Manage_Loans"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Assets on Loan and Overdue"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents Loans As System.Windows.Forms.DataGridView
    Friend WithEvents Only_Overdue As System.Windows.Forms.CheckBox
    Friend WithEvents btn_Return As System.Windows.Forms.Button
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
End Class
