<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Custom_Properties_Logo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Custom_Properties_Logo))
        Me.btn_add_logo = New System.Windows.Forms.Button()
        Me.current_logo = New System.Windows.Forms.PictureBox()
        Me.Logo_listbox = New System.Windows.Forms.ListBox()
        Me.btn_delete_logo = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Btn_Close = New System.Windows.Forms.Button()
        CType(Me.current_logo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btn_add_logo
        '
        Me.btn_add_logo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_add_logo.Image = CType(resources.GetObject("btn_add_logo.Image"), System.Drawing.Image)
        Me.btn_add_logo.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_add_logo.Location = New System.Drawing.Point(305, 277)
        Me.btn_add_logo.Name = "btn_add_logo"
        Me.btn_add_logo.Size = New System.Drawing.Size(110, 43)
        Me.btn_add_logo.TabIndex = 2
        Me.btn_add_logo.Text = "Add"
        Me.btn_add_logo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_add_logo.UseVisualStyleBackColor = True
        '
        'current_logo
        '
        Me.current_logo.BackColor = System.Drawing.SystemColors.Control
        Me.current_logo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.current_logo.Location = New System.Drawing.Point(315, 32)
        Me.current_logo.Name = "current_logo"
        Me.current_logo.Size = New System.Drawing.Size(216, 133)
        Me.current_logo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.current_logo.TabIndex = 78
        Me.current_logo.TabStop = False
        '
        'Logo_listbox
        '
        Me.Logo_listbox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Logo_listbox.FormattingEnabled = True
        Me.Logo_listbox.ItemHeight = 16
        Me.Logo_listbox.Location = New System.Drawing.Point(11, 32)
        Me.Logo_listbox.Name = "Logo_listbox"
        Me.Logo_listbox.Size = New System.Drawing.Size(286, 228)
        Me.Logo_listbox.Sorted = True
        Me.Logo_listbox.TabIndex = 0
        '
        'btn_delete_logo
        '
        Me.btn_delete_logo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_delete_logo.Image = CType(resources.GetObject("btn_delete_logo.Image"), System.Drawing.Image)
        Me.btn_delete_logo.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_delete_logo.Location = New System.Drawing.Point(189, 277)
        Me.btn_delete_logo.Name = "btn_delete_logo"
        Me.btn_delete_logo.Size = New System.Drawing.Size(110, 43)
        Me.btn_delete_logo.TabIndex = 3
        Me.btn_delete_logo.Text = "&Delete"
        Me.btn_delete_logo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_delete_logo.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(312, 13)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(84, 16)
        Me.Label12.TabIndex = 81
        Me.Label12.Text = "Current Logo"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(109, 16)
        Me.Label1.TabIndex = 82
        Me.Label1.Text = "Available Logo's"
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button3.Location = New System.Drawing.Point(78, 277)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(105, 43)
        Me.Button3.TabIndex = 4
        Me.Button3.Text = "&Help"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(421, 277)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 1
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'Custom_Properties_Logo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(548, 332)
        Me.Controls.Add(Me.Btn_Close)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.btn_delete_logo)
        Me.Controls.Add(Me.Logo_listbox)
        Me.Controls.Add(Me.current_logo)
        Me.Controls.Add(Me.btn_add_logo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Custom_Properties_Logo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "195"
        Me.Text = "Logo"
        CType(Me.current_logo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_add_logo As System.Windows.Forms.Button
    Friend WithEvents current_logo As System.Windows.Forms.PictureBox
    Friend WithEvents Logo_listbox As System.Windows.Forms.ListBox
    Friend WithEvents btn_delete_logo As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
End Class
