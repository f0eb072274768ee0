<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Export_Directory_Progress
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
        Me.ProgressBar = New System.Windows.Forms.ProgressBar()
        Me.Adult_list = New System.Windows.Forms.ListBox()
        Me.Child_list = New System.Windows.Forms.ListBox()
        Me.SuspendLayout()
        '
        'ProgressBar
        '
        Me.ProgressBar.Location = New System.Drawing.Point(12, 12)
        Me.ProgressBar.Name = "ProgressBar"
        Me.ProgressBar.Size = New System.Drawing.Size(580, 17)
        Me.ProgressBar.TabIndex = 63
        '
        'Adult_list
        '
        Me.Adult_list.FormattingEnabled = True
        Me.Adult_list.Location = New System.Drawing.Point(38, 104)
        Me.Adult_list.Name = "Adult_list"
        Me.Adult_list.Size = New System.Drawing.Size(157, 69)
        Me.Adult_list.TabIndex = 64
        '
        'Child_list
        '
        Me.Child_list.FormattingEnabled = True
        Me.Child_list.Location = New System.Drawing.Point(234, 104)
        Me.Child_list.Name = "Child_list"
        Me.Child_list.Size = New System.Drawing.Size(157, 69)
        Me.Child_list.TabIndex = 65
        '
        'Export_Directory_Progress
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(604, 40)
        Me.ControlBox = False
        Me.Controls.Add(Me.Child_list)
        Me.Controls.Add(Me.Adult_list)
        Me.Controls.Add(Me.ProgressBar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Export_Directory_Progress"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Directory Export Progress"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ProgressBar As System.Windows.Forms.ProgressBar
    Friend WithEvents Adult_list As System.Windows.Forms.ListBox
    Friend WithEvents Child_list As System.Windows.Forms.ListBox
End Class
