<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Family_Search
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Family_Search))
        Me.Address_Book = New System.Windows.Forms.ListBox()
        Me.btn_address_open = New System.Windows.Forms.Button()
        Me.btn_address_map = New System.Windows.Forms.Button()
        Me.btn_address_sms = New System.Windows.Forms.Button()
        Me.btn_address_email = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.address1 = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'Address_Book
        '
        Me.Address_Book.ColumnWidth = 160
        Me.Address_Book.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Address_Book.FormattingEnabled = True
        Me.Address_Book.ItemHeight = 16
        Me.Address_Book.Location = New System.Drawing.Point(12, 12)
        Me.Address_Book.MultiColumn = True
        Me.Address_Book.Name = "Address_Book"
        Me.Address_Book.Size = New System.Drawing.Size(735, 420)
        Me.Address_Book.TabIndex = 0
        '
        'btn_address_open
        '
        Me.btn_address_open.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_address_open.Image = CType(resources.GetObject("btn_address_open.Image"), System.Drawing.Image)
        Me.btn_address_open.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_address_open.Location = New System.Drawing.Point(755, 442)
        Me.btn_address_open.Name = "btn_address_open"
        Me.btn_address_open.Size = New System.Drawing.Size(105, 43)
        Me.btn_address_open.TabIndex = 1
        Me.btn_address_open.Text = "Open File"
        Me.btn_address_open.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_address_open.UseVisualStyleBackColor = True
        '
        'btn_address_map
        '
        Me.btn_address_map.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_address_map.Image = CType(resources.GetObject("btn_address_map.Image"), System.Drawing.Image)
        Me.btn_address_map.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_address_map.Location = New System.Drawing.Point(755, 110)
        Me.btn_address_map.Name = "btn_address_map"
        Me.btn_address_map.Size = New System.Drawing.Size(105, 43)
        Me.btn_address_map.TabIndex = 5
        Me.btn_address_map.Text = "Map"
        Me.btn_address_map.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_address_map.UseVisualStyleBackColor = True
        '
        'btn_address_sms
        '
        Me.btn_address_sms.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_address_sms.Image = CType(resources.GetObject("btn_address_sms.Image"), System.Drawing.Image)
        Me.btn_address_sms.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_address_sms.Location = New System.Drawing.Point(755, 12)
        Me.btn_address_sms.Name = "btn_address_sms"
        Me.btn_address_sms.Size = New System.Drawing.Size(105, 43)
        Me.btn_address_sms.TabIndex = 3
        Me.btn_address_sms.Text = "SMS"
        Me.btn_address_sms.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_address_sms.UseVisualStyleBackColor = True
        '
        'btn_address_email
        '
        Me.btn_address_email.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_address_email.Image = CType(resources.GetObject("btn_address_email.Image"), System.Drawing.Image)
        Me.btn_address_email.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_address_email.Location = New System.Drawing.Point(755, 61)
        Me.btn_address_email.Name = "btn_address_email"
        Me.btn_address_email.Size = New System.Drawing.Size(105, 43)
        Me.btn_address_email.TabIndex = 4
        Me.btn_address_email.Text = "Email"
        Me.btn_address_email.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_address_email.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.Location = New System.Drawing.Point(753, 491)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(107, 43)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "&Close"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.UseVisualStyleBackColor = True
        '
        'address1
        '
        Me.address1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.address1.Location = New System.Drawing.Point(12, 442)
        Me.address1.Multiline = True
        Me.address1.Name = "address1"
        Me.address1.ReadOnly = True
        Me.address1.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.address1.Size = New System.Drawing.Size(350, 93)
        Me.address1.TabIndex = 6
        '
        'Family_Search
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(869, 547)
        Me.Controls.Add(Me.address1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.btn_address_email)
        Me.Controls.Add(Me.btn_address_sms)
        Me.Controls.Add(Me.btn_address_map)
        Me.Controls.Add(Me.btn_address_open)
        Me.Controls.Add(Me.Address_Book)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Family_Search"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Family Search"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Address_Book As ListBox
    Friend WithEvents btn_address_open As Button
    Friend WithEvents btn_address_map As Button
    Friend WithEvents btn_address_sms As Button
    Friend WithEvents btn_address_email As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents address1 As TextBox
End Class
