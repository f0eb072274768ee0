Partial Class A_Main_Email_control
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripButton3_Image As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton1_Clear As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton_Filters As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2_History As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton_test As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripDropDownButton_Toolbox As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripMenuItem_Family As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem_Groups As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_QuickDate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_Scribble As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem_Navigate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_Exit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_Manual As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolStripButton2_retrieve As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripDropDownButton2 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents Speller_Switch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EditUserDictionaryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents No_Email_address As System.Windows.Forms.CheckBox
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpContentsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpIndexToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FenviVioManualToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AboutFenviVioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Email_Letter As System.Windows.Forms.ListBox
    Friend WithEvents custom_Letter As System.Windows.Forms.CheckBox
    Friend WithEvents Personal_details As System.Windows.Forms.CheckBox
    Friend WithEvents btn_details_edit As System.Windows.Forms.Button
    Friend WithEvents Getting_Started_Menu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton1_save As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents Tool_Save_Record As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Tool_Save_As As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenu_Clipboard As System.Windows.Forms.ContextMenuStrip

End Class
