<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Custom_letter_dont_print_if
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Custom_letter_dont_print_if))
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Primary = New System.Windows.Forms.CheckBox()
        Me.Secondary = New System.Windows.Forms.CheckBox()
        Me.Primary_Spouse = New System.Windows.Forms.CheckBox()
        Me.Primary_title = New System.Windows.Forms.CheckBox()
        Me.Secondary_title = New System.Windows.Forms.CheckBox()
        Me.Children = New System.Windows.Forms.CheckBox()
        Me.Address = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(239, 203)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 7
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(40, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(272, 44)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Do NOT print the letter if one of the following objects doesnt exist in the fami" &
    "ly file"
        '
        'Primary
        '
        Me.Primary.AutoSize = True
        Me.Primary.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Primary.Location = New System.Drawing.Point(21, 203)
        Me.Primary.Name = "Primary"
        Me.Primary.Size = New System.Drawing.Size(113, 20)
        Me.Primary.TabIndex = 0
        Me.Primary.Text = "Primary Name"
        Me.Primary.UseVisualStyleBackColor = True
        Me.Primary.Visible = False
        '
        'Secondary
        '
        Me.Secondary.AutoSize = True
        Me.Secondary.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Secondary.Location = New System.Drawing.Point(108, 56)
        Me.Secondary.Name = "Secondary"
        Me.Secondary.Size = New System.Drawing.Size(133, 20)
        Me.Secondary.TabIndex = 1
        Me.Secondary.Text = "Secondary Name"
        Me.Secondary.UseVisualStyleBackColor = True
        '
        'Primary_Spouse
        '
        Me.Primary_Spouse.AutoSize = True
        Me.Primary_Spouse.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Primary_Spouse.Location = New System.Drawing.Point(21, 229)
        Me.Primary_Spouse.Name = "Primary_Spouse"
        Me.Primary_Spouse.Size = New System.Drawing.Size(175, 20)
        Me.Primary_Spouse.TabIndex = 2
        Me.Primary_Spouse.Text = "Primary && Spouse Name"
        Me.Primary_Spouse.UseVisualStyleBackColor = True
        Me.Primary_Spouse.Visible = False
        '
        'Primary_title
        '
        Me.Primary_title.AutoSize = True
        Me.Primary_title.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Primary_title.Location = New System.Drawing.Point(108, 82)
        Me.Primary_title.Name = "Primary_title"
        Me.Primary_title.Size = New System.Drawing.Size(102, 20)
        Me.Primary_title.TabIndex = 3
        Me.Primary_title.Text = "Primary Title"
        Me.Primary_title.UseVisualStyleBackColor = True
        '
        'Secondary_title
        '
        Me.Secondary_title.AutoSize = True
        Me.Secondary_title.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Secondary_title.Location = New System.Drawing.Point(108, 108)
        Me.Secondary_title.Name = "Secondary_title"
        Me.Secondary_title.Size = New System.Drawing.Size(122, 20)
        Me.Secondary_title.TabIndex = 4
        Me.Secondary_title.Text = "Secondary Title"
        Me.Secondary_title.UseVisualStyleBackColor = True
        '
        'Children
        '
        Me.Children.AutoSize = True
        Me.Children.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Children.Location = New System.Drawing.Point(108, 134)
        Me.Children.Name = "Children"
        Me.Children.Size = New System.Drawing.Size(133, 20)
        Me.Children.TabIndex = 5
        Me.Children.Text = "Children's Names"
        Me.Children.UseVisualStyleBackColor = True
        '
        'Address
        '
        Me.Address.AutoSize = True
        Me.Address.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Address.Location = New System.Drawing.Point(108, 160)
        Me.Address.Name = "Address"
        Me.Address.Size = New System.Drawing.Size(78, 20)
        Me.Address.TabIndex = 6
        Me.Address.Text = "Address"
        Me.Address.UseVisualStyleBackColor = True
        '
        'Custom_letter_dont_print_if
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(361, 254)
        Me.ControlBox = False
        Me.Controls.Add(Me.Address)
        Me.Controls.Add(Me.Children)
        Me.Controls.Add(Me.Secondary_title)
        Me.Controls.Add(Me.Primary_title)
        Me.Controls.Add(Me.Primary_Spouse)
        Me.Controls.Add(Me.Secondary)
        Me.Controls.Add(Me.Primary)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Btn_Close)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Custom_letter_dont_print_if"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Dont Print If..."
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Btn_Close As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents Primary As CheckBox
    Friend WithEvents Secondary As CheckBox
    Friend WithEvents Primary_Spouse As CheckBox
    Friend WithEvents Primary_title As CheckBox
    Friend WithEvents Secondary_title As CheckBox
    Friend WithEvents Children As CheckBox
    Friend WithEvents Address As CheckBox
End Class
