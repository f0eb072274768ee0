<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Security_setup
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Security_setup))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.On_Mode = New System.Windows.Forms.RadioButton()
        Me.Mode_off = New System.Windows.Forms.RadioButton()
        Me.Encrypt = New System.Windows.Forms.CheckBox()
        Me.User_in = New System.Windows.Forms.TextBox()
        Me.User = New System.Windows.Forms.ListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.SEmailPassword = New System.Windows.Forms.TextBox()
        Me.Visitation_Request = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Security_Check = New System.Windows.Forms.CheckBox()
        Me.Level6 = New System.Windows.Forms.CheckedListBox()
        Me.Level5 = New System.Windows.Forms.CheckedListBox()
        Me.Level4 = New System.Windows.Forms.CheckedListBox()
        Me.Level3 = New System.Windows.Forms.CheckedListBox()
        Me.Level2 = New System.Windows.Forms.CheckedListBox()
        Me.Level1 = New System.Windows.Forms.CheckedListBox()
        Me.Btn_All_Levels = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.SsmsPassword = New System.Windows.Forms.TextBox()
        Me.btn_sms_account = New System.Windows.Forms.Button()
        Me.SsmsUserName = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.SsmsMobile = New System.Windows.Forms.TextBox()
        Me.SEmailName = New System.Windows.Forms.TextBox()
        Me.SEmailAddress = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.SNotes = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.SPassword = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Startup_method = New System.Windows.Forms.CheckBox()
        Me.Startup_Case_Sensitive = New System.Windows.Forms.CheckBox()
        Me.Btn_report = New System.Windows.Forms.Button()
        Me.btn_Add = New System.Windows.Forms.Button()
        Me.btn_help = New System.Windows.Forms.Button()
        Me.btn_Close = New System.Windows.Forms.Button()
        Me.btn_delete = New System.Windows.Forms.Button()
        Me.btn_down = New System.Windows.Forms.Button()
        Me.btn_up = New System.Windows.Forms.Button()
        Me.btn_history = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(9, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(94, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Security Mode"
        '
        'On_Mode
        '
        Me.On_Mode.AutoSize = True
        Me.On_Mode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.On_Mode.Location = New System.Drawing.Point(181, 12)
        Me.On_Mode.Name = "On_Mode"
        Me.On_Mode.Size = New System.Drawing.Size(43, 20)
        Me.On_Mode.TabIndex = 2
        Me.On_Mode.Text = "On"
        Me.On_Mode.UseVisualStyleBackColor = True
        '
        'Mode_off
        '
        Me.Mode_off.AutoSize = True
        Me.Mode_off.Checked = True
        Me.Mode_off.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mode_off.Location = New System.Drawing.Point(123, 12)
        Me.Mode_off.Name = "Mode_off"
        Me.Mode_off.Size = New System.Drawing.Size(52, 20)
        Me.Mode_off.TabIndex = 1
        Me.Mode_off.TabStop = True
        Me.Mode_off.Text = "OFF"
        Me.Mode_off.UseVisualStyleBackColor = True
        '
        'Encrypt
        '
        Me.Encrypt.AutoSize = True
        Me.Encrypt.Enabled = False
        Me.Encrypt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Encrypt.Location = New System.Drawing.Point(13, 44)
        Me.Encrypt.Name = "Encrypt"
        Me.Encrypt.Size = New System.Drawing.Size(154, 20)
        Me.Encrypt.TabIndex = 3
        Me.Encrypt.Text = "Encrypt Family Notes"
        Me.Encrypt.UseVisualStyleBackColor = True
        '
        'User_in
        '
        Me.User_in.Enabled = False
        Me.User_in.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.User_in.Location = New System.Drawing.Point(13, 146)
        Me.User_in.MaxLength = 30
        Me.User_in.Name = "User_in"
        Me.User_in.Size = New System.Drawing.Size(206, 22)
        Me.User_in.TabIndex = 6
        '
        'User
        '
        Me.User.Enabled = False
        Me.User.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.User.FormattingEnabled = True
        Me.User.ItemHeight = 16
        Me.User.Location = New System.Drawing.Point(13, 180)
        Me.User.Name = "User"
        Me.User.Size = New System.Drawing.Size(242, 324)
        Me.User.TabIndex = 8
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Enabled = False
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 127)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 16)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "User Name"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.SEmailPassword)
        Me.GroupBox1.Controls.Add(Me.Visitation_Request)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Security_Check)
        Me.GroupBox1.Controls.Add(Me.Level6)
        Me.GroupBox1.Controls.Add(Me.Level5)
        Me.GroupBox1.Controls.Add(Me.Level4)
        Me.GroupBox1.Controls.Add(Me.Level3)
        Me.GroupBox1.Controls.Add(Me.Level2)
        Me.GroupBox1.Controls.Add(Me.Level1)
        Me.GroupBox1.Controls.Add(Me.Btn_All_Levels)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.SsmsPassword)
        Me.GroupBox1.Controls.Add(Me.btn_sms_account)
        Me.GroupBox1.Controls.Add(Me.SsmsUserName)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.SsmsMobile)
        Me.GroupBox1.Controls.Add(Me.SEmailName)
        Me.GroupBox1.Controls.Add(Me.SEmailAddress)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.SNotes)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.SPassword)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(270, 44)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(709, 632)
        Me.GroupBox1.TabIndex = 21
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "UserName Properties"
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(95, 128)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(165, 16)
        Me.Label18.TabIndex = 47
        Me.Label18.Text = "Alternate Email Password"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'SEmailPassword
        '
        Me.SEmailPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SEmailPassword.Location = New System.Drawing.Point(267, 125)
        Me.SEmailPassword.MaxLength = 20
        Me.SEmailPassword.Name = "SEmailPassword"
        Me.SEmailPassword.Size = New System.Drawing.Size(353, 22)
        Me.SEmailPassword.TabIndex = 13
        '
        'Visitation_Request
        '
        Me.Visitation_Request.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Visitation_Request.Location = New System.Drawing.Point(267, 234)
        Me.Visitation_Request.MaxLength = 30
        Me.Visitation_Request.Name = "Visitation_Request"
        Me.Visitation_Request.Size = New System.Drawing.Size(353, 22)
        Me.Visitation_Request.TabIndex = 17
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(96, 237)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(165, 16)
        Me.Label17.TabIndex = 45
        Me.Label17.Text = "Visitation Request Name"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(240, 476)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(40, 16)
        Me.Label16.TabIndex = 44
        Me.Label16.Text = "Other"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(11, 476)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(52, 16)
        Me.Label15.TabIndex = 43
        Me.Label15.Text = "Groups"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(471, 475)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(43, 16)
        Me.Label14.TabIndex = 42
        Me.Label14.Text = "Setup"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(471, 322)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(51, 16)
        Me.Label13.TabIndex = 41
        Me.Label13.Text = "Utilities"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(240, 322)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(54, 16)
        Me.Label12.TabIndex = 40
        Me.Label12.Text = "Explore"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(11, 322)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(49, 16)
        Me.Label11.TabIndex = 39
        Me.Label11.Text = "Church"
        '
        'Security_Check
        '
        Me.Security_Check.AutoSize = True
        Me.Security_Check.Location = New System.Drawing.Point(51, 286)
        Me.Security_Check.Name = "Security_Check"
        Me.Security_Check.Size = New System.Drawing.Size(161, 20)
        Me.Security_Check.TabIndex = 18
        Me.Security_Check.Text = "Security Setup Access"
        Me.Security_Check.UseVisualStyleBackColor = True
        '
        'Level6
        '
        Me.Level6.CheckOnClick = True
        Me.Level6.FormattingEnabled = True
        Me.Level6.Location = New System.Drawing.Point(243, 495)
        Me.Level6.Name = "Level6"
        Me.Level6.Size = New System.Drawing.Size(225, 123)
        Me.Level6.TabIndex = 23
        '
        'Level5
        '
        Me.Level5.CheckOnClick = True
        Me.Level5.FormattingEnabled = True
        Me.Level5.Location = New System.Drawing.Point(12, 495)
        Me.Level5.Name = "Level5"
        Me.Level5.Size = New System.Drawing.Size(225, 123)
        Me.Level5.TabIndex = 22
        '
        'Level4
        '
        Me.Level4.CheckOnClick = True
        Me.Level4.FormattingEnabled = True
        Me.Level4.Location = New System.Drawing.Point(474, 494)
        Me.Level4.Name = "Level4"
        Me.Level4.Size = New System.Drawing.Size(225, 123)
        Me.Level4.TabIndex = 24
        '
        'Level3
        '
        Me.Level3.CheckOnClick = True
        Me.Level3.FormattingEnabled = True
        Me.Level3.Location = New System.Drawing.Point(474, 341)
        Me.Level3.Name = "Level3"
        Me.Level3.Size = New System.Drawing.Size(225, 123)
        Me.Level3.TabIndex = 21
        '
        'Level2
        '
        Me.Level2.CheckOnClick = True
        Me.Level2.FormattingEnabled = True
        Me.Level2.Location = New System.Drawing.Point(243, 341)
        Me.Level2.Name = "Level2"
        Me.Level2.Size = New System.Drawing.Size(225, 123)
        Me.Level2.TabIndex = 20
        '
        'Level1
        '
        Me.Level1.CheckOnClick = True
        Me.Level1.FormattingEnabled = True
        Me.Level1.Location = New System.Drawing.Point(12, 341)
        Me.Level1.Name = "Level1"
        Me.Level1.Size = New System.Drawing.Size(225, 123)
        Me.Level1.TabIndex = 19
        '
        'Btn_All_Levels
        '
        Me.Btn_All_Levels.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_All_Levels.Image = CType(resources.GetObject("Btn_All_Levels.Image"), System.Drawing.Image)
        Me.Btn_All_Levels.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_All_Levels.Location = New System.Drawing.Point(483, 267)
        Me.Btn_All_Levels.Name = "Btn_All_Levels"
        Me.Btn_All_Levels.Size = New System.Drawing.Size(185, 43)
        Me.Btn_All_Levels.TabIndex = 25
        Me.Btn_All_Levels.Text = "Access All Levels"
        Me.Btn_All_Levels.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_All_Levels.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(50, 267)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(100, 16)
        Me.Label10.TabIndex = 32
        Me.Label10.Text = "Security Level"
        '
        'SsmsPassword
        '
        Me.SsmsPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SsmsPassword.Location = New System.Drawing.Point(267, 206)
        Me.SsmsPassword.MaxLength = 30
        Me.SsmsPassword.Name = "SsmsPassword"
        Me.SsmsPassword.Size = New System.Drawing.Size(353, 22)
        Me.SsmsPassword.TabIndex = 16
        '
        'btn_sms_account
        '
        Me.btn_sms_account.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_sms_account.Image = CType(resources.GetObject("btn_sms_account.Image"), System.Drawing.Image)
        Me.btn_sms_account.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_sms_account.Location = New System.Drawing.Point(266, 267)
        Me.btn_sms_account.Name = "btn_sms_account"
        Me.btn_sms_account.Size = New System.Drawing.Size(185, 43)
        Me.btn_sms_account.TabIndex = 26
        Me.btn_sms_account.Text = "Create SMS Account"
        Me.btn_sms_account.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_sms_account.UseVisualStyleBackColor = True
        '
        'SsmsUserName
        '
        Me.SsmsUserName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SsmsUserName.Location = New System.Drawing.Point(267, 179)
        Me.SsmsUserName.MaxLength = 150
        Me.SsmsUserName.Name = "SsmsUserName"
        Me.SsmsUserName.Size = New System.Drawing.Size(353, 22)
        Me.SsmsUserName.TabIndex = 15
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(96, 209)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(165, 16)
        Me.Label9.TabIndex = 29
        Me.Label9.Text = "Alternate SMS Password"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(96, 182)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(165, 16)
        Me.Label8.TabIndex = 28
        Me.Label8.Text = "Alternate SMS UserName"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(51, 155)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(210, 16)
        Me.Label7.TabIndex = 27
        Me.Label7.Text = "Alternate SMS Return Mobile ID"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(96, 101)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(165, 16)
        Me.Label6.TabIndex = 26
        Me.Label6.Text = "Alternate Email Name"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'SsmsMobile
        '
        Me.SsmsMobile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SsmsMobile.Location = New System.Drawing.Point(267, 152)
        Me.SsmsMobile.MaxLength = 11
        Me.SsmsMobile.Name = "SsmsMobile"
        Me.SsmsMobile.Size = New System.Drawing.Size(353, 22)
        Me.SsmsMobile.TabIndex = 14
        '
        'SEmailName
        '
        Me.SEmailName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SEmailName.Location = New System.Drawing.Point(267, 98)
        Me.SEmailName.MaxLength = 100
        Me.SEmailName.Name = "SEmailName"
        Me.SEmailName.Size = New System.Drawing.Size(353, 22)
        Me.SEmailName.TabIndex = 12
        '
        'SEmailAddress
        '
        Me.SEmailAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SEmailAddress.Location = New System.Drawing.Point(267, 72)
        Me.SEmailAddress.MaxLength = 150
        Me.SEmailAddress.Name = "SEmailAddress"
        Me.SEmailAddress.Size = New System.Drawing.Size(353, 22)
        Me.SEmailAddress.TabIndex = 11
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(96, 75)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(165, 16)
        Me.Label5.TabIndex = 22
        Me.Label5.Text = "Alternate Email Address"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'SNotes
        '
        Me.SNotes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SNotes.Location = New System.Drawing.Point(267, 45)
        Me.SNotes.MaxLength = 150
        Me.SNotes.Name = "SNotes"
        Me.SNotes.Size = New System.Drawing.Size(353, 22)
        Me.SNotes.TabIndex = 10
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(193, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(68, 16)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "Notes"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'SPassword
        '
        Me.SPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SPassword.Location = New System.Drawing.Point(267, 18)
        Me.SPassword.MaxLength = 30
        Me.SPassword.Name = "SPassword"
        Me.SPassword.Size = New System.Drawing.Size(353, 22)
        Me.SPassword.TabIndex = 9
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(167, 21)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(94, 16)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Password"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Startup_method
        '
        Me.Startup_method.AutoSize = True
        Me.Startup_method.Enabled = False
        Me.Startup_method.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Startup_method.Location = New System.Drawing.Point(13, 70)
        Me.Startup_method.Name = "Startup_method"
        Me.Startup_method.Size = New System.Drawing.Size(249, 20)
        Me.Startup_method.TabIndex = 4
        Me.Startup_method.Text = "On Startup use a UserName text entry"
        Me.Startup_method.UseVisualStyleBackColor = True
        '
        'Startup_Case_Sensitive
        '
        Me.Startup_Case_Sensitive.AutoSize = True
        Me.Startup_Case_Sensitive.Enabled = False
        Me.Startup_Case_Sensitive.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Startup_Case_Sensitive.Location = New System.Drawing.Point(13, 96)
        Me.Startup_Case_Sensitive.Name = "Startup_Case_Sensitive"
        Me.Startup_Case_Sensitive.Size = New System.Drawing.Size(224, 20)
        Me.Startup_Case_Sensitive.TabIndex = 5
        Me.Startup_Case_Sensitive.Text = "Make Passwords Case Sensitive"
        Me.Startup_Case_Sensitive.UseVisualStyleBackColor = True
        '
        'Btn_report
        '
        Me.Btn_report.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_report.Image = CType(resources.GetObject("Btn_report.Image"), System.Drawing.Image)
        Me.Btn_report.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_report.Location = New System.Drawing.Point(270, 7)
        Me.Btn_report.Name = "Btn_report"
        Me.Btn_report.Size = New System.Drawing.Size(185, 31)
        Me.Btn_report.TabIndex = 32
        Me.Btn_report.Text = "Create Security Report"
        Me.Btn_report.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_report.UseVisualStyleBackColor = True
        '
        'btn_Add
        '
        Me.btn_Add.Enabled = False
        Me.btn_Add.Image = CType(resources.GetObject("btn_Add.Image"), System.Drawing.Image)
        Me.btn_Add.Location = New System.Drawing.Point(225, 142)
        Me.btn_Add.Name = "btn_Add"
        Me.btn_Add.Size = New System.Drawing.Size(30, 30)
        Me.btn_Add.TabIndex = 7
        Me.btn_Add.UseVisualStyleBackColor = True
        '
        'btn_help
        '
        Me.btn_help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_help.Image = CType(resources.GetObject("btn_help.Image"), System.Drawing.Image)
        Me.btn_help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_help.Location = New System.Drawing.Point(20, 618)
        Me.btn_help.Name = "btn_help"
        Me.btn_help.Size = New System.Drawing.Size(110, 43)
        Me.btn_help.TabIndex = 30
        Me.btn_help.Text = "&Help"
        Me.btn_help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_help.UseVisualStyleBackColor = True
        '
        'btn_Close
        '
        Me.btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Close.Image = CType(resources.GetObject("btn_Close.Image"), System.Drawing.Image)
        Me.btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Close.Location = New System.Drawing.Point(136, 618)
        Me.btn_Close.Name = "btn_Close"
        Me.btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.btn_Close.TabIndex = 31
        Me.btn_Close.Text = "&Close"
        Me.btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Close.UseVisualStyleBackColor = True
        '
        'btn_delete
        '
        Me.btn_delete.Enabled = False
        Me.btn_delete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_delete.Image = CType(resources.GetObject("btn_delete.Image"), System.Drawing.Image)
        Me.btn_delete.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_delete.Location = New System.Drawing.Point(20, 569)
        Me.btn_delete.Name = "btn_delete"
        Me.btn_delete.Size = New System.Drawing.Size(110, 43)
        Me.btn_delete.TabIndex = 28
        Me.btn_delete.Text = "Delete"
        Me.btn_delete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_delete.UseVisualStyleBackColor = True
        '
        'btn_down
        '
        Me.btn_down.Enabled = False
        Me.btn_down.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_down.Image = CType(resources.GetObject("btn_down.Image"), System.Drawing.Image)
        Me.btn_down.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_down.Location = New System.Drawing.Point(136, 520)
        Me.btn_down.Name = "btn_down"
        Me.btn_down.Size = New System.Drawing.Size(110, 43)
        Me.btn_down.TabIndex = 27
        Me.btn_down.Text = "Down"
        Me.btn_down.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_down.UseVisualStyleBackColor = True
        '
        'btn_up
        '
        Me.btn_up.Enabled = False
        Me.btn_up.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_up.Image = CType(resources.GetObject("btn_up.Image"), System.Drawing.Image)
        Me.btn_up.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_up.Location = New System.Drawing.Point(20, 520)
        Me.btn_up.Name = "btn_up"
        Me.btn_up.Size = New System.Drawing.Size(110, 43)
        Me.btn_up.TabIndex = 26
        Me.btn_up.Text = "Up"
        Me.btn_up.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_up.UseVisualStyleBackColor = True
        '
        'btn_history
        '
        Me.btn_history.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_history.Image = CType(resources.GetObject("btn_history.Image"), System.Drawing.Image)
        Me.btn_history.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_history.Location = New System.Drawing.Point(136, 569)
        Me.btn_history.Name = "btn_history"
        Me.btn_history.Size = New System.Drawing.Size(110, 43)
        Me.btn_history.TabIndex = 29
        Me.btn_history.Text = "History"
        Me.btn_history.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_history.UseVisualStyleBackColor = True
        '
        'Security_setup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(991, 681)
        Me.Controls.Add(Me.Btn_report)
        Me.Controls.Add(Me.Startup_Case_Sensitive)
        Me.Controls.Add(Me.btn_Add)
        Me.Controls.Add(Me.btn_help)
        Me.Controls.Add(Me.btn_Close)
        Me.Controls.Add(Me.btn_delete)
        Me.Controls.Add(Me.btn_down)
        Me.Controls.Add(Me.btn_up)
        Me.Controls.Add(Me.btn_history)
        Me.Controls.Add(Me.Startup_method)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.User)
        Me.Controls.Add(Me.User_in)
        Me.Controls.Add(Me.Encrypt)
        Me.Controls.Add(Me.Mode_off)
        Me.Controls.Add(Me.On_Mode)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Security_setup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "9"
        Me.Text = "Security Setup"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents On_Mode As RadioButton
    Friend WithEvents Mode_off As RadioButton
    Friend WithEvents Encrypt As CheckBox
    Friend WithEvents User_in As TextBox
    Friend WithEvents User As ListBox
    Friend WithEvents Label2 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Label6 As Label
    Friend WithEvents SsmsMobile As TextBox
    Friend WithEvents SEmailName As TextBox
    Friend WithEvents SEmailAddress As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents SNotes As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents SPassword As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Btn_All_Levels As Button
    Friend WithEvents Label10 As Label
    Friend WithEvents SsmsPassword As TextBox
    Friend WithEvents SsmsUserName As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Startup_method As CheckBox
    Friend WithEvents btn_history As Button
    Friend WithEvents btn_sms_account As Button
    Friend WithEvents btn_down As Button
    Friend WithEvents btn_up As Button
    Friend WithEvents btn_delete As Button
    Friend WithEvents btn_help As Button
    Friend WithEvents btn_Close As Button
    Friend WithEvents Label16 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Security_Check As CheckBox
    Friend WithEvents Level6 As CheckedListBox
    Friend WithEvents Level5 As CheckedListBox
    Friend WithEvents Level4 As CheckedListBox
    Friend WithEvents Level3 As CheckedListBox
    Friend WithEvents Level2 As CheckedListBox
    Friend WithEvents Level1 As CheckedListBox
    Friend WithEvents Visitation_Request As TextBox
    Friend WithEvents Label17 As Label
    Friend WithEvents btn_Add As Button
    Friend WithEvents Startup_Case_Sensitive As CheckBox
    Friend WithEvents Label18 As Label
    Friend WithEvents SEmailPassword As TextBox
    Friend WithEvents Btn_report As Button
End Class
