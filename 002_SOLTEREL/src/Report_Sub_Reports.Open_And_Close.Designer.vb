Partial Class Report_Sub_Reports
    Inherits System.Windows.Forms.Form

    Friend WithEvents V_Scroll As System.Windows.Forms.VScrollBar
    Friend WithEvents Ruler As System.Windows.Forms.PictureBox
    Friend WithEvents Work_page As System.Windows.Forms.Panel
    Friend WithEvents H_Scroll As System.Windows.Forms.HScrollBar
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btn_object As System.Windows.Forms.Button
    Friend WithEvents btn_label As System.Windows.Forms.Button
    Friend WithEvents btn_Vline As System.Windows.Forms.Button
    Friend WithEvents btn_Hline As System.Windows.Forms.Button
    Friend WithEvents Btn_Border As System.Windows.Forms.Button
    Friend WithEvents btn_properties As System.Windows.Forms.Button
    Friend WithEvents btn_remove As System.Windows.Forms.Button
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton_Close As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_Help As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator_Alignment As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tool_send_to_front As System.Windows.Forms.ToolStripButton
    Friend WithEvents tool_send_to_back As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tool_location As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tool_Alignment As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Btn_left As System.Windows.Forms.Button
    Friend WithEvents Btn_right As System.Windows.Forms.Button
    Friend WithEvents Btn_down As System.Windows.Forms.Button
    Friend WithEvents btn_up As System.Windows.Forms.Button
    Friend WithEvents Z_Order As System.Windows.Forms.ListBox
    Friend WithEvents Available_Subs As System.Windows.Forms.CheckedListBox
    Friend WithEvents Btn_move_down As System.Windows.Forms.Button
    Friend WithEvents btn_move_up As System.Windows.Forms.Button
    Friend WithEvents Ignore_Family As System.Windows.Forms.CheckBox
    Friend WithEvents If_Data_Exists As System.Windows.Forms.CheckBox
    Friend WithEvents Refresh_button As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
End Class
