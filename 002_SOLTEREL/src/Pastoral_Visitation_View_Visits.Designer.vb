<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pastoral_Visitation_View_Visits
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
        Me.Member_Label = New System.Windows.Forms.Label()
        Me.Requests = New System.Windows.Forms.DataGridView()
        Me.btn_Complete = New System.Windows.Forms.Button()
        Me.btn_Delete = New System.Windows.Forms.Button()
        Me.btn_Close = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Member_Label
        '
        Me.Member_Label.Location = New System.Drawing.Point(12, 12)
        Me.Member_Label.Name = "Member_Label"
        Me.Member_Label.Size = New System.Drawing.Size(736, 20)
        Me.Member_Label.TabIndex = 0
        '
        'Requests
        '
        Me.Requests.Location = New System.Drawing.Point(12, 40)
        Me.Requests.Name = "Requests"
        Me.Requests.Size = New System.Drawing.Size(736, 350)
        Me.Requests.TabIndex = 1
        Me.Requests.AllowUserToAddRows = False
        Me.Requests.ReadOnly = True
        Me.Requests.RowHeadersVisible = False
        Me.Requests.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Requests.ColumnCount = 7
        Me.Requests.Columns(0).Visible = False
        Me.Requests.Columns(1).Visible = False
        Me.Requests.Columns(2).Visible = False
        Me.Requests.Columns(3).HeaderText = "Family"
        Me.Requests.Columns(3).Width = 200
        Me.Requests.Columns(4).HeaderText = "Requested"
        Me.Requests.Columns(5).HeaderText = "Requested by"
        Me.Requests.Columns(5).Width = 150
        Me.Requests.Columns(6).HeaderText = "Notes"
        Me.Requests.Columns(6).Width = 260
        '
        'btn_Complete
        '
        Me.btn_Complete.Location = New System.Drawing.Point(12, 404)
        Me.btn_Complete.Name = "btn_Complete"
        Me.btn_Complete.Size = New System.Drawing.Size(120, 40)
        Me.btn_Complete.TabIndex = 2
        Me.btn_Complete.Text = "C&omplete"
        '
        'btn_Delete
        '
        Me.btn_Delete.Location = New System.Drawing.Point(140, 404)
        Me.btn_Delete.Name = "btn_Delete"
        Me.btn_Delete.Size = New System.Drawing.Size(120, 40)
        Me.btn_Delete.TabIndex = 3
        Me.btn_Delete.Text = "&Delete"
        '
        'btn_Close
        '
        Me.btn_Close.Location = New System.Drawing.Point(628, 404)
        Me.btn_Close.Name = "btn_Close"
        Me.btn_Close.Size = New System.Drawing.Size(120, 40)
        Me.btn_Close.TabIndex = 4
        Me.btn_Close.Text = "&Close"
        '
        'Pastoral_Visitation_View_Visits
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(760, 460)
        Me.Controls.Add(Me.Member_Label)
        Me.Controls.Add(Me.Requests)
        Me.Controls.Add(Me.btn_Complete)
        Me.Controls.Add(Me.btn_Delete)
        Me.Controls.Add(Me.btn_Close)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Pastoral_Visitation_View_Visits"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Assigned Visits"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents Member_Label As System.Windows.Forms.Label
    Friend WithEvents Requests As System.Windows.Forms.DataGridView
    Friend WithEvents btn_Complete As System.Windows.Forms.Button
    Friend WithEvents btn_Delete As System.Windows.Forms.Button
    Friend WithEvents btn_Close As System.Windows.Forms.Button
End Class
