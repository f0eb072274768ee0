<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Setup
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Setup))
        Me.Label25 = New System.Windows.Forms.Label()
        Me.btn_Help = New System.Windows.Forms.Button()
        Me.low_amount1 = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.First_digits1 = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Local_Area1 = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Area_code1 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Cost1 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Sms_address1 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.sms_password1 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Option3 = New System.Windows.Forms.RadioButton()
        Me.Option2 = New System.Windows.Forms.RadioButton()
        Me.Option1 = New System.Windows.Forms.RadioButton()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.sms_name1 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.btn_sms_account = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Btn_Common = New System.Windows.Forms.Button()
        Me.Email_Restriction_Amount = New System.Windows.Forms.TextBox()
        Me.Email_Restriction = New System.Windows.Forms.CheckBox()
        Me.Label1_Restriction = New System.Windows.Forms.Label()
        Me.Label_delay3 = New System.Windows.Forms.Label()
        Me.Email_delay_Time = New System.Windows.Forms.TextBox()
        Me.Label_delay2 = New System.Windows.Forms.Label()
        Me.Email_Delay_Email = New System.Windows.Forms.TextBox()
        Me.Label_delay1 = New System.Windows.Forms.Label()
        Me.Email_Delay = New System.Windows.Forms.CheckBox()
        Me.Email_Name = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Email_Address = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.SMTP = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Chunking = New System.Windows.Forms.CheckBox()
        Me.Label_Mode = New System.Windows.Forms.Label()
        Me.Mail_Option = New System.Windows.Forms.ComboBox()
        Me.Mail_Authentication = New System.Windows.Forms.CheckBox()
        Me.Port = New System.Windows.Forms.TextBox()
        Me.Label_port = New System.Windows.Forms.Label()
        Me.Label_ssl = New System.Windows.Forms.Label()
        Me.Label_Password = New System.Windows.Forms.Label()
        Me.Label_Username = New System.Windows.Forms.Label()
        Me.SSL_Option = New System.Windows.Forms.ComboBox()
        Me.Mail_Password = New System.Windows.Forms.TextBox()
        Me.Mail_User_Name = New System.Windows.Forms.TextBox()
        Me.Server_Authentication = New System.Windows.Forms.CheckBox()
        Me.SSL_Mode = New System.Windows.Forms.CheckBox()
        Me.Auto_Port_SSL = New System.Windows.Forms.CheckBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Nz = New System.Windows.Forms.RadioButton()
        Me.Aussy = New System.Windows.Forms.RadioButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Countrylabel = New System.Windows.Forms.Label()
        Me.live_State = New System.Windows.Forms.TextBox()
        Me.live_country = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btn_Email_Test = New System.Windows.Forms.Button()
        Me.btn_test_sms = New System.Windows.Forms.Button()
        Me.btn_cancel = New System.Windows.Forms.Button()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(633, 211)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(42, 16)
        Me.Label25.TabIndex = 86
        Me.Label25.Text = "Cents"
        '
        'btn_Help
        '
        Me.btn_Help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Help.Image = CType(resources.GetObject("btn_Help.Image"), System.Drawing.Image)
        Me.btn_Help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Help.Location = New System.Drawing.Point(262, 568)
        Me.btn_Help.Name = "btn_Help"
        Me.btn_Help.Size = New System.Drawing.Size(110, 43)
        Me.btn_Help.TabIndex = 39
        Me.btn_Help.Text = "&Help"
        Me.btn_Help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Help.UseVisualStyleBackColor = True
        '
        'low_amount1
        '
        Me.low_amount1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.low_amount1.Location = New System.Drawing.Point(308, 370)
        Me.low_amount1.MaxLength = 2
        Me.low_amount1.Name = "low_amount1"
        Me.low_amount1.Size = New System.Drawing.Size(46, 22)
        Me.low_amount1.TabIndex = 11
        Me.low_amount1.Text = "10"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(109, 373)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(188, 16)
        Me.Label24.TabIndex = 81
        Me.Label24.Text = "Notify when credit falls below $"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(360, 332)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(229, 16)
        Me.Label22.TabIndex = 80
        Me.Label22.Text = "Eg: Australia is 04, New Zealand is 02"
        '
        'First_digits1
        '
        Me.First_digits1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.First_digits1.Location = New System.Drawing.Point(308, 329)
        Me.First_digits1.MaxLength = 2
        Me.First_digits1.Name = "First_digits1"
        Me.First_digits1.Size = New System.Drawing.Size(46, 22)
        Me.First_digits1.TabIndex = 10
        Me.First_digits1.Text = "04"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(90, 332)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(207, 16)
        Me.Label23.TabIndex = 78
        Me.Label23.Text = "First two digits of mobile numbers:"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(360, 292)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(345, 16)
        Me.Label20.TabIndex = 77
        Me.Label20.Text = "Eg: Vic/Tas is 03, NSW is 02 Qld is 07, other states are 08"
        '
        'Local_Area1
        '
        Me.Local_Area1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Local_Area1.Location = New System.Drawing.Point(308, 289)
        Me.Local_Area1.MaxLength = 2
        Me.Local_Area1.Name = "Local_Area1"
        Me.Local_Area1.Size = New System.Drawing.Size(46, 22)
        Me.Local_Area1.TabIndex = 9
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(115, 292)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(184, 16)
        Me.Label21.TabIndex = 75
        Me.Label21.Text = "Local Area Code for Landline:"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(360, 250)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(229, 16)
        Me.Label19.TabIndex = 74
        Me.Label19.Text = "Eg: Australia is 61, New Zealand is 64"
        '
        'Area_code1
        '
        Me.Area_code1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Area_code1.Location = New System.Drawing.Point(308, 247)
        Me.Area_code1.MaxLength = 2
        Me.Area_code1.Name = "Area_code1"
        Me.Area_code1.Size = New System.Drawing.Size(46, 22)
        Me.Area_code1.TabIndex = 8
        Me.Area_code1.Text = "61"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(104, 250)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(195, 16)
        Me.Label18.TabIndex = 72
        Me.Label18.Text = "International Mobile Area Code:"
        '
        'Cost1
        '
        Me.Cost1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cost1.Location = New System.Drawing.Point(582, 208)
        Me.Cost1.MaxLength = 4
        Me.Cost1.Name = "Cost1"
        Me.Cost1.Size = New System.Drawing.Size(45, 22)
        Me.Cost1.TabIndex = 7
        Me.Cost1.Text = "10"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(485, 211)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(90, 16)
        Me.Label16.TabIndex = 70
        Me.Label16.Text = "Cost per Text:"
        '
        'Sms_address1
        '
        Me.Sms_address1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sms_address1.Location = New System.Drawing.Point(308, 208)
        Me.Sms_address1.MaxLength = 11
        Me.Sms_address1.Name = "Sms_address1"
        Me.Sms_address1.Size = New System.Drawing.Size(153, 22)
        Me.Sms_address1.TabIndex = 6
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(109, 211)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(190, 16)
        Me.Label17.TabIndex = 68
        Me.Label17.Text = "Default Return Mobile Number:"
        '
        'sms_password1
        '
        Me.sms_password1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sms_password1.Location = New System.Drawing.Point(582, 170)
        Me.sms_password1.MaxLength = 20
        Me.sms_password1.Name = "sms_password1"
        Me.sms_password1.Size = New System.Drawing.Size(153, 22)
        Me.sms_password1.TabIndex = 5
        Me.sms_password1.UseSystemPasswordChar = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(504, 173)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(71, 16)
        Me.Label15.TabIndex = 66
        Me.Label15.Text = "Password:"
        '
        'Option3
        '
        Me.Option3.AutoSize = True
        Me.Option3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Option3.Location = New System.Drawing.Point(308, 127)
        Me.Option3.Name = "Option3"
        Me.Option3.Size = New System.Drawing.Size(106, 20)
        Me.Option3.TabIndex = 3
        Me.Option3.Text = "Other Country"
        Me.Option3.UseVisualStyleBackColor = True
        '
        'Option2
        '
        Me.Option2.AutoSize = True
        Me.Option2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Option2.Location = New System.Drawing.Point(308, 101)
        Me.Option2.Name = "Option2"
        Me.Option2.Size = New System.Drawing.Size(106, 20)
        Me.Option2.TabIndex = 2
        Me.Option2.Text = "New Zealand"
        Me.Option2.UseVisualStyleBackColor = True
        '
        'Option1
        '
        Me.Option1.AutoSize = True
        Me.Option1.Checked = True
        Me.Option1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Option1.Location = New System.Drawing.Point(308, 75)
        Me.Option1.Name = "Option1"
        Me.Option1.Size = New System.Drawing.Size(78, 20)
        Me.Option1.TabIndex = 1
        Me.Option1.TabStop = True
        Me.Option1.Text = "Australia"
        Me.Option1.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(243, 76)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(56, 16)
        Me.Label14.TabIndex = 62
        Me.Label14.Text = "Country:"
        '
        'sms_name1
        '
        Me.sms_name1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sms_name1.Location = New System.Drawing.Point(308, 170)
        Me.sms_name1.MaxLength = 150
        Me.sms_name1.Name = "sms_name1"
        Me.sms_name1.Size = New System.Drawing.Size(153, 22)
        Me.sms_name1.TabIndex = 4
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(219, 173)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(80, 16)
        Me.Label13.TabIndex = 60
        Me.Label13.Text = "User Name:"
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(726, 568)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 35
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'btn_sms_account
        '
        Me.btn_sms_account.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_sms_account.Image = CType(resources.GetObject("btn_sms_account.Image"), System.Drawing.Image)
        Me.btn_sms_account.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_sms_account.Location = New System.Drawing.Point(308, 16)
        Me.btn_sms_account.Name = "btn_sms_account"
        Me.btn_sms_account.Size = New System.Drawing.Size(140, 43)
        Me.btn_sms_account.TabIndex = 0
        Me.btn_sms_account.Text = "Create Account"
        Me.btn_sms_account.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_sms_account.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.ItemSize = New System.Drawing.Size(150, 21)
        Me.TabControl1.Location = New System.Drawing.Point(4, 5)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(832, 557)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl1.TabIndex = 87
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.btn_sms_account)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.sms_name1)
        Me.TabPage1.Controls.Add(Me.Label25)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.Option1)
        Me.TabPage1.Controls.Add(Me.low_amount1)
        Me.TabPage1.Controls.Add(Me.Option2)
        Me.TabPage1.Controls.Add(Me.Label24)
        Me.TabPage1.Controls.Add(Me.Option3)
        Me.TabPage1.Controls.Add(Me.Label22)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.First_digits1)
        Me.TabPage1.Controls.Add(Me.sms_password1)
        Me.TabPage1.Controls.Add(Me.Label23)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.Label20)
        Me.TabPage1.Controls.Add(Me.Sms_address1)
        Me.TabPage1.Controls.Add(Me.Local_Area1)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.Label21)
        Me.TabPage1.Controls.Add(Me.Cost1)
        Me.TabPage1.Controls.Add(Me.Label19)
        Me.TabPage1.Controls.Add(Me.Label18)
        Me.TabPage1.Controls.Add(Me.Area_code1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(824, 528)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "SMS Setup"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.Btn_Common)
        Me.TabPage2.Controls.Add(Me.Email_Restriction_Amount)
        Me.TabPage2.Controls.Add(Me.Email_Restriction)
        Me.TabPage2.Controls.Add(Me.Label1_Restriction)
        Me.TabPage2.Controls.Add(Me.Label_delay3)
        Me.TabPage2.Controls.Add(Me.Email_delay_Time)
        Me.TabPage2.Controls.Add(Me.Label_delay2)
        Me.TabPage2.Controls.Add(Me.Email_Delay_Email)
        Me.TabPage2.Controls.Add(Me.Label_delay1)
        Me.TabPage2.Controls.Add(Me.Email_Delay)
        Me.TabPage2.Controls.Add(Me.Email_Name)
        Me.TabPage2.Controls.Add(Me.Label9)
        Me.TabPage2.Controls.Add(Me.Email_Address)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.SMTP)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.Chunking)
        Me.TabPage2.Controls.Add(Me.Label_Mode)
        Me.TabPage2.Controls.Add(Me.Mail_Option)
        Me.TabPage2.Controls.Add(Me.Mail_Authentication)
        Me.TabPage2.Controls.Add(Me.Port)
        Me.TabPage2.Controls.Add(Me.Label_port)
        Me.TabPage2.Controls.Add(Me.Label_ssl)
        Me.TabPage2.Controls.Add(Me.Label_Password)
        Me.TabPage2.Controls.Add(Me.Label_Username)
        Me.TabPage2.Controls.Add(Me.SSL_Option)
        Me.TabPage2.Controls.Add(Me.Mail_Password)
        Me.TabPage2.Controls.Add(Me.Mail_User_Name)
        Me.TabPage2.Controls.Add(Me.Server_Authentication)
        Me.TabPage2.Controls.Add(Me.SSL_Mode)
        Me.TabPage2.Controls.Add(Me.Auto_Port_SSL)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(824, 528)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Email Setup"
        '
        'Btn_Common
        '
        Me.Btn_Common.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Common.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Common.Location = New System.Drawing.Point(474, 17)
        Me.Btn_Common.Name = "Btn_Common"
        Me.Btn_Common.Size = New System.Drawing.Size(135, 24)
        Me.Btn_Common.TabIndex = 162
        Me.Btn_Common.Text = "Common Providers"
        Me.Btn_Common.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Common.UseVisualStyleBackColor = True
        '
        'Email_Restriction_Amount
        '
        Me.Email_Restriction_Amount.Enabled = False
        Me.Email_Restriction_Amount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Email_Restriction_Amount.Location = New System.Drawing.Point(552, 486)
        Me.Email_Restriction_Amount.MaxLength = 4
        Me.Email_Restriction_Amount.Name = "Email_Restriction_Amount"
        Me.Email_Restriction_Amount.Size = New System.Drawing.Size(57, 22)
        Me.Email_Restriction_Amount.TabIndex = 30
        '
        'Email_Restriction
        '
        Me.Email_Restriction.AutoSize = True
        Me.Email_Restriction.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Email_Restriction.Location = New System.Drawing.Point(208, 463)
        Me.Email_Restriction.Name = "Email_Restriction"
        Me.Email_Restriction.Size = New System.Drawing.Size(216, 20)
        Me.Email_Restriction.TabIndex = 28
        Me.Email_Restriction.Text = "Individual Email 'To:' Restriction"
        Me.Email_Restriction.UseVisualStyleBackColor = True
        '
        'Label1_Restriction
        '
        Me.Label1_Restriction.AutoSize = True
        Me.Label1_Restriction.Enabled = False
        Me.Label1_Restriction.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1_Restriction.Location = New System.Drawing.Point(257, 489)
        Me.Label1_Restriction.Name = "Label1_Restriction"
        Me.Label1_Restriction.Size = New System.Drawing.Size(289, 16)
        Me.Label1_Restriction.TabIndex = 29
        Me.Label1_Restriction.Text = "Maximum amount of email addresses per email"
        '
        'Label_delay3
        '
        Me.Label_delay3.AutoSize = True
        Me.Label_delay3.Enabled = False
        Me.Label_delay3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_delay3.Location = New System.Drawing.Point(547, 435)
        Me.Label_delay3.Name = "Label_delay3"
        Me.Label_delay3.Size = New System.Drawing.Size(62, 16)
        Me.Label_delay3.TabIndex = 75
        Me.Label_delay3.Text = "Seconds"
        '
        'Email_delay_Time
        '
        Me.Email_delay_Time.Enabled = False
        Me.Email_delay_Time.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Email_delay_Time.Location = New System.Drawing.Point(502, 432)
        Me.Email_delay_Time.MaxLength = 4
        Me.Email_delay_Time.Name = "Email_delay_Time"
        Me.Email_delay_Time.Size = New System.Drawing.Size(44, 22)
        Me.Email_delay_Time.TabIndex = 27
        '
        'Label_delay2
        '
        Me.Label_delay2.AutoSize = True
        Me.Label_delay2.Enabled = False
        Me.Label_delay2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_delay2.Location = New System.Drawing.Point(348, 435)
        Me.Label_delay2.Name = "Label_delay2"
        Me.Label_delay2.Size = New System.Drawing.Size(154, 16)
        Me.Label_delay2.TabIndex = 73
        Me.Label_delay2.Text = "emails delay sending by"
        '
        'Email_Delay_Email
        '
        Me.Email_Delay_Email.Enabled = False
        Me.Email_Delay_Email.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Email_Delay_Email.Location = New System.Drawing.Point(298, 432)
        Me.Email_Delay_Email.MaxLength = 4
        Me.Email_Delay_Email.Name = "Email_Delay_Email"
        Me.Email_Delay_Email.Size = New System.Drawing.Size(44, 22)
        Me.Email_Delay_Email.TabIndex = 26
        '
        'Label_delay1
        '
        Me.Label_delay1.AutoSize = True
        Me.Label_delay1.Enabled = False
        Me.Label_delay1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_delay1.Location = New System.Drawing.Point(257, 435)
        Me.Label_delay1.Name = "Label_delay1"
        Me.Label_delay1.Size = New System.Drawing.Size(35, 16)
        Me.Label_delay1.TabIndex = 71
        Me.Label_delay1.Text = "After"
        '
        'Email_Delay
        '
        Me.Email_Delay.AutoSize = True
        Me.Email_Delay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Email_Delay.Location = New System.Drawing.Point(208, 408)
        Me.Email_Delay.Name = "Email_Delay"
        Me.Email_Delay.Size = New System.Drawing.Size(151, 20)
        Me.Email_Delay.TabIndex = 25
        Me.Email_Delay.Text = "Activate Email Delay"
        Me.Email_Delay.UseVisualStyleBackColor = True
        '
        'Email_Name
        '
        Me.Email_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Email_Name.Location = New System.Drawing.Point(208, 370)
        Me.Email_Name.MaxLength = 100
        Me.Email_Name.Name = "Email_Name"
        Me.Email_Name.Size = New System.Drawing.Size(401, 22)
        Me.Email_Name.TabIndex = 24
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(126, 373)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(79, 16)
        Me.Label9.TabIndex = 68
        Me.Label9.Text = "Your Name:"
        '
        'Email_Address
        '
        Me.Email_Address.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Email_Address.Location = New System.Drawing.Point(208, 342)
        Me.Email_Address.MaxLength = 100
        Me.Email_Address.Name = "Email_Address"
        Me.Email_Address.Size = New System.Drawing.Size(401, 22)
        Me.Email_Address.TabIndex = 23
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(75, 345)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(130, 16)
        Me.Label8.TabIndex = 66
        Me.Label8.Text = "Your Email Address:"
        '
        'SMTP
        '
        Me.SMTP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SMTP.Location = New System.Drawing.Point(208, 18)
        Me.SMTP.MaxLength = 50
        Me.SMTP.Name = "SMTP"
        Me.SMTP.Size = New System.Drawing.Size(259, 22)
        Me.SMTP.TabIndex = 12
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(28, 21)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(177, 16)
        Me.Label7.TabIndex = 64
        Me.Label7.Text = "Outgoing SMTP Mail Server:"
        '
        'Chunking
        '
        Me.Chunking.AutoSize = True
        Me.Chunking.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chunking.Location = New System.Drawing.Point(208, 313)
        Me.Chunking.Name = "Chunking"
        Me.Chunking.Size = New System.Drawing.Size(330, 20)
        Me.Chunking.TabIndex = 22
        Me.Chunking.Text = "Disable 'Chunking' (For MsExchange Servers Only)"
        Me.Chunking.UseVisualStyleBackColor = True
        '
        'Label_Mode
        '
        Me.Label_Mode.AutoSize = True
        Me.Label_Mode.Enabled = False
        Me.Label_Mode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Mode.Location = New System.Drawing.Point(259, 167)
        Me.Label_Mode.Name = "Label_Mode"
        Me.Label_Mode.Size = New System.Drawing.Size(46, 16)
        Me.Label_Mode.TabIndex = 61
        Me.Label_Mode.Text = "Mode:"
        '
        'Mail_Option
        '
        Me.Mail_Option.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Mail_Option.Enabled = False
        Me.Mail_Option.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mail_Option.FormattingEnabled = True
        Me.Mail_Option.Location = New System.Drawing.Point(308, 162)
        Me.Mail_Option.Name = "Mail_Option"
        Me.Mail_Option.Size = New System.Drawing.Size(301, 24)
        Me.Mail_Option.TabIndex = 17
        '
        'Mail_Authentication
        '
        Me.Mail_Authentication.AutoSize = True
        Me.Mail_Authentication.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mail_Authentication.Location = New System.Drawing.Point(208, 136)
        Me.Mail_Authentication.Name = "Mail_Authentication"
        Me.Mail_Authentication.Size = New System.Drawing.Size(197, 20)
        Me.Mail_Authentication.TabIndex = 16
        Me.Mail_Authentication.Text = "Mail Authentication Required"
        Me.Mail_Authentication.UseVisualStyleBackColor = True
        '
        'Port
        '
        Me.Port.Enabled = False
        Me.Port.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Port.Location = New System.Drawing.Point(310, 282)
        Me.Port.MaxLength = 6
        Me.Port.Name = "Port"
        Me.Port.Size = New System.Drawing.Size(68, 22)
        Me.Port.TabIndex = 21
        '
        'Label_port
        '
        Me.Label_port.AutoSize = True
        Me.Label_port.Enabled = False
        Me.Label_port.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_port.Location = New System.Drawing.Point(272, 285)
        Me.Label_port.Name = "Label_port"
        Me.Label_port.Size = New System.Drawing.Size(35, 16)
        Me.Label_port.TabIndex = 57
        Me.Label_port.Text = "Port:"
        '
        'Label_ssl
        '
        Me.Label_ssl.AutoSize = True
        Me.Label_ssl.Enabled = False
        Me.Label_ssl.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_ssl.Location = New System.Drawing.Point(307, 256)
        Me.Label_ssl.Name = "Label_ssl"
        Me.Label_ssl.Size = New System.Drawing.Size(74, 16)
        Me.Label_ssl.TabIndex = 56
        Me.Label_ssl.Text = "SSL Mode:"
        '
        'Label_Password
        '
        Me.Label_Password.AutoSize = True
        Me.Label_Password.Enabled = False
        Me.Label_Password.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Password.Location = New System.Drawing.Point(233, 103)
        Me.Label_Password.Name = "Label_Password"
        Me.Label_Password.Size = New System.Drawing.Size(71, 16)
        Me.Label_Password.TabIndex = 55
        Me.Label_Password.Text = "Password:"
        '
        'Label_Username
        '
        Me.Label_Username.AutoSize = True
        Me.Label_Username.Enabled = False
        Me.Label_Username.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Username.Location = New System.Drawing.Point(233, 78)
        Me.Label_Username.Name = "Label_Username"
        Me.Label_Username.Size = New System.Drawing.Size(74, 16)
        Me.Label_Username.TabIndex = 54
        Me.Label_Username.Text = "Username:"
        '
        'SSL_Option
        '
        Me.SSL_Option.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SSL_Option.Enabled = False
        Me.SSL_Option.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSL_Option.FormattingEnabled = True
        Me.SSL_Option.Location = New System.Drawing.Point(387, 253)
        Me.SSL_Option.Name = "SSL_Option"
        Me.SSL_Option.Size = New System.Drawing.Size(222, 24)
        Me.SSL_Option.TabIndex = 20
        '
        'Mail_Password
        '
        Me.Mail_Password.Enabled = False
        Me.Mail_Password.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mail_Password.Location = New System.Drawing.Point(310, 100)
        Me.Mail_Password.MaxLength = 100
        Me.Mail_Password.Name = "Mail_Password"
        Me.Mail_Password.Size = New System.Drawing.Size(299, 22)
        Me.Mail_Password.TabIndex = 15
        Me.Mail_Password.UseSystemPasswordChar = True
        '
        'Mail_User_Name
        '
        Me.Mail_User_Name.Enabled = False
        Me.Mail_User_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mail_User_Name.Location = New System.Drawing.Point(310, 72)
        Me.Mail_User_Name.MaxLength = 100
        Me.Mail_User_Name.Name = "Mail_User_Name"
        Me.Mail_User_Name.Size = New System.Drawing.Size(299, 22)
        Me.Mail_User_Name.TabIndex = 14
        '
        'Server_Authentication
        '
        Me.Server_Authentication.AutoSize = True
        Me.Server_Authentication.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Server_Authentication.Location = New System.Drawing.Point(208, 46)
        Me.Server_Authentication.Name = "Server_Authentication"
        Me.Server_Authentication.Size = New System.Drawing.Size(212, 20)
        Me.Server_Authentication.TabIndex = 13
        Me.Server_Authentication.Text = "Server Authentication Required"
        Me.Server_Authentication.UseVisualStyleBackColor = True
        '
        'SSL_Mode
        '
        Me.SSL_Mode.AutoSize = True
        Me.SSL_Mode.Enabled = False
        Me.SSL_Mode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSL_Mode.Location = New System.Drawing.Point(310, 227)
        Me.SSL_Mode.Name = "SSL_Mode"
        Me.SSL_Mode.Size = New System.Drawing.Size(136, 20)
        Me.SSL_Mode.TabIndex = 19
        Me.SSL_Mode.Text = "Enable SSL Mode"
        Me.SSL_Mode.UseVisualStyleBackColor = True
        '
        'Auto_Port_SSL
        '
        Me.Auto_Port_SSL.AutoSize = True
        Me.Auto_Port_SSL.Checked = True
        Me.Auto_Port_SSL.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Auto_Port_SSL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Auto_Port_SSL.Location = New System.Drawing.Point(208, 201)
        Me.Auto_Port_SSL.Name = "Auto_Port_SSL"
        Me.Auto_Port_SSL.Size = New System.Drawing.Size(163, 20)
        Me.Auto_Port_SSL.TabIndex = 18
        Me.Auto_Port_SSL.Text = "Auto Detect Port && SSL"
        Me.Auto_Port_SSL.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage3.Controls.Add(Me.Nz)
        Me.TabPage3.Controls.Add(Me.Aussy)
        Me.TabPage3.Controls.Add(Me.Label4)
        Me.TabPage3.Controls.Add(Me.Label3)
        Me.TabPage3.Controls.Add(Me.Label2)
        Me.TabPage3.Controls.Add(Me.Countrylabel)
        Me.TabPage3.Controls.Add(Me.live_State)
        Me.TabPage3.Controls.Add(Me.live_country)
        Me.TabPage3.Controls.Add(Me.Label1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(824, 528)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Mapping / Format"
        '
        'Nz
        '
        Me.Nz.AutoSize = True
        Me.Nz.Location = New System.Drawing.Point(430, 345)
        Me.Nz.Name = "Nz"
        Me.Nz.Size = New System.Drawing.Size(106, 20)
        Me.Nz.TabIndex = 34
        Me.Nz.Text = "New Zealand"
        Me.Nz.UseVisualStyleBackColor = True
        '
        'Aussy
        '
        Me.Aussy.AutoSize = True
        Me.Aussy.Checked = True
        Me.Aussy.Location = New System.Drawing.Point(317, 345)
        Me.Aussy.Name = "Aussy"
        Me.Aussy.Size = New System.Drawing.Size(85, 20)
        Me.Aussy.TabIndex = 33
        Me.Aussy.TabStop = True
        Me.Aussy.Text = "Australian"
        Me.Aussy.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(138, 309)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(113, 16)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "Address Format..."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(138, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 16)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "Mapping..."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(272, 220)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 16)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "State"
        '
        'Countrylabel
        '
        Me.Countrylabel.AutoSize = True
        Me.Countrylabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Countrylabel.Location = New System.Drawing.Point(258, 180)
        Me.Countrylabel.Name = "Countrylabel"
        Me.Countrylabel.Size = New System.Drawing.Size(53, 16)
        Me.Countrylabel.TabIndex = 11
        Me.Countrylabel.Text = "Country"
        '
        'live_State
        '
        Me.live_State.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.live_State.Location = New System.Drawing.Point(317, 217)
        Me.live_State.MaxLength = 30
        Me.live_State.Name = "live_State"
        Me.live_State.Size = New System.Drawing.Size(230, 22)
        Me.live_State.TabIndex = 32
        '
        'live_country
        '
        Me.live_country.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.live_country.Location = New System.Drawing.Point(317, 177)
        Me.live_country.MaxLength = 40
        Me.live_country.Name = "live_country"
        Me.live_country.Size = New System.Drawing.Size(230, 22)
        Me.live_country.TabIndex = 31
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(173, 96)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(539, 56)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "To access maps over the internet you are required to enter your country and state" & _
            "." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "If yo" & _
            "u are in a country that doesn't have a state or province then leave the state fie" & _
            "ld blank." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'btn_Email_Test
        '
        Me.btn_Email_Test.Enabled = False
        Me.btn_Email_Test.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Email_Test.Image = CType(resources.GetObject("btn_Email_Test.Image"), System.Drawing.Image)
        Me.btn_Email_Test.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Email_Test.Location = New System.Drawing.Point(494, 568)
        Me.btn_Email_Test.Name = "btn_Email_Test"
        Me.btn_Email_Test.Size = New System.Drawing.Size(110, 43)
        Me.btn_Email_Test.TabIndex = 37
        Me.btn_Email_Test.Text = "Email Test"
        Me.btn_Email_Test.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Email_Test.UseVisualStyleBackColor = True
        '
        'btn_test_sms
        '
        Me.btn_test_sms.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_test_sms.Image = CType(resources.GetObject("btn_test_sms.Image"), System.Drawing.Image)
        Me.btn_test_sms.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_test_sms.Location = New System.Drawing.Point(378, 568)
        Me.btn_test_sms.Name = "btn_test_sms"
        Me.btn_test_sms.Size = New System.Drawing.Size(110, 43)
        Me.btn_test_sms.TabIndex = 38
        Me.btn_test_sms.Text = "SMS Test"
        Me.btn_test_sms.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_test_sms.UseVisualStyleBackColor = True
        '
        'btn_cancel
        '
        Me.btn_cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_cancel.Image = CType(resources.GetObject("btn_cancel.Image"), System.Drawing.Image)
        Me.btn_cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_cancel.Location = New System.Drawing.Point(610, 568)
        Me.btn_cancel.Name = "btn_cancel"
        Me.btn_cancel.Size = New System.Drawing.Size(110, 43)
        Me.btn_cancel.TabIndex = 36
        Me.btn_cancel.Text = "C&ancel"
        Me.btn_cancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_cancel.UseVisualStyleBackColor = True
        '
        'Setup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(848, 621)
        Me.Controls.Add(Me.btn_cancel)
        Me.Controls.Add(Me.btn_Email_Test)
        Me.Controls.Add(Me.btn_test_sms)
        Me.Controls.Add(Me.Btn_Close)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.btn_Help)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Setup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "211"
        Me.Text = "Setup"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents btn_Help As System.Windows.Forms.Button
    Friend WithEvents low_amount1 As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents First_digits1 As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Local_Area1 As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Area_code1 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Cost1 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Sms_address1 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents sms_password1 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Option3 As System.Windows.Forms.RadioButton
    Friend WithEvents Option2 As System.Windows.Forms.RadioButton
    Friend WithEvents Option1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents sms_name1 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
    Friend WithEvents btn_sms_account As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents btn_Email_Test As System.Windows.Forms.Button
    Friend WithEvents Email_Restriction_Amount As System.Windows.Forms.TextBox
    Friend WithEvents Email_Restriction As System.Windows.Forms.CheckBox
    Friend WithEvents Label1_Restriction As System.Windows.Forms.Label
    Friend WithEvents Label_delay3 As System.Windows.Forms.Label
    Friend WithEvents Email_delay_Time As System.Windows.Forms.TextBox
    Friend WithEvents Label_delay2 As System.Windows.Forms.Label
    Friend WithEvents Email_Delay_Email As System.Windows.Forms.TextBox
    Friend WithEvents Label_delay1 As System.Windows.Forms.Label
    Friend WithEvents Email_Delay As System.Windows.Forms.CheckBox
    Friend WithEvents Email_Name As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Email_Address As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents SMTP As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Chunking As System.Windows.Forms.CheckBox
    Friend WithEvents Label_Mode As System.Windows.Forms.Label
    Friend WithEvents Mail_Option As System.Windows.Forms.ComboBox
    Friend WithEvents Mail_Authentication As System.Windows.Forms.CheckBox
    Friend WithEvents Port As System.Windows.Forms.TextBox
    Friend WithEvents Label_port As System.Windows.Forms.Label
    Friend WithEvents Label_ssl As System.Windows.Forms.Label
    Friend WithEvents Label_Password As System.Windows.Forms.Label
    Friend WithEvents Label_Username As System.Windows.Forms.Label
    Friend WithEvents SSL_Option As System.Windows.Forms.ComboBox
    Friend WithEvents Mail_Password As System.Windows.Forms.TextBox
    Friend WithEvents Mail_User_Name As System.Windows.Forms.TextBox
    Friend WithEvents Server_Authentication As System.Windows.Forms.CheckBox
    Friend WithEvents SSL_Mode As System.Windows.Forms.CheckBox
    Friend WithEvents Auto_Port_SSL As System.Windows.Forms.CheckBox
    Friend WithEvents btn_test_sms As System.Windows.Forms.Button
    Friend WithEvents btn_cancel As System.Windows.Forms.Button
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents live_State As System.Windows.Forms.TextBox
    Friend WithEvents live_country As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Countrylabel As System.Windows.Forms.Label
    Friend WithEvents Nz As System.Windows.Forms.RadioButton
    Friend WithEvents Aussy As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Btn_Common As System.Windows.Forms.Button
End Class
