<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pre_Flight_Create_Roster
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle68 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle69 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle70 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle71 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle72 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle73 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.bar = New System.Windows.Forms.ProgressBar()
        Me.roster_Grid = New System.Windows.Forms.DataGridView()
        Me.Duty_list = New System.Windows.Forms.ListBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Title_Test = New System.Windows.Forms.Label()
        Me.Grid_Test = New System.Windows.Forms.Label()
        Me.Personal_Roster_Grid = New System.Windows.Forms.DataGridView()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.font_test = New System.Windows.Forms.Label()
        CType(Me.roster_Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Personal_Roster_Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'bar
        '
        Me.bar.Location = New System.Drawing.Point(12, 12)
        Me.bar.Name = "bar"
        Me.bar.Size = New System.Drawing.Size(613, 17)
        Me.bar.TabIndex = 6
        '
        'roster_Grid
        '
        Me.roster_Grid.AllowUserToAddRows = False
        Me.roster_Grid.AllowUserToDeleteRows = False
        Me.roster_Grid.AllowUserToOrderColumns = True
        Me.roster_Grid.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle68.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle68.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle68.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle68.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle68.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle68.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle68.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.roster_Grid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle68
        Me.roster_Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle69.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle69.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle69.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle69.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle69.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle69.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle69.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.roster_Grid.DefaultCellStyle = DataGridViewCellStyle69
        Me.roster_Grid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.roster_Grid.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.roster_Grid.Location = New System.Drawing.Point(12, 88)
        Me.roster_Grid.MultiSelect = False
        Me.roster_Grid.Name = "roster_Grid"
        DataGridViewCellStyle70.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle70.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle70.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle70.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle70.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle70.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle70.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.roster_Grid.RowHeadersDefaultCellStyle = DataGridViewCellStyle70
        Me.roster_Grid.RowHeadersWidth = 100
        Me.roster_Grid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.roster_Grid.Size = New System.Drawing.Size(613, 230)
        Me.roster_Grid.TabIndex = 352
        Me.roster_Grid.Visible = False
        '
        'Duty_list
        '
        Me.Duty_list.FormattingEnabled = True
        Me.Duty_list.Location = New System.Drawing.Point(438, 301)
        Me.Duty_list.Name = "Duty_list"
        Me.Duty_list.Size = New System.Drawing.Size(94, 82)
        Me.Duty_list.TabIndex = 353
        Me.Duty_list.Visible = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(334, 324)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(86, 36)
        Me.Button1.TabIndex = 354
        Me.Button1.Text = "continue to Report"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Title_Test
        '
        Me.Title_Test.AutoSize = True
        Me.Title_Test.Location = New System.Drawing.Point(21, 336)
        Me.Title_Test.Name = "Title_Test"
        Me.Title_Test.Size = New System.Drawing.Size(51, 13)
        Me.Title_Test.TabIndex = 355
        Me.Title_Test.Text = "Title Test"
        '
        'Grid_Test
        '
        Me.Grid_Test.AutoSize = True
        Me.Grid_Test.Location = New System.Drawing.Point(113, 336)
        Me.Grid_Test.Name = "Grid_Test"
        Me.Grid_Test.Size = New System.Drawing.Size(26, 13)
        Me.Grid_Test.TabIndex = 356
        Me.Grid_Test.Text = "Grid"
        '
        'Personal_Roster_Grid
        '
        Me.Personal_Roster_Grid.AllowUserToAddRows = False
        Me.Personal_Roster_Grid.AllowUserToDeleteRows = False
        Me.Personal_Roster_Grid.AllowUserToOrderColumns = True
        Me.Personal_Roster_Grid.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.Personal_Roster_Grid.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.Personal_Roster_Grid.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle71.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle71.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle71.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle71.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle71.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle71.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle71.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Personal_Roster_Grid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle71
        Me.Personal_Roster_Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle72.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle72.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle72.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle72.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle72.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle72.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle72.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Personal_Roster_Grid.DefaultCellStyle = DataGridViewCellStyle72
        Me.Personal_Roster_Grid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Personal_Roster_Grid.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.Personal_Roster_Grid.Location = New System.Drawing.Point(12, 366)
        Me.Personal_Roster_Grid.MultiSelect = False
        Me.Personal_Roster_Grid.Name = "Personal_Roster_Grid"
        DataGridViewCellStyle73.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle73.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle73.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle73.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle73.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle73.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle73.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Personal_Roster_Grid.RowHeadersDefaultCellStyle = DataGridViewCellStyle73
        Me.Personal_Roster_Grid.RowHeadersWidth = 100
        Me.Personal_Roster_Grid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Personal_Roster_Grid.Size = New System.Drawing.Size(613, 230)
        Me.Personal_Roster_Grid.TabIndex = 357
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(525, 324)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(86, 36)
        Me.Button2.TabIndex = 358
        Me.Button2.Text = "make first personal report"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'font_test
        '
        Me.font_test.AutoSize = True
        Me.font_test.Location = New System.Drawing.Point(237, 336)
        Me.font_test.Name = "font_test"
        Me.font_test.Size = New System.Drawing.Size(48, 13)
        Me.font_test.TabIndex = 359
        Me.font_test.Text = "font_test"
        '
        'Pre_Flight_Create_Roster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(637, 38)
        Me.ControlBox = False
        Me.Controls.Add(Me.font_test)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Personal_Roster_Grid)
        Me.Controls.Add(Me.Grid_Test)
        Me.Controls.Add(Me.Title_Test)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Duty_list)
        Me.Controls.Add(Me.roster_Grid)
        Me.Controls.Add(Me.bar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Pre_Flight_Create_Roster"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Creating Roster"
        CType(Me.roster_Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Personal_Roster_Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents bar As System.Windows.Forms.ProgressBar
    Friend WithEvents Duty_list As System.Windows.Forms.ListBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents roster_Grid As System.Windows.Forms.DataGridView
    Friend WithEvents Title_Test As System.Windows.Forms.Label
    Friend WithEvents Grid_Test As System.Windows.Forms.Label
    Friend WithEvents Personal_Roster_Grid As System.Windows.Forms.DataGridView
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents font_test As System.Windows.Forms.Label
End Class
