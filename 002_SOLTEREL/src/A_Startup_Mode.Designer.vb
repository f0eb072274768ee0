<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class A_Startup_Mode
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(A_Startup_Mode))
        Me.btn_Evaluation = New System.Windows.Forms.Button()
        Me.btn_purchased = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.SuspendLayout()
        '
        'btn_Evaluation
        '
        Me.btn_Evaluation.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Evaluation.Image = CType(resources.GetObject("btn_Evaluation.Image"), System.Drawing.Image)
        Me.btn_Evaluation.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Evaluation.Location = New System.Drawing.Point(18, 78)
        Me.btn_Evaluation.Name = "btn_Evaluation"
        Me.btn_Evaluation.Size = New System.Drawing.Size(266, 70)
        Me.btn_Evaluation.TabIndex = 0
        Me.btn_Evaluation.Text = "Evaluation Edition"
        Me.btn_Evaluation.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Evaluation.UseVisualStyleBackColor = True
        '
        'btn_purchased
        '
        Me.btn_purchased.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_purchased.Image = CType(resources.GetObject("btn_purchased.Image"), System.Drawing.Image)
        Me.btn_purchased.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_purchased.Location = New System.Drawing.Point(292, 78)
        Me.btn_purchased.Name = "btn_purchased"
        Me.btn_purchased.Size = New System.Drawing.Size(266, 70)
        Me.btn_purchased.TabIndex = 1
        Me.btn_purchased.Text = "Full / Upgrade Edition"
        Me.btn_purchased.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_purchased.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(14, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(552, 48)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "If you have purcahased the program and have your serial number provided to you vi" & _
    "a email then please choose the 'Full / Upgrade' Edition option."
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(569, 160)
        Me.ShapeContainer1.TabIndex = 3
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape1
        '
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 18
        Me.LineShape1.X2 = 556
        Me.LineShape1.Y1 = 59
        Me.LineShape1.Y2 = 59
        '
        'A_Startup_Mode
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(569, 160)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btn_purchased)
        Me.Controls.Add(Me.btn_Evaluation)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "A_Startup_Mode"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Edition to Activate"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btn_Evaluation As System.Windows.Forms.Button
    Friend WithEvents btn_purchased As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
End Class
