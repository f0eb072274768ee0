<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Global_SMS_Test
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Global_SMS_Test))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Email_Address = New System.Windows.Forms.TextBox()
        Me.Btn_cancel = New System.Windows.Forms.Button()
        Me.btn_Email_Test = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(19, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(209, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Mobile number to send test SMS..."
        '
        'Email_Address
        '
        Me.Email_Address.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Email_Address.Location = New System.Drawing.Point(22, 34)
        Me.Email_Address.MaxLength = 20
        Me.Email_Address.Name = "Email_Address"
        Me.Email_Address.Size = New System.Drawing.Size(257, 22)
        Me.Email_Address.TabIndex = 0
        '
        'Btn_cancel
        '
        Me.Btn_cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_cancel.Image = CType(resources.GetObject("Btn_cancel.Image"), System.Drawing.Image)
        Me.Btn_cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_cancel.Location = New System.Drawing.Point(409, 13)
        Me.Btn_cancel.Margin = New System.Windows.Forms.Padding(4)
        Me.Btn_cancel.Name = "Btn_cancel"
        Me.Btn_cancel.Size = New System.Drawing.Size(117, 43)
        Me.Btn_cancel.TabIndex = 2
        Me.Btn_cancel.Text = "&Close"
        Me.Btn_cancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_cancel.UseVisualStyleBackColor = True
        '
        'btn_Email_Test
        '
        Me.btn_Email_Test.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Email_Test.Image = CType(resources.GetObject("btn_Email_Test.Image"), System.Drawing.Image)
        Me.btn_Email_Test.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Email_Test.Location = New System.Drawing.Point(285, 13)
        Me.btn_Email_Test.Name = "btn_Email_Test"
        Me.btn_Email_Test.Size = New System.Drawing.Size(117, 43)
        Me.btn_Email_Test.TabIndex = 1
        Me.btn_Email_Test.Text = "Send SMS"
        Me.btn_Email_Test.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Email_Test.UseVisualStyleBackColor = True
        '
        'Global_SMS_Test
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(539, 69)
        Me.ControlBox = False
        Me.Controls.Add(Me.btn_Email_Test)
        Me.Controls.Add(Me.Btn_cancel)
        Me.Controls.Add(Me.Email_Address)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Global_SMS_Test"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SMS Test"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents Email_Address As TextBox
    Friend WithEvents Btn_cancel As Button
    Friend WithEvents btn_Email_Test As Button
End Class
