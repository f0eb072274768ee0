Partial Class Custom_Directory
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Custom_Directory))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpContentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpIndexToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Getting_Started_Menu = New System.Windows.Forms.ToolStripMenuItem()
        Me.FenviVioManualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.AboutFenviVioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton_Close = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_New = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_open = New System.Windows.Forms.ToolStripButton()
        Me.Save_dropdown_menu = New System.Windows.Forms.ToolStripDropDownButton()
        Me.Custom_Save_Record = New System.Windows.Forms.ToolStripMenuItem()
        Me.Custom_Save_As = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_preview = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripDropDownButton_Toolbox = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripMenuItem_Family = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_Groups = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_QuickDate = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem_Scribble = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem_Manual = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem_Navigate = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_Exit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripButton_Help = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator_Alignment = New System.Windows.Forms.ToolStripSeparator()
        Me.tool_send_to_front = New System.Windows.Forms.ToolStripButton()
        Me.tool_send_to_back = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tool_location = New System.Windows.Forms.ToolStripButton()
        Me.Tool_Alignment = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1_All_Font = New System.Windows.Forms.ToolStripButton()
        Me.H_Scroll = New System.Windows.Forms.HScrollBar()
        Me.V_Scroll = New System.Windows.Forms.VScrollBar()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Refresh_button = New System.Windows.Forms.Button()
        Me.Z_Order = New System.Windows.Forms.ListBox()
        Me.Co_ordinate_label = New System.Windows.Forms.Label()
        Me.btn_Hline = New System.Windows.Forms.Button()
        Me.btn_label = New System.Windows.Forms.Button()
        Me.Btn_Border = New System.Windows.Forms.Button()
        Me.btn_Vline = New System.Windows.Forms.Button()
        Me.btn_object = New System.Windows.Forms.Button()
        Me.btn_Page = New System.Windows.Forms.Button()
        Me.btn_properties = New System.Windows.Forms.Button()
        Me.btn_remove = New System.Windows.Forms.Button()
        Me.Btn_left = New System.Windows.Forms.Button()
        Me.Btn_right = New System.Windows.Forms.Button()
        Me.Btn_down = New System.Windows.Forms.Button()
        Me.btn_up = New System.Windows.Forms.Button()
        Me.Work_page = New System.Windows.Forms.Panel()
        Me.Work_Area = New System.Windows.Forms.Panel()
        Me.Objects108 = New System.Windows.Forms.Label()
        Me.Objects107 = New System.Windows.Forms.Label()
        Me.Objects106 = New System.Windows.Forms.Label()
        Me.Objects105 = New System.Windows.Forms.Label()
        Me.Objects104 = New System.Windows.Forms.Label()
        Me.Objects103 = New System.Windows.Forms.Label()
        Me.Objects102 = New System.Windows.Forms.Label()
        Me.Objects101 = New System.Windows.Forms.Label()
        Me.Objects100 = New System.Windows.Forms.Label()
        Me.Objects99 = New System.Windows.Forms.Label()
        Me.Objects98 = New System.Windows.Forms.Label()
        Me.Objects97 = New System.Windows.Forms.Label()
        Me.Objects96 = New System.Windows.Forms.Label()
        Me.Objects95 = New System.Windows.Forms.Label()
        Me.Objects94 = New System.Windows.Forms.Label()
        Me.Objects93 = New System.Windows.Forms.Label()
        Me.Objects92 = New System.Windows.Forms.Label()
        Me.Objects90 = New System.Windows.Forms.Label()
        Me.Objects91 = New System.Windows.Forms.Label()
        Me.Objects89 = New System.Windows.Forms.Label()
        Me.Objects88 = New System.Windows.Forms.Label()
        Me.Objects87 = New System.Windows.Forms.Label()
        Me.Objects86 = New System.Windows.Forms.Label()
        Me.Objects85 = New System.Windows.Forms.Label()
        Me.Objects84 = New System.Windows.Forms.Label()
        Me.Objects83 = New System.Windows.Forms.Label()
        Me.Objects82 = New System.Windows.Forms.Label()
        Me.snap_live_H = New System.Windows.Forms.Label()
        Me.snap_live_V = New System.Windows.Forms.Label()
        Me.Objects41 = New System.Windows.Forms.Label()
        Me.Objects40 = New System.Windows.Forms.Label()
        Me.Objects39 = New System.Windows.Forms.Label()
        Me.Objects38 = New System.Windows.Forms.Label()
        Me.Objects37 = New System.Windows.Forms.Label()
        Me.Objects36 = New System.Windows.Forms.Label()
        Me.Objects35 = New System.Windows.Forms.Label()
        Me.Objects34 = New System.Windows.Forms.Label()
        Me.Objects33 = New System.Windows.Forms.Label()
        Me.Objects32 = New System.Windows.Forms.Label()
        Me.Objects81 = New System.Windows.Forms.Label()
        Me.Objects80 = New System.Windows.Forms.Label()
        Me.Objects79 = New System.Windows.Forms.Label()
        Me.Objects78 = New System.Windows.Forms.Label()
        Me.Objects77 = New System.Windows.Forms.Label()
        Me.Objects76 = New System.Windows.Forms.Label()
        Me.Objects75 = New System.Windows.Forms.Label()
        Me.Objects74 = New System.Windows.Forms.Label()
        Me.Objects73 = New System.Windows.Forms.Label()
        Me.Objects72 = New System.Windows.Forms.Label()
        Me.Objects61 = New System.Windows.Forms.Label()
        Me.Objects60 = New System.Windows.Forms.Label()
        Me.Objects59 = New System.Windows.Forms.Label()
        Me.Objects58 = New System.Windows.Forms.Label()
        Me.Objects57 = New System.Windows.Forms.Label()
        Me.Objects56 = New System.Windows.Forms.Label()
        Me.Objects55 = New System.Windows.Forms.Label()
        Me.Objects53 = New System.Windows.Forms.Label()
        Me.Objects52 = New System.Windows.Forms.Label()
        Me.Objects51 = New System.Windows.Forms.Label()
        Me.Objects21 = New System.Windows.Forms.Label()
        Me.Objects20 = New System.Windows.Forms.Label()
        Me.Objects19 = New System.Windows.Forms.Label()
        Me.Objects18 = New System.Windows.Forms.Label()
        Me.Objects17 = New System.Windows.Forms.Label()
        Me.Objects16 = New System.Windows.Forms.Label()
        Me.Objects4 = New System.Windows.Forms.Label()
        Me.Objects3 = New System.Windows.Forms.Label()
        Me.Objects31 = New System.Windows.Forms.Label()
        Me.Objects30 = New System.Windows.Forms.Label()
        Me.Objects29 = New System.Windows.Forms.Label()
        Me.Objects28 = New System.Windows.Forms.Label()
        Me.Objects27 = New System.Windows.Forms.Label()
        Me.Objects26 = New System.Windows.Forms.Label()
        Me.Objects25 = New System.Windows.Forms.Label()
        Me.Objects24 = New System.Windows.Forms.Label()
        Me.Objects23 = New System.Windows.Forms.Label()
        Me.Objects22 = New System.Windows.Forms.Label()
        Me.Objects15 = New System.Windows.Forms.Label()
        Me.Objects14 = New System.Windows.Forms.Label()
        Me.Objects13 = New System.Windows.Forms.Label()
        Me.Objects12 = New System.Windows.Forms.Label()
        Me.Objects11 = New System.Windows.Forms.Label()
        Me.Objects10 = New System.Windows.Forms.Label()
        Me.Objects71 = New System.Windows.Forms.Label()
        Me.Objects70 = New System.Windows.Forms.Label()
        Me.Objects69 = New System.Windows.Forms.Label()
        Me.Objects68 = New System.Windows.Forms.Label()
        Me.Objects67 = New System.Windows.Forms.Label()
        Me.Objects66 = New System.Windows.Forms.Label()
        Me.Objects65 = New System.Windows.Forms.Label()
        Me.Objects64 = New System.Windows.Forms.Label()
        Me.Objects63 = New System.Windows.Forms.Label()
        Me.Objects50 = New System.Windows.Forms.Label()
        Me.Objects54 = New System.Windows.Forms.Label()
        Me.Objects49 = New System.Windows.Forms.Label()
        Me.Objects48 = New System.Windows.Forms.Label()
        Me.Objects47 = New System.Windows.Forms.Label()
        Me.Objects46 = New System.Windows.Forms.Label()
        Me.Objects45 = New System.Windows.Forms.Label()
        Me.Objects44 = New System.Windows.Forms.Label()
        Me.Objects43 = New System.Windows.Forms.Label()
        Me.Objects9 = New System.Windows.Forms.Label()
        Me.Objects8 = New System.Windows.Forms.Label()
        Me.Objects7 = New System.Windows.Forms.Label()
        Me.Objects6 = New System.Windows.Forms.Label()
        Me.Objects5 = New System.Windows.Forms.Label()
        Me.Objects62 = New System.Windows.Forms.Label()
        Me.Objects1 = New System.Windows.Forms.Label()
        Me.Objects2 = New System.Windows.Forms.Label()
        Me.Objects42 = New System.Windows.Forms.Label()
        Me.Ruler = New System.Windows.Forms.PictureBox()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Work_page.SuspendLayout()
        Me.Work_Area.SuspendLayout()
        CType(Me.Ruler, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitToolStripMenuItem, Me.ToolStripSeparator2, Me.DeleteToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(107, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(104, 6)
        '
        'DeleteToolStripMenuItem
        '
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.Size = New System.Drawing.Size(107, 22)
        Me.DeleteToolStripMenuItem.Text = "Delete"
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
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton_Close, Me.ToolStripSeparator5, Me.ToolStripButton_New, Me.ToolStripButton_open, Me.Save_dropdown_menu, Me.ToolStripSeparator1, Me.ToolStripButton_preview, Me.ToolStripSeparator4, Me.ToolStripDropDownButton_Toolbox, Me.ToolStripButton_Help, Me.ToolStripSeparator_Alignment, Me.tool_send_to_front, Me.tool_send_to_back, Me.ToolStripSeparator3, Me.tool_location, Me.Tool_Alignment, Me.ToolStripButton1_All_Font})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1008, 54)
        Me.ToolStrip1.TabIndex = 59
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
        'ToolStripButton_New
        '
        Me.ToolStripButton_New.AutoSize = False
        Me.ToolStripButton_New.Enabled = False
        Me.ToolStripButton_New.Image = CType(resources.GetObject("ToolStripButton_New.Image"), System.Drawing.Image)
        Me.ToolStripButton_New.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_New.Name = "ToolStripButton_New"
        Me.ToolStripButton_New.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_New.Text = "&New"
        Me.ToolStripButton_New.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton_open
        '
        Me.ToolStripButton_open.AutoSize = False
        Me.ToolStripButton_open.Image = CType(resources.GetObject("ToolStripButton_open.Image"), System.Drawing.Image)
        Me.ToolStripButton_open.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_open.Name = "ToolStripButton_open"
        Me.ToolStripButton_open.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_open.Text = "&Open"
        Me.ToolStripButton_open.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Save_dropdown_menu
        '
        Me.Save_dropdown_menu.AutoSize = False
        Me.Save_dropdown_menu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Custom_Save_Record, Me.Custom_Save_As})
        Me.Save_dropdown_menu.Enabled = False
        Me.Save_dropdown_menu.Image = CType(resources.GetObject("Save_dropdown_menu.Image"), System.Drawing.Image)
        Me.Save_dropdown_menu.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Save_dropdown_menu.Name = "Save_dropdown_menu"
        Me.Save_dropdown_menu.ShowDropDownArrow = False
        Me.Save_dropdown_menu.Size = New System.Drawing.Size(58, 51)
        Me.Save_dropdown_menu.Text = "Sa&ve"
        Me.Save_dropdown_menu.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Custom_Save_Record
        '
        Me.Custom_Save_Record.Image = CType(resources.GetObject("Custom_Save_Record.Image"), System.Drawing.Image)
        Me.Custom_Save_Record.Name = "Custom_Save_Record"
        Me.Custom_Save_Record.Size = New System.Drawing.Size(123, 22)
        Me.Custom_Save_Record.Text = "Save"
        '
        'Custom_Save_As
        '
        Me.Custom_Save_As.Image = CType(resources.GetObject("Custom_Save_As.Image"), System.Drawing.Image)
        Me.Custom_Save_As.Name = "Custom_Save_As"
        Me.Custom_Save_As.Size = New System.Drawing.Size(123, 22)
        Me.Custom_Save_As.Text = "Save As..."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripButton_preview
        '
        Me.ToolStripButton_preview.AutoSize = False
        Me.ToolStripButton_preview.Enabled = False
        Me.ToolStripButton_preview.Image = CType(resources.GetObject("ToolStripButton_preview.Image"), System.Drawing.Image)
        Me.ToolStripButton_preview.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_preview.Name = "ToolStripButton_preview"
        Me.ToolStripButton_preview.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_preview.Text = "&Preview"
        Me.ToolStripButton_preview.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripDropDownButton_Toolbox
        '
        Me.ToolStripDropDownButton_Toolbox.AutoSize = False
        Me.ToolStripDropDownButton_Toolbox.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_Family, Me.ToolStripMenuItem_Groups, Me.ToolStripMenuItem_QuickDate, Me.ToolStripSeparator9, Me.ToolStripMenuItem4, Me.ToolStripSeparator6, Me.ToolStripMenuItem_Scribble, Me.ToolStripSeparator10, Me.ToolStripMenuItem_Manual, Me.ToolStripMenuItem6, Me.ToolStripSeparator12, Me.ToolStripMenuItem_Navigate, Me.ToolStripMenuItem_Exit})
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
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(216, 6)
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
        'ToolStripSeparator_Alignment
        '
        Me.ToolStripSeparator_Alignment.Margin = New System.Windows.Forms.Padding(250, 0, 0, 0)
        Me.ToolStripSeparator_Alignment.Name = "ToolStripSeparator_Alignment"
        Me.ToolStripSeparator_Alignment.Size = New System.Drawing.Size(6, 54)
        '
        'tool_send_to_front
        '
        Me.tool_send_to_front.AutoSize = False
        Me.tool_send_to_front.Enabled = False
        Me.tool_send_to_front.Image = CType(resources.GetObject("tool_send_to_front.Image"), System.Drawing.Image)
        Me.tool_send_to_front.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tool_send_to_front.Name = "tool_send_to_front"
        Me.tool_send_to_front.Size = New System.Drawing.Size(58, 51)
        Me.tool_send_to_front.Text = "&Front"
        Me.tool_send_to_front.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tool_send_to_front.ToolTipText = "Bring object to front"
        '
        'tool_send_to_back
        '
        Me.tool_send_to_back.AutoSize = False
        Me.tool_send_to_back.Enabled = False
        Me.tool_send_to_back.Image = CType(resources.GetObject("tool_send_to_back.Image"), System.Drawing.Image)
        Me.tool_send_to_back.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tool_send_to_back.Name = "tool_send_to_back"
        Me.tool_send_to_back.Size = New System.Drawing.Size(58, 51)
        Me.tool_send_to_back.Text = "Bac&k"
        Me.tool_send_to_back.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tool_send_to_back.ToolTipText = "Send object to back"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 54)
        '
        'tool_location
        '
        Me.tool_location.AutoSize = False
        Me.tool_location.Enabled = False
        Me.tool_location.Image = CType(resources.GetObject("tool_location.Image"), System.Drawing.Image)
        Me.tool_location.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tool_location.Name = "tool_location"
        Me.tool_location.Size = New System.Drawing.Size(58, 51)
        Me.tool_location.Text = "&Location"
        Me.tool_location.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tool_location.ToolTipText = "Data entry to set object position"
        '
        'Tool_Alignment
        '
        Me.Tool_Alignment.AutoSize = False
        Me.Tool_Alignment.Enabled = False
        Me.Tool_Alignment.Image = CType(resources.GetObject("Tool_Alignment.Image"), System.Drawing.Image)
        Me.Tool_Alignment.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tool_Alignment.Name = "Tool_Alignment"
        Me.Tool_Alignment.Size = New System.Drawing.Size(62, 51)
        Me.Tool_Alignment.Text = "&Alignment"
        Me.Tool_Alignment.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Tool_Alignment.ToolTipText = "Align ojects to a selected object"
        '
        'ToolStripButton1_All_Font
        '
        Me.ToolStripButton1_All_Font.AutoSize = False
        Me.ToolStripButton1_All_Font.Enabled = False
        Me.ToolStripButton1_All_Font.Image = CType(resources.GetObject("ToolStripButton1_All_Font.Image"), System.Drawing.Image)
        Me.ToolStripButton1_All_Font.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1_All_Font.Name = "ToolStripButton1_All_Font"
        Me.ToolStripButton1_All_Font.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton1_All_Font.Text = "All &Font"
        Me.ToolStripButton1_All_Font.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolStripButton1_All_Font.ToolTipText = "Set the properties for all objects"
        '
        'H_Scroll
        '
        Me.H_Scroll.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.H_Scroll.Enabled = False
        Me.H_Scroll.Location = New System.Drawing.Point(153, 670)
        Me.H_Scroll.Name = "H_Scroll"
        Me.H_Scroll.Size = New System.Drawing.Size(855, 21)
        Me.H_Scroll.TabIndex = 12
        '
        'V_Scroll
        '
        Me.V_Scroll.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.V_Scroll.Enabled = False
        Me.V_Scroll.Location = New System.Drawing.Point(987, 78)
        Me.V_Scroll.Maximum = 1000
        Me.V_Scroll.Name = "V_Scroll"
        Me.V_Scroll.Size = New System.Drawing.Size(21, 593)
        Me.V_Scroll.SmallChange = 10
        Me.V_Scroll.TabIndex = 13
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.Panel2.Controls.Add(Me.Panel1)
        Me.Panel2.Controls.Add(Me.Refresh_button)
        Me.Panel2.Controls.Add(Me.Z_Order)
        Me.Panel2.Controls.Add(Me.Co_ordinate_label)
        Me.Panel2.Controls.Add(Me.btn_Hline)
        Me.Panel2.Controls.Add(Me.btn_label)
        Me.Panel2.Controls.Add(Me.Btn_Border)
        Me.Panel2.Controls.Add(Me.btn_Vline)
        Me.Panel2.Controls.Add(Me.btn_object)
        Me.Panel2.Controls.Add(Me.btn_Page)
        Me.Panel2.Controls.Add(Me.btn_properties)
        Me.Panel2.Controls.Add(Me.btn_remove)
        Me.Panel2.Controls.Add(Me.Btn_left)
        Me.Panel2.Controls.Add(Me.Btn_right)
        Me.Panel2.Controls.Add(Me.Btn_down)
        Me.Panel2.Controls.Add(Me.btn_up)
        Me.Panel2.Location = New System.Drawing.Point(-3, 78)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(156, 614)
        Me.Panel2.TabIndex = 66
        '
        'Panel1
        '
        Me.Panel1.Location = New System.Drawing.Point(32, 118)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(89, 20)
        Me.Panel1.TabIndex = 116
        '
        'Refresh_button
        '
        Me.Refresh_button.Location = New System.Drawing.Point(38, 118)
        Me.Refresh_button.Name = "Refresh_button"
        Me.Refresh_button.Size = New System.Drawing.Size(76, 17)
        Me.Refresh_button.TabIndex = 113
        Me.Refresh_button.Text = "class refresh"
        Me.Refresh_button.UseVisualStyleBackColor = True
        '
        'Z_Order
        '
        Me.Z_Order.FormattingEnabled = True
        Me.Z_Order.Location = New System.Drawing.Point(38, 498)
        Me.Z_Order.Name = "Z_Order"
        Me.Z_Order.Size = New System.Drawing.Size(83, 43)
        Me.Z_Order.Sorted = True
        Me.Z_Order.TabIndex = 112
        Me.Z_Order.Visible = False
        '
        'Co_ordinate_label
        '
        Me.Co_ordinate_label.BackColor = System.Drawing.SystemColors.Control
        Me.Co_ordinate_label.Location = New System.Drawing.Point(24, 13)
        Me.Co_ordinate_label.Name = "Co_ordinate_label"
        Me.Co_ordinate_label.Size = New System.Drawing.Size(109, 16)
        Me.Co_ordinate_label.TabIndex = 69
        Me.Co_ordinate_label.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btn_Hline
        '
        Me.btn_Hline.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Hline.Image = CType(resources.GetObject("btn_Hline.Image"), System.Drawing.Image)
        Me.btn_Hline.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Hline.Location = New System.Drawing.Point(23, 346)
        Me.btn_Hline.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_Hline.Name = "btn_Hline"
        Me.btn_Hline.Size = New System.Drawing.Size(110, 43)
        Me.btn_Hline.TabIndex = 4
        Me.btn_Hline.Text = "H Line"
        Me.btn_Hline.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Hline.UseVisualStyleBackColor = True
        '
        'btn_label
        '
        Me.btn_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_label.Image = CType(resources.GetObject("btn_label.Image"), System.Drawing.Image)
        Me.btn_label.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_label.Location = New System.Drawing.Point(23, 244)
        Me.btn_label.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_label.Name = "btn_label"
        Me.btn_label.Size = New System.Drawing.Size(110, 43)
        Me.btn_label.TabIndex = 2
        Me.btn_label.Text = "Label"
        Me.btn_label.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_label.UseVisualStyleBackColor = True
        '
        'Btn_Border
        '
        Me.Btn_Border.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Border.Image = CType(resources.GetObject("Btn_Border.Image"), System.Drawing.Image)
        Me.Btn_Border.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Border.Location = New System.Drawing.Point(23, 397)
        Me.Btn_Border.Margin = New System.Windows.Forms.Padding(4)
        Me.Btn_Border.Name = "Btn_Border"
        Me.Btn_Border.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Border.TabIndex = 5
        Me.Btn_Border.Text = "Frame"
        Me.Btn_Border.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Border.UseVisualStyleBackColor = True
        '
        'btn_Vline
        '
        Me.btn_Vline.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Vline.Image = CType(resources.GetObject("btn_Vline.Image"), System.Drawing.Image)
        Me.btn_Vline.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Vline.Location = New System.Drawing.Point(23, 295)
        Me.btn_Vline.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_Vline.Name = "btn_Vline"
        Me.btn_Vline.Size = New System.Drawing.Size(110, 43)
        Me.btn_Vline.TabIndex = 3
        Me.btn_Vline.Text = "V Line"
        Me.btn_Vline.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Vline.UseVisualStyleBackColor = True
        '
        'btn_object
        '
        Me.btn_object.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_object.Image = CType(resources.GetObject("btn_object.Image"), System.Drawing.Image)
        Me.btn_object.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_object.Location = New System.Drawing.Point(23, 193)
        Me.btn_object.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_object.Name = "btn_object"
        Me.btn_object.Size = New System.Drawing.Size(110, 43)
        Me.btn_object.TabIndex = 1
        Me.btn_object.Text = "Objects"
        Me.btn_object.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_object.UseVisualStyleBackColor = True
        '
        'btn_Page
        '
        Me.btn_Page.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Page.Image = CType(resources.GetObject("btn_Page.Image"), System.Drawing.Image)
        Me.btn_Page.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Page.Location = New System.Drawing.Point(23, 142)
        Me.btn_Page.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_Page.Name = "btn_Page"
        Me.btn_Page.Size = New System.Drawing.Size(110, 43)
        Me.btn_Page.TabIndex = 0
        Me.btn_Page.Text = "Page"
        Me.btn_Page.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Page.UseVisualStyleBackColor = True
        '
        'btn_properties
        '
        Me.btn_properties.Enabled = False
        Me.btn_properties.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_properties.Image = CType(resources.GetObject("btn_properties.Image"), System.Drawing.Image)
        Me.btn_properties.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_properties.Location = New System.Drawing.Point(23, 448)
        Me.btn_properties.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_properties.Name = "btn_properties"
        Me.btn_properties.Size = New System.Drawing.Size(110, 43)
        Me.btn_properties.TabIndex = 6
        Me.btn_properties.Text = "Properties"
        Me.btn_properties.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_properties.UseVisualStyleBackColor = True
        '
        'btn_remove
        '
        Me.btn_remove.Enabled = False
        Me.btn_remove.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_remove.Image = CType(resources.GetObject("btn_remove.Image"), System.Drawing.Image)
        Me.btn_remove.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_remove.Location = New System.Drawing.Point(24, 550)
        Me.btn_remove.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_remove.Name = "btn_remove"
        Me.btn_remove.Size = New System.Drawing.Size(110, 43)
        Me.btn_remove.TabIndex = 7
        Me.btn_remove.Text = "Remove"
        Me.btn_remove.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_remove.UseVisualStyleBackColor = True
        '
        'Btn_left
        '
        Me.Btn_left.Enabled = False
        Me.Btn_left.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_left.Image = CType(resources.GetObject("Btn_left.Image"), System.Drawing.Image)
        Me.Btn_left.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_left.Location = New System.Drawing.Point(23, 53)
        Me.Btn_left.Name = "Btn_left"
        Me.Btn_left.Size = New System.Drawing.Size(33, 35)
        Me.Btn_left.TabIndex = 10
        Me.Btn_left.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_left.UseVisualStyleBackColor = True
        '
        'Btn_right
        '
        Me.Btn_right.Enabled = False
        Me.Btn_right.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_right.Image = CType(resources.GetObject("Btn_right.Image"), System.Drawing.Image)
        Me.Btn_right.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_right.Location = New System.Drawing.Point(100, 53)
        Me.Btn_right.Name = "Btn_right"
        Me.Btn_right.Size = New System.Drawing.Size(33, 35)
        Me.Btn_right.TabIndex = 11
        Me.Btn_right.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_right.UseVisualStyleBackColor = True
        '
        'Btn_down
        '
        Me.Btn_down.Enabled = False
        Me.Btn_down.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_down.Image = CType(resources.GetObject("Btn_down.Image"), System.Drawing.Image)
        Me.Btn_down.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_down.Location = New System.Drawing.Point(62, 77)
        Me.Btn_down.Name = "Btn_down"
        Me.Btn_down.Size = New System.Drawing.Size(33, 35)
        Me.Btn_down.TabIndex = 9
        Me.Btn_down.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_down.UseVisualStyleBackColor = True
        '
        'btn_up
        '
        Me.btn_up.Enabled = False
        Me.btn_up.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_up.Image = CType(resources.GetObject("btn_up.Image"), System.Drawing.Image)
        Me.btn_up.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_up.Location = New System.Drawing.Point(62, 36)
        Me.btn_up.Name = "btn_up"
        Me.btn_up.Size = New System.Drawing.Size(33, 35)
        Me.btn_up.TabIndex = 8
        Me.btn_up.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_up.UseVisualStyleBackColor = True
        '
        'Work_page
        '
        Me.Work_page.BackColor = System.Drawing.Color.LightGray
        Me.Work_page.Controls.Add(Me.Work_Area)
        Me.Work_page.Location = New System.Drawing.Point(152, 92)
        Me.Work_page.Name = "Work_page"
        Me.Work_page.Size = New System.Drawing.Size(844, 621)
        Me.Work_page.TabIndex = 67
        '
        'Work_Area
        '
        Me.Work_Area.BackColor = System.Drawing.Color.White
        Me.Work_Area.Controls.Add(Me.Objects108)
        Me.Work_Area.Controls.Add(Me.Objects107)
        Me.Work_Area.Controls.Add(Me.Objects106)
        Me.Work_Area.Controls.Add(Me.Objects105)
        Me.Work_Area.Controls.Add(Me.Objects104)
        Me.Work_Area.Controls.Add(Me.Objects103)
        Me.Work_Area.Controls.Add(Me.Objects102)
        Me.Work_Area.Controls.Add(Me.Objects101)
        Me.Work_Area.Controls.Add(Me.Objects100)
        Me.Work_Area.Controls.Add(Me.Objects99)
        Me.Work_Area.Controls.Add(Me.Objects98)
        Me.Work_Area.Controls.Add(Me.Objects97)
        Me.Work_Area.Controls.Add(Me.Objects96)
        Me.Work_Area.Controls.Add(Me.Objects95)
        Me.Work_Area.Controls.Add(Me.Objects94)
        Me.Work_Area.Controls.Add(Me.Objects93)
        Me.Work_Area.Controls.Add(Me.Objects92)
        Me.Work_Area.Controls.Add(Me.Objects90)
        Me.Work_Area.Controls.Add(Me.Objects91)
        Me.Work_Area.Controls.Add(Me.Objects89)
        Me.Work_Area.Controls.Add(Me.Objects88)
        Me.Work_Area.Controls.Add(Me.Objects87)
        Me.Work_Area.Controls.Add(Me.Objects86)
        Me.Work_Area.Controls.Add(Me.Objects85)
        Me.Work_Area.Controls.Add(Me.Objects84)
        Me.Work_Area.Controls.Add(Me.Objects83)
        Me.Work_Area.Controls.Add(Me.Objects82)
        Me.Work_Area.Controls.Add(Me.snap_live_H)
        Me.Work_Area.Controls.Add(Me.snap_live_V)
        Me.Work_Area.Controls.Add(Me.Objects41)
        Me.Work_Area.Controls.Add(Me.Objects40)
        Me.Work_Area.Controls.Add(Me.Objects39)
        Me.Work_Area.Controls.Add(Me.Objects38)
        Me.Work_Area.Controls.Add(Me.Objects37)
        Me.Work_Area.Controls.Add(Me.Objects36)
        Me.Work_Area.Controls.Add(Me.Objects35)
        Me.Work_Area.Controls.Add(Me.Objects34)
        Me.Work_Area.Controls.Add(Me.Objects33)
        Me.Work_Area.Controls.Add(Me.Objects32)
        Me.Work_Area.Controls.Add(Me.Objects81)
        Me.Work_Area.Controls.Add(Me.Objects80)
        Me.Work_Area.Controls.Add(Me.Objects79)
        Me.Work_Area.Controls.Add(Me.Objects78)
        Me.Work_Area.Controls.Add(Me.Objects77)
        Me.Work_Area.Controls.Add(Me.Objects76)
        Me.Work_Area.Controls.Add(Me.Objects75)
        Me.Work_Area.Controls.Add(Me.Objects74)
        Me.Work_Area.Controls.Add(Me.Objects73)
        Me.Work_Area.Controls.Add(Me.Objects72)
        Me.Work_Area.Controls.Add(Me.Objects61)
        Me.Work_Area.Controls.Add(Me.Objects60)
        Me.Work_Area.Controls.Add(Me.Objects59)
        Me.Work_Area.Controls.Add(Me.Objects58)
        Me.Work_Area.Controls.Add(Me.Objects57)
        Me.Work_Area.Controls.Add(Me.Objects56)
        Me.Work_Area.Controls.Add(Me.Objects55)
        Me.Work_Area.Controls.Add(Me.Objects53)
        Me.Work_Area.Controls.Add(Me.Objects52)
        Me.Work_Area.Controls.Add(Me.Objects51)
        Me.Work_Area.Controls.Add(Me.Objects21)
        Me.Work_Area.Controls.Add(Me.Objects20)
        Me.Work_Area.Controls.Add(Me.Objects19)
        Me.Work_Area.Controls.Add(Me.Objects18)
        Me.Work_Area.Controls.Add(Me.Objects17)
        Me.Work_Area.Controls.Add(Me.Objects16)
        Me.Work_Area.Controls.Add(Me.Objects4)
        Me.Work_Area.Controls.Add(Me.Objects3)
        Me.Work_Area.Controls.Add(Me.Objects31)
        Me.Work_Area.Controls.Add(Me.Objects30)
        Me.Work_Area.Controls.Add(Me.Objects29)
        Me.Work_Area.Controls.Add(Me.Objects28)
        Me.Work_Area.Controls.Add(Me.Objects27)
        Me.Work_Area.Controls.Add(Me.Objects26)
        Me.Work_Area.Controls.Add(Me.Objects25)
        Me.Work_Area.Controls.Add(Me.Objects24)
        Me.Work_Area.Controls.Add(Me.Objects23)
        Me.Work_Area.Controls.Add(Me.Objects22)
        Me.Work_Area.Controls.Add(Me.Objects15)
        Me.Work_Area.Controls.Add(Me.Objects14)
        Me.Work_Area.Controls.Add(Me.Objects13)
        Me.Work_Area.Controls.Add(Me.Objects12)
        Me.Work_Area.Controls.Add(Me.Objects11)
        Me.Work_Area.Controls.Add(Me.Objects10)
        Me.Work_Area.Controls.Add(Me.Objects71)
        Me.Work_Area.Controls.Add(Me.Objects70)
        Me.Work_Area.Controls.Add(Me.Objects69)
        Me.Work_Area.Controls.Add(Me.Objects68)
        Me.Work_Area.Controls.Add(Me.Objects67)
        Me.Work_Area.Controls.Add(Me.Objects66)
        Me.Work_Area.Controls.Add(Me.Objects65)
        Me.Work_Area.Controls.Add(Me.Objects64)
        Me.Work_Area.Controls.Add(Me.Objects63)
        Me.Work_Area.Controls.Add(Me.Objects50)
        Me.Work_Area.Controls.Add(Me.Objects54)
        Me.Work_Area.Controls.Add(Me.Objects49)
        Me.Work_Area.Controls.Add(Me.Objects48)
        Me.Work_Area.Controls.Add(Me.Objects47)
        Me.Work_Area.Controls.Add(Me.Objects46)
        Me.Work_Area.Controls.Add(Me.Objects45)
        Me.Work_Area.Controls.Add(Me.Objects44)
        Me.Work_Area.Controls.Add(Me.Objects43)
        Me.Work_Area.Controls.Add(Me.Objects9)
        Me.Work_Area.Controls.Add(Me.Objects8)
        Me.Work_Area.Controls.Add(Me.Objects7)
        Me.Work_Area.Controls.Add(Me.Objects6)
        Me.Work_Area.Controls.Add(Me.Objects5)
        Me.Work_Area.Controls.Add(Me.Objects62)
        Me.Work_Area.Controls.Add(Me.Objects1)
        Me.Work_Area.Controls.Add(Me.Objects2)
        Me.Work_Area.Controls.Add(Me.Objects42)
        Me.Work_Area.Location = New System.Drawing.Point(16, 22)
        Me.Work_Area.Name = "Work_Area"
        Me.Work_Area.Size = New System.Drawing.Size(844, 599)
        Me.Work_Area.TabIndex = 64
        '
        'Objects108
        '
        Me.Objects108.BackColor = System.Drawing.Color.White
        Me.Objects108.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects108.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects108.Location = New System.Drawing.Point(122, 76)
        Me.Objects108.Name = "Objects108"
        Me.Objects108.Size = New System.Drawing.Size(149, 20)
        Me.Objects108.TabIndex = 140
        Me.Objects108.Tag = "108"
        Me.Objects108.Text = "End Date for Receipt"
        Me.Objects108.Visible = False
        '
        'Objects107
        '
        Me.Objects107.BackColor = System.Drawing.Color.White
        Me.Objects107.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects107.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects107.Location = New System.Drawing.Point(122, 50)
        Me.Objects107.Name = "Objects107"
        Me.Objects107.Size = New System.Drawing.Size(149, 20)
        Me.Objects107.TabIndex = 139
        Me.Objects107.Tag = "107"
        Me.Objects107.Text = "Start Date for Receipt"
        Me.Objects107.Visible = False
        '
        'Objects106
        '
        Me.Objects106.BackColor = System.Drawing.Color.White
        Me.Objects106.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects106.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects106.Location = New System.Drawing.Point(122, 25)
        Me.Objects106.Name = "Objects106"
        Me.Objects106.Size = New System.Drawing.Size(124, 20)
        Me.Objects106.TabIndex = 138
        Me.Objects106.Tag = "106"
        Me.Objects106.Text = "Receipt Amount"
        Me.Objects106.Visible = False
        '
        'Objects105
        '
        Me.Objects105.BackColor = System.Drawing.Color.White
        Me.Objects105.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects105.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects105.Location = New System.Drawing.Point(261, 519)
        Me.Objects105.Name = "Objects105"
        Me.Objects105.Size = New System.Drawing.Size(264, 20)
        Me.Objects105.TabIndex = 137
        Me.Objects105.Tag = "105"
        Me.Objects105.Text = "Sub Report (At the end of Section)"
        Me.Objects105.Visible = False
        '
        'Objects104
        '
        Me.Objects104.BackColor = System.Drawing.Color.White
        Me.Objects104.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects104.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects104.Location = New System.Drawing.Point(261, 490)
        Me.Objects104.Name = "Objects104"
        Me.Objects104.Size = New System.Drawing.Size(264, 20)
        Me.Objects104.TabIndex = 136
        Me.Objects104.Tag = "104"
        Me.Objects104.Text = "Sub Report (Within Data Section)"
        Me.Objects104.Visible = False
        '
        'Objects103
        '
        Me.Objects103.BackColor = System.Drawing.Color.White
        Me.Objects103.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects103.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects103.Location = New System.Drawing.Point(261, 457)
        Me.Objects103.Name = "Objects103"
        Me.Objects103.Size = New System.Drawing.Size(264, 20)
        Me.Objects103.TabIndex = 135
        Me.Objects103.Tag = "103"
        Me.Objects103.Text = "Page Footer"
        Me.Objects103.Visible = False
        '
        'Objects102
        '
        Me.Objects102.BackColor = System.Drawing.Color.White
        Me.Objects102.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects102.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects102.Location = New System.Drawing.Point(261, 429)
        Me.Objects102.Name = "Objects102"
        Me.Objects102.Size = New System.Drawing.Size(264, 20)
        Me.Objects102.TabIndex = 134
        Me.Objects102.Tag = "102"
        Me.Objects102.Text = "Page Header"
        Me.Objects102.Visible = False
        '
        'Objects101
        '
        Me.Objects101.BackColor = System.Drawing.Color.White
        Me.Objects101.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects101.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects101.Location = New System.Drawing.Point(261, 399)
        Me.Objects101.Name = "Objects101"
        Me.Objects101.Size = New System.Drawing.Size(264, 20)
        Me.Objects101.TabIndex = 133
        Me.Objects101.Tag = "101"
        Me.Objects101.Text = "Report Header"
        Me.Objects101.Visible = False
        '
        'Objects100
        '
        Me.Objects100.BackColor = System.Drawing.Color.White
        Me.Objects100.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects100.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects100.Location = New System.Drawing.Point(225, 129)
        Me.Objects100.Name = "Objects100"
        Me.Objects100.Size = New System.Drawing.Size(145, 20)
        Me.Objects100.TabIndex = 132
        Me.Objects100.Tag = "100"
        Me.Objects100.Text = "Family Condition Status"
        Me.Objects100.Visible = False
        '
        'Objects99
        '
        Me.Objects99.BackColor = System.Drawing.Color.White
        Me.Objects99.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects99.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects99.Location = New System.Drawing.Point(50, 425)
        Me.Objects99.Name = "Objects99"
        Me.Objects99.Size = New System.Drawing.Size(145, 20)
        Me.Objects99.TabIndex = 131
        Me.Objects99.Tag = "99"
        Me.Objects99.Text = "Postal Country"
        Me.Objects99.Visible = False
        '
        'Objects98
        '
        Me.Objects98.BackColor = System.Drawing.Color.White
        Me.Objects98.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects98.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects98.Location = New System.Drawing.Point(50, 400)
        Me.Objects98.Name = "Objects98"
        Me.Objects98.Size = New System.Drawing.Size(102, 20)
        Me.Objects98.TabIndex = 130
        Me.Objects98.Tag = "98"
        Me.Objects98.Text = "Pos. State"
        Me.Objects98.Visible = False
        '
        'Objects97
        '
        Me.Objects97.BackColor = System.Drawing.Color.White
        Me.Objects97.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects97.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects97.Location = New System.Drawing.Point(50, 376)
        Me.Objects97.Name = "Objects97"
        Me.Objects97.Size = New System.Drawing.Size(124, 20)
        Me.Objects97.TabIndex = 129
        Me.Objects97.Tag = "97"
        Me.Objects97.Text = "Pos. Postcode"
        Me.Objects97.Visible = False
        '
        'Objects96
        '
        Me.Objects96.BackColor = System.Drawing.Color.White
        Me.Objects96.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects96.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects96.Location = New System.Drawing.Point(50, 353)
        Me.Objects96.Name = "Objects96"
        Me.Objects96.Size = New System.Drawing.Size(131, 20)
        Me.Objects96.TabIndex = 128
        Me.Objects96.Tag = "96"
        Me.Objects96.Text = "Postal Suburb"
        Me.Objects96.Visible = False
        '
        'Objects95
        '
        Me.Objects95.BackColor = System.Drawing.Color.White
        Me.Objects95.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects95.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects95.Location = New System.Drawing.Point(50, 327)
        Me.Objects95.Name = "Objects95"
        Me.Objects95.Size = New System.Drawing.Size(196, 20)
        Me.Objects95.TabIndex = 127
        Me.Objects95.Tag = "95"
        Me.Objects95.Text = "Postal Street Line 2"
        Me.Objects95.Visible = False
        '
        'Objects94
        '
        Me.Objects94.BackColor = System.Drawing.Color.White
        Me.Objects94.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects94.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects94.Location = New System.Drawing.Point(50, 303)
        Me.Objects94.Name = "Objects94"
        Me.Objects94.Size = New System.Drawing.Size(196, 20)
        Me.Objects94.TabIndex = 126
        Me.Objects94.Tag = "94"
        Me.Objects94.Text = "Postal Street Line 1"
        Me.Objects94.Visible = False
        '
        'Objects93
        '
        Me.Objects93.BackColor = System.Drawing.Color.White
        Me.Objects93.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects93.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects93.Location = New System.Drawing.Point(261, 232)
        Me.Objects93.Name = "Objects93"
        Me.Objects93.Size = New System.Drawing.Size(91, 20)
        Me.Objects93.TabIndex = 125
        Me.Objects93.Tag = "93"
        Me.Objects93.Text = "Map Ref."
        Me.Objects93.Visible = False
        '
        'Objects92
        '
        Me.Objects92.BackColor = System.Drawing.Color.White
        Me.Objects92.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects92.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects92.Location = New System.Drawing.Point(188, 232)
        Me.Objects92.Name = "Objects92"
        Me.Objects92.Size = New System.Drawing.Size(69, 20)
        Me.Objects92.TabIndex = 124
        Me.Objects92.Tag = "92"
        Me.Objects92.Text = "Map No."
        Me.Objects92.Visible = False
        '
        'Objects90
        '
        Me.Objects90.BackColor = System.Drawing.Color.White
        Me.Objects90.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects90.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects90.Location = New System.Drawing.Point(50, 257)
        Me.Objects90.Name = "Objects90"
        Me.Objects90.Size = New System.Drawing.Size(102, 20)
        Me.Objects90.TabIndex = 123
        Me.Objects90.Tag = "90"
        Me.Objects90.Text = "Res. State"
        Me.Objects90.Visible = False
        '
        'Objects91
        '
        Me.Objects91.BackColor = System.Drawing.Color.White
        Me.Objects91.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects91.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects91.Location = New System.Drawing.Point(50, 280)
        Me.Objects91.Name = "Objects91"
        Me.Objects91.Size = New System.Drawing.Size(145, 20)
        Me.Objects91.TabIndex = 122
        Me.Objects91.Tag = "91"
        Me.Objects91.Text = "Residential County"
        Me.Objects91.Visible = False
        '
        'Objects89
        '
        Me.Objects89.BackColor = System.Drawing.Color.White
        Me.Objects89.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects89.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects89.Location = New System.Drawing.Point(50, 232)
        Me.Objects89.Name = "Objects89"
        Me.Objects89.Size = New System.Drawing.Size(124, 20)
        Me.Objects89.TabIndex = 121
        Me.Objects89.Tag = "89"
        Me.Objects89.Text = "Res. Postcode"
        Me.Objects89.Visible = False
        '
        'Objects88
        '
        Me.Objects88.BackColor = System.Drawing.Color.White
        Me.Objects88.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects88.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects88.Location = New System.Drawing.Point(50, 207)
        Me.Objects88.Name = "Objects88"
        Me.Objects88.Size = New System.Drawing.Size(157, 20)
        Me.Objects88.TabIndex = 120
        Me.Objects88.Tag = "88"
        Me.Objects88.Text = "Residential Suburb"
        Me.Objects88.Visible = False
        '
        'Objects87
        '
        Me.Objects87.BackColor = System.Drawing.Color.White
        Me.Objects87.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects87.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects87.Location = New System.Drawing.Point(50, 181)
        Me.Objects87.Name = "Objects87"
        Me.Objects87.Size = New System.Drawing.Size(196, 20)
        Me.Objects87.TabIndex = 119
        Me.Objects87.Tag = "87"
        Me.Objects87.Text = "Residential Street Line 2"
        Me.Objects87.Visible = False
        '
        'Objects86
        '
        Me.Objects86.BackColor = System.Drawing.Color.White
        Me.Objects86.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects86.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects86.Location = New System.Drawing.Point(50, 157)
        Me.Objects86.Name = "Objects86"
        Me.Objects86.Size = New System.Drawing.Size(196, 20)
        Me.Objects86.TabIndex = 118
        Me.Objects86.Tag = "86"
        Me.Objects86.Text = "Residential Street Line 1"
        Me.Objects86.Visible = False
        '
        'Objects85
        '
        Me.Objects85.BackColor = System.Drawing.Color.White
        Me.Objects85.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects85.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects85.Location = New System.Drawing.Point(225, 103)
        Me.Objects85.Name = "Objects85"
        Me.Objects85.Size = New System.Drawing.Size(127, 20)
        Me.Objects85.TabIndex = 117
        Me.Objects85.Tag = "85"
        Me.Objects85.Text = "Family Fax"
        Me.Objects85.Visible = False
        '
        'Objects84
        '
        Me.Objects84.BackColor = System.Drawing.Color.White
        Me.Objects84.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects84.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects84.Location = New System.Drawing.Point(225, 77)
        Me.Objects84.Name = "Objects84"
        Me.Objects84.Size = New System.Drawing.Size(265, 20)
        Me.Objects84.TabIndex = 116
        Me.Objects84.Tag = "84"
        Me.Objects84.Text = "Family Email"
        Me.Objects84.Visible = False
        '
        'Objects83
        '
        Me.Objects83.BackColor = System.Drawing.Color.White
        Me.Objects83.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects83.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects83.Location = New System.Drawing.Point(225, 50)
        Me.Objects83.Name = "Objects83"
        Me.Objects83.Size = New System.Drawing.Size(127, 20)
        Me.Objects83.TabIndex = 115
        Me.Objects83.Tag = "83"
        Me.Objects83.Text = "Family Mobile"
        Me.Objects83.Visible = False
        '
        'Objects82
        '
        Me.Objects82.BackColor = System.Drawing.Color.White
        Me.Objects82.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects82.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects82.Location = New System.Drawing.Point(225, 25)
        Me.Objects82.Name = "Objects82"
        Me.Objects82.Size = New System.Drawing.Size(127, 20)
        Me.Objects82.TabIndex = 114
        Me.Objects82.Tag = "82"
        Me.Objects82.Text = "Phone"
        Me.Objects82.Visible = False
        '
        'snap_live_H
        '
        Me.snap_live_H.BackColor = System.Drawing.Color.Navy
        Me.snap_live_H.Location = New System.Drawing.Point(254, 355)
        Me.snap_live_H.Name = "snap_live_H"
        Me.snap_live_H.Size = New System.Drawing.Size(98, 1)
        Me.snap_live_H.TabIndex = 94
        Me.snap_live_H.Text = "Label1"
        Me.snap_live_H.Visible = False
        '
        'snap_live_V
        '
        Me.snap_live_V.BackColor = System.Drawing.Color.Navy
        Me.snap_live_V.Location = New System.Drawing.Point(268, 221)
        Me.snap_live_V.Name = "snap_live_V"
        Me.snap_live_V.Size = New System.Drawing.Size(1, 126)
        Me.snap_live_V.TabIndex = 93
        Me.snap_live_V.Text = "Label1"
        Me.snap_live_V.Visible = False
        '
        'Objects41
        '
        Me.Objects41.BackColor = System.Drawing.Color.White
        Me.Objects41.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects41.Location = New System.Drawing.Point(654, 210)
        Me.Objects41.Name = "Objects41"
        Me.Objects41.Size = New System.Drawing.Size(146, 22)
        Me.Objects41.TabIndex = 92
        Me.Objects41.Tag = "LABEL"
        Me.Objects41.Visible = False
        '
        'Objects40
        '
        Me.Objects40.BackColor = System.Drawing.Color.White
        Me.Objects40.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects40.Location = New System.Drawing.Point(654, 188)
        Me.Objects40.Name = "Objects40"
        Me.Objects40.Size = New System.Drawing.Size(146, 22)
        Me.Objects40.TabIndex = 91
        Me.Objects40.Tag = "LABEL"
        Me.Objects40.Visible = False
        '
        'Objects39
        '
        Me.Objects39.BackColor = System.Drawing.Color.White
        Me.Objects39.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects39.Location = New System.Drawing.Point(654, 166)
        Me.Objects39.Name = "Objects39"
        Me.Objects39.Size = New System.Drawing.Size(146, 22)
        Me.Objects39.TabIndex = 90
        Me.Objects39.Tag = "LABEL"
        Me.Objects39.Visible = False
        '
        'Objects38
        '
        Me.Objects38.BackColor = System.Drawing.Color.White
        Me.Objects38.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects38.Location = New System.Drawing.Point(654, 144)
        Me.Objects38.Name = "Objects38"
        Me.Objects38.Size = New System.Drawing.Size(146, 22)
        Me.Objects38.TabIndex = 89
        Me.Objects38.Tag = "LABEL"
        Me.Objects38.Visible = False
        '
        'Objects37
        '
        Me.Objects37.BackColor = System.Drawing.Color.White
        Me.Objects37.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects37.Location = New System.Drawing.Point(654, 122)
        Me.Objects37.Name = "Objects37"
        Me.Objects37.Size = New System.Drawing.Size(146, 22)
        Me.Objects37.TabIndex = 88
        Me.Objects37.Tag = "LABEL"
        Me.Objects37.Visible = False
        '
        'Objects36
        '
        Me.Objects36.BackColor = System.Drawing.Color.White
        Me.Objects36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects36.Location = New System.Drawing.Point(654, 100)
        Me.Objects36.Name = "Objects36"
        Me.Objects36.Size = New System.Drawing.Size(146, 22)
        Me.Objects36.TabIndex = 87
        Me.Objects36.Tag = "LABEL"
        Me.Objects36.Visible = False
        '
        'Objects35
        '
        Me.Objects35.BackColor = System.Drawing.Color.White
        Me.Objects35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects35.Location = New System.Drawing.Point(654, 78)
        Me.Objects35.Name = "Objects35"
        Me.Objects35.Size = New System.Drawing.Size(146, 22)
        Me.Objects35.TabIndex = 86
        Me.Objects35.Tag = "LABEL"
        Me.Objects35.Visible = False
        '
        'Objects34
        '
        Me.Objects34.BackColor = System.Drawing.Color.White
        Me.Objects34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects34.Location = New System.Drawing.Point(654, 56)
        Me.Objects34.Name = "Objects34"
        Me.Objects34.Size = New System.Drawing.Size(146, 22)
        Me.Objects34.TabIndex = 85
        Me.Objects34.Tag = "LABEL"
        Me.Objects34.Visible = False
        '
        'Objects33
        '
        Me.Objects33.BackColor = System.Drawing.Color.White
        Me.Objects33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects33.Location = New System.Drawing.Point(654, 34)
        Me.Objects33.Name = "Objects33"
        Me.Objects33.Size = New System.Drawing.Size(146, 22)
        Me.Objects33.TabIndex = 84
        Me.Objects33.Tag = "LABEL"
        Me.Objects33.Visible = False
        '
        'Objects32
        '
        Me.Objects32.BackColor = System.Drawing.Color.White
        Me.Objects32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects32.Location = New System.Drawing.Point(654, 12)
        Me.Objects32.Name = "Objects32"
        Me.Objects32.Size = New System.Drawing.Size(146, 22)
        Me.Objects32.TabIndex = 83
        Me.Objects32.Tag = "LABEL"
        Me.Objects32.Visible = False
        '
        'Objects81
        '
        Me.Objects81.BackColor = System.Drawing.Color.Black
        Me.Objects81.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects81.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects81.Location = New System.Drawing.Point(748, 411)
        Me.Objects81.Name = "Objects81"
        Me.Objects81.Size = New System.Drawing.Size(5, 140)
        Me.Objects81.TabIndex = 82
        Me.Objects81.Tag = "VLINE"
        Me.Objects81.Visible = False
        '
        'Objects80
        '
        Me.Objects80.BackColor = System.Drawing.Color.Black
        Me.Objects80.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects80.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects80.Location = New System.Drawing.Point(737, 411)
        Me.Objects80.Name = "Objects80"
        Me.Objects80.Size = New System.Drawing.Size(5, 140)
        Me.Objects80.TabIndex = 81
        Me.Objects80.Tag = "VLINE"
        Me.Objects80.Visible = False
        '
        'Objects79
        '
        Me.Objects79.BackColor = System.Drawing.Color.Black
        Me.Objects79.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects79.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects79.Location = New System.Drawing.Point(726, 411)
        Me.Objects79.Name = "Objects79"
        Me.Objects79.Size = New System.Drawing.Size(5, 140)
        Me.Objects79.TabIndex = 80
        Me.Objects79.Tag = "VLINE"
        Me.Objects79.Visible = False
        '
        'Objects78
        '
        Me.Objects78.BackColor = System.Drawing.Color.Black
        Me.Objects78.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects78.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects78.Location = New System.Drawing.Point(715, 411)
        Me.Objects78.Name = "Objects78"
        Me.Objects78.Size = New System.Drawing.Size(5, 140)
        Me.Objects78.TabIndex = 79
        Me.Objects78.Tag = "VLINE"
        Me.Objects78.Visible = False
        '
        'Objects77
        '
        Me.Objects77.BackColor = System.Drawing.Color.Black
        Me.Objects77.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects77.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects77.Location = New System.Drawing.Point(704, 411)
        Me.Objects77.Name = "Objects77"
        Me.Objects77.Size = New System.Drawing.Size(5, 140)
        Me.Objects77.TabIndex = 78
        Me.Objects77.Tag = "VLINE"
        Me.Objects77.Visible = False
        '
        'Objects76
        '
        Me.Objects76.BackColor = System.Drawing.Color.Black
        Me.Objects76.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects76.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects76.Location = New System.Drawing.Point(687, 411)
        Me.Objects76.Name = "Objects76"
        Me.Objects76.Size = New System.Drawing.Size(5, 140)
        Me.Objects76.TabIndex = 77
        Me.Objects76.Tag = "VLINE"
        Me.Objects76.Visible = False
        '
        'Objects75
        '
        Me.Objects75.BackColor = System.Drawing.Color.Black
        Me.Objects75.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects75.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects75.Location = New System.Drawing.Point(676, 411)
        Me.Objects75.Name = "Objects75"
        Me.Objects75.Size = New System.Drawing.Size(5, 140)
        Me.Objects75.TabIndex = 76
        Me.Objects75.Tag = "VLINE"
        Me.Objects75.Visible = False
        '
        'Objects74
        '
        Me.Objects74.BackColor = System.Drawing.Color.Black
        Me.Objects74.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects74.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects74.Location = New System.Drawing.Point(665, 411)
        Me.Objects74.Name = "Objects74"
        Me.Objects74.Size = New System.Drawing.Size(5, 140)
        Me.Objects74.TabIndex = 75
        Me.Objects74.Tag = "VLINE"
        Me.Objects74.Visible = False
        '
        'Objects73
        '
        Me.Objects73.BackColor = System.Drawing.Color.Black
        Me.Objects73.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects73.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects73.Location = New System.Drawing.Point(654, 411)
        Me.Objects73.Name = "Objects73"
        Me.Objects73.Size = New System.Drawing.Size(5, 140)
        Me.Objects73.TabIndex = 74
        Me.Objects73.Tag = "VLINE"
        Me.Objects73.Visible = False
        '
        'Objects72
        '
        Me.Objects72.BackColor = System.Drawing.Color.Black
        Me.Objects72.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects72.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects72.Location = New System.Drawing.Point(643, 411)
        Me.Objects72.Name = "Objects72"
        Me.Objects72.Size = New System.Drawing.Size(5, 140)
        Me.Objects72.TabIndex = 73
        Me.Objects72.Tag = "VLINE"
        Me.Objects72.Visible = False
        '
        'Objects61
        '
        Me.Objects61.BackColor = System.Drawing.Color.Black
        Me.Objects61.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects61.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects61.Location = New System.Drawing.Point(377, 540)
        Me.Objects61.Name = "Objects61"
        Me.Objects61.Size = New System.Drawing.Size(219, 5)
        Me.Objects61.TabIndex = 72
        Me.Objects61.Tag = "HLINE"
        Me.Objects61.Visible = False
        '
        'Objects60
        '
        Me.Objects60.BackColor = System.Drawing.Color.Black
        Me.Objects60.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects60.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects60.Location = New System.Drawing.Point(377, 523)
        Me.Objects60.Name = "Objects60"
        Me.Objects60.Size = New System.Drawing.Size(219, 5)
        Me.Objects60.TabIndex = 71
        Me.Objects60.Tag = "HLINE"
        Me.Objects60.Visible = False
        '
        'Objects59
        '
        Me.Objects59.BackColor = System.Drawing.Color.Black
        Me.Objects59.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects59.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects59.Location = New System.Drawing.Point(377, 507)
        Me.Objects59.Name = "Objects59"
        Me.Objects59.Size = New System.Drawing.Size(219, 5)
        Me.Objects59.TabIndex = 70
        Me.Objects59.Tag = "HLINE"
        Me.Objects59.Visible = False
        '
        'Objects58
        '
        Me.Objects58.BackColor = System.Drawing.Color.Black
        Me.Objects58.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects58.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects58.Location = New System.Drawing.Point(377, 489)
        Me.Objects58.Name = "Objects58"
        Me.Objects58.Size = New System.Drawing.Size(219, 5)
        Me.Objects58.TabIndex = 69
        Me.Objects58.Tag = "HLINE"
        Me.Objects58.Visible = False
        '
        'Objects57
        '
        Me.Objects57.BackColor = System.Drawing.Color.Black
        Me.Objects57.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects57.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects57.Location = New System.Drawing.Point(377, 478)
        Me.Objects57.Name = "Objects57"
        Me.Objects57.Size = New System.Drawing.Size(219, 5)
        Me.Objects57.TabIndex = 68
        Me.Objects57.Tag = "HLINE"
        Me.Objects57.Visible = False
        '
        'Objects56
        '
        Me.Objects56.BackColor = System.Drawing.Color.Black
        Me.Objects56.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects56.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects56.Location = New System.Drawing.Point(377, 456)
        Me.Objects56.Name = "Objects56"
        Me.Objects56.Size = New System.Drawing.Size(219, 5)
        Me.Objects56.TabIndex = 67
        Me.Objects56.Tag = "HLINE"
        Me.Objects56.Visible = False
        '
        'Objects55
        '
        Me.Objects55.BackColor = System.Drawing.Color.Black
        Me.Objects55.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects55.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects55.Location = New System.Drawing.Point(377, 444)
        Me.Objects55.Name = "Objects55"
        Me.Objects55.Size = New System.Drawing.Size(219, 5)
        Me.Objects55.TabIndex = 66
        Me.Objects55.Tag = "HLINE"
        Me.Objects55.Visible = False
        '
        'Objects53
        '
        Me.Objects53.BackColor = System.Drawing.Color.Black
        Me.Objects53.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects53.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects53.Location = New System.Drawing.Point(377, 421)
        Me.Objects53.Name = "Objects53"
        Me.Objects53.Size = New System.Drawing.Size(219, 5)
        Me.Objects53.TabIndex = 65
        Me.Objects53.Tag = "HLINE"
        Me.Objects53.Visible = False
        '
        'Objects52
        '
        Me.Objects52.BackColor = System.Drawing.Color.Black
        Me.Objects52.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects52.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects52.Location = New System.Drawing.Point(377, 405)
        Me.Objects52.Name = "Objects52"
        Me.Objects52.Size = New System.Drawing.Size(219, 5)
        Me.Objects52.TabIndex = 64
        Me.Objects52.Tag = "HLINE"
        Me.Objects52.Visible = False
        '
        'Objects51
        '
        Me.Objects51.BackColor = System.Drawing.Color.Black
        Me.Objects51.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects51.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects51.Location = New System.Drawing.Point(377, 387)
        Me.Objects51.Name = "Objects51"
        Me.Objects51.Size = New System.Drawing.Size(219, 5)
        Me.Objects51.TabIndex = 63
        Me.Objects51.Tag = "HLINE"
        Me.Objects51.Visible = False
        '
        'Objects21
        '
        Me.Objects21.BackColor = System.Drawing.Color.White
        Me.Objects21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects21.Location = New System.Drawing.Point(171, 487)
        Me.Objects21.Name = "Objects21"
        Me.Objects21.Size = New System.Drawing.Size(200, 66)
        Me.Objects21.TabIndex = 62
        Me.Objects21.Tag = "FRAME"
        Me.Objects21.Visible = False
        '
        'Objects20
        '
        Me.Objects20.BackColor = System.Drawing.Color.White
        Me.Objects20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects20.Location = New System.Drawing.Point(171, 479)
        Me.Objects20.Name = "Objects20"
        Me.Objects20.Size = New System.Drawing.Size(200, 66)
        Me.Objects20.TabIndex = 61
        Me.Objects20.Tag = "FRAME"
        Me.Objects20.Visible = False
        '
        'Objects19
        '
        Me.Objects19.BackColor = System.Drawing.Color.White
        Me.Objects19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects19.Location = New System.Drawing.Point(171, 472)
        Me.Objects19.Name = "Objects19"
        Me.Objects19.Size = New System.Drawing.Size(200, 66)
        Me.Objects19.TabIndex = 60
        Me.Objects19.Tag = "FRAME"
        Me.Objects19.Visible = False
        '
        'Objects18
        '
        Me.Objects18.BackColor = System.Drawing.Color.White
        Me.Objects18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects18.Location = New System.Drawing.Point(171, 464)
        Me.Objects18.Name = "Objects18"
        Me.Objects18.Size = New System.Drawing.Size(200, 66)
        Me.Objects18.TabIndex = 59
        Me.Objects18.Tag = "FRAME"
        Me.Objects18.Visible = False
        '
        'Objects17
        '
        Me.Objects17.BackColor = System.Drawing.Color.White
        Me.Objects17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects17.Location = New System.Drawing.Point(171, 454)
        Me.Objects17.Name = "Objects17"
        Me.Objects17.Size = New System.Drawing.Size(200, 66)
        Me.Objects17.TabIndex = 58
        Me.Objects17.Tag = "FRAME"
        Me.Objects17.Visible = False
        '
        'Objects16
        '
        Me.Objects16.BackColor = System.Drawing.Color.White
        Me.Objects16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects16.Location = New System.Drawing.Point(171, 444)
        Me.Objects16.Name = "Objects16"
        Me.Objects16.Size = New System.Drawing.Size(200, 66)
        Me.Objects16.TabIndex = 57
        Me.Objects16.Tag = "FRAME"
        Me.Objects16.Visible = False
        '
        'Objects4
        '
        Me.Objects4.BackColor = System.Drawing.Color.White
        Me.Objects4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects4.Location = New System.Drawing.Point(33, 101)
        Me.Objects4.Name = "Objects4"
        Me.Objects4.Size = New System.Drawing.Size(184, 20)
        Me.Objects4.TabIndex = 56
        Me.Objects4.Tag = "4"
        Me.Objects4.Text = "Secondary Adult Name"
        Me.Objects4.Visible = False
        '
        'Objects3
        '
        Me.Objects3.BackColor = System.Drawing.Color.White
        Me.Objects3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects3.Location = New System.Drawing.Point(33, 76)
        Me.Objects3.Name = "Objects3"
        Me.Objects3.Size = New System.Drawing.Size(184, 20)
        Me.Objects3.TabIndex = 55
        Me.Objects3.Tag = "3"
        Me.Objects3.Text = "Primary Adult Name"
        Me.Objects3.Visible = False
        '
        'Objects31
        '
        Me.Objects31.BackColor = System.Drawing.Color.White
        Me.Objects31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects31.Location = New System.Drawing.Point(475, 210)
        Me.Objects31.Name = "Objects31"
        Me.Objects31.Size = New System.Drawing.Size(146, 22)
        Me.Objects31.TabIndex = 54
        Me.Objects31.Tag = "LABEL"
        Me.Objects31.Visible = False
        '
        'Objects30
        '
        Me.Objects30.BackColor = System.Drawing.Color.White
        Me.Objects30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects30.Location = New System.Drawing.Point(475, 188)
        Me.Objects30.Name = "Objects30"
        Me.Objects30.Size = New System.Drawing.Size(146, 22)
        Me.Objects30.TabIndex = 53
        Me.Objects30.Tag = "LABEL"
        Me.Objects30.Visible = False
        '
        'Objects29
        '
        Me.Objects29.BackColor = System.Drawing.Color.White
        Me.Objects29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects29.Location = New System.Drawing.Point(475, 166)
        Me.Objects29.Name = "Objects29"
        Me.Objects29.Size = New System.Drawing.Size(146, 22)
        Me.Objects29.TabIndex = 52
        Me.Objects29.Tag = "LABEL"
        Me.Objects29.Visible = False
        '
        'Objects28
        '
        Me.Objects28.BackColor = System.Drawing.Color.White
        Me.Objects28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects28.Location = New System.Drawing.Point(475, 144)
        Me.Objects28.Name = "Objects28"
        Me.Objects28.Size = New System.Drawing.Size(146, 22)
        Me.Objects28.TabIndex = 51
        Me.Objects28.Tag = "LABEL"
        Me.Objects28.Visible = False
        '
        'Objects27
        '
        Me.Objects27.BackColor = System.Drawing.Color.White
        Me.Objects27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects27.Location = New System.Drawing.Point(475, 122)
        Me.Objects27.Name = "Objects27"
        Me.Objects27.Size = New System.Drawing.Size(146, 22)
        Me.Objects27.TabIndex = 50
        Me.Objects27.Tag = "LABEL"
        Me.Objects27.Visible = False
        '
        'Objects26
        '
        Me.Objects26.BackColor = System.Drawing.Color.White
        Me.Objects26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects26.Location = New System.Drawing.Point(475, 100)
        Me.Objects26.Name = "Objects26"
        Me.Objects26.Size = New System.Drawing.Size(146, 22)
        Me.Objects26.TabIndex = 49
        Me.Objects26.Tag = "LABEL"
        Me.Objects26.Visible = False
        '
        'Objects25
        '
        Me.Objects25.BackColor = System.Drawing.Color.White
        Me.Objects25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects25.Location = New System.Drawing.Point(475, 78)
        Me.Objects25.Name = "Objects25"
        Me.Objects25.Size = New System.Drawing.Size(146, 22)
        Me.Objects25.TabIndex = 48
        Me.Objects25.Tag = "LABEL"
        Me.Objects25.Visible = False
        '
        'Objects24
        '
        Me.Objects24.BackColor = System.Drawing.Color.White
        Me.Objects24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects24.Location = New System.Drawing.Point(475, 56)
        Me.Objects24.Name = "Objects24"
        Me.Objects24.Size = New System.Drawing.Size(146, 22)
        Me.Objects24.TabIndex = 47
        Me.Objects24.Tag = "LABEL"
        Me.Objects24.Visible = False
        '
        'Objects23
        '
        Me.Objects23.BackColor = System.Drawing.Color.White
        Me.Objects23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects23.Location = New System.Drawing.Point(475, 34)
        Me.Objects23.Name = "Objects23"
        Me.Objects23.Size = New System.Drawing.Size(146, 22)
        Me.Objects23.TabIndex = 46
        Me.Objects23.Tag = "LABEL"
        Me.Objects23.Visible = False
        '
        'Objects22
        '
        Me.Objects22.BackColor = System.Drawing.Color.White
        Me.Objects22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects22.Location = New System.Drawing.Point(475, 12)
        Me.Objects22.Name = "Objects22"
        Me.Objects22.Size = New System.Drawing.Size(146, 22)
        Me.Objects22.TabIndex = 45
        Me.Objects22.Tag = "LABEL"
        Me.Objects22.Visible = False
        '
        'Objects15
        '
        Me.Objects15.BackColor = System.Drawing.Color.White
        Me.Objects15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects15.Location = New System.Drawing.Point(171, 433)
        Me.Objects15.Name = "Objects15"
        Me.Objects15.Size = New System.Drawing.Size(200, 66)
        Me.Objects15.TabIndex = 44
        Me.Objects15.Tag = "FRAME"
        Me.Objects15.Visible = False
        '
        'Objects14
        '
        Me.Objects14.BackColor = System.Drawing.Color.White
        Me.Objects14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects14.Location = New System.Drawing.Point(171, 422)
        Me.Objects14.Name = "Objects14"
        Me.Objects14.Size = New System.Drawing.Size(200, 66)
        Me.Objects14.TabIndex = 43
        Me.Objects14.Tag = "FRAME"
        Me.Objects14.Visible = False
        '
        'Objects13
        '
        Me.Objects13.BackColor = System.Drawing.Color.White
        Me.Objects13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects13.Location = New System.Drawing.Point(171, 416)
        Me.Objects13.Name = "Objects13"
        Me.Objects13.Size = New System.Drawing.Size(200, 66)
        Me.Objects13.TabIndex = 42
        Me.Objects13.Tag = "FRAME"
        Me.Objects13.Visible = False
        '
        'Objects12
        '
        Me.Objects12.BackColor = System.Drawing.Color.White
        Me.Objects12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects12.Location = New System.Drawing.Point(171, 409)
        Me.Objects12.Name = "Objects12"
        Me.Objects12.Size = New System.Drawing.Size(200, 66)
        Me.Objects12.TabIndex = 41
        Me.Objects12.Tag = "FRAME"
        Me.Objects12.Visible = False
        '
        'Objects11
        '
        Me.Objects11.BackColor = System.Drawing.Color.White
        Me.Objects11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects11.Location = New System.Drawing.Point(171, 399)
        Me.Objects11.Name = "Objects11"
        Me.Objects11.Size = New System.Drawing.Size(200, 66)
        Me.Objects11.TabIndex = 40
        Me.Objects11.Tag = "FRAME"
        Me.Objects11.Visible = False
        '
        'Objects10
        '
        Me.Objects10.BackColor = System.Drawing.Color.White
        Me.Objects10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects10.Location = New System.Drawing.Point(171, 388)
        Me.Objects10.Name = "Objects10"
        Me.Objects10.Size = New System.Drawing.Size(200, 66)
        Me.Objects10.TabIndex = 39
        Me.Objects10.Tag = "FRAME"
        Me.Objects10.Visible = False
        '
        'Objects71
        '
        Me.Objects71.BackColor = System.Drawing.Color.Black
        Me.Objects71.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects71.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects71.Location = New System.Drawing.Point(748, 263)
        Me.Objects71.Name = "Objects71"
        Me.Objects71.Size = New System.Drawing.Size(5, 140)
        Me.Objects71.TabIndex = 38
        Me.Objects71.Tag = "VLINE"
        Me.Objects71.Visible = False
        '
        'Objects70
        '
        Me.Objects70.BackColor = System.Drawing.Color.Black
        Me.Objects70.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects70.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects70.Location = New System.Drawing.Point(737, 263)
        Me.Objects70.Name = "Objects70"
        Me.Objects70.Size = New System.Drawing.Size(5, 140)
        Me.Objects70.TabIndex = 37
        Me.Objects70.Tag = "VLINE"
        Me.Objects70.Visible = False
        '
        'Objects69
        '
        Me.Objects69.BackColor = System.Drawing.Color.Black
        Me.Objects69.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects69.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects69.Location = New System.Drawing.Point(726, 263)
        Me.Objects69.Name = "Objects69"
        Me.Objects69.Size = New System.Drawing.Size(5, 140)
        Me.Objects69.TabIndex = 36
        Me.Objects69.Tag = "VLINE"
        Me.Objects69.Visible = False
        '
        'Objects68
        '
        Me.Objects68.BackColor = System.Drawing.Color.Black
        Me.Objects68.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects68.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects68.Location = New System.Drawing.Point(715, 263)
        Me.Objects68.Name = "Objects68"
        Me.Objects68.Size = New System.Drawing.Size(5, 140)
        Me.Objects68.TabIndex = 35
        Me.Objects68.Tag = "VLINE"
        Me.Objects68.Visible = False
        '
        'Objects67
        '
        Me.Objects67.BackColor = System.Drawing.Color.Black
        Me.Objects67.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects67.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects67.Location = New System.Drawing.Point(704, 263)
        Me.Objects67.Name = "Objects67"
        Me.Objects67.Size = New System.Drawing.Size(5, 140)
        Me.Objects67.TabIndex = 34
        Me.Objects67.Tag = "VLINE"
        Me.Objects67.Visible = False
        '
        'Objects66
        '
        Me.Objects66.BackColor = System.Drawing.Color.Black
        Me.Objects66.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects66.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects66.Location = New System.Drawing.Point(687, 263)
        Me.Objects66.Name = "Objects66"
        Me.Objects66.Size = New System.Drawing.Size(5, 140)
        Me.Objects66.TabIndex = 33
        Me.Objects66.Tag = "VLINE"
        Me.Objects66.Visible = False
        '
        'Objects65
        '
        Me.Objects65.BackColor = System.Drawing.Color.Black
        Me.Objects65.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects65.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects65.Location = New System.Drawing.Point(676, 263)
        Me.Objects65.Name = "Objects65"
        Me.Objects65.Size = New System.Drawing.Size(5, 140)
        Me.Objects65.TabIndex = 32
        Me.Objects65.Tag = "VLINE"
        Me.Objects65.Visible = False
        '
        'Objects64
        '
        Me.Objects64.BackColor = System.Drawing.Color.Black
        Me.Objects64.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects64.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects64.Location = New System.Drawing.Point(665, 263)
        Me.Objects64.Name = "Objects64"
        Me.Objects64.Size = New System.Drawing.Size(5, 140)
        Me.Objects64.TabIndex = 31
        Me.Objects64.Tag = "VLINE"
        Me.Objects64.Visible = False
        '
        'Objects63
        '
        Me.Objects63.BackColor = System.Drawing.Color.Black
        Me.Objects63.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects63.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects63.Location = New System.Drawing.Point(654, 263)
        Me.Objects63.Name = "Objects63"
        Me.Objects63.Size = New System.Drawing.Size(5, 140)
        Me.Objects63.TabIndex = 30
        Me.Objects63.Tag = "VLINE"
        Me.Objects63.Visible = False
        '
        'Objects50
        '
        Me.Objects50.BackColor = System.Drawing.Color.Black
        Me.Objects50.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects50.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects50.Location = New System.Drawing.Point(377, 375)
        Me.Objects50.Name = "Objects50"
        Me.Objects50.Size = New System.Drawing.Size(219, 5)
        Me.Objects50.TabIndex = 29
        Me.Objects50.Tag = "HLINE"
        Me.Objects50.Visible = False
        '
        'Objects54
        '
        Me.Objects54.BackColor = System.Drawing.Color.Black
        Me.Objects54.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects54.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects54.Location = New System.Drawing.Point(377, 434)
        Me.Objects54.Name = "Objects54"
        Me.Objects54.Size = New System.Drawing.Size(219, 5)
        Me.Objects54.TabIndex = 28
        Me.Objects54.Tag = "HLINE"
        Me.Objects54.Visible = False
        '
        'Objects49
        '
        Me.Objects49.BackColor = System.Drawing.Color.Black
        Me.Objects49.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects49.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects49.Location = New System.Drawing.Point(377, 365)
        Me.Objects49.Name = "Objects49"
        Me.Objects49.Size = New System.Drawing.Size(219, 5)
        Me.Objects49.TabIndex = 27
        Me.Objects49.Tag = "HLINE"
        Me.Objects49.Visible = False
        '
        'Objects48
        '
        Me.Objects48.BackColor = System.Drawing.Color.Black
        Me.Objects48.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects48.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects48.Location = New System.Drawing.Point(377, 347)
        Me.Objects48.Name = "Objects48"
        Me.Objects48.Size = New System.Drawing.Size(219, 5)
        Me.Objects48.TabIndex = 26
        Me.Objects48.Tag = "HLINE"
        Me.Objects48.Visible = False
        '
        'Objects47
        '
        Me.Objects47.BackColor = System.Drawing.Color.Black
        Me.Objects47.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects47.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects47.Location = New System.Drawing.Point(377, 336)
        Me.Objects47.Name = "Objects47"
        Me.Objects47.Size = New System.Drawing.Size(219, 5)
        Me.Objects47.TabIndex = 25
        Me.Objects47.Tag = "HLINE"
        Me.Objects47.Visible = False
        '
        'Objects46
        '
        Me.Objects46.BackColor = System.Drawing.Color.Black
        Me.Objects46.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects46.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects46.Location = New System.Drawing.Point(377, 314)
        Me.Objects46.Name = "Objects46"
        Me.Objects46.Size = New System.Drawing.Size(219, 5)
        Me.Objects46.TabIndex = 24
        Me.Objects46.Tag = "HLINE"
        Me.Objects46.Visible = False
        '
        'Objects45
        '
        Me.Objects45.BackColor = System.Drawing.Color.Black
        Me.Objects45.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects45.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects45.Location = New System.Drawing.Point(377, 302)
        Me.Objects45.Name = "Objects45"
        Me.Objects45.Size = New System.Drawing.Size(219, 5)
        Me.Objects45.TabIndex = 23
        Me.Objects45.Tag = "HLINE"
        Me.Objects45.Visible = False
        '
        'Objects44
        '
        Me.Objects44.BackColor = System.Drawing.Color.Black
        Me.Objects44.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects44.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects44.Location = New System.Drawing.Point(377, 279)
        Me.Objects44.Name = "Objects44"
        Me.Objects44.Size = New System.Drawing.Size(219, 5)
        Me.Objects44.TabIndex = 22
        Me.Objects44.Tag = "HLINE"
        Me.Objects44.Visible = False
        '
        'Objects43
        '
        Me.Objects43.BackColor = System.Drawing.Color.Black
        Me.Objects43.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects43.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects43.Location = New System.Drawing.Point(377, 263)
        Me.Objects43.Name = "Objects43"
        Me.Objects43.Size = New System.Drawing.Size(219, 5)
        Me.Objects43.TabIndex = 21
        Me.Objects43.Tag = "HLINE"
        Me.Objects43.Visible = False
        '
        'Objects9
        '
        Me.Objects9.BackColor = System.Drawing.Color.White
        Me.Objects9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects9.Location = New System.Drawing.Point(316, 25)
        Me.Objects9.Name = "Objects9"
        Me.Objects9.Size = New System.Drawing.Size(219, 212)
        Me.Objects9.TabIndex = 20
        Me.Objects9.Tag = "9"
        Me.Objects9.Text = "Portrait"
        Me.Objects9.Visible = False
        '
        'Objects8
        '
        Me.Objects8.BackColor = System.Drawing.Color.White
        Me.Objects8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects8.Location = New System.Drawing.Point(33, 317)
        Me.Objects8.Name = "Objects8"
        Me.Objects8.Size = New System.Drawing.Size(306, 108)
        Me.Objects8.TabIndex = 19
        Me.Objects8.Tag = "8"
        Me.Objects8.Text = "Personal Details"
        Me.Objects8.Visible = False
        '
        'Objects7
        '
        Me.Objects7.BackColor = System.Drawing.Color.White
        Me.Objects7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects7.Location = New System.Drawing.Point(33, 237)
        Me.Objects7.Name = "Objects7"
        Me.Objects7.Size = New System.Drawing.Size(200, 65)
        Me.Objects7.TabIndex = 18
        Me.Objects7.Tag = "7"
        Me.Objects7.Text = "Family Details"
        Me.Objects7.Visible = False
        '
        'Objects6
        '
        Me.Objects6.BackColor = System.Drawing.Color.White
        Me.Objects6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects6.Location = New System.Drawing.Point(33, 156)
        Me.Objects6.Name = "Objects6"
        Me.Objects6.Size = New System.Drawing.Size(200, 72)
        Me.Objects6.TabIndex = 17
        Me.Objects6.Tag = "6"
        Me.Objects6.Text = "Address"
        Me.Objects6.Visible = False
        '
        'Objects5
        '
        Me.Objects5.BackColor = System.Drawing.Color.White
        Me.Objects5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects5.Location = New System.Drawing.Point(33, 128)
        Me.Objects5.Name = "Objects5"
        Me.Objects5.Size = New System.Drawing.Size(266, 20)
        Me.Objects5.TabIndex = 16
        Me.Objects5.Tag = "5"
        Me.Objects5.Text = "Children Names"
        Me.Objects5.Visible = False
        '
        'Objects62
        '
        Me.Objects62.BackColor = System.Drawing.Color.Black
        Me.Objects62.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects62.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects62.Location = New System.Drawing.Point(643, 263)
        Me.Objects62.Name = "Objects62"
        Me.Objects62.Size = New System.Drawing.Size(5, 140)
        Me.Objects62.TabIndex = 14
        Me.Objects62.Tag = "VLINE"
        Me.Objects62.Visible = False
        '
        'Objects1
        '
        Me.Objects1.BackColor = System.Drawing.Color.White
        Me.Objects1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects1.Location = New System.Drawing.Point(33, 24)
        Me.Objects1.Name = "Objects1"
        Me.Objects1.Size = New System.Drawing.Size(145, 20)
        Me.Objects1.TabIndex = 13
        Me.Objects1.Tag = "1"
        Me.Objects1.Text = "Surname"
        Me.Objects1.Visible = False
        '
        'Objects2
        '
        Me.Objects2.BackColor = System.Drawing.Color.White
        Me.Objects2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects2.Location = New System.Drawing.Point(33, 50)
        Me.Objects2.Name = "Objects2"
        Me.Objects2.Size = New System.Drawing.Size(184, 20)
        Me.Objects2.TabIndex = 15
        Me.Objects2.Tag = "2"
        Me.Objects2.Text = "Adult names combined"
        Me.Objects2.Visible = False
        '
        'Objects42
        '
        Me.Objects42.BackColor = System.Drawing.Color.Black
        Me.Objects42.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Objects42.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Objects42.Location = New System.Drawing.Point(377, 245)
        Me.Objects42.Name = "Objects42"
        Me.Objects42.Size = New System.Drawing.Size(219, 5)
        Me.Objects42.TabIndex = 12
        Me.Objects42.Tag = "HLINE"
        Me.Objects42.Visible = False
        '
        'Ruler
        '
        Me.Ruler.BackColor = System.Drawing.Color.White
        Me.Ruler.Image = CType(resources.GetObject("Ruler.Image"), System.Drawing.Image)
        Me.Ruler.Location = New System.Drawing.Point(151, 77)
        Me.Ruler.Name = "Ruler"
        Me.Ruler.Size = New System.Drawing.Size(3103, 16)
        Me.Ruler.TabIndex = 64
        Me.Ruler.TabStop = False
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Image = CType(resources.GetObject("ToolStripMenuItem6.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(219, 38)
        Me.ToolStripMenuItem6.Text = "Tutor"
        '
        'Custom_Directory
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkCyan
        Me.ClientSize = New System.Drawing.Size(1008, 691)
        Me.Controls.Add(Me.V_Scroll)
        Me.Controls.Add(Me.H_Scroll)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Ruler)
        Me.Controls.Add(Me.Work_page)
        Me.Name = "Custom_Directory"
        Me.Tag = "71"
        Me.Text = "Custom Directory Designer"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Work_page.ResumeLayout(False)
        Me.Work_Area.ResumeLayout(False)
        CType(Me.Ruler, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
