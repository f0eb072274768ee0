<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Directory_Objects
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Directory_Objects))
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.Surname = New System.Windows.Forms.CheckBox()
        Me.Adults_combined = New System.Windows.Forms.CheckBox()
        Me.Primary = New System.Windows.Forms.CheckBox()
        Me.Secondary = New System.Windows.Forms.CheckBox()
        Me.Children = New System.Windows.Forms.CheckBox()
        Me.Address = New System.Windows.Forms.CheckBox()
        Me.Family_details = New System.Windows.Forms.CheckBox()
        Me.Personal_Details = New System.Windows.Forms.CheckBox()
        Me.Portrait = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(274, 311)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 9
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'Surname
        '
        Me.Surname.AutoSize = True
        Me.Surname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Surname.Location = New System.Drawing.Point(109, 53)
        Me.Surname.Name = "Surname"
        Me.Surname.Size = New System.Drawing.Size(81, 20)
        Me.Surname.TabIndex = 0
        Me.Surname.Text = "Surname"
        Me.Surname.UseVisualStyleBackColor = True
        '
        'Adults_combined
        '
        Me.Adults_combined.AutoSize = True
        Me.Adults_combined.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Adults_combined.Location = New System.Drawing.Point(109, 79)
        Me.Adults_combined.Name = "Adults_combined"
        Me.Adults_combined.Size = New System.Drawing.Size(164, 20)
        Me.Adults_combined.TabIndex = 1
        Me.Adults_combined.Text = "Adult names combined"
        Me.Adults_combined.UseVisualStyleBackColor = True
        '
        'Primary
        '
        Me.Primary.AutoSize = True
        Me.Primary.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Primary.Location = New System.Drawing.Point(109, 105)
        Me.Primary.Name = "Primary"
        Me.Primary.Size = New System.Drawing.Size(142, 20)
        Me.Primary.TabIndex = 2
        Me.Primary.Text = "Primary adult name"
        Me.Primary.UseVisualStyleBackColor = True
        '
        'Secondary
        '
        Me.Secondary.AutoSize = True
        Me.Secondary.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Secondary.Location = New System.Drawing.Point(109, 131)
        Me.Secondary.Name = "Secondary"
        Me.Secondary.Size = New System.Drawing.Size(162, 20)
        Me.Secondary.TabIndex = 3
        Me.Secondary.Text = "Secondary adult name"
        Me.Secondary.UseVisualStyleBackColor = True
        '
        'Children
        '
        Me.Children.AutoSize = True
        Me.Children.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Children.Location = New System.Drawing.Point(109, 157)
        Me.Children.Name = "Children"
        Me.Children.Size = New System.Drawing.Size(120, 20)
        Me.Children.TabIndex = 4
        Me.Children.Text = "Children names"
        Me.Children.UseVisualStyleBackColor = True
        '
        'Address
        '
        Me.Address.AutoSize = True
        Me.Address.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Address.Location = New System.Drawing.Point(109, 183)
        Me.Address.Name = "Address"
        Me.Address.Size = New System.Drawing.Size(78, 20)
        Me.Address.TabIndex = 5
        Me.Address.Text = "Address"
        Me.Address.UseVisualStyleBackColor = True
        '
        'Family_details
        '
        Me.Family_details.AutoSize = True
        Me.Family_details.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Family_details.Location = New System.Drawing.Point(109, 209)
        Me.Family_details.Name = "Family_details"
        Me.Family_details.Size = New System.Drawing.Size(289, 20)
        Me.Family_details.TabIndex = 6
        Me.Family_details.Text = "Family Details (Phone - Mobile - Email - Fax)"
        Me.Family_details.UseVisualStyleBackColor = True
        '
        'Personal_Details
        '
        Me.Personal_Details.AutoSize = True
        Me.Personal_Details.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Personal_Details.Location = New System.Drawing.Point(109, 235)
        Me.Personal_Details.Name = "Personal_Details"
        Me.Personal_Details.Size = New System.Drawing.Size(126, 20)
        Me.Personal_Details.TabIndex = 7
        Me.Personal_Details.Text = "Personal Details"
        Me.Personal_Details.UseVisualStyleBackColor = True
        '
        'Portrait
        '
        Me.Portrait.AutoSize = True
        Me.Portrait.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Portrait.Location = New System.Drawing.Point(109, 261)
        Me.Portrait.Name = "Portrait"
        Me.Portrait.Size = New System.Drawing.Size(69, 20)
        Me.Portrait.TabIndex = 8
        Me.Portrait.Text = "Portrait"
        Me.Portrait.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(22, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(114, 16)
        Me.Label1.TabIndex = 52
        Me.Label1.Text = "Available Objects"
        '
        'Directory_Objects
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(408, 365)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Portrait)
        Me.Controls.Add(Me.Personal_Details)
        Me.Controls.Add(Me.Family_details)
        Me.Controls.Add(Me.Address)
        Me.Controls.Add(Me.Children)
        Me.Controls.Add(Me.Secondary)
        Me.Controls.Add(Me.Primary)
        Me.Controls.Add(Me.Adults_combined)
        Me.Controls.Add(Me.Surname)
        Me.Controls.Add(Me.Btn_Close)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Directory_Objects"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Objects"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Btn_Close As Button
    Friend WithEvents Surname As CheckBox
    Friend WithEvents Adults_combined As CheckBox
    Friend WithEvents Primary As CheckBox
    Friend WithEvents Secondary As CheckBox
    Friend WithEvents Children As CheckBox
    Friend WithEvents Address As CheckBox
    Friend WithEvents Family_details As CheckBox
    Friend WithEvents Personal_Details As CheckBox
    Friend WithEvents Portrait As CheckBox
    Friend WithEvents Label1 As Label
End Class
