<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Student_Records_Edit_Time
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Student_Records_Edit_Time))
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.Set_Fixed_Time_Out = New System.Windows.Forms.CheckBox()
        Me.Set_Fixed_Time_In = New System.Windows.Forms.CheckBox()
        Me.Time_In = New System.Windows.Forms.DateTimePicker()
        Me.btn_Default_Period_In = New System.Windows.Forms.Button()
        Me.Time_Out = New System.Windows.Forms.DateTimePicker()
        Me.Btn_Default_Period_Out = New System.Windows.Forms.Button()
        Me.btn_Accept = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Drop_Off = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Picku_Up = New System.Windows.Forms.TextBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Cancel.Image = CType(resources.GetObject("btn_Cancel.Image"), System.Drawing.Image)
        Me.btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Cancel.Location = New System.Drawing.Point(123, 286)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(110, 43)
        Me.btn_Cancel.TabIndex = 9
        Me.btn_Cancel.Text = "C&ancel"
        Me.btn_Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Cancel.UseVisualStyleBackColor = True
        '
        'Set_Fixed_Time_Out
        '
        Me.Set_Fixed_Time_Out.AutoSize = True
        Me.Set_Fixed_Time_Out.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Set_Fixed_Time_Out.Location = New System.Drawing.Point(166, 27)
        Me.Set_Fixed_Time_Out.Name = "Set_Fixed_Time_Out"
        Me.Set_Fixed_Time_Out.Size = New System.Drawing.Size(155, 20)
        Me.Set_Fixed_Time_Out.TabIndex = 6
        Me.Set_Fixed_Time_Out.Text = "Clear 'Time Out' Field"
        Me.Set_Fixed_Time_Out.UseVisualStyleBackColor = True
        '
        'Set_Fixed_Time_In
        '
        Me.Set_Fixed_Time_In.AutoSize = True
        Me.Set_Fixed_Time_In.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Set_Fixed_Time_In.Location = New System.Drawing.Point(166, 27)
        Me.Set_Fixed_Time_In.Name = "Set_Fixed_Time_In"
        Me.Set_Fixed_Time_In.Size = New System.Drawing.Size(145, 20)
        Me.Set_Fixed_Time_In.TabIndex = 3
        Me.Set_Fixed_Time_In.Text = "Clear 'Time In' Field"
        Me.Set_Fixed_Time_In.UseVisualStyleBackColor = True
        '
        'Time_In
        '
        Me.Time_In.CustomFormat = "hh:mm tt"
        Me.Time_In.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Time_In.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Time_In.Location = New System.Drawing.Point(16, 24)
        Me.Time_In.Name = "Time_In"
        Me.Time_In.ShowUpDown = True
        Me.Time_In.Size = New System.Drawing.Size(99, 26)
        Me.Time_In.TabIndex = 1
        '
        'btn_Default_Period_In
        '
        Me.btn_Default_Period_In.Image = CType(resources.GetObject("btn_Default_Period_In.Image"), System.Drawing.Image)
        Me.btn_Default_Period_In.Location = New System.Drawing.Point(121, 21)
        Me.btn_Default_Period_In.Name = "btn_Default_Period_In"
        Me.btn_Default_Period_In.Size = New System.Drawing.Size(35, 31)
        Me.btn_Default_Period_In.TabIndex = 2
        Me.btn_Default_Period_In.Text = "DF"
        Me.btn_Default_Period_In.UseVisualStyleBackColor = True
        '
        'Time_Out
        '
        Me.Time_Out.CustomFormat = "hh:mm tt"
        Me.Time_Out.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Time_Out.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Time_Out.Location = New System.Drawing.Point(16, 23)
        Me.Time_Out.Name = "Time_Out"
        Me.Time_Out.ShowUpDown = True
        Me.Time_Out.Size = New System.Drawing.Size(99, 26)
        Me.Time_Out.TabIndex = 4
        '
        'Btn_Default_Period_Out
        '
        Me.Btn_Default_Period_Out.Image = CType(resources.GetObject("Btn_Default_Period_Out.Image"), System.Drawing.Image)
        Me.Btn_Default_Period_Out.Location = New System.Drawing.Point(121, 21)
        Me.Btn_Default_Period_Out.Name = "Btn_Default_Period_Out"
        Me.Btn_Default_Period_Out.Size = New System.Drawing.Size(35, 31)
        Me.Btn_Default_Period_Out.TabIndex = 5
        Me.Btn_Default_Period_Out.Text = "DF"
        Me.Btn_Default_Period_Out.UseVisualStyleBackColor = True
        '
        'btn_Accept
        '
        Me.btn_Accept.Enabled = False
        Me.btn_Accept.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Accept.Image = CType(resources.GetObject("btn_Accept.Image"), System.Drawing.Image)
        Me.btn_Accept.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Accept.Location = New System.Drawing.Point(239, 286)
        Me.btn_Accept.Name = "btn_Accept"
        Me.btn_Accept.Size = New System.Drawing.Size(110, 43)
        Me.btn_Accept.TabIndex = 0
        Me.btn_Accept.Text = "Acce&pt"
        Me.btn_Accept.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Accept.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Set_Fixed_Time_In)
        Me.GroupBox1.Controls.Add(Me.btn_Default_Period_In)
        Me.GroupBox1.Controls.Add(Me.Time_In)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(20, 14)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(329, 62)
        Me.GroupBox1.TabIndex = 30
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Time In"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Set_Fixed_Time_Out)
        Me.GroupBox2.Controls.Add(Me.Btn_Default_Period_Out)
        Me.GroupBox2.Controls.Add(Me.Time_Out)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(20, 82)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(329, 62)
        Me.GroupBox2.TabIndex = 31
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Time Out"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Drop_Off)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(20, 150)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(329, 62)
        Me.GroupBox3.TabIndex = 32
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Drop Off Person"
        '
        'Drop_Off
        '
        Me.Drop_Off.Location = New System.Drawing.Point(16, 26)
        Me.Drop_Off.MaxLength = 40
        Me.Drop_Off.Name = "Drop_Off"
        Me.Drop_Off.Size = New System.Drawing.Size(297, 22)
        Me.Drop_Off.TabIndex = 7
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Picku_Up)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(20, 218)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(329, 62)
        Me.GroupBox4.TabIndex = 33
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Pickup Person"
        '
        'Picku_Up
        '
        Me.Picku_Up.Location = New System.Drawing.Point(16, 26)
        Me.Picku_Up.MaxLength = 40
        Me.Picku_Up.Name = "Picku_Up"
        Me.Picku_Up.Size = New System.Drawing.Size(297, 22)
        Me.Picku_Up.TabIndex = 8
        '
        'Student_Records_Edit_Time
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(367, 337)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btn_Accept)
        Me.Controls.Add(Me.btn_Cancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Student_Records_Edit_Time"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Edit Record"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents Set_Fixed_Time_Out As System.Windows.Forms.CheckBox
    Friend WithEvents Set_Fixed_Time_In As System.Windows.Forms.CheckBox
    Friend WithEvents Time_In As System.Windows.Forms.DateTimePicker
    Friend WithEvents btn_Default_Period_In As System.Windows.Forms.Button
    Friend WithEvents Time_Out As System.Windows.Forms.DateTimePicker
    Friend WithEvents Btn_Default_Period_Out As System.Windows.Forms.Button
    Friend WithEvents btn_Accept As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Drop_Off As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Picku_Up As System.Windows.Forms.TextBox
End Class
