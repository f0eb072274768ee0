<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Backup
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Backup))
        Me.btn_close = New System.Windows.Forms.Button()
        Me.btn_backup = New System.Windows.Forms.Button()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.btn_History = New System.Windows.Forms.Button()
        Me.Opt_Flash = New System.Windows.Forms.RadioButton()
        Me.Opt_Browse = New System.Windows.Forms.RadioButton()
        Me.Opt_HardDrive = New System.Windows.Forms.RadioButton()
        Me.Chk_Notes = New System.Windows.Forms.CheckBox()
        Me.Chk_GlobalDB = New System.Windows.Forms.CheckBox()
        Me.Chk_Portraits = New System.Windows.Forms.CheckBox()
        Me.btn_Help = New System.Windows.Forms.Button()
        Me.Chk_History = New System.Windows.Forms.CheckBox()
        Me.chk_Audio = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Opt_Dropbox = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Dropbox_Group = New System.Windows.Forms.GroupBox()
        Me.Btn_Open = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dropbox_Folder = New System.Windows.Forms.TextBox()
        Me.Manual_button = New System.Windows.Forms.RadioButton()
        Me.default_button = New System.Windows.Forms.RadioButton()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Backup_Times = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Auto_Backup = New System.Windows.Forms.CheckBox()
        Me.Exit_Backup = New System.Windows.Forms.CheckBox()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Local_Group = New System.Windows.Forms.GroupBox()
        Me.Button_folder_open = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Local_folder = New System.Windows.Forms.TextBox()
        Me.Local_Manually = New System.Windows.Forms.RadioButton()
        Me.Local_Default = New System.Windows.Forms.RadioButton()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Dropbox_Group.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Local_Group.SuspendLayout()
        Me.SuspendLayout()
        '
        'btn_close
        '
        Me.btn_close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_close.Image = CType(resources.GetObject("btn_close.Image"), System.Drawing.Image)
        Me.btn_close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_close.Location = New System.Drawing.Point(472, 593)
        Me.btn_close.Name = "btn_close"
        Me.btn_close.Size = New System.Drawing.Size(110, 43)
        Me.btn_close.TabIndex = 1
        Me.btn_close.Text = "&Close"
        Me.btn_close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_close.UseVisualStyleBackColor = True
        '
        'btn_backup
        '
        Me.btn_backup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_backup.Image = CType(resources.GetObject("btn_backup.Image"), System.Drawing.Image)
        Me.btn_backup.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_backup.Location = New System.Drawing.Point(356, 593)
        Me.btn_backup.Name = "btn_backup"
        Me.btn_backup.Size = New System.Drawing.Size(110, 43)
        Me.btn_backup.TabIndex = 0
        Me.btn_backup.Text = "Backup"
        Me.btn_backup.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_backup.UseVisualStyleBackColor = True
        '
        'SaveFileDialog1
        '
        '
        'btn_History
        '
        Me.btn_History.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_History.Image = CType(resources.GetObject("btn_History.Image"), System.Drawing.Image)
        Me.btn_History.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_History.Location = New System.Drawing.Point(240, 593)
        Me.btn_History.Name = "btn_History"
        Me.btn_History.Size = New System.Drawing.Size(110, 43)
        Me.btn_History.TabIndex = 20
        Me.btn_History.Text = "History"
        Me.btn_History.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_History.UseVisualStyleBackColor = True
        '
        'Opt_Flash
        '
        Me.Opt_Flash.AutoSize = True
        Me.Opt_Flash.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Opt_Flash.Location = New System.Drawing.Point(25, 94)
        Me.Opt_Flash.Name = "Opt_Flash"
        Me.Opt_Flash.Size = New System.Drawing.Size(125, 20)
        Me.Opt_Flash.TabIndex = 4
        Me.Opt_Flash.Text = "USB Flash Drive"
        Me.Opt_Flash.UseVisualStyleBackColor = True
        '
        'Opt_Browse
        '
        Me.Opt_Browse.AutoSize = True
        Me.Opt_Browse.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Opt_Browse.Location = New System.Drawing.Point(25, 68)
        Me.Opt_Browse.Name = "Opt_Browse"
        Me.Opt_Browse.Size = New System.Drawing.Size(260, 20)
        Me.Opt_Browse.TabIndex = 3
        Me.Opt_Browse.Text = "Browse (Choose a Location for backup)"
        Me.Opt_Browse.UseVisualStyleBackColor = True
        '
        'Opt_HardDrive
        '
        Me.Opt_HardDrive.AutoSize = True
        Me.Opt_HardDrive.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Opt_HardDrive.Location = New System.Drawing.Point(25, 41)
        Me.Opt_HardDrive.Name = "Opt_HardDrive"
        Me.Opt_HardDrive.Size = New System.Drawing.Size(127, 20)
        Me.Opt_HardDrive.TabIndex = 2
        Me.Opt_HardDrive.Text = "Local Hard Drive"
        Me.Opt_HardDrive.UseVisualStyleBackColor = True
        '
        'Chk_Notes
        '
        Me.Chk_Notes.AutoSize = True
        Me.Chk_Notes.Checked = True
        Me.Chk_Notes.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_Notes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_Notes.Location = New System.Drawing.Point(25, 58)
        Me.Chk_Notes.Name = "Chk_Notes"
        Me.Chk_Notes.Size = New System.Drawing.Size(106, 20)
        Me.Chk_Notes.TabIndex = 7
        Me.Chk_Notes.Text = "Family Notes"
        Me.Chk_Notes.UseVisualStyleBackColor = True
        '
        'Chk_GlobalDB
        '
        Me.Chk_GlobalDB.AutoSize = True
        Me.Chk_GlobalDB.Checked = True
        Me.Chk_GlobalDB.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_GlobalDB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_GlobalDB.Location = New System.Drawing.Point(25, 32)
        Me.Chk_GlobalDB.Name = "Chk_GlobalDB"
        Me.Chk_GlobalDB.Size = New System.Drawing.Size(99, 20)
        Me.Chk_GlobalDB.TabIndex = 6
        Me.Chk_GlobalDB.Text = "Global Data"
        Me.Chk_GlobalDB.UseVisualStyleBackColor = True
        '
        'Chk_Portraits
        '
        Me.Chk_Portraits.AutoSize = True
        Me.Chk_Portraits.Checked = True
        Me.Chk_Portraits.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_Portraits.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_Portraits.Location = New System.Drawing.Point(25, 84)
        Me.Chk_Portraits.Name = "Chk_Portraits"
        Me.Chk_Portraits.Size = New System.Drawing.Size(72, 20)
        Me.Chk_Portraits.TabIndex = 8
        Me.Chk_Portraits.Text = "Images"
        Me.Chk_Portraits.UseVisualStyleBackColor = True
        '
        'btn_Help
        '
        Me.btn_Help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Help.Image = CType(resources.GetObject("btn_Help.Image"), System.Drawing.Image)
        Me.btn_Help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Help.Location = New System.Drawing.Point(124, 593)
        Me.btn_Help.Name = "btn_Help"
        Me.btn_Help.Size = New System.Drawing.Size(110, 43)
        Me.btn_Help.TabIndex = 21
        Me.btn_Help.Text = "&Help"
        Me.btn_Help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Help.UseVisualStyleBackColor = True
        '
        'Chk_History
        '
        Me.Chk_History.AutoSize = True
        Me.Chk_History.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_History.Location = New System.Drawing.Point(25, 110)
        Me.Chk_History.Name = "Chk_History"
        Me.Chk_History.Size = New System.Drawing.Size(196, 20)
        Me.Chk_History.TabIndex = 9
        Me.Chk_History.Text = "Email, SMS && Roster History"
        Me.Chk_History.UseVisualStyleBackColor = True
        '
        'chk_Audio
        '
        Me.chk_Audio.AutoSize = True
        Me.chk_Audio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Audio.Location = New System.Drawing.Point(25, 136)
        Me.chk_Audio.Name = "chk_Audio"
        Me.chk_Audio.Size = New System.Drawing.Size(101, 20)
        Me.chk_Audio.TabIndex = 10
        Me.chk_Audio.Text = "Audio Notes"
        Me.chk_Audio.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Opt_Dropbox)
        Me.GroupBox1.Controls.Add(Me.Opt_HardDrive)
        Me.GroupBox1.Controls.Add(Me.Opt_Browse)
        Me.GroupBox1.Controls.Add(Me.Opt_Flash)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 10)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(299, 173)
        Me.GroupBox1.TabIndex = 17
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Backup To..."
        '
        'Opt_Dropbox
        '
        Me.Opt_Dropbox.AutoSize = True
        Me.Opt_Dropbox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Opt_Dropbox.Location = New System.Drawing.Point(25, 120)
        Me.Opt_Dropbox.Name = "Opt_Dropbox"
        Me.Opt_Dropbox.Size = New System.Drawing.Size(79, 20)
        Me.Opt_Dropbox.TabIndex = 5
        Me.Opt_Dropbox.Text = "DropBox"
        Me.Opt_Dropbox.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chk_Audio)
        Me.GroupBox2.Controls.Add(Me.Chk_History)
        Me.GroupBox2.Controls.Add(Me.Chk_Portraits)
        Me.GroupBox2.Controls.Add(Me.Chk_Notes)
        Me.GroupBox2.Controls.Add(Me.Chk_GlobalDB)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(323, 10)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(259, 173)
        Me.GroupBox2.TabIndex = 18
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Backup with the Family Database..."
        '
        'Dropbox_Group
        '
        Me.Dropbox_Group.Controls.Add(Me.Btn_Open)
        Me.Dropbox_Group.Controls.Add(Me.Label1)
        Me.Dropbox_Group.Controls.Add(Me.dropbox_Folder)
        Me.Dropbox_Group.Controls.Add(Me.Manual_button)
        Me.Dropbox_Group.Controls.Add(Me.default_button)
        Me.Dropbox_Group.Enabled = False
        Me.Dropbox_Group.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dropbox_Group.Location = New System.Drawing.Point(12, 332)
        Me.Dropbox_Group.Name = "Dropbox_Group"
        Me.Dropbox_Group.Size = New System.Drawing.Size(570, 136)
        Me.Dropbox_Group.TabIndex = 19
        Me.Dropbox_Group.TabStop = False
        Me.Dropbox_Group.Text = "DropBox Setup"
        '
        'Btn_Open
        '
        Me.Btn_Open.Enabled = False
        Me.Btn_Open.Image = CType(resources.GetObject("Btn_Open.Image"), System.Drawing.Image)
        Me.Btn_Open.Location = New System.Drawing.Point(531, 94)
        Me.Btn_Open.Name = "Btn_Open"
        Me.Btn_Open.Size = New System.Drawing.Size(33, 30)
        Me.Btn_Open.TabIndex = 16
        Me.Btn_Open.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Enabled = False
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(22, 80)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(102, 16)
        Me.Label1.TabIndex = 100
        Me.Label1.Text = "Dropbox Folder"
        '
        'dropbox_Folder
        '
        Me.dropbox_Folder.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dropbox_Folder.Location = New System.Drawing.Point(25, 99)
        Me.dropbox_Folder.Multiline = True
        Me.dropbox_Folder.Name = "dropbox_Folder"
        Me.dropbox_Folder.ReadOnly = True
        Me.dropbox_Folder.Size = New System.Drawing.Size(500, 21)
        Me.dropbox_Folder.TabIndex = 99
        '
        'Manual_button
        '
        Me.Manual_button.AutoSize = True
        Me.Manual_button.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Manual_button.Location = New System.Drawing.Point(25, 53)
        Me.Manual_button.Name = "Manual_button"
        Me.Manual_button.Size = New System.Drawing.Size(218, 20)
        Me.Manual_button.TabIndex = 15
        Me.Manual_button.Text = "Manually Select Dropbox Folder"
        Me.Manual_button.UseVisualStyleBackColor = True
        '
        'default_button
        '
        Me.default_button.AutoSize = True
        Me.default_button.Checked = True
        Me.default_button.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.default_button.Location = New System.Drawing.Point(25, 27)
        Me.default_button.Name = "default_button"
        Me.default_button.Size = New System.Drawing.Size(280, 20)
        Me.default_button.TabIndex = 14
        Me.default_button.TabStop = True
        Me.default_button.Text = "Use default Dropbox folder (Recomended)"
        Me.default_button.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.Controls.Add(Me.Backup_Times)
        Me.GroupBox4.Controls.Add(Me.Label2)
        Me.GroupBox4.Controls.Add(Me.Auto_Backup)
        Me.GroupBox4.Controls.Add(Me.Exit_Backup)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(12, 474)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(570, 113)
        Me.GroupBox4.TabIndex = 20
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Backup Options"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Enabled = False
        Me.Label3.Location = New System.Drawing.Point(455, 81)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(46, 16)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Times"
        '
        'Backup_Times
        '
        Me.Backup_Times.Enabled = False
        Me.Backup_Times.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Backup_Times.Location = New System.Drawing.Point(405, 78)
        Me.Backup_Times.MaxLength = 2
        Me.Backup_Times.Name = "Backup_Times"
        Me.Backup_Times.Size = New System.Drawing.Size(49, 22)
        Me.Backup_Times.TabIndex = 19
        Me.Backup_Times.Text = "5"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Enabled = False
        Me.Label2.Location = New System.Drawing.Point(120, 81)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(279, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Auto Backup after exiting this work station after"
        '
        'Auto_Backup
        '
        Me.Auto_Backup.AutoSize = True
        Me.Auto_Backup.Location = New System.Drawing.Point(25, 54)
        Me.Auto_Backup.Name = "Auto_Backup"
        Me.Auto_Backup.Size = New System.Drawing.Size(310, 20)
        Me.Auto_Backup.TabIndex = 18
        Me.Auto_Backup.Text = "Enable Auto Backup when Exiting Pastoral Care"
        Me.Auto_Backup.UseVisualStyleBackColor = True
        '
        'Exit_Backup
        '
        Me.Exit_Backup.AutoSize = True
        Me.Exit_Backup.Checked = True
        Me.Exit_Backup.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Exit_Backup.Location = New System.Drawing.Point(25, 28)
        Me.Exit_Backup.Name = "Exit_Backup"
        Me.Exit_Backup.Size = New System.Drawing.Size(320, 20)
        Me.Exit_Backup.TabIndex = 17
        Me.Exit_Backup.Text = "Enable Backup option when Exiting Pastoral Care"
        Me.Exit_Backup.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(598, 92)
        Me.Panel1.TabIndex = 21
        Me.Panel1.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(84, 28)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(429, 31)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Automatic Backup Now in Process"
        '
        'Local_Group
        '
        Me.Local_Group.Controls.Add(Me.Button_folder_open)
        Me.Local_Group.Controls.Add(Me.Label5)
        Me.Local_Group.Controls.Add(Me.Local_folder)
        Me.Local_Group.Controls.Add(Me.Local_Manually)
        Me.Local_Group.Controls.Add(Me.Local_Default)
        Me.Local_Group.Enabled = False
        Me.Local_Group.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Local_Group.Location = New System.Drawing.Point(12, 190)
        Me.Local_Group.Name = "Local_Group"
        Me.Local_Group.Size = New System.Drawing.Size(570, 136)
        Me.Local_Group.TabIndex = 22
        Me.Local_Group.TabStop = False
        Me.Local_Group.Text = "Local Hard Drive Backup Location"
        '
        'Button_folder_open
        '
        Me.Button_folder_open.Enabled = False
        Me.Button_folder_open.Image = CType(resources.GetObject("Button_folder_open.Image"), System.Drawing.Image)
        Me.Button_folder_open.Location = New System.Drawing.Point(531, 94)
        Me.Button_folder_open.Name = "Button_folder_open"
        Me.Button_folder_open.Size = New System.Drawing.Size(33, 30)
        Me.Button_folder_open.TabIndex = 13
        Me.Button_folder_open.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Enabled = False
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(22, 80)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(47, 16)
        Me.Label5.TabIndex = 100
        Me.Label5.Text = "Folder"
        '
        'Local_folder
        '
        Me.Local_folder.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Local_folder.Location = New System.Drawing.Point(25, 99)
        Me.Local_folder.Multiline = True
        Me.Local_folder.Name = "Local_folder"
        Me.Local_folder.ReadOnly = True
        Me.Local_folder.Size = New System.Drawing.Size(500, 21)
        Me.Local_folder.TabIndex = 99
        '
        'Local_Manually
        '
        Me.Local_Manually.AutoSize = True
        Me.Local_Manually.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Local_Manually.Location = New System.Drawing.Point(25, 53)
        Me.Local_Manually.Name = "Local_Manually"
        Me.Local_Manually.Size = New System.Drawing.Size(175, 20)
        Me.Local_Manually.TabIndex = 12
        Me.Local_Manually.Text = "Manually Select Location"
        Me.Local_Manually.UseVisualStyleBackColor = True
        '
        'Local_Default
        '
        Me.Local_Default.AutoSize = True
        Me.Local_Default.Checked = True
        Me.Local_Default.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Local_Default.Location = New System.Drawing.Point(25, 27)
        Me.Local_Default.Name = "Local_Default"
        Me.Local_Default.Size = New System.Drawing.Size(230, 20)
        Me.Local_Default.TabIndex = 11
        Me.Local_Default.TabStop = True
        Me.Local_Default.Text = "Store in Pastoral Care Data Folder"
        Me.Local_Default.UseVisualStyleBackColor = True
        '
        'Backup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(596, 644)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Local_Group)
        Me.Controls.Add(Me.Dropbox_Group)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btn_Help)
        Me.Controls.Add(Me.btn_History)
        Me.Controls.Add(Me.btn_backup)
        Me.Controls.Add(Me.btn_close)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Backup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "2"
        Me.Text = "Backup"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.Dropbox_Group.ResumeLayout(False)
        Me.Dropbox_Group.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Local_Group.ResumeLayout(False)
        Me.Local_Group.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btn_close As System.Windows.Forms.Button
    Friend WithEvents btn_backup As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents btn_History As System.Windows.Forms.Button
    Friend WithEvents Opt_Flash As System.Windows.Forms.RadioButton
    Friend WithEvents Opt_Browse As System.Windows.Forms.RadioButton
    Friend WithEvents Opt_HardDrive As System.Windows.Forms.RadioButton
    Friend WithEvents Chk_Notes As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_GlobalDB As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_Portraits As System.Windows.Forms.CheckBox
    Friend WithEvents btn_Help As System.Windows.Forms.Button
    Friend WithEvents Chk_History As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Audio As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Opt_Dropbox As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Dropbox_Group As System.Windows.Forms.GroupBox
    Friend WithEvents Btn_Open As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dropbox_Folder As System.Windows.Forms.TextBox
    Friend WithEvents Manual_button As System.Windows.Forms.RadioButton
    Friend WithEvents default_button As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Auto_Backup As System.Windows.Forms.CheckBox
    Friend WithEvents Exit_Backup As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Backup_Times As System.Windows.Forms.TextBox
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Local_Group As System.Windows.Forms.GroupBox
    Friend WithEvents Button_folder_open As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Local_folder As System.Windows.Forms.TextBox
    Friend WithEvents Local_Manually As System.Windows.Forms.RadioButton
    Friend WithEvents Local_Default As System.Windows.Forms.RadioButton
End Class
