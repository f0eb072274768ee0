<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Venue_Month_Bookings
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
        Me.Day_Label = New System.Windows.Forms.Label()
        Me.Day_Grid = New System.Windows.Forms.DataGridView()
        Me.View_Edit = New System.Windows.Forms.Button()
        Me.Btn_New = New System.Windows.Forms.Button()
        Me.btn_button = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Day_Label
        '
        Me.Day_Label.Location = New System.Drawing.Point(12, 12)
        Me.Day_Label.Name = "Day_Label"
        Me.Day_Label.Size = New System.Drawing.Size(736, 20)
        Me.Day_Label.TabIndex = 0
        '
        'Day_Grid
        '
        Me.Day_Grid.Location = New System.Drawing.Point(12, 40)
        Me.Day_Grid.Name = "Day_Grid"
        Me.Day_Grid.Size = New System.Drawing.Size(736, 300)
        Me.Day_Grid.TabIndex = 1
        Me.Day_Grid.AllowUserToAddRows = False
        Me.Day_Grid.ReadOnly = True
        Me.Day_Grid.RowHeadersVisible = False
        Me.Day_Grid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Day_Grid.ColumnCount = 6
        Me.Day_Grid.Columns(0).HeaderText = "From"
        Me.Day_Grid.Columns(1).HeaderText = "To"
        Me.Day_Grid.Columns(2).HeaderText = "Rooms"
        Me.Day_Grid.Columns(2).Width = 200
        Me.Day_Grid.Columns(3).HeaderText = "Event"
        Me.Day_Grid.Columns(3).Width = 160
        Me.Day_Grid.Columns(4).HeaderText = "Booked by"
        Me.Day_Grid.Columns(4).Width = 160
        Me.Day_Grid.Columns(5).Visible = False
        '
        'View_Edit
        '
        Me.View_Edit.Location = New System.Drawing.Point(12, 350)
        Me.View_Edit.Name = "View_Edit"
        Me.View_Edit.Size = New System.Drawing.Size(120, 40)
        Me.View_Edit.TabIndex = 2
        Me.View_Edit.Text = "&View / Edit"
        '
        'Btn_New
        '
        Me.Btn_New.Location = New System.Drawing.Point(140, 350)
        Me.Btn_New.Name = "Btn_New"
        Me.Btn_New.Size = New System.Drawing.Size(120, 40)
        Me.Btn_New.TabIndex = 3
        Me.Btn_New.Text = "&New Booking"
        '
        'btn_button
        '
        Me.btn_button.Location = New System.Drawing.Point(628, 350)
        Me.btn_button.Name = "btn_button"
        Me.btn_button.Size = New System.Drawing.Size(120, 40)
        Me.btn_button.TabIndex = 4
        Me.btn_button.Text = "&Close"
        '
        'Venue_Month_Bookings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(760, 400)
        Me.Controls.Add(Me.Day_Label)
        Me.Controls.Add(Me.Day_Grid)
        Me.Controls.Add(Me.View_Edit)
        Me.Controls.Add(Me.Btn_New)
        Me.Controls.Add(Me.btn_button)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Venue_Month_Bookings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Day Bookings"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents Day_Label As System.Windows.Forms.Label
    Friend WithEvents Day_Grid As System.Windows.Forms.DataGridView
    Friend WithEvents View_Edit As System.Windows.Forms.Button
    Friend WithEvents Btn_New As System.Windows.Forms.Button
    Friend WithEvents btn_button As System.Windows.Forms.Button
End Class
