<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dashboard_Roster_Day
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
        Me.Display_Field_A = New System.Windows.Forms.Label()
        Me.Day_Grid = New System.Windows.Forms.DataGridView()
        Me.btn_button = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Display_Field_A
        '
        Me.Display_Field_A.Location = New System.Drawing.Point(12, 12)
        Me.Display_Field_A.Name = "Display_Field_A"
        Me.Display_Field_A.Size = New System.Drawing.Size(576, 20)
        Me.Display_Field_A.TabIndex = 0
        '
        'Day_Grid
        '
        Me.Day_Grid.Location = New System.Drawing.Point(12, 40)
        Me.Day_Grid.Name = "Day_Grid"
        Me.Day_Grid.Size = New System.Drawing.Size(576, 360)
        Me.Day_Grid.TabIndex = 1
        Me.Day_Grid.AllowUserToAddRows = False
        Me.Day_Grid.ReadOnly = True
        Me.Day_Grid.RowHeadersVisible = False
        Me.Day_Grid.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.Day_Grid.ColumnCount = 2
        Me.Day_Grid.Columns(0).HeaderText = "Duty"
        Me.Day_Grid.Columns(0).Width = 180
        Me.Day_Grid.Columns(1).HeaderText = "Rostered"
        Me.Day_Grid.Columns(1).AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Day_Grid.Columns(1).DefaultCellStyle.WrapMode = System.Windows.Forms.DataGridViewTriState.True
        '
        'btn_button
        '
        Me.btn_button.Location = New System.Drawing.Point(478, 410)
        Me.btn_button.Name = "btn_button"
        Me.btn_button.Size = New System.Drawing.Size(110, 40)
        Me.btn_button.TabIndex = 2
        Me.btn_button.Text = "&Close"
        '
        'Dashboard_Roster_Day
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(600, 460)
        Me.Controls.Add(Me.Display_Field_A)
        Me.Controls.Add(Me.Day_Grid)
        Me.Controls.Add(Me.btn_button)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Dashboard_Roster_Day"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Roster Day"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents Display_Field_A As System.Windows.Forms.Label
    Friend WithEvents Day_Grid As System.Windows.Forms.DataGridView
    Friend WithEvents btn_button As System.Windows.Forms.Button
End Class
