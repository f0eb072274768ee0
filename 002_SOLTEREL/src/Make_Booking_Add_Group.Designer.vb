<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Make_Booking_Add_Group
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
        Me.Input_Label = New System.Windows.Forms.Label()
        Me.New_Item_in = New System.Windows.Forms.TextBox()
        Me.Btn_Cancel = New System.Windows.Forms.Button()
        Me.btn_Ok = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Input_Label
        '
        Me.Input_Label.Location = New System.Drawing.Point(21, 17)
        Me.Input_Label.Name = "Input_Label"
        Me.Input_Label.Size = New System.Drawing.Size(300, 18)
        Me.Input_Label.TabIndex = 0
        Me.Input_Label.Text = "New Room to add"
        '
        'New_Item_in
        '
        Me.New_Item_in.Location = New System.Drawing.Point(24, 38)
        Me.New_Item_in.Name = "New_Item_in"
        Me.New_Item_in.Size = New System.Drawing.Size(357, 22)
        Me.New_Item_in.TabIndex = 1
        Me.New_Item_in.MaxLength = 50
        '
        'Btn_Cancel
        '
        Me.Btn_Cancel.Location = New System.Drawing.Point(155, 77)
        Me.Btn_Cancel.Name = "Btn_Cancel"
        Me.Btn_Cancel.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Cancel.TabIndex = 2
        Me.Btn_Cancel.Text = "C&ancel"
        '
        'btn_Ok
        '
        Me.btn_Ok.Location = New System.Drawing.Point(271, 77)
        Me.btn_Ok.Name = "btn_Ok"
        Me.btn_Ok.Size = New System.Drawing.Size(110, 43)
        Me.btn_Ok.TabIndex = 3
        Me.btn_Ok.Text = "&OK"
        Me.btn_Ok.Enabled = False
        '
        'Make_Booking_Add_Group
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(400, 130)
        Me.Controls.Add(Me.Input_Label)
        Me.Controls.Add(Me.New_Item_in)
        Me.Controls.Add(Me.Btn_Cancel)
        Me.Controls.Add(Me.btn_Ok)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Make_Booking_Add_Group"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Add to the Venue"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents Input_Label As System.Windows.Forms.Label
    Friend WithEvents New_Item_in As System.Windows.Forms.TextBox
    Friend WithEvents Btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents btn_Ok As System.Windows.Forms.Button
End Class
