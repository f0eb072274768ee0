<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Sign_Options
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Sign_Options))
        Me.Fill_mode_2 = New System.Windows.Forms.RadioButton()
        Me.Fill_mode_1 = New System.Windows.Forms.RadioButton()
        Me.Clear_Cell = New System.Windows.Forms.CheckBox()
        Me.Set_Fixed_Time_Out = New System.Windows.Forms.CheckBox()
        Me.Set_Fixed_Time_In = New System.Windows.Forms.CheckBox()
        Me.Time_In = New System.Windows.Forms.DateTimePicker()
        Me.Time_Out = New System.Windows.Forms.DateTimePicker()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.Btn_help = New System.Windows.Forms.Button()
        Me.btn_Default_Period_In = New System.Windows.Forms.Button()
        Me.Btn_Default_Period_Out = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Fill_mode_2
        '
        Me.Fill_mode_2.AutoSize = True
        Me.Fill_mode_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Fill_mode_2.Location = New System.Drawing.Point(27, 57)
        Me.Fill_mode_2.Name = "Fill_mode_2"
        Me.Fill_mode_2.Size = New System.Drawing.Size(467, 20)
        Me.Fill_mode_2.TabIndex = 2
        Me.Fill_mode_2.TabStop = True
        Me.Fill_mode_2.Text = "Fill with 'Time In' or 'Time Out' depending on which cell is double clicked on"
        Me.Fill_mode_2.UseVisualStyleBackColor = True
        '
        'Fill_mode_1
        '
        Me.Fill_mode_1.AutoSize = True
        Me.Fill_mode_1.Checked = True
        Me.Fill_mode_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Fill_mode_1.Location = New System.Drawing.Point(27, 31)
        Me.Fill_mode_1.Name = "Fill_mode_1"
        Me.Fill_mode_1.Size = New System.Drawing.Size(280, 20)
        Me.Fill_mode_1.TabIndex = 1
        Me.Fill_mode_1.TabStop = True
        Me.Fill_mode_1.Text = "Fill with'Time In' first then Fill with 'Time Out' "
        Me.Fill_mode_1.UseVisualStyleBackColor = True
        '
        'Clear_Cell
        '
        Me.Clear_Cell.AutoSize = True
        Me.Clear_Cell.Checked = True
        Me.Clear_Cell.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Clear_Cell.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Clear_Cell.Location = New System.Drawing.Point(27, 92)
        Me.Clear_Cell.Name = "Clear_Cell"
        Me.Clear_Cell.Size = New System.Drawing.Size(419, 20)
        Me.Clear_Cell.TabIndex = 4
        Me.Clear_Cell.Text = "If a time exists in a cell and you double click on it then clear that cell"
        Me.Clear_Cell.UseVisualStyleBackColor = True
        '
        'Set_Fixed_Time_Out
        '
        Me.Set_Fixed_Time_Out.AutoSize = True
        Me.Set_Fixed_Time_Out.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Set_Fixed_Time_Out.Location = New System.Drawing.Point(27, 93)
        Me.Set_Fixed_Time_Out.Name = "Set_Fixed_Time_Out"
        Me.Set_Fixed_Time_Out.Size = New System.Drawing.Size(192, 20)
        Me.Set_Fixed_Time_Out.TabIndex = 8
        Me.Set_Fixed_Time_Out.Text = "Set Fixed Time Out (Pickup)"
        Me.Set_Fixed_Time_Out.UseVisualStyleBackColor = True
        '
        'Set_Fixed_Time_In
        '
        Me.Set_Fixed_Time_In.AutoSize = True
        Me.Set_Fixed_Time_In.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Set_Fixed_Time_In.Location = New System.Drawing.Point(27, 39)
        Me.Set_Fixed_Time_In.Name = "Set_Fixed_Time_In"
        Me.Set_Fixed_Time_In.Size = New System.Drawing.Size(190, 20)
        Me.Set_Fixed_Time_In.TabIndex = 5
        Me.Set_Fixed_Time_In.Text = "Set Fixed Time In (Drop Off)"
        Me.Set_Fixed_Time_In.UseVisualStyleBackColor = True
        '
        'Time_In
        '
        Me.Time_In.CustomFormat = "hh:mm tt"
        Me.Time_In.Enabled = False
        Me.Time_In.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Time_In.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Time_In.Location = New System.Drawing.Point(279, 37)
        Me.Time_In.Name = "Time_In"
        Me.Time_In.ShowUpDown = True
        Me.Time_In.Size = New System.Drawing.Size(99, 26)
        Me.Time_In.TabIndex = 6
        '
        'Time_Out
        '
        Me.Time_Out.CustomFormat = "hh:mm tt"
        Me.Time_Out.Enabled = False
        Me.Time_Out.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Time_Out.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Time_Out.Location = New System.Drawing.Point(279, 91)
        Me.Time_Out.Name = "Time_Out"
        Me.Time_Out.ShowUpDown = True
        Me.Time_Out.Size = New System.Drawing.Size(99, 26)
        Me.Time_Out.TabIndex = 9
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(411, 306)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 0
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'Btn_help
        '
        Me.Btn_help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_help.Image = CType(resources.GetObject("Btn_help.Image"), System.Drawing.Image)
        Me.Btn_help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_help.Location = New System.Drawing.Point(295, 306)
        Me.Btn_help.Name = "Btn_help"
        Me.Btn_help.Size = New System.Drawing.Size(110, 43)
        Me.Btn_help.TabIndex = 11
        Me.Btn_help.Text = "&Help"
        Me.Btn_help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_help.UseVisualStyleBackColor = True
        '
        'btn_Default_Period_In
        '
        Me.btn_Default_Period_In.Enabled = False
        Me.btn_Default_Period_In.Image = CType(resources.GetObject("btn_Default_Period_In.Image"), System.Drawing.Image)
        Me.btn_Default_Period_In.Location = New System.Drawing.Point(395, 34)
        Me.btn_Default_Period_In.Name = "btn_Default_Period_In"
        Me.btn_Default_Period_In.Size = New System.Drawing.Size(35, 31)
        Me.btn_Default_Period_In.TabIndex = 7
        Me.btn_Default_Period_In.Text = "DF"
        Me.btn_Default_Period_In.UseVisualStyleBackColor = True
        '
        'Btn_Default_Period_Out
        '
        Me.Btn_Default_Period_Out.Enabled = False
        Me.Btn_Default_Period_Out.Image = CType(resources.GetObject("Btn_Default_Period_Out.Image"), System.Drawing.Image)
        Me.Btn_Default_Period_Out.Location = New System.Drawing.Point(395, 89)
        Me.Btn_Default_Period_Out.Name = "Btn_Default_Period_Out"
        Me.Btn_Default_Period_Out.Size = New System.Drawing.Size(35, 31)
        Me.Btn_Default_Period_Out.TabIndex = 10
        Me.Btn_Default_Period_Out.Text = "DF"
        Me.Btn_Default_Period_Out.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Fill_mode_1)
        Me.GroupBox1.Controls.Add(Me.Fill_mode_2)
        Me.GroupBox1.Controls.Add(Me.Clear_Cell)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(16, 14)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(505, 128)
        Me.GroupBox1.TabIndex = 612
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Double Click Function on a Class/Name field"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Set_Fixed_Time_In)
        Me.GroupBox2.Controls.Add(Me.Btn_Default_Period_Out)
        Me.GroupBox2.Controls.Add(Me.Time_Out)
        Me.GroupBox2.Controls.Add(Me.btn_Default_Period_In)
        Me.GroupBox2.Controls.Add(Me.Time_In)
        Me.GroupBox2.Controls.Add(Me.Set_Fixed_Time_Out)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(16, 152)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(505, 148)
        Me.GroupBox2.TabIndex = 613
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Time Options"
        '
        'Sign_Options
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(537, 356)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Btn_Close)
        Me.Controls.Add(Me.Btn_help)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Sign_Options"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "361"
        Me.Text = "Sign In / Out Time Options"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
    Friend WithEvents Btn_help As Button
    Friend WithEvents Fill_mode_2 As RadioButton
    Friend WithEvents Fill_mode_1 As RadioButton
    Friend WithEvents Clear_Cell As CheckBox
    Friend WithEvents Set_Fixed_Time_Out As CheckBox
    Friend WithEvents Set_Fixed_Time_In As CheckBox
    Friend WithEvents Time_In As DateTimePicker
    Friend WithEvents btn_Default_Period_In As Button
    Friend WithEvents Time_Out As DateTimePicker
    Friend WithEvents Btn_Default_Period_Out As Button
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents GroupBox2 As GroupBox
End Class
