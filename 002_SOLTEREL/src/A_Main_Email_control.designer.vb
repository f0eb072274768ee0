Partial Class A_Main_Email_control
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

    Friend WithEvents Item_list As System.Windows.Forms.ListBox
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents btn_List As System.Windows.Forms.Button
    Friend WithEvents Tag_Amount As System.Windows.Forms.Label
    Friend WithEvents Tag_label As System.Windows.Forms.Label
    Private WithEvents Email_List As System.Windows.Forms.DataGridView
    Friend WithEvents btn_edit As System.Windows.Forms.Button
    Friend WithEvents manual_group As System.Windows.Forms.GroupBox
    Friend WithEvents Other_Surname As System.Windows.Forms.CheckBox
    Friend WithEvents Hidden_Email As System.Windows.Forms.CheckBox
    Friend WithEvents btn_down As System.Windows.Forms.Button
    Friend WithEvents btn_up As System.Windows.Forms.Button
    Friend WithEvents Order As System.Windows.Forms.CheckedListBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Email_Priotity As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Send_Method As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ReadReceipt As System.Windows.Forms.CheckBox
    Friend WithEvents Subject As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Email_Button_Bar As TXTextControl.ButtonBar
    Friend WithEvents Email_Text As TXTextControl.TextControl
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Attachment_list As System.Windows.Forms.ListBox
    Friend WithEvents btn_Remove As System.Windows.Forms.Button
    Friend WithEvents bnt_Attachment As System.Windows.Forms.Button
    Friend WithEvents mode_individual As System.Windows.Forms.RadioButton
    Friend WithEvents Mode_Family As System.Windows.Forms.RadioButton
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton_Close As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_Load As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripDropDownButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents Create_and_Send As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Create_only As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton1_tracking As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_Queue As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_Help As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip3 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton_Given As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton_Surname As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolStripButton3_Image = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton1_Clear = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_Filters = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2_History = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_test = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripDropDownButton_Toolbox = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripMenuItem_Family = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem_Groups = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_QuickDate = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_Scribble = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem_Navigate = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_Exit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_Manual = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStripButton2_retrieve = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripDropDownButton2 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.Speller_Switch = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.EditUserDictionaryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.No_Email_address = New System.Windows.Forms.CheckBox()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpContentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpIndexToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FenviVioManualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.AboutFenviVioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.Email_Letter = New System.Windows.Forms.ListBox()
        Me.custom_Letter = New System.Windows.Forms.CheckBox()
        Me.Personal_details = New System.Windows.Forms.CheckBox()
        Me.btn_details_edit = New System.Windows.Forms.Button()
        Me.Getting_Started_Menu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripButton1_save = New System.Windows.Forms.ToolStripDropDownButton()
        Me.Tool_Save_Record = New System.Windows.Forms.ToolStripMenuItem()
        Me.Tool_Save_As = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenu_Clipboard = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuTable_Properties = New ToolStripMenuItem()
        Me.Email_List2 = New DataGridView()
        Me.Item_list = New System.Windows.Forms.ListBox()
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.btn_List = New System.Windows.Forms.Button()
        Me.Tag_Amount = New System.Windows.Forms.Label()
        Me.Tag_label = New System.Windows.Forms.Label()
        Me.Email_List = New System.Windows.Forms.DataGridView()
        Me.btn_edit = New System.Windows.Forms.Button()
        Me.manual_group = New System.Windows.Forms.GroupBox()
        Me.Other_Surname = New System.Windows.Forms.CheckBox()
        Me.Hidden_Email = New System.Windows.Forms.CheckBox()
        Me.btn_down = New System.Windows.Forms.Button()
        Me.btn_up = New System.Windows.Forms.Button()
        Me.Order = New System.Windows.Forms.CheckedListBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Email_Priotity = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Send_Method = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ReadReceipt = New System.Windows.Forms.CheckBox()
        Me.Subject = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Email_Button_Bar = New TXTextControl.ButtonBar()
        Me.Email_Text = New TXTextControl.TextControl()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Attachment_list = New System.Windows.Forms.ListBox()
        Me.btn_Remove = New System.Windows.Forms.Button()
        Me.bnt_Attachment = New System.Windows.Forms.Button()
        Me.mode_individual = New System.Windows.Forms.RadioButton()
        Me.Mode_Family = New System.Windows.Forms.RadioButton()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton_Close = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Load = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.Create_and_Send = New System.Windows.Forms.ToolStripMenuItem()
        Me.Create_only = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripButton1_tracking = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Queue = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Help = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton_Given = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_Surname = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.Context_Cut = New System.Windows.Forms.ToolStripMenuItem()
        Me.Context_Copy = New System.Windows.Forms.ToolStripMenuItem()
        Me.Context_Paste = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.Context_Undo = New System.Windows.Forms.ToolStripMenuItem()
        Me.Context_Redo = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.Context_Search = New System.Windows.Forms.ToolStripMenuItem()
        Me.Context_Colour = New System.Windows.Forms.ToolStripMenuItem()
        Me.Context_Background = New System.Windows.Forms.ToolStripMenuItem()
        Me.Remember_settings = New System.Windows.Forms.CheckBox()
        Me.ToolStripButton_Signature = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripDropDown_HyperLink = New System.Windows.Forms.ToolStripDropDownButton()
        Me.Create_Hyperlink = New System.Windows.Forms.ToolStripMenuItem()
        Me.Edit_hyperlink = New System.Windows.Forms.ToolStripMenuItem()
        Me.View_HyperLinks = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTable = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTable_Insert = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTable_Insert_Table = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuItem21 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuTable_Insert_ColumnToTheLeft = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTable_Insert_ColumnToTheRight = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuItem24 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuTable_Insert_RowAbove = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTable_Insert_RowBelow = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTable_Delete = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTable_Delete_Table = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTable_Delete_Column = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTable_Delete_Rows = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTable_Delete_Cells = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTable_Delete_Cells_shiftLeft = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTable_Delete_Cells_entireRow = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTable_Delete_Cells_entireColumn = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTable_Select = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTable_Select_Table = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTable_Select_Row = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTable_Select_Column = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTable_Select_Cell = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTable_Split = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTable_Split_Above = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTable_Split_Below = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripDropDownButton_colour = New System.Windows.Forms.ToolStripDropDownButton()
        Me.TextColourToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TextBackgroundColourToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Signature_Label = New System.Windows.Forms.Label()
        Me.btn_untag = New System.Windows.Forms.Button()
        Me.btn_tag = New System.Windows.Forms.Button()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Duplicate_Email = New System.Windows.Forms.CheckBox()
        Me.ToolStripButton_CC = New System.Windows.Forms.ToolStripButton()
        Me.Column1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Prayer_Year = New System.Windows.Forms.ComboBox()
        Me.Prayer_Month = New System.Windows.Forms.ComboBox()
        Me.Exchange_Prayer = New System.Windows.Forms.CheckBox()
        Me.Exchange_panel = New System.Windows.Forms.Panel()
        Me.Button_Prayer_Setup = New System.Windows.Forms.Button()
        Me.Opt_Send_all_Emails = New System.Windows.Forms.CheckBox()
        CType(Me.Email_List2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Email_List, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenu_Clipboard.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.manual_group.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.ToolStrip3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStripButton3_Image
        '
        Me.ToolStripButton3_Image.Text = "&Image"
        Me.ToolStripButton3_Image.Name = "ToolStripButton3_Image"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(6, 54)
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        '
        'ToolStripButton1_Clear
        '
        Me.ToolStripButton1_Clear.AutoSize = False
        Me.ToolStripButton1_Clear.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton1_Clear.Text = "Cl&ear"
        Me.ToolStripButton1_Clear.Name = "ToolStripButton1_Clear"
        '
        'ToolStripButton_Filters
        '
        Me.ToolStripButton_Filters.AutoSize = False
        Me.ToolStripButton_Filters.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Filters.Text = "&Filters"
        Me.ToolStripButton_Filters.Name = "ToolStripButton_Filters"
        '
        'ToolStripButton2_History
        '
        Me.ToolStripButton2_History.AutoSize = False
        Me.ToolStripButton2_History.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton2_History.Text = "Histor&y"
        Me.ToolStripButton2_History.Name = "ToolStripButton2_History"
        '
        'ToolStripButton_test
        '
        Me.ToolStripButton_test.AutoSize = False
        Me.ToolStripButton_test.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_test.Text = "T&est"
        Me.ToolStripButton_test.Name = "ToolStripButton_test"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 54)
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        '
        'ToolStripDropDownButton_Toolbox
        '
        Me.ToolStripDropDownButton_Toolbox.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_Family, Me.ToolStripSeparator9, Me.ToolStripMenuItem_Groups, Me.ToolStripMenuItem_QuickDate, Me.ToolStripMenuItem_Scribble, Me.ToolStripSeparator10, Me.ToolStripMenuItem_Navigate, Me.ToolStripMenuItem_Exit, Me.ToolStripMenuItem_Manual, Me.ToolStripSeparator12, Me.ToolStripMenuItem4, Me.ToolStripSeparator17, Me.ToolStripMenuItem6})
        Me.ToolStripDropDownButton_Toolbox.AutoSize = False
        Me.ToolStripDropDownButton_Toolbox.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripDropDownButton_Toolbox.Text = "Tool&Box"
        Me.ToolStripDropDownButton_Toolbox.Name = "ToolStripDropDownButton_Toolbox"
        '
        'ToolStripMenuItem_Family
        '
        Me.ToolStripMenuItem_Family.Size = New System.Drawing.Size(203, 22)
        Me.ToolStripMenuItem_Family.Text = "Family "
        Me.ToolStripMenuItem_Family.Name = "ToolStripMenuItem_Family"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(200, 6)
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        '
        'ToolStripMenuItem_Groups
        '
        Me.ToolStripMenuItem_Groups.Size = New System.Drawing.Size(203, 22)
        Me.ToolStripMenuItem_Groups.Text = "Groups"
        Me.ToolStripMenuItem_Groups.Name = "ToolStripMenuItem_Groups"
        '
        'ToolStripMenuItem_QuickDate
        '
        Me.ToolStripMenuItem_QuickDate.Size = New System.Drawing.Size(203, 22)
        Me.ToolStripMenuItem_QuickDate.Text = "Quick Date"
        Me.ToolStripMenuItem_QuickDate.Name = "ToolStripMenuItem_QuickDate"
        '
        'ToolStripMenuItem_Scribble
        '
        Me.ToolStripMenuItem_Scribble.Size = New System.Drawing.Size(203, 22)
        Me.ToolStripMenuItem_Scribble.Text = "Scribble Pad"
        Me.ToolStripMenuItem_Scribble.Name = "ToolStripMenuItem_Scribble"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(200, 6)
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        '
        'ToolStripMenuItem_Navigate
        '
        Me.ToolStripMenuItem_Navigate.Size = New System.Drawing.Size(203, 22)
        Me.ToolStripMenuItem_Navigate.Text = "Navigate"
        Me.ToolStripMenuItem_Navigate.Name = "ToolStripMenuItem_Navigate"
        '
        'ToolStripMenuItem_Exit
        '
        Me.ToolStripMenuItem_Exit.Size = New System.Drawing.Size(203, 22)
        Me.ToolStripMenuItem_Exit.Text = "Exit Pastoral Care"
        Me.ToolStripMenuItem_Exit.Name = "ToolStripMenuItem_Exit"
        '
        'ToolStripMenuItem_Manual
        '
        Me.ToolStripMenuItem_Manual.Size = New System.Drawing.Size(203, 22)
        Me.ToolStripMenuItem_Manual.Text = "Manual"
        Me.ToolStripMenuItem_Manual.Name = "ToolStripMenuItem_Manual"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(200, 6)
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'ToolStripButton2_retrieve
        '
        Me.ToolStripButton2_retrieve.AutoSize = False
        Me.ToolStripButton2_retrieve.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton2_retrieve.Text = "&Retrieve"
        Me.ToolStripButton2_retrieve.Name = "ToolStripButton2_retrieve"
        '
        'ToolStripDropDownButton2
        '
        Me.ToolStripDropDownButton2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Speller_Switch, Me.ToolStripMenuItem2, Me.EditUserDictionaryToolStripMenuItem})
        Me.ToolStripDropDownButton2.AutoSize = False
        Me.ToolStripDropDownButton2.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripDropDownButton2.Text = "Spe&ll"
        Me.ToolStripDropDownButton2.Name = "ToolStripDropDownButton2"
        '
        'Speller_Switch
        '
        Me.Speller_Switch.Size = New System.Drawing.Size(182, 22)
        Me.Speller_Switch.Text = "Turn Spell Check On"
        Me.Speller_Switch.Name = "Speller_Switch"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(182, 22)
        Me.ToolStripMenuItem2.Text = "Spell Options"
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 54)
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        '
        'EditUserDictionaryToolStripMenuItem
        '
        Me.EditUserDictionaryToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.EditUserDictionaryToolStripMenuItem.Text = "Edit User Dictionary"
        Me.EditUserDictionaryToolStripMenuItem.Name = "EditUserDictionaryToolStripMenuItem"
        '
        'No_Email_address
        '
        Me.No_Email_address.Text = "Display People with no Email Address"
        Me.No_Email_address.Location = New System.Drawing.Point(490, 78)
        Me.No_Email_address.Size = New System.Drawing.Size(300, 20)
        Me.No_Email_address.Name = "No_Email_address"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem, Me.HelpContentsToolStripMenuItem, Me.HelpIndexToolStripMenuItem, Me.FenviVioManualToolStripMenuItem, Me.AboutFenviVioToolStripMenuItem, Me.ToolStripSeparator13, Me.Getting_Started_Menu})
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.AboutToolStripMenuItem.Text = "Help Context"
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        '
        'HelpContentsToolStripMenuItem
        '
        Me.HelpContentsToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.HelpContentsToolStripMenuItem.Text = "Help Contents"
        Me.HelpContentsToolStripMenuItem.Name = "HelpContentsToolStripMenuItem"
        '
        'HelpIndexToolStripMenuItem
        '
        Me.HelpIndexToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.HelpIndexToolStripMenuItem.Text = "Help Index"
        Me.HelpIndexToolStripMenuItem.Name = "HelpIndexToolStripMenuItem"
        '
        'FenviVioManualToolStripMenuItem
        '
        Me.FenviVioManualToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.FenviVioManualToolStripMenuItem.Text = "Pastoral Care User Guide"
        Me.FenviVioManualToolStripMenuItem.Name = "FenviVioManualToolStripMenuItem"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 54)
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        '
        'AboutFenviVioToolStripMenuItem
        '
        Me.AboutFenviVioToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.AboutFenviVioToolStripMenuItem.Text = "About Pastoral Care..."
        Me.AboutFenviVioToolStripMenuItem.Name = "AboutFenviVioToolStripMenuItem"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(92, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(379, 8)
        Me.Label4.Size = New System.Drawing.Size(114, 16)
        Me.Label4.Text = "Records To Load"
        Me.Label4.Name = "Label4"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(200, 6)
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        '
        'Email_Letter
        '
        Me.Email_Letter.Location = New System.Drawing.Point(122, 296)
        Me.Email_Letter.Size = New System.Drawing.Size(400, 150)
        Me.Email_Letter.Enabled = False
        Me.Email_Letter.Name = "Email_Letter"
        '
        'custom_Letter
        '
        Me.custom_Letter.Location = New System.Drawing.Point(122, 270)
        Me.custom_Letter.Size = New System.Drawing.Size(300, 22)
        Me.custom_Letter.Text = "Attach a Letter"
        Me.custom_Letter.Name = "custom_Letter"
        '
        'Personal_details
        '
        Me.Personal_details.Location = New System.Drawing.Point(122, 460)
        Me.Personal_details.Size = New System.Drawing.Size(300, 22)
        Me.Personal_details.Text = "Attach a Personal Details Report"
        Me.Personal_details.Name = "Personal_details"
        '
        'btn_details_edit
        '
        Me.btn_details_edit.Location = New System.Drawing.Point(430, 454)
        Me.btn_details_edit.Size = New System.Drawing.Size(110, 34)
        Me.btn_details_edit.Text = "Edit"
        Me.btn_details_edit.Enabled = False
        Me.btn_details_edit.Name = "btn_details_edit"
        '
        'Getting_Started_Menu
        '
        Me.Getting_Started_Menu.Size = New System.Drawing.Size(203, 22)
        Me.Getting_Started_Menu.Text = "Getting Started"
        Me.Getting_Started_Menu.Name = "Getting_Started_Menu"
        '
        'ToolStripButton1_save
        '
        Me.ToolStripButton1_save.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tool_Save_Record, Me.Tool_Save_As})
        Me.ToolStripButton1_save.AutoSize = False
        Me.ToolStripButton1_save.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton1_save.Text = "Sa&ve"
        Me.ToolStripButton1_save.Name = "ToolStripButton1_save"
        '
        'Tool_Save_Record
        '
        Me.Tool_Save_Record.Size = New System.Drawing.Size(123, 22)
        Me.Tool_Save_Record.Text = "Save"
        Me.Tool_Save_Record.Name = "Tool_Save_Record"
        '
        'Tool_Save_As
        '
        Me.Tool_Save_As.Size = New System.Drawing.Size(123, 22)
        Me.Tool_Save_As.Text = "Save As..."
        Me.Tool_Save_As.Name = "Tool_Save_As"
        '
        'ContextMenu_Clipboard
        '
        Me.ContextMenu_Clipboard.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Context_Cut, Me.Context_Copy, Me.Context_Paste, Me.ToolStripSeparator15, Me.Context_Undo, Me.Context_Redo, Me.ToolStripSeparator16, Me.Context_Search, Me.Context_Colour, Me.Context_Background})
        '
        'mnuTable_Properties
        '
        Me.mnuTable_Properties.Text = "Table &Properties..."
        Me.mnuTable_Properties.Name = "mnuTable_Properties"
        '
        'Email_List2
        '
        Me.Email_List2.Location = New System.Drawing.Point(5, 155)
        Me.Email_List2.Size = New System.Drawing.Size(989, 405)
        Me.Email_List2.Visible = False
        Me.Email_List2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Email_List2.AllowUserToAddRows = False
        Me.Email_List2.AllowUserToDeleteRows = False
        Me.Email_List2.RowHeadersVisible = False
        Me.Email_List2.Name = "Email_List2"
        '
        'Item_list
        '
        Me.Item_list.Location = New System.Drawing.Point(68, 27)
        Me.Item_list.Size = New System.Drawing.Size(155, 49)
        Me.Item_list.IntegralHeight = False
        Me.Item_list.Name = "Item_list"
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.TabPage1)
        Me.TabControl.Controls.Add(Me.TabPage2)
        Me.TabControl.Controls.Add(Me.TabPage3)
        Me.TabControl.Multiline = True
        Me.TabControl.Location = New System.Drawing.Point(0, 106)
        Me.TabControl.Size = New System.Drawing.Size(1008, 580)
        Me.TabControl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl.Name = "TabControl"
        '
        'TabPage1
        '
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Size = New System.Drawing.Size(1000, 570)
        Me.TabPage1.Controls.Add(Me.btn_untag)
        Me.TabPage1.Controls.Add(Me.btn_tag)
        Me.TabPage1.Controls.Add(Me.Remember_settings)
        Me.TabPage1.Controls.Add(Me.Duplicate_Email)
        Me.TabPage1.Controls.Add(Me.No_Email_address)
        Me.TabPage1.Controls.Add(Me.mode_individual)
        Me.TabPage1.Controls.Add(Me.Mode_Family)
        Me.TabPage1.Controls.Add(Me.btn_List)
        Me.TabPage1.Controls.Add(Me.Tag_Amount)
        Me.TabPage1.Controls.Add(Me.Tag_label)
        Me.TabPage1.Controls.Add(Me.Email_List)
        Me.TabPage1.Controls.Add(Me.Email_List2)
        Me.TabPage1.Controls.Add(Me.btn_edit)
        Me.TabPage1.Controls.Add(Me.manual_group)
        Me.TabPage1.Text = "Load in Email Addresses"
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'btn_List
        '
        Me.btn_List.Text = "Lists"
        Me.btn_List.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_List.Location = New System.Drawing.Point(680, 24)
        Me.btn_List.Size = New System.Drawing.Size(80, 40)
        Me.btn_List.Name = "btn_List"
        '
        'Tag_Amount
        '
        Me.Tag_Amount.Text = "0"
        Me.Tag_Amount.Location = New System.Drawing.Point(762, 132)
        Me.Tag_Amount.Size = New System.Drawing.Size(30, 16)
        Me.Tag_Amount.Name = "Tag_Amount"
        '
        'Tag_label
        '
        Me.Tag_label.Text = "Tagged Total ="
        Me.Tag_label.Location = New System.Drawing.Point(660, 132)
        Me.Tag_label.Size = New System.Drawing.Size(100, 16)
        Me.Tag_label.Name = "Tag_label"
        '
        'Email_List
        '
        Me.Email_List.ReadOnly = True
        Me.Email_List.Location = New System.Drawing.Point(5, 155)
        Me.Email_List.Size = New System.Drawing.Size(989, 405)
        Me.Email_List.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Email_List.AllowUserToAddRows = False
        Me.Email_List.AllowUserToDeleteRows = False
        Me.Email_List.RowHeadersVisible = False
        Me.Email_List.Name = "Email_List"
        '
        'btn_edit
        '
        Me.btn_edit.Text = "Edit"
        Me.btn_edit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_edit.Location = New System.Drawing.Point(766, 24)
        Me.btn_edit.Size = New System.Drawing.Size(80, 40)
        Me.btn_edit.Name = "btn_edit"
        '
        'manual_group
        '
        Me.manual_group.Location = New System.Drawing.Point(5, 3)
        Me.manual_group.Size = New System.Drawing.Size(476, 146)
        Me.manual_group.Controls.Add(Me.Other_Surname)
        Me.manual_group.Controls.Add(Me.Hidden_Email)
        Me.manual_group.Controls.Add(Me.btn_down)
        Me.manual_group.Controls.Add(Me.btn_up)
        Me.manual_group.Controls.Add(Me.Order)
        Me.manual_group.Text = "Order to find email addresses"
        Me.manual_group.Name = "manual_group"
        '
        'Other_Surname
        '
        Me.Other_Surname.AutoSize = True
        Me.Other_Surname.Location = New System.Drawing.Point(261, 69)
        Me.Other_Surname.Size = New System.Drawing.Size(160, 20)
        Me.Other_Surname.Text = "Allow 'Other Surname' "
        Me.Other_Surname.Name = "Other_Surname"
        '
        'Hidden_Email
        '
        Me.Hidden_Email.Location = New System.Drawing.Point(261, 28)
        Me.Hidden_Email.Size = New System.Drawing.Size(199, 20)
        Me.Hidden_Email.Text = "Allow hidden email addresses"
        Me.Hidden_Email.Name = "Hidden_Email"
        '
        'btn_down
        '
        Me.btn_down.Location = New System.Drawing.Point(171, 69)
        Me.btn_down.Size = New System.Drawing.Size(76, 35)
        Me.btn_down.Text = "Down"
        Me.btn_down.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_down.Name = "btn_down"
        '
        'btn_up
        '
        Me.btn_up.Location = New System.Drawing.Point(170, 28)
        Me.btn_up.Size = New System.Drawing.Size(76, 35)
        Me.btn_up.Text = "Up"
        Me.btn_up.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_up.Name = "btn_up"
        '
        'Order
        '
        Me.Order.Location = New System.Drawing.Point(9, 28)
        Me.Order.Size = New System.Drawing.Size(155, 106)
        Me.Order.Name = "Order"
        '
        'TabPage2
        '
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Size = New System.Drawing.Size(1000, 570)
        Me.TabPage2.Controls.Add(Me.Email_Text)
        Me.TabPage2.Controls.Add(Me.Exchange_panel)
        Me.TabPage2.Controls.Add(Me.Signature_Label)
        Me.TabPage2.Controls.Add(Me.ReadReceipt)
        Me.TabPage2.Controls.Add(Me.Email_Priotity)
        Me.TabPage2.Controls.Add(Me.Label2)
        Me.TabPage2.Controls.Add(Me.Send_Method)
        Me.TabPage2.Controls.Add(Me.Label3)
        Me.TabPage2.Controls.Add(Me.Subject)
        Me.TabPage2.Controls.Add(Me.Label1)
        Me.TabPage2.Controls.Add(Me.Email_Button_Bar)
        Me.TabPage2.Controls.Add(Me.ToolStrip3)
        Me.TabPage2.Text = "Compose Email"
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Email_Priotity
        '
        Me.Email_Priotity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Email_Priotity.Size = New System.Drawing.Size(100, 24)
        Me.Email_Priotity.Location = New System.Drawing.Point(590, 89)
        Me.Email_Priotity.Name = "Email_Priotity"
        '
        'Label2
        '
        Me.Label2.Text = "Priority"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label2.Size = New System.Drawing.Size(60, 22)
        Me.Label2.Location = New System.Drawing.Point(526, 90)
        Me.Label2.Name = "Label2"
        '
        'Send_Method
        '
        Me.Send_Method.Size = New System.Drawing.Size(250, 24)
        Me.Send_Method.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Send_Method.Location = New System.Drawing.Point(120, 117)
        Me.Send_Method.Name = "Send_Method"
        '
        'Label1
        '
        Me.Label1.Text = "Subject"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label1.Size = New System.Drawing.Size(110, 22)
        Me.Label1.Location = New System.Drawing.Point(6, 90)
        Me.Label1.Name = "Label1"
        '
        'ReadReceipt
        '
        Me.ReadReceipt.Text = "Read Receipt"
        Me.ReadReceipt.Size = New System.Drawing.Size(120, 22)
        Me.ReadReceipt.Location = New System.Drawing.Point(700, 90)
        Me.ReadReceipt.Name = "ReadReceipt"
        '
        'Subject
        '
        Me.Subject.Size = New System.Drawing.Size(400, 22)
        Me.Subject.Location = New System.Drawing.Point(120, 90)
        Me.Subject.Name = "Subject"
        '
        'Label3
        '
        Me.Label3.Size = New System.Drawing.Size(110, 22)
        Me.Label3.Text = "Create Method"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label3.Location = New System.Drawing.Point(6, 118)
        Me.Label3.Name = "Label3"
        '
        'Email_Button_Bar
        '
        Me.Email_Button_Bar.Dock = System.Windows.Forms.DockStyle.Top
        Me.Email_Button_Bar.Name = "Email_Button_Bar"
        '
        'Email_Text
        '
        Me.Email_Text.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Email_Text.Location = New System.Drawing.Point(0, 176)
        Me.Email_Text.Size = New System.Drawing.Size(1000, 394)
        Me.Email_Text.Name = "Email_Text"
        '
        'TabPage3
        '
        Me.TabPage3.Location = New System.Drawing.Point(4, 24)
        Me.TabPage3.Controls.Add(Me.btn_details_edit)
        Me.TabPage3.Controls.Add(Me.Personal_details)
        Me.TabPage3.Controls.Add(Me.Email_Letter)
        Me.TabPage3.Controls.Add(Me.custom_Letter)
        Me.TabPage3.Controls.Add(Me.btn_Remove)
        Me.TabPage3.Controls.Add(Me.Attachment_list)
        Me.TabPage3.Controls.Add(Me.bnt_Attachment)
        Me.TabPage3.Text = "Add Attachments"
        Me.TabPage3.Size = New System.Drawing.Size(1000, 570)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Attachment_list
        '
        Me.Attachment_list.Location = New System.Drawing.Point(122, 12)
        Me.Attachment_list.Size = New System.Drawing.Size(597, 240)
        Me.Attachment_list.Name = "Attachment_list"
        '
        'btn_Remove
        '
        Me.btn_Remove.Text = "Remove"
        Me.btn_Remove.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Remove.Location = New System.Drawing.Point(6, 61)
        Me.btn_Remove.Size = New System.Drawing.Size(110, 43)
        Me.btn_Remove.Name = "btn_Remove"
        '
        'bnt_Attachment
        '
        Me.bnt_Attachment.Size = New System.Drawing.Size(110, 43)
        Me.bnt_Attachment.Text = "&Attachment"
        Me.bnt_Attachment.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bnt_Attachment.Location = New System.Drawing.Point(6, 12)
        Me.bnt_Attachment.Name = "bnt_Attachment"
        '
        'mode_individual
        '
        Me.mode_individual.Text = "Individual Format"
        Me.mode_individual.Location = New System.Drawing.Point(490, 50)
        Me.mode_individual.Size = New System.Drawing.Size(170, 24)
        Me.mode_individual.Name = "mode_individual"
        '
        'Mode_Family
        '
        Me.Mode_Family.Checked = True
        Me.Mode_Family.Text = "Family Format"
        Me.Mode_Family.Location = New System.Drawing.Point(490, 24)
        Me.Mode_Family.Size = New System.Drawing.Size(150, 24)
        Me.Mode_Family.Name = "Mode_Family"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Size = New System.Drawing.Size(1008, 24)
        Me.MenuStrip1.Text = "MenuStrip1"
        Me.MenuStrip1.Name = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton_Close, Me.ToolStripSeparator5, Me.ToolStripLabel1, Me.ToolStripSeparator1, Me.ToolStripDropDownButton1, Me.ToolStripSeparator14, Me.ToolStripButton_Load, Me.ToolStripButton_Filters, Me.ToolStripSeparator4, Me.ToolStripButton1_tracking, Me.ToolStripButton_Queue, Me.ToolStripSeparator2, Me.ToolStripButton_test, Me.ToolStripButton2_History, Me.ToolStripSeparator7, Me.ToolStripDropDownButton_Toolbox, Me.ToolStripButton_Help})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Size = New System.Drawing.Size(1008, 54)
        Me.ToolStrip1.Text = "ToolStrip1"
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'ToolStripButton_Close
        '
        Me.ToolStripButton_Close.AutoSize = False
        Me.ToolStripButton_Close.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Close.Text = "&Close"
        Me.ToolStripButton_Close.Name = "ToolStripButton_Close"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 54)
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.AutoSize = False
        Me.ToolStripLabel1.Size = New System.Drawing.Size(200, 51)
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 54)
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'ToolStripButton_Load
        '
        Me.ToolStripButton_Load.AutoSize = False
        Me.ToolStripButton_Load.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Load.Text = "&Load"
        Me.ToolStripButton_Load.Name = "ToolStripButton_Load"
        '
        'ToolStripDropDownButton1
        '
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Create_and_Send, Me.Create_only})
        Me.ToolStripDropDownButton1.AutoSize = False
        Me.ToolStripDropDownButton1.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripDropDownButton1.Text = "&Send"
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        '
        'Create_and_Send
        '
        Me.Create_and_Send.Size = New System.Drawing.Size(308, 22)
        Me.Create_and_Send.Text = "Send to Email Queue then Dispatch them"
        Me.Create_and_Send.Name = "Create_and_Send"
        '
        'Create_only
        '
        Me.Create_only.Size = New System.Drawing.Size(308, 22)
        Me.Create_only.Text = "Send && Hold in Email Queue"
        Me.Create_only.Name = "Create_only"
        '
        'ToolStripButton1_tracking
        '
        Me.ToolStripButton1_tracking.AutoSize = False
        Me.ToolStripButton1_tracking.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton1_tracking.Text = "&Tracking"
        Me.ToolStripButton1_tracking.Name = "ToolStripButton1_tracking"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 54)
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        '
        'ToolStripButton_Queue
        '
        Me.ToolStripButton_Queue.AutoSize = False
        Me.ToolStripButton_Queue.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Queue.Text = "&Queue"
        Me.ToolStripButton_Queue.Name = "ToolStripButton_Queue"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 54)
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        'ToolStripButton_Help
        '
        Me.ToolStripButton_Help.AutoSize = False
        Me.ToolStripButton_Help.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Help.Text = "&Help"
        Me.ToolStripButton_Help.Name = "ToolStripButton_Help"
        '
        'ToolStrip3
        '
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1_Clear, Me.ToolStripSeparator8, Me.ToolStripButton2_retrieve, Me.ToolStripButton1_save, Me.ToolStripSeparator3, Me.ToolStripButton_Given, Me.ToolStripButton_Surname, Me.ToolStripButton_CC, Me.ToolStripButton_Signature, Me.ToolStripSeparator11, Me.ToolStripButton3_Image, Me.ToolStripDropDown_HyperLink, Me.mnuTable, Me.ToolStripDropDownButton_colour, Me.ToolStripDropDownButton2})
        Me.ToolStrip3.Text = "ToolStrip3"
        Me.ToolStrip3.Size = New System.Drawing.Size(1000, 54)
        Me.ToolStrip3.Dock = System.Windows.Forms.DockStyle.Top
        Me.ToolStrip3.Name = "ToolStrip3"
        '
        'ToolStripButton_Given
        '
        Me.ToolStripButton_Given.AutoSize = False
        Me.ToolStripButton_Given.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Given.Text = "&Given"
        Me.ToolStripButton_Given.Name = "ToolStripButton_Given"
        '
        'ToolStripButton_Surname
        '
        Me.ToolStripButton_Surname.AutoSize = False
        Me.ToolStripButton_Surname.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Surname.Text = "Sur&name"
        Me.ToolStripButton_Surname.Name = "ToolStripButton_Surname"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 54)
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        '
        'Context_Cut
        '
        Me.Context_Cut.Size = New System.Drawing.Size(109, 22)
        Me.Context_Cut.Text = "Cut"
        Me.Context_Cut.Name = "Context_Cut"
        '
        'Context_Copy
        '
        Me.Context_Copy.Size = New System.Drawing.Size(109, 22)
        Me.Context_Copy.Text = "Copy"
        Me.Context_Copy.Name = "Context_Copy"
        '
        'Context_Paste
        '
        Me.Context_Paste.Size = New System.Drawing.Size(109, 22)
        Me.Context_Paste.Text = "Paste"
        Me.Context_Paste.Name = "Context_Paste"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(106, 6)
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        '
        'Context_Undo
        '
        Me.Context_Undo.Size = New System.Drawing.Size(109, 22)
        Me.Context_Undo.Text = "Undo"
        Me.Context_Undo.Name = "Context_Undo"
        '
        'Context_Redo
        '
        Me.Context_Redo.Size = New System.Drawing.Size(109, 22)
        Me.Context_Redo.Text = "Redo"
        Me.Context_Redo.Name = "Context_Redo"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(106, 6)
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        '
        'Context_Search
        '
        Me.Context_Search.Size = New System.Drawing.Size(109, 22)
        Me.Context_Search.Text = "Search"
        Me.Context_Search.Name = "Context_Search"
        '
        'Context_Colour
        '
        Me.Context_Colour.Text = "Text Colour"
        Me.Context_Colour.Name = "Context_Colour"
        '
        'Context_Background
        '
        Me.Context_Background.Text = "Text Background Colour"
        Me.Context_Background.Name = "Context_Background"
        '
        'Remember_settings
        '
        Me.Remember_settings.Text = "Remember Settings"
        Me.Remember_settings.Location = New System.Drawing.Point(490, 126)
        Me.Remember_settings.Size = New System.Drawing.Size(150, 20)
        Me.Remember_settings.Name = "Remember_settings"
        '
        'ToolStripButton_Signature
        '
        Me.ToolStripButton_Signature.Text = "Signature"
        Me.ToolStripButton_Signature.Name = "ToolStripButton_Signature"
        '
        'ToolStripDropDown_HyperLink
        '
        Me.ToolStripDropDown_HyperLink.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Create_Hyperlink, Me.Edit_hyperlink, Me.View_HyperLinks})
        Me.ToolStripDropDown_HyperLink.Text = "Hyperlink"
        Me.ToolStripDropDown_HyperLink.Name = "ToolStripDropDown_HyperLink"
        '
        'Create_Hyperlink
        '
        Me.Create_Hyperlink.Text = "Create Hyperlink"
        Me.Create_Hyperlink.Name = "Create_Hyperlink"
        '
        'Edit_hyperlink
        '
        Me.Edit_hyperlink.Text = "Edit Hyperlink"
        Me.Edit_hyperlink.Name = "Edit_hyperlink"
        '
        'View_HyperLinks
        '
        Me.View_HyperLinks.Text = "Turn Hyperlink View 'OFF'"
        Me.View_HyperLinks.Name = "View_HyperLinks"
        '
        'mnuTable
        '
        Me.mnuTable.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTable_Insert, Me.mnuTable_Delete, Me.mnuTable_Select, Me.mnuTable_Split, Me.ToolStripSeparator6, Me.mnuTable_Properties})
        Me.mnuTable.Text = "&Table"
        Me.mnuTable.Name = "mnuTable"
        '
        'mnuTable_Insert
        '
        Me.mnuTable_Insert.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTable_Insert_Table, Me.menuItem21, Me.mnuTable_Insert_ColumnToTheLeft, Me.mnuTable_Insert_ColumnToTheRight, Me.menuItem24, Me.mnuTable_Insert_RowAbove, Me.mnuTable_Insert_RowBelow})
        Me.mnuTable_Insert.Text = "&Insert"
        Me.mnuTable_Insert.Name = "mnuTable_Insert"
        '
        'mnuTable_Insert_Table
        '
        Me.mnuTable_Insert_Table.Text = "&Table..."
        Me.mnuTable_Insert_Table.Name = "mnuTable_Insert_Table"
        '
        'menuItem21
        '
        Me.menuItem21.Name = "menuItem21"
        '
        'mnuTable_Insert_ColumnToTheLeft
        '
        Me.mnuTable_Insert_ColumnToTheLeft.Text = "Column to the &Left"
        Me.mnuTable_Insert_ColumnToTheLeft.Name = "mnuTable_Insert_ColumnToTheLeft"
        '
        'mnuTable_Insert_ColumnToTheRight
        '
        Me.mnuTable_Insert_ColumnToTheRight.Text = "Column to the &Right"
        Me.mnuTable_Insert_ColumnToTheRight.Name = "mnuTable_Insert_ColumnToTheRight"
        '
        'menuItem24
        '
        Me.menuItem24.Name = "menuItem24"
        '
        'mnuTable_Insert_RowAbove
        '
        Me.mnuTable_Insert_RowAbove.Text = "Row &Above"
        Me.mnuTable_Insert_RowAbove.Name = "mnuTable_Insert_RowAbove"
        '
        'mnuTable_Insert_RowBelow
        '
        Me.mnuTable_Insert_RowBelow.Text = "Row &Below"
        Me.mnuTable_Insert_RowBelow.Name = "mnuTable_Insert_RowBelow"
        '
        'mnuTable_Delete
        '
        Me.mnuTable_Delete.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTable_Delete_Table, Me.mnuTable_Delete_Column, Me.mnuTable_Delete_Rows, Me.mnuTable_Delete_Cells})
        Me.mnuTable_Delete.Text = "&Delete"
        Me.mnuTable_Delete.Name = "mnuTable_Delete"
        '
        'mnuTable_Delete_Table
        '
        Me.mnuTable_Delete_Table.Text = "&Table"
        Me.mnuTable_Delete_Table.Name = "mnuTable_Delete_Table"
        '
        'mnuTable_Delete_Column
        '
        Me.mnuTable_Delete_Column.Text = "&Columns"
        Me.mnuTable_Delete_Column.Name = "mnuTable_Delete_Column"
        '
        'mnuTable_Delete_Rows
        '
        Me.mnuTable_Delete_Rows.Text = "&Rows"
        Me.mnuTable_Delete_Rows.Name = "mnuTable_Delete_Rows"
        '
        'mnuTable_Delete_Cells
        '
        Me.mnuTable_Delete_Cells.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTable_Delete_Cells_shiftLeft, Me.mnuTable_Delete_Cells_entireRow, Me.mnuTable_Delete_Cells_entireColumn})
        Me.mnuTable_Delete_Cells.Text = "C&ells"
        Me.mnuTable_Delete_Cells.Name = "mnuTable_Delete_Cells"
        '
        'mnuTable_Delete_Cells_shiftLeft
        '
        Me.mnuTable_Delete_Cells_shiftLeft.Text = "Shift Cells &Left"
        Me.mnuTable_Delete_Cells_shiftLeft.Name = "mnuTable_Delete_Cells_shiftLeft"
        '
        'mnuTable_Delete_Cells_entireRow
        '
        Me.mnuTable_Delete_Cells_entireRow.Text = "Delete Entire &Row"
        Me.mnuTable_Delete_Cells_entireRow.Name = "mnuTable_Delete_Cells_entireRow"
        '
        'mnuTable_Delete_Cells_entireColumn
        '
        Me.mnuTable_Delete_Cells_entireColumn.Text = "Delete Entire &Column"
        Me.mnuTable_Delete_Cells_entireColumn.Name = "mnuTable_Delete_Cells_entireColumn"
        '
        'mnuTable_Select
        '
        Me.mnuTable_Select.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTable_Select_Table, Me.mnuTable_Select_Row, Me.mnuTable_Select_Column, Me.mnuTable_Select_Cell})
        Me.mnuTable_Select.Text = "&Select"
        Me.mnuTable_Select.Name = "mnuTable_Select"
        '
        'mnuTable_Select_Table
        '
        Me.mnuTable_Select_Table.Text = "&Table"
        Me.mnuTable_Select_Table.Name = "mnuTable_Select_Table"
        '
        'mnuTable_Select_Row
        '
        Me.mnuTable_Select_Row.Text = "&Row"
        Me.mnuTable_Select_Row.Name = "mnuTable_Select_Row"
        '
        'mnuTable_Select_Column
        '
        Me.mnuTable_Select_Column.Text = "&Column"
        Me.mnuTable_Select_Column.Name = "mnuTable_Select_Column"
        '
        'mnuTable_Select_Cell
        '
        Me.mnuTable_Select_Cell.Text = "C&ell"
        Me.mnuTable_Select_Cell.Name = "mnuTable_Select_Cell"
        '
        'mnuTable_Split
        '
        Me.mnuTable_Split.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTable_Split_Above, Me.mnuTable_Split_Below})
        Me.mnuTable_Split.Text = "S&plit Table"
        Me.mnuTable_Split.Name = "mnuTable_Split"
        '
        'mnuTable_Split_Above
        '
        Me.mnuTable_Split_Above.Text = "&Above"
        Me.mnuTable_Split_Above.Name = "mnuTable_Split_Above"
        '
        'mnuTable_Split_Below
        '
        Me.mnuTable_Split_Below.Text = "&Below"
        Me.mnuTable_Split_Below.Name = "mnuTable_Split_Below"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 6)
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        '
        'ToolStripDropDownButton_colour
        '
        Me.ToolStripDropDownButton_colour.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TextColourToolStripMenuItem, Me.TextBackgroundColourToolStripMenuItem})
        Me.ToolStripDropDownButton_colour.Text = "Colour"
        Me.ToolStripDropDownButton_colour.Name = "ToolStripDropDownButton_colour"
        '
        'TextColourToolStripMenuItem
        '
        Me.TextColourToolStripMenuItem.Text = "Text Colour"
        Me.TextColourToolStripMenuItem.Name = "TextColourToolStripMenuItem"
        '
        'TextBackgroundColourToolStripMenuItem
        '
        Me.TextBackgroundColourToolStripMenuItem.Text = "Text Background Colour"
        Me.TextBackgroundColourToolStripMenuItem.Name = "TextBackgroundColourToolStripMenuItem"
        '
        'Signature_Label
        '
        Me.Signature_Label.Text = ""
        Me.Signature_Label.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Signature_Label.Size = New System.Drawing.Size(240, 22)
        Me.Signature_Label.Location = New System.Drawing.Point(380, 118)
        Me.Signature_Label.Name = "Signature_Label"
        '
        'btn_untag
        '
        Me.btn_untag.Size = New System.Drawing.Size(24, 24)
        Me.btn_untag.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_untag.Location = New System.Drawing.Point(826, 128)
        Me.btn_untag.Name = "btn_untag"
        '
        'btn_tag
        '
        Me.btn_tag.Size = New System.Drawing.Size(24, 24)
        Me.btn_tag.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_tag.Location = New System.Drawing.Point(800, 128)
        Me.btn_tag.Name = "btn_tag"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(203, 22)
        Me.ToolStripMenuItem4.Text = "Venue Booking Calendar"
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(200, 6)
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(203, 22)
        Me.ToolStripMenuItem6.Text = "Tutor"
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        '
        'Duplicate_Email
        '
        Me.Duplicate_Email.Text = "Don't load duplicates"
        Me.Duplicate_Email.Location = New System.Drawing.Point(490, 102)
        Me.Duplicate_Email.Size = New System.Drawing.Size(200, 20)
        Me.Duplicate_Email.Name = "Duplicate_Email"
        '
        'ToolStripButton_CC
        '
        Me.ToolStripButton_CC.Text = "&CC"
        Me.ToolStripButton_CC.Name = "ToolStripButton_CC"
        '
        'Column1
        '
        Me.Column1.HeaderText = "Send"
        Me.Column1.Width = 50
        Me.Column1.Name = "Column1"
        '
        'Column2
        '
        Me.Column2.HeaderText = "Mode"
        Me.Column2.Name = "Column2"
        '
        'Column3
        '
        Me.Column3.HeaderText = "Class_id"
        Me.Column3.Name = "Column3"
        '
        'Column4
        '
        Me.Column4.HeaderText = "Custody"
        Me.Column4.Name = "Column4"
        '
        'Column5
        '
        Me.Column5.HeaderText = "Protection"
        Me.Column5.Name = "Column5"
        '
        'Column6
        '
        Me.Column6.HeaderText = "Violence"
        Me.Column6.Name = "Column6"
        '
        'Column7
        '
        Me.Column7.HeaderText = "Surname"
        Me.Column7.Name = "Column7"
        '
        'Column8
        '
        Me.Column8.HeaderText = "Given"
        Me.Column8.Name = "Column8"
        '
        'Column9
        '
        Me.Column9.HeaderText = "Class"
        Me.Column9.Name = "Column9"
        '
        'Column10
        '
        Me.Column10.HeaderText = "Notes"
        Me.Column10.Name = "Column10"
        '
        'Panel1
        '
        Me.Panel1.Location = New System.Drawing.Point(580, 435)
        Me.Panel1.Size = New System.Drawing.Size(215, 72)
        Me.Panel1.Name = "Panel1"
        '
        'Prayer_Year
        '
        Me.Prayer_Year.Location = New System.Drawing.Point(250, 2)
        Me.Prayer_Year.Size = New System.Drawing.Size(70, 24)
        Me.Prayer_Year.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Prayer_Year.Enabled = False
        Me.Prayer_Year.Name = "Prayer_Year"
        '
        'Prayer_Month
        '
        Me.Prayer_Month.Location = New System.Drawing.Point(134, 2)
        Me.Prayer_Month.Size = New System.Drawing.Size(110, 24)
        Me.Prayer_Month.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Prayer_Month.Enabled = False
        Me.Prayer_Month.Name = "Prayer_Month"
        '
        'Exchange_Prayer
        '
        Me.Exchange_Prayer.Text = "Exchange Prayer"
        Me.Exchange_Prayer.Location = New System.Drawing.Point(0, 3)
        Me.Exchange_Prayer.Size = New System.Drawing.Size(130, 22)
        Me.Exchange_Prayer.Name = "Exchange_Prayer"
        '
        'Exchange_panel
        '
        Me.Exchange_panel.Controls.Add(Me.Opt_Send_all_Emails)
        Me.Exchange_panel.Controls.Add(Me.Button_Prayer_Setup)
        Me.Exchange_panel.Controls.Add(Me.Prayer_Year)
        Me.Exchange_panel.Controls.Add(Me.Prayer_Month)
        Me.Exchange_panel.Controls.Add(Me.Exchange_Prayer)
        Me.Exchange_panel.Visible = False
        Me.Exchange_panel.Size = New System.Drawing.Size(616, 28)
        Me.Exchange_panel.Location = New System.Drawing.Point(120, 144)
        Me.Exchange_panel.Name = "Exchange_panel"
        '
        'Button_Prayer_Setup
        '
        Me.Button_Prayer_Setup.Location = New System.Drawing.Point(326, 1)
        Me.Button_Prayer_Setup.Size = New System.Drawing.Size(80, 26)
        Me.Button_Prayer_Setup.Text = "Setup"
        Me.Button_Prayer_Setup.Enabled = False
        Me.Button_Prayer_Setup.Name = "Button_Prayer_Setup"
        '
        'Opt_Send_all_Emails
        '
        Me.Opt_Send_all_Emails.Location = New System.Drawing.Point(412, 3)
        Me.Opt_Send_all_Emails.Size = New System.Drawing.Size(200, 22)
        Me.Opt_Send_all_Emails.Text = "Send to all Family Emails"
        Me.Opt_Send_all_Emails.Enabled = False
        Me.Opt_Send_all_Emails.Name = "Opt_Send_all_Emails"
        '
        'A_Main_Email_control
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 696)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.Item_list)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "A_Main_Email_control"
        Me.Tag = "0"
        Me.Text = "Email"
        CType(Me.Email_List2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Email_List, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenu_Clipboard.ResumeLayout(False)
        Me.ContextMenu_Clipboard.PerformLayout()
        Me.TabControl.ResumeLayout(False)
        Me.TabControl.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.manual_group.ResumeLayout(False)
        Me.manual_group.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
