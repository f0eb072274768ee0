<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Email_Edit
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
        Me.components = New System.ComponentModel.Container()
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton_Save = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_Cancel = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton1_recipient = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3_Image = New System.Windows.Forms.ToolStripButton()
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
        Me.mnuTable_Properties = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripDropDownButton_colour = New System.Windows.Forms.ToolStripDropDownButton()
        Me.TextColourToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TextBackgroundColourToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripDropDownButton2 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.Speller_Switch = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton1_Clear = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton2_error = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton1_Help = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.Email_Button_Bar = New TXTextControl.ButtonBar()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label_To = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.label_cc = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label_Bcc = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Subject = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Email_Priotity = New System.Windows.Forms.ComboBox()
        Me.ReadReceipt = New System.Windows.Forms.CheckBox()
        Me.status_change = New System.Windows.Forms.CheckBox()
        Me.Attachment_list = New System.Windows.Forms.ListBox()
        Me.bnt_Attachment = New System.Windows.Forms.Button()
        Me.btn_Remove = New System.Windows.Forms.Button()
        Me.Email_Text = New TXTextControl.TextControl()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TxSpellChecker1 = New TXTextControl.Proofing.TXSpellChecker(Me.components)
        Me.Spell_Image = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolStrip3.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip3
        '
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton_Save, Me.ToolStripButton_Cancel, Me.ToolStripSeparator11, Me.ToolStripButton1_recipient, Me.ToolStripButton3_Image, Me.ToolStripDropDown_HyperLink, Me.mnuTable, Me.ToolStripDropDownButton_colour, Me.ToolStripDropDownButton2, Me.ToolStripSeparator7, Me.ToolStripButton1_Clear, Me.ToolStripSeparator1, Me.ToolStripButton2_error, Me.ToolStripSeparator2, Me.ToolStripButton1_Help, Me.ToolStripSeparator3})
        Me.ToolStrip3.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.ToolStrip3.Size = New System.Drawing.Size(900, 25)
        Me.ToolStrip3.TabIndex = 0
        Me.ToolStripButton_Save.Name = "ToolStripButton_Save"
        Me.ToolStripButton_Save.Text = "&Save"
        Me.ToolStripButton_Cancel.Name = "ToolStripButton_Cancel"
        Me.ToolStripButton_Cancel.Text = "&Close"
        Me.ToolStripButton1_recipient.Name = "ToolStripButton1_recipient"
        Me.ToolStripButton1_recipient.Text = "&Recipients"
        Me.ToolStripButton3_Image.Name = "ToolStripButton3_Image"
        Me.ToolStripButton3_Image.Text = "&Image"
        Me.ToolStripDropDown_HyperLink.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Create_Hyperlink, Me.Edit_hyperlink, Me.View_HyperLinks})
        Me.ToolStripDropDown_HyperLink.Name = "ToolStripDropDown_HyperLink"
        Me.ToolStripDropDown_HyperLink.Text = "Hyperlink"
        Me.Create_Hyperlink.Name = "Create_Hyperlink"
        Me.Create_Hyperlink.Text = "Create Hyperlink"
        Me.Edit_hyperlink.Name = "Edit_hyperlink"
        Me.Edit_hyperlink.Text = "Edit Hyperlink"
        Me.View_HyperLinks.Name = "View_HyperLinks"
        Me.View_HyperLinks.Text = "Turn Hyperlink View 'OFF'"
        '
        'mnuTable
        '
        Me.mnuTable.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTable_Insert, Me.mnuTable_Delete, Me.mnuTable_Select, Me.mnuTable_Split, Me.ToolStripSeparator6, Me.mnuTable_Properties})
        Me.mnuTable.Name = "mnuTable"
        Me.mnuTable.Text = "&Table"
        Me.mnuTable_Insert.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTable_Insert_Table, Me.menuItem21, Me.mnuTable_Insert_ColumnToTheLeft, Me.mnuTable_Insert_ColumnToTheRight, Me.menuItem24, Me.mnuTable_Insert_RowAbove, Me.mnuTable_Insert_RowBelow})
        Me.mnuTable_Insert.Text = "&Insert"
        Me.mnuTable_Insert_Table.Text = "&Table..."
        Me.mnuTable_Insert_ColumnToTheLeft.Text = "Column to the &Left"
        Me.mnuTable_Insert_ColumnToTheRight.Text = "Column to the &Right"
        Me.mnuTable_Insert_RowAbove.Text = "Row &Above"
        Me.mnuTable_Insert_RowBelow.Text = "Row &Below"
        Me.mnuTable_Delete.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTable_Delete_Table, Me.mnuTable_Delete_Column, Me.mnuTable_Delete_Rows, Me.mnuTable_Delete_Cells})
        Me.mnuTable_Delete.Text = "&Delete"
        Me.mnuTable_Delete_Table.Text = "&Table"
        Me.mnuTable_Delete_Column.Text = "&Columns"
        Me.mnuTable_Delete_Rows.Text = "&Rows"
        Me.mnuTable_Delete_Cells.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTable_Delete_Cells_shiftLeft, Me.mnuTable_Delete_Cells_entireRow, Me.mnuTable_Delete_Cells_entireColumn})
        Me.mnuTable_Delete_Cells.Text = "C&ells"
        Me.mnuTable_Delete_Cells_shiftLeft.Text = "Shift Cells &Left"
        Me.mnuTable_Delete_Cells_entireRow.Text = "Delete Entire &Row"
        Me.mnuTable_Delete_Cells_entireColumn.Text = "Delete Entire &Column"
        Me.mnuTable_Select.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTable_Select_Table, Me.mnuTable_Select_Row, Me.mnuTable_Select_Column, Me.mnuTable_Select_Cell})
        Me.mnuTable_Select.Text = "&Select"
        Me.mnuTable_Select_Table.Text = "&Table"
        Me.mnuTable_Select_Row.Text = "&Row"
        Me.mnuTable_Select_Column.Text = "&Column"
        Me.mnuTable_Select_Cell.Text = "C&ell"
        Me.mnuTable_Split.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTable_Split_Above, Me.mnuTable_Split_Below})
        Me.mnuTable_Split.Text = "S&plit Table"
        Me.mnuTable_Split_Above.Text = "&Above"
        Me.mnuTable_Split_Below.Text = "&Below"
        Me.mnuTable_Properties.Text = "Table &Properties..."
        Me.ToolStripDropDownButton_colour.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TextColourToolStripMenuItem, Me.TextBackgroundColourToolStripMenuItem})
        Me.ToolStripDropDownButton_colour.Name = "ToolStripDropDownButton_colour"
        Me.ToolStripDropDownButton_colour.Text = "Colour"
        Me.TextColourToolStripMenuItem.Text = "Text Colour"
        Me.TextBackgroundColourToolStripMenuItem.Text = "Text Background Colour"
        Me.ToolStripDropDownButton2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Speller_Switch})
        Me.ToolStripDropDownButton2.Name = "ToolStripDropDownButton2"
        Me.ToolStripDropDownButton2.Text = "Spelling"
        Me.Speller_Switch.Name = "Speller_Switch"
        Me.Speller_Switch.Text = "Turn Spell Check 'OFF'"
        Me.ToolStripButton1_Clear.Name = "ToolStripButton1_Clear"
        Me.ToolStripButton1_Clear.Text = "C&lear"
        Me.ToolStripButton2_error.Name = "ToolStripButton2_error"
        Me.ToolStripButton2_error.Text = "&Error Report"
        Me.ToolStripButton1_Help.Name = "ToolStripButton1_Help"
        Me.ToolStripButton1_Help.Text = "&Help"
        '
        'Email_Button_Bar
        '
        Me.Email_Button_Bar.Location = New System.Drawing.Point(0, 25)
        Me.Email_Button_Bar.Name = "Email_Button_Bar"
        Me.Email_Button_Bar.Size = New System.Drawing.Size(900, 25)
        Me.Email_Button_Bar.TabIndex = 1
        '
        'recipients, subject and options
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 60)
        Me.Label2.Text = "To"
        Me.Label_To.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_To.Location = New System.Drawing.Point(80, 57)
        Me.Label_To.Name = "Label_To"
        Me.Label_To.ReadOnly = True
        Me.Label_To.Size = New System.Drawing.Size(560, 20)
        Me.Label_To.TabIndex = 2
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 86)
        Me.Label5.Text = "Cc"
        Me.label_cc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.label_cc.Location = New System.Drawing.Point(80, 83)
        Me.label_cc.Name = "label_cc"
        Me.label_cc.ReadOnly = True
        Me.label_cc.Size = New System.Drawing.Size(560, 20)
        Me.label_cc.TabIndex = 3
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 112)
        Me.Label4.Text = "Bcc"
        Me.Label_Bcc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Bcc.Location = New System.Drawing.Point(80, 109)
        Me.Label_Bcc.Name = "Label_Bcc"
        Me.Label_Bcc.ReadOnly = True
        Me.Label_Bcc.Size = New System.Drawing.Size(560, 20)
        Me.Label_Bcc.TabIndex = 4
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 138)
        Me.Label3.Text = "Subject"
        Me.Subject.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Subject.Location = New System.Drawing.Point(80, 135)
        Me.Subject.Name = "Subject"
        Me.Subject.Size = New System.Drawing.Size(560, 20)
        Me.Subject.TabIndex = 5
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 164)
        Me.Label1.Text = "Priority"
        Me.Email_Priotity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Email_Priotity.Location = New System.Drawing.Point(80, 161)
        Me.Email_Priotity.Name = "Email_Priotity"
        Me.Email_Priotity.Size = New System.Drawing.Size(100, 21)
        Me.Email_Priotity.TabIndex = 6
        Me.ReadReceipt.AutoSize = True
        Me.ReadReceipt.Location = New System.Drawing.Point(200, 163)
        Me.ReadReceipt.Name = "ReadReceipt"
        Me.ReadReceipt.Text = "Read Receipt"
        Me.ReadReceipt.TabIndex = 7
        Me.status_change.AutoSize = True
        Me.status_change.Location = New System.Drawing.Point(320, 163)
        Me.status_change.Name = "status_change"
        Me.status_change.Text = "Change Status Error to 'Ready'"
        Me.status_change.TabIndex = 8
        Me.status_change.Visible = False
        '
        'attachments
        '
        Me.Attachment_list.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Attachment_list.Location = New System.Drawing.Point(650, 57)
        Me.Attachment_list.Name = "Attachment_list"
        Me.Attachment_list.Size = New System.Drawing.Size(238, 95)
        Me.Attachment_list.TabIndex = 9
        Me.bnt_Attachment.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bnt_Attachment.Location = New System.Drawing.Point(650, 158)
        Me.bnt_Attachment.Name = "bnt_Attachment"
        Me.bnt_Attachment.Size = New System.Drawing.Size(115, 26)
        Me.bnt_Attachment.Text = "&Add Attachment"
        Me.bnt_Attachment.TabIndex = 10
        Me.btn_Remove.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Remove.Enabled = False
        Me.btn_Remove.Location = New System.Drawing.Point(773, 158)
        Me.btn_Remove.Name = "btn_Remove"
        Me.btn_Remove.Size = New System.Drawing.Size(115, 26)
        Me.btn_Remove.Text = "&Remove"
        Me.btn_Remove.TabIndex = 11
        '
        'Email_Text
        '
        Me.Email_Text.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Email_Text.ButtonBar = Me.Email_Button_Bar
        Me.Email_Text.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Email_Text.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.Email_Text.Location = New System.Drawing.Point(12, 192)
        Me.Email_Text.Name = "Email_Text"
        Me.Email_Text.Size = New System.Drawing.Size(876, 396)
        Me.Email_Text.SpellChecker = Me.TxSpellChecker1
        Me.Email_Text.TabIndex = 12
        '
        'Spell_Image: image 0 is shown while spelling is off, image 1 while it is on
        '
        Me.Spell_Image.ImageSize = New System.Drawing.Size(16, 16)
        Me.Spell_Image.Images.Add(New System.Drawing.Bitmap(16, 16))
        Me.Spell_Image.Images.Add(New System.Drawing.Bitmap(16, 16))
        '
        'Email_Edit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 600)
        Me.Controls.Add(Me.Email_Text)
        Me.Controls.Add(Me.btn_Remove)
        Me.Controls.Add(Me.bnt_Attachment)
        Me.Controls.Add(Me.Attachment_list)
        Me.Controls.Add(Me.status_change)
        Me.Controls.Add(Me.ReadReceipt)
        Me.Controls.Add(Me.Email_Priotity)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Subject)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label_Bcc)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.label_cc)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label_To)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Email_Button_Bar)
        Me.Controls.Add(Me.ToolStrip3)
        Me.KeyPreview = True
        Me.Name = "Email_Edit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "0"
        Me.Text = "Email Edit"
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Email_Priotity As System.Windows.Forms.ComboBox
    Friend WithEvents ReadReceipt As System.Windows.Forms.CheckBox
    Friend WithEvents Subject As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Attachment_list As System.Windows.Forms.ListBox
    Friend WithEvents btn_Remove As System.Windows.Forms.Button
    Friend WithEvents bnt_Attachment As System.Windows.Forms.Button
    Friend WithEvents ToolStrip3 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton_Save As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton_Cancel As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton3_Image As System.Windows.Forms.ToolStripButton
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
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripDropDownButton_colour As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents TextColourToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextBackgroundColourToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton1_Clear As System.Windows.Forms.ToolStripButton
    Friend WithEvents Email_Button_Bar As TXTextControl.ButtonBar
    Friend WithEvents status_change As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton1_recipient As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2_error As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton1_Help As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripDropDownButton2 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents Speller_Switch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TxSpellChecker1 As TXTextControl.Proofing.TXSpellChecker
    Friend WithEvents Spell_Image As System.Windows.Forms.ImageList
    Friend WithEvents ToolStripDropDown_HyperLink As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents Create_Hyperlink As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Edit_hyperlink As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents View_HyperLinks As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Label_To As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label_Bcc As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Email_Text As TXTextControl.TextControl
    Friend WithEvents label_cc As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
