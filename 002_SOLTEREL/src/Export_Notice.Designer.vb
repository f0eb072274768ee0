<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Export_Notice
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

    Friend WithEvents Notes_Button_Bar As TXTextControl.ButtonBar
    Friend WithEvents ToolStrip3 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton_Close As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_Print As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton_Search As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripDropDownButton2 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents Speller_Switch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditUserDictionaryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripDropDownButton_colour As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents TextColourToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextBackgroundColourToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton3_Cut As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton1_Copy As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton_Paste As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_Help As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3_Image As System.Windows.Forms.ToolStripButton
    Private WithEvents Text_Notes As TXTextControl.TextControl
    Friend WithEvents ToolStripButton_Clear As System.Windows.Forms.ToolStripButton
    Friend WithEvents RulerBar1 As TXTextControl.RulerBar
    Friend WithEvents ContextMenu_Clipboard As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Context_Cut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Context_Copy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Context_Paste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Context_Undo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Context_Redo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Context_Search As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Context_Colour As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Context_Background As System.Windows.Forms.ToolStripMenuItem
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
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
        Me.ContextMenu_Clipboard = New System.Windows.Forms.ContextMenuStrip(Me.components)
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
        Me.ToolStrip3.SuspendLayout()
        Me.ContextMenu_Clipboard.SuspendLayout()
        Me.SuspendLayout()
        '
        'Notes_Button_Bar
        '
        Me.Notes_Button_Bar.Dock = System.Windows.Forms.DockStyle.Top
        Me.Notes_Button_Bar.Name = "Notes_Button_Bar"
        '
        'ToolStrip3
        '
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton_Close, Me.ToolStripSeparator11, Me.ToolStripButton_Print, Me.ToolStripButton_Search, Me.ToolStripDropDownButton2, Me.ToolStripDropDownButton_colour, Me.ToolStripButton3_Cut, Me.ToolStripButton1_Copy, Me.ToolStripButton_Paste, Me.ToolStripSeparator3, Me.ToolStripButton_Help, Me.ToolStripButton3_Image, Me.ToolStripButton_Clear})
        Me.ToolStrip3.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip3.Size = New System.Drawing.Size(849, 54)
        Me.ToolStrip3.Text = "ToolStrip3"
        Me.ToolStrip3.Name = "ToolStrip3"
        '
        'ToolStripButton_Close
        '
        Me.ToolStripButton_Close.AutoSize = False
        Me.ToolStripButton_Close.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Close.Text = "&Close"
        Me.ToolStripButton_Close.Name = "ToolStripButton_Close"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 54)
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        '
        'ToolStripButton_Print
        '
        Me.ToolStripButton_Print.AutoSize = False
        Me.ToolStripButton_Print.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Print.Text = "P&rint"
        Me.ToolStripButton_Print.Name = "ToolStripButton_Print"
        '
        'ToolStripButton_Search
        '
        Me.ToolStripButton_Search.Text = "ToolStripButton Search"
        Me.ToolStripButton_Search.Name = "ToolStripButton_Search"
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
        'ToolStripDropDownButton_colour
        '
        Me.ToolStripDropDownButton_colour.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TextColourToolStripMenuItem, Me.TextBackgroundColourToolStripMenuItem, Me.ToolStripSeparator14})
        Me.ToolStripDropDownButton_colour.Text = "ToolStripDropDownButton colour"
        Me.ToolStripDropDownButton_colour.Name = "ToolStripDropDownButton_colour"
        '
        'TextColourToolStripMenuItem
        '
        Me.TextColourToolStripMenuItem.Text = "TextColourToolStripMenuItem"
        Me.TextColourToolStripMenuItem.Name = "TextColourToolStripMenuItem"
        '
        'TextBackgroundColourToolStripMenuItem
        '
        Me.TextBackgroundColourToolStripMenuItem.Text = "TextBackgroundColourToolStripMenuItem"
        Me.TextBackgroundColourToolStripMenuItem.Name = "TextBackgroundColourToolStripMenuItem"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(6, 54)
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        '
        'ToolStripButton3_Cut
        '
        Me.ToolStripButton3_Cut.Text = "ToolStripButton3 Cut"
        Me.ToolStripButton3_Cut.Name = "ToolStripButton3_Cut"
        '
        'ToolStripButton1_Copy
        '
        Me.ToolStripButton1_Copy.Text = "ToolStripButton1 Copy"
        Me.ToolStripButton1_Copy.Name = "ToolStripButton1_Copy"
        '
        'ToolStripButton_Paste
        '
        Me.ToolStripButton_Paste.Text = "ToolStripButton Paste"
        Me.ToolStripButton_Paste.Name = "ToolStripButton_Paste"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 54)
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        '
        'ToolStripButton_Help
        '
        Me.ToolStripButton_Help.AutoSize = False
        Me.ToolStripButton_Help.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Help.Text = "&Help"
        Me.ToolStripButton_Help.Name = "ToolStripButton_Help"
        '
        'ToolStripButton3_Image
        '
        Me.ToolStripButton3_Image.Text = "ToolStripButton3 Image"
        Me.ToolStripButton3_Image.Name = "ToolStripButton3_Image"
        '
        'Text_Notes
        '
        Me.Text_Notes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Text_Notes.Name = "Text_Notes"
        '
        'ToolStripButton_Clear
        '
        Me.ToolStripButton_Clear.Text = "ToolStripButton Clear"
        Me.ToolStripButton_Clear.Name = "ToolStripButton_Clear"
        '
        'RulerBar1
        '
        Me.RulerBar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.RulerBar1.Name = "RulerBar1"
        '
        'ContextMenu_Clipboard
        '
        Me.ContextMenu_Clipboard.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Context_Cut, Me.Context_Copy, Me.Context_Paste, Me.ToolStripSeparator2, Me.Context_Undo, Me.Context_Redo, Me.ToolStripSeparator4, Me.Context_Search, Me.Context_Colour, Me.Context_Background})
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
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 54)
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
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
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 54)
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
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
        'Export_Notice
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 650)
        Me.Controls.Add(Me.Text_Notes)
        Me.Controls.Add(Me.Notes_Button_Bar)
        Me.Controls.Add(Me.RulerBar1)
        Me.Controls.Add(Me.ToolStrip3)
        Me.Name = "Export_Notice"
        Me.Tag = "54"
        Me.Text = "Export Notice"
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        Me.ContextMenu_Clipboard.ResumeLayout(False)
        Me.ContextMenu_Clipboard.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
