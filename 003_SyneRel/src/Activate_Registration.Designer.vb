<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Activate_Registration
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Activate_Registration))
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btn_apply = New System.Windows.Forms.Button()
        Me.btn_Close = New System.Windows.Forms.Button()
        Me.Key = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.User_Label = New System.Windows.Forms.Label()
        Me.p_key = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(12, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(645, 75)
        Me.Label3.TabIndex = 69
        Me.Label3.Text = resources.GetString("Label3.Text")
        '
        'btn_apply
        '
        Me.btn_apply.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_apply.Image = CType(resources.GetObject("btn_apply.Image"), System.Drawing.Image)
        Me.btn_apply.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_apply.Location = New System.Drawing.Point(218, 145)
        Me.btn_apply.Name = "btn_apply"
        Me.btn_apply.Size = New System.Drawing.Size(157, 43)
        Me.btn_apply.TabIndex = 70
        Me.btn_apply.Text = "Apply Registration"
        Me.btn_apply.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_apply.UseVisualStyleBackColor = True
        '
        'btn_Close
        '
        Me.btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Close.Image = CType(resources.GetObject("btn_Close.Image"), System.Drawing.Image)
        Me.btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Close.Location = New System.Drawing.Point(381, 145)
        Me.btn_Close.Name = "btn_Close"
        Me.btn_Close.Size = New System.Drawing.Size(157, 43)
        Me.btn_Close.TabIndex = 71
        Me.btn_Close.Text = "&Close"
        Me.btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Close.UseVisualStyleBackColor = True
        '
        'Key
        '
        Me.Key.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Key.Location = New System.Drawing.Point(218, 98)
        Me.Key.MaxLength = 50
        Me.Key.Name = "Key"
        Me.Key.Size = New System.Drawing.Size(186, 22)
        Me.Key.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(58, 101)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(154, 18)
        Me.Label1.TabIndex = 73
        Me.Label1.Text = "Cloud Registration Key"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'User_Label
        '
        Me.User_Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.User_Label.ForeColor = System.Drawing.Color.Navy
        Me.User_Label.Location = New System.Drawing.Point(215, 123)
        Me.User_Label.Name = "User_Label"
        Me.User_Label.Size = New System.Drawing.Size(336, 20)
        Me.User_Label.TabIndex = 74
        Me.User_Label.Text = "Current License Allows for Unlimited Computers"
        Me.User_Label.Visible = False
        '
        'p_key
        '
        Me.p_key.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.p_key.ForeColor = System.Drawing.Color.Navy
        Me.p_key.Location = New System.Drawing.Point(215, 74)
        Me.p_key.Name = "p_key"
        Me.p_key.Size = New System.Drawing.Size(336, 20)
        Me.p_key.TabIndex = 75
        Me.p_key.Text = "Current License Allows for Unlimited Computers"
        Me.p_key.Visible = False
        '
        'Activate_Registration
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(669, 197)
        Me.Controls.Add(Me.p_key)
        Me.Controls.Add(Me.User_Label)
        Me.Controls.Add(Me.Key)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btn_Close)
        Me.Controls.Add(Me.btn_apply)
        Me.Controls.Add(Me.Label3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Activate_Registration"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Registration"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label3 As Label
    Friend WithEvents btn_apply As Button
    Friend WithEvents btn_Close As Button
    Friend WithEvents Key As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents User_Label As System.Windows.Forms.Label
    Friend WithEvents p_key As System.Windows.Forms.Label
End Class
