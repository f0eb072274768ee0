<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class E_Sign_PIN_Pickup
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(E_Sign_PIN_Pickup))
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Pin_Text = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Opn_In = New System.Windows.Forms.RadioButton()
        Me.Opn_out = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.Btn_Process = New System.Windows.Forms.Button()
        Me.Btn_Admin = New System.Windows.Forms.Button()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(223, 62)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(377, 20)
        Me.Label2.TabIndex = 34
        Me.Label2.Text = "Once entered request them to press the Enter Key."
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Pin_Text
        '
        Me.Pin_Text.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pin_Text.Location = New System.Drawing.Point(264, 159)
        Me.Pin_Text.MaxLength = 30
        Me.Pin_Text.Name = "Pin_Text"
        Me.Pin_Text.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.Pin_Text.Size = New System.Drawing.Size(228, 35)
        Me.Pin_Text.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(223, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(377, 20)
        Me.Label1.TabIndex = 33
        Me.Label1.Text = "Request the Pickup Person to enter their P.I.N. Now."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Opn_In
        '
        Me.Opn_In.AutoSize = True
        Me.Opn_In.Checked = True
        Me.Opn_In.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Opn_In.Location = New System.Drawing.Point(264, 95)
        Me.Opn_In.Name = "Opn_In"
        Me.Opn_In.Size = New System.Drawing.Size(138, 24)
        Me.Opn_In.TabIndex = 4
        Me.Opn_In.TabStop = True
        Me.Opn_In.Text = "Sign Student In"
        Me.Opn_In.UseVisualStyleBackColor = True
        '
        'Opn_out
        '
        Me.Opn_out.AutoSize = True
        Me.Opn_out.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Opn_out.Location = New System.Drawing.Point(264, 125)
        Me.Opn_out.Name = "Opn_out"
        Me.Opn_out.Size = New System.Drawing.Size(150, 24)
        Me.Opn_out.TabIndex = 5
        Me.Opn_out.Text = "Sign Student Out"
        Me.Opn_out.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioButton3)
        Me.GroupBox1.Controls.Add(Me.RadioButton2)
        Me.GroupBox1.Controls.Add(Me.RadioButton1)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(264, 198)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(228, 100)
        Me.GroupBox1.TabIndex = 35
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Entry Method By..."
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton3.Location = New System.Drawing.Point(24, 72)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(131, 20)
        Me.RadioButton3.TabIndex = 2
        Me.RadioButton3.Text = "Student Bar Code"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton2.Location = New System.Drawing.Point(24, 46)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(127, 20)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.Text = "Pickup Bar Code"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton1.Location = New System.Drawing.Point(24, 20)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(101, 20)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Pickup P.I.N."
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'Btn_Process
        '
        Me.Btn_Process.Enabled = False
        Me.Btn_Process.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Process.Image = CType(resources.GetObject("Btn_Process.Image"), System.Drawing.Image)
        Me.Btn_Process.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Process.Location = New System.Drawing.Point(511, 206)
        Me.Btn_Process.Name = "Btn_Process"
        Me.Btn_Process.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Process.TabIndex = 1
        Me.Btn_Process.Text = "Enter P.I.N"
        Me.Btn_Process.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Process.UseVisualStyleBackColor = True
        '
        'Btn_Admin
        '
        Me.Btn_Admin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Admin.Image = CType(resources.GetObject("Btn_Admin.Image"), System.Drawing.Image)
        Me.Btn_Admin.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Admin.Location = New System.Drawing.Point(511, 157)
        Me.Btn_Admin.Name = "Btn_Admin"
        Me.Btn_Admin.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Admin.TabIndex = 3
        Me.Btn_Admin.Text = "&Admin" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Level"
        Me.Btn_Admin.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Admin.UseVisualStyleBackColor = True
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(511, 255)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 2
        Me.Btn_Close.Text = "&Close" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "P.I.N. Entry"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(12, 23)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(172, 236)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 32
        Me.PictureBox1.TabStop = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Navy
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(200, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(421, 20)
        Me.Label3.TabIndex = 49
        Me.Label3.Text = "Pickup Person Mode"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'E_Sign_PIN_Pickup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(634, 311)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Opn_out)
        Me.Controls.Add(Me.Opn_In)
        Me.Controls.Add(Me.Btn_Process)
        Me.Controls.Add(Me.Btn_Admin)
        Me.Controls.Add(Me.Btn_Close)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Pin_Text)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "E_Sign_PIN_Pickup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "P.I.N. Entry"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Pin_Text As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Btn_Admin As System.Windows.Forms.Button
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
    Friend WithEvents Btn_Process As System.Windows.Forms.Button
    Friend WithEvents Opn_In As System.Windows.Forms.RadioButton
    Friend WithEvents Opn_out As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
