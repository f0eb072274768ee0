<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class B_Registration_Option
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(B_Registration_Option))
        Me.Btn_Create = New System.Windows.Forms.Button()
        Me.btn_existing = New System.Windows.Forms.Button()
        Me.btn_Return = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.SuspendLayout()
        '
        'Btn_Create
        '
        Me.Btn_Create.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Create.Image = CType(resources.GetObject("Btn_Create.Image"), System.Drawing.Image)
        Me.Btn_Create.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Create.Location = New System.Drawing.Point(46, 25)
        Me.Btn_Create.Name = "Btn_Create"
        Me.Btn_Create.Size = New System.Drawing.Size(266, 70)
        Me.Btn_Create.TabIndex = 0
        Me.Btn_Create.Text = "Create New Registration"
        Me.Btn_Create.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Create.UseVisualStyleBackColor = True
        '
        'btn_existing
        '
        Me.btn_existing.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_existing.Image = CType(resources.GetObject("btn_existing.Image"), System.Drawing.Image)
        Me.btn_existing.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_existing.Location = New System.Drawing.Point(46, 108)
        Me.btn_existing.Name = "btn_existing"
        Me.btn_existing.Size = New System.Drawing.Size(266, 70)
        Me.btn_existing.TabIndex = 1
        Me.btn_existing.Text = "Enter Existing Registration"
        Me.btn_existing.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_existing.UseVisualStyleBackColor = True
        '
        'btn_Return
        '
        Me.btn_Return.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Return.Image = CType(resources.GetObject("btn_Return.Image"), System.Drawing.Image)
        Me.btn_Return.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Return.Location = New System.Drawing.Point(12, 209)
        Me.btn_Return.Name = "btn_Return"
        Me.btn_Return.Size = New System.Drawing.Size(107, 58)
        Me.btn_Return.TabIndex = 6
        Me.btn_Return.Text = "Back"
        Me.btn_Return.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Return.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(329, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(294, 73)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Use Create New Registration if you have not already registered your version of Pa" & _
    "storal Care. After registration you will receive a permanent registration key vi" & _
    "a email."
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(329, 108)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(274, 73)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "If you have previously set up an edition of Pastoral Care and have either your te" & _
    "mporary key or permanent key then use the Enter Existing Registration option."
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(628, 278)
        Me.ShapeContainer1.TabIndex = 9
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape1
        '
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 329
        Me.LineShape1.X2 = 599
        Me.LineShape1.Y1 = 100
        Me.LineShape1.Y2 = 100
        '
        'B_Registration_Option
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(628, 278)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btn_Return)
        Me.Controls.Add(Me.btn_existing)
        Me.Controls.Add(Me.Btn_Create)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "B_Registration_Option"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Registration Option"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Btn_Create As System.Windows.Forms.Button
    Friend WithEvents btn_existing As System.Windows.Forms.Button
    Friend WithEvents btn_Return As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
End Class
