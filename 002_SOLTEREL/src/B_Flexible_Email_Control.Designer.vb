<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class B_Flexible_Email_Control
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

    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents manual_group As System.Windows.Forms.GroupBox
    Friend WithEvents Other_Surname As System.Windows.Forms.CheckBox
    Friend WithEvents Hidden_Email As System.Windows.Forms.CheckBox
    Friend WithEvents btn_down As System.Windows.Forms.Button
    Friend WithEvents btn_up As System.Windows.Forms.Button
    Friend WithEvents Order As System.Windows.Forms.CheckedListBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Email_Priotity As System.Windows.Forms.ComboBox
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents btn_edit As System.Windows.Forms.Button
    Private WithEvents Email_List As System.Windows.Forms.DataGridView
    Friend WithEvents Tag_Amount As System.Windows.Forms.Label
    Friend WithEvents Tag_label As System.Windows.Forms.Label
    Friend WithEvents ReadReceipt As System.Windows.Forms.CheckBox
    Friend WithEvents Email_Button_Bar As TXTextControl.ButtonBar
    Friend WithEvents Email_Text As TXTextControl.TextControl
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Subject As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Item_list As System.Windows.Forms.ListBox
    Friend WithEvents ToolStrip3 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton_Given As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton_Surname As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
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
    Friend WithEvents ToolStripDropDownButton_colour As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents TextColourToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextBackgroundColourToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Attachment_list As System.Windows.Forms.ListBox
    Friend WithEvents btn_Remove As System.Windows.Forms.Button
    Friend WithEvents bnt_Attachment As System.Windows.Forms.Button
    Friend WithEvents Error_Label As System.Windows.Forms.Label
    Friend WithEvents Send_Method As System.Windows.Forms.ComboBox
    Friend WithEvents btn_List As System.Windows.Forms.Button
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
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolStripButton1_Clear As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton_retrieve As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripDropDownButton2 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents Speller_Switch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Spell_Image As System.Windows.Forms.ImageList
    Friend WithEvents ToolStripDropDown_HyperLink As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents Create_Hyperlink As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Edit_hyperlink As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents View_HyperLinks As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditUserDictionaryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents No_Email_address As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Email_Letter As System.Windows.Forms.ListBox
    Friend WithEvents custom_Letter As System.Windows.Forms.CheckBox
    Friend WithEvents btn_details_edit As System.Windows.Forms.Button
    Friend WithEvents Personal_details As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStripButton_Save As System.Windows.Forms.ToolStripDropDownButton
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
    Friend WithEvents Context_Colour As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Context_Background As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Visit_Address As System.Windows.Forms.ComboBox
    Friend WithEvents Visit_label As System.Windows.Forms.Label
    Friend WithEvents Signature_Label As System.Windows.Forms.Label
    Friend WithEvents ToolStripButton_Signature As System.Windows.Forms.ToolStripButton
    Friend WithEvents btn_untag As System.Windows.Forms.Button
    Friend WithEvents btn_tag As System.Windows.Forms.Button
    Friend WithEvents Duplicate_Email As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStripButton_CC As System.Windows.Forms.ToolStripButton
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.manual_group = New System.Windows.Forms.GroupBox()
        Me.Other_Surname = New System.Windows.Forms.CheckBox()
        Me.Hidden_Email = New System.Windows.Forms.CheckBox()
        Me.btn_down = New System.Windows.Forms.Button()
        Me.btn_up = New System.Windows.Forms.Button()
        Me.Order = New System.Windows.Forms.CheckedListBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Email_Priotity = New System.Windows.Forms.ComboBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.btn_edit = New System.Windows.Forms.Button()
        Me.Email_List = New System.Windows.Forms.DataGridView()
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
        Me.btn_List = New System.Windows.Forms.Button()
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
        Me.No_Email_address = New System.Windows.Forms.CheckBox()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.Email_Letter = New System.Windows.Forms.ListBox()
        Me.custom_Letter = New System.Windows.Forms.CheckBox()
        Me.btn_details_edit = New System.Windows.Forms.Button()
        Me.Personal_details = New System.Windows.Forms.CheckBox()
        Me.ToolStripButton_Save = New System.Windows.Forms.ToolStripDropDownButton()
        Me.Tool_Save_Record = New System.Windows.Forms.ToolStripMenuItem()
        Me.Tool_Save_As = New System.Windows.Forms.ToolStripMenuItem()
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
        Me.Visit_Address = New System.Windows.Forms.ComboBox()
        Me.Visit_label = New System.Windows.Forms.Label()
        Me.Signature_Label = New System.Windows.Forms.Label()
        Me.ToolStripButton_Signature = New System.Windows.Forms.ToolStripButton()
        Me.btn_untag = New System.Windows.Forms.Button()
        Me.btn_tag = New System.Windows.Forms.Button()
        Me.Duplicate_Email = New System.Windows.Forms.CheckBox()
        Me.ToolStripButton_CC = New System.Windows.Forms.ToolStripButton()
        CType(Me.Email_List, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.manual_group.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.ToolStrip3.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.ContextMenu_Clipboard.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.TabPage1)
        Me.TabControl.Controls.Add(Me.TabPage2)
        Me.TabControl.Controls.Add(Me.TabPage3)
        Me.TabControl.Multiline = True
        Me.TabControl.Location = New System.Drawing.Point(0, 82)
        Me.TabControl.Size = New System.Drawing.Size(1008, 604)
        Me.TabControl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl.Name = "TabControl"
        '
        'TabPage1
        '
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Size = New System.Drawing.Size(1000, 570)
        Me.TabPage1.Text = "Collect"
        Me.TabPage1.Controls.Add(Me.btn_untag)
        Me.TabPage1.Controls.Add(Me.btn_tag)
        Me.TabPage1.Controls.Add(Me.Visit_Address)
        Me.TabPage1.Controls.Add(Me.Visit_label)
        Me.TabPage1.Controls.Add(Me.Duplicate_Email)
        Me.TabPage1.Controls.Add(Me.No_Email_address)
        Me.TabPage1.Controls.Add(Me.btn_List)
        Me.TabPage1.Controls.Add(Me.Tag_Amount)
        Me.TabPage1.Controls.Add(Me.Tag_label)
        Me.TabPage1.Controls.Add(Me.Email_List)
        Me.TabPage1.Controls.Add(Me.btn_edit)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.manual_group)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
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
        Me.TabPage2.Controls.Add(Me.Signature_Label)
        Me.TabPage2.Controls.Add(Me.ReadReceipt)
        Me.TabPage2.Controls.Add(Me.Email_Priotity)
        Me.TabPage2.Controls.Add(Me.Label2)
        Me.TabPage2.Controls.Add(Me.Send_Method)
        Me.TabPage2.Controls.Add(Me.Label3)
        Me.TabPage2.Controls.Add(Me.Subject)
        Me.TabPage2.Controls.Add(Me.Error_Label)
        Me.TabPage2.Controls.Add(Me.Email_Button_Bar)
        Me.TabPage2.Controls.Add(Me.ToolStrip3)
        Me.TabPage2.Text = "Compose Email"
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(526, 90)
        Me.Label2.Size = New System.Drawing.Size(60, 22)
        Me.Label2.Text = "Priority"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label2.Name = "Label2"
        '
        'Email_Priotity
        '
        Me.Email_Priotity.Location = New System.Drawing.Point(590, 89)
        Me.Email_Priotity.Size = New System.Drawing.Size(100, 24)
        Me.Email_Priotity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Email_Priotity.Name = "Email_Priotity"
        '
        'TabPage3
        '
        Me.TabPage3.Location = New System.Drawing.Point(4, 24)
        Me.TabPage3.Size = New System.Drawing.Size(1000, 607)
        Me.TabPage3.Controls.Add(Me.btn_details_edit)
        Me.TabPage3.Controls.Add(Me.Personal_details)
        Me.TabPage3.Controls.Add(Me.Email_Letter)
        Me.TabPage3.Controls.Add(Me.custom_Letter)
        Me.TabPage3.Controls.Add(Me.btn_Remove)
        Me.TabPage3.Controls.Add(Me.Attachment_list)
        Me.TabPage3.Controls.Add(Me.bnt_Attachment)
        Me.TabPage3.Text = "Add Attachments"
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'btn_edit
        '
        Me.btn_edit.Text = "Edit"
        Me.btn_edit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_edit.Location = New System.Drawing.Point(766, 24)
        Me.btn_edit.Size = New System.Drawing.Size(80, 40)
        Me.btn_edit.Name = "btn_edit"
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
        'ReadReceipt
        '
        Me.ReadReceipt.Location = New System.Drawing.Point(700, 90)
        Me.ReadReceipt.Size = New System.Drawing.Size(120, 22)
        Me.ReadReceipt.Text = "Read Receipt"
        Me.ReadReceipt.Name = "ReadReceipt"
        '
        'Email_Button_Bar
        '
        Me.Email_Button_Bar.Dock = System.Windows.Forms.DockStyle.Top
        Me.Email_Button_Bar.Name = "Email_Button_Bar"
        '
        'Email_Text
        '
        Me.Email_Text.Location = New System.Drawing.Point(0, 146)
        Me.Email_Text.Size = New System.Drawing.Size(1000, 424)
        Me.Email_Text.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Email_Text.Name = "Email_Text"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(5, 150)
        Me.Label1.Size = New System.Drawing.Size(300, 4)
        Me.Label1.Text = ""
        Me.Label1.Name = "Label1"
        '
        'Subject
        '
        Me.Subject.Location = New System.Drawing.Point(120, 90)
        Me.Subject.Size = New System.Drawing.Size(400, 22)
        Me.Subject.Name = "Subject"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(6, 90)
        Me.Label3.Size = New System.Drawing.Size(110, 22)
        Me.Label3.Text = "Subject"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label3.Name = "Label3"
        '
        'Item_list
        '
        Me.Item_list.Location = New System.Drawing.Point(68, 3)
        Me.Item_list.Size = New System.Drawing.Size(155, 49)
        Me.Item_list.IntegralHeight = False
        Me.Item_list.Name = "Item_list"
        '
        'ToolStrip3
        '
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1_Clear, Me.ToolStripButton_retrieve, Me.ToolStripButton_Save, Me.ToolStripSeparator3, Me.ToolStripButton_Given, Me.ToolStripButton_Surname, Me.ToolStripButton_CC, Me.ToolStripButton_Signature, Me.ToolStripSeparator11, Me.ToolStripButton3_Image, Me.ToolStripDropDown_HyperLink, Me.mnuTable, Me.ToolStripDropDownButton_colour, Me.ToolStripDropDownButton2})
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
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(6, 54)
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        '
        'ToolStripButton3_Image
        '
        Me.ToolStripButton3_Image.Text = "&Image"
        Me.ToolStripButton3_Image.Name = "ToolStripButton3_Image"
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
        Me.bnt_Attachment.Text = "&Attachment"
        Me.bnt_Attachment.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bnt_Attachment.Location = New System.Drawing.Point(6, 12)
        Me.bnt_Attachment.Size = New System.Drawing.Size(110, 43)
        Me.bnt_Attachment.Name = "bnt_Attachment"
        '
        'Error_Label
        '
        Me.Error_Label.Location = New System.Drawing.Point(526, 118)
        Me.Error_Label.Size = New System.Drawing.Size(470, 22)
        Me.Error_Label.Text = ""
        Me.Error_Label.Name = "Error_Label"
        '
        'Send_Method
        '
        Me.Send_Method.Location = New System.Drawing.Point(120, 117)
        Me.Send_Method.Size = New System.Drawing.Size(250, 24)
        Me.Send_Method.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Send_Method.Name = "Send_Method"
        '
        'btn_List
        '
        Me.btn_List.Text = "Lists"
        Me.btn_List.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_List.Location = New System.Drawing.Point(680, 24)
        Me.btn_List.Size = New System.Drawing.Size(80, 40)
        Me.btn_List.Name = "btn_List"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton_Close, Me.ToolStripSeparator5, Me.ToolStripLabel1, Me.ToolStripSeparator1, Me.ToolStripDropDownButton1, Me.ToolStripSeparator14, Me.ToolStripButton_Load, Me.ToolStripSeparator4, Me.ToolStripButton1_tracking, Me.ToolStripButton_Queue, Me.ToolStripSeparator2, Me.ToolStripButton_Help, Me.ToolStripSeparator7})
        Me.ToolStrip1.Size = New System.Drawing.Size(1008, 54)
        Me.ToolStrip1.Text = "ToolStrip1"
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Top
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
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'ToolStripButton1_Clear
        '
        Me.ToolStripButton1_Clear.AutoSize = False
        Me.ToolStripButton1_Clear.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton1_Clear.Text = "Cl&ear"
        Me.ToolStripButton1_Clear.Name = "ToolStripButton1_Clear"
        '
        'ToolStripButton_retrieve
        '
        Me.ToolStripButton_retrieve.Text = "&Retrieve"
        Me.ToolStripButton_retrieve.Name = "ToolStripButton_retrieve"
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
        'Spell_Image
        '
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
        'EditUserDictionaryToolStripMenuItem
        '
        Me.EditUserDictionaryToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.EditUserDictionaryToolStripMenuItem.Text = "Edit User Dictionary"
        Me.EditUserDictionaryToolStripMenuItem.Name = "EditUserDictionaryToolStripMenuItem"
        '
        'No_Email_address
        '
        Me.No_Email_address.Location = New System.Drawing.Point(490, 78)
        Me.No_Email_address.Size = New System.Drawing.Size(300, 20)
        Me.No_Email_address.Text = "Display People with no Email Address"
        Me.No_Email_address.Name = "No_Email_address"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 54)
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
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
        'btn_details_edit
        '
        Me.btn_details_edit.Location = New System.Drawing.Point(430, 454)
        Me.btn_details_edit.Size = New System.Drawing.Size(110, 34)
        Me.btn_details_edit.Text = "Edit"
        Me.btn_details_edit.Enabled = False
        Me.btn_details_edit.Name = "btn_details_edit"
        '
        'Personal_details
        '
        Me.Personal_details.Location = New System.Drawing.Point(122, 460)
        Me.Personal_details.Size = New System.Drawing.Size(300, 22)
        Me.Personal_details.Text = "Attach a Personal Details Report"
        Me.Personal_details.Name = "Personal_details"
        '
        'ToolStripButton_Save
        '
        Me.ToolStripButton_Save.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tool_Save_Record, Me.Tool_Save_As})
        Me.ToolStripButton_Save.Text = "Sa&ve"
        Me.ToolStripButton_Save.Name = "ToolStripButton_Save"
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
        Me.Context_Colour.Text = "Context Colour"
        Me.Context_Colour.Name = "Context_Colour"
        '
        'Context_Background
        '
        Me.Context_Background.Text = "Context Background"
        Me.Context_Background.Name = "Context_Background"
        '
        'Visit_Address
        '
        Me.Visit_Address.Location = New System.Drawing.Point(590, 25)
        Me.Visit_Address.Size = New System.Drawing.Size(80, 24)
        Me.Visit_Address.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Visit_Address.Name = "Visit_Address"
        '
        'Visit_label
        '
        Me.Visit_label.Location = New System.Drawing.Point(490, 26)
        Me.Visit_label.Size = New System.Drawing.Size(96, 22)
        Me.Visit_label.Text = "Address"
        Me.Visit_label.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Visit_label.Name = "Visit_label"
        '
        'Signature_Label
        '
        Me.Signature_Label.Location = New System.Drawing.Point(380, 118)
        Me.Signature_Label.Size = New System.Drawing.Size(140, 22)
        Me.Signature_Label.Text = ""
        Me.Signature_Label.Name = "Signature_Label"
        '
        'ToolStripButton_Signature
        '
        Me.ToolStripButton_Signature.Text = "Signature"
        Me.ToolStripButton_Signature.Name = "ToolStripButton_Signature"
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
        'Duplicate_Email
        '
        Me.Duplicate_Email.Location = New System.Drawing.Point(490, 102)
        Me.Duplicate_Email.Size = New System.Drawing.Size(200, 20)
        Me.Duplicate_Email.Text = "Don't load duplicates"
        Me.Duplicate_Email.Name = "Duplicate_Email"
        '
        'ToolStripButton_CC
        '
        Me.ToolStripButton_CC.Text = "&CC"
        Me.ToolStripButton_CC.Name = "ToolStripButton_CC"
        '
        'B_Flexible_Email_Control
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 690)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.Item_list)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "B_Flexible_Email_Control"
        Me.Tag = "0"
        Me.Text = "Group Email"
        CType(Me.Email_List, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl.ResumeLayout(False)
        Me.TabControl.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.manual_group.ResumeLayout(False)
        Me.manual_group.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ContextMenu_Clipboard.ResumeLayout(False)
        Me.ContextMenu_Clipboard.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
