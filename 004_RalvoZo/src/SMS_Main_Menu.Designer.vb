<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SMS_Main_Menu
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
        components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SMS_Main_Menu))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.TxSpellChecker1 = New TXTextControl.Proofing.TXSpellChecker()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton_Close = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Send = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripDropDownButton2 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.Speller_Switch = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditUserDictionaryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton1_save = New System.Windows.Forms.ToolStripDropDownButton()
        Me.Tool_Save_Record = New System.Windows.Forms.ToolStripMenuItem()
        Me.Tool_Save_As = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripButton1_retrieve = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_History = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_test = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Account = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Help = New System.Windows.Forms.ToolStripButton()
        Me.Sms_Text = New TXTextControl.TextControl()
        Me.ContextMenu_Clipboard = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Context_Cut = New System.Windows.Forms.ToolStripMenuItem()
        Me.Context_Copy = New System.Windows.Forms.ToolStripMenuItem()
        Me.Context_Paste = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.Context_Undo = New System.Windows.Forms.ToolStripMenuItem()
        Me.Context_Redo = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.Context_Search = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Return_Id = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label_cost_per_txt = New System.Windows.Forms.Label()
        Me.Label_Txt_available = New System.Windows.Forms.Label()
        Me.Label_Available_Credit = New System.Windows.Forms.Label()
        Me.Label_label_cost = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.connection_established = New System.Windows.Forms.Label()
        Me.No_Connection = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btn_Daylight = New System.Windows.Forms.Button()
        Me.Schedule_Pick_Time = New System.Windows.Forms.DateTimePicker()
        Me.Schedule_Pick_Date = New System.Windows.Forms.DateTimePicker()
        Me.Schedule = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label_people_txt_To_send = New System.Windows.Forms.Label()
        Me.Label_people_cost = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.label_Tagged_txt = New System.Windows.Forms.Label()
        Me.label_Txt = New System.Windows.Forms.Label()
        Me.label_label_Txt = New System.Windows.Forms.Label()
        Me.Label_Characters = New System.Windows.Forms.Label()
        Me.Label_Label_Characters = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Tag_label = New System.Windows.Forms.Label()
        Me.Contact_list = New System.Windows.Forms.DataGridView()
        Me.Column3 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.focus_hidden = New System.Windows.Forms.TextBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.Table1 = New System.Windows.Forms.TabPage()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Available_list = New System.Windows.Forms.ComboBox()
        Me.Group_List = New System.Windows.Forms.DataGridView()
        Me.DataGridViewCheckBoxColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.table2 = New System.Windows.Forms.TabPage()
        Me.Include_Lists = New System.Windows.Forms.CheckBox()
        Me.Include_Contacts = New System.Windows.Forms.CheckBox()
        Me.Focus_Object = New System.Windows.Forms.TextBox()
        Me.ToolStrip1.SuspendLayout()
        Me.ContextMenu_Clipboard.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.Contact_list, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.Table1.SuspendLayout()
        CType(Me.Group_List, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.table2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TxSpellChecker1
        '
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton_Close, Me.ToolStripSeparator5, Me.ToolStripButton_Send, Me.ToolStripSeparator4, Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripButton3, Me.ToolStripDropDownButton2, Me.ToolStripSeparator1, Me.ToolStripButton1_save, Me.ToolStripButton1_retrieve, Me.ToolStripButton_History, Me.ToolStripButton_test, Me.ToolStripSeparator6, Me.ToolStripButton_Account, Me.ToolStripSeparator2, Me.ToolStripButton_Help})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1008, 54)
        Me.ToolStrip1.TabIndex = 0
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
        'ToolStripButton_Send
        '
        Me.ToolStripButton_Send.AutoSize = False
        Me.ToolStripButton_Send.Image = CType(resources.GetObject("ToolStripButton_Send.Image"), System.Drawing.Image)
        Me.ToolStripButton_Send.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Send.Name = "ToolStripButton_Send"
        Me.ToolStripButton_Send.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Send.Text = "&Send"
        Me.ToolStripButton_Send.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.AutoSize = False
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton1.Text = "&Given"
        Me.ToolStripButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.AutoSize = False
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton2.Text = "Sur&name"
        Me.ToolStripButton2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.AutoSize = False
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton3.Text = "Cl&ear"
        Me.ToolStripButton3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripDropDownButton2
        '
        Me.ToolStripDropDownButton2.AutoSize = False
        Me.ToolStripDropDownButton2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Speller_Switch, Me.ToolStripMenuItem2, Me.EditUserDictionaryToolStripMenuItem})
        Me.ToolStripDropDownButton2.Image = CType(resources.GetObject("ToolStripDropDownButton2.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton2.Name = "ToolStripDropDownButton2"
        Me.ToolStripDropDownButton2.ShowDropDownArrow = False
        Me.ToolStripDropDownButton2.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripDropDownButton2.Text = "Spel&l"
        Me.ToolStripDropDownButton2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Speller_Switch
        '
        Me.Speller_Switch.Name = "Speller_Switch"
        Me.Speller_Switch.Size = New System.Drawing.Size(182, 22)
        Me.Speller_Switch.Text = "Turn Spell Check On"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(182, 22)
        Me.ToolStripMenuItem2.Text = "Spell Options"
        '
        'EditUserDictionaryToolStripMenuItem
        '
        Me.EditUserDictionaryToolStripMenuItem.Name = "EditUserDictionaryToolStripMenuItem"
        Me.EditUserDictionaryToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.EditUserDictionaryToolStripMenuItem.Text = "Edit User Dictionary"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripButton1_save
        '
        Me.ToolStripButton1_save.AutoSize = False
        Me.ToolStripButton1_save.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tool_Save_Record, Me.Tool_Save_As})
        Me.ToolStripButton1_save.Enabled = False
        Me.ToolStripButton1_save.Image = CType(resources.GetObject("ToolStripButton1_save.Image"), System.Drawing.Image)
        Me.ToolStripButton1_save.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1_save.Name = "ToolStripButton1_save"
        Me.ToolStripButton1_save.ShowDropDownArrow = False
        Me.ToolStripButton1_save.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton1_save.Text = "Sa&ve"
        Me.ToolStripButton1_save.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Tool_Save_Record
        '
        Me.Tool_Save_Record.Image = CType(resources.GetObject("Tool_Save_Record.Image"), System.Drawing.Image)
        Me.Tool_Save_Record.Name = "Tool_Save_Record"
        Me.Tool_Save_Record.Size = New System.Drawing.Size(123, 22)
        Me.Tool_Save_Record.Text = "Save"
        '
        'Tool_Save_As
        '
        Me.Tool_Save_As.Image = CType(resources.GetObject("Tool_Save_As.Image"), System.Drawing.Image)
        Me.Tool_Save_As.Name = "Tool_Save_As"
        Me.Tool_Save_As.Size = New System.Drawing.Size(123, 22)
        Me.Tool_Save_As.Text = "Save As..."
        '
        'ToolStripButton1_retrieve
        '
        Me.ToolStripButton1_retrieve.AutoSize = False
        Me.ToolStripButton1_retrieve.Image = CType(resources.GetObject("ToolStripButton1_retrieve.Image"), System.Drawing.Image)
        Me.ToolStripButton1_retrieve.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1_retrieve.Name = "ToolStripButton1_retrieve"
        Me.ToolStripButton1_retrieve.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton1_retrieve.Text = "&Retrieve"
        Me.ToolStripButton1_retrieve.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton_History
        '
        Me.ToolStripButton_History.AutoSize = False
        Me.ToolStripButton_History.Image = CType(resources.GetObject("ToolStripButton_History.Image"), System.Drawing.Image)
        Me.ToolStripButton_History.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_History.Name = "ToolStripButton_History"
        Me.ToolStripButton_History.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_History.Text = "Histor&y"
        Me.ToolStripButton_History.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton_test
        '
        Me.ToolStripButton_test.AutoSize = False
        Me.ToolStripButton_test.Image = CType(resources.GetObject("ToolStripButton_test.Image"), System.Drawing.Image)
        Me.ToolStripButton_test.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_test.Name = "ToolStripButton_test"
        Me.ToolStripButton_test.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_test.Text = "T&est"
        Me.ToolStripButton_test.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripButton_Account
        '
        Me.ToolStripButton_Account.AutoSize = False
        Me.ToolStripButton_Account.Image = CType(resources.GetObject("ToolStripButton_Account.Image"), System.Drawing.Image)
        Me.ToolStripButton_Account.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Account.Name = "ToolStripButton_Account"
        Me.ToolStripButton_Account.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Account.Text = "&Account"
        Me.ToolStripButton_Account.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 54)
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
        'Sms_Text
        '
        Me.Sms_Text.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Sms_Text.ContextMenuStrip = Me.ContextMenu_Clipboard
        Me.Sms_Text.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sms_Text.Location = New System.Drawing.Point(5, 404)
        Me.Sms_Text.Name = "Sms_Text"
        Me.Sms_Text.Size = New System.Drawing.Size(996, 85)
        Me.Sms_Text.TabIndex = 0
        Me.Sms_Text.ViewMode = TXTextControl.ViewMode.NormalMultiPage
        '
        'ContextMenu_Clipboard
        '
        Me.ContextMenu_Clipboard.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Context_Cut, Me.Context_Copy, Me.Context_Paste, Me.ToolStripSeparator15, Me.Context_Undo, Me.Context_Redo, Me.ToolStripSeparator16, Me.Context_Search})
        Me.ContextMenu_Clipboard.Name = "ContextMenu_Images"
        Me.ContextMenu_Clipboard.Size = New System.Drawing.Size(110, 148)
        '
        'Context_Cut
        '
        Me.Context_Cut.Name = "Context_Cut"
        Me.Context_Cut.Size = New System.Drawing.Size(109, 22)
        Me.Context_Cut.Text = "Cut"
        '
        'Context_Copy
        '
        Me.Context_Copy.Name = "Context_Copy"
        Me.Context_Copy.Size = New System.Drawing.Size(109, 22)
        Me.Context_Copy.Text = "Copy"
        '
        'Context_Paste
        '
        Me.Context_Paste.Name = "Context_Paste"
        Me.Context_Paste.Size = New System.Drawing.Size(109, 22)
        Me.Context_Paste.Text = "Paste"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(106, 6)
        '
        'Context_Undo
        '
        Me.Context_Undo.Name = "Context_Undo"
        Me.Context_Undo.Size = New System.Drawing.Size(109, 22)
        Me.Context_Undo.Text = "Undo"
        '
        'Context_Redo
        '
        Me.Context_Redo.Name = "Context_Redo"
        Me.Context_Redo.Size = New System.Drawing.Size(109, 22)
        Me.Context_Redo.Text = "Redo"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(106, 6)
        '
        'Context_Search
        '
        Me.Context_Search.Name = "Context_Search"
        Me.Context_Search.Size = New System.Drawing.Size(109, 22)
        Me.Context_Search.Text = "Search"
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.GroupBox5.Controls.Add(Me.Return_Id)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(78, 502)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(208, 52)
        Me.GroupBox5.TabIndex = 132
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Return ID"
        '
        'Return_Id
        '
        Me.Return_Id.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Return_Id.Location = New System.Drawing.Point(14, 21)
        Me.Return_Id.MaxLength = 11
        Me.Return_Id.Name = "Return_Id"
        Me.Return_Id.Size = New System.Drawing.Size(183, 22)
        Me.Return_Id.TabIndex = 3
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.GroupBox4.Controls.Add(Me.Label_cost_per_txt)
        Me.GroupBox4.Controls.Add(Me.Label_Txt_available)
        Me.GroupBox4.Controls.Add(Me.Label_Available_Credit)
        Me.GroupBox4.Controls.Add(Me.Label_label_cost)
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.Controls.Add(Me.Label13)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(78, 569)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(208, 105)
        Me.GroupBox4.TabIndex = 131
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Account Details"
        '
        'Label_cost_per_txt
        '
        Me.Label_cost_per_txt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_cost_per_txt.Location = New System.Drawing.Point(139, 79)
        Me.Label_cost_per_txt.Name = "Label_cost_per_txt"
        Me.Label_cost_per_txt.Size = New System.Drawing.Size(47, 16)
        Me.Label_cost_per_txt.TabIndex = 129
        Me.Label_cost_per_txt.Text = "$0.00"
        '
        'Label_Txt_available
        '
        Me.Label_Txt_available.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Txt_available.Location = New System.Drawing.Point(139, 53)
        Me.Label_Txt_available.Name = "Label_Txt_available"
        Me.Label_Txt_available.Size = New System.Drawing.Size(47, 16)
        Me.Label_Txt_available.TabIndex = 128
        Me.Label_Txt_available.Text = "0"
        '
        'Label_Available_Credit
        '
        Me.Label_Available_Credit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Available_Credit.Location = New System.Drawing.Point(139, 26)
        Me.Label_Available_Credit.Name = "Label_Available_Credit"
        Me.Label_Available_Credit.Size = New System.Drawing.Size(63, 16)
        Me.Label_Available_Credit.TabIndex = 127
        Me.Label_Available_Credit.Text = "$0.00"
        '
        'Label_label_cost
        '
        Me.Label_label_cost.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_label_cost.Location = New System.Drawing.Point(27, 79)
        Me.Label_label_cost.Name = "Label_label_cost"
        Me.Label_label_cost.Size = New System.Drawing.Size(108, 16)
        Me.Label_label_cost.TabIndex = 126
        Me.Label_label_cost.Text = "Cost per Txt :"
        Me.Label_label_cost.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(24, 53)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(111, 16)
        Me.Label14.TabIndex = 125
        Me.Label14.Text = "Txt's Available :"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(24, 26)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(110, 16)
        Me.Label13.TabIndex = 124
        Me.Label13.Text = "Credit Available :"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.GroupBox3.Controls.Add(Me.connection_established)
        Me.GroupBox3.Controls.Add(Me.No_Connection)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(324, 502)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(216, 52)
        Me.GroupBox3.TabIndex = 130
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Smsglobal Status"
        '
        'connection_established
        '
        Me.connection_established.Location = New System.Drawing.Point(6, 18)
        Me.connection_established.Name = "connection_established"
        Me.connection_established.Size = New System.Drawing.Size(204, 28)
        Me.connection_established.TabIndex = 1
        Me.connection_established.Text = "Connection Established"
        Me.connection_established.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.connection_established.Visible = False
        '
        'No_Connection
        '
        Me.No_Connection.BackColor = System.Drawing.Color.Navy
        Me.No_Connection.ForeColor = System.Drawing.Color.White
        Me.No_Connection.Location = New System.Drawing.Point(11, 21)
        Me.No_Connection.Name = "No_Connection"
        Me.No_Connection.Size = New System.Drawing.Size(196, 22)
        Me.No_Connection.TabIndex = 0
        Me.No_Connection.Text = "Unable to Establish Connection"
        Me.No_Connection.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.No_Connection.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.GroupBox2.Controls.Add(Me.btn_Daylight)
        Me.GroupBox2.Controls.Add(Me.Schedule_Pick_Time)
        Me.GroupBox2.Controls.Add(Me.Schedule_Pick_Date)
        Me.GroupBox2.Controls.Add(Me.Schedule)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(576, 569)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(359, 105)
        Me.GroupBox2.TabIndex = 129
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Scheduling"
        '
        'btn_Daylight
        '
        Me.btn_Daylight.Enabled = False
        Me.btn_Daylight.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Daylight.Image = CType(resources.GetObject("btn_Daylight.Image"), System.Drawing.Image)
        Me.btn_Daylight.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Daylight.Location = New System.Drawing.Point(199, 21)
        Me.btn_Daylight.Name = "btn_Daylight"
        Me.btn_Daylight.Size = New System.Drawing.Size(147, 43)
        Me.btn_Daylight.TabIndex = 7
        Me.btn_Daylight.Text = "Daylight Saving"
        Me.btn_Daylight.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Daylight.UseVisualStyleBackColor = True
        '
        'Schedule_Pick_Time
        '
        Me.Schedule_Pick_Time.CustomFormat = "hh:mm tt"
        Me.Schedule_Pick_Time.Enabled = False
        Me.Schedule_Pick_Time.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Schedule_Pick_Time.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Schedule_Pick_Time.Location = New System.Drawing.Point(35, 45)
        Me.Schedule_Pick_Time.Name = "Schedule_Pick_Time"
        Me.Schedule_Pick_Time.ShowUpDown = True
        Me.Schedule_Pick_Time.Size = New System.Drawing.Size(92, 22)
        Me.Schedule_Pick_Time.TabIndex = 5
        '
        'Schedule_Pick_Date
        '
        Me.Schedule_Pick_Date.Enabled = False
        Me.Schedule_Pick_Date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Schedule_Pick_Date.Location = New System.Drawing.Point(35, 73)
        Me.Schedule_Pick_Date.Name = "Schedule_Pick_Date"
        Me.Schedule_Pick_Date.Size = New System.Drawing.Size(270, 22)
        Me.Schedule_Pick_Date.TabIndex = 6
        '
        'Schedule
        '
        Me.Schedule.AutoSize = True
        Me.Schedule.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Schedule.Location = New System.Drawing.Point(21, 21)
        Me.Schedule.Name = "Schedule"
        Me.Schedule.Size = New System.Drawing.Size(172, 20)
        Me.Schedule.TabIndex = 4
        Me.Schedule.Text = "Enable SMS Scheduling"
        Me.Schedule.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.GroupBox1.Controls.Add(Me.Label_people_txt_To_send)
        Me.GroupBox1.Controls.Add(Me.Label_people_cost)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.label_Tagged_txt)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(324, 569)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(216, 105)
        Me.GroupBox1.TabIndex = 128
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Current Message"
        '
        'Label_people_txt_To_send
        '
        Me.Label_people_txt_To_send.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_people_txt_To_send.Location = New System.Drawing.Point(115, 53)
        Me.Label_people_txt_To_send.Name = "Label_people_txt_To_send"
        Me.Label_people_txt_To_send.Size = New System.Drawing.Size(47, 16)
        Me.Label_people_txt_To_send.TabIndex = 119
        Me.Label_people_txt_To_send.Text = "0"
        '
        'Label_people_cost
        '
        Me.Label_people_cost.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_people_cost.Location = New System.Drawing.Point(115, 78)
        Me.Label_people_cost.Name = "Label_people_cost"
        Me.Label_people_cost.Size = New System.Drawing.Size(62, 16)
        Me.Label_people_cost.TabIndex = 118
        Me.Label_people_cost.Text = "$0.00"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(55, 79)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(54, 16)
        Me.Label7.TabIndex = 115
        Me.Label7.Text = "Cost :"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(9, 53)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 16)
        Me.Label6.TabIndex = 114
        Me.Label6.Text = "Txt's to Send :"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(43, 26)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(66, 16)
        Me.Label5.TabIndex = 113
        Me.Label5.Text = "Tagged :"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'label_Tagged_txt
        '
        Me.label_Tagged_txt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label_Tagged_txt.Location = New System.Drawing.Point(115, 26)
        Me.label_Tagged_txt.Name = "label_Tagged_txt"
        Me.label_Tagged_txt.Size = New System.Drawing.Size(47, 16)
        Me.label_Tagged_txt.TabIndex = 112
        Me.label_Tagged_txt.Text = "0"
        '
        'label_Txt
        '
        Me.label_Txt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label_Txt.Location = New System.Drawing.Point(278, 24)
        Me.label_Txt.Name = "label_Txt"
        Me.label_Txt.Size = New System.Drawing.Size(50, 16)
        Me.label_Txt.TabIndex = 136
        Me.label_Txt.Text = "0"
        '
        'label_label_Txt
        '
        Me.label_label_Txt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label_label_Txt.Location = New System.Drawing.Point(163, 24)
        Me.label_label_Txt.Name = "label_label_Txt"
        Me.label_label_Txt.Size = New System.Drawing.Size(109, 16)
        Me.label_label_Txt.TabIndex = 134
        Me.label_label_Txt.Text = "Txt Messages :"
        Me.label_label_Txt.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label_Characters
        '
        Me.Label_Characters.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Characters.Location = New System.Drawing.Point(133, 24)
        Me.Label_Characters.Name = "Label_Characters"
        Me.Label_Characters.Size = New System.Drawing.Size(33, 16)
        Me.Label_Characters.TabIndex = 135
        Me.Label_Characters.Text = "0"
        '
        'Label_Label_Characters
        '
        Me.Label_Label_Characters.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Label_Characters.Location = New System.Drawing.Point(6, 24)
        Me.Label_Label_Characters.Name = "Label_Label_Characters"
        Me.Label_Label_Characters.Size = New System.Drawing.Size(121, 16)
        Me.Label_Label_Characters.TabIndex = 133
        Me.Label_Label_Characters.Text = "Characters :"
        Me.Label_Label_Characters.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.GroupBox6.Controls.Add(Me.Label_Label_Characters)
        Me.GroupBox6.Controls.Add(Me.label_Txt)
        Me.GroupBox6.Controls.Add(Me.Label_Characters)
        Me.GroupBox6.Controls.Add(Me.label_label_Txt)
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(576, 502)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(359, 52)
        Me.GroupBox6.TabIndex = 137
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Current Message"
        '
        'Tag_label
        '
        Me.Tag_label.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Tag_label.AutoSize = True
        Me.Tag_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tag_label.Location = New System.Drawing.Point(5, 382)
        Me.Tag_label.Name = "Tag_label"
        Me.Tag_label.Size = New System.Drawing.Size(97, 16)
        Me.Tag_label.TabIndex = 140
        Me.Tag_label.Text = "SMS Message"
        '
        'Contact_list
        '
        Me.Contact_list.AllowUserToAddRows = False
        Me.Contact_list.AllowUserToDeleteRows = False
        Me.Contact_list.AllowUserToResizeColumns = False
        Me.Contact_list.AllowUserToResizeRows = False
        Me.Contact_list.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Contact_list.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Contact_list.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Contact_list.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column3, Me.Column8, Me.DataGridViewTextBoxColumn11, Me.DataGridViewTextBoxColumn12, Me.Column9, Me.Column10})
        Me.Contact_list.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Contact_list.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.Contact_list.Location = New System.Drawing.Point(0, 0)
        Me.Contact_list.MultiSelect = False
        Me.Contact_list.Name = "Contact_list"
        Me.Contact_list.RowHeadersVisible = False
        Me.Contact_list.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Contact_list.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Contact_list.Size = New System.Drawing.Size(999, 278)
        Me.Contact_list.TabIndex = 8
        '
        'Column3
        '
        Me.Column3.HeaderText = "Phone Tag"
        Me.Column3.Name = "Column3"
        Me.Column3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column3.Width = 90
        '
        'Column8
        '
        Me.Column8.HeaderText = "Mobile Tag"
        Me.Column8.Name = "Column8"
        Me.Column8.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column8.Width = 90
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "backup_date"
        Me.DataGridViewTextBoxColumn11.HeaderText = "Surname"
        Me.DataGridViewTextBoxColumn11.MaxInputLength = 30
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn11.Width = 215
        '
        'DataGridViewTextBoxColumn12
        '
        DataGridViewCellStyle1.Format = "f"
        Me.DataGridViewTextBoxColumn12.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewTextBoxColumn12.HeaderText = "Given"
        Me.DataGridViewTextBoxColumn12.MaxInputLength = 30
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        Me.DataGridViewTextBoxColumn12.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn12.Width = 215
        '
        'Column9
        '
        Me.Column9.HeaderText = "Phone"
        Me.Column9.MaxInputLength = 30
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        Me.Column9.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column9.Width = 185
        '
        'Column10
        '
        Me.Column10.HeaderText = "Mobile"
        Me.Column10.MaxInputLength = 30
        Me.Column10.Name = "Column10"
        Me.Column10.ReadOnly = True
        Me.Column10.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column10.Width = 185
        '
        'focus_hidden
        '
        Me.focus_hidden.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.focus_hidden.Location = New System.Drawing.Point(824, 448)
        Me.focus_hidden.Name = "focus_hidden"
        Me.focus_hidden.Size = New System.Drawing.Size(51, 20)
        Me.focus_hidden.TabIndex = 173
        '
        'Timer1
        '
        Me.Timer1.Interval = 2000
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.Table1)
        Me.TabControl1.Controls.Add(Me.table2)
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.ItemSize = New System.Drawing.Size(140, 21)
        Me.TabControl1.Location = New System.Drawing.Point(0, 57)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1008, 307)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl1.TabIndex = 174
        '
        'Table1
        '
        Me.Table1.BackColor = System.Drawing.SystemColors.Control
        Me.Table1.Controls.Add(Me.Label1)
        Me.Table1.Controls.Add(Me.Available_list)
        Me.Table1.Controls.Add(Me.Group_List)
        Me.Table1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Table1.Location = New System.Drawing.Point(4, 25)
        Me.Table1.Name = "Table1"
        Me.Table1.Padding = New System.Windows.Forms.Padding(3)
        Me.Table1.Size = New System.Drawing.Size(1000, 278)
        Me.Table1.TabIndex = 0
        Me.Table1.Text = "SOLTEREL Lists"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(40, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 16)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Available Lists"
        '
        'Available_list
        '
        Me.Available_list.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Available_list.FormattingEnabled = True
        Me.Available_list.Location = New System.Drawing.Point(141, 11)
        Me.Available_list.Name = "Available_list"
        Me.Available_list.Size = New System.Drawing.Size(258, 24)
        Me.Available_list.TabIndex = 1
        '
        'Group_List
        '
        Me.Group_List.AllowUserToAddRows = False
        Me.Group_List.AllowUserToDeleteRows = False
        Me.Group_List.AllowUserToResizeColumns = False
        Me.Group_List.AllowUserToResizeRows = False
        Me.Group_List.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Group_List.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Group_List.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Group_List.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewCheckBoxColumn1, Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.Column1})
        Me.Group_List.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Group_List.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.Group_List.Location = New System.Drawing.Point(1, 42)
        Me.Group_List.MultiSelect = False
        Me.Group_List.Name = "Group_List"
        Me.Group_List.RowHeadersVisible = False
        Me.Group_List.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Group_List.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Group_List.Size = New System.Drawing.Size(999, 236)
        Me.Group_List.TabIndex = 2
        '
        'DataGridViewCheckBoxColumn1
        '
        Me.DataGridViewCheckBoxColumn1.HeaderText = "Tag"
        Me.DataGridViewCheckBoxColumn1.Name = "DataGridViewCheckBoxColumn1"
        Me.DataGridViewCheckBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewCheckBoxColumn1.Width = 50
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "backup_date"
        Me.DataGridViewTextBoxColumn1.HeaderText = "Surname"
        Me.DataGridViewTextBoxColumn1.MaxInputLength = 30
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn1.Width = 200
        '
        'DataGridViewTextBoxColumn2
        '
        DataGridViewCellStyle2.Format = "f"
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewTextBoxColumn2.HeaderText = "Given"
        Me.DataGridViewTextBoxColumn2.MaxInputLength = 30
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn2.Width = 200
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Type"
        Me.DataGridViewTextBoxColumn3.MaxInputLength = 30
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn3.Width = 130
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Phone"
        Me.DataGridViewTextBoxColumn4.MaxInputLength = 30
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn4.Width = 395
        '
        'Column1
        '
        Me.Column1.HeaderText = "mode"
        Me.Column1.Name = "Column1"
        Me.Column1.Visible = False
        '
        'table2
        '
        Me.table2.BackColor = System.Drawing.SystemColors.Control
        Me.table2.Controls.Add(Me.Contact_list)
        Me.table2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.table2.Location = New System.Drawing.Point(4, 25)
        Me.table2.Name = "table2"
        Me.table2.Padding = New System.Windows.Forms.Padding(3)
        Me.table2.Size = New System.Drawing.Size(1000, 278)
        Me.table2.TabIndex = 1
        Me.table2.Text = "Personal Contacts"
        '
        'Include_Lists
        '
        Me.Include_Lists.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Include_Lists.AutoSize = True
        Me.Include_Lists.Checked = True
        Me.Include_Lists.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Include_Lists.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Include_Lists.Location = New System.Drawing.Point(669, 378)
        Me.Include_Lists.Name = "Include_Lists"
        Me.Include_Lists.Size = New System.Drawing.Size(141, 20)
        Me.Include_Lists.TabIndex = 2
        Me.Include_Lists.Text = "Include 'PC13 Lists'"
        Me.Include_Lists.UseVisualStyleBackColor = True
        '
        'Include_Contacts
        '
        Me.Include_Contacts.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Include_Contacts.AutoSize = True
        Me.Include_Contacts.Checked = True
        Me.Include_Contacts.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Include_Contacts.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Include_Contacts.Location = New System.Drawing.Point(816, 378)
        Me.Include_Contacts.Name = "Include_Contacts"
        Me.Include_Contacts.Size = New System.Drawing.Size(188, 20)
        Me.Include_Contacts.TabIndex = 3
        Me.Include_Contacts.Text = "Include 'Personal Contacts'"
        Me.Include_Contacts.UseVisualStyleBackColor = True
        '
        'Focus_Object
        '
        Me.Focus_Object.Location = New System.Drawing.Point(12, 416)
        Me.Focus_Object.Name = "Focus_Object"
        Me.Focus_Object.Size = New System.Drawing.Size(60, 20)
        Me.Focus_Object.TabIndex = 187
        '
        'SMS_Main_Menu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 691)
        Me.Controls.Add(Me.Include_Contacts)
        Me.Controls.Add(Me.Include_Lists)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Tag_label)
        Me.Controls.Add(Me.Sms_Text)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.focus_hidden)
        Me.Controls.Add(Me.Focus_Object)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "SMS_Main_Menu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "209"
        Me.Text = "Pastoral Care Communicator SMS"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ContextMenu_Clipboard.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        CType(Me.Contact_list, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.Table1.ResumeLayout(False)
        Me.Table1.PerformLayout()
        CType(Me.Group_List, System.ComponentModel.ISupportInitialize).EndInit()
        Me.table2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TxSpellChecker1 As TXTextControl.Proofing.TXSpellChecker
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton_Close As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_Send As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton1_retrieve As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton_History As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton_test As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_Account As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_Help As System.Windows.Forms.ToolStripButton
    Friend WithEvents Sms_Text As TXTextControl.TextControl
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Return_Id As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label_cost_per_txt As System.Windows.Forms.Label
    Friend WithEvents Label_Txt_available As System.Windows.Forms.Label
    Friend WithEvents Label_Available_Credit As System.Windows.Forms.Label
    Friend WithEvents Label_label_cost As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents connection_established As System.Windows.Forms.Label
    Friend WithEvents No_Connection As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btn_Daylight As System.Windows.Forms.Button
    Friend WithEvents Schedule_Pick_Time As System.Windows.Forms.DateTimePicker
    Friend WithEvents Schedule_Pick_Date As System.Windows.Forms.DateTimePicker
    Friend WithEvents Schedule As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label_people_txt_To_send As System.Windows.Forms.Label
    Friend WithEvents Label_people_cost As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents label_Tagged_txt As System.Windows.Forms.Label
    Friend WithEvents label_Txt As System.Windows.Forms.Label
    Friend WithEvents label_label_Txt As System.Windows.Forms.Label
    Friend WithEvents Label_Characters As System.Windows.Forms.Label
    Friend WithEvents Label_Label_Characters As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Tag_label As System.Windows.Forms.Label
    Friend WithEvents focus_hidden As System.Windows.Forms.TextBox
    Public WithEvents Contact_list As System.Windows.Forms.DataGridView
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents Table1 As System.Windows.Forms.TabPage
    Friend WithEvents table2 As System.Windows.Forms.TabPage
    Public WithEvents Group_List As System.Windows.Forms.DataGridView
    Friend WithEvents Include_Lists As System.Windows.Forms.CheckBox
    Friend WithEvents Include_Contacts As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripDropDownButton2 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents Speller_Switch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditUserDictionaryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Available_list As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DataGridViewCheckBoxColumn1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Focus_Object As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripButton1_save As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents Tool_Save_Record As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Tool_Save_As As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenu_Clipboard As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Context_Cut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Context_Copy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Context_Paste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Context_Undo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Context_Redo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Context_Search As System.Windows.Forms.ToolStripMenuItem
End Class
