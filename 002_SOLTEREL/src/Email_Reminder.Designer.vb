<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Email_Reminder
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
    Friend WithEvents ToolStripButton1_tracking As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton_Queue As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_Help As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripDropDownButton2 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents Speller_Switch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditUserDictionaryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Project As System.Windows.Forms.CheckedListBox
    Friend WithEvents date_label As System.Windows.Forms.Label
    Friend WithEvents start As System.Windows.Forms.ListBox
    Friend WithEvents Duty As System.Windows.Forms.CheckedListBox
    Friend WithEvents Duty_label As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Private WithEvents Send_Email As System.Windows.Forms.DataGridView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btn_Rostered As System.Windows.Forms.Button
    Friend WithEvents btn_Surname As System.Windows.Forms.Button
    Friend WithEvents btn_Given As System.Windows.Forms.Button
    Private WithEvents No_Email As System.Windows.Forms.DataGridView
    Friend WithEvents Hidden_Email As System.Windows.Forms.CheckBox
    Friend WithEvents Email_Text As TXTextControl.TextControl
    Friend WithEvents ToolStripDropDownButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents Create_and_Send As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Create_only As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Email_Button_Bar As TXTextControl.ButtonBar
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Subject As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStripButton_Filters As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton1_Save As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2_Load As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_date As System.Windows.Forms.Button
    Friend WithEvents DataGridViewCheckBoxColumn2 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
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
    Friend WithEvents ReadReceipt As System.Windows.Forms.CheckBox
    Friend WithEvents Signature_Label As System.Windows.Forms.Label
    Friend WithEvents ToolStripButton_Signature As System.Windows.Forms.ToolStripButton
    Friend WithEvents Unselect As System.Windows.Forms.Button
    Friend WithEvents Select_All As System.Windows.Forms.Button
    Friend WithEvents btn_untag As System.Windows.Forms.Button
    Friend WithEvents btn_tag As System.Windows.Forms.Button
    Friend WithEvents Btn_Details As System.Windows.Forms.Button
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton_CC As System.Windows.Forms.ToolStripButton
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
        CType(Me.Send_Email, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.No_Email, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.ContextMenu_Clipboard.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton_Close, Me.ToolStripSeparator5, Me.ToolStripSeparator4, Me.ToolStripButton1_tracking, Me.ToolStripButton_Queue, Me.ToolStripSeparator2, Me.ToolStripButton_Help, Me.ToolStripDropDownButton2, Me.ToolStripSeparator7, Me.ToolStripDropDownButton1, Me.ToolStripButton_Filters, Me.ToolStripSeparator1, Me.ToolStripButton1_Save, Me.ToolStripButton2_Load, Me.ToolStripSeparator3, Me.ToolStripButton_Signature, Me.ToolStripButton1, Me.ToolStripButton_CC})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Size = New System.Drawing.Size(956, 54)
        Me.ToolStrip1.Text = "ToolStrip1"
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
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(2, 12)
        Me.Label3.Size = New System.Drawing.Size(42, 16)
        Me.Label3.Text = "Event"
        Me.Label3.Name = "Label3"
        '
        'Project
        '
        Me.Project.CheckOnClick = True
        Me.Project.Location = New System.Drawing.Point(5, 31)
        Me.Project.Size = New System.Drawing.Size(192, 123)
        Me.Project.Name = "Project"
        '
        'date_label
        '
        Me.date_label.AutoSize = True
        Me.date_label.Location = New System.Drawing.Point(588, 12)
        Me.date_label.Size = New System.Drawing.Size(37, 16)
        Me.date_label.Text = "Date"
        Me.date_label.Name = "date_label"
        '
        'start
        '
        Me.start.Location = New System.Drawing.Point(591, 31)
        Me.start.Size = New System.Drawing.Size(349, 116)
        Me.start.Name = "start"
        '
        'Duty
        '
        Me.Duty.CheckOnClick = True
        Me.Duty.Location = New System.Drawing.Point(210, 31)
        Me.Duty.Size = New System.Drawing.Size(370, 123)
        Me.Duty.Name = "Duty"
        '
        'Duty_label
        '
        Me.Duty_label.AutoSize = True
        Me.Duty_label.Location = New System.Drawing.Point(207, 12)
        Me.Duty_label.Size = New System.Drawing.Size(35, 16)
        Me.Duty_label.Text = "Duty"
        Me.Duty_label.Name = "Duty_label"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(4, 163)
        Me.Label5.Size = New System.Drawing.Size(235, 16)
        Me.Label5.Text = "Rostered On WITH an Mobile Number"
        Me.Label5.Name = "Label5"
        '
        'Send_Email
        '
        Me.Send_Email.Location = New System.Drawing.Point(7, 184)
        Me.Send_Email.Size = New System.Drawing.Size(573, 208)
        Me.Send_Email.Name = "Send_Email"
        Me.Send_Email.AllowUserToAddRows = False
        Me.DataGridViewCheckBoxColumn2 = New System.Windows.Forms.DataGridViewCheckBoxColumn() With {.HeaderText = "Tag", .Width = 50}
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn() With {.HeaderText = "Surname"}
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn() With {.HeaderText = "Given"}
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn() With {.HeaderText = "Person_id", .Visible = False}
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn() With {.HeaderText = "Surname_id", .Visible = False}
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn() With {.HeaderText = "Date"}
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn() With {.HeaderText = "Email"}
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn() With {.HeaderText = "Email Type"}
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn() With {.HeaderText = "Family Description"}
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn() With {.HeaderText = "Event \ Duty"}
        Me.Send_Email.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewCheckBoxColumn2, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.Column4, Me.Column1, Me.Column2, Me.Column3, Me.Column5, Me.Column6})
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Project)
        Me.Panel1.Controls.Add(Me.date_label)
        Me.Panel1.Controls.Add(Me.start)
        Me.Panel1.Controls.Add(Me.Duty)
        Me.Panel1.Controls.Add(Me.Duty_label)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.btn_Rostered)
        Me.Panel1.Controls.Add(Me.btn_Surname)
        Me.Panel1.Controls.Add(Me.btn_Given)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.btn_date)
        Me.Panel1.Controls.Add(Me.Unselect)
        Me.Panel1.Controls.Add(Me.Select_All)
        Me.Panel1.Controls.Add(Me.btn_untag)
        Me.Panel1.Controls.Add(Me.btn_tag)
        Me.Panel1.Controls.Add(Me.Btn_Details)
        Me.Panel1.Location = New System.Drawing.Point(4, 82)
        Me.Panel1.Size = New System.Drawing.Size(948, 610)
        Me.Panel1.Name = "Panel1"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(588, 163)
        Me.Label2.Size = New System.Drawing.Size(213, 16)
        Me.Label2.Text = "Rostered On WITHOUT an Mobile"
        Me.Label2.Name = "Label2"
        '
        'btn_Rostered
        '
        Me.btn_Rostered.Location = New System.Drawing.Point(5, 556)
        Me.btn_Rostered.Size = New System.Drawing.Size(110, 43)
        Me.btn_Rostered.Text = "Event-Duty"
        Me.btn_Rostered.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Rostered.Name = "btn_Rostered"
        '
        'btn_Surname
        '
        Me.btn_Surname.Location = New System.Drawing.Point(5, 458)
        Me.btn_Surname.Size = New System.Drawing.Size(110, 43)
        Me.btn_Surname.Text = "Surname"
        Me.btn_Surname.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Surname.Name = "btn_Surname"
        '
        'btn_Given
        '
        Me.btn_Given.Location = New System.Drawing.Point(5, 409)
        Me.btn_Given.Size = New System.Drawing.Size(110, 43)
        Me.btn_Given.Text = "Given"
        Me.btn_Given.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Given.Name = "btn_Given"
        '
        'No_Email
        '
        Me.No_Email.Location = New System.Drawing.Point(591, 184)
        Me.No_Email.Size = New System.Drawing.Size(351, 208)
        Me.No_Email.Name = "No_Email"
        Me.No_Email.AllowUserToAddRows = False
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn() With {.HeaderText = "Surname"}
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn() With {.HeaderText = "Given"}
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn() With {.HeaderText = "Person_id", .Visible = False}
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn() With {.HeaderText = "Date"}
        Me.No_Email.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn8})
        '
        'Hidden_Email
        '
        Me.Hidden_Email.Location = New System.Drawing.Point(786, 401)
        Me.Hidden_Email.AutoSize = True
        Me.Hidden_Email.Text = "Hidden Email"
        Me.Hidden_Email.Name = "Hidden_Email"
        '
        'Email_Text
        '
        Me.Email_Text.Location = New System.Drawing.Point(121, 424)
        Me.Email_Text.Size = New System.Drawing.Size(583, 175)
        Me.Email_Text.Name = "Email_Text"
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
        Me.Create_and_Send.Text = "Send to SMS Queue then Dispatch them"
        Me.Create_and_Send.Name = "Create_and_Send"
        '
        'Create_only
        '
        Me.Create_only.Size = New System.Drawing.Size(308, 22)
        Me.Create_only.Text = "Send && Hold in SMS Queue"
        Me.Create_only.Name = "Create_only"
        '
        'Email_Button_Bar
        '
        Me.Email_Button_Bar.Dock = System.Windows.Forms.DockStyle.Top
        Me.Email_Button_Bar.Name = "Email_Button_Bar"
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'Subject
        '
        Me.Subject.Location = New System.Drawing.Point(121, 398)
        Me.Subject.Size = New System.Drawing.Size(583, 23)
        Me.Subject.Name = "Subject"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(4, 3)
        Me.Label1.Size = New System.Drawing.Size(84, 16)
        Me.Label1.Text = "Duty Display"
        Me.Label1.Name = "Label1"
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Surname"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 163
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Given"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 163
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "Rostered On"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        '
        'ToolStripButton_Filters
        '
        Me.ToolStripButton_Filters.AutoSize = False
        Me.ToolStripButton_Filters.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Filters.Text = "&Filters"
        Me.ToolStripButton_Filters.Name = "ToolStripButton_Filters"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 54)
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'ToolStripButton1_Save
        '
        Me.ToolStripButton1_Save.AutoSize = False
        Me.ToolStripButton1_Save.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton1_Save.Text = "Sa&ve"
        Me.ToolStripButton1_Save.Name = "ToolStripButton1_Save"
        '
        'ToolStripButton2_Load
        '
        Me.ToolStripButton2_Load.AutoSize = False
        Me.ToolStripButton2_Load.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton2_Load.Text = "&Load"
        Me.ToolStripButton2_Load.Name = "ToolStripButton2_Load"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 54)
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        '
        'btn_date
        '
        Me.btn_date.Location = New System.Drawing.Point(5, 507)
        Me.btn_date.Size = New System.Drawing.Size(110, 43)
        Me.btn_date.Text = "Date"
        Me.btn_date.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_date.Name = "btn_date"
        '
        'DataGridViewCheckBoxColumn2
        '
        Me.DataGridViewCheckBoxColumn2.HeaderText = "Tag"
        Me.DataGridViewCheckBoxColumn2.Width = 50
        Me.DataGridViewCheckBoxColumn2.Name = "DataGridViewCheckBoxColumn2"
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Surname"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 176
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Given"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 160
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        '
        'Column4
        '
        Me.Column4.HeaderText = "Family_id"
        Me.Column4.Name = "Column4"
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
        'Column3
        '
        Me.Column3.HeaderText = "Type"
        Me.Column3.Name = "Column3"
        '
        'Column5
        '
        Me.Column5.HeaderText = "duty_event"
        Me.Column5.Name = "Column5"
        '
        'Column6
        '
        Me.Column6.HeaderText = "Column6"
        Me.Column6.Name = "Column6"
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
        'ReadReceipt
        '
        Me.ReadReceipt.Location = New System.Drawing.Point(716, 441)
        Me.ReadReceipt.AutoSize = True
        Me.ReadReceipt.Text = "ReadReceipt"
        Me.ReadReceipt.Name = "ReadReceipt"
        '
        'Signature_Label
        '
        Me.Signature_Label.Location = New System.Drawing.Point(716, 470)
        Me.Signature_Label.AutoSize = True
        Me.Signature_Label.Text = "Signature Label"
        Me.Signature_Label.Name = "Signature_Label"
        '
        'ToolStripButton_Signature
        '
        Me.ToolStripButton_Signature.Text = "ToolStripButton Signature"
        Me.ToolStripButton_Signature.Name = "ToolStripButton_Signature"
        '
        'Unselect
        '
        Me.Unselect.Location = New System.Drawing.Point(556, 5)
        Me.Unselect.Size = New System.Drawing.Size(24, 24)
        Me.Unselect.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Unselect.Text = "Unselect"
        Me.Unselect.Name = "Unselect"
        '
        'Select_All
        '
        Me.Select_All.Location = New System.Drawing.Point(532, 5)
        Me.Select_All.Size = New System.Drawing.Size(24, 24)
        Me.Select_All.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Select_All.Text = "Select All"
        Me.Select_All.Name = "Select_All"
        '
        'btn_untag
        '
        Me.btn_untag.Location = New System.Drawing.Point(556, 159)
        Me.btn_untag.Size = New System.Drawing.Size(24, 24)
        Me.btn_untag.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_untag.Text = "btn untag"
        Me.btn_untag.Name = "btn_untag"
        '
        'btn_tag
        '
        Me.btn_tag.Location = New System.Drawing.Point(532, 159)
        Me.btn_tag.Size = New System.Drawing.Size(24, 24)
        Me.btn_tag.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_tag.Text = "btn tag"
        Me.btn_tag.Name = "btn_tag"
        '
        'Btn_Details
        '
        Me.Btn_Details.Location = New System.Drawing.Point(508, 159)
        Me.Btn_Details.Size = New System.Drawing.Size(24, 24)
        Me.Btn_Details.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Details.Text = "Btn Details"
        Me.Btn_Details.Name = "Btn_Details"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.AutoSize = False
        Me.ToolStripButton1.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton1.Text = "Birth&Date"
        Me.ToolStripButton1.Name = "ToolStripButton1"
        '
        'ToolStripButton_CC
        '
        Me.ToolStripButton_CC.Text = "ToolStripButton CC"
        Me.ToolStripButton_CC.Name = "ToolStripButton_CC"
        '
        'Email_Reminder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.Panel1.Controls.Add(Me.Send_Email)
        Me.Controls.Add(Me.Panel1)
        Me.Panel1.Controls.Add(Me.No_Email)
        Me.Panel1.Controls.Add(Me.Hidden_Email)
        Me.Panel1.Controls.Add(Me.Subject)
        Me.Panel1.Controls.Add(Me.ReadReceipt)
        Me.Panel1.Controls.Add(Me.Signature_Label)
        Me.Panel1.Controls.Add(Me.Email_Text)
        Me.Controls.Add(Me.Email_Button_Bar)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "Email_Reminder"
        Me.Text = "Email Reminder"
        CType(Me.Send_Email, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.No_Email, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ContextMenu_Clipboard.ResumeLayout(False)
        Me.ContextMenu_Clipboard.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
