<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Registration_DorraNor_Evaluation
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Registration_DorraNor_Evaluation))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.btn_Evaluate = New System.Windows.Forms.Button()
        Me.btn_Purchase = New System.Windows.Forms.Button()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 101)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(620, 207)
        Me.Label1.TabIndex = 66
        Me.Label1.Text = resources.GetString("Label1.Text")
        Me.Label1.Visible = False
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(14, 101)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(620, 215)
        Me.Label2.TabIndex = 67
        Me.Label2.Text = resources.GetString("Label2.Text")
        Me.Label2.Visible = False
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(14, 119)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(620, 189)
        Me.Label3.TabIndex = 68
        Me.Label3.Text = resources.GetString("Label3.Text")
        Me.Label3.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(317, 76)
        Me.PictureBox2.TabIndex = 69
        Me.PictureBox2.TabStop = False
        '
        'btn_Evaluate
        '
        Me.btn_Evaluate.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Evaluate.Image = CType(resources.GetObject("btn_Evaluate.Image"), System.Drawing.Image)
        Me.btn_Evaluate.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Evaluate.Location = New System.Drawing.Point(442, 319)
        Me.btn_Evaluate.Name = "btn_Evaluate"
        Me.btn_Evaluate.Size = New System.Drawing.Size(190, 58)
        Me.btn_Evaluate.TabIndex = 74
        Me.btn_Evaluate.Text = "Evaluate Program"
        Me.btn_Evaluate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Evaluate.UseVisualStyleBackColor = True
        '
        'btn_Purchase
        '
        Me.btn_Purchase.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Purchase.Image = CType(resources.GetObject("btn_Purchase.Image"), System.Drawing.Image)
        Me.btn_Purchase.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Purchase.Location = New System.Drawing.Point(246, 319)
        Me.btn_Purchase.Name = "btn_Purchase"
        Me.btn_Purchase.Size = New System.Drawing.Size(190, 58)
        Me.btn_Purchase.TabIndex = 73
        Me.btn_Purchase.Text = "Purchase Now"
        Me.btn_Purchase.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Purchase.UseVisualStyleBackColor = True
        '
        'Registration_DorraNor_Evaluation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(646, 383)
        Me.Controls.Add(Me.btn_Evaluate)
        Me.Controls.Add(Me.btn_Purchase)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Registration_DorraNor_Evaluation"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pastoral Care Cloud Host"
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents btn_Evaluate As System.Windows.Forms.Button
    Friend WithEvents btn_Purchase As System.Windows.Forms.Button
End Class
