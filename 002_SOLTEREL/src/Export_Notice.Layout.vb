' Layout of Export_Notice: the files declare its controls but hold no InitializeComponent.
Partial Public Class Export_Notice
    ''' <summary>Makes the controls that this form's code uses and lays them out plainly: the strips at the
    ''' top and bottom, the other controls one after another in a scrolling panel (the files hold no
    ''' layout for this form).</summary>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.SuspendLayout()
        Dim layout As New System.Windows.Forms.FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoScroll = True, .Name = "Layout_Panel"}
        Me.Notes_Button_Bar = New TXTextControl.ButtonBar()
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton_Close = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Print = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_Search = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripDropDownButton2 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.Speller_Switch = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditUserDictionaryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripDropDownButton_colour = New System.Windows.Forms.ToolStripDropDownButton()
        Me.TextColourToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TextBackgroundColourToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton3_Cut = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1_Copy = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_Paste = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Help = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3_Image = New System.Windows.Forms.ToolStripButton()
        Me.Text_Notes = New TXTextControl.TextControl()
        Me.ToolStripButton_Clear = New System.Windows.Forms.ToolStripButton()
        Me.RulerBar1 = New TXTextControl.RulerBar()
        Me.ContextMenu_Clipboard = New System.Windows.Forms.ContextMenuStrip()
        Me.Context_Cut = New System.Windows.Forms.ToolStripMenuItem()
        Me.Context_Copy = New System.Windows.Forms.ToolStripMenuItem()
        Me.Context_Paste = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.Context_Undo = New System.Windows.Forms.ToolStripMenuItem()
        Me.Context_Redo = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.Context_Search = New System.Windows.Forms.ToolStripMenuItem()
        Me.Context_Colour = New System.Windows.Forms.ToolStripMenuItem()
        Me.Context_Background = New System.Windows.Forms.ToolStripMenuItem()
        Me.Notes_Button_Bar.Name = "Notes_Button_Bar"
        Me.Notes_Button_Bar.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Notes_Button_Bar)
        Me.ToolStripButton_Close.Name = "ToolStripButton_Close"
        Me.ToolStripButton_Close.Text = "ToolStripButton Close"
        Me.ToolStrip3.Items.Add(Me.ToolStripButton_Close)
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStrip3.Items.Add(Me.ToolStripSeparator11)
        Me.ToolStripButton_Print.Name = "ToolStripButton_Print"
        Me.ToolStripButton_Print.Text = "ToolStripButton Print"
        Me.ToolStrip3.Items.Add(Me.ToolStripButton_Print)
        Me.ToolStripButton_Search.Name = "ToolStripButton_Search"
        Me.ToolStripButton_Search.Text = "ToolStripButton Search"
        Me.ToolStrip3.Items.Add(Me.ToolStripButton_Search)
        Me.ToolStripDropDownButton2.Name = "ToolStripDropDownButton2"
        Me.ToolStripDropDownButton2.Text = "ToolStripDropDownButton2"
        Me.ToolStrip3.Items.Add(Me.ToolStripDropDownButton2)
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
        Me.ToolStrip3.Items.Add(Me.ToolStripDropDownButton_colour)
        Me.TextColourToolStripMenuItem.Name = "TextColourToolStripMenuItem"
        Me.TextColourToolStripMenuItem.Text = "TextColourToolStripMenuItem"
        Me.ToolStripDropDownButton_colour.DropDownItems.Add(Me.TextColourToolStripMenuItem)
        Me.TextBackgroundColourToolStripMenuItem.Name = "TextBackgroundColourToolStripMenuItem"
        Me.TextBackgroundColourToolStripMenuItem.Text = "TextBackgroundColourToolStripMenuItem"
        Me.ToolStripDropDownButton_colour.DropDownItems.Add(Me.TextBackgroundColourToolStripMenuItem)
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripDropDownButton_colour.DropDownItems.Add(Me.ToolStripSeparator14)
        Me.ToolStripButton3_Cut.Name = "ToolStripButton3_Cut"
        Me.ToolStripButton3_Cut.Text = "ToolStripButton3 Cut"
        Me.ToolStrip3.Items.Add(Me.ToolStripButton3_Cut)
        Me.ToolStripButton1_Copy.Name = "ToolStripButton1_Copy"
        Me.ToolStripButton1_Copy.Text = "ToolStripButton1 Copy"
        Me.ToolStrip3.Items.Add(Me.ToolStripButton1_Copy)
        Me.ToolStripButton_Paste.Name = "ToolStripButton_Paste"
        Me.ToolStripButton_Paste.Text = "ToolStripButton Paste"
        Me.ToolStrip3.Items.Add(Me.ToolStripButton_Paste)
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStrip3.Items.Add(Me.ToolStripSeparator3)
        Me.ToolStripButton_Help.Name = "ToolStripButton_Help"
        Me.ToolStripButton_Help.Text = "ToolStripButton Help"
        Me.ToolStrip3.Items.Add(Me.ToolStripButton_Help)
        Me.ToolStripButton3_Image.Name = "ToolStripButton3_Image"
        Me.ToolStripButton3_Image.Text = "ToolStripButton3 Image"
        Me.ToolStrip3.Items.Add(Me.ToolStripButton3_Image)
        Me.Text_Notes.Name = "Text_Notes"
        Me.Text_Notes.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Text_Notes)
        Me.ToolStripButton_Clear.Name = "ToolStripButton_Clear"
        Me.ToolStripButton_Clear.Text = "ToolStripButton Clear"
        Me.ToolStrip3.Items.Add(Me.ToolStripButton_Clear)
        Me.RulerBar1.Name = "RulerBar1"
        layout.Controls.Add(Me.RulerBar1)
        Me.Context_Cut.Name = "Context_Cut"
        Me.Context_Cut.Text = "Context Cut"
        Me.ContextMenu_Clipboard.Items.Add(Me.Context_Cut)
        Me.Context_Copy.Name = "Context_Copy"
        Me.Context_Copy.Text = "Context Copy"
        Me.ContextMenu_Clipboard.Items.Add(Me.Context_Copy)
        Me.Context_Paste.Name = "Context_Paste"
        Me.Context_Paste.Text = "Context Paste"
        Me.ContextMenu_Clipboard.Items.Add(Me.Context_Paste)
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStrip3.Items.Add(Me.ToolStripSeparator2)
        Me.Context_Undo.Name = "Context_Undo"
        Me.Context_Undo.Text = "Context Undo"
        Me.ContextMenu_Clipboard.Items.Add(Me.Context_Undo)
        Me.Context_Redo.Name = "Context_Redo"
        Me.Context_Redo.Text = "Context Redo"
        Me.ContextMenu_Clipboard.Items.Add(Me.Context_Redo)
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStrip3.Items.Add(Me.ToolStripSeparator4)
        Me.Context_Search.Name = "Context_Search"
        Me.Context_Search.Text = "Context Search"
        Me.ContextMenu_Clipboard.Items.Add(Me.Context_Search)
        Me.Context_Colour.Name = "Context_Colour"
        Me.Context_Colour.Text = "Context Colour"
        Me.ContextMenu_Clipboard.Items.Add(Me.Context_Colour)
        Me.Context_Background.Name = "Context_Background"
        Me.Context_Background.Text = "Context Background"
        Me.ContextMenu_Clipboard.Items.Add(Me.Context_Background)
        Me.Controls.Add(layout)
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.Controls.Add(Me.ToolStrip3)
        Me.ContextMenu_Clipboard.Name = "ContextMenu_Clipboard"
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.Name = "Export_Notice"
        Me.Text = "Export Notice"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
