<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Custom_Letter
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

    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton_Close As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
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
    Friend WithEvents ToolStripDropDownButton2 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents Speller_Switch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditUserDictionaryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripDropDownButton_colour As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents TextColourToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextBackgroundColourToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton3_Image As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton3_Cut As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton1_Copy As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton_Paste As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_New As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton_open As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_preview As System.Windows.Forms.ToolStripButton
    Friend WithEvents Letter_Button_Bar As TXTextControl.ButtonBar
    Friend WithEvents Letter_rulerH As TXTextControl.RulerBar
    Private WithEvents Custom_Text As TXTextControl.TextControl
    Friend WithEvents Letter_RulerV As TXTextControl.RulerBar
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_object As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton_page_setup As System.Windows.Forms.ToolStripButton
    Friend WithEvents ContextMenu_Objects As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ContextMenu_Images_Cut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenu_Images_Copy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenu_Images_Paste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenu_Images_FormatImage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FirstSecondAdultNameSurnameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TitlesFirstDecondAdultNameSurnameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TitlesFirstSecondAdultInitialSurnameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FirstAdultToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SecondaryAdultTitleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChildrensNamesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StreetAddressToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StreetAddressLine2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SuburbPostCodeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FamilyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ComputerDateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RemovalFilterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DontPrintIfToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Private WithEvents mnuTable As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuTable_Insert As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuTable_Insert_Table As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents menuItem21 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents mnuTable_Insert_ColumnToTheLeft As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuTable_Insert_ColumnToTheRight As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents menuItem24 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents mnuTable_Insert_RowAbove As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuTable_Insert_RowBelow As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuTable_Delete As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuTable_Delete_Table As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuTable_Delete_Column As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuTable_Delete_Rows As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTable_Delete_Cells As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTable_Delete_Cells_shiftLeft As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTable_Delete_Cells_entireRow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTable_Delete_Cells_entireColumn As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuTable_Select As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuTable_Select_Table As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuTable_Select_Row As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTable_Select_Column As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuTable_Select_Cell As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuTable_Split As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuTable_Split_Above As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuTable_Split_Below As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents mnuTable_Properties As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DeleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Getting_Started_Menu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Save_dropdown_menu As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents Custom_Save_Record As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Custom_Save_As As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Context_Cut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Context_Copy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Context_Paste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Context_Undo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Context_Redo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Context_Search As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Context_Colour As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Context_Background As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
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
        Me.ContextMenu_Objects = New System.Windows.Forms.ContextMenuStrip(Me.components)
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
        Me.ToolStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.ContextMenu_Objects.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton_Close, Me.ToolStripSeparator5, Me.ToolStripButton_New, Me.ToolStripButton_open, Me.Save_dropdown_menu, Me.ToolStripSeparator1, Me.ToolStripButton3_Cut, Me.ToolStripButton1_Copy, Me.ToolStripButton_Paste, Me.ToolStripSeparator14, Me.ToolStripDropDownButton_colour, Me.ToolStripButton3_Image, Me.mnuTable, Me.ToolStripDropDownButton2, Me.ToolStripSeparator2, Me.ToolStripButton_object, Me.ToolStripButton_preview, Me.ToolStripButton_page_setup, Me.ToolStripSeparator3, Me.ToolStripDropDownButton_Toolbox, Me.ToolStripButton_Help})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Size = New System.Drawing.Size(1008, 54)
        Me.ToolStrip1.Text = "ToolStrip1"
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'ToolStripButton_Close
        '
        Me.ToolStripButton_Close.Text = "&Close"
        Me.ToolStripButton_Close.AutoSize = False
        Me.ToolStripButton_Close.Size = New System.Drawing.Size(54, 51)
        Me.ToolStripButton_Close.Name = "ToolStripButton_Close"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 54)
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 54)
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        '
        'ToolStripDropDownButton_Toolbox
        '
        Me.ToolStripDropDownButton_Toolbox.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_Family, Me.ToolStripMenuItem_Groups, Me.ToolStripMenuItem_QuickDate, Me.ToolStripSeparator9, Me.ToolStripMenuItem_Scribble, Me.ToolStripSeparator10, Me.ToolStripMenuItem_Manual, Me.ToolStripMenuItem6, Me.ToolStripSeparator12, Me.ToolStripMenuItem_Navigate, Me.ToolStripMenuItem_Exit, Me.ToolStripSeparator17, Me.Context_Search, Me.Context_Colour, Me.Context_Background, Me.ToolStripMenuItem5, Me.ToolStripSeparator15})
        Me.ToolStripDropDownButton_Toolbox.Text = "Tool&Box"
        Me.ToolStripDropDownButton_Toolbox.AutoSize = False
        Me.ToolStripDropDownButton_Toolbox.Size = New System.Drawing.Size(64, 51)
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
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(200, 6)
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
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
        'ToolStripButton_Help
        '
        Me.ToolStripButton_Help.Text = "&Help"
        Me.ToolStripButton_Help.AutoSize = False
        Me.ToolStripButton_Help.Size = New System.Drawing.Size(50, 51)
        Me.ToolStripButton_Help.Name = "ToolStripButton_Help"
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
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitToolStripMenuItem, Me.DeleteToolStripMenuItem})
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem, Me.HelpContentsToolStripMenuItem, Me.HelpIndexToolStripMenuItem, Me.FenviVioManualToolStripMenuItem, Me.ToolStripSeparator13, Me.AboutFenviVioToolStripMenuItem, Me.Getting_Started_Menu})
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "&Help"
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
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(200, 6)
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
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
        Me.ExitToolStripMenuItem.Text = "E&xit"
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        '
        'ToolStripDropDownButton2
        '
        Me.ToolStripDropDownButton2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Speller_Switch, Me.ToolStripMenuItem2, Me.EditUserDictionaryToolStripMenuItem})
        Me.ToolStripDropDownButton2.Text = "Spe&ll"
        Me.ToolStripDropDownButton2.AutoSize = False
        Me.ToolStripDropDownButton2.Size = New System.Drawing.Size(54, 51)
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
        'EditUserDictionaryToolStripMenuItem
        '
        Me.EditUserDictionaryToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.EditUserDictionaryToolStripMenuItem.Text = "Edit User Dictionary"
        Me.EditUserDictionaryToolStripMenuItem.Name = "EditUserDictionaryToolStripMenuItem"
        '
        'ToolStripDropDownButton_colour
        '
        Me.ToolStripDropDownButton_colour.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TextColourToolStripMenuItem, Me.TextBackgroundColourToolStripMenuItem})
        Me.ToolStripDropDownButton_colour.Text = "Colour"
        Me.ToolStripDropDownButton_colour.AutoSize = False
        Me.ToolStripDropDownButton_colour.Size = New System.Drawing.Size(64, 51)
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
        'ToolStripButton3_Image
        '
        Me.ToolStripButton3_Image.Text = "&Image"
        Me.ToolStripButton3_Image.AutoSize = False
        Me.ToolStripButton3_Image.Size = New System.Drawing.Size(54, 51)
        Me.ToolStripButton3_Image.Name = "ToolStripButton3_Image"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(6, 54)
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        '
        'ToolStripButton3_Cut
        '
        Me.ToolStripButton3_Cut.Text = "Cu&t"
        Me.ToolStripButton3_Cut.AutoSize = False
        Me.ToolStripButton3_Cut.Size = New System.Drawing.Size(44, 51)
        Me.ToolStripButton3_Cut.Name = "ToolStripButton3_Cut"
        '
        'ToolStripButton1_Copy
        '
        Me.ToolStripButton1_Copy.Text = "Cop&y"
        Me.ToolStripButton1_Copy.AutoSize = False
        Me.ToolStripButton1_Copy.Size = New System.Drawing.Size(48, 51)
        Me.ToolStripButton1_Copy.Name = "ToolStripButton1_Copy"
        '
        'ToolStripButton_Paste
        '
        Me.ToolStripButton_Paste.Text = "P&aste"
        Me.ToolStripButton_Paste.AutoSize = False
        Me.ToolStripButton_Paste.Size = New System.Drawing.Size(50, 51)
        Me.ToolStripButton_Paste.Name = "ToolStripButton_Paste"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 54)
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'ToolStripButton_New
        '
        Me.ToolStripButton_New.Text = "&New"
        Me.ToolStripButton_New.AutoSize = False
        Me.ToolStripButton_New.Size = New System.Drawing.Size(50, 51)
        Me.ToolStripButton_New.Name = "ToolStripButton_New"
        '
        'ToolStripButton_open
        '
        Me.ToolStripButton_open.Text = "&Open"
        Me.ToolStripButton_open.AutoSize = False
        Me.ToolStripButton_open.Size = New System.Drawing.Size(54, 51)
        Me.ToolStripButton_open.Name = "ToolStripButton_open"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 54)
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        'ToolStripButton_preview
        '
        Me.ToolStripButton_preview.Text = "&Preview"
        Me.ToolStripButton_preview.AutoSize = False
        Me.ToolStripButton_preview.Size = New System.Drawing.Size(64, 51)
        Me.ToolStripButton_preview.Name = "ToolStripButton_preview"
        '
        'Letter_Button_Bar
        '
        Me.Letter_Button_Bar.Dock = System.Windows.Forms.DockStyle.Top
        Me.Letter_Button_Bar.Name = "Letter_Button_Bar"
        '
        'Letter_rulerH
        '
        Me.Letter_rulerH.Dock = System.Windows.Forms.DockStyle.Top
        Me.Letter_rulerH.Name = "Letter_rulerH"
        '
        'Custom_Text
        '
        Me.Custom_Text.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Custom_Text.Name = "Custom_Text"
        '
        'Letter_RulerV
        '
        Me.Letter_RulerV.Dock = System.Windows.Forms.DockStyle.Top
        Me.Letter_RulerV.Name = "Letter_RulerV"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 54)
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        '
        'ToolStripButton_object
        '
        Me.ToolStripButton_object.Text = "&Objects"
        Me.ToolStripButton_object.AutoSize = False
        Me.ToolStripButton_object.Size = New System.Drawing.Size(64, 51)
        Me.ToolStripButton_object.Name = "ToolStripButton_object"
        '
        'ToolStripButton_page_setup
        '
        Me.ToolStripButton_page_setup.Text = "Page &Setup"
        Me.ToolStripButton_page_setup.AutoSize = False
        Me.ToolStripButton_page_setup.Size = New System.Drawing.Size(94, 51)
        Me.ToolStripButton_page_setup.Name = "ToolStripButton_page_setup"
        '
        'ContextMenu_Objects
        '
        Me.ContextMenu_Objects.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContextMenu_Images_Cut, Me.ContextMenu_Images_Copy, Me.ContextMenu_Images_Paste, Me.ContextMenu_Images_FormatImage, Me.FirstSecondAdultNameSurnameToolStripMenuItem, Me.TitlesFirstDecondAdultNameSurnameToolStripMenuItem, Me.TitlesFirstSecondAdultInitialSurnameToolStripMenuItem, Me.FirstAdultToolStripMenuItem, Me.SecondaryAdultTitleToolStripMenuItem, Me.ChildrensNamesToolStripMenuItem, Me.StreetAddressToolStripMenuItem, Me.StreetAddressLine2ToolStripMenuItem, Me.SuburbPostCodeToolStripMenuItem, Me.ToolStripMenuItem4, Me.ToolStripMenuItem3, Me.ToolStripMenuItem1, Me.FamilyToolStripMenuItem, Me.ComputerDateToolStripMenuItem, Me.ToolStripSeparator6, Me.RemovalFilterToolStripMenuItem, Me.DontPrintIfToolStripMenuItem})
        '
        'ContextMenu_Images_Cut
        '
        Me.ContextMenu_Images_Cut.Text = "Cut"
        Me.ContextMenu_Images_Cut.Name = "ContextMenu_Images_Cut"
        '
        'ContextMenu_Images_Copy
        '
        Me.ContextMenu_Images_Copy.Text = "Copy"
        Me.ContextMenu_Images_Copy.Name = "ContextMenu_Images_Copy"
        '
        'ContextMenu_Images_Paste
        '
        Me.ContextMenu_Images_Paste.Text = "Paste"
        Me.ContextMenu_Images_Paste.Name = "ContextMenu_Images_Paste"
        '
        'ContextMenu_Images_FormatImage
        '
        Me.ContextMenu_Images_FormatImage.Text = "Primary && Secondary Adult Name"
        Me.ContextMenu_Images_FormatImage.Name = "ContextMenu_Images_FormatImage"
        '
        'FirstSecondAdultNameSurnameToolStripMenuItem
        '
        Me.FirstSecondAdultNameSurnameToolStripMenuItem.Text = "Primary && Secondary Adult Name && Surname"
        Me.FirstSecondAdultNameSurnameToolStripMenuItem.Name = "FirstSecondAdultNameSurnameToolStripMenuItem"
        '
        'TitlesFirstDecondAdultNameSurnameToolStripMenuItem
        '
        Me.TitlesFirstDecondAdultNameSurnameToolStripMenuItem.Text = "Titles && Primary && Secondary Adult Name && Surname"
        Me.TitlesFirstDecondAdultNameSurnameToolStripMenuItem.Name = "TitlesFirstDecondAdultNameSurnameToolStripMenuItem"
        '
        'TitlesFirstSecondAdultInitialSurnameToolStripMenuItem
        '
        Me.TitlesFirstSecondAdultInitialSurnameToolStripMenuItem.Text = "Titles && Primary && Secondary Adult Initial && Surname"
        Me.TitlesFirstSecondAdultInitialSurnameToolStripMenuItem.Name = "TitlesFirstSecondAdultInitialSurnameToolStripMenuItem"
        '
        'FirstAdultToolStripMenuItem
        '
        Me.FirstAdultToolStripMenuItem.Text = "Primary Adult Title"
        Me.FirstAdultToolStripMenuItem.Name = "FirstAdultToolStripMenuItem"
        '
        'SecondaryAdultTitleToolStripMenuItem
        '
        Me.SecondaryAdultTitleToolStripMenuItem.Text = "Secondary Adult Title"
        Me.SecondaryAdultTitleToolStripMenuItem.Name = "SecondaryAdultTitleToolStripMenuItem"
        '
        'ChildrensNamesToolStripMenuItem
        '
        Me.ChildrensNamesToolStripMenuItem.Text = "Childrens Names"
        Me.ChildrensNamesToolStripMenuItem.Name = "ChildrensNamesToolStripMenuItem"
        '
        'StreetAddressToolStripMenuItem
        '
        Me.StreetAddressToolStripMenuItem.Text = "Street Address"
        Me.StreetAddressToolStripMenuItem.Name = "StreetAddressToolStripMenuItem"
        '
        'StreetAddressLine2ToolStripMenuItem
        '
        Me.StreetAddressLine2ToolStripMenuItem.Text = "Street Line 2"
        Me.StreetAddressLine2ToolStripMenuItem.Name = "StreetAddressLine2ToolStripMenuItem"
        '
        'SuburbPostCodeToolStripMenuItem
        '
        Me.SuburbPostCodeToolStripMenuItem.Text = "Suburb"
        Me.SuburbPostCodeToolStripMenuItem.Name = "SuburbPostCodeToolStripMenuItem"
        '
        'FamilyToolStripMenuItem
        '
        Me.FamilyToolStripMenuItem.Text = "&& Family"
        Me.FamilyToolStripMenuItem.Name = "FamilyToolStripMenuItem"
        '
        'ComputerDateToolStripMenuItem
        '
        Me.ComputerDateToolStripMenuItem.Text = "Computer Date"
        Me.ComputerDateToolStripMenuItem.Name = "ComputerDateToolStripMenuItem"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 6)
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        '
        'RemovalFilterToolStripMenuItem
        '
        Me.RemovalFilterToolStripMenuItem.Text = "Removal Filter"
        Me.RemovalFilterToolStripMenuItem.Name = "RemovalFilterToolStripMenuItem"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 54)
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        '
        'DontPrintIfToolStripMenuItem
        '
        Me.DontPrintIfToolStripMenuItem.Text = "Don't Print If"
        Me.DontPrintIfToolStripMenuItem.Name = "DontPrintIfToolStripMenuItem"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(0, 80)
        Me.Button1.Size = New System.Drawing.Size(1, 1)
        Me.Button1.Text = ""
        Me.Button1.Name = "Button1"
        '
        'mnuTable
        '
        Me.mnuTable.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTable_Insert, Me.mnuTable_Delete, Me.mnuTable_Select, Me.mnuTable_Split, Me.mnuTable_Properties})
        Me.mnuTable.Text = "&Table"
        Me.mnuTable.AutoSize = False
        Me.mnuTable.Size = New System.Drawing.Size(50, 51)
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
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 54)
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        '
        'mnuTable_Properties
        '
        Me.mnuTable_Properties.Text = "Table &Properties..."
        Me.mnuTable_Properties.Name = "mnuTable_Properties"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(203, 22)
        Me.ToolStripMenuItem4.Text = "PostCode"
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(215, 22)
        Me.ToolStripMenuItem3.Text = "State"
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(203, 22)
        Me.ToolStripMenuItem1.Text = "Country"
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 54)
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        '
        'DeleteToolStripMenuItem
        '
        Me.DeleteToolStripMenuItem.Size = New System.Drawing.Size(107, 22)
        Me.DeleteToolStripMenuItem.Text = "Delete"
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        '
        'Getting_Started_Menu
        '
        Me.Getting_Started_Menu.Size = New System.Drawing.Size(203, 22)
        Me.Getting_Started_Menu.Text = "Getting Started"
        Me.Getting_Started_Menu.Name = "Getting_Started_Menu"
        '
        'Save_dropdown_menu
        '
        Me.Save_dropdown_menu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Custom_Save_Record, Me.Custom_Save_As, Me.ToolStripSeparator18, Me.Context_Cut, Me.Context_Copy, Me.Context_Paste, Me.ToolStripSeparator16, Me.Context_Undo, Me.Context_Redo})
        Me.Save_dropdown_menu.Text = "Sa&ve"
        Me.Save_dropdown_menu.AutoSize = False
        Me.Save_dropdown_menu.Size = New System.Drawing.Size(56, 51)
        Me.Save_dropdown_menu.Name = "Save_dropdown_menu"
        '
        'Custom_Save_Record
        '
        Me.Custom_Save_Record.Size = New System.Drawing.Size(123, 22)
        Me.Custom_Save_Record.Text = "Save"
        Me.Custom_Save_Record.Name = "Custom_Save_Record"
        '
        'Custom_Save_As
        '
        Me.Custom_Save_As.Size = New System.Drawing.Size(123, 22)
        Me.Custom_Save_As.Text = "Save As..."
        Me.Custom_Save_As.Name = "Custom_Save_As"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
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
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(106, 6)
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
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
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(200, 6)
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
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
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(225, 22)
        Me.ToolStripMenuItem5.Text = "Student / Class / Pickup Link"
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(106, 6)
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(203, 22)
        Me.ToolStripMenuItem6.Text = "Tutor"
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        '
        'Custom_Letter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 650)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Custom_Text)
        Me.Controls.Add(Me.Letter_Button_Bar)
        Me.Controls.Add(Me.Letter_rulerH)
        Me.Controls.Add(Me.Letter_RulerV)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Custom_Letter"
        Me.Tag = "0"
        Me.Text = "Custom Letter"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ContextMenu_Objects.ResumeLayout(False)
        Me.ContextMenu_Objects.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
