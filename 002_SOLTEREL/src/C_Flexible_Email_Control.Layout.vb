' Layout of C_Flexible_Email_Control: the files declare its controls but hold no InitializeComponent.
Partial Public Class C_Flexible_Email_Control
    ''' <summary>Makes the controls that this form's code uses and lays them out plainly: the strips at the
    ''' top and bottom, the other controls one after another in a scrolling panel (the files hold no
    ''' layout for this form).</summary>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.SuspendLayout()
        Dim layout As New System.Windows.Forms.FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoScroll = True, .Name = "Layout_Panel"}
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Email_Priotity = New System.Windows.Forms.ComboBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Tag_Amount = New System.Windows.Forms.Label()
        Me.Tag_label = New System.Windows.Forms.Label()
        Me.ReadReceipt = New System.Windows.Forms.CheckBox()
        Me.Email_Button_Bar = New TXTextControl.ButtonBar()
        Me.Email_Text = New TXTextControl.TextControl()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Subject = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Item_list = New System.Windows.Forms.ListBox()
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton_Given = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_Surname = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton3_Image = New System.Windows.Forms.ToolStripButton()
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
        Me.mnuTable_Properties = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripDropDownButton_colour = New System.Windows.Forms.ToolStripDropDownButton()
        Me.TextColourToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TextBackgroundColourToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Attachment_list = New System.Windows.Forms.ListBox()
        Me.btn_Remove = New System.Windows.Forms.Button()
        Me.bnt_Attachment = New System.Windows.Forms.Button()
        Me.Error_Label = New System.Windows.Forms.Label()
        Me.Send_Method = New System.Windows.Forms.ComboBox()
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
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStripButton1_Clear = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_retrieve = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripDropDownButton2 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.Speller_Switch = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.Spell_Image = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolStripDropDown_HyperLink = New System.Windows.Forms.ToolStripDropDownButton()
        Me.Create_Hyperlink = New System.Windows.Forms.ToolStripMenuItem()
        Me.Edit_hyperlink = New System.Windows.Forms.ToolStripMenuItem()
        Me.View_HyperLinks = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditUserDictionaryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripButton_Save = New System.Windows.Forms.ToolStripDropDownButton()
        Me.Tool_Save_Record = New System.Windows.Forms.ToolStripMenuItem()
        Me.Tool_Save_As = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenu_Clipboard = New System.Windows.Forms.ContextMenuStrip()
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
        Me.Email_List = New System.Windows.Forms.DataGridView()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Email_Without = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Signature_Label = New System.Windows.Forms.Label()
        Me.ToolStripButton_Signature = New System.Windows.Forms.ToolStripButton()
        Me.DataGridViewCheckBoxColumn2 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btn_untag = New System.Windows.Forms.Button()
        Me.btn_tag = New System.Windows.Forms.Button()
        Me.ToolStripButton_CC = New System.Windows.Forms.ToolStripButton()
        Me.TabControl.Name = "TabControl"
        Me.TabControl.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.TabControl)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Text = "TabPage1"
        Me.TabControl.TabPages.Add(Me.TabPage1)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Text = "TabPage2"
        Me.TabControl.TabPages.Add(Me.TabPage2)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Label2"
        layout.Controls.Add(Me.Label2)
        Me.Email_Priotity.Name = "Email_Priotity"
        layout.Controls.Add(Me.Email_Priotity)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Text = "TabPage3"
        Me.TabControl.TabPages.Add(Me.TabPage3)
        Me.Tag_Amount.Name = "Tag_Amount"
        Me.Tag_Amount.Text = "Tag Amount"
        layout.Controls.Add(Me.Tag_Amount)
        Me.Tag_label.Name = "Tag_label"
        Me.Tag_label.Text = "Tag label"
        layout.Controls.Add(Me.Tag_label)
        Me.ReadReceipt.Name = "ReadReceipt"
        Me.ReadReceipt.Text = "ReadReceipt"
        layout.Controls.Add(Me.ReadReceipt)
        Me.Email_Button_Bar.Name = "Email_Button_Bar"
        Me.Email_Button_Bar.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Email_Button_Bar)
        Me.Email_Text.Name = "Email_Text"
        Me.Email_Text.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Email_Text)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Label1"
        layout.Controls.Add(Me.Label1)
        Me.Subject.Name = "Subject"
        layout.Controls.Add(Me.Subject)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Label3"
        layout.Controls.Add(Me.Label3)
        Me.Item_list.Name = "Item_list"
        Me.Item_list.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Item_list)
        Me.ToolStripButton_Given.Name = "ToolStripButton_Given"
        Me.ToolStripButton_Given.Text = "ToolStripButton Given"
        Me.ToolStrip3.Items.Add(Me.ToolStripButton_Given)
        Me.ToolStripButton_Surname.Name = "ToolStripButton_Surname"
        Me.ToolStripButton_Surname.Text = "ToolStripButton Surname"
        Me.ToolStrip3.Items.Add(Me.ToolStripButton_Surname)
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStrip3.Items.Add(Me.ToolStripSeparator11)
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStrip3.Items.Add(Me.ToolStripSeparator14)
        Me.ToolStripButton3_Image.Name = "ToolStripButton3_Image"
        Me.ToolStripButton3_Image.Text = "ToolStripButton3 Image"
        Me.ToolStrip3.Items.Add(Me.ToolStripButton3_Image)
        Me.mnuTable.Name = "mnuTable"
        Me.mnuTable.Text = "mnuTable"
        Me.ContextMenu_Clipboard.Items.Add(Me.mnuTable)
        Me.mnuTable_Insert.Name = "mnuTable_Insert"
        Me.mnuTable_Insert.Text = "mnuTable Insert"
        Me.ContextMenu_Clipboard.Items.Add(Me.mnuTable_Insert)
        Me.mnuTable_Insert_Table.Name = "mnuTable_Insert_Table"
        Me.mnuTable_Insert_Table.Text = "mnuTable Insert Table"
        Me.ContextMenu_Clipboard.Items.Add(Me.mnuTable_Insert_Table)
        Me.menuItem21.Name = "menuItem21"
        Me.ToolStrip3.Items.Add(Me.menuItem21)
        Me.mnuTable_Insert_ColumnToTheLeft.Name = "mnuTable_Insert_ColumnToTheLeft"
        Me.mnuTable_Insert_ColumnToTheLeft.Text = "mnuTable Insert ColumnToTheLeft"
        Me.ContextMenu_Clipboard.Items.Add(Me.mnuTable_Insert_ColumnToTheLeft)
        Me.mnuTable_Insert_ColumnToTheRight.Name = "mnuTable_Insert_ColumnToTheRight"
        Me.mnuTable_Insert_ColumnToTheRight.Text = "mnuTable Insert ColumnToTheRight"
        Me.ContextMenu_Clipboard.Items.Add(Me.mnuTable_Insert_ColumnToTheRight)
        Me.menuItem24.Name = "menuItem24"
        Me.ToolStrip3.Items.Add(Me.menuItem24)
        Me.mnuTable_Insert_RowAbove.Name = "mnuTable_Insert_RowAbove"
        Me.mnuTable_Insert_RowAbove.Text = "mnuTable Insert RowAbove"
        Me.ContextMenu_Clipboard.Items.Add(Me.mnuTable_Insert_RowAbove)
        Me.mnuTable_Insert_RowBelow.Name = "mnuTable_Insert_RowBelow"
        Me.mnuTable_Insert_RowBelow.Text = "mnuTable Insert RowBelow"
        Me.ContextMenu_Clipboard.Items.Add(Me.mnuTable_Insert_RowBelow)
        Me.mnuTable_Delete.Name = "mnuTable_Delete"
        Me.mnuTable_Delete.Text = "mnuTable Delete"
        Me.ContextMenu_Clipboard.Items.Add(Me.mnuTable_Delete)
        Me.mnuTable_Delete_Table.Name = "mnuTable_Delete_Table"
        Me.mnuTable_Delete_Table.Text = "mnuTable Delete Table"
        Me.ContextMenu_Clipboard.Items.Add(Me.mnuTable_Delete_Table)
        Me.mnuTable_Delete_Column.Name = "mnuTable_Delete_Column"
        Me.mnuTable_Delete_Column.Text = "mnuTable Delete Column"
        Me.ContextMenu_Clipboard.Items.Add(Me.mnuTable_Delete_Column)
        Me.mnuTable_Delete_Rows.Name = "mnuTable_Delete_Rows"
        Me.mnuTable_Delete_Rows.Text = "mnuTable Delete Rows"
        Me.ContextMenu_Clipboard.Items.Add(Me.mnuTable_Delete_Rows)
        Me.mnuTable_Delete_Cells.Name = "mnuTable_Delete_Cells"
        Me.mnuTable_Delete_Cells.Text = "mnuTable Delete Cells"
        Me.ContextMenu_Clipboard.Items.Add(Me.mnuTable_Delete_Cells)
        Me.mnuTable_Delete_Cells_shiftLeft.Name = "mnuTable_Delete_Cells_shiftLeft"
        Me.mnuTable_Delete_Cells_shiftLeft.Text = "mnuTable Delete Cells shiftLeft"
        Me.ContextMenu_Clipboard.Items.Add(Me.mnuTable_Delete_Cells_shiftLeft)
        Me.mnuTable_Delete_Cells_entireRow.Name = "mnuTable_Delete_Cells_entireRow"
        Me.mnuTable_Delete_Cells_entireRow.Text = "mnuTable Delete Cells entireRow"
        Me.ContextMenu_Clipboard.Items.Add(Me.mnuTable_Delete_Cells_entireRow)
        Me.mnuTable_Delete_Cells_entireColumn.Name = "mnuTable_Delete_Cells_entireColumn"
        Me.mnuTable_Delete_Cells_entireColumn.Text = "mnuTable Delete Cells entireColumn"
        Me.ContextMenu_Clipboard.Items.Add(Me.mnuTable_Delete_Cells_entireColumn)
        Me.mnuTable_Select.Name = "mnuTable_Select"
        Me.mnuTable_Select.Text = "mnuTable Select"
        Me.ContextMenu_Clipboard.Items.Add(Me.mnuTable_Select)
        Me.mnuTable_Select_Table.Name = "mnuTable_Select_Table"
        Me.mnuTable_Select_Table.Text = "mnuTable Select Table"
        Me.ContextMenu_Clipboard.Items.Add(Me.mnuTable_Select_Table)
        Me.mnuTable_Select_Row.Name = "mnuTable_Select_Row"
        Me.mnuTable_Select_Row.Text = "mnuTable Select Row"
        Me.ContextMenu_Clipboard.Items.Add(Me.mnuTable_Select_Row)
        Me.mnuTable_Select_Column.Name = "mnuTable_Select_Column"
        Me.mnuTable_Select_Column.Text = "mnuTable Select Column"
        Me.ContextMenu_Clipboard.Items.Add(Me.mnuTable_Select_Column)
        Me.mnuTable_Select_Cell.Name = "mnuTable_Select_Cell"
        Me.mnuTable_Select_Cell.Text = "mnuTable Select Cell"
        Me.ContextMenu_Clipboard.Items.Add(Me.mnuTable_Select_Cell)
        Me.mnuTable_Split.Name = "mnuTable_Split"
        Me.mnuTable_Split.Text = "mnuTable Split"
        Me.ContextMenu_Clipboard.Items.Add(Me.mnuTable_Split)
        Me.mnuTable_Split_Above.Name = "mnuTable_Split_Above"
        Me.mnuTable_Split_Above.Text = "mnuTable Split Above"
        Me.ContextMenu_Clipboard.Items.Add(Me.mnuTable_Split_Above)
        Me.mnuTable_Split_Below.Name = "mnuTable_Split_Below"
        Me.mnuTable_Split_Below.Text = "mnuTable Split Below"
        Me.ContextMenu_Clipboard.Items.Add(Me.mnuTable_Split_Below)
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStrip3.Items.Add(Me.ToolStripSeparator6)
        Me.mnuTable_Properties.Name = "mnuTable_Properties"
        Me.mnuTable_Properties.Text = "mnuTable Properties"
        Me.ContextMenu_Clipboard.Items.Add(Me.mnuTable_Properties)
        Me.ToolStripDropDownButton_colour.Name = "ToolStripDropDownButton_colour"
        Me.ToolStripDropDownButton_colour.Text = "ToolStripDropDownButton colour"
        Me.ToolStrip3.Items.Add(Me.ToolStripDropDownButton_colour)
        Me.TextColourToolStripMenuItem.Name = "TextColourToolStripMenuItem"
        Me.TextColourToolStripMenuItem.Text = "TextColourToolStripMenuItem"
        Me.ToolStripDropDownButton_colour.DropDownItems.Add(Me.TextColourToolStripMenuItem)
        Me.TextBackgroundColourToolStripMenuItem.Name = "TextBackgroundColourToolStripMenuItem"
        Me.TextBackgroundColourToolStripMenuItem.Text = "TextBackgroundColourToolStripMenuItem"
        Me.ToolStripDropDownButton_colour.DropDownItems.Add(Me.TextBackgroundColourToolStripMenuItem)
        Me.Attachment_list.Name = "Attachment_list"
        Me.Attachment_list.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Attachment_list)
        Me.btn_Remove.Name = "btn_Remove"
        Me.btn_Remove.Text = "btn Remove"
        layout.Controls.Add(Me.btn_Remove)
        Me.bnt_Attachment.Name = "bnt_Attachment"
        Me.bnt_Attachment.Text = "bnt Attachment"
        layout.Controls.Add(Me.bnt_Attachment)
        Me.Error_Label.Name = "Error_Label"
        Me.Error_Label.Text = "Error Label"
        layout.Controls.Add(Me.Error_Label)
        Me.Send_Method.Name = "Send_Method"
        layout.Controls.Add(Me.Send_Method)
        Me.ToolStripButton_Close.Name = "ToolStripButton_Close"
        Me.ToolStripButton_Close.Text = "ToolStripButton Close"
        Me.ToolStrip3.Items.Add(Me.ToolStripButton_Close)
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStrip3.Items.Add(Me.ToolStripSeparator5)
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Text = "ToolStripLabel1"
        Me.ToolStrip3.Items.Add(Me.ToolStripLabel1)
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStrip3.Items.Add(Me.ToolStripSeparator1)
        Me.ToolStripButton_Load.Name = "ToolStripButton_Load"
        Me.ToolStripButton_Load.Text = "ToolStripButton Load"
        Me.ToolStrip3.Items.Add(Me.ToolStripButton_Load)
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.Text = "ToolStripDropDownButton1"
        Me.ToolStrip3.Items.Add(Me.ToolStripDropDownButton1)
        Me.Create_and_Send.Name = "Create_and_Send"
        Me.Create_and_Send.Text = "Create and Send"
        Me.ToolStripDropDownButton1.DropDownItems.Add(Me.Create_and_Send)
        Me.Create_only.Name = "Create_only"
        Me.Create_only.Text = "Create only"
        Me.ToolStripDropDownButton1.DropDownItems.Add(Me.Create_only)
        Me.ToolStripButton1_tracking.Name = "ToolStripButton1_tracking"
        Me.ToolStripButton1_tracking.Text = "ToolStripButton1 tracking"
        Me.ToolStrip3.Items.Add(Me.ToolStripButton1_tracking)
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStrip3.Items.Add(Me.ToolStripSeparator4)
        Me.ToolStripButton_Queue.Name = "ToolStripButton_Queue"
        Me.ToolStripButton_Queue.Text = "ToolStripButton Queue"
        Me.ToolStrip3.Items.Add(Me.ToolStripButton_Queue)
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStrip3.Items.Add(Me.ToolStripSeparator2)
        Me.ToolStripButton_Help.Name = "ToolStripButton_Help"
        Me.ToolStripButton_Help.Text = "ToolStripButton Help"
        Me.ToolStrip3.Items.Add(Me.ToolStripButton_Help)
        Me.ToolStripButton1_Clear.Name = "ToolStripButton1_Clear"
        Me.ToolStripButton1_Clear.Text = "ToolStripButton1 Clear"
        Me.ToolStrip3.Items.Add(Me.ToolStripButton1_Clear)
        Me.ToolStripButton_retrieve.Name = "ToolStripButton_retrieve"
        Me.ToolStripButton_retrieve.Text = "ToolStripButton retrieve"
        Me.ToolStrip3.Items.Add(Me.ToolStripButton_retrieve)
        Me.ToolStripDropDownButton2.Name = "ToolStripDropDownButton2"
        Me.ToolStripDropDownButton2.Text = "ToolStripDropDownButton2"
        Me.ToolStrip3.Items.Add(Me.ToolStripDropDownButton2)
        Me.Speller_Switch.Name = "Speller_Switch"
        Me.Speller_Switch.Text = "Speller Switch"
        Me.ToolStripDropDownButton2.DropDownItems.Add(Me.Speller_Switch)
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Text = "ToolStripMenuItem2"
        Me.ToolStripDropDownButton2.DropDownItems.Add(Me.ToolStripMenuItem2)
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripDropDownButton2.DropDownItems.Add(Me.ToolStripSeparator3)
        Me.ToolStripDropDown_HyperLink.Name = "ToolStripDropDown_HyperLink"
        Me.ToolStripDropDown_HyperLink.Text = "ToolStripDropDown HyperLink"
        Me.ToolStrip3.Items.Add(Me.ToolStripDropDown_HyperLink)
        Me.Create_Hyperlink.Name = "Create_Hyperlink"
        Me.Create_Hyperlink.Text = "Create Hyperlink"
        Me.ToolStripDropDown_HyperLink.DropDownItems.Add(Me.Create_Hyperlink)
        Me.Edit_hyperlink.Name = "Edit_hyperlink"
        Me.Edit_hyperlink.Text = "Edit hyperlink"
        Me.ToolStripDropDown_HyperLink.DropDownItems.Add(Me.Edit_hyperlink)
        Me.View_HyperLinks.Name = "View_HyperLinks"
        Me.View_HyperLinks.Text = "View HyperLinks"
        Me.ToolStripDropDown_HyperLink.DropDownItems.Add(Me.View_HyperLinks)
        Me.EditUserDictionaryToolStripMenuItem.Name = "EditUserDictionaryToolStripMenuItem"
        Me.EditUserDictionaryToolStripMenuItem.Text = "EditUserDictionaryToolStripMenuItem"
        Me.ToolStripDropDown_HyperLink.DropDownItems.Add(Me.EditUserDictionaryToolStripMenuItem)
        Me.ToolStripButton_Save.Name = "ToolStripButton_Save"
        Me.ToolStripButton_Save.Text = "ToolStripButton Save"
        Me.ToolStrip3.Items.Add(Me.ToolStripButton_Save)
        Me.Tool_Save_Record.Name = "Tool_Save_Record"
        Me.Tool_Save_Record.Text = "Tool Save Record"
        Me.ToolStripButton_Save.DropDownItems.Add(Me.Tool_Save_Record)
        Me.Tool_Save_As.Name = "Tool_Save_As"
        Me.Tool_Save_As.Text = "Tool Save As"
        Me.ToolStripButton_Save.DropDownItems.Add(Me.Tool_Save_As)
        Me.Context_Cut.Name = "Context_Cut"
        Me.Context_Cut.Text = "Context Cut"
        Me.ContextMenu_Clipboard.Items.Add(Me.Context_Cut)
        Me.Context_Copy.Name = "Context_Copy"
        Me.Context_Copy.Text = "Context Copy"
        Me.ContextMenu_Clipboard.Items.Add(Me.Context_Copy)
        Me.Context_Paste.Name = "Context_Paste"
        Me.Context_Paste.Text = "Context Paste"
        Me.ContextMenu_Clipboard.Items.Add(Me.Context_Paste)
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStrip3.Items.Add(Me.ToolStripSeparator15)
        Me.Context_Undo.Name = "Context_Undo"
        Me.Context_Undo.Text = "Context Undo"
        Me.ContextMenu_Clipboard.Items.Add(Me.Context_Undo)
        Me.Context_Redo.Name = "Context_Redo"
        Me.Context_Redo.Text = "Context Redo"
        Me.ContextMenu_Clipboard.Items.Add(Me.Context_Redo)
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStrip3.Items.Add(Me.ToolStripSeparator16)
        Me.Context_Search.Name = "Context_Search"
        Me.Context_Search.Text = "Context Search"
        Me.ContextMenu_Clipboard.Items.Add(Me.Context_Search)
        Me.Context_Colour.Name = "Context_Colour"
        Me.Context_Colour.Text = "Context Colour"
        Me.ContextMenu_Clipboard.Items.Add(Me.Context_Colour)
        Me.Context_Background.Name = "Context_Background"
        Me.Context_Background.Text = "Context Background"
        Me.ContextMenu_Clipboard.Items.Add(Me.Context_Background)
        Me.Email_List.Name = "Email_List"
        Me.Email_List.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Email_List)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Label4"
        layout.Controls.Add(Me.Label4)
        Me.Email_Without.Name = "Email_Without"
        Me.Email_Without.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Email_Without)
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.HeaderText = "DataGridViewTextBoxColumn1"
        Me.Email_List.Columns.Add(Me.DataGridViewTextBoxColumn1)
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.HeaderText = "DataGridViewTextBoxColumn2"
        Me.Email_List.Columns.Add(Me.DataGridViewTextBoxColumn2)
        Me.Signature_Label.Name = "Signature_Label"
        Me.Signature_Label.Text = "Signature Label"
        layout.Controls.Add(Me.Signature_Label)
        Me.ToolStripButton_Signature.Name = "ToolStripButton_Signature"
        Me.ToolStripButton_Signature.Text = "ToolStripButton Signature"
        Me.ToolStrip3.Items.Add(Me.ToolStripButton_Signature)
        Me.DataGridViewCheckBoxColumn2.Name = "DataGridViewCheckBoxColumn2"
        Me.DataGridViewCheckBoxColumn2.HeaderText = "DataGridViewCheckBoxColumn2"
        Me.Email_List.Columns.Add(Me.DataGridViewCheckBoxColumn2)
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.HeaderText = "DataGridViewTextBoxColumn4"
        Me.Email_List.Columns.Add(Me.DataGridViewTextBoxColumn4)
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.HeaderText = "DataGridViewTextBoxColumn5"
        Me.Email_List.Columns.Add(Me.DataGridViewTextBoxColumn5)
        Me.Column2.Name = "Column2"
        Me.Column2.HeaderText = "Column2"
        Me.Email_List.Columns.Add(Me.Column2)
        Me.btn_untag.Name = "btn_untag"
        Me.btn_untag.Text = "btn untag"
        layout.Controls.Add(Me.btn_untag)
        Me.btn_tag.Name = "btn_tag"
        Me.btn_tag.Text = "btn tag"
        layout.Controls.Add(Me.btn_tag)
        Me.ToolStripButton_CC.Name = "ToolStripButton_CC"
        Me.ToolStripButton_CC.Text = "ToolStripButton CC"
        Me.ToolStrip3.Items.Add(Me.ToolStripButton_CC)
        Me.Controls.Add(layout)
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.Controls.Add(Me.ToolStrip3)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.Controls.Add(Me.ToolStrip1)
        Me.ContextMenu_Clipboard.Name = "ContextMenu_Clipboard"
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.Name = "C_Flexible_Email_Control"
        Me.Text = "C Flexible Email Control"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
