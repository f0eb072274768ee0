' Layout of A_Main_Email_control: the files declare its controls but hold no InitializeComponent.
Partial Public Class A_Main_Email_control
    ''' <summary>Makes the controls that this form's code uses and lays them out plainly: the strips at the
    ''' top and bottom, the other controls one after another in a scrolling panel (the files hold no
    ''' layout for this form).</summary>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.SuspendLayout()
        Dim layout As New System.Windows.Forms.FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoScroll = True, .Name = "Layout_Panel"}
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
        Me.ContextMenu_Clipboard = New System.Windows.Forms.ContextMenuStrip()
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
        Me.ToolStripButton3_Image.Name = "ToolStripButton3_Image"
        Me.ToolStripButton3_Image.Text = "ToolStripButton3 Image"
        Me.ToolStrip1.Items.Add(Me.ToolStripButton3_Image)
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStrip1.Items.Add(Me.ToolStripSeparator14)
        Me.ToolStripButton1_Clear.Name = "ToolStripButton1_Clear"
        Me.ToolStripButton1_Clear.Text = "ToolStripButton1 Clear"
        Me.ToolStrip1.Items.Add(Me.ToolStripButton1_Clear)
        Me.ToolStripButton_Filters.Name = "ToolStripButton_Filters"
        Me.ToolStripButton_Filters.Text = "ToolStripButton Filters"
        Me.ToolStrip1.Items.Add(Me.ToolStripButton_Filters)
        Me.ToolStripButton2_History.Name = "ToolStripButton2_History"
        Me.ToolStripButton2_History.Text = "ToolStripButton2 History"
        Me.ToolStrip1.Items.Add(Me.ToolStripButton2_History)
        Me.ToolStripButton_test.Name = "ToolStripButton_test"
        Me.ToolStripButton_test.Text = "ToolStripButton test"
        Me.ToolStrip1.Items.Add(Me.ToolStripButton_test)
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStrip1.Items.Add(Me.ToolStripSeparator8)
        Me.ToolStripDropDownButton_Toolbox.Name = "ToolStripDropDownButton_Toolbox"
        Me.ToolStripDropDownButton_Toolbox.Text = "ToolStripDropDownButton Toolbox"
        Me.ToolStrip1.Items.Add(Me.ToolStripDropDownButton_Toolbox)
        Me.ToolStripMenuItem_Family.Name = "ToolStripMenuItem_Family"
        Me.ToolStripMenuItem_Family.Text = "ToolStripMenuItem Family"
        Me.ToolStripDropDownButton_Toolbox.DropDownItems.Add(Me.ToolStripMenuItem_Family)
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripDropDownButton_Toolbox.DropDownItems.Add(Me.ToolStripSeparator9)
        Me.ToolStripMenuItem_Groups.Name = "ToolStripMenuItem_Groups"
        Me.ToolStripMenuItem_Groups.Text = "ToolStripMenuItem Groups"
        Me.ToolStripDropDownButton_Toolbox.DropDownItems.Add(Me.ToolStripMenuItem_Groups)
        Me.ToolStripMenuItem_QuickDate.Name = "ToolStripMenuItem_QuickDate"
        Me.ToolStripMenuItem_QuickDate.Text = "ToolStripMenuItem QuickDate"
        Me.ToolStripDropDownButton_Toolbox.DropDownItems.Add(Me.ToolStripMenuItem_QuickDate)
        Me.ToolStripMenuItem_Scribble.Name = "ToolStripMenuItem_Scribble"
        Me.ToolStripMenuItem_Scribble.Text = "ToolStripMenuItem Scribble"
        Me.ToolStripDropDownButton_Toolbox.DropDownItems.Add(Me.ToolStripMenuItem_Scribble)
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripDropDownButton_Toolbox.DropDownItems.Add(Me.ToolStripSeparator10)
        Me.ToolStripMenuItem_Navigate.Name = "ToolStripMenuItem_Navigate"
        Me.ToolStripMenuItem_Navigate.Text = "ToolStripMenuItem Navigate"
        Me.ToolStripDropDownButton_Toolbox.DropDownItems.Add(Me.ToolStripMenuItem_Navigate)
        Me.ToolStripMenuItem_Exit.Name = "ToolStripMenuItem_Exit"
        Me.ToolStripMenuItem_Exit.Text = "ToolStripMenuItem Exit"
        Me.ToolStripDropDownButton_Toolbox.DropDownItems.Add(Me.ToolStripMenuItem_Exit)
        Me.ToolStripMenuItem_Manual.Name = "ToolStripMenuItem_Manual"
        Me.ToolStripMenuItem_Manual.Text = "ToolStripMenuItem Manual"
        Me.ToolStripDropDownButton_Toolbox.DropDownItems.Add(Me.ToolStripMenuItem_Manual)
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripDropDownButton_Toolbox.DropDownItems.Add(Me.ToolStripSeparator12)
        Me.ToolStripButton2_retrieve.Name = "ToolStripButton2_retrieve"
        Me.ToolStripButton2_retrieve.Text = "ToolStripButton2 retrieve"
        Me.ToolStrip1.Items.Add(Me.ToolStripButton2_retrieve)
        Me.ToolStripDropDownButton2.Name = "ToolStripDropDownButton2"
        Me.ToolStripDropDownButton2.Text = "ToolStripDropDownButton2"
        Me.ToolStrip1.Items.Add(Me.ToolStripDropDownButton2)
        Me.Speller_Switch.Name = "Speller_Switch"
        Me.Speller_Switch.Text = "Speller Switch"
        Me.ToolStripDropDownButton2.DropDownItems.Add(Me.Speller_Switch)
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Text = "ToolStripMenuItem2"
        Me.ToolStripDropDownButton2.DropDownItems.Add(Me.ToolStripMenuItem2)
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripDropDownButton2.DropDownItems.Add(Me.ToolStripSeparator3)
        Me.EditUserDictionaryToolStripMenuItem.Name = "EditUserDictionaryToolStripMenuItem"
        Me.EditUserDictionaryToolStripMenuItem.Text = "EditUserDictionaryToolStripMenuItem"
        Me.ToolStripDropDownButton2.DropDownItems.Add(Me.EditUserDictionaryToolStripMenuItem)
        Me.No_Email_address.Name = "No_Email_address"
        Me.No_Email_address.Text = "No Email address"
        layout.Controls.Add(Me.No_Email_address)
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Text = "HelpToolStripMenuItem"
        Me.MenuStrip1.Items.Add(Me.HelpToolStripMenuItem)
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Text = "AboutToolStripMenuItem"
        Me.MenuStrip1.Items.Add(Me.AboutToolStripMenuItem)
        Me.HelpContentsToolStripMenuItem.Name = "HelpContentsToolStripMenuItem"
        Me.HelpContentsToolStripMenuItem.Text = "HelpContentsToolStripMenuItem"
        Me.MenuStrip1.Items.Add(Me.HelpContentsToolStripMenuItem)
        Me.HelpIndexToolStripMenuItem.Name = "HelpIndexToolStripMenuItem"
        Me.HelpIndexToolStripMenuItem.Text = "HelpIndexToolStripMenuItem"
        Me.MenuStrip1.Items.Add(Me.HelpIndexToolStripMenuItem)
        Me.FenviVioManualToolStripMenuItem.Name = "FenviVioManualToolStripMenuItem"
        Me.FenviVioManualToolStripMenuItem.Text = "FenviVioManualToolStripMenuItem"
        Me.MenuStrip1.Items.Add(Me.FenviVioManualToolStripMenuItem)
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStrip1.Items.Add(Me.ToolStripSeparator7)
        Me.AboutFenviVioToolStripMenuItem.Name = "AboutFenviVioToolStripMenuItem"
        Me.AboutFenviVioToolStripMenuItem.Text = "AboutFenviVioToolStripMenuItem"
        Me.MenuStrip1.Items.Add(Me.AboutFenviVioToolStripMenuItem)
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Text = "ExitToolStripMenuItem"
        Me.MenuStrip1.Items.Add(Me.ExitToolStripMenuItem)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Label4"
        layout.Controls.Add(Me.Label4)
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStrip1.Items.Add(Me.ToolStripSeparator13)
        Me.Email_Letter.Name = "Email_Letter"
        Me.Email_Letter.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Email_Letter)
        Me.custom_Letter.Name = "custom_Letter"
        Me.custom_Letter.Text = "custom Letter"
        layout.Controls.Add(Me.custom_Letter)
        Me.Personal_details.Name = "Personal_details"
        Me.Personal_details.Text = "Personal details"
        layout.Controls.Add(Me.Personal_details)
        Me.btn_details_edit.Name = "btn_details_edit"
        Me.btn_details_edit.Text = "btn details edit"
        layout.Controls.Add(Me.btn_details_edit)
        Me.Getting_Started_Menu.Name = "Getting_Started_Menu"
        Me.Getting_Started_Menu.Text = "Getting Started Menu"
        Me.MenuStrip1.Items.Add(Me.Getting_Started_Menu)
        Me.ToolStripButton1_save.Name = "ToolStripButton1_save"
        Me.ToolStripButton1_save.Text = "ToolStripButton1 save"
        Me.ToolStrip1.Items.Add(Me.ToolStripButton1_save)
        Me.Tool_Save_Record.Name = "Tool_Save_Record"
        Me.Tool_Save_Record.Text = "Tool Save Record"
        Me.ToolStripButton1_save.DropDownItems.Add(Me.Tool_Save_Record)
        Me.Tool_Save_As.Name = "Tool_Save_As"
        Me.Tool_Save_As.Text = "Tool Save As"
        Me.ToolStripButton1_save.DropDownItems.Add(Me.Tool_Save_As)
        Me.mnuTable_Properties.Name = "mnuTable_Properties"
        Me.mnuTable_Properties.Text = "mnuTable Properties"
        Me.MenuStrip1.Items.Add(Me.mnuTable_Properties)
        Me.Email_List2.Name = "Email_List2"
        Me.Email_List2.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Email_List2)
        Me.Item_list.Name = "Item_list"
        Me.Item_list.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Item_list)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.TabControl)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Text = "TabPage1"
        Me.TabControl.TabPages.Add(Me.TabPage1)
        Me.btn_List.Name = "btn_List"
        Me.btn_List.Text = "btn List"
        layout.Controls.Add(Me.btn_List)
        Me.Tag_Amount.Name = "Tag_Amount"
        Me.Tag_Amount.Text = "Tag Amount"
        layout.Controls.Add(Me.Tag_Amount)
        Me.Tag_label.Name = "Tag_label"
        Me.Tag_label.Text = "Tag label"
        layout.Controls.Add(Me.Tag_label)
        Me.Email_List.Name = "Email_List"
        Me.Email_List.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Email_List)
        Me.btn_edit.Name = "btn_edit"
        Me.btn_edit.Text = "btn edit"
        layout.Controls.Add(Me.btn_edit)
        Me.manual_group.Name = "manual_group"
        Me.manual_group.Text = "manual group"
        Me.manual_group.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.manual_group)
        Me.Other_Surname.Name = "Other_Surname"
        Me.Other_Surname.Text = "Other Surname"
        layout.Controls.Add(Me.Other_Surname)
        Me.Hidden_Email.Name = "Hidden_Email"
        Me.Hidden_Email.Text = "Hidden Email"
        layout.Controls.Add(Me.Hidden_Email)
        Me.btn_down.Name = "btn_down"
        Me.btn_down.Text = "btn down"
        layout.Controls.Add(Me.btn_down)
        Me.btn_up.Name = "btn_up"
        Me.btn_up.Text = "btn up"
        layout.Controls.Add(Me.btn_up)
        Me.Order.Name = "Order"
        Me.Order.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Order)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Text = "TabPage2"
        Me.TabControl.TabPages.Add(Me.TabPage2)
        Me.Email_Priotity.Name = "Email_Priotity"
        layout.Controls.Add(Me.Email_Priotity)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Label2"
        layout.Controls.Add(Me.Label2)
        Me.Send_Method.Name = "Send_Method"
        layout.Controls.Add(Me.Send_Method)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Label1"
        layout.Controls.Add(Me.Label1)
        Me.ReadReceipt.Name = "ReadReceipt"
        Me.ReadReceipt.Text = "ReadReceipt"
        layout.Controls.Add(Me.ReadReceipt)
        Me.Subject.Name = "Subject"
        layout.Controls.Add(Me.Subject)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Label3"
        layout.Controls.Add(Me.Label3)
        Me.Email_Button_Bar.Name = "Email_Button_Bar"
        Me.Email_Button_Bar.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Email_Button_Bar)
        Me.Email_Text.Name = "Email_Text"
        Me.Email_Text.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Email_Text)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Text = "TabPage3"
        Me.TabControl.TabPages.Add(Me.TabPage3)
        Me.Attachment_list.Name = "Attachment_list"
        Me.Attachment_list.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Attachment_list)
        Me.btn_Remove.Name = "btn_Remove"
        Me.btn_Remove.Text = "btn Remove"
        layout.Controls.Add(Me.btn_Remove)
        Me.bnt_Attachment.Name = "bnt_Attachment"
        Me.bnt_Attachment.Text = "bnt Attachment"
        layout.Controls.Add(Me.bnt_Attachment)
        Me.mode_individual.Name = "mode_individual"
        Me.mode_individual.Text = "mode individual"
        layout.Controls.Add(Me.mode_individual)
        Me.Mode_Family.Name = "Mode_Family"
        Me.Mode_Family.Text = "Mode Family"
        layout.Controls.Add(Me.Mode_Family)
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Text = "FileToolStripMenuItem"
        Me.MenuStrip1.Items.Add(Me.FileToolStripMenuItem)
        Me.ToolStripButton_Close.Name = "ToolStripButton_Close"
        Me.ToolStripButton_Close.Text = "ToolStripButton Close"
        Me.ToolStrip1.Items.Add(Me.ToolStripButton_Close)
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStrip1.Items.Add(Me.ToolStripSeparator5)
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Text = "ToolStripLabel1"
        Me.ToolStrip1.Items.Add(Me.ToolStripLabel1)
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStrip1.Items.Add(Me.ToolStripSeparator1)
        Me.ToolStripButton_Load.Name = "ToolStripButton_Load"
        Me.ToolStripButton_Load.Text = "ToolStripButton Load"
        Me.ToolStrip1.Items.Add(Me.ToolStripButton_Load)
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.Text = "ToolStripDropDownButton1"
        Me.ToolStrip1.Items.Add(Me.ToolStripDropDownButton1)
        Me.Create_and_Send.Name = "Create_and_Send"
        Me.Create_and_Send.Text = "Create and Send"
        Me.ToolStripDropDownButton1.DropDownItems.Add(Me.Create_and_Send)
        Me.Create_only.Name = "Create_only"
        Me.Create_only.Text = "Create only"
        Me.ToolStripDropDownButton1.DropDownItems.Add(Me.Create_only)
        Me.ToolStripButton1_tracking.Name = "ToolStripButton1_tracking"
        Me.ToolStripButton1_tracking.Text = "ToolStripButton1 tracking"
        Me.ToolStrip1.Items.Add(Me.ToolStripButton1_tracking)
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStrip1.Items.Add(Me.ToolStripSeparator4)
        Me.ToolStripButton_Queue.Name = "ToolStripButton_Queue"
        Me.ToolStripButton_Queue.Text = "ToolStripButton Queue"
        Me.ToolStrip1.Items.Add(Me.ToolStripButton_Queue)
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStrip1.Items.Add(Me.ToolStripSeparator2)
        Me.ToolStripButton_Help.Name = "ToolStripButton_Help"
        Me.ToolStripButton_Help.Text = "ToolStripButton Help"
        Me.ToolStrip1.Items.Add(Me.ToolStripButton_Help)
        Me.ToolStripButton_Given.Name = "ToolStripButton_Given"
        Me.ToolStripButton_Given.Text = "ToolStripButton Given"
        Me.ToolStrip1.Items.Add(Me.ToolStripButton_Given)
        Me.ToolStripButton_Surname.Name = "ToolStripButton_Surname"
        Me.ToolStripButton_Surname.Text = "ToolStripButton Surname"
        Me.ToolStrip1.Items.Add(Me.ToolStripButton_Surname)
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStrip1.Items.Add(Me.ToolStripSeparator11)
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
        Me.ToolStrip1.Items.Add(Me.ToolStripSeparator15)
        Me.Context_Undo.Name = "Context_Undo"
        Me.Context_Undo.Text = "Context Undo"
        Me.ContextMenu_Clipboard.Items.Add(Me.Context_Undo)
        Me.Context_Redo.Name = "Context_Redo"
        Me.Context_Redo.Text = "Context Redo"
        Me.ContextMenu_Clipboard.Items.Add(Me.Context_Redo)
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStrip1.Items.Add(Me.ToolStripSeparator16)
        Me.Context_Search.Name = "Context_Search"
        Me.Context_Search.Text = "Context Search"
        Me.ContextMenu_Clipboard.Items.Add(Me.Context_Search)
        Me.Context_Colour.Name = "Context_Colour"
        Me.Context_Colour.Text = "Context Colour"
        Me.ContextMenu_Clipboard.Items.Add(Me.Context_Colour)
        Me.Context_Background.Name = "Context_Background"
        Me.Context_Background.Text = "Context Background"
        Me.ContextMenu_Clipboard.Items.Add(Me.Context_Background)
        Me.Remember_settings.Name = "Remember_settings"
        Me.Remember_settings.Text = "Remember settings"
        layout.Controls.Add(Me.Remember_settings)
        Me.ToolStripButton_Signature.Name = "ToolStripButton_Signature"
        Me.ToolStripButton_Signature.Text = "ToolStripButton Signature"
        Me.ToolStrip1.Items.Add(Me.ToolStripButton_Signature)
        Me.ToolStripDropDown_HyperLink.Name = "ToolStripDropDown_HyperLink"
        Me.ToolStripDropDown_HyperLink.Text = "ToolStripDropDown HyperLink"
        Me.ToolStrip1.Items.Add(Me.ToolStripDropDown_HyperLink)
        Me.Create_Hyperlink.Name = "Create_Hyperlink"
        Me.Create_Hyperlink.Text = "Create Hyperlink"
        Me.ToolStripDropDown_HyperLink.DropDownItems.Add(Me.Create_Hyperlink)
        Me.Edit_hyperlink.Name = "Edit_hyperlink"
        Me.Edit_hyperlink.Text = "Edit hyperlink"
        Me.ToolStripDropDown_HyperLink.DropDownItems.Add(Me.Edit_hyperlink)
        Me.View_HyperLinks.Name = "View_HyperLinks"
        Me.View_HyperLinks.Text = "View HyperLinks"
        Me.ToolStripDropDown_HyperLink.DropDownItems.Add(Me.View_HyperLinks)
        Me.mnuTable.Name = "mnuTable"
        Me.mnuTable.Text = "mnuTable"
        Me.ToolStripDropDown_HyperLink.DropDownItems.Add(Me.mnuTable)
        Me.mnuTable_Insert.Name = "mnuTable_Insert"
        Me.mnuTable_Insert.Text = "mnuTable Insert"
        Me.ToolStripDropDown_HyperLink.DropDownItems.Add(Me.mnuTable_Insert)
        Me.mnuTable_Insert_Table.Name = "mnuTable_Insert_Table"
        Me.mnuTable_Insert_Table.Text = "mnuTable Insert Table"
        Me.ToolStripDropDown_HyperLink.DropDownItems.Add(Me.mnuTable_Insert_Table)
        Me.menuItem21.Name = "menuItem21"
        Me.ToolStripDropDown_HyperLink.DropDownItems.Add(Me.menuItem21)
        Me.mnuTable_Insert_ColumnToTheLeft.Name = "mnuTable_Insert_ColumnToTheLeft"
        Me.mnuTable_Insert_ColumnToTheLeft.Text = "mnuTable Insert ColumnToTheLeft"
        Me.ToolStripDropDown_HyperLink.DropDownItems.Add(Me.mnuTable_Insert_ColumnToTheLeft)
        Me.mnuTable_Insert_ColumnToTheRight.Name = "mnuTable_Insert_ColumnToTheRight"
        Me.mnuTable_Insert_ColumnToTheRight.Text = "mnuTable Insert ColumnToTheRight"
        Me.ToolStripDropDown_HyperLink.DropDownItems.Add(Me.mnuTable_Insert_ColumnToTheRight)
        Me.menuItem24.Name = "menuItem24"
        Me.ToolStripDropDown_HyperLink.DropDownItems.Add(Me.menuItem24)
        Me.mnuTable_Insert_RowAbove.Name = "mnuTable_Insert_RowAbove"
        Me.mnuTable_Insert_RowAbove.Text = "mnuTable Insert RowAbove"
        Me.ToolStripDropDown_HyperLink.DropDownItems.Add(Me.mnuTable_Insert_RowAbove)
        Me.mnuTable_Insert_RowBelow.Name = "mnuTable_Insert_RowBelow"
        Me.mnuTable_Insert_RowBelow.Text = "mnuTable Insert RowBelow"
        Me.ToolStripDropDown_HyperLink.DropDownItems.Add(Me.mnuTable_Insert_RowBelow)
        Me.mnuTable_Delete.Name = "mnuTable_Delete"
        Me.mnuTable_Delete.Text = "mnuTable Delete"
        Me.ToolStripDropDown_HyperLink.DropDownItems.Add(Me.mnuTable_Delete)
        Me.mnuTable_Delete_Table.Name = "mnuTable_Delete_Table"
        Me.mnuTable_Delete_Table.Text = "mnuTable Delete Table"
        Me.ToolStripDropDown_HyperLink.DropDownItems.Add(Me.mnuTable_Delete_Table)
        Me.mnuTable_Delete_Column.Name = "mnuTable_Delete_Column"
        Me.mnuTable_Delete_Column.Text = "mnuTable Delete Column"
        Me.ToolStripDropDown_HyperLink.DropDownItems.Add(Me.mnuTable_Delete_Column)
        Me.mnuTable_Delete_Rows.Name = "mnuTable_Delete_Rows"
        Me.mnuTable_Delete_Rows.Text = "mnuTable Delete Rows"
        Me.ToolStripDropDown_HyperLink.DropDownItems.Add(Me.mnuTable_Delete_Rows)
        Me.mnuTable_Delete_Cells.Name = "mnuTable_Delete_Cells"
        Me.mnuTable_Delete_Cells.Text = "mnuTable Delete Cells"
        Me.ToolStripDropDown_HyperLink.DropDownItems.Add(Me.mnuTable_Delete_Cells)
        Me.mnuTable_Delete_Cells_shiftLeft.Name = "mnuTable_Delete_Cells_shiftLeft"
        Me.mnuTable_Delete_Cells_shiftLeft.Text = "mnuTable Delete Cells shiftLeft"
        Me.ToolStripDropDown_HyperLink.DropDownItems.Add(Me.mnuTable_Delete_Cells_shiftLeft)
        Me.mnuTable_Delete_Cells_entireRow.Name = "mnuTable_Delete_Cells_entireRow"
        Me.mnuTable_Delete_Cells_entireRow.Text = "mnuTable Delete Cells entireRow"
        Me.ToolStripDropDown_HyperLink.DropDownItems.Add(Me.mnuTable_Delete_Cells_entireRow)
        Me.mnuTable_Delete_Cells_entireColumn.Name = "mnuTable_Delete_Cells_entireColumn"
        Me.mnuTable_Delete_Cells_entireColumn.Text = "mnuTable Delete Cells entireColumn"
        Me.ToolStripDropDown_HyperLink.DropDownItems.Add(Me.mnuTable_Delete_Cells_entireColumn)
        Me.mnuTable_Select.Name = "mnuTable_Select"
        Me.mnuTable_Select.Text = "mnuTable Select"
        Me.ToolStripDropDown_HyperLink.DropDownItems.Add(Me.mnuTable_Select)
        Me.mnuTable_Select_Table.Name = "mnuTable_Select_Table"
        Me.mnuTable_Select_Table.Text = "mnuTable Select Table"
        Me.ToolStripDropDown_HyperLink.DropDownItems.Add(Me.mnuTable_Select_Table)
        Me.mnuTable_Select_Row.Name = "mnuTable_Select_Row"
        Me.mnuTable_Select_Row.Text = "mnuTable Select Row"
        Me.ToolStripDropDown_HyperLink.DropDownItems.Add(Me.mnuTable_Select_Row)
        Me.mnuTable_Select_Column.Name = "mnuTable_Select_Column"
        Me.mnuTable_Select_Column.Text = "mnuTable Select Column"
        Me.ToolStripDropDown_HyperLink.DropDownItems.Add(Me.mnuTable_Select_Column)
        Me.mnuTable_Select_Cell.Name = "mnuTable_Select_Cell"
        Me.mnuTable_Select_Cell.Text = "mnuTable Select Cell"
        Me.ToolStripDropDown_HyperLink.DropDownItems.Add(Me.mnuTable_Select_Cell)
        Me.mnuTable_Split.Name = "mnuTable_Split"
        Me.mnuTable_Split.Text = "mnuTable Split"
        Me.ToolStripDropDown_HyperLink.DropDownItems.Add(Me.mnuTable_Split)
        Me.mnuTable_Split_Above.Name = "mnuTable_Split_Above"
        Me.mnuTable_Split_Above.Text = "mnuTable Split Above"
        Me.ToolStripDropDown_HyperLink.DropDownItems.Add(Me.mnuTable_Split_Above)
        Me.mnuTable_Split_Below.Name = "mnuTable_Split_Below"
        Me.mnuTable_Split_Below.Text = "mnuTable Split Below"
        Me.ToolStripDropDown_HyperLink.DropDownItems.Add(Me.mnuTable_Split_Below)
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripDropDown_HyperLink.DropDownItems.Add(Me.ToolStripSeparator6)
        Me.ToolStripDropDownButton_colour.Name = "ToolStripDropDownButton_colour"
        Me.ToolStripDropDownButton_colour.Text = "ToolStripDropDownButton colour"
        Me.ToolStrip1.Items.Add(Me.ToolStripDropDownButton_colour)
        Me.TextColourToolStripMenuItem.Name = "TextColourToolStripMenuItem"
        Me.TextColourToolStripMenuItem.Text = "TextColourToolStripMenuItem"
        Me.ToolStripDropDownButton_colour.DropDownItems.Add(Me.TextColourToolStripMenuItem)
        Me.TextBackgroundColourToolStripMenuItem.Name = "TextBackgroundColourToolStripMenuItem"
        Me.TextBackgroundColourToolStripMenuItem.Text = "TextBackgroundColourToolStripMenuItem"
        Me.ToolStripDropDownButton_colour.DropDownItems.Add(Me.TextBackgroundColourToolStripMenuItem)
        Me.Signature_Label.Name = "Signature_Label"
        Me.Signature_Label.Text = "Signature Label"
        layout.Controls.Add(Me.Signature_Label)
        Me.btn_untag.Name = "btn_untag"
        Me.btn_untag.Text = "btn untag"
        layout.Controls.Add(Me.btn_untag)
        Me.btn_tag.Name = "btn_tag"
        Me.btn_tag.Text = "btn tag"
        layout.Controls.Add(Me.btn_tag)
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Text = "ToolStripMenuItem4"
        Me.MenuStrip1.Items.Add(Me.ToolStripMenuItem4)
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStrip1.Items.Add(Me.ToolStripSeparator17)
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Text = "ToolStripMenuItem6"
        Me.MenuStrip1.Items.Add(Me.ToolStripMenuItem6)
        Me.Duplicate_Email.Name = "Duplicate_Email"
        Me.Duplicate_Email.Text = "Duplicate Email"
        layout.Controls.Add(Me.Duplicate_Email)
        Me.ToolStripButton_CC.Name = "ToolStripButton_CC"
        Me.ToolStripButton_CC.Text = "ToolStripButton CC"
        Me.ToolStrip1.Items.Add(Me.ToolStripButton_CC)
        Me.Column1.Name = "Column1"
        Me.Column1.HeaderText = "Column1"
        Me.Email_List2.Columns.Add(Me.Column1)
        Me.Column2.Name = "Column2"
        Me.Column2.HeaderText = "Column2"
        Me.Email_List2.Columns.Add(Me.Column2)
        Me.Column3.Name = "Column3"
        Me.Column3.HeaderText = "Column3"
        Me.Email_List2.Columns.Add(Me.Column3)
        Me.Column4.Name = "Column4"
        Me.Column4.HeaderText = "Column4"
        Me.Email_List2.Columns.Add(Me.Column4)
        Me.Column5.Name = "Column5"
        Me.Column5.HeaderText = "Column5"
        Me.Email_List2.Columns.Add(Me.Column5)
        Me.Column6.Name = "Column6"
        Me.Column6.HeaderText = "Column6"
        Me.Email_List2.Columns.Add(Me.Column6)
        Me.Column7.Name = "Column7"
        Me.Column7.HeaderText = "Column7"
        Me.Email_List2.Columns.Add(Me.Column7)
        Me.Column8.Name = "Column8"
        Me.Column8.HeaderText = "Column8"
        Me.Email_List2.Columns.Add(Me.Column8)
        Me.Column9.Name = "Column9"
        Me.Column9.HeaderText = "Column9"
        Me.Email_List2.Columns.Add(Me.Column9)
        Me.Column10.Name = "Column10"
        Me.Column10.HeaderText = "Column10"
        Me.Email_List2.Columns.Add(Me.Column10)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Panel1)
        Me.Prayer_Year.Name = "Prayer_Year"
        layout.Controls.Add(Me.Prayer_Year)
        Me.Prayer_Month.Name = "Prayer_Month"
        layout.Controls.Add(Me.Prayer_Month)
        Me.Exchange_Prayer.Name = "Exchange_Prayer"
        Me.Exchange_Prayer.Text = "Exchange Prayer"
        layout.Controls.Add(Me.Exchange_Prayer)
        Me.Exchange_panel.Name = "Exchange_panel"
        Me.Exchange_panel.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Exchange_panel)
        Me.Button_Prayer_Setup.Name = "Button_Prayer_Setup"
        Me.Button_Prayer_Setup.Text = "Button Prayer Setup"
        layout.Controls.Add(Me.Button_Prayer_Setup)
        Me.Opt_Send_all_Emails.Name = "Opt_Send_all_Emails"
        Me.Opt_Send_all_Emails.Text = "Opt Send all Emails"
        layout.Controls.Add(Me.Opt_Send_all_Emails)
        Me.Controls.Add(layout)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.Controls.Add(Me.ToolStrip1)
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.Controls.Add(Me.ToolStrip3)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.ContextMenu_Clipboard.Name = "ContextMenu_Clipboard"
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.Name = "A_Main_Email_control"
        Me.Text = "A Main Email control"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
