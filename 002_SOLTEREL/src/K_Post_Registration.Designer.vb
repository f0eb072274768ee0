<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class K_Post_Registration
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(K_Post_Registration))
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.denomination = New System.Windows.Forms.ComboBox()
        Me.postcode = New System.Windows.Forms.TextBox()
        Me.phone = New System.Windows.Forms.TextBox()
        Me.email_address = New System.Windows.Forms.TextBox()
        Me.btn_close = New System.Windows.Forms.Button()
        Me.btn_print = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.contact = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.address1 = New System.Windows.Forms.TextBox()
        Me.address2 = New System.Windows.Forms.TextBox()
        Me.address3 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(31, 247)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(196, 18)
        Me.Label7.TabIndex = 38
        Me.Label7.Text = "Postcode :"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(31, 217)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(196, 18)
        Me.Label6.TabIndex = 37
        Me.Label6.Text = "Denomination :"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(31, 189)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(196, 18)
        Me.Label5.TabIndex = 36
        Me.Label5.Text = "Phone Number :"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(20, 161)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(207, 18)
        Me.Label2.TabIndex = 33
        Me.Label2.Text = "(If Available) Email Address :"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'denomination
        '
        Me.denomination.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.denomination.FormattingEnabled = True
        Me.denomination.Location = New System.Drawing.Point(233, 213)
        Me.denomination.Name = "denomination"
        Me.denomination.Size = New System.Drawing.Size(420, 24)
        Me.denomination.TabIndex = 6
        '
        'postcode
        '
        Me.postcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.postcode.Location = New System.Drawing.Point(233, 243)
        Me.postcode.Name = "postcode"
        Me.postcode.Size = New System.Drawing.Size(420, 22)
        Me.postcode.TabIndex = 7
        '
        'phone
        '
        Me.phone.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.phone.Location = New System.Drawing.Point(233, 185)
        Me.phone.Name = "phone"
        Me.phone.Size = New System.Drawing.Size(420, 22)
        Me.phone.TabIndex = 5
        '
        'email_address
        '
        Me.email_address.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.email_address.Location = New System.Drawing.Point(233, 157)
        Me.email_address.Name = "email_address"
        Me.email_address.Size = New System.Drawing.Size(420, 22)
        Me.email_address.TabIndex = 4
        '
        'btn_close
        '
        Me.btn_close.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_close.Image = CType(resources.GetObject("btn_close.Image"), System.Drawing.Image)
        Me.btn_close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_close.Location = New System.Drawing.Point(315, 286)
        Me.btn_close.Name = "btn_close"
        Me.btn_close.Size = New System.Drawing.Size(166, 58)
        Me.btn_close.TabIndex = 9
        Me.btn_close.Text = "&Close"
        Me.btn_close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_close.UseVisualStyleBackColor = True
        '
        'btn_print
        '
        Me.btn_print.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_print.Image = CType(resources.GetObject("btn_print.Image"), System.Drawing.Image)
        Me.btn_print.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_print.Location = New System.Drawing.Point(487, 286)
        Me.btn_print.Name = "btn_print"
        Me.btn_print.Size = New System.Drawing.Size(166, 58)
        Me.btn_print.TabIndex = 8
        Me.btn_print.Text = "P&rint Details"
        Me.btn_print.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_print.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(92, 49)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(135, 18)
        Me.Label1.TabIndex = 39
        Me.Label1.Text = "Contact Name :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'contact
        '
        Me.contact.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.contact.Location = New System.Drawing.Point(233, 45)
        Me.contact.Name = "contact"
        Me.contact.Size = New System.Drawing.Size(420, 22)
        Me.contact.TabIndex = 0
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(92, 77)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(135, 18)
        Me.Label8.TabIndex = 41
        Me.Label8.Text = "Address :"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'address1
        '
        Me.address1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.address1.Location = New System.Drawing.Point(233, 73)
        Me.address1.Name = "address1"
        Me.address1.Size = New System.Drawing.Size(420, 22)
        Me.address1.TabIndex = 1
        '
        'address2
        '
        Me.address2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.address2.Location = New System.Drawing.Point(233, 101)
        Me.address2.Name = "address2"
        Me.address2.Size = New System.Drawing.Size(420, 22)
        Me.address2.TabIndex = 2
        '
        'address3
        '
        Me.address3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.address3.Location = New System.Drawing.Point(233, 129)
        Me.address3.Name = "address3"
        Me.address3.Size = New System.Drawing.Size(420, 22)
        Me.address3.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(19, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(569, 20)
        Me.Label3.TabIndex = 45
        Me.Label3.Text = "Before Printing out all the details you need to send us, we require the followin" &
    "g..."
        '
        'K_Post_Registration
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(677, 358)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.address3)
        Me.Controls.Add(Me.address2)
        Me.Controls.Add(Me.address1)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.contact)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.denomination)
        Me.Controls.Add(Me.postcode)
        Me.Controls.Add(Me.phone)
        Me.Controls.Add(Me.email_address)
        Me.Controls.Add(Me.btn_close)
        Me.Controls.Add(Me.btn_print)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "K_Post_Registration"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Registration Via Post"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label7 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents denomination As ComboBox
    Friend WithEvents postcode As TextBox
    Friend WithEvents phone As TextBox
    Friend WithEvents email_address As TextBox
    Friend WithEvents btn_close As Button
    Friend WithEvents btn_print As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents contact As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents address1 As TextBox
    Friend WithEvents address2 As TextBox
    Friend WithEvents address3 As TextBox
    Friend WithEvents Label3 As Label
End Class
