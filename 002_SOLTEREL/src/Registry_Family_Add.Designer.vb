<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Registry_Family_Add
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
        Me.Search_Label = New System.Windows.Forms.Label()
        Me.Search_in = New System.Windows.Forms.TextBox()
        Me.People_List = New System.Windows.Forms.ListBox()
        Me.Btn_Cancel = New System.Windows.Forms.Button()
        Me.btn_Ok = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Search_Label
        '
        Me.Search_Label.Location = New System.Drawing.Point(12, 15)
        Me.Search_Label.Name = "Search_Label"
        Me.Search_Label.Size = New System.Drawing.Size(40, 20)
        Me.Search_Label.TabIndex = 0
        Me.Search_Label.Text = "Find"
        '
        'Search_in
        '
        Me.Search_in.Location = New System.Drawing.Point(60, 12)
        Me.Search_in.Name = "Search_in"
        Me.Search_in.Size = New System.Drawing.Size(348, 22)
        Me.Search_in.TabIndex = 1
        '
        'People_List
        '
        Me.People_List.Location = New System.Drawing.Point(12, 44)
        Me.People_List.Name = "People_List"
        Me.People_List.Size = New System.Drawing.Size(396, 316)
        Me.People_List.TabIndex = 2
        Me.People_List.FormattingEnabled = True
        '
        'Btn_Cancel
        '
        Me.Btn_Cancel.Location = New System.Drawing.Point(182, 368)
        Me.Btn_Cancel.Name = "Btn_Cancel"
        Me.Btn_Cancel.Size = New System.Drawing.Size(110, 40)
        Me.Btn_Cancel.TabIndex = 3
        Me.Btn_Cancel.Text = "C&ancel"
        '
        'btn_Ok
        '
        Me.btn_Ok.Location = New System.Drawing.Point(298, 368)
        Me.btn_Ok.Name = "btn_Ok"
        Me.btn_Ok.Size = New System.Drawing.Size(110, 40)
        Me.btn_Ok.TabIndex = 4
        Me.btn_Ok.Text = "&OK"
        Me.btn_Ok.Enabled = False
        '
        'Registry_Family_Add
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(420, 420)
        Me.Controls.Add(Me.Search_Label)
        Me.Controls.Add(Me.Search_in)
        Me.Controls.Add(Me.People_List)
        Me.Controls.Add(Me.Btn_Cancel)
        Me.Controls.Add(Me.btn_Ok)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Registry_Family_Add"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Link to a Family File"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents Search_Label As System.Windows.Forms.Label
    Friend WithEvents Search_in As System.Windows.Forms.TextBox
    Friend WithEvents People_List As System.Windows.Forms.ListBox
    Friend WithEvents Btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents btn_Ok As System.Windows.Forms.Button
End Class
