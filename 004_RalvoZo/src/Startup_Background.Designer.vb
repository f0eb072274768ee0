<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Startup_Background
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
        Me.TxSpellChecker1 = New TXTextControl.Proofing.TXSpellChecker()
        Me.TextControl1 = New TXTextControl.TextControl()
        Me.SuspendLayout()
        '
        'TXSpellChecker1
        '
        Me.TxSpellChecker1.Language = "(none)"
        '
        'TextControl1
        '
        Me.TextControl1.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.TextControl1.Location = New System.Drawing.Point(146, 123)
        Me.TextControl1.Name = "TextControl1"
        Me.TextControl1.Size = New System.Drawing.Size(152, 105)
        Me.TextControl1.TabIndex = 0
        Me.TextControl1.Text = "TextControl1"
        '
        'Startup_Background
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Cyan
        Me.ClientSize = New System.Drawing.Size(12, 16)
        Me.Controls.Add(Me.TextControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Startup_Background"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "PC BackGround Processes"
        Me.TransparencyKey = System.Drawing.Color.Cyan
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TxSpellChecker1 As TXTextControl.Proofing.TXSpellChecker
    Friend WithEvents TextControl1 As TXTextControl.TextControl
End Class
