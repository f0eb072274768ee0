Partial Class A_Main_Sms_Control
    Inherits System.Windows.Forms.Form

    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents manual_group As GroupBox
    Friend WithEvents Other_Surname As CheckBox
    Friend WithEvents Hidden_Sms As CheckBox
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents btn_edit As Button
    Private WithEvents Sms_List As DataGridView
    Friend WithEvents btn_List As Button
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents Timer1 As System.Windows.Forms.Timer

    Friend WithEvents Label_Label_Characters As Label
    Friend WithEvents label_label_Txt As Label
    Friend WithEvents label_Total_Cost As Label
    Friend WithEvents label_Txt As Label
    Friend WithEvents Label_Characters As Label
    Friend WithEvents label_Tagged_txt As Label
    Friend WithEvents label_Tracking_txt As Label
    Friend WithEvents Label3 As Label
End Class
