<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Remote_Connection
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Opt_AnyDesk = New System.Windows.Forms.RadioButton()
        Me.Opt_TeamViewer = New System.Windows.Forms.RadioButton()
        Me.Btn_Connect = New System.Windows.Forms.Button()
        Me.Btn_Cancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(20, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(500, 50)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Choose the program that support will use to connect to this computer."
        '
        'Opt_AnyDesk
        '
        Me.Opt_AnyDesk.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Opt_AnyDesk.Location = New System.Drawing.Point(25, 70)
        Me.Opt_AnyDesk.Name = "Opt_AnyDesk"
        Me.Opt_AnyDesk.Size = New System.Drawing.Size(480, 24)
        Me.Opt_AnyDesk.TabIndex = 1
        Me.Opt_AnyDesk.Text = "AnyDesk"
        Me.Opt_AnyDesk.Checked = True
        '
        'Opt_TeamViewer
        '
        Me.Opt_TeamViewer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Opt_TeamViewer.Location = New System.Drawing.Point(25, 100)
        Me.Opt_TeamViewer.Name = "Opt_TeamViewer"
        Me.Opt_TeamViewer.Size = New System.Drawing.Size(480, 24)
        Me.Opt_TeamViewer.TabIndex = 2
        Me.Opt_TeamViewer.Text = "TeamViewer QuickSupport"
        '
        'Btn_Connect
        '
        Me.Btn_Connect.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Connect.Location = New System.Drawing.Point(290, 160)
        Me.Btn_Connect.Name = "Btn_Connect"
        Me.Btn_Connect.Size = New System.Drawing.Size(110, 35)
        Me.Btn_Connect.TabIndex = 3
        Me.Btn_Connect.Text = "&Connect"
        Me.Btn_Connect.UseVisualStyleBackColor = True
        '
        'Btn_Cancel
        '
        Me.Btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Cancel.Location = New System.Drawing.Point(410, 160)
        Me.Btn_Cancel.Name = "Btn_Cancel"
        Me.Btn_Cancel.Size = New System.Drawing.Size(110, 35)
        Me.Btn_Cancel.TabIndex = 4
        Me.Btn_Cancel.Text = "C&ancel"
        Me.Btn_Cancel.UseVisualStyleBackColor = True
        '
        'Remote_Connection
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(540, 210)
        Me.Controls.Add(Me.Btn_Cancel)
        Me.Controls.Add(Me.Btn_Connect)
        Me.Controls.Add(Me.Opt_TeamViewer)
        Me.Controls.Add(Me.Opt_AnyDesk)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Remote_Connection"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Remote Connection"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Opt_AnyDesk As System.Windows.Forms.RadioButton
    Friend WithEvents Opt_TeamViewer As System.Windows.Forms.RadioButton
    Friend WithEvents Btn_Connect As System.Windows.Forms.Button
    Friend WithEvents Btn_Cancel As System.Windows.Forms.Button
End Class
