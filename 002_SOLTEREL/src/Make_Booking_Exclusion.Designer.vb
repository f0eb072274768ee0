<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Make_Booking_Exclusion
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
        Me.Exclude_From = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Exclude_To = New System.Windows.Forms.DateTimePicker()
        Me.Period_List = New System.Windows.Forms.ListBox()
        Me.Btn_Add = New System.Windows.Forms.Button()
        Me.Btn_Remove = New System.Windows.Forms.Button()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "From"
        '
        'Exclude_From
        '
        Me.Exclude_From.Location = New System.Drawing.Point(56, 12)
        Me.Exclude_From.Name = "Exclude_From"
        Me.Exclude_From.Size = New System.Drawing.Size(140, 22)
        Me.Exclude_From.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(204, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(30, 20)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "To"
        '
        'Exclude_To
        '
        Me.Exclude_To.Location = New System.Drawing.Point(236, 12)
        Me.Exclude_To.Name = "Exclude_To"
        Me.Exclude_To.Size = New System.Drawing.Size(140, 22)
        Me.Exclude_To.TabIndex = 3
        '
        'Period_List
        '
        Me.Period_List.Location = New System.Drawing.Point(12, 44)
        Me.Period_List.Name = "Period_List"
        Me.Period_List.Size = New System.Drawing.Size(280, 244)
        Me.Period_List.TabIndex = 4
        Me.Period_List.FormattingEnabled = True
        '
        'Btn_Add
        '
        Me.Btn_Add.Location = New System.Drawing.Point(300, 44)
        Me.Btn_Add.Name = "Btn_Add"
        Me.Btn_Add.Size = New System.Drawing.Size(110, 36)
        Me.Btn_Add.TabIndex = 5
        Me.Btn_Add.Text = "&Add"
        '
        'Btn_Remove
        '
        Me.Btn_Remove.Location = New System.Drawing.Point(300, 86)
        Me.Btn_Remove.Name = "Btn_Remove"
        Me.Btn_Remove.Size = New System.Drawing.Size(110, 36)
        Me.Btn_Remove.TabIndex = 6
        Me.Btn_Remove.Text = "&Remove"
        '
        'Btn_Close
        '
        Me.Btn_Close.Location = New System.Drawing.Point(300, 252)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 36)
        Me.Btn_Close.TabIndex = 7
        Me.Btn_Close.Text = "&Close"
        '
        'Make_Booking_Exclusion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(420, 300)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Exclude_From)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Exclude_To)
        Me.Controls.Add(Me.Period_List)
        Me.Controls.Add(Me.Btn_Add)
        Me.Controls.Add(Me.Btn_Remove)
        Me.Controls.Add(Me.Btn_Close)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Make_Booking_Exclusion"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Booking Exclusion Dates"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Exclude_From As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Exclude_To As System.Windows.Forms.DateTimePicker
    Friend WithEvents Period_List As System.Windows.Forms.ListBox
    Friend WithEvents Btn_Add As System.Windows.Forms.Button
    Friend WithEvents Btn_Remove As System.Windows.Forms.Button
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
End Class
