<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Email_Signature_Designer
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

    Friend WithEvents Email_Text As TXTextControl.TextControl
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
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
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents mnuTable_Properties As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripDropDownButton_colour As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents TextColourToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextBackgroundColourToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripDropDownButton2 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents Speller_Switch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditUserDictionaryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton1_Clear As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripDropDown_HyperLink As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents Create_Hyperlink As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Edit_hyperlink As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents View_HyperLinks As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton3_Image As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ContextMenu_Clipboard As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Context_Cut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Context_Copy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Context_Paste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Context_Undo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Context_Redo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Context_Search As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Context_Colour As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Context_Background As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton_Close As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton1_save As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents Tool_Save_Record As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Tool_Save_As As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton2_retrieve As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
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
    Friend WithEvents ToolStripButton1_new As System.Windows.Forms.ToolStripButton
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpContentsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpIndexToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Getting_Started_Menu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FenviVioManualToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AboutFenviVioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Email_Button_Bar As TXTextControl.ButtonBar
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Email_Text = New TXTextControl.TextControl()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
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
        Me.ToolStripDropDownButton2 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.Speller_Switch = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditUserDictionaryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripButton1_Clear = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripDropDown_HyperLink = New System.Windows.Forms.ToolStripDropDownButton()
        Me.Create_Hyperlink = New System.Windows.Forms.ToolStripMenuItem()
        Me.Edit_hyperlink = New System.Windows.Forms.ToolStripMenuItem()
        Me.View_HyperLinks = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripButton3_Image = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.ContextMenu_Clipboard = New System.Windows.Forms.ContextMenuStrip(Me.components)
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
        Me.ToolStripButton_Close = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1_save = New System.Windows.Forms.ToolStripDropDownButton()
        Me.Tool_Save_Record = New System.Windows.Forms.ToolStripMenuItem()
        Me.Tool_Save_As = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripButton2_retrieve = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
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
        Me.ToolStripButton1_new = New System.Windows.Forms.ToolStripButton()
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
        Me.Email_Button_Bar = New TXTextControl.ButtonBar()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip1.SuspendLayout()
        Me.ContextMenu_Clipboard.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Email_Text
        '
        Me.Email_Text.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Email_Text.Name = "Email_Text"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 54)
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton_Close, Me.ToolStripSeparator14, Me.ToolStripButton1_new, Me.ToolStripButton2_retrieve, Me.ToolStripButton1_save, Me.ToolStripSeparator1, Me.ToolStripButton3_Image, Me.ToolStripDropDown_HyperLink, Me.mnuTable, Me.ToolStripDropDownButton_colour, Me.ToolStripDropDownButton2, Me.ToolStripSeparator7, Me.ToolStripButton1_Clear, Me.ToolStripSeparator2, Me.ToolStripDropDownButton_Toolbox, Me.ToolStripButton_Help})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Size = New System.Drawing.Size(1008, 54)
        Me.ToolStrip1.Text = "ToolStrip1"
        Me.ToolStrip1.Name = "ToolStrip1"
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
        'mnuTable_Properties
        '
        Me.mnuTable_Properties.Text = "Table &Properties..."
        Me.mnuTable_Properties.Name = "mnuTable_Properties"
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
        'EditUserDictionaryToolStripMenuItem
        '
        Me.EditUserDictionaryToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.EditUserDictionaryToolStripMenuItem.Text = "Edit User Dictionary"
        Me.EditUserDictionaryToolStripMenuItem.Name = "EditUserDictionaryToolStripMenuItem"
        '
        'ToolStripButton1_Clear
        '
        Me.ToolStripButton1_Clear.AutoSize = False
        Me.ToolStripButton1_Clear.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton1_Clear.Text = "Rese&t"
        Me.ToolStripButton1_Clear.Name = "ToolStripButton1_Clear"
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
        'ContextMenu_Clipboard
        '
        Me.ContextMenu_Clipboard.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Context_Cut, Me.Context_Copy, Me.Context_Paste, Me.ToolStripSeparator15, Me.Context_Undo, Me.Context_Redo, Me.ToolStripSeparator16, Me.Context_Search, Me.Context_Colour, Me.Context_Background})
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
        'ToolStripButton_Close
        '
        Me.ToolStripButton_Close.AutoSize = False
        Me.ToolStripButton_Close.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Close.Text = "&Close"
        Me.ToolStripButton_Close.Name = "ToolStripButton_Close"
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
        'ToolStripButton2_retrieve
        '
        Me.ToolStripButton2_retrieve.AutoSize = False
        Me.ToolStripButton2_retrieve.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton2_retrieve.Text = "Retrie&ve"
        Me.ToolStripButton2_retrieve.Name = "ToolStripButton2_retrieve"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 54)
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'ToolStripDropDownButton_Toolbox
        '
        Me.ToolStripDropDownButton_Toolbox.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_Family, Me.ToolStripMenuItem_Groups, Me.ToolStripMenuItem_QuickDate, Me.ToolStripSeparator9, Me.ToolStripMenuItem_Scribble, Me.ToolStripSeparator10, Me.ToolStripMenuItem_Manual, Me.ToolStripSeparator12, Me.ToolStripMenuItem_Navigate, Me.ToolStripMenuItem_Exit, Me.ToolStripMenuItem4, Me.ToolStripMenuItem6})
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
        Me.ToolStripButton_Help.AutoSize = False
        Me.ToolStripButton_Help.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Help.Text = "&Help"
        Me.ToolStripButton_Help.Name = "ToolStripButton_Help"
        '
        'ToolStripButton1_new
        '
        Me.ToolStripButton1_new.Text = "&New"
        Me.ToolStripButton1_new.Name = "ToolStripButton1_new"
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
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(92, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem, Me.HelpContentsToolStripMenuItem, Me.HelpIndexToolStripMenuItem, Me.Getting_Started_Menu, Me.FenviVioManualToolStripMenuItem, Me.ToolStripSeparator13, Me.AboutFenviVioToolStripMenuItem})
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
        'Getting_Started_Menu
        '
        Me.Getting_Started_Menu.Size = New System.Drawing.Size(203, 22)
        Me.Getting_Started_Menu.Text = "Getting Started"
        Me.Getting_Started_Menu.Name = "Getting_Started_Menu"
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
        'Email_Button_Bar
        '
        Me.Email_Button_Bar.Dock = System.Windows.Forms.DockStyle.Top
        Me.Email_Button_Bar.Name = "Email_Button_Bar"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(203, 22)
        Me.ToolStripMenuItem4.Text = "Venue Booking Calendar"
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 54)
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(203, 22)
        Me.ToolStripMenuItem6.Text = "Tutor"
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        '
        'Email_Signature_Designer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 650)
        Me.Controls.Add(Me.Email_Text)
        Me.Controls.Add(Me.Email_Button_Bar)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Email_Signature_Designer"
        Me.Tag = "0"
        Me.Text = "Email Signature Designer"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ContextMenu_Clipboard.ResumeLayout(False)
        Me.ContextMenu_Clipboard.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
