<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Format_Plain_English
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

    Friend WithEvents btn_button As System.Windows.Forms.Button
    Friend WithEvents TXText As TXTextControl.TextControl
    Friend WithEvents Btn_Print As System.Windows.Forms.Button
    Friend WithEvents Button_Bar As TXTextControl.ButtonBar
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.btn_button = New System.Windows.Forms.Button()
        Me.TXText = New TXTextControl.TextControl()
        Me.Btn_Print = New System.Windows.Forms.Button()
        Me.Button_Bar = New TXTextControl.ButtonBar()
        Me.SuspendLayout()
        '
        'btn_button
        '
        Me.btn_button.Location = New System.Drawing.Point(872, 613)
        Me.btn_button.Size = New System.Drawing.Size(110, 43)
        Me.btn_button.Text = "&Close"
        Me.btn_button.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_button.Name = "btn_button"
        '
        'TXText
        '
        Me.TXText.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TXText.Name = "TXText"
        '
        'Btn_Print
        '
        Me.Btn_Print.Location = New System.Drawing.Point(872, 466)
        Me.Btn_Print.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Print.Text = "&Print"
        Me.Btn_Print.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Print.Name = "Btn_Print"
        '
        'Button_Bar
        '
        Me.Button_Bar.Dock = System.Windows.Forms.DockStyle.Top
        Me.Button_Bar.Name = "Button_Bar"
        '
        'Format_Plain_English
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 650)
        Me.Controls.Add(Me.btn_button)
        Me.Controls.Add(Me.Btn_Print)
        Me.Controls.Add(Me.TXText)
        Me.Controls.Add(Me.Button_Bar)
        Me.Name = "Format_Plain_English"
        Me.Text = "Format Plain English"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
