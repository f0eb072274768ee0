<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Make_Booking_Default_Time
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
        Me.Time_List = New System.Windows.Forms.ListBox()
        Me.New_Time = New System.Windows.Forms.DateTimePicker()
        Me.Btn_Add = New System.Windows.Forms.Button()
        Me.Btn_Remove = New System.Windows.Forms.Button()
        Me.Btn_Cancel = New System.Windows.Forms.Button()
        Me.btn_Ok = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Time_List
        '
        Me.Time_List.Location = New System.Drawing.Point(12, 12)
        Me.Time_List.Name = "Time_List"
        Me.Time_List.Size = New System.Drawing.Size(160, 300)
        Me.Time_List.TabIndex = 0
        Me.Time_List.FormattingEnabled = True
        '
        'New_Time
        '
        Me.New_Time.Location = New System.Drawing.Point(184, 12)
        Me.New_Time.Name = "New_Time"
        Me.New_Time.Size = New System.Drawing.Size(104, 22)
        Me.New_Time.TabIndex = 1
        Me.New_Time.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.New_Time.ShowUpDown = True
        '
        'Btn_Add
        '
        Me.Btn_Add.Location = New System.Drawing.Point(184, 42)
        Me.Btn_Add.Name = "Btn_Add"
        Me.Btn_Add.Size = New System.Drawing.Size(104, 32)
        Me.Btn_Add.TabIndex = 2
        Me.Btn_Add.Text = "&Add"
        '
        'Btn_Remove
        '
        Me.Btn_Remove.Location = New System.Drawing.Point(184, 80)
        Me.Btn_Remove.Name = "Btn_Remove"
        Me.Btn_Remove.Size = New System.Drawing.Size(104, 32)
        Me.Btn_Remove.TabIndex = 3
        Me.Btn_Remove.Text = "&Remove"
        '
        'Btn_Cancel
        '
        Me.Btn_Cancel.Location = New System.Drawing.Point(184, 232)
        Me.Btn_Cancel.Name = "Btn_Cancel"
        Me.Btn_Cancel.Size = New System.Drawing.Size(104, 36)
        Me.Btn_Cancel.TabIndex = 4
        Me.Btn_Cancel.Text = "C&ancel"
        '
        'btn_Ok
        '
        Me.btn_Ok.Location = New System.Drawing.Point(184, 276)
        Me.btn_Ok.Name = "btn_Ok"
        Me.btn_Ok.Size = New System.Drawing.Size(104, 36)
        Me.btn_Ok.TabIndex = 5
        Me.btn_Ok.Text = "&OK"
        '
        'Make_Booking_Default_Time
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(300, 330)
        Me.Controls.Add(Me.Time_List)
        Me.Controls.Add(Me.New_Time)
        Me.Controls.Add(Me.Btn_Add)
        Me.Controls.Add(Me.Btn_Remove)
        Me.Controls.Add(Me.Btn_Cancel)
        Me.Controls.Add(Me.btn_Ok)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Make_Booking_Default_Time"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Default Times"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents Time_List As System.Windows.Forms.ListBox
    Friend WithEvents New_Time As System.Windows.Forms.DateTimePicker
    Friend WithEvents Btn_Add As System.Windows.Forms.Button
    Friend WithEvents Btn_Remove As System.Windows.Forms.Button
    Friend WithEvents Btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents btn_Ok As System.Windows.Forms.Button
End Class
