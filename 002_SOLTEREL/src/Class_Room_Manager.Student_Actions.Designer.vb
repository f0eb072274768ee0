Partial Class Class_Room_Manager
    Inherits System.Windows.Forms.Form

    Friend WithEvents Report_tree As System.Windows.Forms.TreeView
    Friend WithEvents Preview_Report As System.Windows.Forms.PictureBox
    Friend WithEvents Preview_Background As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStripButton_Load As System.Windows.Forms.ToolStripButton
    Friend WithEvents Btn_Email_Parent As System.Windows.Forms.Button
    Friend WithEvents btn_Sms_Parent As System.Windows.Forms.Button
    Friend WithEvents ToolStripDrop_Contact As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripMenuItem_Send_SMS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_Send_Email As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btn_Pickup_Details As System.Windows.Forms.Button
    Friend WithEvents btn_Student_Properties As System.Windows.Forms.Button
    Friend WithEvents Student_Button_Panel As System.Windows.Forms.Panel
    Friend WithEvents Video_panel As System.Windows.Forms.Panel
    Friend WithEvents Image_Preview As System.Windows.Forms.PictureBox
    Friend WithEvents btn_Teachers As System.Windows.Forms.Button
    Friend WithEvents Preview_image As System.Windows.Forms.PictureBox
    Friend WithEvents Btn_Add_link As System.Windows.Forms.Button
    Friend WithEvents Alert_label As System.Windows.Forms.Label
    Friend WithEvents Btn_Delete As System.Windows.Forms.Button
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RemoveDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RemoveStudentsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RemovePickupPeopleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RemoveClassStudentsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ManageClassByStudentClassToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripDropDownButton_New As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton_Sign_In_Out As System.Windows.Forms.ToolStripButton
    Friend WithEvents RemoveStudentsSignInOutRecordsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Notes_label As System.Windows.Forms.Label
    Friend WithEvents Student_Notes As System.Windows.Forms.TextBox
    Friend WithEvents RemoveTeacherToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SMSTeachersToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SMSStudentsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EmailPickupsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EmailTeachersToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EmailToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton_format As System.Windows.Forms.ToolStripButton
    Friend WithEvents Department_Label As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CtreateATeacherToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
