' Layout of Bulk_Pickup_Email: the files declare its controls but hold no InitializeComponent.
Partial Public Class Bulk_Pickup_Email
    ''' <summary>Makes the controls that this form's code uses and lays them out plainly: the strips at the
    ''' top and bottom, the other controls one after another in a scrolling panel (the files hold no
    ''' layout for this form).</summary>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.SuspendLayout()
        Dim layout As New System.Windows.Forms.FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoScroll = True, .Name = "Layout_Panel"}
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
        Me.Temp_color.Name = "Temp_color"
        layout.Controls.Add(Me.Temp_color)
        Me.ToolStripButton_Close.Name = "ToolStripButton_Close"
        Me.ToolStripButton_Close.Text = "ToolStripButton Close"
        Me.ToolStrip1.Items.Add(Me.ToolStripButton_Close)
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStrip1.Items.Add(Me.ToolStripSeparator5)
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.Text = "ToolStripDropDownButton1"
        Me.ToolStrip1.Items.Add(Me.ToolStripDropDownButton1)
        Me.Create_and_Send.Name = "Create_and_Send"
        Me.Create_and_Send.Text = "Create and Send"
        Me.ToolStripDropDownButton1.DropDownItems.Add(Me.Create_and_Send)
        Me.Create_only.Name = "Create_only"
        Me.Create_only.Text = "Create only"
        Me.ToolStripDropDownButton1.DropDownItems.Add(Me.Create_only)
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripDropDownButton1.DropDownItems.Add(Me.ToolStripSeparator4)
        Me.ToolStripButton1_tracking.Name = "ToolStripButton1_tracking"
        Me.ToolStripButton1_tracking.Text = "ToolStripButton1 tracking"
        Me.ToolStrip1.Items.Add(Me.ToolStripButton1_tracking)
        Me.ToolStripButton_Signature.Name = "ToolStripButton_Signature"
        Me.ToolStripButton_Signature.Text = "ToolStripButton Signature"
        Me.ToolStrip1.Items.Add(Me.ToolStripButton_Signature)
        Me.ToolStripButton_Queue.Name = "ToolStripButton_Queue"
        Me.ToolStripButton_Queue.Text = "ToolStripButton Queue"
        Me.ToolStrip1.Items.Add(Me.ToolStripButton_Queue)
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Text = "ToolStripButton1"
        Me.ToolStrip1.Items.Add(Me.ToolStripButton1)
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStrip1.Items.Add(Me.ToolStripSeparator2)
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
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripDropDownButton2.DropDownItems.Add(Me.ToolStripSeparator7)
        Me.ToolStripButton_Help.Name = "ToolStripButton_Help"
        Me.ToolStripButton_Help.Text = "ToolStripButton Help"
        Me.ToolStrip1.Items.Add(Me.ToolStripButton_Help)
        Me.Email_Button_Bar.Name = "Email_Button_Bar"
        Me.Email_Button_Bar.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Email_Button_Bar)
        Me.Email_Text.Name = "Email_Text"
        Me.Email_Text.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Email_Text)
        Me.Signature_Label.Name = "Signature_Label"
        Me.Signature_Label.Text = "Signature Label"
        layout.Controls.Add(Me.Signature_Label)
        Me.Subject.Name = "Subject"
        layout.Controls.Add(Me.Subject)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Label1"
        layout.Controls.Add(Me.Label1)
        Me.ReadReceipt.Name = "ReadReceipt"
        Me.ReadReceipt.Text = "ReadReceipt"
        layout.Controls.Add(Me.ReadReceipt)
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
        Me.Send_Email_Grid.Name = "Send_Email_Grid"
        Me.Send_Email_Grid.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Send_Email_Grid)
        Me.btn_untag.Name = "btn_untag"
        Me.btn_untag.Text = "btn untag"
        layout.Controls.Add(Me.btn_untag)
        Me.btn_tag.Name = "btn_tag"
        Me.btn_tag.Text = "btn tag"
        layout.Controls.Add(Me.btn_tag)
        Me.chk_Duplicates.Name = "chk_Duplicates"
        Me.chk_Duplicates.Text = "chk Duplicates"
        layout.Controls.Add(Me.chk_Duplicates)
        Me.All_Class.Name = "All_Class"
        Me.All_Class.Text = "All Class"
        layout.Controls.Add(Me.All_Class)
        Me.Class_Active.Name = "Class_Active"
        Me.Class_Active.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Class_Active)
        Me.Tag_label.Name = "Tag_label"
        Me.Tag_label.Text = "Tag label"
        layout.Controls.Add(Me.Tag_label)
        Me.Tag_Amount.Name = "Tag_Amount"
        Me.Tag_Amount.Text = "Tag Amount"
        layout.Controls.Add(Me.Tag_Amount)
        Me.Btn_Pickup_Properties.Name = "Btn_Pickup_Properties"
        Me.Btn_Pickup_Properties.Text = "Btn Pickup Properties"
        layout.Controls.Add(Me.Btn_Pickup_Properties)
        Me.missing_label.Name = "missing_label"
        Me.missing_label.Text = "missing label"
        layout.Controls.Add(Me.missing_label)
        Me.Pickups_Missing.Name = "Pickups_Missing"
        Me.Pickups_Missing.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Pickups_Missing)
        Me.Department.Name = "Department"
        layout.Controls.Add(Me.Department)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Label2"
        layout.Controls.Add(Me.Label2)
        Me.Class_Sort.Name = "Class_Sort"
        Me.Class_Sort.Text = "Class Sort"
        layout.Controls.Add(Me.Class_Sort)
        Me.Name_Sort.Name = "Name_Sort"
        Me.Name_Sort.Text = "Name Sort"
        layout.Controls.Add(Me.Name_Sort)
        Me.DataGridViewCheckBoxColumn1.Name = "DataGridViewCheckBoxColumn1"
        Me.DataGridViewCheckBoxColumn1.HeaderText = "DataGridViewCheckBoxColumn1"
        Me.Send_Email_Grid.Columns.Add(Me.DataGridViewCheckBoxColumn1)
        Me.Column1.Name = "Column1"
        Me.Column1.HeaderText = "Column1"
        Me.Send_Email_Grid.Columns.Add(Me.Column1)
        Me.Column2.Name = "Column2"
        Me.Column2.HeaderText = "Column2"
        Me.Send_Email_Grid.Columns.Add(Me.Column2)
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.HeaderText = "DataGridViewTextBoxColumn3"
        Me.Send_Email_Grid.Columns.Add(Me.DataGridViewTextBoxColumn3)
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.HeaderText = "DataGridViewTextBoxColumn2"
        Me.Send_Email_Grid.Columns.Add(Me.DataGridViewTextBoxColumn2)
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.HeaderText = "DataGridViewTextBoxColumn1"
        Me.Send_Email_Grid.Columns.Add(Me.DataGridViewTextBoxColumn1)
        Me.Column3.Name = "Column3"
        Me.Column3.HeaderText = "Column3"
        Me.Send_Email_Grid.Columns.Add(Me.Column3)
        Me.ToolStripButton_CC.Name = "ToolStripButton_CC"
        Me.ToolStripButton_CC.Text = "ToolStripButton CC"
        Me.ToolStrip1.Items.Add(Me.ToolStripButton_CC)
        Me.Controls.Add(layout)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.Controls.Add(Me.ToolStrip1)
        Me.ContextMenu_Clipboard.Name = "ContextMenu_Clipboard"
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.Name = "Bulk_Pickup_Email"
        Me.Text = "Bulk Pickup Email"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
