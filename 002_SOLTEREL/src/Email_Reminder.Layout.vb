' Layout of Email_Reminder: the files declare its controls but hold no InitializeComponent.
Partial Public Class Email_Reminder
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
        Me.ToolStripButton1_tracking = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_Queue = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Help = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripDropDownButton2 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.Speller_Switch = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditUserDictionaryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Project = New System.Windows.Forms.CheckedListBox()
        Me.date_label = New System.Windows.Forms.Label()
        Me.start = New System.Windows.Forms.ListBox()
        Me.Duty = New System.Windows.Forms.CheckedListBox()
        Me.Duty_label = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Send_Email = New System.Windows.Forms.DataGridView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btn_Rostered = New System.Windows.Forms.Button()
        Me.btn_Surname = New System.Windows.Forms.Button()
        Me.btn_Given = New System.Windows.Forms.Button()
        Me.No_Email = New System.Windows.Forms.DataGridView()
        Me.Hidden_Email = New System.Windows.Forms.CheckBox()
        Me.Email_Text = New TXTextControl.TextControl()
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.Create_and_Send = New System.Windows.Forms.ToolStripMenuItem()
        Me.Create_only = New System.Windows.Forms.ToolStripMenuItem()
        Me.Email_Button_Bar = New TXTextControl.ButtonBar()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Subject = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolStripButton_Filters = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton1_Save = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2_Load = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_date = New System.Windows.Forms.Button()
        Me.DataGridViewCheckBoxColumn2 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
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
        Me.ReadReceipt = New System.Windows.Forms.CheckBox()
        Me.Signature_Label = New System.Windows.Forms.Label()
        Me.ToolStripButton_Signature = New System.Windows.Forms.ToolStripButton()
        Me.Unselect = New System.Windows.Forms.Button()
        Me.Select_All = New System.Windows.Forms.Button()
        Me.btn_untag = New System.Windows.Forms.Button()
        Me.btn_tag = New System.Windows.Forms.Button()
        Me.Btn_Details = New System.Windows.Forms.Button()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_CC = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_Close.Name = "ToolStripButton_Close"
        Me.ToolStripButton_Close.Text = "ToolStripButton Close"
        Me.ToolStrip1.Items.Add(Me.ToolStripButton_Close)
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStrip1.Items.Add(Me.ToolStripSeparator5)
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStrip1.Items.Add(Me.ToolStripSeparator4)
        Me.ToolStripButton1_tracking.Name = "ToolStripButton1_tracking"
        Me.ToolStripButton1_tracking.Text = "ToolStripButton1 tracking"
        Me.ToolStrip1.Items.Add(Me.ToolStripButton1_tracking)
        Me.ToolStripButton_Queue.Name = "ToolStripButton_Queue"
        Me.ToolStripButton_Queue.Text = "ToolStripButton Queue"
        Me.ToolStrip1.Items.Add(Me.ToolStripButton_Queue)
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStrip1.Items.Add(Me.ToolStripSeparator2)
        Me.ToolStripButton_Help.Name = "ToolStripButton_Help"
        Me.ToolStripButton_Help.Text = "ToolStripButton Help"
        Me.ToolStrip1.Items.Add(Me.ToolStripButton_Help)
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
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Label3"
        layout.Controls.Add(Me.Label3)
        Me.Project.Name = "Project"
        Me.Project.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Project)
        Me.date_label.Name = "date_label"
        Me.date_label.Text = "date label"
        layout.Controls.Add(Me.date_label)
        Me.start.Name = "start"
        Me.start.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.start)
        Me.Duty.Name = "Duty"
        Me.Duty.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Duty)
        Me.Duty_label.Name = "Duty_label"
        Me.Duty_label.Text = "Duty label"
        layout.Controls.Add(Me.Duty_label)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Label5"
        layout.Controls.Add(Me.Label5)
        Me.Send_Email.Name = "Send_Email"
        Me.Send_Email.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Send_Email)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Panel1)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Label2"
        layout.Controls.Add(Me.Label2)
        Me.btn_Rostered.Name = "btn_Rostered"
        Me.btn_Rostered.Text = "btn Rostered"
        layout.Controls.Add(Me.btn_Rostered)
        Me.btn_Surname.Name = "btn_Surname"
        Me.btn_Surname.Text = "btn Surname"
        layout.Controls.Add(Me.btn_Surname)
        Me.btn_Given.Name = "btn_Given"
        Me.btn_Given.Text = "btn Given"
        layout.Controls.Add(Me.btn_Given)
        Me.No_Email.Name = "No_Email"
        Me.No_Email.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.No_Email)
        Me.Hidden_Email.Name = "Hidden_Email"
        Me.Hidden_Email.Text = "Hidden Email"
        layout.Controls.Add(Me.Hidden_Email)
        Me.Email_Text.Name = "Email_Text"
        Me.Email_Text.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Email_Text)
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.Text = "ToolStripDropDownButton1"
        Me.ToolStrip1.Items.Add(Me.ToolStripDropDownButton1)
        Me.Create_and_Send.Name = "Create_and_Send"
        Me.Create_and_Send.Text = "Create and Send"
        Me.ToolStripDropDownButton1.DropDownItems.Add(Me.Create_and_Send)
        Me.Create_only.Name = "Create_only"
        Me.Create_only.Text = "Create only"
        Me.ToolStripDropDownButton1.DropDownItems.Add(Me.Create_only)
        Me.Email_Button_Bar.Name = "Email_Button_Bar"
        Me.Email_Button_Bar.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Email_Button_Bar)
        Me.Subject.Name = "Subject"
        layout.Controls.Add(Me.Subject)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Label1"
        layout.Controls.Add(Me.Label1)
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.HeaderText = "DataGridViewTextBoxColumn1"
        Me.Send_Email.Columns.Add(Me.DataGridViewTextBoxColumn1)
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.HeaderText = "DataGridViewTextBoxColumn2"
        Me.Send_Email.Columns.Add(Me.DataGridViewTextBoxColumn2)
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.HeaderText = "DataGridViewTextBoxColumn3"
        Me.Send_Email.Columns.Add(Me.DataGridViewTextBoxColumn3)
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.HeaderText = "DataGridViewTextBoxColumn8"
        Me.Send_Email.Columns.Add(Me.DataGridViewTextBoxColumn8)
        Me.ToolStripButton_Filters.Name = "ToolStripButton_Filters"
        Me.ToolStripButton_Filters.Text = "ToolStripButton Filters"
        Me.ToolStrip1.Items.Add(Me.ToolStripButton_Filters)
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStrip1.Items.Add(Me.ToolStripSeparator1)
        Me.ToolStripButton1_Save.Name = "ToolStripButton1_Save"
        Me.ToolStripButton1_Save.Text = "ToolStripButton1 Save"
        Me.ToolStrip1.Items.Add(Me.ToolStripButton1_Save)
        Me.ToolStripButton2_Load.Name = "ToolStripButton2_Load"
        Me.ToolStripButton2_Load.Text = "ToolStripButton2 Load"
        Me.ToolStrip1.Items.Add(Me.ToolStripButton2_Load)
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStrip1.Items.Add(Me.ToolStripSeparator3)
        Me.btn_date.Name = "btn_date"
        Me.btn_date.Text = "btn date"
        layout.Controls.Add(Me.btn_date)
        Me.DataGridViewCheckBoxColumn2.Name = "DataGridViewCheckBoxColumn2"
        Me.DataGridViewCheckBoxColumn2.HeaderText = "DataGridViewCheckBoxColumn2"
        Me.Send_Email.Columns.Add(Me.DataGridViewCheckBoxColumn2)
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.HeaderText = "DataGridViewTextBoxColumn4"
        Me.Send_Email.Columns.Add(Me.DataGridViewTextBoxColumn4)
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.HeaderText = "DataGridViewTextBoxColumn5"
        Me.Send_Email.Columns.Add(Me.DataGridViewTextBoxColumn5)
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.HeaderText = "DataGridViewTextBoxColumn6"
        Me.Send_Email.Columns.Add(Me.DataGridViewTextBoxColumn6)
        Me.Column4.Name = "Column4"
        Me.Column4.HeaderText = "Column4"
        Me.Send_Email.Columns.Add(Me.Column4)
        Me.Column1.Name = "Column1"
        Me.Column1.HeaderText = "Column1"
        Me.Send_Email.Columns.Add(Me.Column1)
        Me.Column2.Name = "Column2"
        Me.Column2.HeaderText = "Column2"
        Me.Send_Email.Columns.Add(Me.Column2)
        Me.Column3.Name = "Column3"
        Me.Column3.HeaderText = "Column3"
        Me.Send_Email.Columns.Add(Me.Column3)
        Me.Column5.Name = "Column5"
        Me.Column5.HeaderText = "Column5"
        Me.Send_Email.Columns.Add(Me.Column5)
        Me.Column6.Name = "Column6"
        Me.Column6.HeaderText = "Column6"
        Me.Send_Email.Columns.Add(Me.Column6)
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
        Me.ReadReceipt.Name = "ReadReceipt"
        Me.ReadReceipt.Text = "ReadReceipt"
        layout.Controls.Add(Me.ReadReceipt)
        Me.Signature_Label.Name = "Signature_Label"
        Me.Signature_Label.Text = "Signature Label"
        layout.Controls.Add(Me.Signature_Label)
        Me.ToolStripButton_Signature.Name = "ToolStripButton_Signature"
        Me.ToolStripButton_Signature.Text = "ToolStripButton Signature"
        Me.ToolStrip1.Items.Add(Me.ToolStripButton_Signature)
        Me.Unselect.Name = "Unselect"
        Me.Unselect.Text = "Unselect"
        layout.Controls.Add(Me.Unselect)
        Me.Select_All.Name = "Select_All"
        Me.Select_All.Text = "Select All"
        layout.Controls.Add(Me.Select_All)
        Me.btn_untag.Name = "btn_untag"
        Me.btn_untag.Text = "btn untag"
        layout.Controls.Add(Me.btn_untag)
        Me.btn_tag.Name = "btn_tag"
        Me.btn_tag.Text = "btn tag"
        layout.Controls.Add(Me.btn_tag)
        Me.Btn_Details.Name = "Btn_Details"
        Me.Btn_Details.Text = "Btn Details"
        layout.Controls.Add(Me.Btn_Details)
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Text = "ToolStripButton1"
        Me.ToolStrip1.Items.Add(Me.ToolStripButton1)
        Me.ToolStripButton_CC.Name = "ToolStripButton_CC"
        Me.ToolStripButton_CC.Text = "ToolStripButton CC"
        Me.ToolStrip1.Items.Add(Me.ToolStripButton_CC)
        Me.Controls.Add(layout)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.Controls.Add(Me.ToolStrip1)
        Me.ContextMenu_Clipboard.Name = "ContextMenu_Clipboard"
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.Name = "Email_Reminder"
        Me.Text = "Email Reminder"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
