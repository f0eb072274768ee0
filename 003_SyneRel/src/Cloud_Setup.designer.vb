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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dropbox_Folder = New System.Windows.Forms.TextBox()
        Me.Manual_button = New System.Windows.Forms.RadioButton()
        Me.default_button = New System.Windows.Forms.RadioButton()
        Me.Btn_help = New System.Windows.Forms.Button()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.update_delay = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Portraits = New System.Windows.Forms.CheckBox()
        Me.Notes = New System.Windows.Forms.CheckBox()
        Me.letters = New System.Windows.Forms.CheckBox()
        Me.Directories = New System.Windows.Forms.CheckBox()
        Me.church = New System.Windows.Forms.CheckedListBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Emails_T = New System.Windows.Forms.CheckBox()
        Me.Sms_t = New System.Windows.Forms.CheckBox()
        Me.audio = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Windows_Start = New System.Windows.Forms.CheckBox()
        Me.min_start = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.password_entry = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Auto1 = New System.Windows.Forms.CheckBox()
        Me.btn_Conflict_Setup = New System.Windows.Forms.Button()
        Me.Btn_Open = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(221, 73)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(102, 16)
        Me.Label1.TabIndex = 60
        Me.Label1.Text = "Dropbox Folder"
        '
        'dropbox_Folder
        '
        Me.dropbox_Folder.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dropbox_Folder.Location = New System.Drawing.Point(224, 92)
        Me.dropbox_Folder.Multiline = True
        Me.dropbox_Folder.Name = "dropbox_Folder"
        Me.dropbox_Folder.ReadOnly = True
        Me.dropbox_Folder.Size = New System.Drawing.Size(427, 40)
        Me.dropbox_Folder.TabIndex = 59
        '
        'Manual_button
        '
        Me.Manual_button.AutoSize = True
        Me.Manual_button.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Manual_button.Location = New System.Drawing.Point(8, 32)
        Me.Manual_button.Name = "Manual_button"
        Me.Manual_button.Size = New System.Drawing.Size(211, 20)
        Me.Manual_button.TabIndex = 1
        Me.Manual_button.Text = "Manually select Dropbox folder"
        Me.Manual_button.UseVisualStyleBackColor = True
        '
        'default_button
        '
        Me.default_button.AutoSize = True
        Me.default_button.Checked = True
        Me.default_button.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.default_button.Location = New System.Drawing.Point(8, 6)
        Me.default_button.Name = "default_button"
        Me.default_button.Size = New System.Drawing.Size(186, 20)
        Me.default_button.TabIndex = 0
        Me.default_button.TabStop = True
        Me.default_button.Text = "Use default Dropbox folder"
        Me.default_button.UseVisualStyleBackColor = True
        '
        'Btn_help
        '
        Me.Btn_help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_help.Image = CType(resources.GetObject("Btn_help.Image"), System.Drawing.Image)
        Me.Btn_help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_help.Location = New System.Drawing.Point(361, 493)
        Me.Btn_help.Name = "Btn_help"
        Me.Btn_help.Size = New System.Drawing.Size(110, 43)
        Me.Btn_help.TabIndex = 18
        Me.Btn_help.Text = "&Help"
        Me.Btn_help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_help.UseVisualStyleBackColor = True
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(593, 493)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 16
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(3, 150)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(215, 16)
        Me.Label2.TabIndex = 67
        Me.Label2.Text = "Check local users for update Every"
        '
        'update_delay
        '
        Me.update_delay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.update_delay.Location = New System.Drawing.Point(224, 147)
        Me.update_delay.MaxLength = 2
        Me.update_delay.Name = "update_delay"
        Me.update_delay.Size = New System.Drawing.Size(42, 22)
        Me.update_delay.TabIndex = 4
        Me.update_delay.Text = "30"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(272, 150)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(78, 16)
        Me.Label3.TabIndex = 69
        Me.Label3.Text = "(1 to 60 min)"
        '
        'Portraits
        '
        Me.Portraits.AutoSize = True
        Me.Portraits.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Portraits.Location = New System.Drawing.Point(3, 3)
        Me.Portraits.Name = "Portraits"
        Me.Portraits.Size = New System.Drawing.Size(72, 20)
        Me.Portraits.TabIndex = 6
        Me.Portraits.Text = "Images"
        Me.Portraits.UseVisualStyleBackColor = True
        '
        'Notes
        '
        Me.Notes.AutoSize = True
        Me.Notes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Notes.Location = New System.Drawing.Point(88, 3)
        Me.Notes.Name = "Notes"
        Me.Notes.Size = New System.Drawing.Size(106, 20)
        Me.Notes.TabIndex = 7
        Me.Notes.Text = "Family Notes"
        Me.Notes.UseVisualStyleBackColor = True
        '
        'letters
        '
        Me.letters.AutoSize = True
        Me.letters.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.letters.Location = New System.Drawing.Point(502, 182)
        Me.letters.Name = "letters"
        Me.letters.Size = New System.Drawing.Size(115, 20)
        Me.letters.TabIndex = 8
        Me.letters.Text = "Custom Letters"
        Me.letters.UseVisualStyleBackColor = True
        '
        'Directories
        '
        Me.Directories.AutoSize = True
        Me.Directories.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Directories.Location = New System.Drawing.Point(502, 208)
        Me.Directories.Name = "Directories"
        Me.Directories.Size = New System.Drawing.Size(203, 20)
        Me.Directories.TabIndex = 9
        Me.Directories.Text = "Custom Directories && Reports"
        Me.Directories.UseVisualStyleBackColor = True
        '
        'church
        '
        Me.church.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.church.FormattingEnabled = True
        Me.church.Location = New System.Drawing.Point(224, 182)
        Me.church.Name = "church"
        Me.church.Size = New System.Drawing.Size(204, 140)
        Me.church.TabIndex = 5
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Notes)
        Me.Panel1.Controls.Add(Me.Portraits)
        Me.Panel1.Enabled = False
        Me.Panel1.Location = New System.Drawing.Point(224, 328)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(242, 28)
        Me.Panel1.TabIndex = 76
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(46, 182)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(172, 16)
        Me.Label4.TabIndex = 77
        Me.Label4.Text = "Church DB to Send to Cloud"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(41, 331)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(177, 16)
        Me.Label5.TabIndex = 78
        Me.Label5.Text = "Include with Cloud Database"
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.Location = New System.Drawing.Point(477, 493)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(110, 43)
        Me.Button2.TabIndex = 17
        Me.Button2.Text = "C&ancel"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Emails_T
        '
        Me.Emails_T.AutoSize = True
        Me.Emails_T.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Emails_T.Location = New System.Drawing.Point(502, 234)
        Me.Emails_T.Name = "Emails_T"
        Me.Emails_T.Size = New System.Drawing.Size(201, 20)
        Me.Emails_T.TabIndex = 10
        Me.Emails_T.Text = "Email && Signature Templates"
        Me.Emails_T.UseVisualStyleBackColor = True
        '
        'Sms_t
        '
        Me.Sms_t.AutoSize = True
        Me.Sms_t.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sms_t.Location = New System.Drawing.Point(502, 260)
        Me.Sms_t.Name = "Sms_t"
        Me.Sms_t.Size = New System.Drawing.Size(124, 20)
        Me.Sms_t.TabIndex = 11
        Me.Sms_t.Text = "SMS Templates"
        Me.Sms_t.UseVisualStyleBackColor = True
        '
        'audio
        '
        Me.audio.AutoSize = True
        Me.audio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.audio.Location = New System.Drawing.Point(502, 286)
        Me.audio.Name = "audio"
        Me.audio.Size = New System.Drawing.Size(101, 20)
        Me.audio.TabIndex = 12
        Me.audio.Text = "Audio Notes"
        Me.audio.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(466, 163)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(196, 16)
        Me.Label6.TabIndex = 83
        Me.Label6.Text = "Global Data to include on Cloud"
        '
        'Windows_Start
        '
        Me.Windows_Start.AutoSize = True
        Me.Windows_Start.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Windows_Start.Location = New System.Drawing.Point(224, 435)
        Me.Windows_Start.Name = "Windows_Start"
        Me.Windows_Start.Size = New System.Drawing.Size(355, 20)
        Me.Windows_Start.TabIndex = 2
        Me.Windows_Start.Text = "Start Cloud Host automatically when I sign into Windows"
        Me.Windows_Start.UseVisualStyleBackColor = True
        '
        'min_start
        '
        Me.min_start.AutoSize = True
        Me.min_start.Enabled = False
        Me.min_start.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.min_start.Location = New System.Drawing.Point(247, 461)
        Me.min_start.Name = "min_start"
        Me.min_start.Size = New System.Drawing.Size(143, 20)
        Me.min_start.TabIndex = 3
        Me.min_start.Text = "Minimise on Startup"
        Me.min_start.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(21, 373)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(197, 16)
        Me.Label7.TabIndex = 87
        Me.Label7.Text = "Password to Unlock Cloud Files"
        '
        'password_entry
        '
        Me.password_entry.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.password_entry.Location = New System.Drawing.Point(224, 370)
        Me.password_entry.MaxLength = 15
        Me.password_entry.Name = "password_entry"
        Me.password_entry.Size = New System.Drawing.Size(194, 22)
        Me.password_entry.TabIndex = 13
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(12, 520)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(197, 16)
        Me.Label8.TabIndex = 89
        Me.Label8.Text = "How to Handle Conflict Records"
        Me.Label8.Visible = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Manual_button)
        Me.Panel2.Controls.Add(Me.default_button)
        Me.Panel2.Location = New System.Drawing.Point(216, 12)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(257, 53)
        Me.Panel2.TabIndex = 90
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(120, 18)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(98, 16)
        Me.Label10.TabIndex = 94
        Me.Label10.Text = "Dropbox Setup"
        '
        'Auto1
        '
        Me.Auto1.AutoSize = True
        Me.Auto1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Auto1.Location = New System.Drawing.Point(224, 409)
        Me.Auto1.Name = "Auto1"
        Me.Auto1.Size = New System.Drawing.Size(334, 20)
        Me.Auto1.TabIndex = 15
        Me.Auto1.Text = "Auto Update when any changes are added to Cloud"
        Me.Auto1.UseVisualStyleBackColor = True
        '
        'btn_Conflict_Setup
        '
        Me.btn_Conflict_Setup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Conflict_Setup.Image = CType(resources.GetObject("btn_Conflict_Setup.Image"), System.Drawing.Image)
        Me.btn_Conflict_Setup.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Conflict_Setup.Location = New System.Drawing.Point(44, 539)
        Me.btn_Conflict_Setup.Name = "btn_Conflict_Setup"
        Me.btn_Conflict_Setup.Size = New System.Drawing.Size(132, 43)
        Me.btn_Conflict_Setup.TabIndex = 14
        Me.btn_Conflict_Setup.Text = "Conflict Setup"
        Me.btn_Conflict_Setup.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Conflict_Setup.UseVisualStyleBackColor = True
        Me.btn_Conflict_Setup.Visible = False
        '
        'Btn_Open
        '
        Me.Btn_Open.Enabled = False
        Me.Btn_Open.Image = CType(resources.GetObject("Btn_Open.Image"), System.Drawing.Image)
        Me.Btn_Open.Location = New System.Drawing.Point(657, 102)
        Me.Btn_Open.Name = "Btn_Open"
        Me.Btn_Open.Size = New System.Drawing.Size(33, 30)
        Me.Btn_Open.TabIndex = 97
        Me.Btn_Open.UseVisualStyleBackColor = True
        '
        'Cloud_Setup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(719, 545)
        Me.Controls.Add(Me.Btn_Open)
        Me.Controls.Add(Me.btn_Conflict_Setup)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Auto1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.password_entry)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.min_start)
        Me.Controls.Add(Me.Windows_Start)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.audio)
        Me.Controls.Add(Me.Sms_t)
        Me.Controls.Add(Me.Emails_T)
        Me.Controls.Add(Me.letters)
        Me.Controls.Add(Me.Directories)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.church)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.update_delay)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dropbox_Folder)
        Me.Controls.Add(Me.Btn_help)
        Me.Controls.Add(Me.Btn_Close)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Cloud_Setup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "2"
        Me.Text = "Cloud Host Setup"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dropbox_Folder As System.Windows.Forms.TextBox
    Friend WithEvents Manual_button As System.Windows.Forms.RadioButton
    Friend WithEvents default_button As System.Windows.Forms.RadioButton
    Friend WithEvents Btn_help As System.Windows.Forms.Button
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents update_delay As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Portraits As System.Windows.Forms.CheckBox
    Friend WithEvents Notes As System.Windows.Forms.CheckBox
    Friend WithEvents letters As System.Windows.Forms.CheckBox
    Friend WithEvents Directories As System.Windows.Forms.CheckBox
    Friend WithEvents church As System.Windows.Forms.CheckedListBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Emails_T As System.Windows.Forms.CheckBox
    Friend WithEvents Sms_t As System.Windows.Forms.CheckBox
    Friend WithEvents audio As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Windows_Start As System.Windows.Forms.CheckBox
    Friend WithEvents min_start As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents password_entry As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Auto1 As System.Windows.Forms.CheckBox
    Friend WithEvents btn_Conflict_Setup As System.Windows.Forms.Button
    Friend WithEvents Btn_Open As System.Windows.Forms.Button
End Class
