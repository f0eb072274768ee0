Partial Class Roll
    Inherits System.Windows.Forms.Form

    Friend WithEvents Preview_Report As System.Windows.Forms.PictureBox
    Friend WithEvents Preview_Background As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Item_list As System.Windows.Forms.ListBox
    Friend WithEvents ToolStripButton1_save As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton1_Update As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_format As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton_Sort As System.Windows.Forms.ToolStripButton
    Friend WithEvents entry_Panel As System.Windows.Forms.Panel
    Friend WithEvents with_none As System.Windows.Forms.ListBox
    Friend WithEvents with_att As System.Windows.Forms.ListBox
    Friend WithEvents Visitors_grid As System.Windows.Forms.DataGridView
    Friend WithEvents Btn_Date_Notes As System.Windows.Forms.Button
    Friend WithEvents btn_Barcode As System.Windows.Forms.Button
    Friend WithEvents btn_keys As System.Windows.Forms.Button
    Friend WithEvents btn_Mouse As System.Windows.Forms.Button
    Friend WithEvents family1 As System.Windows.Forms.Button
    Friend WithEvents attendance As System.Windows.Forms.CheckedListBox
    Friend WithEvents Speed_find As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Append_records As System.Windows.Forms.CheckBox
    Friend WithEvents family10 As System.Windows.Forms.Button
    Friend WithEvents family9 As System.Windows.Forms.Button
    Friend WithEvents family8 As System.Windows.Forms.Button
    Friend WithEvents family7 As System.Windows.Forms.Button
    Friend WithEvents family6 As System.Windows.Forms.Button
    Friend WithEvents family5 As System.Windows.Forms.Button
    Friend WithEvents family4 As System.Windows.Forms.Button
    Friend WithEvents family3 As System.Windows.Forms.Button
    Friend WithEvents family2 As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents current_Edit_date As System.Windows.Forms.Label
    Friend WithEvents without_total As System.Windows.Forms.Label
    Friend WithEvents with_total As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Data_panel As System.Windows.Forms.Panel
    Friend WithEvents Visitor_Filter As System.Windows.Forms.TextBox
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_transfer As System.Windows.Forms.ToolStripButton
    Friend WithEvents Exit_focus As System.Windows.Forms.TextBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents family_portrait As System.Windows.Forms.PictureBox
    Friend WithEvents Portrait_background As System.Windows.Forms.PictureBox


End Class
