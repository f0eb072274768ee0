<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Network_Setup_Assistant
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Network_Setup_Assistant))
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.opt_create = New System.Windows.Forms.RadioButton()
        Me.opt_point = New System.Windows.Forms.RadioButton()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Create_Network = New System.Windows.Forms.Button()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.btn_Create_Network = New System.Windows.Forms.Button()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.btn_Next = New System.Windows.Forms.Button()
        Me.Btn_Previous = New System.Windows.Forms.Button()
        Me.btn_button = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.wifi = New System.Windows.Forms.RadioButton()
        Me.Lan = New System.Windows.Forms.RadioButton()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl
        '
        Me.TabControl.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.TabControl.Controls.Add(Me.TabPage1)
        Me.TabControl.Controls.Add(Me.TabPage5)
        Me.TabControl.Controls.Add(Me.TabPage2)
        Me.TabControl.Controls.Add(Me.TabPage3)
        Me.TabControl.Controls.Add(Me.TabPage4)
        Me.TabControl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl.ItemSize = New System.Drawing.Size(60, 20)
        Me.TabControl.Location = New System.Drawing.Point(0, 1)
        Me.TabControl.Multiline = True
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(689, 358)
        Me.TabControl.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl.TabIndex = 63
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(681, 330)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Tab1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(50, 79)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(567, 173)
        Me.Label1.TabIndex = 75
        Me.Label1.Text = resources.GetString("Label1.Text")
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(8, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(123, 26)
        Me.Label2.TabIndex = 74
        Me.Label2.Text = "Introduction"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Label12)
        Me.TabPage5.Controls.Add(Me.wifi)
        Me.TabPage5.Controls.Add(Me.Lan)
        Me.TabPage5.Controls.Add(Me.Label9)
        Me.TabPage5.Controls.Add(Me.Label8)
        Me.TabPage5.Controls.Add(Me.Label7)
        Me.TabPage5.Location = New System.Drawing.Point(4, 24)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(681, 330)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "TabPage5"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.opt_create)
        Me.TabPage2.Controls.Add(Me.opt_point)
        Me.TabPage2.Controls.Add(Me.Label21)
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Controls.Add(Me.Label3)
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(681, 330)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Tab2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'opt_create
        '
        Me.opt_create.AutoSize = True
        Me.opt_create.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt_create.Location = New System.Drawing.Point(191, 267)
        Me.opt_create.Name = "opt_create"
        Me.opt_create.Size = New System.Drawing.Size(198, 20)
        Me.opt_create.TabIndex = 4
        Me.opt_create.Text = "Create a new Network Folder"
        Me.opt_create.UseVisualStyleBackColor = True
        '
        'opt_point
        '
        Me.opt_point.Checked = True
        Me.opt_point.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt_point.Location = New System.Drawing.Point(191, 234)
        Me.opt_point.Name = "opt_point"
        Me.opt_point.Size = New System.Drawing.Size(369, 27)
        Me.opt_point.TabIndex = 3
        Me.opt_point.TabStop = True
        Me.opt_point.Text = "Point to an established Pastoral Care network folder"
        Me.opt_point.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Navy
        Me.Label21.Location = New System.Drawing.Point(8, 41)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(190, 26)
        Me.Label21.TabIndex = 78
        Me.Label21.Text = "Network Setup Type"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(60, 77)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(586, 162)
        Me.Label4.TabIndex = 76
        Me.Label4.Text = resources.GetString("Label4.Text")
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(8, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(286, 26)
        Me.Label3.TabIndex = 75
        Me.Label3.Text = "Step 2 of 3"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label6)
        Me.TabPage3.Controls.Add(Me.Create_Network)
        Me.TabPage3.Controls.Add(Me.Label22)
        Me.TabPage3.Controls.Add(Me.Label5)
        Me.TabPage3.Location = New System.Drawing.Point(4, 24)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(681, 330)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Tab3"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(48, 81)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(586, 100)
        Me.Label6.TabIndex = 92
        Me.Label6.Text = resources.GetString("Label6.Text")
        '
        'Create_Network
        '
        Me.Create_Network.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Create_Network.Image = CType(resources.GetObject("Create_Network.Image"), System.Drawing.Image)
        Me.Create_Network.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Create_Network.Location = New System.Drawing.Point(252, 184)
        Me.Create_Network.Name = "Create_Network"
        Me.Create_Network.Size = New System.Drawing.Size(183, 43)
        Me.Create_Network.TabIndex = 5
        Me.Create_Network.Text = "Select Network Folder"
        Me.Create_Network.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Create_Network.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Navy
        Me.Label22.Location = New System.Drawing.Point(8, 41)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(343, 26)
        Me.Label22.TabIndex = 90
        Me.Label22.Text = "Select the Pastoral Care Network Folder"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(8, 15)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(385, 26)
        Me.Label5.TabIndex = 76
        Me.Label5.Text = "Step 3 of 3"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.btn_Create_Network)
        Me.TabPage4.Controls.Add(Me.Label23)
        Me.TabPage4.Controls.Add(Me.Label11)
        Me.TabPage4.Controls.Add(Me.Label10)
        Me.TabPage4.Location = New System.Drawing.Point(4, 24)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(681, 330)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Tab4"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'btn_Create_Network
        '
        Me.btn_Create_Network.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Create_Network.Image = CType(resources.GetObject("btn_Create_Network.Image"), System.Drawing.Image)
        Me.btn_Create_Network.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Create_Network.Location = New System.Drawing.Point(252, 257)
        Me.btn_Create_Network.Name = "btn_Create_Network"
        Me.btn_Create_Network.Size = New System.Drawing.Size(183, 43)
        Me.btn_Create_Network.TabIndex = 6
        Me.btn_Create_Network.Text = "Select Network Folder"
        Me.btn_Create_Network.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Create_Network.UseVisualStyleBackColor = True
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Navy
        Me.Label23.Location = New System.Drawing.Point(8, 42)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(343, 26)
        Me.Label23.TabIndex = 91
        Me.Label23.Text = "Create a New Pastoral Care Network Folder"
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(49, 88)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(586, 156)
        Me.Label11.TabIndex = 78
        Me.Label11.Text = resources.GetString("Label11.Text")
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(8, 15)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(418, 26)
        Me.Label10.TabIndex = 77
        Me.Label10.Text = "Step 3 of 3"
        '
        'btn_Next
        '
        Me.btn_Next.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Next.ForeColor = System.Drawing.Color.Black
        Me.btn_Next.Image = CType(resources.GetObject("btn_Next.Image"), System.Drawing.Image)
        Me.btn_Next.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Next.Location = New System.Drawing.Point(445, 357)
        Me.btn_Next.Name = "btn_Next"
        Me.btn_Next.Size = New System.Drawing.Size(101, 43)
        Me.btn_Next.TabIndex = 0
        Me.btn_Next.Text = "&Next"
        Me.btn_Next.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Next.UseVisualStyleBackColor = True
        '
        'Btn_Previous
        '
        Me.Btn_Previous.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Previous.ForeColor = System.Drawing.Color.Black
        Me.Btn_Previous.Image = CType(resources.GetObject("Btn_Previous.Image"), System.Drawing.Image)
        Me.Btn_Previous.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Previous.Location = New System.Drawing.Point(338, 357)
        Me.Btn_Previous.Name = "Btn_Previous"
        Me.Btn_Previous.Size = New System.Drawing.Size(101, 43)
        Me.Btn_Previous.TabIndex = 1
        Me.Btn_Previous.Text = "&Previous"
        Me.Btn_Previous.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Previous.UseVisualStyleBackColor = True
        '
        'btn_button
        '
        Me.btn_button.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_button.ForeColor = System.Drawing.Color.Black
        Me.btn_button.Image = CType(resources.GetObject("btn_button.Image"), System.Drawing.Image)
        Me.btn_button.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_button.Location = New System.Drawing.Point(574, 357)
        Me.btn_button.Name = "btn_button"
        Me.btn_button.Size = New System.Drawing.Size(101, 43)
        Me.btn_button.TabIndex = 2
        Me.btn_button.Text = "&Close"
        Me.btn_button.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_button.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(7, 343)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(671, 2)
        Me.GroupBox1.TabIndex = 66
        Me.GroupBox1.TabStop = False
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(8, 15)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(286, 26)
        Me.Label7.TabIndex = 76
        Me.Label7.Text = "Step 1 of 3"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(8, 41)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(190, 26)
        Me.Label8.TabIndex = 79
        Me.Label8.Text = "Connection Method"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(86, 85)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(523, 26)
        Me.Label9.TabIndex = 80
        Me.Label9.Text = "How will this computer be connected to the Network, using a cable (LAN) or via Wi-" & _
    "Fi?" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'wifi
        '
        Me.wifi.AutoSize = True
        Me.wifi.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.wifi.Location = New System.Drawing.Point(358, 127)
        Me.wifi.Name = "wifi"
        Me.wifi.Size = New System.Drawing.Size(57, 20)
        Me.wifi.TabIndex = 82
        Me.wifi.Text = "Wi-Fi"
        Me.wifi.UseVisualStyleBackColor = True
        '
        'Lan
        '
        Me.Lan.AutoSize = True
        Me.Lan.Checked = True
        Me.Lan.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lan.Location = New System.Drawing.Point(231, 127)
        Me.Lan.Name = "Lan"
        Me.Lan.Size = New System.Drawing.Size(107, 20)
        Me.Lan.TabIndex = 81
        Me.Lan.TabStop = True
        Me.Lan.Text = "LAN (Fastest)"
        Me.Lan.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(86, 167)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(523, 84)
        Me.Label12.TabIndex = 83
        Me.Label12.Text = resources.GetString("Label12.Text")
        '
        'Network_Setup_Assistant
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(686, 408)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btn_button)
        Me.Controls.Add(Me.Btn_Previous)
        Me.Controls.Add(Me.btn_Next)
        Me.Controls.Add(Me.TabControl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Network_Setup_Assistant"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Setup Assistant"
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents btn_Next As System.Windows.Forms.Button
    Friend WithEvents Btn_Previous As System.Windows.Forms.Button
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents btn_button As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents opt_point As System.Windows.Forms.RadioButton
    Friend WithEvents opt_create As System.Windows.Forms.RadioButton
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Create_Network As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btn_Create_Network As System.Windows.Forms.Button
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents wifi As System.Windows.Forms.RadioButton
    Friend WithEvents Lan As System.Windows.Forms.RadioButton
End Class
