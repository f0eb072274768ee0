<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Export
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Export))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton_Close = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_process = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_Filters = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripDropDownButton_Toolbox = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripMenuItem_Family = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_Groups = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_QuickDate = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem_Scribble = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem_Manual = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem_Navigate = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_Exit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripButton_Help = New System.Windows.Forms.ToolStripButton()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpContentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpIndexToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Getting_Started_Menu = New System.Windows.Forms.ToolStripMenuItem()
        Me.FenviVioManualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.AboutFenviVioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Item_list = New System.Windows.Forms.ListBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Title = New System.Windows.Forms.Label()
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.password = New System.Windows.Forms.TextBox()
        Me.Secure_password = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Email_List = New System.Windows.Forms.CheckedListBox()
        Me.Sms_list = New System.Windows.Forms.CheckedListBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.group_name = New System.Windows.Forms.TextBox()
        Me.Sms_list2 = New System.Windows.Forms.CheckedListBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.btn_add_reports = New System.Windows.Forms.Button()
        Me.Include_Report = New System.Windows.Forms.CheckBox()
        Me.Btn_Notice = New System.Windows.Forms.Button()
        Me.Include_notice = New System.Windows.Forms.CheckBox()
        Me.directory_display = New System.Windows.Forms.CheckBox()
        Me.Include_Main_menu_notice = New System.Windows.Forms.CheckBox()
        Me.btn_Main = New System.Windows.Forms.Button()
        Me.portraits = New System.Windows.Forms.CheckedListBox()
        Me.include_portraits = New System.Windows.Forms.CheckBox()
        Me.directory_password = New System.Windows.Forms.TextBox()
        Me.directory_password_option = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Family_Directory_export = New System.Windows.Forms.CheckedListBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Family_file_export = New System.Windows.Forms.CheckedListBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Date_serial = New System.Windows.Forms.RadioButton()
        Me.Actual_date = New System.Windows.Forms.RadioButton()
        Me.f_Comma_quote = New System.Windows.Forms.RadioButton()
        Me.F_Comma = New System.Windows.Forms.RadioButton()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.btn_remap = New System.Windows.Forms.Button()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.mailing_quote = New System.Windows.Forms.RadioButton()
        Me.mailing_comma = New System.Windows.Forms.RadioButton()
        Me.Mail_in = New System.Windows.Forms.RadioButton()
        Me.Mail_family = New System.Windows.Forms.RadioButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ShapeContainer4 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape4 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.weekly_quote = New System.Windows.Forms.RadioButton()
        Me.weekly_comma = New System.Windows.Forms.RadioButton()
        Me.date_label = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.weekly_serial = New System.Windows.Forms.RadioButton()
        Me.weekly_date = New System.Windows.Forms.RadioButton()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.output_records2 = New System.Windows.Forms.ComboBox()
        Me.output_records1 = New System.Windows.Forms.ComboBox()
        Me.A_year = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.a_records0 = New System.Windows.Forms.RadioButton()
        Me.a_records2 = New System.Windows.Forms.RadioButton()
        Me.a_records1 = New System.Windows.Forms.RadioButton()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.A_att = New System.Windows.Forms.CheckedListBox()
        Me.A_fin = New System.Windows.Forms.CheckedListBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Output_project = New System.Windows.Forms.ComboBox()
        Me.ShapeContainer3 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.Description = New System.Windows.Forms.Label()
        Me.btn_untag = New System.Windows.Forms.Button()
        Me.btn_tag = New System.Windows.Forms.Button()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton_Close, Me.ToolStripSeparator5, Me.ToolStripButton_process, Me.ToolStripButton_Filters, Me.ToolStripSeparator4, Me.ToolStripDropDownButton_Toolbox, Me.ToolStripButton_Help})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1008, 54)
        Me.ToolStrip1.TabIndex = 55
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton_Close
        '
        Me.ToolStripButton_Close.AutoSize = False
        Me.ToolStripButton_Close.Image = CType(resources.GetObject("ToolStripButton_Close.Image"), System.Drawing.Image)
        Me.ToolStripButton_Close.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Close.Name = "ToolStripButton_Close"
        Me.ToolStripButton_Close.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Close.Text = "&Close"
        Me.ToolStripButton_Close.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripButton_process
        '
        Me.ToolStripButton_process.AutoSize = False
        Me.ToolStripButton_process.Image = CType(resources.GetObject("ToolStripButton_process.Image"), System.Drawing.Image)
        Me.ToolStripButton_process.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_process.Name = "ToolStripButton_process"
        Me.ToolStripButton_process.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_process.Text = "&Process"
        Me.ToolStripButton_process.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton_Filters
        '
        Me.ToolStripButton_Filters.AutoSize = False
        Me.ToolStripButton_Filters.Enabled = False
        Me.ToolStripButton_Filters.Image = CType(resources.GetObject("ToolStripButton_Filters.Image"), System.Drawing.Image)
        Me.ToolStripButton_Filters.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Filters.Name = "ToolStripButton_Filters"
        Me.ToolStripButton_Filters.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Filters.Text = "&Filters"
        Me.ToolStripButton_Filters.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripDropDownButton_Toolbox
        '
        Me.ToolStripDropDownButton_Toolbox.AutoSize = False
        Me.ToolStripDropDownButton_Toolbox.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_Family, Me.ToolStripMenuItem_Groups, Me.ToolStripMenuItem_QuickDate, Me.ToolStripSeparator9, Me.ToolStripMenuItem4, Me.ToolStripSeparator1, Me.ToolStripMenuItem_Scribble, Me.ToolStripSeparator10, Me.ToolStripMenuItem_Manual, Me.ToolStripMenuItem6, Me.ToolStripSeparator12, Me.ToolStripMenuItem_Navigate, Me.ToolStripMenuItem_Exit})
        Me.ToolStripDropDownButton_Toolbox.Image = CType(resources.GetObject("ToolStripDropDownButton_Toolbox.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton_Toolbox.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton_Toolbox.Name = "ToolStripDropDownButton_Toolbox"
        Me.ToolStripDropDownButton_Toolbox.ShowDropDownArrow = False
        Me.ToolStripDropDownButton_Toolbox.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripDropDownButton_Toolbox.Text = "Tool&Box"
        Me.ToolStripDropDownButton_Toolbox.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripMenuItem_Family
        '
        Me.ToolStripMenuItem_Family.Image = CType(resources.GetObject("ToolStripMenuItem_Family.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem_Family.Name = "ToolStripMenuItem_Family"
        Me.ToolStripMenuItem_Family.Size = New System.Drawing.Size(219, 38)
        Me.ToolStripMenuItem_Family.Text = "Family "
        '
        'ToolStripMenuItem_Groups
        '
        Me.ToolStripMenuItem_Groups.Image = CType(resources.GetObject("ToolStripMenuItem_Groups.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem_Groups.Name = "ToolStripMenuItem_Groups"
        Me.ToolStripMenuItem_Groups.Size = New System.Drawing.Size(219, 38)
        Me.ToolStripMenuItem_Groups.Text = "Groups"
        '
        'ToolStripMenuItem_QuickDate
        '
        Me.ToolStripMenuItem_QuickDate.Image = CType(resources.GetObject("ToolStripMenuItem_QuickDate.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem_QuickDate.Name = "ToolStripMenuItem_QuickDate"
        Me.ToolStripMenuItem_QuickDate.Size = New System.Drawing.Size(219, 38)
        Me.ToolStripMenuItem_QuickDate.Text = "Quick Date"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(216, 6)
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Image = CType(resources.GetObject("ToolStripMenuItem4.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(219, 38)
        Me.ToolStripMenuItem4.Text = "Venue Booking Calendar"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(216, 6)
        '
        'ToolStripMenuItem_Scribble
        '
        Me.ToolStripMenuItem_Scribble.Image = CType(resources.GetObject("ToolStripMenuItem_Scribble.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem_Scribble.Name = "ToolStripMenuItem_Scribble"
        Me.ToolStripMenuItem_Scribble.Size = New System.Drawing.Size(219, 38)
        Me.ToolStripMenuItem_Scribble.Text = "Scribble Pad"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(216, 6)
        '
        'ToolStripMenuItem_Manual
        '
        Me.ToolStripMenuItem_Manual.Image = CType(resources.GetObject("ToolStripMenuItem_Manual.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem_Manual.Name = "ToolStripMenuItem_Manual"
        Me.ToolStripMenuItem_Manual.Size = New System.Drawing.Size(219, 38)
        Me.ToolStripMenuItem_Manual.Text = "Manual"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(216, 6)
        '
        'ToolStripMenuItem_Navigate
        '
        Me.ToolStripMenuItem_Navigate.Image = CType(resources.GetObject("ToolStripMenuItem_Navigate.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem_Navigate.Name = "ToolStripMenuItem_Navigate"
        Me.ToolStripMenuItem_Navigate.Size = New System.Drawing.Size(219, 38)
        Me.ToolStripMenuItem_Navigate.Text = "Navigate"
        '
        'ToolStripMenuItem_Exit
        '
        Me.ToolStripMenuItem_Exit.Image = CType(resources.GetObject("ToolStripMenuItem_Exit.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem_Exit.Name = "ToolStripMenuItem_Exit"
        Me.ToolStripMenuItem_Exit.Size = New System.Drawing.Size(219, 38)
        Me.ToolStripMenuItem_Exit.Text = "Exit Pastoral Care"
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
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1008, 24)
        Me.MenuStrip1.TabIndex = 58
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(92, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem, Me.HelpContentsToolStripMenuItem, Me.HelpIndexToolStripMenuItem, Me.Getting_Started_Menu, Me.FenviVioManualToolStripMenuItem, Me.ToolStripSeparator13, Me.AboutFenviVioToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.AboutToolStripMenuItem.Text = "Help Context"
        '
        'HelpContentsToolStripMenuItem
        '
        Me.HelpContentsToolStripMenuItem.Name = "HelpContentsToolStripMenuItem"
        Me.HelpContentsToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.HelpContentsToolStripMenuItem.Text = "Help Contents"
        '
        'HelpIndexToolStripMenuItem
        '
        Me.HelpIndexToolStripMenuItem.Name = "HelpIndexToolStripMenuItem"
        Me.HelpIndexToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.HelpIndexToolStripMenuItem.Text = "Help Index"
        '
        'Getting_Started_Menu
        '
        Me.Getting_Started_Menu.Name = "Getting_Started_Menu"
        Me.Getting_Started_Menu.Size = New System.Drawing.Size(203, 22)
        Me.Getting_Started_Menu.Text = "Getting Started"
        '
        'FenviVioManualToolStripMenuItem
        '
        Me.FenviVioManualToolStripMenuItem.Name = "FenviVioManualToolStripMenuItem"
        Me.FenviVioManualToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.FenviVioManualToolStripMenuItem.Text = "Pastoral Care User Guide"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(200, 6)
        '
        'AboutFenviVioToolStripMenuItem
        '
        Me.AboutFenviVioToolStripMenuItem.Name = "AboutFenviVioToolStripMenuItem"
        Me.AboutFenviVioToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.AboutFenviVioToolStripMenuItem.Text = "About Pastoral Care..."
        '
        'Item_list
        '
        Me.Item_list.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Item_list.FormattingEnabled = True
        Me.Item_list.ItemHeight = 20
        Me.Item_list.Location = New System.Drawing.Point(12, 95)
        Me.Item_list.Name = "Item_list"
        Me.Item_list.Size = New System.Drawing.Size(248, 144)
        Me.Item_list.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Title)
        Me.GroupBox1.Controls.Add(Me.TabControl)
        Me.GroupBox1.Location = New System.Drawing.Point(273, 81)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(723, 598)
        Me.GroupBox1.TabIndex = 64
        Me.GroupBox1.TabStop = False
        '
        'Title
        '
        Me.Title.AutoSize = True
        Me.Title.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Title.ForeColor = System.Drawing.Color.Navy
        Me.Title.Location = New System.Drawing.Point(7, 16)
        Me.Title.Name = "Title"
        Me.Title.Size = New System.Drawing.Size(35, 18)
        Me.Title.TabIndex = 69
        Me.Title.Text = "Title"
        '
        'TabControl
        '
        Me.TabControl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.TabControl.Controls.Add(Me.TabPage1)
        Me.TabControl.Controls.Add(Me.TabPage4)
        Me.TabControl.Controls.Add(Me.TabPage2)
        Me.TabControl.Controls.Add(Me.TabPage3)
        Me.TabControl.Controls.Add(Me.TabPage5)
        Me.TabControl.Controls.Add(Me.TabPage6)
        Me.TabControl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl.ItemSize = New System.Drawing.Size(60, 20)
        Me.TabControl.Location = New System.Drawing.Point(10, 44)
        Me.TabControl.Multiline = True
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(707, 551)
        Me.TabControl.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl.TabIndex = 68
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.password)
        Me.TabPage1.Controls.Add(Me.Secure_password)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.Email_List)
        Me.TabPage1.Controls.Add(Me.Sms_list)
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(699, 523)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Communicator"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'password
        '
        Me.password.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.password.Enabled = False
        Me.password.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.password.Location = New System.Drawing.Point(35, 473)
        Me.password.MaxLength = 20
        Me.password.Name = "password"
        Me.password.Size = New System.Drawing.Size(291, 22)
        Me.password.TabIndex = 4
        '
        'Secure_password
        '
        Me.Secure_password.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Secure_password.AutoSize = True
        Me.Secure_password.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Secure_password.Location = New System.Drawing.Point(35, 447)
        Me.Secure_password.Name = "Secure_password"
        Me.Secure_password.Size = New System.Drawing.Size(228, 20)
        Me.Secure_password.TabIndex = 3
        Me.Secure_password.Text = "Secure export file with a password"
        Me.Secure_password.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(372, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 16)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Email List"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(32, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "SMS List"
        '
        'Email_List
        '
        Me.Email_List.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Email_List.CheckOnClick = True
        Me.Email_List.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Email_List.FormattingEnabled = True
        Me.Email_List.Location = New System.Drawing.Point(375, 27)
        Me.Email_List.Name = "Email_List"
        Me.Email_List.Size = New System.Drawing.Size(291, 412)
        Me.Email_List.TabIndex = 2
        '
        'Sms_list
        '
        Me.Sms_list.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Sms_list.CheckOnClick = True
        Me.Sms_list.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sms_list.FormattingEnabled = True
        Me.Sms_list.Location = New System.Drawing.Point(35, 27)
        Me.Sms_list.Name = "Sms_list"
        Me.Sms_list.Size = New System.Drawing.Size(291, 412)
        Me.Sms_list.TabIndex = 1
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Label4)
        Me.TabPage4.Controls.Add(Me.Label3)
        Me.TabPage4.Controls.Add(Me.group_name)
        Me.TabPage4.Controls.Add(Me.Sms_list2)
        Me.TabPage4.Location = New System.Drawing.Point(4, 24)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(699, 523)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "SmsGlobal"
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(210, 449)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(85, 16)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Group Name"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(210, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 16)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "SMS List"
        '
        'group_name
        '
        Me.group_name.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.group_name.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.group_name.Location = New System.Drawing.Point(213, 468)
        Me.group_name.MaxLength = 20
        Me.group_name.Name = "group_name"
        Me.group_name.Size = New System.Drawing.Size(291, 22)
        Me.group_name.TabIndex = 6
        '
        'Sms_list2
        '
        Me.Sms_list2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Sms_list2.CheckOnClick = True
        Me.Sms_list2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sms_list2.FormattingEnabled = True
        Me.Sms_list2.Location = New System.Drawing.Point(213, 27)
        Me.Sms_list2.Name = "Sms_list2"
        Me.Sms_list2.Size = New System.Drawing.Size(291, 412)
        Me.Sms_list2.TabIndex = 5
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.btn_add_reports)
        Me.TabPage2.Controls.Add(Me.Include_Report)
        Me.TabPage2.Controls.Add(Me.Btn_Notice)
        Me.TabPage2.Controls.Add(Me.Include_notice)
        Me.TabPage2.Controls.Add(Me.directory_display)
        Me.TabPage2.Controls.Add(Me.Include_Main_menu_notice)
        Me.TabPage2.Controls.Add(Me.btn_Main)
        Me.TabPage2.Controls.Add(Me.portraits)
        Me.TabPage2.Controls.Add(Me.include_portraits)
        Me.TabPage2.Controls.Add(Me.directory_password)
        Me.TabPage2.Controls.Add(Me.directory_password_option)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.Family_Directory_export)
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(699, 523)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Directory"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'btn_add_reports
        '
        Me.btn_add_reports.Enabled = False
        Me.btn_add_reports.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_add_reports.Image = CType(resources.GetObject("btn_add_reports.Image"), System.Drawing.Image)
        Me.btn_add_reports.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_add_reports.Location = New System.Drawing.Point(446, 455)
        Me.btn_add_reports.Name = "btn_add_reports"
        Me.btn_add_reports.Size = New System.Drawing.Size(150, 43)
        Me.btn_add_reports.TabIndex = 18
        Me.btn_add_reports.Text = "Add Reports"
        Me.btn_add_reports.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_add_reports.UseVisualStyleBackColor = True
        '
        'Include_Report
        '
        Me.Include_Report.AutoSize = True
        Me.Include_Report.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Include_Report.Location = New System.Drawing.Point(389, 422)
        Me.Include_Report.Name = "Include_Report"
        Me.Include_Report.Size = New System.Drawing.Size(121, 20)
        Me.Include_Report.TabIndex = 17
        Me.Include_Report.Text = "Include Reports"
        Me.Include_Report.UseVisualStyleBackColor = True
        '
        'Btn_Notice
        '
        Me.Btn_Notice.Enabled = False
        Me.Btn_Notice.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Notice.Image = CType(resources.GetObject("Btn_Notice.Image"), System.Drawing.Image)
        Me.Btn_Notice.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Notice.Location = New System.Drawing.Point(446, 343)
        Me.Btn_Notice.Name = "Btn_Notice"
        Me.Btn_Notice.Size = New System.Drawing.Size(150, 43)
        Me.Btn_Notice.TabIndex = 16
        Me.Btn_Notice.Text = "Edit 'Notice'"
        Me.Btn_Notice.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Notice.UseVisualStyleBackColor = True
        '
        'Include_notice
        '
        Me.Include_notice.AutoSize = True
        Me.Include_notice.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Include_notice.Location = New System.Drawing.Point(389, 308)
        Me.Include_notice.Name = "Include_notice"
        Me.Include_notice.Size = New System.Drawing.Size(112, 20)
        Me.Include_notice.TabIndex = 15
        Me.Include_notice.Text = "Include Notice"
        Me.Include_notice.UseVisualStyleBackColor = True
        '
        'directory_display
        '
        Me.directory_display.Enabled = False
        Me.directory_display.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.directory_display.Location = New System.Drawing.Point(496, 242)
        Me.directory_display.Name = "directory_display"
        Me.directory_display.Size = New System.Drawing.Size(177, 41)
        Me.directory_display.TabIndex = 14
        Me.directory_display.Text = "Display Pin Memo when Directory starts"
        Me.directory_display.UseVisualStyleBackColor = True
        '
        'Include_Main_menu_notice
        '
        Me.Include_Main_menu_notice.AutoSize = True
        Me.Include_Main_menu_notice.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Include_Main_menu_notice.Location = New System.Drawing.Point(389, 167)
        Me.Include_Main_menu_notice.Name = "Include_Main_menu_notice"
        Me.Include_Main_menu_notice.Size = New System.Drawing.Size(133, 20)
        Me.Include_Main_menu_notice.TabIndex = 12
        Me.Include_Main_menu_notice.Text = "Include Pin Memo"
        Me.Include_Main_menu_notice.UseVisualStyleBackColor = True
        '
        'btn_Main
        '
        Me.btn_Main.Enabled = False
        Me.btn_Main.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Main.Image = CType(resources.GetObject("btn_Main.Image"), System.Drawing.Image)
        Me.btn_Main.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Main.Location = New System.Drawing.Point(446, 193)
        Me.btn_Main.Name = "btn_Main"
        Me.btn_Main.Size = New System.Drawing.Size(150, 43)
        Me.btn_Main.TabIndex = 13
        Me.btn_Main.Text = "Edit 'Pin Memo'"
        Me.btn_Main.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Main.UseVisualStyleBackColor = True
        '
        'portraits
        '
        Me.portraits.CheckOnClick = True
        Me.portraits.Enabled = False
        Me.portraits.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.portraits.FormattingEnabled = True
        Me.portraits.Location = New System.Drawing.Point(446, 56)
        Me.portraits.Name = "portraits"
        Me.portraits.Size = New System.Drawing.Size(150, 89)
        Me.portraits.TabIndex = 11
        '
        'include_portraits
        '
        Me.include_portraits.AutoSize = True
        Me.include_portraits.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.include_portraits.Location = New System.Drawing.Point(389, 30)
        Me.include_portraits.Name = "include_portraits"
        Me.include_portraits.Size = New System.Drawing.Size(122, 20)
        Me.include_portraits.TabIndex = 10
        Me.include_portraits.Text = "Include Portraits"
        Me.include_portraits.UseVisualStyleBackColor = True
        '
        'directory_password
        '
        Me.directory_password.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.directory_password.Enabled = False
        Me.directory_password.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.directory_password.Location = New System.Drawing.Point(28, 476)
        Me.directory_password.MaxLength = 20
        Me.directory_password.Name = "directory_password"
        Me.directory_password.Size = New System.Drawing.Size(291, 22)
        Me.directory_password.TabIndex = 9
        '
        'directory_password_option
        '
        Me.directory_password_option.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.directory_password_option.AutoSize = True
        Me.directory_password_option.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.directory_password_option.Location = New System.Drawing.Point(28, 450)
        Me.directory_password_option.Name = "directory_password_option"
        Me.directory_password_option.Size = New System.Drawing.Size(228, 20)
        Me.directory_password_option.TabIndex = 8
        Me.directory_password_option.Text = "Secure export file with a password"
        Me.directory_password_option.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(35, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(215, 16)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Fileds to include in Directory export"
        '
        'Family_Directory_export
        '
        Me.Family_Directory_export.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Family_Directory_export.CheckOnClick = True
        Me.Family_Directory_export.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Family_Directory_export.FormattingEnabled = True
        Me.Family_Directory_export.Location = New System.Drawing.Point(35, 27)
        Me.Family_Directory_export.Name = "Family_Directory_export"
        Me.Family_Directory_export.Size = New System.Drawing.Size(291, 412)
        Me.Family_Directory_export.TabIndex = 7
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Family_file_export)
        Me.TabPage3.Controls.Add(Me.Panel1)
        Me.TabPage3.Controls.Add(Me.f_Comma_quote)
        Me.TabPage3.Controls.Add(Me.F_Comma)
        Me.TabPage3.Controls.Add(Me.ShapeContainer1)
        Me.TabPage3.Controls.Add(Me.btn_remap)
        Me.TabPage3.Location = New System.Drawing.Point(4, 24)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(699, 523)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Family"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Family_file_export
        '
        Me.Family_file_export.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Family_file_export.CheckOnClick = True
        Me.Family_file_export.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Family_file_export.FormattingEnabled = True
        Me.Family_file_export.Location = New System.Drawing.Point(35, 27)
        Me.Family_file_export.Name = "Family_file_export"
        Me.Family_file_export.Size = New System.Drawing.Size(291, 412)
        Me.Family_file_export.TabIndex = 19
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Date_serial)
        Me.Panel1.Controls.Add(Me.Actual_date)
        Me.Panel1.Location = New System.Drawing.Point(377, 173)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(305, 91)
        Me.Panel1.TabIndex = 4
        '
        'Date_serial
        '
        Me.Date_serial.AutoSize = True
        Me.Date_serial.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_serial.Location = New System.Drawing.Point(54, 49)
        Me.Date_serial.Name = "Date_serial"
        Me.Date_serial.Size = New System.Drawing.Size(235, 20)
        Me.Date_serial.TabIndex = 23
        Me.Date_serial.Text = "Export birth date as a serial number"
        Me.Date_serial.UseVisualStyleBackColor = True
        '
        'Actual_date
        '
        Me.Actual_date.AutoSize = True
        Me.Actual_date.Checked = True
        Me.Actual_date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Actual_date.Location = New System.Drawing.Point(54, 12)
        Me.Actual_date.Name = "Actual_date"
        Me.Actual_date.Size = New System.Drawing.Size(209, 20)
        Me.Actual_date.TabIndex = 22
        Me.Actual_date.TabStop = True
        Me.Actual_date.Text = "Export birth date as actual date"
        Me.Actual_date.UseVisualStyleBackColor = True
        '
        'f_Comma_quote
        '
        Me.f_Comma_quote.AutoSize = True
        Me.f_Comma_quote.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.f_Comma_quote.Location = New System.Drawing.Point(431, 110)
        Me.f_Comma_quote.Name = "f_Comma_quote"
        Me.f_Comma_quote.Size = New System.Drawing.Size(183, 20)
        Me.f_Comma_quote.TabIndex = 21
        Me.f_Comma_quote.Text = "Comma && quote separator"
        Me.f_Comma_quote.UseVisualStyleBackColor = True
        '
        'F_Comma
        '
        Me.F_Comma.AutoSize = True
        Me.F_Comma.Checked = True
        Me.F_Comma.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.F_Comma.Location = New System.Drawing.Point(431, 74)
        Me.F_Comma.Name = "F_Comma"
        Me.F_Comma.Size = New System.Drawing.Size(134, 20)
        Me.F_Comma.TabIndex = 20
        Me.F_Comma.TabStop = True
        Me.F_Comma.Text = "Comma separator"
        Me.F_Comma.UseVisualStyleBackColor = True
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(699, 523)
        Me.ShapeContainer1.TabIndex = 5
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape1
        '
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 410
        Me.LineShape1.X2 = 653
        Me.LineShape1.Y1 = 154
        Me.LineShape1.Y2 = 154
        '
        'btn_remap
        '
        Me.btn_remap.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_remap.Image = CType(resources.GetObject("btn_remap.Image"), System.Drawing.Image)
        Me.btn_remap.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_remap.Location = New System.Drawing.Point(445, 303)
        Me.btn_remap.Name = "btn_remap"
        Me.btn_remap.Size = New System.Drawing.Size(175, 43)
        Me.btn_remap.TabIndex = 24
        Me.btn_remap.Text = "Remap Export Fields"
        Me.btn_remap.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_remap.UseVisualStyleBackColor = True
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Panel4)
        Me.TabPage5.Controls.Add(Me.Mail_in)
        Me.TabPage5.Controls.Add(Me.Mail_family)
        Me.TabPage5.Controls.Add(Me.Label6)
        Me.TabPage5.Controls.Add(Me.ShapeContainer4)
        Me.TabPage5.Location = New System.Drawing.Point(4, 24)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(699, 523)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Mailing"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.mailing_quote)
        Me.Panel4.Controls.Add(Me.mailing_comma)
        Me.Panel4.Location = New System.Drawing.Point(271, 235)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(243, 87)
        Me.Panel4.TabIndex = 6
        '
        'mailing_quote
        '
        Me.mailing_quote.AutoSize = True
        Me.mailing_quote.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mailing_quote.Location = New System.Drawing.Point(27, 46)
        Me.mailing_quote.Name = "mailing_quote"
        Me.mailing_quote.Size = New System.Drawing.Size(183, 20)
        Me.mailing_quote.TabIndex = 28
        Me.mailing_quote.Text = "Comma && quote separator"
        Me.mailing_quote.UseVisualStyleBackColor = True
        '
        'mailing_comma
        '
        Me.mailing_comma.AutoSize = True
        Me.mailing_comma.Checked = True
        Me.mailing_comma.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mailing_comma.Location = New System.Drawing.Point(27, 10)
        Me.mailing_comma.Name = "mailing_comma"
        Me.mailing_comma.Size = New System.Drawing.Size(134, 20)
        Me.mailing_comma.TabIndex = 27
        Me.mailing_comma.TabStop = True
        Me.mailing_comma.Text = "Comma separator"
        Me.mailing_comma.UseVisualStyleBackColor = True
        '
        'Mail_in
        '
        Me.Mail_in.AutoSize = True
        Me.Mail_in.Checked = True
        Me.Mail_in.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mail_in.Location = New System.Drawing.Point(298, 121)
        Me.Mail_in.Name = "Mail_in"
        Me.Mail_in.Size = New System.Drawing.Size(128, 20)
        Me.Mail_in.TabIndex = 25
        Me.Mail_in.TabStop = True
        Me.Mail_in.Text = "Individual Format"
        Me.Mail_in.UseVisualStyleBackColor = True
        '
        'Mail_family
        '
        Me.Mail_family.AutoSize = True
        Me.Mail_family.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mail_family.Location = New System.Drawing.Point(298, 158)
        Me.Mail_family.Name = "Mail_family"
        Me.Mail_family.Size = New System.Drawing.Size(111, 20)
        Me.Mail_family.TabIndex = 26
        Me.Mail_family.Text = "Family Format"
        Me.Mail_family.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(147, 87)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(145, 16)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Export Mailing List by...."
        '
        'ShapeContainer4
        '
        Me.ShapeContainer4.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer4.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer4.Name = "ShapeContainer4"
        Me.ShapeContainer4.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape4})
        Me.ShapeContainer4.Size = New System.Drawing.Size(699, 523)
        Me.ShapeContainer4.TabIndex = 5
        Me.ShapeContainer4.TabStop = False
        '
        'LineShape4
        '
        Me.LineShape4.Name = "LineShape4"
        Me.LineShape4.X1 = 232
        Me.LineShape4.X2 = 475
        Me.LineShape4.Y1 = 207
        Me.LineShape4.Y2 = 207
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Panel3)
        Me.TabPage6.Controls.Add(Me.date_label)
        Me.TabPage6.Controls.Add(Me.Panel2)
        Me.TabPage6.Controls.Add(Me.Label13)
        Me.TabPage6.Controls.Add(Me.Label12)
        Me.TabPage6.Controls.Add(Me.Label11)
        Me.TabPage6.Controls.Add(Me.output_records2)
        Me.TabPage6.Controls.Add(Me.output_records1)
        Me.TabPage6.Controls.Add(Me.A_year)
        Me.TabPage6.Controls.Add(Me.Label10)
        Me.TabPage6.Controls.Add(Me.a_records0)
        Me.TabPage6.Controls.Add(Me.a_records2)
        Me.TabPage6.Controls.Add(Me.a_records1)
        Me.TabPage6.Controls.Add(Me.Label8)
        Me.TabPage6.Controls.Add(Me.Label9)
        Me.TabPage6.Controls.Add(Me.A_att)
        Me.TabPage6.Controls.Add(Me.A_fin)
        Me.TabPage6.Controls.Add(Me.Label7)
        Me.TabPage6.Controls.Add(Me.Output_project)
        Me.TabPage6.Controls.Add(Me.ShapeContainer3)
        Me.TabPage6.Location = New System.Drawing.Point(4, 24)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(699, 523)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Weekly"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel3.Controls.Add(Me.weekly_quote)
        Me.Panel3.Controls.Add(Me.weekly_comma)
        Me.Panel3.Location = New System.Drawing.Point(404, 450)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(264, 70)
        Me.Panel3.TabIndex = 23
        '
        'weekly_quote
        '
        Me.weekly_quote.AutoSize = True
        Me.weekly_quote.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.weekly_quote.Location = New System.Drawing.Point(26, 30)
        Me.weekly_quote.Name = "weekly_quote"
        Me.weekly_quote.Size = New System.Drawing.Size(183, 20)
        Me.weekly_quote.TabIndex = 41
        Me.weekly_quote.Text = "Comma && quote separator"
        Me.weekly_quote.UseVisualStyleBackColor = True
        '
        'weekly_comma
        '
        Me.weekly_comma.AutoSize = True
        Me.weekly_comma.Checked = True
        Me.weekly_comma.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.weekly_comma.Location = New System.Drawing.Point(26, 5)
        Me.weekly_comma.Name = "weekly_comma"
        Me.weekly_comma.Size = New System.Drawing.Size(134, 20)
        Me.weekly_comma.TabIndex = 40
        Me.weekly_comma.TabStop = True
        Me.weekly_comma.Text = "Comma separator"
        Me.weekly_comma.UseVisualStyleBackColor = True
        '
        'date_label
        '
        Me.date_label.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.date_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.date_label.Location = New System.Drawing.Point(54, 482)
        Me.date_label.Name = "date_label"
        Me.date_label.Size = New System.Drawing.Size(98, 41)
        Me.date_label.TabIndex = 19
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel2.Controls.Add(Me.weekly_serial)
        Me.Panel2.Controls.Add(Me.weekly_date)
        Me.Panel2.Location = New System.Drawing.Point(375, 358)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(305, 65)
        Me.Panel2.TabIndex = 18
        '
        'weekly_serial
        '
        Me.weekly_serial.AutoSize = True
        Me.weekly_serial.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.weekly_serial.Location = New System.Drawing.Point(55, 40)
        Me.weekly_serial.Name = "weekly_serial"
        Me.weekly_serial.Size = New System.Drawing.Size(207, 20)
        Me.weekly_serial.TabIndex = 39
        Me.weekly_serial.Text = "Export date as a serial number"
        Me.weekly_serial.UseVisualStyleBackColor = True
        '
        'weekly_date
        '
        Me.weekly_date.AutoSize = True
        Me.weekly_date.Checked = True
        Me.weekly_date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.weekly_date.Location = New System.Drawing.Point(55, 14)
        Me.weekly_date.Name = "weekly_date"
        Me.weekly_date.Size = New System.Drawing.Size(181, 20)
        Me.weekly_date.TabIndex = 38
        Me.weekly_date.TabStop = True
        Me.weekly_date.Text = "Export date as actual date"
        Me.weekly_date.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label13.AutoSize = True
        Me.Label13.Enabled = False
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(196, 480)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(25, 16)
        Me.Label13.TabIndex = 17
        Me.Label13.Text = "To"
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = True
        Me.Label12.Enabled = False
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(186, 440)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(39, 16)
        Me.Label12.TabIndex = 16
        Me.Label12.Text = "From"
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(25, 367)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(127, 16)
        Me.Label11.TabIndex = 15
        Me.Label11.Text = "Export Date Options"
        '
        'output_records2
        '
        Me.output_records2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.output_records2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.output_records2.Enabled = False
        Me.output_records2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.output_records2.FormattingEnabled = True
        Me.output_records2.Location = New System.Drawing.Point(227, 437)
        Me.output_records2.Name = "output_records2"
        Me.output_records2.Size = New System.Drawing.Size(99, 24)
        Me.output_records2.TabIndex = 36
        '
        'output_records1
        '
        Me.output_records1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.output_records1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.output_records1.Enabled = False
        Me.output_records1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.output_records1.FormattingEnabled = True
        Me.output_records1.Location = New System.Drawing.Point(227, 477)
        Me.output_records1.Name = "output_records1"
        Me.output_records1.Size = New System.Drawing.Size(99, 24)
        Me.output_records1.TabIndex = 37
        '
        'A_year
        '
        Me.A_year.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.A_year.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.A_year.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.A_year.FormattingEnabled = True
        Me.A_year.Location = New System.Drawing.Point(227, 397)
        Me.A_year.Name = "A_year"
        Me.A_year.Size = New System.Drawing.Size(99, 24)
        Me.A_year.TabIndex = 35
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(188, 402)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(37, 16)
        Me.Label10.TabIndex = 11
        Me.Label10.Text = "Year"
        '
        'a_records0
        '
        Me.a_records0.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.a_records0.AutoSize = True
        Me.a_records0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.a_records0.Location = New System.Drawing.Point(44, 455)
        Me.a_records0.Name = "a_records0"
        Me.a_records0.Size = New System.Drawing.Size(99, 20)
        Me.a_records0.TabIndex = 34
        Me.a_records0.Text = "Date Range"
        Me.a_records0.UseVisualStyleBackColor = True
        '
        'a_records2
        '
        Me.a_records2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.a_records2.AutoSize = True
        Me.a_records2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.a_records2.Location = New System.Drawing.Point(44, 429)
        Me.a_records2.Name = "a_records2"
        Me.a_records2.Size = New System.Drawing.Size(112, 20)
        Me.a_records2.TabIndex = 33
        Me.a_records2.Text = "Financial Year"
        Me.a_records2.UseVisualStyleBackColor = True
        '
        'a_records1
        '
        Me.a_records1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.a_records1.AutoSize = True
        Me.a_records1.Checked = True
        Me.a_records1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.a_records1.Location = New System.Drawing.Point(44, 403)
        Me.a_records1.Name = "a_records1"
        Me.a_records1.Size = New System.Drawing.Size(113, 20)
        Me.a_records1.TabIndex = 32
        Me.a_records1.TabStop = True
        Me.a_records1.Text = "Calendar Year"
        Me.a_records1.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(372, 46)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(76, 16)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Attendance"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(32, 46)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(62, 16)
        Me.Label9.TabIndex = 6
        Me.Label9.Text = "Financial"
        '
        'A_att
        '
        Me.A_att.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.A_att.CheckOnClick = True
        Me.A_att.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.A_att.FormattingEnabled = True
        Me.A_att.Location = New System.Drawing.Point(375, 65)
        Me.A_att.Name = "A_att"
        Me.A_att.Size = New System.Drawing.Size(291, 276)
        Me.A_att.TabIndex = 31
        '
        'A_fin
        '
        Me.A_fin.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.A_fin.CheckOnClick = True
        Me.A_fin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.A_fin.FormattingEnabled = True
        Me.A_fin.Location = New System.Drawing.Point(35, 65)
        Me.A_fin.Name = "A_fin"
        Me.A_fin.Size = New System.Drawing.Size(291, 276)
        Me.A_fin.TabIndex = 30
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(3, 11)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(99, 16)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Weekly Project"
        '
        'Output_project
        '
        Me.Output_project.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Output_project.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Output_project.FormattingEnabled = True
        Me.Output_project.Location = New System.Drawing.Point(108, 8)
        Me.Output_project.Name = "Output_project"
        Me.Output_project.Size = New System.Drawing.Size(218, 24)
        Me.Output_project.TabIndex = 29
        '
        'ShapeContainer3
        '
        Me.ShapeContainer3.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer3.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer3.Name = "ShapeContainer3"
        Me.ShapeContainer3.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape3})
        Me.ShapeContainer3.Size = New System.Drawing.Size(699, 523)
        Me.ShapeContainer3.TabIndex = 22
        Me.ShapeContainer3.TabStop = False
        '
        'LineShape3
        '
        Me.LineShape3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LineShape3.Name = "LineShape3"
        Me.LineShape3.X1 = 383
        Me.LineShape3.X2 = 668
        Me.LineShape3.Y1 = 438
        Me.LineShape3.Y2 = 438
        '
        'Description
        '
        Me.Description.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Description.ForeColor = System.Drawing.Color.Navy
        Me.Description.Location = New System.Drawing.Point(12, 275)
        Me.Description.Name = "Description"
        Me.Description.Size = New System.Drawing.Size(245, 313)
        Me.Description.TabIndex = 65
        '
        'btn_untag
        '
        Me.btn_untag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_untag.Image = CType(resources.GetObject("btn_untag.Image"), System.Drawing.Image)
        Me.btn_untag.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_untag.Location = New System.Drawing.Point(129, 636)
        Me.btn_untag.Name = "btn_untag"
        Me.btn_untag.Size = New System.Drawing.Size(110, 43)
        Me.btn_untag.TabIndex = 67
        Me.btn_untag.Text = "Clear All"
        Me.btn_untag.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_untag.UseVisualStyleBackColor = True
        '
        'btn_tag
        '
        Me.btn_tag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_tag.Image = CType(resources.GetObject("btn_tag.Image"), System.Drawing.Image)
        Me.btn_tag.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_tag.Location = New System.Drawing.Point(15, 636)
        Me.btn_tag.Name = "btn_tag"
        Me.btn_tag.Size = New System.Drawing.Size(110, 43)
        Me.btn_tag.TabIndex = 66
        Me.btn_tag.Text = "Select All"
        Me.btn_tag.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_tag.UseVisualStyleBackColor = True
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Image = CType(resources.GetObject("ToolStripMenuItem6.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(219, 38)
        Me.ToolStripMenuItem6.Text = "Tutor"
        '
        'Export
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 691)
        Me.Controls.Add(Me.btn_untag)
        Me.Controls.Add(Me.btn_tag)
        Me.Controls.Add(Me.Description)
        Me.Controls.Add(Me.Item_list)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "Export"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Tag = "54"
        Me.Text = "Export"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton_Close As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_process As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton_Filters As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripDropDownButton_Toolbox As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripMenuItem_Family As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_Groups As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_QuickDate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem_Scribble As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem_Manual As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem_Navigate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_Exit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton_Help As System.Windows.Forms.ToolStripButton
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpContentsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpIndexToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FenviVioManualToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AboutFenviVioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Item_list As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Title As System.Windows.Forms.Label
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents password As System.Windows.Forms.TextBox
    Friend WithEvents Secure_password As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Email_List As System.Windows.Forms.CheckedListBox
    Friend WithEvents Sms_list As System.Windows.Forms.CheckedListBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Sms_list2 As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents group_name As System.Windows.Forms.TextBox
    Friend WithEvents directory_password As System.Windows.Forms.TextBox
    Friend WithEvents directory_password_option As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Family_Directory_export As System.Windows.Forms.CheckedListBox
    Friend WithEvents portraits As System.Windows.Forms.CheckedListBox
    Friend WithEvents include_portraits As System.Windows.Forms.CheckBox
    Friend WithEvents Include_Main_menu_notice As System.Windows.Forms.CheckBox
    Friend WithEvents btn_Main As System.Windows.Forms.Button
    Friend WithEvents directory_display As System.Windows.Forms.CheckBox
    Friend WithEvents Btn_Notice As System.Windows.Forms.Button
    Friend WithEvents Include_notice As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents Mail_in As System.Windows.Forms.RadioButton
    Friend WithEvents Mail_family As System.Windows.Forms.RadioButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Date_serial As System.Windows.Forms.RadioButton
    Friend WithEvents Actual_date As System.Windows.Forms.RadioButton
    Friend WithEvents f_Comma_quote As System.Windows.Forms.RadioButton
    Friend WithEvents F_Comma As System.Windows.Forms.RadioButton
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents btn_remap As System.Windows.Forms.Button
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents Family_file_export As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Output_project As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents A_att As System.Windows.Forms.CheckedListBox
    Friend WithEvents A_fin As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents output_records2 As System.Windows.Forms.ComboBox
    Friend WithEvents output_records1 As System.Windows.Forms.ComboBox
    Friend WithEvents A_year As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents a_records0 As System.Windows.Forms.RadioButton
    Friend WithEvents a_records2 As System.Windows.Forms.RadioButton
    Friend WithEvents a_records1 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents weekly_serial As System.Windows.Forms.RadioButton
    Friend WithEvents weekly_date As System.Windows.Forms.RadioButton
    Friend WithEvents date_label As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents weekly_quote As System.Windows.Forms.RadioButton
    Friend WithEvents weekly_comma As System.Windows.Forms.RadioButton
    Friend WithEvents ShapeContainer3 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape3 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents mailing_quote As System.Windows.Forms.RadioButton
    Friend WithEvents mailing_comma As System.Windows.Forms.RadioButton
    Friend WithEvents ShapeContainer4 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape4 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Description As System.Windows.Forms.Label
    Friend WithEvents btn_add_reports As System.Windows.Forms.Button
    Friend WithEvents Include_Report As System.Windows.Forms.CheckBox
    Friend WithEvents Getting_Started_Menu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btn_untag As System.Windows.Forms.Button
    Friend WithEvents btn_tag As System.Windows.Forms.Button
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
End Class
