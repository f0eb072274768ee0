<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Email_Hidden_Fields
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Email_Hidden_Fields))
        Me.Label31 = New System.Windows.Forms.Label()
        Me.h_b_mobile = New System.Windows.Forms.CheckBox()
        Me.h_p_mobile = New System.Windows.Forms.CheckBox()
        Me.h_f_mobile = New System.Windows.Forms.CheckBox()
        Me.h_f_phone = New System.Windows.Forms.CheckBox()
        Me.h_b_fax = New System.Windows.Forms.CheckBox()
        Me.h_f_fax = New System.Windows.Forms.CheckBox()
        Me.h_B_email = New System.Windows.Forms.CheckBox()
        Me.h_f_email = New System.Windows.Forms.CheckBox()
        Me.h_p_email = New System.Windows.Forms.CheckBox()
        Me.h_postal_address = New System.Windows.Forms.CheckBox()
        Me.h_res_address = New System.Windows.Forms.CheckBox()
        Me.h_occupation = New System.Windows.Forms.CheckBox()
        Me.h_other_surname = New System.Windows.Forms.CheckBox()
        Me.h_middle = New System.Windows.Forms.CheckBox()
        Me.h_birth = New System.Windows.Forms.CheckBox()
        Me.h_title = New System.Windows.Forms.CheckBox()
        Me.h_preffer_name = New System.Windows.Forms.CheckBox()
        Me.Btn_close = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(12, 12)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(149, 16)
        Me.Label31.TabIndex = 63
        Me.Label31.Text = "Hidden fields to expose"
        '
        'h_b_mobile
        '
        Me.h_b_mobile.AutoSize = True
        Me.h_b_mobile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.h_b_mobile.Location = New System.Drawing.Point(464, 125)
        Me.h_b_mobile.Name = "h_b_mobile"
        Me.h_b_mobile.Size = New System.Drawing.Size(124, 20)
        Me.h_b_mobile.TabIndex = 17
        Me.h_b_mobile.Text = "Business Phone"
        Me.h_b_mobile.UseVisualStyleBackColor = True
        '
        'h_p_mobile
        '
        Me.h_p_mobile.AutoSize = True
        Me.h_p_mobile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.h_p_mobile.Location = New System.Drawing.Point(464, 99)
        Me.h_p_mobile.Name = "h_p_mobile"
        Me.h_p_mobile.Size = New System.Drawing.Size(125, 20)
        Me.h_p_mobile.TabIndex = 16
        Me.h_p_mobile.Text = "Personal Mobile"
        Me.h_p_mobile.UseVisualStyleBackColor = True
        '
        'h_f_mobile
        '
        Me.h_f_mobile.AutoSize = True
        Me.h_f_mobile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.h_f_mobile.Location = New System.Drawing.Point(464, 73)
        Me.h_f_mobile.Name = "h_f_mobile"
        Me.h_f_mobile.Size = New System.Drawing.Size(114, 20)
        Me.h_f_mobile.TabIndex = 15
        Me.h_f_mobile.Text = "Family Mobile "
        Me.h_f_mobile.UseVisualStyleBackColor = True
        '
        'h_f_phone
        '
        Me.h_f_phone.AutoSize = True
        Me.h_f_phone.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.h_f_phone.Location = New System.Drawing.Point(464, 47)
        Me.h_f_phone.Name = "h_f_phone"
        Me.h_f_phone.Size = New System.Drawing.Size(109, 20)
        Me.h_f_phone.TabIndex = 14
        Me.h_f_phone.Text = "Family Phone"
        Me.h_f_phone.UseVisualStyleBackColor = True
        '
        'h_b_fax
        '
        Me.h_b_fax.AutoSize = True
        Me.h_b_fax.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.h_b_fax.Location = New System.Drawing.Point(246, 151)
        Me.h_b_fax.Name = "h_b_fax"
        Me.h_b_fax.Size = New System.Drawing.Size(107, 20)
        Me.h_b_fax.TabIndex = 13
        Me.h_b_fax.Text = "Business Fax"
        Me.h_b_fax.UseVisualStyleBackColor = True
        '
        'h_f_fax
        '
        Me.h_f_fax.AutoSize = True
        Me.h_f_fax.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.h_f_fax.Location = New System.Drawing.Point(246, 125)
        Me.h_f_fax.Name = "h_f_fax"
        Me.h_f_fax.Size = New System.Drawing.Size(92, 20)
        Me.h_f_fax.TabIndex = 12
        Me.h_f_fax.Text = "Family Fax"
        Me.h_f_fax.UseVisualStyleBackColor = True
        '
        'h_B_email
        '
        Me.h_B_email.AutoSize = True
        Me.h_B_email.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.h_B_email.Location = New System.Drawing.Point(246, 99)
        Me.h_B_email.Name = "h_B_email"
        Me.h_B_email.Size = New System.Drawing.Size(118, 20)
        Me.h_B_email.TabIndex = 11
        Me.h_B_email.Text = "Business email"
        Me.h_B_email.UseVisualStyleBackColor = True
        '
        'h_f_email
        '
        Me.h_f_email.AutoSize = True
        Me.h_f_email.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.h_f_email.Location = New System.Drawing.Point(246, 73)
        Me.h_f_email.Name = "h_f_email"
        Me.h_f_email.Size = New System.Drawing.Size(104, 20)
        Me.h_f_email.TabIndex = 10
        Me.h_f_email.Text = "Family Email"
        Me.h_f_email.UseVisualStyleBackColor = True
        '
        'h_p_email
        '
        Me.h_p_email.AutoSize = True
        Me.h_p_email.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.h_p_email.Location = New System.Drawing.Point(246, 47)
        Me.h_p_email.Name = "h_p_email"
        Me.h_p_email.Size = New System.Drawing.Size(118, 20)
        Me.h_p_email.TabIndex = 9
        Me.h_p_email.Text = "Personal Email"
        Me.h_p_email.UseVisualStyleBackColor = True
        '
        'h_postal_address
        '
        Me.h_postal_address.AutoSize = True
        Me.h_postal_address.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.h_postal_address.Location = New System.Drawing.Point(24, 229)
        Me.h_postal_address.Name = "h_postal_address"
        Me.h_postal_address.Size = New System.Drawing.Size(119, 20)
        Me.h_postal_address.TabIndex = 8
        Me.h_postal_address.Text = "Postal Address"
        Me.h_postal_address.UseVisualStyleBackColor = True
        '
        'h_res_address
        '
        Me.h_res_address.AutoSize = True
        Me.h_res_address.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.h_res_address.Location = New System.Drawing.Point(24, 203)
        Me.h_res_address.Name = "h_res_address"
        Me.h_res_address.Size = New System.Drawing.Size(149, 20)
        Me.h_res_address.TabIndex = 7
        Me.h_res_address.Text = "Residential Address"
        Me.h_res_address.UseVisualStyleBackColor = True
        '
        'h_occupation
        '
        Me.h_occupation.AutoSize = True
        Me.h_occupation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.h_occupation.Location = New System.Drawing.Point(24, 177)
        Me.h_occupation.Name = "h_occupation"
        Me.h_occupation.Size = New System.Drawing.Size(95, 20)
        Me.h_occupation.TabIndex = 6
        Me.h_occupation.Text = "Occupation"
        Me.h_occupation.UseVisualStyleBackColor = True
        '
        'h_other_surname
        '
        Me.h_other_surname.AutoSize = True
        Me.h_other_surname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.h_other_surname.Location = New System.Drawing.Point(24, 151)
        Me.h_other_surname.Name = "h_other_surname"
        Me.h_other_surname.Size = New System.Drawing.Size(116, 20)
        Me.h_other_surname.TabIndex = 5
        Me.h_other_surname.Text = "Other Surname"
        Me.h_other_surname.UseVisualStyleBackColor = True
        '
        'h_middle
        '
        Me.h_middle.AutoSize = True
        Me.h_middle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.h_middle.Location = New System.Drawing.Point(24, 125)
        Me.h_middle.Name = "h_middle"
        Me.h_middle.Size = New System.Drawing.Size(108, 20)
        Me.h_middle.TabIndex = 4
        Me.h_middle.Text = "Middle Name"
        Me.h_middle.UseVisualStyleBackColor = True
        '
        'h_birth
        '
        Me.h_birth.AutoSize = True
        Me.h_birth.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.h_birth.Location = New System.Drawing.Point(24, 99)
        Me.h_birth.Name = "h_birth"
        Me.h_birth.Size = New System.Drawing.Size(85, 20)
        Me.h_birth.TabIndex = 3
        Me.h_birth.Text = "Birth Date"
        Me.h_birth.UseVisualStyleBackColor = True
        '
        'h_title
        '
        Me.h_title.AutoSize = True
        Me.h_title.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.h_title.Location = New System.Drawing.Point(24, 73)
        Me.h_title.Name = "h_title"
        Me.h_title.Size = New System.Drawing.Size(53, 20)
        Me.h_title.TabIndex = 2
        Me.h_title.Text = "Title"
        Me.h_title.UseVisualStyleBackColor = True
        '
        'h_preffer_name
        '
        Me.h_preffer_name.AutoSize = True
        Me.h_preffer_name.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.h_preffer_name.Location = New System.Drawing.Point(24, 47)
        Me.h_preffer_name.Name = "h_preffer_name"
        Me.h_preffer_name.Size = New System.Drawing.Size(160, 20)
        Me.h_preffer_name.TabIndex = 1
        Me.h_preffer_name.Text = "Preferred Given Name"
        Me.h_preffer_name.UseVisualStyleBackColor = True
        '
        'Btn_close
        '
        Me.Btn_close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_close.Image = CType(resources.GetObject("Btn_close.Image"), System.Drawing.Image)
        Me.Btn_close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_close.Location = New System.Drawing.Point(480, 264)
        Me.Btn_close.Name = "Btn_close"
        Me.Btn_close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_close.TabIndex = 0
        Me.Btn_close.Text = "&OK"
        Me.Btn_close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_close.UseVisualStyleBackColor = True
        '
        'Email_Hidden_Fields
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(602, 319)
        Me.ControlBox = False
        Me.Controls.Add(Me.Btn_close)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.h_b_mobile)
        Me.Controls.Add(Me.h_p_mobile)
        Me.Controls.Add(Me.h_f_mobile)
        Me.Controls.Add(Me.h_f_phone)
        Me.Controls.Add(Me.h_b_fax)
        Me.Controls.Add(Me.h_f_fax)
        Me.Controls.Add(Me.h_B_email)
        Me.Controls.Add(Me.h_f_email)
        Me.Controls.Add(Me.h_p_email)
        Me.Controls.Add(Me.h_postal_address)
        Me.Controls.Add(Me.h_res_address)
        Me.Controls.Add(Me.h_occupation)
        Me.Controls.Add(Me.h_other_surname)
        Me.Controls.Add(Me.h_middle)
        Me.Controls.Add(Me.h_birth)
        Me.Controls.Add(Me.h_title)
        Me.Controls.Add(Me.h_preffer_name)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Email_Hidden_Fields"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Hidden Fields"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label31 As Label
    Friend WithEvents h_b_mobile As CheckBox
    Friend WithEvents h_p_mobile As CheckBox
    Friend WithEvents h_f_mobile As CheckBox
    Friend WithEvents h_f_phone As CheckBox
    Friend WithEvents h_b_fax As CheckBox
    Friend WithEvents h_f_fax As CheckBox
    Friend WithEvents h_B_email As CheckBox
    Friend WithEvents h_f_email As CheckBox
    Friend WithEvents h_p_email As CheckBox
    Friend WithEvents h_postal_address As CheckBox
    Friend WithEvents h_res_address As CheckBox
    Friend WithEvents h_occupation As CheckBox
    Friend WithEvents h_other_surname As CheckBox
    Friend WithEvents h_middle As CheckBox
    Friend WithEvents h_birth As CheckBox
    Friend WithEvents h_title As CheckBox
    Friend WithEvents h_preffer_name As CheckBox
    Friend WithEvents Btn_close As Button
End Class
