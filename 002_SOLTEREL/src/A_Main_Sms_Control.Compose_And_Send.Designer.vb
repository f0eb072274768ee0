Partial Class A_Main_Sms_Control
    Inherits System.Windows.Forms.Form

    Friend WithEvents label_Total_tag_txt As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Label_total_txt_To_send As Label
    Friend WithEvents Label_tracking_txt_To_send As Label
    Friend WithEvents Label_people_txt_To_send As Label
    Friend WithEvents Label_people_cost As Label
    Friend WithEvents Label_tag_cost As Label
    Friend WithEvents LineShape5 As PowerPacks.LineShape
    Friend WithEvents LineShape4 As PowerPacks.LineShape
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents ShapeContainer2 As PowerPacks.ShapeContainer
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents Label_cost_per_txt As Label
    Friend WithEvents Label_Txt_available As Label
    Friend WithEvents Label_Available_Credit As Label
    Friend WithEvents Label_label_cost As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents ToolStripButton1_achive As ToolStripButton
    Friend WithEvents ToolStripSeparator6 As ToolStripSeparator
    Friend WithEvents btn_account As Button
    Friend WithEvents No_Connection As Label
    Friend WithEvents connection_established As Label
    Friend WithEvents Timer2 As Timer
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents FileToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_Scribble As ToolStripMenuItem
End Class
