' Layout of Custom_Letter: the files declare its controls but hold no InitializeComponent.
Partial Public Class Custom_Letter
    ''' <summary>Makes the controls that this form's code uses and lays them out plainly: the strips at the
    ''' top and bottom, the other controls one after another in a scrolling panel (the files hold no
    ''' layout for this form).</summary>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.SuspendLayout()
        Dim layout As New System.Windows.Forms.FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoScroll = True, .Name = "Layout_Panel"}
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton_Close = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripDropDownButton_Toolbox = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripMenuItem_Family = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_Groups = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_QuickDate = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem_Scribble = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem_Manual = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem_Navigate = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_Exit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripButton_Help = New System.Windows.Forms.ToolStripButton()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpContentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpIndexToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FenviVioManualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.AboutFenviVioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripDropDownButton2 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.Speller_Switch = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditUserDictionaryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripDropDownButton_colour = New System.Windows.Forms.ToolStripDropDownButton()
        Me.TextColourToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TextBackgroundColourToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripButton3_Image = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton3_Cut = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1_Copy = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_Paste = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_New = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_open = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_preview = New System.Windows.Forms.ToolStripButton()
        Me.Letter_Button_Bar = New TXTextControl.ButtonBar()
        Me.Letter_rulerH = New TXTextControl.RulerBar()
        Me.Custom_Text = New TXTextControl.TextControl()
        Me.Letter_RulerV = New TXTextControl.RulerBar()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_object = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_page_setup = New System.Windows.Forms.ToolStripButton()
        Me.ContextMenu_Objects = New System.Windows.Forms.ContextMenuStrip()
        Me.ContextMenu_Images_Cut = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenu_Images_Copy = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenu_Images_Paste = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenu_Images_FormatImage = New System.Windows.Forms.ToolStripMenuItem()
        Me.FirstSecondAdultNameSurnameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TitlesFirstDecondAdultNameSurnameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TitlesFirstSecondAdultInitialSurnameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FirstAdultToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SecondaryAdultTitleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChildrensNamesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StreetAddressToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StreetAddressLine2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SuburbPostCodeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FamilyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComputerDateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.RemovalFilterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.DontPrintIfToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button1 = New System.Windows.Forms.Button()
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
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuTable_Properties = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Getting_Started_Menu = New System.Windows.Forms.ToolStripMenuItem()
        Me.Save_dropdown_menu = New System.Windows.Forms.ToolStripDropDownButton()
        Me.Custom_Save_Record = New System.Windows.Forms.ToolStripMenuItem()
        Me.Custom_Save_As = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.Context_Cut = New System.Windows.Forms.ToolStripMenuItem()
        Me.Context_Copy = New System.Windows.Forms.ToolStripMenuItem()
        Me.Context_Paste = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.Context_Undo = New System.Windows.Forms.ToolStripMenuItem()
        Me.Context_Redo = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.Context_Search = New System.Windows.Forms.ToolStripMenuItem()
        Me.Context_Colour = New System.Windows.Forms.ToolStripMenuItem()
        Me.Context_Background = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripButton_Close.Name = "ToolStripButton_Close"
        Me.ToolStripButton_Close.Text = "ToolStripButton Close"
        Me.ToolStrip1.Items.Add(Me.ToolStripButton_Close)
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStrip1.Items.Add(Me.ToolStripSeparator5)
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStrip1.Items.Add(Me.ToolStripSeparator4)
        Me.ToolStripDropDownButton_Toolbox.Name = "ToolStripDropDownButton_Toolbox"
        Me.ToolStripDropDownButton_Toolbox.Text = "ToolStripDropDownButton Toolbox"
        Me.ToolStrip1.Items.Add(Me.ToolStripDropDownButton_Toolbox)
        Me.ToolStripMenuItem_Family.Name = "ToolStripMenuItem_Family"
        Me.ToolStripMenuItem_Family.Text = "ToolStripMenuItem Family"
        Me.ToolStripDropDownButton_Toolbox.DropDownItems.Add(Me.ToolStripMenuItem_Family)
        Me.ToolStripMenuItem_Groups.Name = "ToolStripMenuItem_Groups"
        Me.ToolStripMenuItem_Groups.Text = "ToolStripMenuItem Groups"
        Me.ToolStripDropDownButton_Toolbox.DropDownItems.Add(Me.ToolStripMenuItem_Groups)
        Me.ToolStripMenuItem_QuickDate.Name = "ToolStripMenuItem_QuickDate"
        Me.ToolStripMenuItem_QuickDate.Text = "ToolStripMenuItem QuickDate"
        Me.ToolStripDropDownButton_Toolbox.DropDownItems.Add(Me.ToolStripMenuItem_QuickDate)
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripDropDownButton_Toolbox.DropDownItems.Add(Me.ToolStripSeparator9)
        Me.ToolStripMenuItem_Scribble.Name = "ToolStripMenuItem_Scribble"
        Me.ToolStripMenuItem_Scribble.Text = "ToolStripMenuItem Scribble"
        Me.ToolStripDropDownButton_Toolbox.DropDownItems.Add(Me.ToolStripMenuItem_Scribble)
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripDropDownButton_Toolbox.DropDownItems.Add(Me.ToolStripSeparator10)
        Me.ToolStripMenuItem_Manual.Name = "ToolStripMenuItem_Manual"
        Me.ToolStripMenuItem_Manual.Text = "ToolStripMenuItem Manual"
        Me.ToolStripDropDownButton_Toolbox.DropDownItems.Add(Me.ToolStripMenuItem_Manual)
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripDropDownButton_Toolbox.DropDownItems.Add(Me.ToolStripSeparator12)
        Me.ToolStripMenuItem_Navigate.Name = "ToolStripMenuItem_Navigate"
        Me.ToolStripMenuItem_Navigate.Text = "ToolStripMenuItem Navigate"
        Me.ToolStripDropDownButton_Toolbox.DropDownItems.Add(Me.ToolStripMenuItem_Navigate)
        Me.ToolStripMenuItem_Exit.Name = "ToolStripMenuItem_Exit"
        Me.ToolStripMenuItem_Exit.Text = "ToolStripMenuItem Exit"
        Me.ToolStripDropDownButton_Toolbox.DropDownItems.Add(Me.ToolStripMenuItem_Exit)
        Me.ToolStripButton_Help.Name = "ToolStripButton_Help"
        Me.ToolStripButton_Help.Text = "ToolStripButton Help"
        Me.ToolStrip1.Items.Add(Me.ToolStripButton_Help)
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Text = "FileToolStripMenuItem"
        Me.MenuStrip1.Items.Add(Me.FileToolStripMenuItem)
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
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStrip1.Items.Add(Me.ToolStripSeparator13)
        Me.AboutFenviVioToolStripMenuItem.Name = "AboutFenviVioToolStripMenuItem"
        Me.AboutFenviVioToolStripMenuItem.Text = "AboutFenviVioToolStripMenuItem"
        Me.MenuStrip1.Items.Add(Me.AboutFenviVioToolStripMenuItem)
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Text = "ExitToolStripMenuItem"
        Me.MenuStrip1.Items.Add(Me.ExitToolStripMenuItem)
        Me.ToolStripDropDownButton2.Name = "ToolStripDropDownButton2"
        Me.ToolStripDropDownButton2.Text = "ToolStripDropDownButton2"
        Me.ToolStrip1.Items.Add(Me.ToolStripDropDownButton2)
        Me.Speller_Switch.Name = "Speller_Switch"
        Me.Speller_Switch.Text = "Speller Switch"
        Me.ToolStripDropDownButton2.DropDownItems.Add(Me.Speller_Switch)
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Text = "ToolStripMenuItem2"
        Me.ToolStripDropDownButton2.DropDownItems.Add(Me.ToolStripMenuItem2)
        Me.EditUserDictionaryToolStripMenuItem.Name = "EditUserDictionaryToolStripMenuItem"
        Me.EditUserDictionaryToolStripMenuItem.Text = "EditUserDictionaryToolStripMenuItem"
        Me.ToolStripDropDownButton2.DropDownItems.Add(Me.EditUserDictionaryToolStripMenuItem)
        Me.ToolStripDropDownButton_colour.Name = "ToolStripDropDownButton_colour"
        Me.ToolStripDropDownButton_colour.Text = "ToolStripDropDownButton colour"
        Me.ToolStrip1.Items.Add(Me.ToolStripDropDownButton_colour)
        Me.TextColourToolStripMenuItem.Name = "TextColourToolStripMenuItem"
        Me.TextColourToolStripMenuItem.Text = "TextColourToolStripMenuItem"
        Me.ToolStripDropDownButton_colour.DropDownItems.Add(Me.TextColourToolStripMenuItem)
        Me.TextBackgroundColourToolStripMenuItem.Name = "TextBackgroundColourToolStripMenuItem"
        Me.TextBackgroundColourToolStripMenuItem.Text = "TextBackgroundColourToolStripMenuItem"
        Me.ToolStripDropDownButton_colour.DropDownItems.Add(Me.TextBackgroundColourToolStripMenuItem)
        Me.ToolStripButton3_Image.Name = "ToolStripButton3_Image"
        Me.ToolStripButton3_Image.Text = "ToolStripButton3 Image"
        Me.ToolStrip1.Items.Add(Me.ToolStripButton3_Image)
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStrip1.Items.Add(Me.ToolStripSeparator14)
        Me.ToolStripButton3_Cut.Name = "ToolStripButton3_Cut"
        Me.ToolStripButton3_Cut.Text = "ToolStripButton3 Cut"
        Me.ToolStrip1.Items.Add(Me.ToolStripButton3_Cut)
        Me.ToolStripButton1_Copy.Name = "ToolStripButton1_Copy"
        Me.ToolStripButton1_Copy.Text = "ToolStripButton1 Copy"
        Me.ToolStrip1.Items.Add(Me.ToolStripButton1_Copy)
        Me.ToolStripButton_Paste.Name = "ToolStripButton_Paste"
        Me.ToolStripButton_Paste.Text = "ToolStripButton Paste"
        Me.ToolStrip1.Items.Add(Me.ToolStripButton_Paste)
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStrip1.Items.Add(Me.ToolStripSeparator1)
        Me.ToolStripButton_New.Name = "ToolStripButton_New"
        Me.ToolStripButton_New.Text = "ToolStripButton New"
        Me.ToolStrip1.Items.Add(Me.ToolStripButton_New)
        Me.ToolStripButton_open.Name = "ToolStripButton_open"
        Me.ToolStripButton_open.Text = "ToolStripButton open"
        Me.ToolStrip1.Items.Add(Me.ToolStripButton_open)
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStrip1.Items.Add(Me.ToolStripSeparator2)
        Me.ToolStripButton_preview.Name = "ToolStripButton_preview"
        Me.ToolStripButton_preview.Text = "ToolStripButton preview"
        Me.ToolStrip1.Items.Add(Me.ToolStripButton_preview)
        Me.Letter_Button_Bar.Name = "Letter_Button_Bar"
        Me.Letter_Button_Bar.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Letter_Button_Bar)
        Me.Letter_rulerH.Name = "Letter_rulerH"
        layout.Controls.Add(Me.Letter_rulerH)
        Me.Custom_Text.Name = "Custom_Text"
        Me.Custom_Text.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Custom_Text)
        Me.Letter_RulerV.Name = "Letter_RulerV"
        layout.Controls.Add(Me.Letter_RulerV)
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStrip1.Items.Add(Me.ToolStripSeparator3)
        Me.ToolStripButton_object.Name = "ToolStripButton_object"
        Me.ToolStripButton_object.Text = "ToolStripButton object"
        Me.ToolStrip1.Items.Add(Me.ToolStripButton_object)
        Me.ToolStripButton_page_setup.Name = "ToolStripButton_page_setup"
        Me.ToolStripButton_page_setup.Text = "ToolStripButton page setup"
        Me.ToolStrip1.Items.Add(Me.ToolStripButton_page_setup)
        Me.ContextMenu_Images_Cut.Name = "ContextMenu_Images_Cut"
        Me.ContextMenu_Images_Cut.Text = "ContextMenu Images Cut"
        Me.ContextMenu_Objects.Items.Add(Me.ContextMenu_Images_Cut)
        Me.ContextMenu_Images_Copy.Name = "ContextMenu_Images_Copy"
        Me.ContextMenu_Images_Copy.Text = "ContextMenu Images Copy"
        Me.ContextMenu_Objects.Items.Add(Me.ContextMenu_Images_Copy)
        Me.ContextMenu_Images_Paste.Name = "ContextMenu_Images_Paste"
        Me.ContextMenu_Images_Paste.Text = "ContextMenu Images Paste"
        Me.ContextMenu_Objects.Items.Add(Me.ContextMenu_Images_Paste)
        Me.ContextMenu_Images_FormatImage.Name = "ContextMenu_Images_FormatImage"
        Me.ContextMenu_Images_FormatImage.Text = "ContextMenu Images FormatImage"
        Me.ContextMenu_Objects.Items.Add(Me.ContextMenu_Images_FormatImage)
        Me.FirstSecondAdultNameSurnameToolStripMenuItem.Name = "FirstSecondAdultNameSurnameToolStripMenuItem"
        Me.FirstSecondAdultNameSurnameToolStripMenuItem.Text = "FirstSecondAdultNameSurnameToolStripMenuItem"
        Me.MenuStrip1.Items.Add(Me.FirstSecondAdultNameSurnameToolStripMenuItem)
        Me.TitlesFirstDecondAdultNameSurnameToolStripMenuItem.Name = "TitlesFirstDecondAdultNameSurnameToolStripMenuItem"
        Me.TitlesFirstDecondAdultNameSurnameToolStripMenuItem.Text = "TitlesFirstDecondAdultNameSurnameToolStripMenuItem"
        Me.MenuStrip1.Items.Add(Me.TitlesFirstDecondAdultNameSurnameToolStripMenuItem)
        Me.TitlesFirstSecondAdultInitialSurnameToolStripMenuItem.Name = "TitlesFirstSecondAdultInitialSurnameToolStripMenuItem"
        Me.TitlesFirstSecondAdultInitialSurnameToolStripMenuItem.Text = "TitlesFirstSecondAdultInitialSurnameToolStripMenuItem"
        Me.MenuStrip1.Items.Add(Me.TitlesFirstSecondAdultInitialSurnameToolStripMenuItem)
        Me.FirstAdultToolStripMenuItem.Name = "FirstAdultToolStripMenuItem"
        Me.FirstAdultToolStripMenuItem.Text = "FirstAdultToolStripMenuItem"
        Me.MenuStrip1.Items.Add(Me.FirstAdultToolStripMenuItem)
        Me.SecondaryAdultTitleToolStripMenuItem.Name = "SecondaryAdultTitleToolStripMenuItem"
        Me.SecondaryAdultTitleToolStripMenuItem.Text = "SecondaryAdultTitleToolStripMenuItem"
        Me.MenuStrip1.Items.Add(Me.SecondaryAdultTitleToolStripMenuItem)
        Me.ChildrensNamesToolStripMenuItem.Name = "ChildrensNamesToolStripMenuItem"
        Me.ChildrensNamesToolStripMenuItem.Text = "ChildrensNamesToolStripMenuItem"
        Me.MenuStrip1.Items.Add(Me.ChildrensNamesToolStripMenuItem)
        Me.StreetAddressToolStripMenuItem.Name = "StreetAddressToolStripMenuItem"
        Me.StreetAddressToolStripMenuItem.Text = "StreetAddressToolStripMenuItem"
        Me.MenuStrip1.Items.Add(Me.StreetAddressToolStripMenuItem)
        Me.StreetAddressLine2ToolStripMenuItem.Name = "StreetAddressLine2ToolStripMenuItem"
        Me.StreetAddressLine2ToolStripMenuItem.Text = "StreetAddressLine2ToolStripMenuItem"
        Me.MenuStrip1.Items.Add(Me.StreetAddressLine2ToolStripMenuItem)
        Me.SuburbPostCodeToolStripMenuItem.Name = "SuburbPostCodeToolStripMenuItem"
        Me.SuburbPostCodeToolStripMenuItem.Text = "SuburbPostCodeToolStripMenuItem"
        Me.MenuStrip1.Items.Add(Me.SuburbPostCodeToolStripMenuItem)
        Me.FamilyToolStripMenuItem.Name = "FamilyToolStripMenuItem"
        Me.FamilyToolStripMenuItem.Text = "FamilyToolStripMenuItem"
        Me.MenuStrip1.Items.Add(Me.FamilyToolStripMenuItem)
        Me.ComputerDateToolStripMenuItem.Name = "ComputerDateToolStripMenuItem"
        Me.ComputerDateToolStripMenuItem.Text = "ComputerDateToolStripMenuItem"
        Me.MenuStrip1.Items.Add(Me.ComputerDateToolStripMenuItem)
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStrip1.Items.Add(Me.ToolStripSeparator6)
        Me.RemovalFilterToolStripMenuItem.Name = "RemovalFilterToolStripMenuItem"
        Me.RemovalFilterToolStripMenuItem.Text = "RemovalFilterToolStripMenuItem"
        Me.MenuStrip1.Items.Add(Me.RemovalFilterToolStripMenuItem)
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStrip1.Items.Add(Me.ToolStripSeparator7)
        Me.DontPrintIfToolStripMenuItem.Name = "DontPrintIfToolStripMenuItem"
        Me.DontPrintIfToolStripMenuItem.Text = "DontPrintIfToolStripMenuItem"
        Me.MenuStrip1.Items.Add(Me.DontPrintIfToolStripMenuItem)
        Me.Button1.Name = "Button1"
        Me.Button1.Text = "Button1"
        layout.Controls.Add(Me.Button1)
        Me.mnuTable.Name = "mnuTable"
        Me.mnuTable.Text = "mnuTable"
        Me.MenuStrip1.Items.Add(Me.mnuTable)
        Me.mnuTable_Insert.Name = "mnuTable_Insert"
        Me.mnuTable_Insert.Text = "mnuTable Insert"
        Me.MenuStrip1.Items.Add(Me.mnuTable_Insert)
        Me.mnuTable_Insert_Table.Name = "mnuTable_Insert_Table"
        Me.mnuTable_Insert_Table.Text = "mnuTable Insert Table"
        Me.MenuStrip1.Items.Add(Me.mnuTable_Insert_Table)
        Me.menuItem21.Name = "menuItem21"
        Me.ToolStrip1.Items.Add(Me.menuItem21)
        Me.mnuTable_Insert_ColumnToTheLeft.Name = "mnuTable_Insert_ColumnToTheLeft"
        Me.mnuTable_Insert_ColumnToTheLeft.Text = "mnuTable Insert ColumnToTheLeft"
        Me.MenuStrip1.Items.Add(Me.mnuTable_Insert_ColumnToTheLeft)
        Me.mnuTable_Insert_ColumnToTheRight.Name = "mnuTable_Insert_ColumnToTheRight"
        Me.mnuTable_Insert_ColumnToTheRight.Text = "mnuTable Insert ColumnToTheRight"
        Me.MenuStrip1.Items.Add(Me.mnuTable_Insert_ColumnToTheRight)
        Me.menuItem24.Name = "menuItem24"
        Me.ToolStrip1.Items.Add(Me.menuItem24)
        Me.mnuTable_Insert_RowAbove.Name = "mnuTable_Insert_RowAbove"
        Me.mnuTable_Insert_RowAbove.Text = "mnuTable Insert RowAbove"
        Me.MenuStrip1.Items.Add(Me.mnuTable_Insert_RowAbove)
        Me.mnuTable_Insert_RowBelow.Name = "mnuTable_Insert_RowBelow"
        Me.mnuTable_Insert_RowBelow.Text = "mnuTable Insert RowBelow"
        Me.MenuStrip1.Items.Add(Me.mnuTable_Insert_RowBelow)
        Me.mnuTable_Delete.Name = "mnuTable_Delete"
        Me.mnuTable_Delete.Text = "mnuTable Delete"
        Me.MenuStrip1.Items.Add(Me.mnuTable_Delete)
        Me.mnuTable_Delete_Table.Name = "mnuTable_Delete_Table"
        Me.mnuTable_Delete_Table.Text = "mnuTable Delete Table"
        Me.MenuStrip1.Items.Add(Me.mnuTable_Delete_Table)
        Me.mnuTable_Delete_Column.Name = "mnuTable_Delete_Column"
        Me.mnuTable_Delete_Column.Text = "mnuTable Delete Column"
        Me.MenuStrip1.Items.Add(Me.mnuTable_Delete_Column)
        Me.mnuTable_Delete_Rows.Name = "mnuTable_Delete_Rows"
        Me.mnuTable_Delete_Rows.Text = "mnuTable Delete Rows"
        Me.MenuStrip1.Items.Add(Me.mnuTable_Delete_Rows)
        Me.mnuTable_Delete_Cells.Name = "mnuTable_Delete_Cells"
        Me.mnuTable_Delete_Cells.Text = "mnuTable Delete Cells"
        Me.MenuStrip1.Items.Add(Me.mnuTable_Delete_Cells)
        Me.mnuTable_Delete_Cells_shiftLeft.Name = "mnuTable_Delete_Cells_shiftLeft"
        Me.mnuTable_Delete_Cells_shiftLeft.Text = "mnuTable Delete Cells shiftLeft"
        Me.MenuStrip1.Items.Add(Me.mnuTable_Delete_Cells_shiftLeft)
        Me.mnuTable_Delete_Cells_entireRow.Name = "mnuTable_Delete_Cells_entireRow"
        Me.mnuTable_Delete_Cells_entireRow.Text = "mnuTable Delete Cells entireRow"
        Me.MenuStrip1.Items.Add(Me.mnuTable_Delete_Cells_entireRow)
        Me.mnuTable_Delete_Cells_entireColumn.Name = "mnuTable_Delete_Cells_entireColumn"
        Me.mnuTable_Delete_Cells_entireColumn.Text = "mnuTable Delete Cells entireColumn"
        Me.MenuStrip1.Items.Add(Me.mnuTable_Delete_Cells_entireColumn)
        Me.mnuTable_Select.Name = "mnuTable_Select"
        Me.mnuTable_Select.Text = "mnuTable Select"
        Me.MenuStrip1.Items.Add(Me.mnuTable_Select)
        Me.mnuTable_Select_Table.Name = "mnuTable_Select_Table"
        Me.mnuTable_Select_Table.Text = "mnuTable Select Table"
        Me.MenuStrip1.Items.Add(Me.mnuTable_Select_Table)
        Me.mnuTable_Select_Row.Name = "mnuTable_Select_Row"
        Me.mnuTable_Select_Row.Text = "mnuTable Select Row"
        Me.MenuStrip1.Items.Add(Me.mnuTable_Select_Row)
        Me.mnuTable_Select_Column.Name = "mnuTable_Select_Column"
        Me.mnuTable_Select_Column.Text = "mnuTable Select Column"
        Me.MenuStrip1.Items.Add(Me.mnuTable_Select_Column)
        Me.mnuTable_Select_Cell.Name = "mnuTable_Select_Cell"
        Me.mnuTable_Select_Cell.Text = "mnuTable Select Cell"
        Me.MenuStrip1.Items.Add(Me.mnuTable_Select_Cell)
        Me.mnuTable_Split.Name = "mnuTable_Split"
        Me.mnuTable_Split.Text = "mnuTable Split"
        Me.MenuStrip1.Items.Add(Me.mnuTable_Split)
        Me.mnuTable_Split_Above.Name = "mnuTable_Split_Above"
        Me.mnuTable_Split_Above.Text = "mnuTable Split Above"
        Me.MenuStrip1.Items.Add(Me.mnuTable_Split_Above)
        Me.mnuTable_Split_Below.Name = "mnuTable_Split_Below"
        Me.mnuTable_Split_Below.Text = "mnuTable Split Below"
        Me.MenuStrip1.Items.Add(Me.mnuTable_Split_Below)
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStrip1.Items.Add(Me.ToolStripSeparator8)
        Me.mnuTable_Properties.Name = "mnuTable_Properties"
        Me.mnuTable_Properties.Text = "mnuTable Properties"
        Me.MenuStrip1.Items.Add(Me.mnuTable_Properties)
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Text = "ToolStripMenuItem4"
        Me.MenuStrip1.Items.Add(Me.ToolStripMenuItem4)
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Text = "ToolStripMenuItem3"
        Me.MenuStrip1.Items.Add(Me.ToolStripMenuItem3)
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Text = "ToolStripMenuItem1"
        Me.MenuStrip1.Items.Add(Me.ToolStripMenuItem1)
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStrip1.Items.Add(Me.ToolStripSeparator11)
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.Text = "DeleteToolStripMenuItem"
        Me.MenuStrip1.Items.Add(Me.DeleteToolStripMenuItem)
        Me.Getting_Started_Menu.Name = "Getting_Started_Menu"
        Me.Getting_Started_Menu.Text = "Getting Started Menu"
        Me.MenuStrip1.Items.Add(Me.Getting_Started_Menu)
        Me.Save_dropdown_menu.Name = "Save_dropdown_menu"
        Me.Save_dropdown_menu.Text = "Save dropdown menu"
        Me.ToolStrip1.Items.Add(Me.Save_dropdown_menu)
        Me.Custom_Save_Record.Name = "Custom_Save_Record"
        Me.Custom_Save_Record.Text = "Custom Save Record"
        Me.Save_dropdown_menu.DropDownItems.Add(Me.Custom_Save_Record)
        Me.Custom_Save_As.Name = "Custom_Save_As"
        Me.Custom_Save_As.Text = "Custom Save As"
        Me.Save_dropdown_menu.DropDownItems.Add(Me.Custom_Save_As)
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.Save_dropdown_menu.DropDownItems.Add(Me.ToolStripSeparator18)
        Me.Context_Cut.Name = "Context_Cut"
        Me.Context_Cut.Text = "Context Cut"
        Me.ContextMenu_Objects.Items.Add(Me.Context_Cut)
        Me.Context_Copy.Name = "Context_Copy"
        Me.Context_Copy.Text = "Context Copy"
        Me.ContextMenu_Objects.Items.Add(Me.Context_Copy)
        Me.Context_Paste.Name = "Context_Paste"
        Me.Context_Paste.Text = "Context Paste"
        Me.ContextMenu_Objects.Items.Add(Me.Context_Paste)
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.Save_dropdown_menu.DropDownItems.Add(Me.ToolStripSeparator16)
        Me.Context_Undo.Name = "Context_Undo"
        Me.Context_Undo.Text = "Context Undo"
        Me.ContextMenu_Objects.Items.Add(Me.Context_Undo)
        Me.Context_Redo.Name = "Context_Redo"
        Me.Context_Redo.Text = "Context Redo"
        Me.ContextMenu_Objects.Items.Add(Me.Context_Redo)
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.Save_dropdown_menu.DropDownItems.Add(Me.ToolStripSeparator17)
        Me.Context_Search.Name = "Context_Search"
        Me.Context_Search.Text = "Context Search"
        Me.ContextMenu_Objects.Items.Add(Me.Context_Search)
        Me.Context_Colour.Name = "Context_Colour"
        Me.Context_Colour.Text = "Context Colour"
        Me.ContextMenu_Objects.Items.Add(Me.Context_Colour)
        Me.Context_Background.Name = "Context_Background"
        Me.Context_Background.Text = "Context Background"
        Me.ContextMenu_Objects.Items.Add(Me.Context_Background)
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Text = "ToolStripMenuItem5"
        Me.Save_dropdown_menu.DropDownItems.Add(Me.ToolStripMenuItem5)
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.Save_dropdown_menu.DropDownItems.Add(Me.ToolStripSeparator15)
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Text = "ToolStripMenuItem6"
        Me.Save_dropdown_menu.DropDownItems.Add(Me.ToolStripMenuItem6)
        Me.Controls.Add(layout)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.Controls.Add(Me.ToolStrip1)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.ContextMenu_Objects.Name = "ContextMenu_Objects"
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.Name = "Custom_Letter"
        Me.Text = "Custom Letter"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
