<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main_Menu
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main_Menu))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton_Close = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Notice = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_reports = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton1_import = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1_Contacts = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Security = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_Setup = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_Update = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_About = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_Help = New System.Windows.Forms.ToolStripButton()
        Me.Address_Book = New System.Windows.Forms.ListBox()
        Me.Details_Tab = New System.Windows.Forms.TabControl()
        Me.Tab_Portrait = New System.Windows.Forms.TabPage()
        Me.Family_Portrait = New System.Windows.Forms.PictureBox()
        Me.Tab_Memo = New System.Windows.Forms.TabPage()
        Me.memo = New TXTextControl.TextControl()
        Me.Memo_Opening = New System.Windows.Forms.CheckBox()
        Me.ImageList3 = New System.Windows.Forms.ImageList(Me.components)
        Me.address1 = New System.Windows.Forms.TextBox()
        Me.menu0_background = New System.Windows.Forms.Label()
        Me.Portrait_box = New System.Windows.Forms.Panel()
        Me.Portrait_down = New System.Windows.Forms.Button()
        Me.Portrait_up = New System.Windows.Forms.Button()
        Me.portrait_name_label = New System.Windows.Forms.Label()
        Me.Portrait_listbox = New System.Windows.Forms.ListBox()
        Me.btn_address_map = New System.Windows.Forms.Button()
        Me.btn_address_email = New System.Windows.Forms.Button()
        Me.btn_address_sms = New System.Windows.Forms.Button()
        Me.btn_address_open = New System.Windows.Forms.Button()
        Me.ToolStrip1.SuspendLayout()
        Me.Details_Tab.SuspendLayout()
        Me.Tab_Portrait.SuspendLayout()
        CType(Me.Family_Portrait, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_Memo.SuspendLayout()
        Me.Portrait_box.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton_Close, Me.ToolStripSeparator5, Me.ToolStripButton_Notice, Me.ToolStripButton_reports, Me.ToolStripSeparator3, Me.ToolStripButton1_import, Me.ToolStripButton1_Contacts, Me.ToolStripSeparator1, Me.ToolStripButton_Security, Me.ToolStripButton_Setup, Me.ToolStripButton_Update, Me.ToolStripSeparator2, Me.ToolStripButton_About, Me.ToolStripButton_Help})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1008, 54)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton_Close
        '
        Me.ToolStripButton_Close.AutoSize = False
        Me.ToolStripButton_Close.Image = CType(resources.GetObject("ToolStripButton_Close.Image"), System.Drawing.Image)
        Me.ToolStripButton_Close.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Close.Name = "ToolStripButton_Close"
        Me.ToolStripButton_Close.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Close.Text = "E&xit"
        Me.ToolStripButton_Close.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripButton_Notice
        '
        Me.ToolStripButton_Notice.AutoSize = False
        Me.ToolStripButton_Notice.Image = CType(resources.GetObject("ToolStripButton_Notice.Image"), System.Drawing.Image)
        Me.ToolStripButton_Notice.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Notice.Name = "ToolStripButton_Notice"
        Me.ToolStripButton_Notice.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Notice.Text = "&Notice"
        Me.ToolStripButton_Notice.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton_reports
        '
        Me.ToolStripButton_reports.AutoSize = False
        Me.ToolStripButton_reports.Image = CType(resources.GetObject("ToolStripButton_reports.Image"), System.Drawing.Image)
        Me.ToolStripButton_reports.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_reports.Name = "ToolStripButton_reports"
        Me.ToolStripButton_reports.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_reports.Text = "&Reports"
        Me.ToolStripButton_reports.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripButton1_import
        '
        Me.ToolStripButton1_import.AutoSize = False
        Me.ToolStripButton1_import.Image = CType(resources.GetObject("ToolStripButton1_import.Image"), System.Drawing.Image)
        Me.ToolStripButton1_import.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1_import.Name = "ToolStripButton1_import"
        Me.ToolStripButton1_import.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton1_import.Text = "&Import"
        Me.ToolStripButton1_import.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton1_Contacts
        '
        Me.ToolStripButton1_Contacts.AutoSize = False
        Me.ToolStripButton1_Contacts.Image = CType(resources.GetObject("ToolStripButton1_Contacts.Image"), System.Drawing.Image)
        Me.ToolStripButton1_Contacts.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1_Contacts.Name = "ToolStripButton1_Contacts"
        Me.ToolStripButton1_Contacts.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton1_Contacts.Text = "&Contacts"
        Me.ToolStripButton1_Contacts.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripButton_Security
        '
        Me.ToolStripButton_Security.AutoSize = False
        Me.ToolStripButton_Security.Image = CType(resources.GetObject("ToolStripButton_Security.Image"), System.Drawing.Image)
        Me.ToolStripButton_Security.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Security.Name = "ToolStripButton_Security"
        Me.ToolStripButton_Security.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Security.Text = "&Security"
        Me.ToolStripButton_Security.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton_Setup
        '
        Me.ToolStripButton_Setup.AutoSize = False
        Me.ToolStripButton_Setup.Image = CType(resources.GetObject("ToolStripButton_Setup.Image"), System.Drawing.Image)
        Me.ToolStripButton_Setup.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Setup.Name = "ToolStripButton_Setup"
        Me.ToolStripButton_Setup.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Setup.Text = "Setu&p"
        Me.ToolStripButton_Setup.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton_Update
        '
        Me.ToolStripButton_Update.AutoSize = False
        Me.ToolStripButton_Update.Image = CType(resources.GetObject("ToolStripButton_Update.Image"), System.Drawing.Image)
        Me.ToolStripButton_Update.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Update.Name = "ToolStripButton_Update"
        Me.ToolStripButton_Update.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Update.Text = "&Update"
        Me.ToolStripButton_Update.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripButton_About
        '
        Me.ToolStripButton_About.AutoSize = False
        Me.ToolStripButton_About.Image = CType(resources.GetObject("ToolStripButton_About.Image"), System.Drawing.Image)
        Me.ToolStripButton_About.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_About.Name = "ToolStripButton_About"
        Me.ToolStripButton_About.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_About.Text = "&About"
        Me.ToolStripButton_About.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton_Help
        '
        Me.ToolStripButton_Help.AutoSize = False
        Me.ToolStripButton_Help.Image = CType(resources.GetObject("ToolStripButton_Help.Image"), System.Drawing.Image)
        Me.ToolStripButton_Help.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Help.Name = "ToolStripButton_Help"
        Me.ToolStripButton_Help.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Help.Text = "&Help"
        Me.ToolStripButton_Help.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Address_Book
        '
        Me.Address_Book.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Address_Book.ColumnWidth = 160
        Me.Address_Book.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Address_Book.FormattingEnabled = True
        Me.Address_Book.ItemHeight = 16
        Me.Address_Book.Location = New System.Drawing.Point(12, 117)
        Me.Address_Book.MultiColumn = True
        Me.Address_Book.Name = "Address_Book"
        Me.Address_Book.Size = New System.Drawing.Size(470, 564)
        Me.Address_Book.TabIndex = 0
        '
        'Details_Tab
        '
        Me.Details_Tab.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Details_Tab.Controls.Add(Me.Tab_Portrait)
        Me.Details_Tab.Controls.Add(Me.Tab_Memo)
        Me.Details_Tab.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Details_Tab.ImageList = Me.ImageList3
        Me.Details_Tab.ItemSize = New System.Drawing.Size(130, 30)
        Me.Details_Tab.Location = New System.Drawing.Point(503, 69)
        Me.Details_Tab.Name = "Details_Tab"
        Me.Details_Tab.SelectedIndex = 0
        Me.Details_Tab.Size = New System.Drawing.Size(493, 431)
        Me.Details_Tab.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.Details_Tab.TabIndex = 7
        '
        'Tab_Portrait
        '
        Me.Tab_Portrait.BackColor = System.Drawing.SystemColors.Control
        Me.Tab_Portrait.Controls.Add(Me.Family_Portrait)
        Me.Tab_Portrait.ImageIndex = 0
        Me.Tab_Portrait.Location = New System.Drawing.Point(4, 34)
        Me.Tab_Portrait.Name = "Tab_Portrait"
        Me.Tab_Portrait.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Portrait.Size = New System.Drawing.Size(485, 393)
        Me.Tab_Portrait.TabIndex = 0
        Me.Tab_Portrait.Text = "Portrait"
        '
        'Family_Portrait
        '
        Me.Family_Portrait.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Family_Portrait.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Family_Portrait.Location = New System.Drawing.Point(0, 0)
        Me.Family_Portrait.Name = "Family_Portrait"
        Me.Family_Portrait.Size = New System.Drawing.Size(485, 393)
        Me.Family_Portrait.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Family_Portrait.TabIndex = 86
        Me.Family_Portrait.TabStop = False
        '
        'Tab_Memo
        '
        Me.Tab_Memo.BackColor = System.Drawing.SystemColors.Control
        Me.Tab_Memo.Controls.Add(Me.memo)
        Me.Tab_Memo.Controls.Add(Me.Memo_Opening)
        Me.Tab_Memo.ImageIndex = 2
        Me.Tab_Memo.Location = New System.Drawing.Point(4, 34)
        Me.Tab_Memo.Name = "Tab_Memo"
        Me.Tab_Memo.Size = New System.Drawing.Size(485, 393)
        Me.Tab_Memo.TabIndex = 3
        Me.Tab_Memo.Text = "Memo"
        '
        'memo
        '
        Me.memo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.memo.EditMode = CType(3, TXTextControl.EditMode)
        Me.memo.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.memo.Location = New System.Drawing.Point(3, 3)
        Me.memo.Name = "memo"
        Me.memo.PageSize.Height = 1100.0R
        Me.memo.PageSize.Width = 670.0R
        Me.memo.Size = New System.Drawing.Size(479, 361)
        Me.memo.TabIndex = 2
        Me.memo.ViewMode = CType(512, TXTextControl.ViewMode)
        '
        'Memo_Opening
        '
        Me.Memo_Opening.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Memo_Opening.AutoSize = True
        Me.Memo_Opening.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Memo_Opening.Location = New System.Drawing.Point(244, 370)
        Me.Memo_Opening.Name = "Memo_Opening"
        Me.Memo_Opening.Size = New System.Drawing.Size(238, 20)
        Me.Memo_Opening.TabIndex = 1
        Me.Memo_Opening.Text = "Display Memo on opening program"
        Me.Memo_Opening.UseVisualStyleBackColor = True
        '
        'ImageList3
        '
        Me.ImageList3.ImageStream = CType(resources.GetObject("ImageList3.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList3.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList3.Images.SetKeyName(0, "Portrait24X24 for tab.png")
        Me.ImageList3.Images.SetKeyName(1, "Portrait_tick24X24 for tab.png")
        Me.ImageList3.Images.SetKeyName(2, "Pin_Note_24.png")
        Me.ImageList3.Images.SetKeyName(3, "Pin_Note_24_active.png")
        '
        'address1
        '
        Me.address1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.address1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.address1.ForeColor = System.Drawing.Color.Black
        Me.address1.Location = New System.Drawing.Point(503, 553)
        Me.address1.Multiline = True
        Me.address1.Name = "address1"
        Me.address1.ReadOnly = True
        Me.address1.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.address1.Size = New System.Drawing.Size(493, 128)
        Me.address1.TabIndex = 159
        '
        'menu0_background
        '
        Me.menu0_background.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.menu0_background.BackColor = System.Drawing.Color.DarkGray
        Me.menu0_background.Location = New System.Drawing.Point(225, 151)
        Me.menu0_background.Name = "menu0_background"
        Me.menu0_background.Size = New System.Drawing.Size(272, 554)
        Me.menu0_background.TabIndex = 160
        '
        'Portrait_box
        '
        Me.Portrait_box.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Portrait_box.Controls.Add(Me.Portrait_down)
        Me.Portrait_box.Controls.Add(Me.Portrait_up)
        Me.Portrait_box.Location = New System.Drawing.Point(503, 505)
        Me.Portrait_box.Name = "Portrait_box"
        Me.Portrait_box.Size = New System.Drawing.Size(189, 43)
        Me.Portrait_box.TabIndex = 161
        '
        'Portrait_down
        '
        Me.Portrait_down.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Portrait_down.Image = CType(resources.GetObject("Portrait_down.Image"), System.Drawing.Image)
        Me.Portrait_down.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Portrait_down.Location = New System.Drawing.Point(88, 2)
        Me.Portrait_down.Margin = New System.Windows.Forms.Padding(4)
        Me.Portrait_down.Name = "Portrait_down"
        Me.Portrait_down.Size = New System.Drawing.Size(76, 34)
        Me.Portrait_down.TabIndex = 6
        Me.Portrait_down.Text = "Down"
        Me.Portrait_down.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Portrait_down.UseVisualStyleBackColor = True
        '
        'Portrait_up
        '
        Me.Portrait_up.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Portrait_up.Image = CType(resources.GetObject("Portrait_up.Image"), System.Drawing.Image)
        Me.Portrait_up.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Portrait_up.Location = New System.Drawing.Point(4, 2)
        Me.Portrait_up.Margin = New System.Windows.Forms.Padding(4)
        Me.Portrait_up.Name = "Portrait_up"
        Me.Portrait_up.Size = New System.Drawing.Size(76, 34)
        Me.Portrait_up.TabIndex = 5
        Me.Portrait_up.Text = "Up"
        Me.Portrait_up.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Portrait_up.UseVisualStyleBackColor = True
        '
        'portrait_name_label
        '
        Me.portrait_name_label.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.portrait_name_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.portrait_name_label.Location = New System.Drawing.Point(709, 504)
        Me.portrait_name_label.Name = "portrait_name_label"
        Me.portrait_name_label.Size = New System.Drawing.Size(277, 15)
        Me.portrait_name_label.TabIndex = 162
        '
        'Portrait_listbox
        '
        Me.Portrait_listbox.FormattingEnabled = True
        Me.Portrait_listbox.Location = New System.Drawing.Point(879, 506)
        Me.Portrait_listbox.Name = "Portrait_listbox"
        Me.Portrait_listbox.Size = New System.Drawing.Size(117, 95)
        Me.Portrait_listbox.TabIndex = 163
        Me.Portrait_listbox.Visible = False
        '
        'btn_address_map
        '
        Me.btn_address_map.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_address_map.Image = CType(resources.GetObject("btn_address_map.Image"), System.Drawing.Image)
        Me.btn_address_map.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_address_map.Location = New System.Drawing.Point(369, 69)
        Me.btn_address_map.Name = "btn_address_map"
        Me.btn_address_map.Size = New System.Drawing.Size(113, 43)
        Me.btn_address_map.TabIndex = 4
        Me.btn_address_map.Text = "Map"
        Me.btn_address_map.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_address_map.UseVisualStyleBackColor = True
        '
        'btn_address_email
        '
        Me.btn_address_email.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_address_email.Image = CType(resources.GetObject("btn_address_email.Image"), System.Drawing.Image)
        Me.btn_address_email.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_address_email.Location = New System.Drawing.Point(250, 69)
        Me.btn_address_email.Name = "btn_address_email"
        Me.btn_address_email.Size = New System.Drawing.Size(113, 43)
        Me.btn_address_email.TabIndex = 3
        Me.btn_address_email.Text = "Email"
        Me.btn_address_email.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_address_email.UseVisualStyleBackColor = True
        '
        'btn_address_sms
        '
        Me.btn_address_sms.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_address_sms.Image = CType(resources.GetObject("btn_address_sms.Image"), System.Drawing.Image)
        Me.btn_address_sms.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_address_sms.Location = New System.Drawing.Point(131, 69)
        Me.btn_address_sms.Name = "btn_address_sms"
        Me.btn_address_sms.Size = New System.Drawing.Size(113, 43)
        Me.btn_address_sms.TabIndex = 2
        Me.btn_address_sms.Text = "SMS"
        Me.btn_address_sms.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_address_sms.UseVisualStyleBackColor = True
        '
        'btn_address_open
        '
        Me.btn_address_open.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_address_open.Image = CType(resources.GetObject("btn_address_open.Image"), System.Drawing.Image)
        Me.btn_address_open.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_address_open.Location = New System.Drawing.Point(12, 69)
        Me.btn_address_open.Name = "btn_address_open"
        Me.btn_address_open.Size = New System.Drawing.Size(113, 43)
        Me.btn_address_open.TabIndex = 1
        Me.btn_address_open.Text = "Open File"
        Me.btn_address_open.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_address_open.UseVisualStyleBackColor = True
        '
        'Main_Menu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 691)
        Me.Controls.Add(Me.Portrait_listbox)
        Me.Controls.Add(Me.portrait_name_label)
        Me.Controls.Add(Me.Portrait_box)
        Me.Controls.Add(Me.address1)
        Me.Controls.Add(Me.btn_address_map)
        Me.Controls.Add(Me.btn_address_email)
        Me.Controls.Add(Me.btn_address_sms)
        Me.Controls.Add(Me.btn_address_open)
        Me.Controls.Add(Me.Details_Tab)
        Me.Controls.Add(Me.Address_Book)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.menu0_background)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Main_Menu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "210"
        Me.Text = "Pastoral Care Directory"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Details_Tab.ResumeLayout(False)
        Me.Tab_Portrait.ResumeLayout(False)
        CType(Me.Family_Portrait, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_Memo.ResumeLayout(False)
        Me.Tab_Memo.PerformLayout()
        Me.Portrait_box.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents ToolStripButton_Close As ToolStripButton
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents ToolStripButton1_import As ToolStripButton
    Friend WithEvents ToolStripButton1_Contacts As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents ToolStripButton_Security As ToolStripButton
    Friend WithEvents ToolStripButton_Setup As ToolStripButton
    Friend WithEvents ToolStripButton_Update As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents ToolStripButton_About As ToolStripButton
    Friend WithEvents ToolStripButton_Help As ToolStripButton
    Friend WithEvents Address_Book As ListBox
    Friend WithEvents Details_Tab As TabControl
    Friend WithEvents Tab_Portrait As TabPage
    Friend WithEvents Family_Portrait As PictureBox
    Friend WithEvents Tab_Memo As TabPage
    Friend WithEvents Memo_Opening As CheckBox
    Friend WithEvents btn_address_open As Button
    Friend WithEvents btn_address_sms As Button
    Friend WithEvents btn_address_email As Button
    Friend WithEvents btn_address_map As Button
    Friend WithEvents address1 As TextBox
    Friend WithEvents menu0_background As Label
    Friend WithEvents Portrait_box As Panel
    Friend WithEvents Portrait_down As Button
    Friend WithEvents Portrait_up As Button
    Friend WithEvents portrait_name_label As Label
    Friend WithEvents Portrait_listbox As ListBox
    Friend WithEvents ImageList3 As ImageList
    Friend WithEvents memo As TXTextControl.TextControl
    Friend WithEvents ToolStripButton_Notice As ToolStripButton
    Friend WithEvents ToolStripButton_reports As ToolStripButton
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
End Class
