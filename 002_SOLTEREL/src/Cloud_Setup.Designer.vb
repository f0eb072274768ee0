<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Cloud_Setup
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Cloud_Setup))
        Me.Cloud_Active_Option = New System.Windows.Forms.CheckBox()
        Me.default_button = New System.Windows.Forms.RadioButton()
        Me.Manual_button = New System.Windows.Forms.RadioButton()
        Me.Btn_help = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.dropbox_Folder = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Btn_Open = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Btn_join = New System.Windows.Forms.Button()
        Me.User_Name = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Cloud_Notice = New System.Windows.Forms.CheckBox()
        Me.Btn_Email_Setup = New System.Windows.Forms.Button()
        Me.password_entry = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.Install_Dropbox_Now = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Cloud_Active_Option
        '
        Me.Cloud_Active_Option.AutoSize = True
        Me.Cloud_Active_Option.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cloud_Active_Option.Location = New System.Drawing.Point(30, 15)
        Me.Cloud_Active_Option.Name = "Cloud_Active_Option"
        Me.Cloud_Active_Option.Size = New System.Drawing.Size(108, 20)
        Me.Cloud_Active_Option.TabIndex = 0
        Me.Cloud_Active_Option.Text = "Enable Cloud"
        Me.Cloud_Active_Option.UseVisualStyleBackColor = True
        '
        'default_button
        '
        Me.default_button.AutoSize = True
        Me.default_button.Checked = True
        Me.default_button.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.default_button.Location = New System.Drawing.Point(23, 5)
        Me.default_button.Name = "default_button"
        Me.default_button.Size = New System.Drawing.Size(280, 20)
        Me.default_button.TabIndex = 1
        Me.default_button.TabStop = True
        Me.default_button.Text = "Use default Dropbox folder (Recomended)"
        Me.default_button.UseVisualStyleBackColor = True
        '
        'Manual_button
        '
        Me.Manual_button.AutoSize = True
        Me.Manual_button.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Manual_button.Location = New System.Drawing.Point(23, 31)
        Me.Manual_button.Name = "Manual_button"
        Me.Manual_button.Size = New System.Drawing.Size(218, 20)
        Me.Manual_button.TabIndex = 2
        Me.Manual_button.Text = "Manually Select Dropbox Folder"
        Me.Manual_button.UseVisualStyleBackColor = True
        '
        'Btn_help
        '
        Me.Btn_help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_help.Image = CType(resources.GetObject("Btn_help.Image"), System.Drawing.Image)
        Me.Btn_help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_help.Location = New System.Drawing.Point(70, 367)
        Me.Btn_help.Name = "Btn_help"
        Me.Btn_help.Size = New System.Drawing.Size(110, 43)
        Me.Btn_help.TabIndex = 10
        Me.Btn_help.Text = "&Help"
        Me.Btn_help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_help.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.Location = New System.Drawing.Point(302, 367)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(110, 43)
        Me.Button2.TabIndex = 9
        Me.Button2.Text = "C&ancel"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(418, 367)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 8
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'dropbox_Folder
        '
        Me.dropbox_Folder.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dropbox_Folder.Location = New System.Drawing.Point(23, 77)
        Me.dropbox_Folder.Multiline = True
        Me.dropbox_Folder.Name = "dropbox_Folder"
        Me.dropbox_Folder.ReadOnly = True
        Me.dropbox_Folder.Size = New System.Drawing.Size(417, 22)
        Me.dropbox_Folder.TabIndex = 59
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(20, 58)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(102, 16)
        Me.Label1.TabIndex = 60
        Me.Label1.Text = "Dropbox Folder"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Btn_Open)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.dropbox_Folder)
        Me.Panel1.Controls.Add(Me.Manual_button)
        Me.Panel1.Controls.Add(Me.default_button)
        Me.Panel1.Enabled = False
        Me.Panel1.Location = New System.Drawing.Point(49, 39)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(489, 320)
        Me.Panel1.TabIndex = 61
        '
        'Btn_Open
        '
        Me.Btn_Open.Enabled = False
        Me.Btn_Open.Image = CType(resources.GetObject("Btn_Open.Image"), System.Drawing.Image)
        Me.Btn_Open.Location = New System.Drawing.Point(446, 73)
        Me.Btn_Open.Name = "Btn_Open"
        Me.Btn_Open.Size = New System.Drawing.Size(33, 30)
        Me.Btn_Open.TabIndex = 96
        Me.Btn_Open.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Btn_join)
        Me.Panel2.Controls.Add(Me.User_Name)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Cloud_Notice)
        Me.Panel2.Controls.Add(Me.Btn_Email_Setup)
        Me.Panel2.Controls.Add(Me.password_entry)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Location = New System.Drawing.Point(15, 106)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(411, 214)
        Me.Panel2.TabIndex = 95
        '
        'Btn_join
        '
        Me.Btn_join.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_join.Image = CType(resources.GetObject("Btn_join.Image"), System.Drawing.Image)
        Me.Btn_join.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_join.Location = New System.Drawing.Point(8, 14)
        Me.Btn_join.Name = "Btn_join"
        Me.Btn_join.Size = New System.Drawing.Size(168, 43)
        Me.Btn_join.TabIndex = 3
        Me.Btn_join.Text = "Join Cloud Network"
        Me.Btn_join.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_join.UseVisualStyleBackColor = True
        '
        'User_Name
        '
        Me.User_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.User_Name.Location = New System.Drawing.Point(10, 145)
        Me.User_Name.MaxLength = 50
        Me.User_Name.Name = "User_Name"
        Me.User_Name.Size = New System.Drawing.Size(342, 22)
        Me.User_Name.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(7, 126)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(122, 16)
        Me.Label2.TabIndex = 93
        Me.Label2.Text = "Workstation Name "
        '
        'Cloud_Notice
        '
        Me.Cloud_Notice.AutoSize = True
        Me.Cloud_Notice.Checked = True
        Me.Cloud_Notice.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Cloud_Notice.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cloud_Notice.Location = New System.Drawing.Point(10, 185)
        Me.Cloud_Notice.Name = "Cloud_Notice"
        Me.Cloud_Notice.Size = New System.Drawing.Size(341, 20)
        Me.Cloud_Notice.TabIndex = 7
        Me.Cloud_Notice.Text = "Provide notification when church office updates Cloud"
        Me.Cloud_Notice.UseVisualStyleBackColor = True
        '
        'Btn_Email_Setup
        '
        Me.Btn_Email_Setup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Email_Setup.Image = CType(resources.GetObject("Btn_Email_Setup.Image"), System.Drawing.Image)
        Me.Btn_Email_Setup.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Email_Setup.Location = New System.Drawing.Point(184, 14)
        Me.Btn_Email_Setup.Name = "Btn_Email_Setup"
        Me.Btn_Email_Setup.Size = New System.Drawing.Size(168, 43)
        Me.Btn_Email_Setup.TabIndex = 4
        Me.Btn_Email_Setup.Text = "Cloud Email Setup"
        Me.Btn_Email_Setup.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Email_Setup.UseVisualStyleBackColor = True
        '
        'password_entry
        '
        Me.password_entry.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.password_entry.Location = New System.Drawing.Point(10, 89)
        Me.password_entry.MaxLength = 15
        Me.password_entry.Name = "password_entry"
        Me.password_entry.Size = New System.Drawing.Size(342, 22)
        Me.password_entry.TabIndex = 5
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(7, 70)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(197, 16)
        Me.Label7.TabIndex = 89
        Me.Label7.Text = "Password to Unlock Cloud Files"
        '
        'Install_Dropbox_Now
        '
        Me.Install_Dropbox_Now.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Install_Dropbox_Now.ForeColor = System.Drawing.Color.Black
        Me.Install_Dropbox_Now.Image = CType(resources.GetObject("Install_Dropbox_Now.Image"), System.Drawing.Image)
        Me.Install_Dropbox_Now.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Install_Dropbox_Now.Location = New System.Drawing.Point(186, 367)
        Me.Install_Dropbox_Now.Name = "Install_Dropbox_Now"
        Me.Install_Dropbox_Now.Size = New System.Drawing.Size(110, 43)
        Me.Install_Dropbox_Now.TabIndex = 78
        Me.Install_Dropbox_Now.Text = "Setup" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Assistant"
        Me.Install_Dropbox_Now.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Install_Dropbox_Now.UseVisualStyleBackColor = True
        '
        'Cloud_Setup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(535, 418)
        Me.Controls.Add(Me.Install_Dropbox_Now)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Btn_help)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Btn_Close)
        Me.Controls.Add(Me.Cloud_Active_Option)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Cloud_Setup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "18"
        Me.Text = "Cloud Guest Configuration"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Cloud_Active_Option As System.Windows.Forms.CheckBox
    Friend WithEvents default_button As System.Windows.Forms.RadioButton
    Friend WithEvents Manual_button As System.Windows.Forms.RadioButton
    Friend WithEvents Btn_help As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
    Friend WithEvents dropbox_Folder As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents password_entry As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Btn_Email_Setup As System.Windows.Forms.Button
    Friend WithEvents Cloud_Notice As System.Windows.Forms.CheckBox
    Friend WithEvents User_Name As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Btn_join As System.Windows.Forms.Button
    Friend WithEvents Btn_Open As System.Windows.Forms.Button
    Friend WithEvents Install_Dropbox_Now As System.Windows.Forms.Button
End Class
