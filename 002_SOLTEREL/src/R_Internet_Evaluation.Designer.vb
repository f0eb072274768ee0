<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class R_Internet_Evaluation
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(R_Internet_Evaluation))
        Me.btn_Enter = New System.Windows.Forms.Button()
        Me.btn_Post = New System.Windows.Forms.Button()
        Me.btn_web = New System.Windows.Forms.Button()
        Me.btn_Online = New System.Windows.Forms.Button()
        Me.TextControl1 = New TXTextControl.TextControl()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btn_Enter
        '
        Me.btn_Enter.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Enter.Image = CType(resources.GetObject("btn_Enter.Image"), System.Drawing.Image)
        Me.btn_Enter.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Enter.Location = New System.Drawing.Point(797, 597)
        Me.btn_Enter.Name = "btn_Enter"
        Me.btn_Enter.Size = New System.Drawing.Size(201, 58)
        Me.btn_Enter.TabIndex = 3
        Me.btn_Enter.Text = "Enter Pastoral Care"
        Me.btn_Enter.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Enter.UseVisualStyleBackColor = True
        '
        'btn_Post
        '
        Me.btn_Post.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Post.Image = CType(resources.GetObject("btn_Post.Image"), System.Drawing.Image)
        Me.btn_Post.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Post.Location = New System.Drawing.Point(797, 135)
        Me.btn_Post.Name = "btn_Post"
        Me.btn_Post.Size = New System.Drawing.Size(201, 58)
        Me.btn_Post.TabIndex = 2
        Me.btn_Post.Text = "P&rint"
        Me.btn_Post.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Post.UseVisualStyleBackColor = True
        '
        'btn_web
        '
        Me.btn_web.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_web.Image = CType(resources.GetObject("btn_web.Image"), System.Drawing.Image)
        Me.btn_web.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_web.Location = New System.Drawing.Point(797, 71)
        Me.btn_web.Name = "btn_web"
        Me.btn_web.Size = New System.Drawing.Size(201, 58)
        Me.btn_web.TabIndex = 1
        Me.btn_web.Text = "New Features"
        Me.btn_web.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_web.UseVisualStyleBackColor = True
        '
        'btn_Online
        '
        Me.btn_Online.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Online.Image = CType(resources.GetObject("btn_Online.Image"), System.Drawing.Image)
        Me.btn_Online.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Online.Location = New System.Drawing.Point(797, 7)
        Me.btn_Online.Name = "btn_Online"
        Me.btn_Online.Size = New System.Drawing.Size(201, 58)
        Me.btn_Online.TabIndex = 0
        Me.btn_Online.Text = "Introduction"
        Me.btn_Online.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Online.UseVisualStyleBackColor = True
        '
        'TextControl1
        '
        Me.TextControl1.EditMode = TXTextControl.EditMode.ReadOnly
        Me.TextControl1.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.TextControl1.Location = New System.Drawing.Point(12, 2)
        Me.TextControl1.Name = "TextControl1"
        Me.TextControl1.PageSize.Height = 1100.0R
        Me.TextControl1.PageSize.Width = 800.0R
        Me.TextControl1.Size = New System.Drawing.Size(776, 691)
        Me.TextControl1.TabIndex = 4
        Me.TextControl1.ViewMode = TXTextControl.ViewMode.Normal
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(797, 337)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(201, 219)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 21
        Me.PictureBox1.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Location = New System.Drawing.Point(-2, 2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(45, 726)
        Me.Panel1.TabIndex = 22
        '
        'R_Internet_Evaluation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 691)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.TextControl1)
        Me.Controls.Add(Me.btn_Enter)
        Me.Controls.Add(Me.btn_Post)
        Me.Controls.Add(Me.btn_web)
        Me.Controls.Add(Me.btn_Online)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "R_Internet_Evaluation"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Evaluation Information"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btn_Enter As System.Windows.Forms.Button
    Friend WithEvents btn_Post As System.Windows.Forms.Button
    Friend WithEvents btn_web As System.Windows.Forms.Button
    Friend WithEvents btn_Online As System.Windows.Forms.Button
    Friend WithEvents TextControl1 As TXTextControl.TextControl
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
End Class
