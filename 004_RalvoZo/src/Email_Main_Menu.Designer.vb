<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Email_Main_Menu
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

    'The layout holds only the controls the form's code uses: the tool bar with its menus, the
    'subject and send options, the list and contact grids, and the email text.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton_Close = New System.Windows.Forms.ToolStripButton() With {.Text = "Close"}
        Me.ToolStripButton_Send = New System.Windows.Forms.ToolStripButton() With {.Text = "Send"}
        Me.ToolStripButton_test = New System.Windows.Forms.ToolStripButton() With {.Text = "Test"}
        Me.ToolStripButton_Attachments = New System.Windows.Forms.ToolStripButton() With {.Text = "Attachments"}
        Me.ToolStripButton1_save = New System.Windows.Forms.ToolStripDropDownButton() With {.Text = "Save"}
        Me.Tool_Save_Record = New System.Windows.Forms.ToolStripMenuItem() With {.Text = "Save"}
        Me.Tool_Save_As = New System.Windows.Forms.ToolStripMenuItem() With {.Text = "Save As"}
        Me.ToolStripButton2_retrieve = New System.Windows.Forms.ToolStripButton() With {.Text = "Retrieve"}
        Me.ToolStripButton2_History = New System.Windows.Forms.ToolStripButton() With {.Text = "History"}
        Me.ToolStripButton_Given = New System.Windows.Forms.ToolStripButton() With {.Text = "Given"}
        Me.ToolStripButton_Surname = New System.Windows.Forms.ToolStripButton() With {.Text = "Surname"}
        Me.ToolStripButton3_Image = New System.Windows.Forms.ToolStripButton() With {.Text = "Image"}
        Me.ToolStripDropDown_HyperLink = New System.Windows.Forms.ToolStripDropDownButton() With {.Text = "Hyperlink"}
        Me.Create_Hyperlink = New System.Windows.Forms.ToolStripMenuItem() With {.Text = "Create Hyperlink"}
        Me.Edit_hyperlink = New System.Windows.Forms.ToolStripMenuItem() With {.Text = "Edit Hyperlink"}
        Me.View_HyperLinks = New System.Windows.Forms.ToolStripMenuItem() With {.Text = "Turn Hyperlink View 'OFF'"}
        Me.mnuTable = New System.Windows.Forms.ToolStripMenuItem() With {.Text = "Table"}
        Me.mnuTable_Insert = New System.Windows.Forms.ToolStripMenuItem() With {.Text = "Insert"}
        Me.mnuTable_Insert_Table = New System.Windows.Forms.ToolStripMenuItem() With {.Text = "Table..."}
        Me.mnuTable_Insert_ColumnToTheLeft = New System.Windows.Forms.ToolStripMenuItem() With {.Text = "Column to the Left"}
        Me.mnuTable_Insert_ColumnToTheRight = New System.Windows.Forms.ToolStripMenuItem() With {.Text = "Column to the Right"}
        Me.mnuTable_Insert_RowAbove = New System.Windows.Forms.ToolStripMenuItem() With {.Text = "Row Above"}
        Me.mnuTable_Insert_RowBelow = New System.Windows.Forms.ToolStripMenuItem() With {.Text = "Row Below"}
        Me.mnuTable_Delete = New System.Windows.Forms.ToolStripMenuItem() With {.Text = "Delete"}
        Me.mnuTable_Delete_Table = New System.Windows.Forms.ToolStripMenuItem() With {.Text = "Table"}
        Me.mnuTable_Delete_Column = New System.Windows.Forms.ToolStripMenuItem() With {.Text = "Column"}
        Me.mnuTable_Delete_Rows = New System.Windows.Forms.ToolStripMenuItem() With {.Text = "Rows"}
        Me.mnuTable_Delete_Cells = New System.Windows.Forms.ToolStripMenuItem() With {.Text = "Cells"}
        Me.mnuTable_Delete_Cells_shiftLeft = New System.Windows.Forms.ToolStripMenuItem() With {.Text = "Shift Cells Left"}
        Me.mnuTable_Delete_Cells_entireRow = New System.Windows.Forms.ToolStripMenuItem() With {.Text = "Entire Row"}
        Me.mnuTable_Delete_Cells_entireColumn = New System.Windows.Forms.ToolStripMenuItem() With {.Text = "Entire Column"}
        Me.mnuTable_Select = New System.Windows.Forms.ToolStripMenuItem() With {.Text = "Select"}
        Me.mnuTable_Select_Table = New System.Windows.Forms.ToolStripMenuItem() With {.Text = "Table"}
        Me.mnuTable_Select_Row = New System.Windows.Forms.ToolStripMenuItem() With {.Text = "Row"}
        Me.mnuTable_Select_Column = New System.Windows.Forms.ToolStripMenuItem() With {.Text = "Column"}
        Me.mnuTable_Select_Cell = New System.Windows.Forms.ToolStripMenuItem() With {.Text = "Cell"}
        Me.mnuTable_Split = New System.Windows.Forms.ToolStripMenuItem() With {.Text = "Split Table"}
        Me.mnuTable_Split_Above = New System.Windows.Forms.ToolStripMenuItem() With {.Text = "Above"}
        Me.mnuTable_Split_Below = New System.Windows.Forms.ToolStripMenuItem() With {.Text = "Below"}
        Me.mnuTable_Properties = New System.Windows.Forms.ToolStripMenuItem() With {.Text = "Properties..."}
        Me.ToolStripDropDownButton_colour = New System.Windows.Forms.ToolStripDropDownButton() With {.Text = "Colour"}
        Me.TextColourToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Text = "Text Colour"}
        Me.TextBackgroundColourToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Text = "Text Background Colour"}
        Me.ToolStripDropDownButton2 = New System.Windows.Forms.ToolStripDropDownButton() With {.Text = "Spelling"}
        Me.Speller_Switch = New System.Windows.Forms.ToolStripMenuItem() With {.Text = "Turn Spell Check 'OFF'"}
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem() With {.Text = "Spelling Options"}
        Me.EditUserDictionaryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Text = "Edit User Dictionary"}
        Me.ToolStripButton1_Clear = New System.Windows.Forms.ToolStripButton() With {.Text = "Clear"}
        Me.ToolStripButton_Help = New System.Windows.Forms.ToolStripButton() With {.Text = "Help"}
        Me.ContextMenu_Clipboard = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Context_Cut = New System.Windows.Forms.ToolStripMenuItem() With {.Text = "Cut"}
        Me.Context_Copy = New System.Windows.Forms.ToolStripMenuItem() With {.Text = "Copy"}
        Me.Context_Paste = New System.Windows.Forms.ToolStripMenuItem() With {.Text = "Paste"}
        Me.Context_Undo = New System.Windows.Forms.ToolStripMenuItem() With {.Text = "Undo"}
        Me.Context_Redo = New System.Windows.Forms.ToolStripMenuItem() With {.Text = "Redo"}
        Me.Context_Search = New System.Windows.Forms.ToolStripMenuItem() With {.Text = "Search"}
        Me.Context_Colour = New System.Windows.Forms.ToolStripMenuItem() With {.Text = "Text Colour"}
        Me.Context_Background = New System.Windows.Forms.ToolStripMenuItem() With {.Text = "Text Background Colour"}
        Me.Subject = New System.Windows.Forms.TextBox()
        Me.ReadReceipt = New System.Windows.Forms.CheckBox() With {.Text = "Read Receipt", .AutoSize = True}
        Me.Send_Method = New System.Windows.Forms.ComboBox() With {.DropDownStyle = ComboBoxStyle.DropDownList}
        Me.Email_Priotity = New System.Windows.Forms.ComboBox() With {.DropDownStyle = ComboBoxStyle.DropDownList}
        Me.Include_Contacts = New System.Windows.Forms.CheckBox() With {.Text = "Include Contacts", .AutoSize = True, .Checked = True}
        Me.Include_Lists = New System.Windows.Forms.CheckBox() With {.Text = "Include Lists", .AutoSize = True, .Checked = True}
        Me.Available_list = New System.Windows.Forms.ComboBox() With {.DropDownStyle = ComboBoxStyle.DropDownList}
        Me.tag_label = New System.Windows.Forms.Label() With {.Text = "Tagged Amount = 0", .AutoSize = True}
        Me.focus_hidden = New System.Windows.Forms.Label() With {.Size = New System.Drawing.Size(0, 0)}
        Me.Focus_Object = New System.Windows.Forms.TextBox() With {.Size = New System.Drawing.Size(0, 0)}
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.Table1 = New System.Windows.Forms.TabPage() With {.Text = "Lists"}
        Me.table2 = New System.Windows.Forms.TabPage() With {.Text = "Contacts"}
        Me.Group_List = New System.Windows.Forms.DataGridView()
        Me.DataGridViewCheckBoxColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn() With {.HeaderText = "Tag", .Width = 40}
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn() With {.HeaderText = "Surname"}
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn() With {.HeaderText = "Given"}
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn() With {.HeaderText = "Type"}
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn() With {.HeaderText = "Email"}
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn() With {.HeaderText = "Family", .Visible = False}
        Me.Contact_list = New System.Windows.Forms.DataGridView()
        Me.Column3 = New System.Windows.Forms.DataGridViewCheckBoxColumn() With {.HeaderText = "Tag", .Width = 40}
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn() With {.HeaderText = "Surname"}
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn() With {.HeaderText = "Given"}
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn() With {.HeaderText = "Email"}
        Me.Email_Text = New TXTextControl.TextControl()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStripButton1_save.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tool_Save_Record, Me.Tool_Save_As})
        Me.ToolStripDropDown_HyperLink.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Create_Hyperlink, Me.Edit_hyperlink, Me.View_HyperLinks})
        Me.mnuTable_Insert.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTable_Insert_Table, Me.mnuTable_Insert_ColumnToTheLeft, Me.mnuTable_Insert_ColumnToTheRight, Me.mnuTable_Insert_RowAbove, Me.mnuTable_Insert_RowBelow})
        Me.mnuTable_Delete_Cells.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTable_Delete_Cells_shiftLeft, Me.mnuTable_Delete_Cells_entireRow, Me.mnuTable_Delete_Cells_entireColumn})
        Me.mnuTable_Delete.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTable_Delete_Table, Me.mnuTable_Delete_Column, Me.mnuTable_Delete_Rows, Me.mnuTable_Delete_Cells})
        Me.mnuTable_Select.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTable_Select_Table, Me.mnuTable_Select_Row, Me.mnuTable_Select_Column, Me.mnuTable_Select_Cell})
        Me.mnuTable_Split.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTable_Split_Above, Me.mnuTable_Split_Below})
        Me.mnuTable.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTable_Insert, Me.mnuTable_Delete, Me.mnuTable_Select, Me.mnuTable_Split, Me.mnuTable_Properties})
        Me.ToolStripDropDownButton_colour.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TextColourToolStripMenuItem, Me.TextBackgroundColourToolStripMenuItem})
        Me.ToolStripDropDownButton2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Speller_Switch, Me.ToolStripMenuItem2, Me.EditUserDictionaryToolStripMenuItem})
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton_Close, Me.ToolStripButton_Send, Me.ToolStripButton_test, Me.ToolStripButton_Attachments, Me.ToolStripButton1_save, Me.ToolStripButton2_retrieve, Me.ToolStripButton2_History, Me.ToolStripButton_Given, Me.ToolStripButton_Surname, Me.ToolStripButton3_Image, Me.ToolStripDropDown_HyperLink, Me.mnuTable, Me.ToolStripDropDownButton_colour, Me.ToolStripDropDownButton2, Me.ToolStripButton1_Clear, Me.ToolStripButton_Help})
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'ContextMenu_Clipboard
        '
        Me.ContextMenu_Clipboard.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Context_Cut, Me.Context_Copy, Me.Context_Paste, Me.Context_Undo, Me.Context_Redo, Me.Context_Search, Me.Context_Colour, Me.Context_Background})
        '
        'Subject and send options
        '
        Me.Subject.SetBounds(70, 32, 420, 20)
        Me.ReadReceipt.Location = New System.Drawing.Point(500, 34)
        Me.Email_Priotity.SetBounds(620, 32, 100, 21)
        Me.Send_Method.SetBounds(730, 32, 230, 21)
        Me.Include_Contacts.Location = New System.Drawing.Point(10, 60)
        Me.Include_Lists.Location = New System.Drawing.Point(140, 60)
        Me.tag_label.Location = New System.Drawing.Point(260, 62)
        Me.Available_list.SetBounds(10, 84, 320, 21)
        Me.Controls.Add(New System.Windows.Forms.Label() With {.Text = "Subject", .AutoSize = True, .Location = New System.Drawing.Point(10, 35)})
        '
        'Group_List and Contact_list
        '
        Me.Group_List.AllowUserToAddRows = False
        Me.Group_List.RowHeadersVisible = False
        Me.Group_List.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_List.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewCheckBoxColumn1, Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.Column1})
        Me.Contact_list.AllowUserToAddRows = False
        Me.Contact_list.RowHeadersVisible = False
        Me.Contact_list.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Contact_list.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column3, Me.DataGridViewTextBoxColumn11, Me.DataGridViewTextBoxColumn12, Me.Column9})
        Me.Table1.Controls.Add(Me.Group_List)
        Me.table2.Controls.Add(Me.Contact_list)
        Me.TabControl1.Controls.Add(Me.Table1)
        Me.TabControl1.Controls.Add(Me.table2)
        Me.TabControl1.SetBounds(10, 110, 320, 440)
        Me.TabControl1.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        '
        'Email_Text
        '
        Me.Email_Text.SetBounds(340, 60, 620, 490)
        Me.Email_Text.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.Email_Text.ContextMenuStrip = Me.ContextMenu_Clipboard
        Me.Email_Text.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.Email_Text.Name = "Email_Text"
        '
        'Email_Main_Menu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(970, 560)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Email_Text, Me.TabControl1, Me.Available_list, Me.tag_label, Me.Include_Lists, Me.Include_Contacts, Me.Send_Method, Me.Email_Priotity, Me.ReadReceipt, Me.Subject, Me.focus_hidden, Me.Focus_Object, Me.ToolStrip1})
        Me.KeyPreview = True
        Me.Name = "Email_Main_Menu"
        Me.Tag = "Email_Main_Menu"
        Me.Text = "Email"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton_Close As ToolStripButton
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents ToolStripButton_test As ToolStripButton
    Friend WithEvents ToolStripButton2_History As ToolStripButton
    Friend WithEvents ToolStripSeparator8 As ToolStripSeparator
    Friend WithEvents ToolStripButton_Help As ToolStripButton
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents Table1 As TabPage
    Public WithEvents Group_List As DataGridView
    Friend WithEvents table2 As TabPage
    Public WithEvents Contact_list As DataGridView
    Friend WithEvents Email_Text As TXTextControl.TextControl
    Friend WithEvents ToolStripButton_Send As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_Given As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton_Surname As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3_Image As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripDropDown_HyperLink As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents Create_Hyperlink As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Edit_hyperlink As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents View_HyperLinks As System.Windows.Forms.ToolStripMenuItem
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
    Friend WithEvents ToolStripSeparator6 As ToolStripSeparator
    Private WithEvents mnuTable_Properties As ToolStripMenuItem
    Friend WithEvents ToolStripDropDownButton_colour As ToolStripDropDownButton
    Friend WithEvents TextColourToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TextBackgroundColourToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripButton1_Clear As ToolStripButton
    Friend WithEvents ToolStripSeparator14 As ToolStripSeparator
    Friend WithEvents ToolStripDropDownButton2 As ToolStripDropDownButton
    Friend WithEvents Speller_Switch As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents EditUserDictionaryToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents ToolStripButton2_retrieve As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents Email_Button_Bar As TXTextControl.ButtonBar
    Friend WithEvents Subject As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents ReadReceipt As CheckBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Send_Method As ComboBox
    Friend WithEvents Error_Label As Label
    Friend WithEvents Email_Priotity As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Include_Contacts As CheckBox
    Friend WithEvents Include_Lists As CheckBox
    Friend WithEvents ToolStripButton_Attachments As ToolStripButton
    Friend WithEvents focus_hidden As Label
    Friend WithEvents Column3 As DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As DataGridViewTextBoxColumn
    Friend WithEvents Column9 As DataGridViewTextBoxColumn
    Friend WithEvents Label4 As Label
    Friend WithEvents Available_list As ComboBox
    Friend WithEvents tag_label As Label
    Friend WithEvents DataGridViewCheckBoxColumn1 As DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents Focus_Object As TextBox
    Friend WithEvents ToolStripButton1_save As ToolStripDropDownButton
    Friend WithEvents Tool_Save_Record As ToolStripMenuItem
    Friend WithEvents Tool_Save_As As ToolStripMenuItem
    Friend WithEvents ContextMenu_Clipboard As ContextMenuStrip
    Friend WithEvents Context_Cut As ToolStripMenuItem
    Friend WithEvents Context_Copy As ToolStripMenuItem
    Friend WithEvents Context_Paste As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator15 As ToolStripSeparator
    Friend WithEvents Context_Undo As ToolStripMenuItem
    Friend WithEvents Context_Redo As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator16 As ToolStripSeparator
    Friend WithEvents Context_Search As ToolStripMenuItem
    Friend WithEvents Context_Colour As ToolStripMenuItem
    Friend WithEvents Context_Background As ToolStripMenuItem
End Class
