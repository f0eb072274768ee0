<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Networking_Setup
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Networking_Setup))
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.opt_network = New System.Windows.Forms.RadioButton()
        Me.opt_stanalone = New System.Windows.Forms.RadioButton()
        Me.network_frame = New System.Windows.Forms.GroupBox()
        Me.Current_Path = New System.Windows.Forms.TextBox()
        Me.label1 = New System.Windows.Forms.Label()
        Me.opt_create = New System.Windows.Forms.RadioButton()
        Me.opt_point = New System.Windows.Forms.RadioButton()
        Me.label11 = New System.Windows.Forms.Label()
        Me.connection_group = New System.Windows.Forms.GroupBox()
        Me.wifi = New System.Windows.Forms.RadioButton()
        Me.Lan = New System.Windows.Forms.RadioButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Install_Dropbox_Now = New System.Windows.Forms.Button()
        Me.btn_shadow = New System.Windows.Forms.Button()
        Me.btn_help = New System.Windows.Forms.Button()
        Me.btn_close = New System.Windows.Forms.Button()
        Me.Create_Network = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.network_frame.SuspendLayout()
        Me.connection_group.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.opt_network)
        Me.GroupBox1.Controls.Add(Me.opt_stanalone)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(240, 59)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Mode of Operation"
        '
        'opt_network
        '
        Me.opt_network.AutoSize = True
        Me.opt_network.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt_network.Location = New System.Drawing.Point(143, 25)
        Me.opt_network.Name = "opt_network"
        Me.opt_network.Size = New System.Drawing.Size(75, 20)
        Me.opt_network.TabIndex = 1
        Me.opt_network.Text = "Network"
        Me.opt_network.UseVisualStyleBackColor = True
        '
        'opt_stanalone
        '
        Me.opt_stanalone.AutoSize = True
        Me.opt_stanalone.Checked = True
        Me.opt_stanalone.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt_stanalone.Location = New System.Drawing.Point(16, 25)
        Me.opt_stanalone.Name = "opt_stanalone"
        Me.opt_stanalone.Size = New System.Drawing.Size(95, 20)
        Me.opt_stanalone.TabIndex = 0
        Me.opt_stanalone.TabStop = True
        Me.opt_stanalone.Text = "Standalone"
        Me.opt_stanalone.UseVisualStyleBackColor = True
        '
        'network_frame
        '
        Me.network_frame.Controls.Add(Me.Panel1)
        Me.network_frame.Controls.Add(Me.Current_Path)
        Me.network_frame.Controls.Add(Me.label1)
        Me.network_frame.Controls.Add(Me.opt_create)
        Me.network_frame.Controls.Add(Me.opt_point)
        Me.network_frame.Controls.Add(Me.Create_Network)
        Me.network_frame.Enabled = False
        Me.network_frame.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.network_frame.Location = New System.Drawing.Point(12, 77)
        Me.network_frame.Name = "network_frame"
        Me.network_frame.Size = New System.Drawing.Size(496, 233)
        Me.network_frame.TabIndex = 5
        Me.network_frame.TabStop = False
        Me.network_frame.Text = "Configure Network Mode for this Computer"
        '
        'Current_Path
        '
        Me.Current_Path.Enabled = False
        Me.Current_Path.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Current_Path.Location = New System.Drawing.Point(16, 199)
        Me.Current_Path.Name = "Current_Path"
        Me.Current_Path.Size = New System.Drawing.Size(460, 22)
        Me.Current_Path.TabIndex = 5
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label1.Location = New System.Drawing.Point(14, 180)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(338, 16)
        Me.label1.TabIndex = 4
        Me.label1.Text = "Network path configured for this edition of Pastoral Care:"
        '
        'opt_create
        '
        Me.opt_create.AutoSize = True
        Me.opt_create.Enabled = False
        Me.opt_create.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt_create.Location = New System.Drawing.Point(17, 139)
        Me.opt_create.Name = "opt_create"
        Me.opt_create.Size = New System.Drawing.Size(198, 20)
        Me.opt_create.TabIndex = 3
        Me.opt_create.Text = "Create a new Network Folder"
        Me.opt_create.UseVisualStyleBackColor = True
        '
        'opt_point
        '
        Me.opt_point.Checked = True
        Me.opt_point.Enabled = False
        Me.opt_point.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt_point.Location = New System.Drawing.Point(16, 68)
        Me.opt_point.Name = "opt_point"
        Me.opt_point.Size = New System.Drawing.Size(224, 47)
        Me.opt_point.TabIndex = 2
        Me.opt_point.TabStop = True
        Me.opt_point.Text = "Point to an established Pastoral Care network folder"
        Me.opt_point.UseVisualStyleBackColor = True
        '
        'label11
        '
        Me.label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label11.Location = New System.Drawing.Point(258, 23)
        Me.label11.Name = "label11"
        Me.label11.Size = New System.Drawing.Size(260, 34)
        Me.label11.TabIndex = 8
        Me.label11.Text = "Pastoral Care is currently not connected to the network because of a network probl" & _
    "em"
        Me.label11.Visible = False
        '
        'connection_group
        '
        Me.connection_group.Controls.Add(Me.btn_shadow)
        Me.connection_group.Enabled = False
        Me.connection_group.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.connection_group.Location = New System.Drawing.Point(23, 387)
        Me.connection_group.Name = "connection_group"
        Me.connection_group.Size = New System.Drawing.Size(496, 75)
        Me.connection_group.TabIndex = 9
        Me.connection_group.TabStop = False
        Me.connection_group.Text = "Connection Mode"
        Me.connection_group.Visible = False
        '
        'wifi
        '
        Me.wifi.AutoSize = True
        Me.wifi.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.wifi.Location = New System.Drawing.Point(263, 7)
        Me.wifi.Name = "wifi"
        Me.wifi.Size = New System.Drawing.Size(57, 20)
        Me.wifi.TabIndex = 1
        Me.wifi.Text = "Wi-Fi"
        Me.wifi.UseVisualStyleBackColor = True
        '
        'Lan
        '
        Me.Lan.AutoSize = True
        Me.Lan.Checked = True
        Me.Lan.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lan.Location = New System.Drawing.Point(132, 7)
        Me.Lan.Name = "Lan"
        Me.Lan.Size = New System.Drawing.Size(107, 20)
        Me.Lan.TabIndex = 0
        Me.Lan.TabStop = True
        Me.Lan.Text = "LAN (Fastest)"
        Me.Lan.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.wifi)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Lan)
        Me.Panel1.Location = New System.Drawing.Point(11, 28)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(467, 34)
        Me.Panel1.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(2, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(123, 16)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Connection Method"
        '
        'Install_Dropbox_Now
        '
        Me.Install_Dropbox_Now.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Install_Dropbox_Now.ForeColor = System.Drawing.Color.Black
        Me.Install_Dropbox_Now.Image = CType(resources.GetObject("Install_Dropbox_Now.Image"), System.Drawing.Image)
        Me.Install_Dropbox_Now.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Install_Dropbox_Now.Location = New System.Drawing.Point(282, 316)
        Me.Install_Dropbox_Now.Name = "Install_Dropbox_Now"
        Me.Install_Dropbox_Now.Size = New System.Drawing.Size(110, 43)
        Me.Install_Dropbox_Now.TabIndex = 6
        Me.Install_Dropbox_Now.Text = "Setup" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Assistant"
        Me.Install_Dropbox_Now.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Install_Dropbox_Now.UseVisualStyleBackColor = True
        '
        'btn_shadow
        '
        Me.btn_shadow.Enabled = False
        Me.btn_shadow.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_shadow.Image = CType(resources.GetObject("btn_shadow.Image"), System.Drawing.Image)
        Me.btn_shadow.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_shadow.Location = New System.Drawing.Point(307, 21)
        Me.btn_shadow.Name = "btn_shadow"
        Me.btn_shadow.Size = New System.Drawing.Size(183, 43)
        Me.btn_shadow.TabIndex = 3
        Me.btn_shadow.Text = "Shadow DB Options"
        Me.btn_shadow.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_shadow.UseVisualStyleBackColor = True
        Me.btn_shadow.Visible = False
        '
        'btn_help
        '
        Me.btn_help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_help.Image = CType(resources.GetObject("btn_help.Image"), System.Drawing.Image)
        Me.btn_help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_help.Location = New System.Drawing.Point(166, 316)
        Me.btn_help.Name = "btn_help"
        Me.btn_help.Size = New System.Drawing.Size(110, 43)
        Me.btn_help.TabIndex = 7
        Me.btn_help.Text = "&Help"
        Me.btn_help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_help.UseVisualStyleBackColor = True
        '
        'btn_close
        '
        Me.btn_close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_close.Image = CType(resources.GetObject("btn_close.Image"), System.Drawing.Image)
        Me.btn_close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_close.Location = New System.Drawing.Point(398, 316)
        Me.btn_close.Name = "btn_close"
        Me.btn_close.Size = New System.Drawing.Size(110, 43)
        Me.btn_close.TabIndex = 5
        Me.btn_close.Text = "&Close"
        Me.btn_close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_close.UseVisualStyleBackColor = True
        '
        'Create_Network
        '
        Me.Create_Network.Enabled = False
        Me.Create_Network.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Create_Network.Image = CType(resources.GetObject("Create_Network.Image"), System.Drawing.Image)
        Me.Create_Network.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Create_Network.Location = New System.Drawing.Point(293, 98)
        Me.Create_Network.Name = "Create_Network"
        Me.Create_Network.Size = New System.Drawing.Size(183, 43)
        Me.Create_Network.TabIndex = 4
        Me.Create_Network.Text = "Select Network Folder"
        Me.Create_Network.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Create_Network.UseVisualStyleBackColor = True
        '
        'Networking_Setup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(521, 370)
        Me.ControlBox = False
        Me.Controls.Add(Me.Install_Dropbox_Now)
        Me.Controls.Add(Me.connection_group)
        Me.Controls.Add(Me.label11)
        Me.Controls.Add(Me.btn_help)
        Me.Controls.Add(Me.btn_close)
        Me.Controls.Add(Me.network_frame)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Networking_Setup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "4"
        Me.Text = "Network Configuration"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.network_frame.ResumeLayout(False)
        Me.network_frame.PerformLayout()
        Me.connection_group.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents opt_network As System.Windows.Forms.RadioButton
    Friend WithEvents opt_stanalone As System.Windows.Forms.RadioButton
    Friend WithEvents network_frame As System.Windows.Forms.GroupBox
    Friend WithEvents Create_Network As System.Windows.Forms.Button
    Friend WithEvents opt_create As System.Windows.Forms.RadioButton
    Friend WithEvents opt_point As System.Windows.Forms.RadioButton
    Friend WithEvents label1 As System.Windows.Forms.Label
    Friend WithEvents Current_Path As System.Windows.Forms.TextBox
    Friend WithEvents btn_close As System.Windows.Forms.Button
    Friend WithEvents btn_help As System.Windows.Forms.Button
    Friend WithEvents label11 As System.Windows.Forms.Label
    Friend WithEvents connection_group As System.Windows.Forms.GroupBox
    Friend WithEvents wifi As System.Windows.Forms.RadioButton
    Friend WithEvents Lan As System.Windows.Forms.RadioButton
    Friend WithEvents btn_shadow As System.Windows.Forms.Button
    Friend WithEvents Install_Dropbox_Now As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
