<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Q_Main_Menu_Registration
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Q_Main_Menu_Registration))
        Me.Label6 = New System.Windows.Forms.Label()
        Me.permanent_key = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.reg_key = New System.Windows.Forms.TextBox()
        Me.c_name = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Serial = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btn_apply = New System.Windows.Forms.Button()
        Me.btn_Close = New System.Windows.Forms.Button()
        Me.Btn_Print = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(482, 280)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(325, 18)
        Me.Label6.TabIndex = 61
        Me.Label6.Text = "(Only Required if you don’t have a permanent key)"
        '
        'permanent_key
        '
        Me.permanent_key.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.permanent_key.Location = New System.Drawing.Point(290, 305)
        Me.permanent_key.Name = "permanent_key"
        Me.permanent_key.Size = New System.Drawing.Size(186, 22)
        Me.permanent_key.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(73, 308)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(211, 18)
        Me.Label5.TabIndex = 59
        Me.Label5.Text = "Permanent Registration Key :"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(73, 280)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(211, 18)
        Me.Label4.TabIndex = 58
        Me.Label4.Text = "Temporary Registration Key :"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'reg_key
        '
        Me.reg_key.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.reg_key.Location = New System.Drawing.Point(290, 277)
        Me.reg_key.Name = "reg_key"
        Me.reg_key.Size = New System.Drawing.Size(186, 22)
        Me.reg_key.TabIndex = 3
        '
        'c_name
        '
        Me.c_name.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_name.Location = New System.Drawing.Point(290, 249)
        Me.c_name.Name = "c_name"
        Me.c_name.Size = New System.Drawing.Size(498, 22)
        Me.c_name.TabIndex = 2
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(114, 252)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(170, 18)
        Me.Label8.TabIndex = 55
        Me.Label8.Text = "Church Name Registered :"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Serial
        '
        Me.Serial.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Serial.Location = New System.Drawing.Point(290, 222)
        Me.Serial.Name = "Serial"
        Me.Serial.Size = New System.Drawing.Size(186, 22)
        Me.Serial.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(25, 224)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(259, 18)
        Me.Label3.TabIndex = 53
        Me.Label3.Text = "Serial Number found in installation box :"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btn_apply
        '
        Me.btn_apply.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_apply.Image = CType(resources.GetObject("btn_apply.Image"), System.Drawing.Image)
        Me.btn_apply.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_apply.Location = New System.Drawing.Point(336, 358)
        Me.btn_apply.Name = "btn_apply"
        Me.btn_apply.Size = New System.Drawing.Size(157, 43)
        Me.btn_apply.TabIndex = 5
        Me.btn_apply.Text = "Apply Registration"
        Me.btn_apply.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_apply.UseVisualStyleBackColor = True
        '
        'btn_Close
        '
        Me.btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Close.Image = CType(resources.GetObject("btn_Close.Image"), System.Drawing.Image)
        Me.btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Close.Location = New System.Drawing.Point(662, 358)
        Me.btn_Close.Name = "btn_Close"
        Me.btn_Close.Size = New System.Drawing.Size(157, 43)
        Me.btn_Close.TabIndex = 0
        Me.btn_Close.Text = "&Close"
        Me.btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Close.UseVisualStyleBackColor = True
        '
        'Btn_Print
        '
        Me.Btn_Print.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Print.Image = CType(resources.GetObject("Btn_Print.Image"), System.Drawing.Image)
        Me.Btn_Print.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Print.Location = New System.Drawing.Point(499, 358)
        Me.Btn_Print.Name = "Btn_Print"
        Me.Btn_Print.Size = New System.Drawing.Size(157, 43)
        Me.Btn_Print.TabIndex = 6
        Me.Btn_Print.Text = "Print Registration"
        Me.Btn_Print.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Print.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(28, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(791, 169)
        Me.Label1.TabIndex = 65
        Me.Label1.Text = resources.GetString("Label1.Text")
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape2, Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(849, 419)
        Me.ShapeContainer1.TabIndex = 66
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape2
        '
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 32
        Me.LineShape2.X2 = 827
        Me.LineShape2.Y1 = 443
        Me.LineShape2.Y2 = 443
        '
        'LineShape1
        '
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 31
        Me.LineShape1.X2 = 826
        Me.LineShape1.Y1 = 201
        Me.LineShape1.Y2 = 201
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(482, 307)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(333, 18)
        Me.Label2.TabIndex = 67
        Me.Label2.Text = "(This key is supplied after you have registered with us)"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(28, 472)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(800, 60)
        Me.Label7.TabIndex = 68
        Me.Label7.Text = resources.GetString("Label7.Text")
        '
        'Q_Main_Menu_Registration
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(849, 419)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Btn_Print)
        Me.Controls.Add(Me.btn_Close)
        Me.Controls.Add(Me.btn_apply)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.permanent_key)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.reg_key)
        Me.Controls.Add(Me.c_name)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Serial)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Q_Main_Menu_Registration"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pastoral Care Registration"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label6 As Label
    Friend WithEvents permanent_key As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents reg_key As TextBox
    Friend WithEvents c_name As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents Serial As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents btn_apply As Button
    Friend WithEvents btn_Close As Button
    Friend WithEvents Btn_Print As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents Label2 As Label
    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents Label7 As Label
End Class
