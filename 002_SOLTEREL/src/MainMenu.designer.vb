<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainMenu
    Inherits System.Windows.Forms.Form

    Private Dashboard_loading As Integer
    Private allow_backup As Integer
    Private loading As Integer
    Private last_selection As Integer
    Private loaded As Integer
    Private open_message_board As Integer
    Private Message_Board_Change As Integer
    Private Message_board_Loaded As Integer
    Private visitation_loading As Integer
    Private blank_active As Integer
    Private allow_alert_message As Integer

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton_Exit As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_Manual As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_Registration As System.Windows.Forms.ToolStripButton
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Program_Selection As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents menu_List0 As System.Windows.Forms.ListBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents menu_List1 As System.Windows.Forms.ListBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents menu_List2 As System.Windows.Forms.ListBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents menu_List3 As System.Windows.Forms.ListBox
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents Address_Book As System.Windows.Forms.ListBox
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents Toolbar_date As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Toolbar_Vision As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Background_timer As System.Windows.Forms.Timer
    Friend WithEvents Group_people As System.Windows.Forms.ListBox
    Friend WithEvents Group_List As System.Windows.Forms.ListBox
    Friend WithEvents Group_Choice As System.Windows.Forms.ComboBox
    Friend WithEvents Group_Total As System.Windows.Forms.Label
    Friend WithEvents TextControl As TXTextControl.TextControl
    Friend WithEvents ButtonBar1 As TXTextControl.ButtonBar
    Friend WithEvents Message_on_startup As System.Windows.Forms.CheckBox
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btn_address_report As System.Windows.Forms.Button
    Friend WithEvents File_count As System.Windows.Forms.Label
    Friend WithEvents btn_address_map As System.Windows.Forms.Button
    Friend WithEvents btn_address_email As System.Windows.Forms.Button
    Friend WithEvents btn_address_sms As System.Windows.Forms.Button
    Friend WithEvents btn_address_open As System.Windows.Forms.Button
    Friend WithEvents Address_book_Filter1 As System.Windows.Forms.ComboBox
    Friend WithEvents Fast_Find As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btn_address_edit As System.Windows.Forms.Button
    Friend WithEvents btn_group_map As System.Windows.Forms.Button
    Friend WithEvents btn_group_edit As System.Windows.Forms.Button
    Friend WithEvents btn_group_open As System.Windows.Forms.Button
    Friend WithEvents btn_group_email As System.Windows.Forms.Button
    Friend WithEvents btn_group_sms As System.Windows.Forms.Button
    Friend WithEvents btn_group_report As System.Windows.Forms.Button
    Friend WithEvents TabPage10 As System.Windows.Forms.TabPage
    Friend WithEvents address2 As System.Windows.Forms.TextBox
    Friend WithEvents address1 As System.Windows.Forms.TextBox
    Friend WithEvents Email_Text As TXTextControl.TextControl
    Friend WithEvents Subject As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Email_Button_Bar As TXTextControl.ButtonBar
    Friend WithEvents ToolStrip3 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton_Given As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton_Surname As System.Windows.Forms.ToolStripButton
    Friend WithEvents Email_List_Name As System.Windows.Forms.ListBox
    Friend WithEvents btn_send As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Dummy_checkbox As System.Windows.Forms.CheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Sms_List_Name As System.Windows.Forms.ListBox
    Friend WithEvents Sms_Text As TXTextControl.TextControl
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton1_Clear As System.Windows.Forms.ToolStripButton
    Friend WithEvents Schedule_Pick_Time As System.Windows.Forms.DateTimePicker
    Friend WithEvents Schedule_Pick_Date As System.Windows.Forms.DateTimePicker
    Friend WithEvents Schedule As System.Windows.Forms.CheckBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents label_Txt As System.Windows.Forms.Label
    Friend WithEvents label_label_Txt As System.Windows.Forms.Label
    Friend WithEvents Label_Characters As System.Windows.Forms.Label
    Friend WithEvents Label_Label_Characters As System.Windows.Forms.Label
    Friend WithEvents ToolStripDropDownButton2 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents Speller_Switch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripDropDownButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents speller_switch2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents spell_options As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Spell_Image As System.Windows.Forms.ImageList
    Friend WithEvents EditUserDictionaryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditUserDictionaryToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Btn_Send_Sms As System.Windows.Forms.Button
    Friend WithEvents HelpContentsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpIndexToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FenviVioManualToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AboutFenviVioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Pre_Visit_Note As System.Windows.Forms.TextBox
    Friend WithEvents Btn_Delete As System.Windows.Forms.Button
    Friend WithEvents Btn_visit_note_save As System.Windows.Forms.Button
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Dummy_key As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents email_panel As System.Windows.Forms.Panel
    Friend WithEvents sms_panel As System.Windows.Forms.Panel
    Friend WithEvents group_panel As System.Windows.Forms.Panel
    Friend WithEvents Setup_tab As System.Windows.Forms.Button
    Friend WithEvents Utilities_Tab As System.Windows.Forms.Button
    Friend WithEvents Explore_tab As System.Windows.Forms.Button
    Friend WithEvents Church_Tab As System.Windows.Forms.Button
    Friend WithEvents menu0_background As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents menu1_background As System.Windows.Forms.Label
    Friend WithEvents menu2_background As System.Windows.Forms.Label
    Friend WithEvents menu3_background As System.Windows.Forms.Label
    Friend WithEvents DB_Listbox As System.Windows.Forms.ListBox
    Friend WithEvents DB_Listbox_background As System.Windows.Forms.Label
    Friend WithEvents family_portrait As System.Windows.Forms.PictureBox
    Friend WithEvents Portrait_background As System.Windows.Forms.PictureBox
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Alert_timer As System.Windows.Forms.Timer
    Friend WithEvents Getting_Started_Menu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Status_Label As System.Windows.Forms.Label
    Friend WithEvents Church_Status As System.Windows.Forms.Label
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Cloud_DB As System.Windows.Forms.ToolStripButton
    Friend WithEvents syn_label As System.Windows.Forms.Label
    Friend WithEvents Cloud_items_sync As System.Windows.Forms.Label
    Friend WithEvents Cloud_Timer As System.Windows.Forms.Timer
    Friend WithEvents ContextMenu_Clipboard1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Context_Cut1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Context_Copy1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Context_Paste1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Context_Undo1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Context_Redo1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Context_Search1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenu_Clipboard2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Context_Cut2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Context_Copy2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Context_Paste2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Context_Undo2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Context_Redo2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Context_Search2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Context_Colour2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Context_Background2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenu_Clipboard3 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Context_Cut3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Context_Copy3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Context_Paste3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Context_Undo3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Context_Redo3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Context_Search3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Context_Colour3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Context_Background3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Display_Full_Name As System.Windows.Forms.RadioButton
    Friend WithEvents Display_Initial As System.Windows.Forms.RadioButton
    Friend WithEvents Dashboard_btn As System.Windows.Forms.ToolStripButton
    Friend WithEvents Dashboard_separator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripDropDownButton_Toolbox As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripMenuItem_Family As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_Groups As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_QuickDate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem_Scribble As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem_Manual As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem_Navigate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_Exit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Btn_Alerts As System.Windows.Forms.Button
    Friend WithEvents Alerts_List As System.Windows.Forms.ListBox
    Friend WithEvents TxSpellChecker1 As TXTextControl.Proofing.TXSpellChecker
    Friend WithEvents ToolStripDropDownButton_Help As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents Btn_Help_File As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Btn_Help_Remote As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GettingStartedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Cloud_Syn_Now As ToolStripButton
    Friend WithEvents ToolStripButton_Update As ToolStripDropDownButton
    Friend WithEvents ToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator15 As ToolStripSeparator
    Friend WithEvents ToolStripMenuItem3 As ToolStripMenuItem
    Friend WithEvents Venue_Btn As ToolStripButton
    Friend WithEvents ToolStripSeparator16 As ToolStripSeparator
    Friend WithEvents ToolStripMenuItem4 As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator17 As ToolStripSeparator
    Friend WithEvents ToolStripMenuItem5 As ToolStripMenuItem
    Friend WithEvents Drop_Tool_About As ToolStripMenuItem
    Friend WithEvents ToolStripButton_Tutor As ToolStripButton
    Friend WithEvents ToolStripMenuItem6 As ToolStripMenuItem
    Friend WithEvents Btn_complete As Button
    Friend WithEvents Btn_Error_Report As Button
    Friend WithEvents Toolbar_Logedin As ToolStripStatusLabel
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Email_List = New System.Windows.Forms.DataGridView()
        Me.visitation_list = New DataGridView()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton_Exit = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Manual = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Registration = New System.Windows.Forms.ToolStripButton()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Program_Selection = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.menu_List0 = New System.Windows.Forms.ListBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.menu_List1 = New System.Windows.Forms.ListBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.menu_List2 = New System.Windows.Forms.ListBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.menu_List3 = New System.Windows.Forms.ListBox()
        Me.StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.Address_Book = New System.Windows.Forms.ListBox()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.Toolbar_date = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Toolbar_Vision = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Background_timer = New System.Windows.Forms.Timer(Me.components)
        Me.Group_people = New System.Windows.Forms.ListBox()
        Me.Group_List = New System.Windows.Forms.ListBox()
        Me.Group_Choice = New System.Windows.Forms.ComboBox()
        Me.Group_Total = New System.Windows.Forms.Label()
        Me.TextControl = New TXTextControl.TextControl()
        Me.ButtonBar1 = New TXTextControl.ButtonBar()
        Me.Message_on_startup = New System.Windows.Forms.CheckBox()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btn_address_report = New System.Windows.Forms.Button()
        Me.File_count = New System.Windows.Forms.Label()
        Me.btn_address_map = New System.Windows.Forms.Button()
        Me.btn_address_email = New System.Windows.Forms.Button()
        Me.btn_address_sms = New System.Windows.Forms.Button()
        Me.btn_address_open = New System.Windows.Forms.Button()
        Me.Address_book_Filter1 = New System.Windows.Forms.ComboBox()
        Me.Fast_Find = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btn_address_edit = New System.Windows.Forms.Button()
        Me.btn_group_map = New System.Windows.Forms.Button()
        Me.btn_group_edit = New System.Windows.Forms.Button()
        Me.btn_group_open = New System.Windows.Forms.Button()
        Me.btn_group_email = New System.Windows.Forms.Button()
        Me.btn_group_sms = New System.Windows.Forms.Button()
        Me.btn_group_report = New System.Windows.Forms.Button()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.address2 = New System.Windows.Forms.TextBox()
        Me.address1 = New System.Windows.Forms.TextBox()
        Me.Email_Text = New TXTextControl.TextControl()
        Me.Subject = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Email_Button_Bar = New TXTextControl.ButtonBar()
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton_Given = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_Surname = New System.Windows.Forms.ToolStripButton()
        Me.Email_List_Name = New System.Windows.Forms.ListBox()
        Me.btn_send = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Dummy_checkbox = New System.Windows.Forms.CheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Sms_List_Name = New System.Windows.Forms.ListBox()
        Me.Sms_Text = New TXTextControl.TextControl()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton1_Clear = New System.Windows.Forms.ToolStripButton()
        Me.Schedule_Pick_Time = New System.Windows.Forms.DateTimePicker()
        Me.Schedule_Pick_Date = New System.Windows.Forms.DateTimePicker()
        Me.Schedule = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.label_Txt = New System.Windows.Forms.Label()
        Me.label_label_Txt = New System.Windows.Forms.Label()
        Me.Label_Characters = New System.Windows.Forms.Label()
        Me.Label_Label_Characters = New System.Windows.Forms.Label()
        Me.ToolStripDropDownButton2 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.Speller_Switch = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.speller_switch2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.spell_options = New System.Windows.Forms.ToolStripMenuItem()
        Me.Spell_Image = New System.Windows.Forms.ImageList(Me.components)
        Me.EditUserDictionaryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditUserDictionaryToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Btn_Send_Sms = New System.Windows.Forms.Button()
        Me.HelpContentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpIndexToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FenviVioManualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.AboutFenviVioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Pre_Visit_Note = New System.Windows.Forms.TextBox()
        Me.Btn_Delete = New System.Windows.Forms.Button()
        Me.Btn_visit_note_save = New System.Windows.Forms.Button()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Dummy_key = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.email_panel = New System.Windows.Forms.Panel()
        Me.sms_panel = New System.Windows.Forms.Panel()
        Me.group_panel = New System.Windows.Forms.Panel()
        Me.Setup_tab = New System.Windows.Forms.Button()
        Me.Utilities_Tab = New System.Windows.Forms.Button()
        Me.Explore_tab = New System.Windows.Forms.Button()
        Me.Church_Tab = New System.Windows.Forms.Button()
        Me.menu0_background = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.menu1_background = New System.Windows.Forms.Label()
        Me.menu2_background = New System.Windows.Forms.Label()
        Me.menu3_background = New System.Windows.Forms.Label()
        Me.DB_Listbox = New System.Windows.Forms.ListBox()
        Me.DB_Listbox_background = New System.Windows.Forms.Label()
        Me.family_portrait = New System.Windows.Forms.PictureBox()
        Me.Portrait_background = New System.Windows.Forms.PictureBox()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Alert_timer = New System.Windows.Forms.Timer(Me.components)
        Me.Getting_Started_Menu = New System.Windows.Forms.ToolStripMenuItem()
        Me.Status_Label = New System.Windows.Forms.Label()
        Me.Church_Status = New System.Windows.Forms.Label()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.Cloud_DB = New System.Windows.Forms.ToolStripButton()
        Me.syn_label = New System.Windows.Forms.Label()
        Me.Cloud_items_sync = New System.Windows.Forms.Label()
        Me.Cloud_Timer = New System.Windows.Forms.Timer(Me.components)
        Me.ContextMenu_Clipboard1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Context_Cut1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Context_Copy1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Context_Paste1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.Context_Undo1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Context_Redo1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.Context_Search1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenu_Clipboard2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Context_Cut2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Context_Copy2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Context_Paste2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.Context_Undo2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Context_Redo2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.Context_Search2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Context_Colour2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Context_Background2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenu_Clipboard3 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Context_Cut3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Context_Copy3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Context_Paste3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.Context_Undo3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Context_Redo3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.Context_Search3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Context_Colour3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Context_Background3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Display_Full_Name = New System.Windows.Forms.RadioButton()
        Me.Display_Initial = New System.Windows.Forms.RadioButton()
        Me.Dashboard_btn = New System.Windows.Forms.ToolStripButton()
        Me.Dashboard_separator = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripDropDownButton_Toolbox = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripMenuItem_Family = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_Groups = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_QuickDate = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem_Scribble = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem_Manual = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem_Navigate = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_Exit = New System.Windows.Forms.ToolStripMenuItem()
        Me.Btn_Alerts = New System.Windows.Forms.Button()
        Me.Alerts_List = New System.Windows.Forms.ListBox()
        Me.TxSpellChecker1 = New TXTextControl.Proofing.TXSpellChecker(Me.components)
        Me.ToolStripDropDownButton_Help = New System.Windows.Forms.ToolStripDropDownButton()
        Me.Btn_Help_File = New System.Windows.Forms.ToolStripMenuItem()
        Me.Btn_Help_Remote = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.GettingStartedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Cloud_Syn_Now = New ToolStripButton()
        Me.ToolStripButton_Update = New ToolStripDropDownButton()
        Me.ToolStripMenuItem1 = New ToolStripMenuItem()
        Me.ToolStripSeparator15 = New ToolStripSeparator()
        Me.ToolStripMenuItem3 = New ToolStripMenuItem()
        Me.Venue_Btn = New ToolStripButton()
        Me.ToolStripSeparator16 = New ToolStripSeparator()
        Me.ToolStripMenuItem4 = New ToolStripMenuItem()
        Me.ToolStripSeparator17 = New ToolStripSeparator()
        Me.ToolStripMenuItem5 = New ToolStripMenuItem()
        Me.Drop_Tool_About = New ToolStripMenuItem()
        Me.ToolStripButton_Tutor = New ToolStripButton()
        Me.ToolStripMenuItem6 = New ToolStripMenuItem()
        Me.Btn_complete = New Button()
        Me.Btn_Error_Report = New Button()
        Me.Toolbar_Logedin = New ToolStripStatusLabel()
        CType(Me.Email_List, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.visitation_list, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.family_portrait, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Portrait_background, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.Program_Selection.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.ToolStrip3.SuspendLayout()
        Me.email_panel.SuspendLayout()
        Me.sms_panel.SuspendLayout()
        Me.group_panel.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.ContextMenu_Clipboard1.SuspendLayout()
        Me.ContextMenu_Clipboard2.SuspendLayout()
        Me.ContextMenu_Clipboard3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Email_List
        '
        Me.Email_List.ReadOnly = True
        Me.Email_List.Location = New System.Drawing.Point(4, 280)
        Me.Email_List.Size = New System.Drawing.Size(180, 230)
        Me.Email_List.Name = "Email_List"
        '
        'visitation_list
        '
        Me.visitation_list.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.Column3, Me.Column7, Me.Column6, Me.Dummy_key, Me.Column1})
        Me.visitation_list.Location = New System.Drawing.Point(4, 4)
        Me.visitation_list.Size = New System.Drawing.Size(558, 330)
        Me.visitation_list.Name = "visitation_list"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Text = "MenuStrip1"
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.Top
        Me.MenuStrip1.Name = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem, Me.HelpContentsToolStripMenuItem, Me.HelpIndexToolStripMenuItem, Me.FenviVioManualToolStripMenuItem, Me.ToolStripSeparator1, Me.AboutFenviVioToolStripMenuItem, Me.Getting_Started_Menu})
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton_Exit, Me.ToolStripSeparator3, Me.ToolStripButton_Manual, Me.ToolStripSeparator4, Me.ToolStripButton_Registration, Me.ToolStripLabel1, Me.Cloud_DB, Me.Dashboard_btn, Me.Dashboard_separator, Me.ToolStripDropDownButton_Toolbox, Me.ToolStripDropDownButton_Help, Me.ToolStripSeparator14, Me.GettingStartedToolStripMenuItem, Me.Cloud_Syn_Now, Me.ToolStripButton_Update, Me.Venue_Btn, Me.ToolStripSeparator16, Me.ToolStripButton_Tutor})
        Me.ToolStrip1.Text = "ToolStrip1"
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Top
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'ToolStripButton_Exit
        '
        Me.ToolStripButton_Exit.Text = "Exit"
        Me.ToolStripButton_Exit.Name = "ToolStripButton_Exit"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        '
        'ToolStripButton_Manual
        '
        Me.ToolStripButton_Manual.Text = "Manual"
        Me.ToolStripButton_Manual.Name = "ToolStripButton_Manual"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        '
        'ToolStripButton_Registration
        '
        Me.ToolStripButton_Registration.Text = "Registration"
        Me.ToolStripButton_Registration.Name = "ToolStripButton_Registration"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Controls.Add(Me.TabPage9)
        Me.TabControl1.Controls.Add(Me.TabPage10)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Location = New System.Drawing.Point(290, 55)
        Me.TabControl1.Size = New System.Drawing.Size(576, 571)
        Me.TabControl1.Name = "TabControl1"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Address_Book)
        Me.TabPage5.Controls.Add(Me.address1)
        Me.TabPage5.Controls.Add(Me.btn_address_report)
        Me.TabPage5.Controls.Add(Me.File_count)
        Me.TabPage5.Controls.Add(Me.btn_address_map)
        Me.TabPage5.Controls.Add(Me.btn_address_email)
        Me.TabPage5.Controls.Add(Me.btn_address_sms)
        Me.TabPage5.Controls.Add(Me.btn_address_open)
        Me.TabPage5.Controls.Add(Me.Address_book_Filter1)
        Me.TabPage5.Controls.Add(Me.Fast_Find)
        Me.TabPage5.Controls.Add(Me.Label5)
        Me.TabPage5.Controls.Add(Me.btn_address_edit)
        Me.TabPage5.Controls.Add(Me.family_portrait)
        Me.TabPage5.Controls.Add(Me.Portrait_background)
        Me.TabPage5.Controls.Add(Me.Display_Full_Name)
        Me.TabPage5.Controls.Add(Me.Display_Initial)
        Me.TabPage5.Text = "Address Book"
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Group_people)
        Me.TabPage6.Controls.Add(Me.Group_List)
        Me.TabPage6.Controls.Add(Me.Group_Choice)
        Me.TabPage6.Controls.Add(Me.Group_Total)
        Me.TabPage6.Controls.Add(Me.group_panel)
        Me.TabPage6.Controls.Add(Me.address2)
        Me.TabPage6.Text = "Groups"
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'ImageList1
        '
        '
        'Program_Selection
        '
        Me.Program_Selection.Controls.Add(Me.TabPage1)
        Me.Program_Selection.Controls.Add(Me.TabPage2)
        Me.Program_Selection.Controls.Add(Me.TabPage3)
        Me.Program_Selection.Controls.Add(Me.TabPage4)
        Me.Program_Selection.Multiline = True
        Me.Program_Selection.Location = New System.Drawing.Point(121, 55)
        Me.Program_Selection.Size = New System.Drawing.Size(164, 591)
        Me.Program_Selection.Name = "Program_Selection"
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.PictureBox1)
        Me.TabPage1.Controls.Add(Me.menu_List0)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.menu0_background)
        Me.TabPage1.Text = "Church"
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(4, 4)
        Me.PictureBox1.Size = New System.Drawing.Size(32, 28)
        Me.PictureBox1.Name = "PictureBox1"
        '
        'menu_List0
        '
        Me.menu_List0.Location = New System.Drawing.Point(4, 38)
        Me.menu_List0.Size = New System.Drawing.Size(148, 520)
        Me.menu_List0.Name = "menu_List0"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label2)
        Me.TabPage2.Controls.Add(Me.PictureBox2)
        Me.TabPage2.Controls.Add(Me.menu_List1)
        Me.TabPage2.Controls.Add(Me.menu1_background)
        Me.TabPage2.Text = "Explore"
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label3)
        Me.TabPage3.Controls.Add(Me.PictureBox3)
        Me.TabPage3.Controls.Add(Me.menu_List2)
        Me.TabPage3.Controls.Add(Me.menu2_background)
        Me.TabPage3.Text = "Utilities"
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Label4)
        Me.TabPage4.Controls.Add(Me.PictureBox4)
        Me.TabPage4.Controls.Add(Me.menu_List3)
        Me.TabPage4.Controls.Add(Me.menu3_background)
        Me.TabPage4.Text = "Setup"
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(40, 8)
        Me.Label1.Size = New System.Drawing.Size(112, 20)
        Me.Label1.AutoSize = False
        Me.Label1.Text = "Church"
        Me.Label1.Name = "Label1"
        '
        'Label2
        '
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label2.Location = New System.Drawing.Point(40, 8)
        Me.Label2.Size = New System.Drawing.Size(112, 20)
        Me.Label2.AutoSize = False
        Me.Label2.Text = "Explore"
        Me.Label2.Name = "Label2"
        '
        'PictureBox2
        '
        Me.PictureBox2.Location = New System.Drawing.Point(4, 4)
        Me.PictureBox2.Size = New System.Drawing.Size(32, 28)
        Me.PictureBox2.Name = "PictureBox2"
        '
        'menu_List1
        '
        Me.menu_List1.Location = New System.Drawing.Point(4, 38)
        Me.menu_List1.Size = New System.Drawing.Size(148, 520)
        Me.menu_List1.Name = "menu_List1"
        '
        'Label3
        '
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label3.Location = New System.Drawing.Point(40, 8)
        Me.Label3.Size = New System.Drawing.Size(112, 20)
        Me.Label3.AutoSize = False
        Me.Label3.Text = "Utilities"
        Me.Label3.Name = "Label3"
        '
        'PictureBox3
        '
        Me.PictureBox3.Location = New System.Drawing.Point(4, 4)
        Me.PictureBox3.Size = New System.Drawing.Size(32, 28)
        Me.PictureBox3.Name = "PictureBox3"
        '
        'menu_List2
        '
        Me.menu_List2.Location = New System.Drawing.Point(4, 38)
        Me.menu_List2.Size = New System.Drawing.Size(148, 520)
        Me.menu_List2.Name = "menu_List2"
        '
        'Label4
        '
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label4.Location = New System.Drawing.Point(40, 8)
        Me.Label4.Size = New System.Drawing.Size(112, 20)
        Me.Label4.AutoSize = False
        Me.Label4.Text = "Setup"
        Me.Label4.Name = "Label4"
        '
        'PictureBox4
        '
        Me.PictureBox4.Location = New System.Drawing.Point(4, 4)
        Me.PictureBox4.Size = New System.Drawing.Size(32, 28)
        Me.PictureBox4.Name = "PictureBox4"
        '
        'menu_List3
        '
        Me.menu_List3.Location = New System.Drawing.Point(4, 38)
        Me.menu_List3.Size = New System.Drawing.Size(148, 520)
        Me.menu_List3.Name = "menu_List3"
        '
        'StatusStrip
        '
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Toolbar_date, Me.Toolbar_Vision, Me.Toolbar_Logedin})
        Me.StatusStrip.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.StatusStrip.Name = "StatusStrip"
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.visitation_list)
        Me.TabPage7.Controls.Add(Me.Pre_Visit_Note)
        Me.TabPage7.Controls.Add(Me.Btn_visit_note_save)
        Me.TabPage7.Controls.Add(Me.Label11)
        Me.TabPage7.Controls.Add(Me.Btn_complete)
        Me.TabPage7.Controls.Add(Me.Btn_Delete)
        Me.TabPage7.Text = "Visitation"
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'Address_Book
        '
        Me.Address_Book.Location = New System.Drawing.Point(4, 34)
        Me.Address_Book.Size = New System.Drawing.Size(380, 280)
        Me.Address_Book.Name = "Address_Book"
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.sms_panel)
        Me.TabPage8.Text = "Quick SMS"
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.email_panel)
        Me.TabPage9.Text = "Quick Email"
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'Toolbar_date
        '
        Me.Toolbar_date.Text = "Toolbar date"
        Me.Toolbar_date.Name = "Toolbar_date"
        '
        'Toolbar_Vision
        '
        Me.Toolbar_Vision.Text = "Toolbar Vision"
        Me.Toolbar_Vision.Name = "Toolbar_Vision"
        '
        'Background_timer
        '
        '
        'Group_people
        '
        Me.Group_people.Location = New System.Drawing.Point(195, 34)
        Me.Group_people.Size = New System.Drawing.Size(185, 280)
        Me.Group_people.Name = "Group_people"
        '
        'Group_List
        '
        Me.Group_List.Location = New System.Drawing.Point(4, 34)
        Me.Group_List.Size = New System.Drawing.Size(185, 280)
        Me.Group_List.Name = "Group_List"
        '
        'Group_Choice
        '
        Me.Group_Choice.Location = New System.Drawing.Point(4, 6)
        Me.Group_Choice.Size = New System.Drawing.Size(230, 21)
        Me.Group_Choice.Name = "Group_Choice"
        '
        'Group_Total
        '
        Me.Group_Total.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Group_Total.Location = New System.Drawing.Point(240, 9)
        Me.Group_Total.Size = New System.Drawing.Size(140, 16)
        Me.Group_Total.AutoSize = False
        Me.Group_Total.Text = ""
        Me.Group_Total.Name = "Group_Total"
        '
        'TextControl
        '
        Me.TextControl.Location = New System.Drawing.Point(4, 32)
        Me.TextControl.Size = New System.Drawing.Size(558, 478)
        Me.TextControl.ContextMenuStrip = Me.ContextMenu_Clipboard3
        Me.TextControl.Name = "TextControl"
        '
        'ButtonBar1
        '
        Me.ButtonBar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.ButtonBar1.Name = "ButtonBar1"
        '
        'Message_on_startup
        '
        Me.Message_on_startup.Location = New System.Drawing.Point(4, 516)
        Me.Message_on_startup.Text = "Show the message board on start-up"
        Me.Message_on_startup.AutoSize = True
        Me.Message_on_startup.Name = "Message_on_startup"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.AboutToolStripMenuItem.Text = "Help Context"
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Schedule_Pick_Time)
        Me.Panel1.Controls.Add(Me.Schedule_Pick_Date)
        Me.Panel1.Controls.Add(Me.Schedule)
        Me.Panel1.Location = New System.Drawing.Point(370, 236)
        Me.Panel1.Size = New System.Drawing.Size(192, 70)
        Me.Panel1.Name = "Panel1"
        '
        'btn_address_report
        '
        Me.btn_address_report.Location = New System.Drawing.Point(392, 194)
        Me.btn_address_report.Size = New System.Drawing.Size(170, 28)
        Me.btn_address_report.Text = "Report"
        Me.btn_address_report.Name = "btn_address_report"
        '
        'File_count
        '
        Me.File_count.Location = New System.Drawing.Point(4, 516)
        Me.File_count.Size = New System.Drawing.Size(300, 16)
        Me.File_count.AutoSize = False
        Me.File_count.Text = ""
        Me.File_count.Name = "File_count"
        '
        'btn_address_map
        '
        Me.btn_address_map.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_address_map.Location = New System.Drawing.Point(392, 162)
        Me.btn_address_map.Size = New System.Drawing.Size(170, 28)
        Me.btn_address_map.Text = "Map"
        Me.btn_address_map.Name = "btn_address_map"
        '
        'btn_address_email
        '
        Me.btn_address_email.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_address_email.Location = New System.Drawing.Point(392, 98)
        Me.btn_address_email.Size = New System.Drawing.Size(170, 28)
        Me.btn_address_email.Text = "Email"
        Me.btn_address_email.Name = "btn_address_email"
        '
        'btn_address_sms
        '
        Me.btn_address_sms.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_address_sms.Location = New System.Drawing.Point(392, 130)
        Me.btn_address_sms.Size = New System.Drawing.Size(170, 28)
        Me.btn_address_sms.Text = "SMS"
        Me.btn_address_sms.Name = "btn_address_sms"
        '
        'btn_address_open
        '
        Me.btn_address_open.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_address_open.Location = New System.Drawing.Point(392, 34)
        Me.btn_address_open.Size = New System.Drawing.Size(170, 28)
        Me.btn_address_open.Text = "Open"
        Me.btn_address_open.Name = "btn_address_open"
        '
        'Address_book_Filter1
        '
        Me.Address_book_Filter1.Location = New System.Drawing.Point(232, 6)
        Me.Address_book_Filter1.Size = New System.Drawing.Size(150, 21)
        Me.Address_book_Filter1.Name = "Address_book_Filter1"
        '
        'Fast_Find
        '
        Me.Fast_Find.Location = New System.Drawing.Point(46, 6)
        Me.Fast_Find.Size = New System.Drawing.Size(180, 20)
        Me.Fast_Find.Name = "Fast_Find"
        '
        'Label5
        '
        Me.Label5.Size = New System.Drawing.Size(40, 16)
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label5.Location = New System.Drawing.Point(4, 9)
        Me.Label5.Text = "Find"
        Me.Label5.Name = "Label5"
        '
        'btn_address_edit
        '
        Me.btn_address_edit.Location = New System.Drawing.Point(392, 66)
        Me.btn_address_edit.Size = New System.Drawing.Size(170, 28)
        Me.btn_address_edit.Text = "Edit"
        Me.btn_address_edit.Name = "btn_address_edit"
        '
        'btn_group_map
        '
        Me.btn_group_map.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_group_map.Location = New System.Drawing.Point(2, 130)
        Me.btn_group_map.Size = New System.Drawing.Size(168, 28)
        Me.btn_group_map.Text = "Map"
        Me.btn_group_map.Name = "btn_group_map"
        '
        'btn_group_edit
        '
        Me.btn_group_edit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_group_edit.Location = New System.Drawing.Point(2, 34)
        Me.btn_group_edit.Size = New System.Drawing.Size(168, 28)
        Me.btn_group_edit.Text = "Edit"
        Me.btn_group_edit.Name = "btn_group_edit"
        '
        'btn_group_open
        '
        Me.btn_group_open.Location = New System.Drawing.Point(2, 2)
        Me.btn_group_open.Size = New System.Drawing.Size(168, 28)
        Me.btn_group_open.Text = "Open"
        Me.btn_group_open.Name = "btn_group_open"
        '
        'btn_group_email
        '
        Me.btn_group_email.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_group_email.Location = New System.Drawing.Point(2, 66)
        Me.btn_group_email.Size = New System.Drawing.Size(168, 28)
        Me.btn_group_email.Text = "Email"
        Me.btn_group_email.Name = "btn_group_email"
        '
        'btn_group_sms
        '
        Me.btn_group_sms.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_group_sms.Location = New System.Drawing.Point(2, 98)
        Me.btn_group_sms.Size = New System.Drawing.Size(168, 28)
        Me.btn_group_sms.Text = "SMS"
        Me.btn_group_sms.Name = "btn_group_sms"
        '
        'btn_group_report
        '
        Me.btn_group_report.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_group_report.Location = New System.Drawing.Point(2, 162)
        Me.btn_group_report.Size = New System.Drawing.Size(168, 28)
        Me.btn_group_report.Text = "Report"
        Me.btn_group_report.Name = "btn_group_report"
        '
        'TabPage10
        '
        Me.TabPage10.Controls.Add(Me.TextControl)
        Me.TabPage10.Controls.Add(Me.Message_on_startup)
        Me.TabPage10.Controls.Add(Me.Label13)
        Me.TabPage10.Controls.Add(Me.ButtonBar1)
        Me.TabPage10.Text = "Message Board"
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.UseVisualStyleBackColor = True
        '
        'address2
        '
        Me.address2.Multiline = True
        Me.address2.ReadOnly = True
        Me.address2.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.address2.Location = New System.Drawing.Point(4, 320)
        Me.address2.Size = New System.Drawing.Size(558, 190)
        Me.address2.Name = "address2"
        '
        'address1
        '
        Me.address1.Location = New System.Drawing.Point(4, 320)
        Me.address1.Size = New System.Drawing.Size(372, 190)
        Me.address1.Multiline = True
        Me.address1.ReadOnly = True
        Me.address1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.address1.Name = "address1"
        '
        'Email_Text
        '
        Me.Email_Text.Location = New System.Drawing.Point(192, 80)
        Me.Email_Text.Size = New System.Drawing.Size(370, 400)
        Me.Email_Text.ContextMenuStrip = Me.ContextMenu_Clipboard2
        Me.Email_Text.ButtonBar = Me.Email_Button_Bar
        Me.Email_Text.Name = "Email_Text"
        '
        'Subject
        '
        Me.Subject.Location = New System.Drawing.Point(246, 55)
        Me.Subject.Size = New System.Drawing.Size(316, 20)
        Me.Subject.Name = "Subject"
        '
        'Label6
        '
        Me.Label6.Size = New System.Drawing.Size(50, 16)
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label6.Location = New System.Drawing.Point(192, 58)
        Me.Label6.Text = "Subject"
        Me.Label6.Name = "Label6"
        '
        'Email_Button_Bar
        '
        Me.Email_Button_Bar.Dock = System.Windows.Forms.DockStyle.Top
        Me.Email_Button_Bar.Name = "Email_Button_Bar"
        '
        'ToolStrip3
        '
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton_Given, Me.ToolStripButton_Surname, Me.ToolStripDropDownButton1})
        Me.ToolStrip3.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip3.Text = "ToolStrip3"
        Me.ToolStrip3.Name = "ToolStrip3"
        '
        'ToolStripButton_Given
        '
        Me.ToolStripButton_Given.Text = "&Given"
        Me.ToolStripButton_Given.Name = "ToolStripButton_Given"
        '
        'ToolStripButton_Surname
        '
        Me.ToolStripButton_Surname.Text = "Sur&name"
        Me.ToolStripButton_Surname.Name = "ToolStripButton_Surname"
        '
        'Email_List_Name
        '
        Me.Email_List_Name.Location = New System.Drawing.Point(4, 74)
        Me.Email_List_Name.Size = New System.Drawing.Size(180, 200)
        Me.Email_List_Name.Name = "Email_List_Name"
        '
        'btn_send
        '
        Me.btn_send.Location = New System.Drawing.Point(192, 486)
        Me.btn_send.Size = New System.Drawing.Size(120, 28)
        Me.btn_send.Text = "Send Email"
        Me.btn_send.Name = "btn_send"
        '
        'Label7
        '
        Me.Label7.Size = New System.Drawing.Size(54, 16)
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label7.Location = New System.Drawing.Point(10, 20)
        Me.Label7.Text = ""
        Me.Label7.Name = "Label7"
        '
        'Label8
        '
        Me.Label8.Size = New System.Drawing.Size(83, 16)
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label8.Location = New System.Drawing.Point(220, 20)
        Me.Label8.Text = ""
        Me.Label8.Name = "Label8"
        '
        'Dummy_checkbox
        '
        Me.Dummy_checkbox.Location = New System.Drawing.Point(345, 520)
        Me.Dummy_checkbox.Text = ""
        Me.Dummy_checkbox.AutoSize = True
        Me.Dummy_checkbox.Visible = False
        Me.Dummy_checkbox.Name = "Dummy_checkbox"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(4, 30)
        Me.Label9.Text = "Send to"
        Me.Label9.AutoSize = True
        Me.Label9.Name = "Label9"
        '
        'Sms_List_Name
        '
        Me.Sms_List_Name.Location = New System.Drawing.Point(4, 48)
        Me.Sms_List_Name.Size = New System.Drawing.Size(180, 260)
        Me.Sms_List_Name.Name = "Sms_List_Name"
        '
        'Sms_Text
        '
        Me.Sms_Text.Location = New System.Drawing.Point(192, 30)
        Me.Sms_Text.Size = New System.Drawing.Size(370, 200)
        Me.Sms_Text.ContextMenuStrip = Me.ContextMenu_Clipboard1
        Me.Sms_Text.Name = "Sms_Text"
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripSeparator11, Me.ToolStripButton1_Clear, Me.ToolStripDropDownButton2})
        Me.ToolStrip2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip2.Name = "ToolStrip2"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Text = "[Given]"
        Me.ToolStripButton1.Name = "ToolStripButton1"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Text = "[Surname]"
        Me.ToolStripButton2.Name = "ToolStripButton2"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        '
        'ToolStripButton1_Clear
        '
        Me.ToolStripButton1_Clear.Text = "Cl&ear"
        Me.ToolStripButton1_Clear.Name = "ToolStripButton1_Clear"
        '
        'Schedule_Pick_Time
        '
        Me.Schedule_Pick_Time.Location = New System.Drawing.Point(4, 46)
        Me.Schedule_Pick_Time.Size = New System.Drawing.Size(90, 20)
        Me.Schedule_Pick_Time.Enabled = False
        Me.Schedule_Pick_Time.CustomFormat = "hh:mm tt"
        Me.Schedule_Pick_Time.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Schedule_Pick_Time.ShowUpDown = True
        Me.Schedule_Pick_Time.Name = "Schedule_Pick_Time"
        '
        'Schedule_Pick_Date
        '
        Me.Schedule_Pick_Date.Location = New System.Drawing.Point(4, 24)
        Me.Schedule_Pick_Date.Size = New System.Drawing.Size(186, 20)
        Me.Schedule_Pick_Date.Enabled = False
        Me.Schedule_Pick_Date.Name = "Schedule_Pick_Date"
        '
        'Schedule
        '
        Me.Schedule.AutoSize = True
        Me.Schedule.Size = New System.Drawing.Size(172, 20)
        Me.Schedule.Location = New System.Drawing.Point(4, 2)
        Me.Schedule.Text = "Enable SMS Scheduling"
        Me.Schedule.Name = "Schedule"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Size = New System.Drawing.Size(99, 16)
        Me.Label10.Location = New System.Drawing.Point(4, 56)
        Me.Label10.Text = "Send to"
        Me.Label10.Name = "Label10"
        '
        'label_Txt
        '
        Me.label_Txt.Size = New System.Drawing.Size(50, 16)
        Me.label_Txt.Location = New System.Drawing.Point(118, 18)
        Me.label_Txt.Text = "0"
        Me.label_Txt.Name = "label_Txt"
        '
        'label_label_Txt
        '
        Me.label_label_Txt.Size = New System.Drawing.Size(112, 16)
        Me.label_label_Txt.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.label_label_Txt.Location = New System.Drawing.Point(4, 18)
        Me.label_label_Txt.Text = "Txt Messages :"
        Me.label_label_Txt.Name = "label_label_Txt"
        '
        'Label_Characters
        '
        Me.Label_Characters.Size = New System.Drawing.Size(50, 16)
        Me.Label_Characters.Location = New System.Drawing.Point(118, 40)
        Me.Label_Characters.Text = "0"
        Me.Label_Characters.Name = "Label_Characters"
        '
        'Label_Label_Characters
        '
        Me.Label_Label_Characters.Size = New System.Drawing.Size(112, 16)
        Me.Label_Label_Characters.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label_Label_Characters.Location = New System.Drawing.Point(4, 40)
        Me.Label_Label_Characters.Text = "Characters :"
        Me.Label_Label_Characters.Name = "Label_Label_Characters"
        '
        'ToolStripDropDownButton2
        '
        Me.ToolStripDropDownButton2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Speller_Switch, Me.ToolStripMenuItem2, Me.EditUserDictionaryToolStripMenuItem})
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
        'ToolStripDropDownButton1
        '
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.speller_switch2, Me.spell_options, Me.EditUserDictionaryToolStripMenuItem1})
        Me.ToolStripDropDownButton1.Text = "Spell"
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        '
        'speller_switch2
        '
        Me.speller_switch2.Text = "Turn Spell Check 'OFF'"
        Me.speller_switch2.Name = "speller_switch2"
        '
        'spell_options
        '
        Me.spell_options.Text = "Spell Options"
        Me.spell_options.Name = "spell_options"
        '
        'Spell_Image
        '
        '
        'EditUserDictionaryToolStripMenuItem
        '
        Me.EditUserDictionaryToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.EditUserDictionaryToolStripMenuItem.Text = "Edit User Dictionary"
        Me.EditUserDictionaryToolStripMenuItem.Name = "EditUserDictionaryToolStripMenuItem"
        '
        'EditUserDictionaryToolStripMenuItem1
        '
        Me.EditUserDictionaryToolStripMenuItem1.Text = "Edit User Dictionary"
        Me.EditUserDictionaryToolStripMenuItem1.Name = "EditUserDictionaryToolStripMenuItem1"
        '
        'Btn_Send_Sms
        '
        Me.Btn_Send_Sms.Location = New System.Drawing.Point(192, 310)
        Me.Btn_Send_Sms.Size = New System.Drawing.Size(120, 28)
        Me.Btn_Send_Sms.Text = "Send SMS"
        Me.Btn_Send_Sms.Name = "Btn_Send_Sms"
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
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'AboutFenviVioToolStripMenuItem
        '
        Me.AboutFenviVioToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.AboutFenviVioToolStripMenuItem.Text = "About Pastoral Care..."
        Me.AboutFenviVioToolStripMenuItem.Name = "AboutFenviVioToolStripMenuItem"
        '
        'Pre_Visit_Note
        '
        Me.Pre_Visit_Note.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Pre_Visit_Note.Location = New System.Drawing.Point(4, 358)
        Me.Pre_Visit_Note.Size = New System.Drawing.Size(420, 150)
        Me.Pre_Visit_Note.Multiline = True
        Me.Pre_Visit_Note.Name = "Pre_Visit_Note"
        '
        'Btn_Delete
        '
        Me.Btn_Delete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Delete.Location = New System.Drawing.Point(432, 422)
        Me.Btn_Delete.Size = New System.Drawing.Size(130, 28)
        Me.Btn_Delete.Text = "Delete"
        Me.Btn_Delete.Name = "Btn_Delete"
        '
        'Btn_visit_note_save
        '
        Me.Btn_visit_note_save.Location = New System.Drawing.Point(432, 358)
        Me.Btn_visit_note_save.Size = New System.Drawing.Size(130, 28)
        Me.Btn_visit_note_save.Text = "Save Note"
        Me.Btn_visit_note_save.Name = "Btn_visit_note_save"
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "Date"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "Visitation Assigned To..."
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Width = 228
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        '
        'Column3
        '
        Me.Column3.HeaderText = "Requested By..."
        Me.Column3.ReadOnly = True
        Me.Column3.Width = 228
        Me.Column3.Name = "Column3"
        '
        'Column7
        '
        Me.Column7.HeaderText = "Pre Note"
        Me.Column7.ReadOnly = True
        Me.Column7.Name = "Column7"
        '
        'Column6
        '
        Me.Column6.HeaderText = "Pre_Notes_Hidden"
        Me.Column6.Visible = False
        Me.Column6.Name = "Column6"
        '
        'Dummy_key
        '
        Me.Dummy_key.HeaderText = "dummy_key"
        Me.Dummy_key.Visible = False
        Me.Dummy_key.Name = "Dummy_key"
        '
        'Column1
        '
        Me.Column1.HeaderText = "Column1"
        Me.Column1.Visible = False
        Me.Column1.Name = "Column1"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Size = New System.Drawing.Size(47, 16)
        Me.Label11.Location = New System.Drawing.Point(4, 340)
        Me.Label11.Text = "Pre-visit note"
        Me.Label11.Name = "Label11"
        '
        'email_panel
        '
        Me.email_panel.Controls.Add(Me.Email_List)
        Me.email_panel.Controls.Add(Me.Email_Text)
        Me.email_panel.Controls.Add(Me.Subject)
        Me.email_panel.Controls.Add(Me.Label6)
        Me.email_panel.Controls.Add(Me.Email_List_Name)
        Me.email_panel.Controls.Add(Me.btn_send)
        Me.email_panel.Controls.Add(Me.Dummy_checkbox)
        Me.email_panel.Controls.Add(Me.Label10)
        Me.email_panel.Controls.Add(Me.Email_Button_Bar)
        Me.email_panel.Controls.Add(Me.ToolStrip3)
        Me.email_panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.email_panel.Name = "email_panel"
        '
        'sms_panel
        '
        Me.sms_panel.Controls.Add(Me.Panel1)
        Me.sms_panel.Controls.Add(Me.Label9)
        Me.sms_panel.Controls.Add(Me.Sms_List_Name)
        Me.sms_panel.Controls.Add(Me.Sms_Text)
        Me.sms_panel.Controls.Add(Me.Btn_Send_Sms)
        Me.sms_panel.Controls.Add(Me.GroupBox1)
        Me.sms_panel.Controls.Add(Me.ToolStrip2)
        Me.sms_panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sms_panel.Name = "sms_panel"
        '
        'group_panel
        '
        Me.group_panel.Controls.Add(Me.btn_group_map)
        Me.group_panel.Controls.Add(Me.btn_group_edit)
        Me.group_panel.Controls.Add(Me.btn_group_open)
        Me.group_panel.Controls.Add(Me.btn_group_email)
        Me.group_panel.Controls.Add(Me.btn_group_sms)
        Me.group_panel.Controls.Add(Me.btn_group_report)
        Me.group_panel.Location = New System.Drawing.Point(390, 34)
        Me.group_panel.Size = New System.Drawing.Size(172, 200)
        Me.group_panel.Name = "group_panel"
        '
        'Setup_tab
        '
        Me.Setup_tab.Location = New System.Drawing.Point(6, 152)
        Me.Setup_tab.Size = New System.Drawing.Size(110, 28)
        Me.Setup_tab.Text = "Setup"
        Me.Setup_tab.Name = "Setup_tab"
        '
        'Utilities_Tab
        '
        Me.Utilities_Tab.Location = New System.Drawing.Point(6, 120)
        Me.Utilities_Tab.Size = New System.Drawing.Size(110, 28)
        Me.Utilities_Tab.Text = "Utilities"
        Me.Utilities_Tab.Name = "Utilities_Tab"
        '
        'Explore_tab
        '
        Me.Explore_tab.Location = New System.Drawing.Point(6, 88)
        Me.Explore_tab.Size = New System.Drawing.Size(110, 28)
        Me.Explore_tab.Text = "Explore"
        Me.Explore_tab.Name = "Explore_tab"
        '
        'Church_Tab
        '
        Me.Church_Tab.Location = New System.Drawing.Point(6, 56)
        Me.Church_Tab.Size = New System.Drawing.Size(110, 28)
        Me.Church_Tab.Text = "Church"
        Me.Church_Tab.Name = "Church_Tab"
        '
        'menu0_background
        '
        Me.menu0_background.Location = New System.Drawing.Point(9, 43)
        Me.menu0_background.Size = New System.Drawing.Size(148, 520)
        Me.menu0_background.AutoSize = False
        Me.menu0_background.Text = ""
        Me.menu0_background.Name = "menu0_background"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Size = New System.Drawing.Size(62, 16)
        Me.Label13.Location = New System.Drawing.Point(300, 518)
        Me.Label13.Text = ""
        Me.Label13.Name = "Label13"
        '
        'menu1_background
        '
        Me.menu1_background.Location = New System.Drawing.Point(9, 43)
        Me.menu1_background.Size = New System.Drawing.Size(148, 520)
        Me.menu1_background.AutoSize = False
        Me.menu1_background.Text = ""
        Me.menu1_background.Name = "menu1_background"
        '
        'menu2_background
        '
        Me.menu2_background.Location = New System.Drawing.Point(9, 43)
        Me.menu2_background.Size = New System.Drawing.Size(148, 520)
        Me.menu2_background.AutoSize = False
        Me.menu2_background.Text = ""
        Me.menu2_background.Name = "menu2_background"
        '
        'menu3_background
        '
        Me.menu3_background.Location = New System.Drawing.Point(9, 43)
        Me.menu3_background.Size = New System.Drawing.Size(148, 520)
        Me.menu3_background.AutoSize = False
        Me.menu3_background.Text = ""
        Me.menu3_background.Name = "menu3_background"
        '
        'DB_Listbox
        '
        Me.DB_Listbox.Location = New System.Drawing.Point(6, 190)
        Me.DB_Listbox.Size = New System.Drawing.Size(110, 95)
        Me.DB_Listbox.HorizontalScrollbar = True
        Me.DB_Listbox.Name = "DB_Listbox"
        '
        'DB_Listbox_background
        '
        Me.DB_Listbox_background.Location = New System.Drawing.Point(11, 195)
        Me.DB_Listbox_background.Size = New System.Drawing.Size(110, 95)
        Me.DB_Listbox_background.Text = ""
        Me.DB_Listbox_background.Name = "DB_Listbox_background"
        '
        'family_portrait
        '
        Me.family_portrait.Location = New System.Drawing.Point(385, 325)
        Me.family_portrait.Size = New System.Drawing.Size(170, 180)
        Me.family_portrait.Name = "family_portrait"
        '
        'Portrait_background
        '
        Me.Portrait_background.Location = New System.Drawing.Point(380, 320)
        Me.Portrait_background.Size = New System.Drawing.Size(180, 190)
        Me.Portrait_background.Name = "Portrait_background"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(92, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        '
        'ImageList2
        '
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.label_Txt)
        Me.GroupBox1.Controls.Add(Me.label_label_Txt)
        Me.GroupBox1.Controls.Add(Me.Label_Characters)
        Me.GroupBox1.Controls.Add(Me.Label_Label_Characters)
        Me.GroupBox1.Location = New System.Drawing.Point(192, 236)
        Me.GroupBox1.Size = New System.Drawing.Size(172, 66)
        Me.GroupBox1.Text = "Current Message"
        Me.GroupBox1.Name = "GroupBox1"
        '
        'Alert_timer
        '
        '
        'Getting_Started_Menu
        '
        Me.Getting_Started_Menu.Size = New System.Drawing.Size(203, 22)
        Me.Getting_Started_Menu.Text = "Getting Started"
        Me.Getting_Started_Menu.Name = "Getting_Started_Menu"
        '
        'Status_Label
        '
        Me.Status_Label.Location = New System.Drawing.Point(6, 512)
        Me.Status_Label.Size = New System.Drawing.Size(110, 18)
        Me.Status_Label.AutoSize = False
        Me.Status_Label.Text = ""
        Me.Status_Label.Visible = False
        Me.Status_Label.Name = "Status_Label"
        '
        'Church_Status
        '
        Me.Church_Status.Location = New System.Drawing.Point(6, 530)
        Me.Church_Status.Size = New System.Drawing.Size(110, 18)
        Me.Church_Status.AutoSize = False
        Me.Church_Status.Text = ""
        Me.Church_Status.Visible = False
        Me.Church_Status.Name = "Church_Status"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Text = ""
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        '
        'Cloud_DB
        '
        Me.Cloud_DB.Text = "Cloud Sync"
        Me.Cloud_DB.Visible = False
        Me.Cloud_DB.Name = "Cloud_DB"
        '
        'syn_label
        '
        Me.syn_label.Location = New System.Drawing.Point(6, 552)
        Me.syn_label.Size = New System.Drawing.Size(110, 18)
        Me.syn_label.AutoSize = False
        Me.syn_label.Text = "Cloud sync"
        Me.syn_label.Visible = False
        Me.syn_label.Name = "syn_label"
        '
        'Cloud_items_sync
        '
        Me.Cloud_items_sync.Location = New System.Drawing.Point(6, 570)
        Me.Cloud_items_sync.Size = New System.Drawing.Size(110, 18)
        Me.Cloud_items_sync.AutoSize = False
        Me.Cloud_items_sync.Text = ""
        Me.Cloud_items_sync.Visible = False
        Me.Cloud_items_sync.Name = "Cloud_items_sync"
        '
        'Cloud_Timer
        '
        '
        'ContextMenu_Clipboard1
        '
        Me.ContextMenu_Clipboard1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Context_Cut1, Me.Context_Copy1, Me.Context_Paste1, Me.ToolStripSeparator7, Me.Context_Undo1, Me.Context_Redo1, Me.ToolStripSeparator8, Me.Context_Search1})
        '
        'Context_Cut1
        '
        Me.Context_Cut1.Text = "Cut"
        Me.Context_Cut1.Name = "Context_Cut1"
        '
        'Context_Copy1
        '
        Me.Context_Copy1.Text = "Copy"
        Me.Context_Copy1.Name = "Context_Copy1"
        '
        'Context_Paste1
        '
        Me.Context_Paste1.Text = "Paste"
        Me.Context_Paste1.Name = "Context_Paste1"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 6)
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        '
        'Context_Undo1
        '
        Me.Context_Undo1.Text = "Undo"
        Me.Context_Undo1.Name = "Context_Undo1"
        '
        'Context_Redo1
        '
        Me.Context_Redo1.Text = "Redo"
        Me.Context_Redo1.Name = "Context_Redo1"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 6)
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        '
        'Context_Search1
        '
        Me.Context_Search1.Text = "Search"
        Me.Context_Search1.Name = "Context_Search1"
        '
        'ContextMenu_Clipboard2
        '
        Me.ContextMenu_Clipboard2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Context_Cut2, Me.Context_Copy2, Me.Context_Paste2, Me.ToolStripSeparator9, Me.Context_Undo2, Me.Context_Redo2, Me.ToolStripSeparator10, Me.Context_Search2, Me.Context_Colour2, Me.Context_Background2})
        '
        'Context_Cut2
        '
        Me.Context_Cut2.Text = "Cut"
        Me.Context_Cut2.Name = "Context_Cut2"
        '
        'Context_Copy2
        '
        Me.Context_Copy2.Text = "Copy"
        Me.Context_Copy2.Name = "Context_Copy2"
        '
        'Context_Paste2
        '
        Me.Context_Paste2.Text = "Paste"
        Me.Context_Paste2.Name = "Context_Paste2"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(200, 6)
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        '
        'Context_Undo2
        '
        Me.Context_Undo2.Text = "Undo"
        Me.Context_Undo2.Name = "Context_Undo2"
        '
        'Context_Redo2
        '
        Me.Context_Redo2.Text = "Redo"
        Me.Context_Redo2.Name = "Context_Redo2"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(200, 6)
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        '
        'Context_Search2
        '
        Me.Context_Search2.Text = "Search"
        Me.Context_Search2.Name = "Context_Search2"
        '
        'Context_Colour2
        '
        Me.Context_Colour2.Text = "Text Colour"
        Me.Context_Colour2.Name = "Context_Colour2"
        '
        'Context_Background2
        '
        Me.Context_Background2.Text = "Text Background Colour"
        Me.Context_Background2.Name = "Context_Background2"
        '
        'ContextMenu_Clipboard3
        '
        Me.ContextMenu_Clipboard3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Context_Cut3, Me.Context_Copy3, Me.Context_Paste3, Me.ToolStripSeparator12, Me.Context_Undo3, Me.Context_Redo3, Me.ToolStripSeparator13, Me.Context_Search3, Me.Context_Colour3, Me.Context_Background3})
        '
        'Context_Cut3
        '
        Me.Context_Cut3.Text = "Cut"
        Me.Context_Cut3.Name = "Context_Cut3"
        '
        'Context_Copy3
        '
        Me.Context_Copy3.Text = "Copy"
        Me.Context_Copy3.Name = "Context_Copy3"
        '
        'Context_Paste3
        '
        Me.Context_Paste3.Text = "Paste"
        Me.Context_Paste3.Name = "Context_Paste3"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(200, 6)
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        '
        'Context_Undo3
        '
        Me.Context_Undo3.Text = "Undo"
        Me.Context_Undo3.Name = "Context_Undo3"
        '
        'Context_Redo3
        '
        Me.Context_Redo3.Text = "Redo"
        Me.Context_Redo3.Name = "Context_Redo3"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(200, 6)
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        '
        'Context_Search3
        '
        Me.Context_Search3.Text = "Search"
        Me.Context_Search3.Name = "Context_Search3"
        '
        'Context_Colour3
        '
        Me.Context_Colour3.Text = "Text Colour"
        Me.Context_Colour3.Name = "Context_Colour3"
        '
        'Context_Background3
        '
        Me.Context_Background3.Text = "Text Background Colour"
        Me.Context_Background3.Name = "Context_Background3"
        '
        'Display_Full_Name
        '
        Me.Display_Full_Name.Location = New System.Drawing.Point(392, 7)
        Me.Display_Full_Name.Text = "Full name"
        Me.Display_Full_Name.Size = New System.Drawing.Size(80, 20)
        Me.Display_Full_Name.Name = "Display_Full_Name"
        '
        'Display_Initial
        '
        Me.Display_Initial.Location = New System.Drawing.Point(476, 7)
        Me.Display_Initial.Text = "Initial"
        Me.Display_Initial.Size = New System.Drawing.Size(80, 20)
        Me.Display_Initial.Name = "Display_Initial"
        '
        'Dashboard_btn
        '
        Me.Dashboard_btn.Text = "Dashboard"
        Me.Dashboard_btn.Name = "Dashboard_btn"
        '
        'Dashboard_separator
        '
        Me.Dashboard_separator.Name = "Dashboard_separator"
        '
        'ToolStripDropDownButton_Toolbox
        '
        Me.ToolStripDropDownButton_Toolbox.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_Family, Me.ToolStripMenuItem_Groups, Me.ToolStripMenuItem_QuickDate, Me.ToolStripSeparator5, Me.ToolStripMenuItem_Scribble, Me.ToolStripSeparator6, Me.ToolStripMenuItem_Manual, Me.ToolStripSeparator2, Me.ToolStripMenuItem_Navigate, Me.ToolStripMenuItem_Exit, Me.ToolStripMenuItem4, Me.ToolStripSeparator17, Me.ToolStripMenuItem5, Me.Drop_Tool_About, Me.ToolStripMenuItem6})
        Me.ToolStripDropDownButton_Toolbox.Text = "Tool&Box"
        Me.ToolStripDropDownButton_Toolbox.Name = "ToolStripDropDownButton_Toolbox"
        '
        'ToolStripMenuItem_Family
        '
        Me.ToolStripMenuItem_Family.Size = New System.Drawing.Size(203, 22)
        Me.ToolStripMenuItem_Family.Text = "Family "
        Me.ToolStripMenuItem_Family.Name = "ToolStripMenuItem_Family"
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
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        '
        'ToolStripMenuItem_Scribble
        '
        Me.ToolStripMenuItem_Scribble.Size = New System.Drawing.Size(203, 22)
        Me.ToolStripMenuItem_Scribble.Text = "Scribble Pad"
        Me.ToolStripMenuItem_Scribble.Name = "ToolStripMenuItem_Scribble"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        '
        'ToolStripMenuItem_Manual
        '
        Me.ToolStripMenuItem_Manual.Size = New System.Drawing.Size(203, 22)
        Me.ToolStripMenuItem_Manual.Text = "Manual"
        Me.ToolStripMenuItem_Manual.Name = "ToolStripMenuItem_Manual"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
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
        'Btn_Alerts
        '
        Me.Btn_Alerts.Location = New System.Drawing.Point(6, 295)
        Me.Btn_Alerts.Size = New System.Drawing.Size(110, 26)
        Me.Btn_Alerts.Text = "Alerts"
        Me.Btn_Alerts.Name = "Btn_Alerts"
        '
        'Alerts_List
        '
        Me.Alerts_List.Location = New System.Drawing.Point(6, 325)
        Me.Alerts_List.Size = New System.Drawing.Size(110, 150)
        Me.Alerts_List.HorizontalScrollbar = True
        Me.Alerts_List.Name = "Alerts_List"
        '
        'TxSpellChecker1
        '
        '
        'ToolStripDropDownButton_Help
        '
        Me.ToolStripDropDownButton_Help.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Btn_Help_File, Me.Btn_Help_Remote})
        Me.ToolStripDropDownButton_Help.Text = "Help"
        Me.ToolStripDropDownButton_Help.Name = "ToolStripDropDownButton_Help"
        '
        'Btn_Help_File
        '
        Me.Btn_Help_File.Text = "Help on this Window"
        Me.Btn_Help_File.Name = "Btn_Help_File"
        '
        'Btn_Help_Remote
        '
        Me.Btn_Help_Remote.Text = "Remote Connection"
        Me.Btn_Help_Remote.Name = "Btn_Help_Remote"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        '
        'GettingStartedToolStripMenuItem
        '
        Me.GettingStartedToolStripMenuItem.Text = "Getting Started"
        Me.GettingStartedToolStripMenuItem.Name = "GettingStartedToolStripMenuItem"
        '
        'Cloud_Syn_Now
        '
        Me.Cloud_Syn_Now.Text = "Sync Now"
        Me.Cloud_Syn_Now.Visible = False
        Me.Cloud_Syn_Now.Name = "Cloud_Syn_Now"
        '
        'ToolStripButton_Update
        '
        Me.ToolStripButton_Update.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripSeparator15, Me.ToolStripMenuItem3})
        Me.ToolStripButton_Update.Text = "Update"
        Me.ToolStripButton_Update.Name = "ToolStripButton_Update"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(203, 22)
        Me.ToolStripMenuItem1.Text = "Check for Updates"
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(106, 6)
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(215, 22)
        Me.ToolStripMenuItem3.Text = "Update Dropbox"
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        '
        'Venue_Btn
        '
        Me.Venue_Btn.Text = "Venues"
        Me.Venue_Btn.Name = "Venue_Btn"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(106, 6)
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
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
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(225, 22)
        Me.ToolStripMenuItem5.Text = "Pastoral Care Web Site"
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        '
        'Drop_Tool_About
        '
        Me.Drop_Tool_About.Size = New System.Drawing.Size(107, 22)
        Me.Drop_Tool_About.Text = "About"
        Me.Drop_Tool_About.Name = "Drop_Tool_About"
        '
        'ToolStripButton_Tutor
        '
        Me.ToolStripButton_Tutor.Text = "Tutor"
        Me.ToolStripButton_Tutor.Name = "ToolStripButton_Tutor"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(203, 22)
        Me.ToolStripMenuItem6.Text = "Tutor"
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        '
        'Btn_complete
        '
        Me.Btn_complete.Location = New System.Drawing.Point(432, 390)
        Me.Btn_complete.Size = New System.Drawing.Size(130, 28)
        Me.Btn_complete.Text = "Visit Complete"
        Me.Btn_complete.Name = "Btn_complete"
        '
        'Btn_Error_Report
        '
        Me.Btn_Error_Report.Location = New System.Drawing.Point(6, 481)
        Me.Btn_Error_Report.Size = New System.Drawing.Size(110, 26)
        Me.Btn_Error_Report.Text = "Report"
        Me.Btn_Error_Report.Visible = False
        Me.Btn_Error_Report.Name = "Btn_Error_Report"
        '
        'Toolbar_Logedin
        '
        Me.Toolbar_Logedin.Text = "Toolbar Logedin"
        Me.Toolbar_Logedin.Name = "Toolbar_Logedin"
        '
        'MainMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(868, 650)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Program_Selection)
        Me.Controls.Add(Me.Setup_tab)
        Me.Controls.Add(Me.Utilities_Tab)
        Me.Controls.Add(Me.Explore_tab)
        Me.Controls.Add(Me.Church_Tab)
        Me.Controls.Add(Me.DB_Listbox)
        Me.Controls.Add(Me.DB_Listbox_background)
        Me.Controls.Add(Me.Status_Label)
        Me.Controls.Add(Me.Church_Status)
        Me.Controls.Add(Me.syn_label)
        Me.Controls.Add(Me.Cloud_items_sync)
        Me.Controls.Add(Me.Btn_Alerts)
        Me.Controls.Add(Me.Alerts_List)
        Me.Controls.Add(Me.Btn_Error_Report)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.StatusStrip)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "MainMenu"
        Me.Tag = "0"
        Me.Text = "Main Menu"
        CType(Me.Email_List, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.visitation_list, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.family_portrait, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Portrait_background, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabControl1.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.Program_Selection.ResumeLayout(False)
        Me.Program_Selection.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage9.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TabPage10.ResumeLayout(False)
        Me.TabPage10.PerformLayout()
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        Me.email_panel.ResumeLayout(False)
        Me.email_panel.PerformLayout()
        Me.sms_panel.ResumeLayout(False)
        Me.sms_panel.PerformLayout()
        Me.group_panel.ResumeLayout(False)
        Me.group_panel.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ContextMenu_Clipboard1.ResumeLayout(False)
        Me.ContextMenu_Clipboard1.PerformLayout()
        Me.ContextMenu_Clipboard2.ResumeLayout(False)
        Me.ContextMenu_Clipboard2.PerformLayout()
        Me.ContextMenu_Clipboard3.ResumeLayout(False)
        Me.ContextMenu_Clipboard3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
