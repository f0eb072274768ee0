<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class N_Temporary_Registration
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(N_Temporary_Registration))
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btn_Post = New System.Windows.Forms.Button()
        Me.btn_web = New System.Windows.Forms.Button()
        Me.btn_Online = New System.Windows.Forms.Button()
        Me.btn_Enter = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(26, 158)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(857, 44)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = resources.GetString("Label3.Text")
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(26, 60)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(857, 91)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = resources.GetString("Label2.Text")
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(25, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(857, 27)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Registration has Successfully been Completed!"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(26, 211)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(857, 44)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = resources.GetString("Label4.Text")
        '
        'btn_Post
        '
        Me.btn_Post.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Post.Image = CType(resources.GetObject("btn_Post.Image"), System.Drawing.Image)
        Me.btn_Post.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Post.Location = New System.Drawing.Point(451, 268)
        Me.btn_Post.Name = "btn_Post"
        Me.btn_Post.Size = New System.Drawing.Size(213, 58)
        Me.btn_Post.TabIndex = 2
        Me.btn_Post.Text = "Post Registration"
        Me.btn_Post.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Post.UseVisualStyleBackColor = True
        '
        'btn_web
        '
        Me.btn_web.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_web.Image = CType(resources.GetObject("btn_web.Image"), System.Drawing.Image)
        Me.btn_web.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_web.Location = New System.Drawing.Point(232, 268)
        Me.btn_web.Name = "btn_web"
        Me.btn_web.Size = New System.Drawing.Size(213, 58)
        Me.btn_web.TabIndex = 1
        Me.btn_web.Text = "Web Registration"
        Me.btn_web.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_web.UseVisualStyleBackColor = True
        '
        'btn_Online
        '
        Me.btn_Online.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Online.Image = CType(resources.GetObject("btn_Online.Image"), System.Drawing.Image)
        Me.btn_Online.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Online.Location = New System.Drawing.Point(13, 268)
        Me.btn_Online.Name = "btn_Online"
        Me.btn_Online.Size = New System.Drawing.Size(213, 58)
        Me.btn_Online.TabIndex = 0
        Me.btn_Online.Text = "Online Registration"
        Me.btn_Online.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Online.UseVisualStyleBackColor = True
        '
        'btn_Enter
        '
        Me.btn_Enter.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Enter.Image = CType(resources.GetObject("btn_Enter.Image"), System.Drawing.Image)
        Me.btn_Enter.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Enter.Location = New System.Drawing.Point(670, 268)
        Me.btn_Enter.Name = "btn_Enter"
        Me.btn_Enter.Size = New System.Drawing.Size(213, 58)
        Me.btn_Enter.TabIndex = 3
        Me.btn_Enter.Text = "Enter Pastoral Care"
        Me.btn_Enter.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Enter.UseVisualStyleBackColor = True
        '
        'N_Temporary_Registration
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(894, 338)
        Me.ControlBox = False
        Me.Controls.Add(Me.btn_Enter)
        Me.Controls.Add(Me.btn_Post)
        Me.Controls.Add(Me.btn_web)
        Me.Controls.Add(Me.btn_Online)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "N_Temporary_Registration"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Temporary Registration Complete"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btn_Post As System.Windows.Forms.Button
    Friend WithEvents btn_web As System.Windows.Forms.Button
    Friend WithEvents btn_Online As System.Windows.Forms.Button
    Friend WithEvents btn_Enter As System.Windows.Forms.Button
End Class
