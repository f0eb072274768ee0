<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Getting_Started_Detail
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Getting_Started_Detail))
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Text_Notes = New TXTextControl.TextControl()
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton_Close = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Print = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_Upgrade = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.Location = New System.Drawing.Point(406, 99)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(196, 42)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "Upgrade Previous Data"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Text_Notes
        '
        Me.Text_Notes.EditMode = TXTextControl.EditMode.ReadOnly
        Me.Text_Notes.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_Notes.IsSpellCheckingEnabled = True
        Me.Text_Notes.Location = New System.Drawing.Point(13, 57)
        Me.Text_Notes.Name = "Text_Notes"
        Me.Text_Notes.Size = New System.Drawing.Size(837, 581)
        Me.Text_Notes.TabIndex = 0
        Me.Text_Notes.ViewMode = TXTextControl.ViewMode.Draft
        '
        'ToolStrip3
        '
        Me.ToolStrip3.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton_Close, Me.ToolStripSeparator11, Me.ToolStripButton_Print, Me.ToolStripButton_Upgrade})
        Me.ToolStrip3.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.ToolStrip3.Size = New System.Drawing.Size(849, 54)
        Me.ToolStrip3.TabIndex = 71
        Me.ToolStrip3.Text = "ToolStrip3"
        '
        'ToolStripButton_Close
        '
        Me.ToolStripButton_Close.AutoSize = False
        Me.ToolStripButton_Close.Image = CType(resources.GetObject("ToolStripButton_Close.Image"), System.Drawing.Image)
        Me.ToolStripButton_Close.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Close.Name = "ToolStripButton_Close"
        Me.ToolStripButton_Close.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Close.Text = "&Close"
        Me.ToolStripButton_Close.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripButton_Print
        '
        Me.ToolStripButton_Print.AutoSize = False
        Me.ToolStripButton_Print.Image = CType(resources.GetObject("ToolStripButton_Print.Image"), System.Drawing.Image)
        Me.ToolStripButton_Print.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Print.Name = "ToolStripButton_Print"
        Me.ToolStripButton_Print.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Print.Text = "P&rint"
        Me.ToolStripButton_Print.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton_Upgrade
        '
        Me.ToolStripButton_Upgrade.AutoSize = False
        Me.ToolStripButton_Upgrade.Image = CType(resources.GetObject("ToolStripButton_Upgrade.Image"), System.Drawing.Image)
        Me.ToolStripButton_Upgrade.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Upgrade.Name = "ToolStripButton_Upgrade"
        Me.ToolStripButton_Upgrade.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Upgrade.Text = "Upgrade"
        Me.ToolStripButton_Upgrade.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Getting_Started_Detail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(849, 638)
        Me.Controls.Add(Me.ToolStrip3)
        Me.Controls.Add(Me.Text_Notes)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Getting_Started_Detail"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Getting Started"
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout

End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Text_Notes As TXTextControl.TextControl
    Friend WithEvents ToolStrip3 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton_Close As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_Print As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton_Upgrade As System.Windows.Forms.ToolStripButton
End Class
