<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Group_Edit
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Group_Name = New System.Windows.Forms.Label()
        Me.People = New System.Windows.Forms.ListBox()
        Me.Members = New System.Windows.Forms.CheckedListBox()
        Me.btn_add = New System.Windows.Forms.Button()
        Me.btn_remove = New System.Windows.Forms.Button()
        Me.Item_Value = New System.Windows.Forms.TextBox()
        Me.btn_set = New System.Windows.Forms.Button()
        Me.btn_save = New System.Windows.Forms.Button()
        Me.btn_cancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Group_Name
        '
        Me.Group_Name.Location = New System.Drawing.Point(12, 9)
        Me.Group_Name.Name = "Group_Name"
        Me.Group_Name.Size = New System.Drawing.Size(560, 20)
        Me.Group_Name.TabIndex = 0
        '
        'People
        '
        Me.People.FormattingEnabled = True
        Me.People.Location = New System.Drawing.Point(12, 35)
        Me.People.Name = "People"
        Me.People.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.People.Size = New System.Drawing.Size(240, 303)
        Me.People.Sorted = True
        Me.People.TabIndex = 1
        '
        'Members
        '
        Me.Members.CheckOnClick = True
        Me.Members.FormattingEnabled = True
        Me.Members.Location = New System.Drawing.Point(332, 35)
        Me.Members.Name = "Members"
        Me.Members.Size = New System.Drawing.Size(240, 274)
        Me.Members.TabIndex = 4
        '
        'btn_add
        '
        Me.btn_add.Location = New System.Drawing.Point(262, 120)
        Me.btn_add.Name = "btn_add"
        Me.btn_add.Size = New System.Drawing.Size(60, 28)
        Me.btn_add.TabIndex = 2
        Me.btn_add.Text = "Add >"
        '
        'btn_remove
        '
        Me.btn_remove.Location = New System.Drawing.Point(262, 160)
        Me.btn_remove.Name = "btn_remove"
        Me.btn_remove.Size = New System.Drawing.Size(60, 28)
        Me.btn_remove.TabIndex = 3
        Me.btn_remove.Text = "< Remove"
        '
        'Item_Value
        '
        Me.Item_Value.Location = New System.Drawing.Point(332, 316)
        Me.Item_Value.Name = "Item_Value"
        Me.Item_Value.Size = New System.Drawing.Size(180, 20)
        Me.Item_Value.TabIndex = 5
        '
        'btn_set
        '
        Me.btn_set.Location = New System.Drawing.Point(518, 314)
        Me.btn_set.Name = "btn_set"
        Me.btn_set.Size = New System.Drawing.Size(54, 24)
        Me.btn_set.TabIndex = 6
        Me.btn_set.Text = "Set"
        '
        'btn_save
        '
        Me.btn_save.Location = New System.Drawing.Point(416, 348)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Size = New System.Drawing.Size(75, 28)
        Me.btn_save.TabIndex = 7
        Me.btn_save.Text = "Save"
        '
        'btn_cancel
        '
        Me.btn_cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_cancel.Location = New System.Drawing.Point(497, 348)
        Me.btn_cancel.Name = "btn_cancel"
        Me.btn_cancel.Size = New System.Drawing.Size(75, 28)
        Me.btn_cancel.TabIndex = 8
        Me.btn_cancel.Text = "Cancel"
        '
        'Group_Edit
        '
        Me.AcceptButton = Me.btn_save
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btn_cancel
        Me.ClientSize = New System.Drawing.Size(584, 388)
        Me.Controls.Add(Me.Group_Name)
        Me.Controls.Add(Me.People)
        Me.Controls.Add(Me.btn_add)
        Me.Controls.Add(Me.btn_remove)
        Me.Controls.Add(Me.Members)
        Me.Controls.Add(Me.Item_Value)
        Me.Controls.Add(Me.btn_set)
        Me.Controls.Add(Me.btn_save)
        Me.Controls.Add(Me.btn_cancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Group_Edit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Group Edit"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Group_Name As System.Windows.Forms.Label
    Friend WithEvents People As System.Windows.Forms.ListBox
    Friend WithEvents Members As System.Windows.Forms.CheckedListBox
    Friend WithEvents btn_add As System.Windows.Forms.Button
    Friend WithEvents btn_remove As System.Windows.Forms.Button
    Friend WithEvents Item_Value As System.Windows.Forms.TextBox
    Friend WithEvents btn_set As System.Windows.Forms.Button
    Friend WithEvents btn_save As System.Windows.Forms.Button
    Friend WithEvents btn_cancel As System.Windows.Forms.Button
End Class
