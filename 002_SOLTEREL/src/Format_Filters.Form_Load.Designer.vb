Partial Class Format_Filters
    Inherits System.Windows.Forms.Form

    Friend WithEvents List_Or_Plus As System.Windows.Forms.ListBox
    Friend WithEvents List_Or_Minus As System.Windows.Forms.ListBox
    Friend WithEvents List_And_Plus As System.Windows.Forms.ListBox
    Friend WithEvents List_And_Minus As System.Windows.Forms.ListBox
    Friend WithEvents Btn_OR_Plus As System.Windows.Forms.Button
    Friend WithEvents btn_Or_Minus As System.Windows.Forms.Button
    Friend WithEvents Btn_And_Plus As System.Windows.Forms.Button
    Friend WithEvents Btn_And_Minus As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Item_list As System.Windows.Forms.ListBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton_Close As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_English As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_Delete As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton1_Clear As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton1_Save As System.Windows.Forms.ToolStripButton

    Friend WithEvents ToolStripButton_Retrieve As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_Help As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Status As System.Windows.Forms.ListBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents in_group As System.Windows.Forms.ListBox
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Act_Ministry As System.Windows.Forms.ListBox
    Friend WithEvents TabPage12 As System.Windows.Forms.TabPage
    Friend WithEvents Pot_Ministry As System.Windows.Forms.ListBox
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents In_Date_Choice3 As System.Windows.Forms.RadioButton
    Friend WithEvents In_Date_Choice2 As System.Windows.Forms.RadioButton
    Friend WithEvents In_Date_Choice1 As System.Windows.Forms.RadioButton
    Friend WithEvents In_Date As System.Windows.Forms.ListBox
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents Flexi As System.Windows.Forms.ListBox
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage

End Class
