<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class S_Web_Purchase_Intro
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(S_Web_Purchase_Intro))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btn_purchased = New System.Windows.Forms.Button()
        Me.btn_Evaluation = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(22, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(524, 98)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = resources.GetString("Label1.Text")
        '
        'btn_purchased
        '
        Me.btn_purchased.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_purchased.Image = CType(resources.GetObject("btn_purchased.Image"), System.Drawing.Image)
        Me.btn_purchased.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_purchased.Location = New System.Drawing.Point(153, 128)
        Me.btn_purchased.Name = "btn_purchased"
        Me.btn_purchased.Size = New System.Drawing.Size(266, 70)
        Me.btn_purchased.TabIndex = 0
        Me.btn_purchased.Text = "Have Serial Number"
        Me.btn_purchased.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_purchased.UseVisualStyleBackColor = True
        '
        'btn_Evaluation
        '
        Me.btn_Evaluation.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Evaluation.Image = CType(resources.GetObject("btn_Evaluation.Image"), System.Drawing.Image)
        Me.btn_Evaluation.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Evaluation.Location = New System.Drawing.Point(153, 219)
        Me.btn_Evaluation.Name = "btn_Evaluation"
        Me.btn_Evaluation.Size = New System.Drawing.Size(266, 70)
        Me.btn_Evaluation.TabIndex = 1
        Me.btn_Evaluation.Text = "Waiting for Serial Number"
        Me.btn_Evaluation.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Evaluation.UseVisualStyleBackColor = True
        '
        'S_Web_Purchase_Intro
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(571, 320)
        Me.ControlBox = False
        Me.Controls.Add(Me.btn_purchased)
        Me.Controls.Add(Me.btn_Evaluation)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "S_Web_Purchase_Intro"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Activation Required"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btn_purchased As System.Windows.Forms.Button
    Friend WithEvents btn_Evaluation As System.Windows.Forms.Button
End Class
