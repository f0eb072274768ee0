<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Bulk_Pickup_Email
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

    Friend WithEvents Temp_color As System.Windows.Forms.TextBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton_Close As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripDropDownButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents Create_and_Send As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Create_only As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton1_tracking As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton_Signature As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton_Queue As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripDropDownButton2 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents Speller_Switch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditUserDictionaryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_Help As System.Windows.Forms.ToolStripButton
    Friend WithEvents Email_Button_Bar As TXTextControl.ButtonBar
    Friend WithEvents Email_Text As TXTextControl.TextControl
    Friend WithEvents Signature_Label As System.Windows.Forms.Label
    Friend WithEvents Subject As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ReadReceipt As System.Windows.Forms.CheckBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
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
    Friend WithEvents Send_Email_Grid As System.Windows.Forms.DataGridView
    Friend WithEvents btn_untag As System.Windows.Forms.Button
    Friend WithEvents btn_tag As System.Windows.Forms.Button
    Friend WithEvents chk_Duplicates As System.Windows.Forms.CheckBox
    Friend WithEvents All_Class As System.Windows.Forms.CheckBox
    Friend WithEvents Class_Active As System.Windows.Forms.ListBox
    Friend WithEvents Tag_label As System.Windows.Forms.Label
    Friend WithEvents Tag_Amount As System.Windows.Forms.Label
    Friend WithEvents Btn_Pickup_Properties As System.Windows.Forms.Button
    Friend WithEvents missing_label As System.Windows.Forms.Label
    Friend WithEvents Pickups_Missing As System.Windows.Forms.ListBox
    Friend WithEvents Department As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Class_Sort As System.Windows.Forms.RadioButton
    Friend WithEvents Name_Sort As System.Windows.Forms.RadioButton
    Friend WithEvents DataGridViewCheckBoxColumn1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStripButton_CC As System.Windows.Forms.ToolStripButton
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Temp_color = New System.Windows.Forms.TextBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton_Close = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.Create_and_Send = New System.Windows.Forms.ToolStripMenuItem()
        Me.Create_only = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton1_tracking = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_Signature = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_Queue = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripDropDownButton2 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.Speller_Switch = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditUserDictionaryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Help = New System.Windows.Forms.ToolStripButton()
        Me.Email_Button_Bar = New TXTextControl.ButtonBar()
        Me.Email_Text = New TXTextControl.TextControl()
        Me.Signature_Label = New System.Windows.Forms.Label()
        Me.Subject = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ReadReceipt = New System.Windows.Forms.CheckBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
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
        Me.Send_Email_Grid = New System.Windows.Forms.DataGridView()
        Me.btn_untag = New System.Windows.Forms.Button()
        Me.btn_tag = New System.Windows.Forms.Button()
        Me.chk_Duplicates = New System.Windows.Forms.CheckBox()
        Me.All_Class = New System.Windows.Forms.CheckBox()
        Me.Class_Active = New System.Windows.Forms.ListBox()
        Me.Tag_label = New System.Windows.Forms.Label()
        Me.Tag_Amount = New System.Windows.Forms.Label()
        Me.Btn_Pickup_Properties = New System.Windows.Forms.Button()
        Me.missing_label = New System.Windows.Forms.Label()
        Me.Pickups_Missing = New System.Windows.Forms.ListBox()
        Me.Department = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Class_Sort = New System.Windows.Forms.RadioButton()
        Me.Name_Sort = New System.Windows.Forms.RadioButton()
        Me.DataGridViewCheckBoxColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolStripButton_CC = New System.Windows.Forms.ToolStripButton()
        CType(Me.Send_Email_Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.ContextMenu_Clipboard.SuspendLayout()
        Me.SuspendLayout()
        '
        'Temp_color
        '
        Me.Temp_color.Location = New System.Drawing.Point(302, 699)
        Me.Temp_color.Size = New System.Drawing.Size(148, 22)
        Me.Temp_color.Name = "Temp_color"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton_Close, Me.ToolStripSeparator5, Me.ToolStripDropDownButton1, Me.ToolStripSeparator4, Me.ToolStripButton1_tracking, Me.ToolStripButton_Signature, Me.ToolStripButton_Queue, Me.ToolStripButton1, Me.ToolStripSeparator2, Me.ToolStripDropDownButton2, Me.ToolStripSeparator7, Me.ToolStripButton_Help, Me.ToolStripButton_CC})
        Me.ToolStrip1.Size = New System.Drawing.Size(956, 54)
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
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 54)
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        '
        'ToolStripButton1_tracking
        '
        Me.ToolStripButton1_tracking.AutoSize = False
        Me.ToolStripButton1_tracking.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton1_tracking.Text = "&Tracking"
        Me.ToolStripButton1_tracking.Name = "ToolStripButton1_tracking"
        '
        'ToolStripButton_Signature
        '
        Me.ToolStripButton_Signature.Text = "Signature"
        Me.ToolStripButton_Signature.Name = "ToolStripButton_Signature"
        '
        'ToolStripButton_Queue
        '
        Me.ToolStripButton_Queue.AutoSize = False
        Me.ToolStripButton_Queue.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Queue.Text = "&Queue"
        Me.ToolStripButton_Queue.Name = "ToolStripButton_Queue"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.AutoSize = False
        Me.ToolStripButton1.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton1.Text = "Birth&Date"
        Me.ToolStripButton1.Name = "ToolStripButton1"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 54)
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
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
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 54)
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        '
        'ToolStripButton_Help
        '
        Me.ToolStripButton_Help.AutoSize = False
        Me.ToolStripButton_Help.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Help.Text = "&Help"
        Me.ToolStripButton_Help.Name = "ToolStripButton_Help"
        '
        'Email_Button_Bar
        '
        Me.Email_Button_Bar.Dock = System.Windows.Forms.DockStyle.None
        Me.Email_Button_Bar.Location = New System.Drawing.Point(316, 400)
        Me.Email_Button_Bar.Size = New System.Drawing.Size(572, 28)
        Me.Email_Button_Bar.Name = "Email_Button_Bar"
        '
        'Email_Text
        '
        Me.Email_Text.Location = New System.Drawing.Point(316, 430)
        Me.Email_Text.Size = New System.Drawing.Size(572, 236)
        Me.Email_Text.Name = "Email_Text"
        '
        'Signature_Label
        '
        Me.Signature_Label.Location = New System.Drawing.Point(316, 378)
        Me.Signature_Label.Size = New System.Drawing.Size(572, 20)
        Me.Signature_Label.Text = ""
        Me.Signature_Label.Name = "Signature_Label"
        '
        'Subject
        '
        Me.Subject.Location = New System.Drawing.Point(380, 352)
        Me.Subject.Size = New System.Drawing.Size(300, 22)
        Me.Subject.Name = "Subject"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(316, 354)
        Me.Label1.Size = New System.Drawing.Size(60, 20)
        Me.Label1.Text = "Subject"
        Me.Label1.Name = "Label1"
        '
        'ReadReceipt
        '
        Me.ReadReceipt.Location = New System.Drawing.Point(690, 352)
        Me.ReadReceipt.Size = New System.Drawing.Size(120, 22)
        Me.ReadReceipt.Text = "Read Receipt"
        Me.ReadReceipt.Name = "ReadReceipt"
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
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
        'Send_Email_Grid
        '
        Me.Send_Email_Grid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewCheckBoxColumn1, Me.Column1, Me.Column2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn1, Me.Column3})
        Me.Send_Email_Grid.Location = New System.Drawing.Point(316, 62)
        Me.Send_Email_Grid.Size = New System.Drawing.Size(572, 250)
        Me.Send_Email_Grid.Name = "Send_Email_Grid"
        '
        'btn_untag
        '
        Me.btn_untag.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_untag.Location = New System.Drawing.Point(407, 318)
        Me.btn_untag.Size = New System.Drawing.Size(85, 28)
        Me.btn_untag.Text = "Untag All"
        Me.btn_untag.Name = "btn_untag"
        '
        'btn_tag
        '
        Me.btn_tag.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_tag.Location = New System.Drawing.Point(316, 318)
        Me.btn_tag.Size = New System.Drawing.Size(85, 28)
        Me.btn_tag.Text = "Tag All"
        Me.btn_tag.Name = "btn_tag"
        '
        'chk_Duplicates
        '
        Me.chk_Duplicates.Location = New System.Drawing.Point(12, 376)
        Me.chk_Duplicates.Size = New System.Drawing.Size(292, 22)
        Me.chk_Duplicates.Text = "Send once to each person"
        Me.chk_Duplicates.Name = "chk_Duplicates"
        '
        'All_Class
        '
        Me.All_Class.Checked = True
        Me.All_Class.Location = New System.Drawing.Point(12, 92)
        Me.All_Class.Size = New System.Drawing.Size(200, 22)
        Me.All_Class.Text = "All Classes"
        Me.All_Class.Name = "All_Class"
        '
        'Class_Active
        '
        Me.Class_Active.Location = New System.Drawing.Point(12, 118)
        Me.Class_Active.Size = New System.Drawing.Size(292, 200)
        Me.Class_Active.Name = "Class_Active"
        '
        'Tag_label
        '
        Me.Tag_label.Text = "Tagged Total ="
        Me.Tag_label.Location = New System.Drawing.Point(520, 324)
        Me.Tag_label.Size = New System.Drawing.Size(100, 16)
        Me.Tag_label.Name = "Tag_label"
        '
        'Tag_Amount
        '
        Me.Tag_Amount.Text = "0"
        Me.Tag_Amount.Location = New System.Drawing.Point(622, 324)
        Me.Tag_Amount.Size = New System.Drawing.Size(40, 16)
        Me.Tag_Amount.Name = "Tag_Amount"
        '
        'Btn_Pickup_Properties
        '
        Me.Btn_Pickup_Properties.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Pickup_Properties.Location = New System.Drawing.Point(271, 400)
        Me.Btn_Pickup_Properties.Size = New System.Drawing.Size(33, 33)
        Me.Btn_Pickup_Properties.Name = "Btn_Pickup_Properties"
        '
        'missing_label
        '
        Me.missing_label.Location = New System.Drawing.Point(12, 408)
        Me.missing_label.Size = New System.Drawing.Size(250, 20)
        Me.missing_label.Text = "Without an email address"
        Me.missing_label.Name = "missing_label"
        '
        'Pickups_Missing
        '
        Me.Pickups_Missing.Location = New System.Drawing.Point(12, 436)
        Me.Pickups_Missing.Size = New System.Drawing.Size(292, 230)
        Me.Pickups_Missing.Name = "Pickups_Missing"
        '
        'Department
        '
        Me.Department.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Department.Location = New System.Drawing.Point(12, 62)
        Me.Department.Size = New System.Drawing.Size(292, 24)
        Me.Department.Name = "Department"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 326)
        Me.Label2.Size = New System.Drawing.Size(200, 20)
        Me.Label2.Text = "Order By.."
        Me.Label2.Name = "Label2"
        '
        'Class_Sort
        '
        Me.Class_Sort.Location = New System.Drawing.Point(156, 350)
        Me.Class_Sort.Size = New System.Drawing.Size(140, 22)
        Me.Class_Sort.Text = "Sort by Class"
        Me.Class_Sort.Name = "Class_Sort"
        '
        'Name_Sort
        '
        Me.Name_Sort.Location = New System.Drawing.Point(12, 350)
        Me.Name_Sort.Size = New System.Drawing.Size(140, 22)
        Me.Name_Sort.Text = "Sort by Name"
        Me.Name_Sort.Name = "Name_Sort"
        '
        'DataGridViewCheckBoxColumn1
        '
        Me.DataGridViewCheckBoxColumn1.HeaderText = "DataGridViewCheckBoxColumn1"
        Me.DataGridViewCheckBoxColumn1.Name = "DataGridViewCheckBoxColumn1"
        '
        'Column1
        '
        Me.Column1.HeaderText = "Rosterd On"
        Me.Column1.ReadOnly = True
        Me.Column1.Name = "Column1"
        '
        'Column2
        '
        Me.Column2.HeaderText = "Mobile"
        Me.Column2.ReadOnly = True
        Me.Column2.Width = 250
        Me.Column2.Name = "Column2"
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Given"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 163
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Surname"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 163
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        '
        'Column3
        '
        Me.Column3.HeaderText = "Type"
        Me.Column3.Name = "Column3"
        '
        'ToolStripButton_CC
        '
        Me.ToolStripButton_CC.Text = "ToolStripButton CC"
        Me.ToolStripButton_CC.Name = "ToolStripButton_CC"
        '
        'Bulk_Pickup_Email
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 680)
        Me.Controls.Add(Me.Email_Text)
        Me.Controls.Add(Me.Email_Button_Bar)
        Me.Controls.Add(Me.Signature_Label)
        Me.Controls.Add(Me.ReadReceipt)
        Me.Controls.Add(Me.Subject)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Tag_Amount)
        Me.Controls.Add(Me.Tag_label)
        Me.Controls.Add(Me.btn_untag)
        Me.Controls.Add(Me.btn_tag)
        Me.Controls.Add(Me.Send_Email_Grid)
        Me.Controls.Add(Me.Pickups_Missing)
        Me.Controls.Add(Me.Btn_Pickup_Properties)
        Me.Controls.Add(Me.missing_label)
        Me.Controls.Add(Me.chk_Duplicates)
        Me.Controls.Add(Me.Class_Sort)
        Me.Controls.Add(Me.Name_Sort)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Class_Active)
        Me.Controls.Add(Me.All_Class)
        Me.Controls.Add(Me.Department)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "Bulk_Pickup_Email"
        Me.Tag = "0"
        Me.Text = "Bulk Pickup Email"
        CType(Me.Send_Email_Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ContextMenu_Clipboard.ResumeLayout(False)
        Me.ContextMenu_Clipboard.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
