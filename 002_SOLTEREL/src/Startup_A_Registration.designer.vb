<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Startup_A_Registration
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Startup_A_Registration))
        Me.church_name = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.contact = New System.Windows.Forms.TextBox()
        Me.confirm = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.email = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.denomination = New System.Windows.Forms.ComboBox()
        Me.btn_rollback = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'church_name
        '
        Me.church_name.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.church_name.Location = New System.Drawing.Point(285, 172)
        Me.church_name.Name = "church_name"
        Me.church_name.Size = New System.Drawing.Size(405, 22)
        Me.church_name.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(68, 176)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(211, 18)
        Me.Label5.TabIndex = 76
        Me.Label5.Text = "Church Name :"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(68, 148)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(211, 18)
        Me.Label4.TabIndex = 75
        Me.Label4.Text = "Contact Name :"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'contact
        '
        Me.contact.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.contact.Location = New System.Drawing.Point(285, 144)
        Me.contact.Name = "contact"
        Me.contact.Size = New System.Drawing.Size(405, 22)
        Me.contact.TabIndex = 2
        '
        'confirm
        '
        Me.confirm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.confirm.Location = New System.Drawing.Point(285, 116)
        Me.confirm.Name = "confirm"
        Me.confirm.Size = New System.Drawing.Size(405, 22)
        Me.confirm.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(11, 120)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(268, 18)
        Me.Label8.TabIndex = 74
        Me.Label8.Text = "Retype Email Address for Confirmation :"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'email
        '
        Me.email.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.email.Location = New System.Drawing.Point(285, 89)
        Me.email.Name = "email"
        Me.email.Size = New System.Drawing.Size(405, 22)
        Me.email.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(20, 92)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(259, 18)
        Me.Label3.TabIndex = 73
        Me.Label3.Text = "Email Address :"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(32, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(658, 60)
        Me.Label1.TabIndex = 79
        Me.Label1.Text = resources.GetString("Label1.Text")
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(83, 204)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(196, 18)
        Me.Label6.TabIndex = 80
        Me.Label6.Text = "Denomination :"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'denomination
        '
        Me.denomination.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.denomination.FormattingEnabled = True
        Me.denomination.Location = New System.Drawing.Point(285, 201)
        Me.denomination.Name = "denomination"
        Me.denomination.Size = New System.Drawing.Size(405, 24)
        Me.denomination.TabIndex = 4
        '
        'btn_rollback
        '
        Me.btn_rollback.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_rollback.Image = CType(resources.GetObject("btn_rollback.Image"), System.Drawing.Image)
        Me.btn_rollback.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_rollback.Location = New System.Drawing.Point(576, 231)
        Me.btn_rollback.Name = "btn_rollback"
        Me.btn_rollback.Size = New System.Drawing.Size(114, 43)
        Me.btn_rollback.TabIndex = 5
        Me.btn_rollback.Text = "Con&tinue..."
        Me.btn_rollback.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_rollback.UseVisualStyleBackColor = True
        '
        'Startup_A_Registration
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(711, 287)
        Me.ControlBox = False
        Me.Controls.Add(Me.btn_rollback)
        Me.Controls.Add(Me.denomination)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.church_name)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.contact)
        Me.Controls.Add(Me.confirm)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.email)
        Me.Controls.Add(Me.Label3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Startup_A_Registration"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Registration Details"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents church_name As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents contact As System.Windows.Forms.TextBox
    Friend WithEvents confirm As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents email As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents denomination As System.Windows.Forms.ComboBox
    Friend WithEvents btn_rollback As System.Windows.Forms.Button
End Class
