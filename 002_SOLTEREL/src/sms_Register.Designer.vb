<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class sms_Register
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(sms_Register))
        Me.TextControl = New TXTextControl.TextControl()
        Me.btn_Account = New System.Windows.Forms.Button()
        Me.btn_Print = New System.Windows.Forms.Button()
        Me.btn_close = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'TextControl
        '
        Me.TextControl.EditMode = TXTextControl.EditMode.ReadOnly
        Me.TextControl.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.TextControl.Location = New System.Drawing.Point(2, 0)
        Me.TextControl.Name = "TextControl"
        Me.TextControl.Size = New System.Drawing.Size(884, 508)
        Me.TextControl.TabIndex = 3
        Me.TextControl.ViewMode = TXTextControl.ViewMode.PageView
        '
        'btn_Account
        '
        Me.btn_Account.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Account.Image = CType(resources.GetObject("btn_Account.Image"), System.Drawing.Image)
        Me.btn_Account.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Account.Location = New System.Drawing.Point(574, 514)
        Me.btn_Account.Name = "btn_Account"
        Me.btn_Account.Size = New System.Drawing.Size(147, 43)
        Me.btn_Account.TabIndex = 1
        Me.btn_Account.Text = "Create Account"
        Me.btn_Account.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Account.UseVisualStyleBackColor = True
        '
        'btn_Print
        '
        Me.btn_Print.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Print.Image = CType(resources.GetObject("btn_Print.Image"), System.Drawing.Image)
        Me.btn_Print.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Print.Location = New System.Drawing.Point(421, 514)
        Me.btn_Print.Name = "btn_Print"
        Me.btn_Print.Size = New System.Drawing.Size(147, 43)
        Me.btn_Print.TabIndex = 2
        Me.btn_Print.Text = "P&rint"
        Me.btn_Print.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Print.UseVisualStyleBackColor = True
        '
        'btn_close
        '
        Me.btn_close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_close.Image = CType(resources.GetObject("btn_close.Image"), System.Drawing.Image)
        Me.btn_close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_close.Location = New System.Drawing.Point(727, 514)
        Me.btn_close.Name = "btn_close"
        Me.btn_close.Size = New System.Drawing.Size(147, 43)
        Me.btn_close.TabIndex = 0
        Me.btn_close.Text = "&Close"
        Me.btn_close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_close.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(-1, 514)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(384, 37)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "The above information is essential  reading for SMS to work correctly within Past" &
    "oral Care."
        '
        'sms_Register
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(886, 569)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btn_close)
        Me.Controls.Add(Me.btn_Print)
        Me.Controls.Add(Me.btn_Account)
        Me.Controls.Add(Me.TextControl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "sms_Register"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SMS Register"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TextControl As TXTextControl.TextControl
    Friend WithEvents btn_Account As System.Windows.Forms.Button
    Friend WithEvents btn_Print As System.Windows.Forms.Button
    Friend WithEvents btn_close As System.Windows.Forms.Button
    Friend WithEvents Label1 As Label
End Class
