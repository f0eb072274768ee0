<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class H_Final_Process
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(H_Final_Process))
        Me.Btn_Print = New System.Windows.Forms.Button()
        Me.btn_Online = New System.Windows.Forms.Button()
        Me.btn_web = New System.Windows.Forms.Button()
        Me.btn_Post = New System.Windows.Forms.Button()
        Me.btn_Enter = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.temp_l = New System.Windows.Forms.Label()
        Me.church_l = New System.Windows.Forms.Label()
        Me.serial_l = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Btn_Print
        '
        Me.Btn_Print.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Print.Image = CType(resources.GetObject("Btn_Print.Image"), System.Drawing.Image)
        Me.Btn_Print.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Print.Location = New System.Drawing.Point(580, 171)
        Me.Btn_Print.Name = "Btn_Print"
        Me.Btn_Print.Size = New System.Drawing.Size(213, 58)
        Me.Btn_Print.TabIndex = 0
        Me.Btn_Print.Text = "Print Registration"
        Me.Btn_Print.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Print.UseVisualStyleBackColor = True
        '
        'btn_Online
        '
        Me.btn_Online.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Online.Image = CType(resources.GetObject("btn_Online.Image"), System.Drawing.Image)
        Me.btn_Online.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Online.Location = New System.Drawing.Point(580, 252)
        Me.btn_Online.Name = "btn_Online"
        Me.btn_Online.Size = New System.Drawing.Size(213, 58)
        Me.btn_Online.TabIndex = 1
        Me.btn_Online.Text = "Online Registration"
        Me.btn_Online.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Online.UseVisualStyleBackColor = True
        '
        'btn_web
        '
        Me.btn_web.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_web.Image = CType(resources.GetObject("btn_web.Image"), System.Drawing.Image)
        Me.btn_web.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_web.Location = New System.Drawing.Point(580, 316)
        Me.btn_web.Name = "btn_web"
        Me.btn_web.Size = New System.Drawing.Size(213, 58)
        Me.btn_web.TabIndex = 2
        Me.btn_web.Text = "Web Registration"
        Me.btn_web.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_web.UseVisualStyleBackColor = True
        '
        'btn_Post
        '
        Me.btn_Post.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Post.Image = CType(resources.GetObject("btn_Post.Image"), System.Drawing.Image)
        Me.btn_Post.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Post.Location = New System.Drawing.Point(580, 380)
        Me.btn_Post.Name = "btn_Post"
        Me.btn_Post.Size = New System.Drawing.Size(213, 58)
        Me.btn_Post.TabIndex = 3
        Me.btn_Post.Text = "Post Registration"
        Me.btn_Post.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Post.UseVisualStyleBackColor = True
        '
        'btn_Enter
        '
        Me.btn_Enter.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Enter.Image = CType(resources.GetObject("btn_Enter.Image"), System.Drawing.Image)
        Me.btn_Enter.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Enter.Location = New System.Drawing.Point(581, 459)
        Me.btn_Enter.Name = "btn_Enter"
        Me.btn_Enter.Size = New System.Drawing.Size(213, 58)
        Me.btn_Enter.TabIndex = 4
        Me.btn_Enter.Text = "Enter Pastoral Care"
        Me.btn_Enter.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Enter.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.temp_l)
        Me.GroupBox1.Controls.Add(Me.church_l)
        Me.GroupBox1.Controls.Add(Me.serial_l)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(31, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(718, 96)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Registration Details"
        '
        'temp_l
        '
        Me.temp_l.Location = New System.Drawing.Point(210, 67)
        Me.temp_l.Name = "temp_l"
        Me.temp_l.Size = New System.Drawing.Size(485, 16)
        Me.temp_l.TabIndex = 5
        Me.temp_l.Text = "          "
        '
        'church_l
        '
        Me.church_l.Location = New System.Drawing.Point(210, 44)
        Me.church_l.Name = "church_l"
        Me.church_l.Size = New System.Drawing.Size(502, 16)
        Me.church_l.TabIndex = 4
        Me.church_l.Text = "      "
        '
        'serial_l
        '
        Me.serial_l.Location = New System.Drawing.Point(210, 22)
        Me.serial_l.Name = "serial_l"
        Me.serial_l.Size = New System.Drawing.Size(496, 19)
        Me.serial_l.TabIndex = 3
        Me.serial_l.Text = "       "
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(6, 64)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(196, 23)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Temporary Registration Key :"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(42, 41)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(160, 23)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Church Engraved Name :"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(42, 18)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(160, 23)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Serial Number :"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(27, 124)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(495, 20)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "To finish the registration process complete the following three steps..."
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(28, 162)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(526, 67)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Step 1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Print out your registratio" & _
    "n details, this is critical for any future installation of Pastoral Care."
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape2, Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(826, 528)
        Me.ShapeContainer1.TabIndex = 11
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape2
        '
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 27
        Me.LineShape2.X2 = 793
        Me.LineShape2.Y1 = 449
        Me.LineShape2.Y2 = 449
        '
        'LineShape1
        '
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 27
        Me.LineShape1.X2 = 793
        Me.LineShape1.Y1 = 239
        Me.LineShape1.Y2 = 239
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(28, 252)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(526, 144)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Step 2" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Choose a method for sendin" & _
    "g us your registration details, Online Registration is recommended" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "We will pr" & _
    "ocess and send back your permanent registration key once we receive your details." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(28, 459)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(526, 67)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Step 3" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "After the Registration has been" & _
    " completed you can now enter Pastoral Care"
        '
        'H_Final_Process
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(826, 528)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btn_Enter)
        Me.Controls.Add(Me.btn_Post)
        Me.Controls.Add(Me.btn_web)
        Me.Controls.Add(Me.btn_Online)
        Me.Controls.Add(Me.Btn_Print)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "H_Final_Process"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Final Process to Complete Registration"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Btn_Print As System.Windows.Forms.Button
    Friend WithEvents btn_Online As System.Windows.Forms.Button
    Friend WithEvents btn_web As System.Windows.Forms.Button
    Friend WithEvents btn_Post As System.Windows.Forms.Button
    Friend WithEvents btn_Enter As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents temp_l As System.Windows.Forms.Label
    Friend WithEvents church_l As System.Windows.Forms.Label
    Friend WithEvents serial_l As System.Windows.Forms.Label
End Class
