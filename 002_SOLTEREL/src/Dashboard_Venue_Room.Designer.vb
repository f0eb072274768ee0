<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dashboard_Venue_Room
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
        Me.Analysis_Name = New System.Windows.Forms.Label()
        Me.Booking_Grid = New System.Windows.Forms.DataGridView()
        Me.View_Edit = New System.Windows.Forms.Button()
        Me.btn_group_email = New System.Windows.Forms.Button()
        Me.btn_button = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Analysis_Name
        '
        Me.Analysis_Name.Location = New System.Drawing.Point(12, 12)
        Me.Analysis_Name.Name = "Analysis_Name"
        Me.Analysis_Name.Size = New System.Drawing.Size(876, 20)
        Me.Analysis_Name.TabIndex = 0
        '
        'Booking_Grid
        '
        Me.Booking_Grid.Location = New System.Drawing.Point(12, 40)
        Me.Booking_Grid.Name = "Booking_Grid"
        Me.Booking_Grid.Size = New System.Drawing.Size(876, 400)
        Me.Booking_Grid.TabIndex = 1
        Me.Booking_Grid.AllowUserToAddRows = False
        Me.Booking_Grid.ReadOnly = True
        Me.Booking_Grid.Anchor = CType(15, System.Windows.Forms.AnchorStyles)
        '
        'View_Edit
        '
        Me.View_Edit.Location = New System.Drawing.Point(12, 450)
        Me.View_Edit.Name = "View_Edit"
        Me.View_Edit.Size = New System.Drawing.Size(120, 40)
        Me.View_Edit.TabIndex = 2
        Me.View_Edit.Text = "&View / Edit"
        Me.View_Edit.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        '
        'btn_group_email
        '
        Me.btn_group_email.Location = New System.Drawing.Point(140, 450)
        Me.btn_group_email.Name = "btn_group_email"
        Me.btn_group_email.Size = New System.Drawing.Size(120, 40)
        Me.btn_group_email.TabIndex = 3
        Me.btn_group_email.Text = "&Email"
        Me.btn_group_email.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        '
        'btn_button
        '
        Me.btn_button.Location = New System.Drawing.Point(768, 450)
        Me.btn_button.Name = "btn_button"
        Me.btn_button.Size = New System.Drawing.Size(120, 40)
        Me.btn_button.TabIndex = 4
        Me.btn_button.Text = "&Close"
        Me.btn_button.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        '
        'Dashboard_Venue_Room
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 500)
        Me.Controls.Add(Me.Analysis_Name)
        Me.Controls.Add(Me.Booking_Grid)
        Me.Controls.Add(Me.View_Edit)
        Me.Controls.Add(Me.btn_group_email)
        Me.Controls.Add(Me.btn_button)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Dashboard_Venue_Room"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Room Bookings"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents Analysis_Name As System.Windows.Forms.Label
    Friend WithEvents Booking_Grid As System.Windows.Forms.DataGridView
    Friend WithEvents View_Edit As System.Windows.Forms.Button
    Friend WithEvents btn_group_email As System.Windows.Forms.Button
    Friend WithEvents btn_button As System.Windows.Forms.Button
End Class
