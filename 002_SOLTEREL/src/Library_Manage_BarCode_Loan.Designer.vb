<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Library_Manage_BarCode_Loan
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
        Me.bar_entry = New System.Windows.Forms.TextBox()
        Me.Bar_Code = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.last_person = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.last_asset = New System.Windows.Forms.Label()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(430, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Scan the borrower's card, then each asset to lend them."
        '
        'bar_entry
        '
        Me.bar_entry.Location = New System.Drawing.Point(12, 40)
        Me.bar_entry.Name = "bar_entry"
        Me.bar_entry.Size = New System.Drawing.Size(200, 22)
        Me.bar_entry.TabIndex = 1
        '
        'Bar_Code
        '
        Me.Bar_Code.Location = New System.Drawing.Point(220, 43)
        Me.Bar_Code.Name = "Bar_Code"
        Me.Bar_Code.Size = New System.Drawing.Size(220, 20)
        Me.Bar_Code.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 20)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Borrower"
        '
        'last_person
        '
        Me.last_person.Location = New System.Drawing.Point(96, 80)
        Me.last_person.Name = "last_person"
        Me.last_person.Size = New System.Drawing.Size(350, 22)
        Me.last_person.TabIndex = 4
        Me.last_person.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 112)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 20)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Last asset"
        '
        'last_asset
        '
        Me.last_asset.Location = New System.Drawing.Point(96, 112)
        Me.last_asset.Name = "last_asset"
        Me.last_asset.Size = New System.Drawing.Size(350, 22)
        Me.last_asset.TabIndex = 6
        Me.last_asset.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Btn_Close
        '
        Me.Btn_Close.Location = New System.Drawing.Point(336, 176)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 40)
        Me.Btn_Close.TabIndex = 7
        Me.Btn_Close.Text = "&Close"
        '
        'Library_Manage_BarCode_Loan
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(460, 230)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.bar_entry)
        Me.Controls.Add(Me.Bar_Code)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.last_person)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.last_asset)
        Me.Controls.Add(Me.Btn_Close)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Library_Manage_BarCode_Loan"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Bar Code Borrowing"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents bar_entry As System.Windows.Forms.TextBox
    Friend WithEvents Bar_Code As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents last_person As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents last_asset As System.Windows.Forms.Label
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
End Class
