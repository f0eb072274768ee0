<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Custom_Full_Display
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Custom_Full_Display))
        Me.Display = New System.Windows.Forms.ListBox()
        Me.Btn_Process = New System.Windows.Forms.Button()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Display
        '
        Me.Display.ColumnWidth = 200
        Me.Display.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Display.FormattingEnabled = True
        Me.Display.ItemHeight = 16
        Me.Display.Location = New System.Drawing.Point(12, 12)
        Me.Display.MultiColumn = True
        Me.Display.Name = "Display"
        Me.Display.Size = New System.Drawing.Size(876, 484)
        Me.Display.Sorted = True
        Me.Display.TabIndex = 0
        '
        'Btn_Process
        '
        Me.Btn_Process.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Process.Image = CType(resources.GetObject("Btn_Process.Image"), System.Drawing.Image)
        Me.Btn_Process.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Process.Location = New System.Drawing.Point(778, 500)
        Me.Btn_Process.Name = "Btn_Process"
        Me.Btn_Process.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Process.TabIndex = 1
        Me.Btn_Process.Text = "&Process"
        Me.Btn_Process.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Process.UseVisualStyleBackColor = True
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(662, 500)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 2
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'Custom_Full_Display
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 549)
        Me.Controls.Add(Me.Btn_Process)
        Me.Controls.Add(Me.Btn_Close)
        Me.Controls.Add(Me.Display)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Custom_Full_Display"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Custom Reports"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Display As System.Windows.Forms.ListBox
    Friend WithEvents Btn_Process As System.Windows.Forms.Button
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
End Class
