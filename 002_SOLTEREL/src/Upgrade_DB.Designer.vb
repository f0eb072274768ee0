<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Upgrade_DB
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Upgrade_DB))
        Me.Progress = New System.Windows.Forms.ProgressBar()
        Me.Updating = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Current_Table = New System.Windows.Forms.Label()
        Me.Step_Label = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        CType(Me.Updating, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Progress
        '
        Me.Progress.Location = New System.Drawing.Point(14, 87)
        Me.Progress.Name = "Progress"
        Me.Progress.Size = New System.Drawing.Size(613, 17)
        Me.Progress.TabIndex = 5
        '
        'Updating
        '
        Me.Updating.Image = CType(resources.GetObject("Updating.Image"), System.Drawing.Image)
        Me.Updating.Location = New System.Drawing.Point(183, 27)
        Me.Updating.Name = "Updating"
        Me.Updating.Size = New System.Drawing.Size(275, 54)
        Me.Updating.TabIndex = 7
        Me.Updating.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(13, 157)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(390, 16)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Do not be concerned if the progress bar stalls for a period of time"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(555, 19)
        Me.Label2.TabIndex = 12
        '
        'Current_Table
        '
        Me.Current_Table.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Current_Table.ForeColor = System.Drawing.Color.Navy
        Me.Current_Table.Location = New System.Drawing.Point(12, 137)
        Me.Current_Table.Name = "Current_Table"
        Me.Current_Table.Size = New System.Drawing.Size(616, 20)
        Me.Current_Table.TabIndex = 13
        '
        'Step_Label
        '
        Me.Step_Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Step_Label.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Step_Label.Location = New System.Drawing.Point(12, 109)
        Me.Step_Label.Name = "Step_Label"
        Me.Step_Label.Size = New System.Drawing.Size(616, 20)
        Me.Step_Label.TabIndex = 14
        Me.Step_Label.Text = "Now Upgrading your Family DataBase"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(13, 177)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(614, 56)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = resources.GetString("Label3.Text")
        '
        'Upgrade_DB
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(642, 242)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Step_Label)
        Me.Controls.Add(Me.Current_Table)
        Me.Controls.Add(Me.Updating)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Progress)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Upgrade_DB"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Database Upgrade"
        Me.TopMost = True
        CType(Me.Updating, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Progress As System.Windows.Forms.ProgressBar
    Friend WithEvents Updating As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Current_Table As System.Windows.Forms.Label
    Friend WithEvents Step_Label As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
