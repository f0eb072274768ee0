Partial Public Class Editor
    Inherits System.Windows.Forms.Form

    Friend WithEvents Active_list As System.Windows.Forms.ListBox
    Friend WithEvents Potential_list As System.Windows.Forms.ListBox
    Friend WithEvents Active_Image As System.Windows.Forms.PictureBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Potential_Choice As System.Windows.Forms.RadioButton
    Friend WithEvents Active_Choice As System.Windows.Forms.RadioButton
    Friend WithEvents Potential_Image As System.Windows.Forms.PictureBox
    Friend WithEvents Medical_panel As System.Windows.Forms.Panel
    Friend WithEvents Medical_Notes As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Btn_medical_add As System.Windows.Forms.Button
    Friend WithEvents Btn_medical_delete As System.Windows.Forms.Button
    Friend WithEvents Btn_medical_down As System.Windows.Forms.Button
    Friend WithEvents Btn_medical_up As System.Windows.Forms.Button
    Friend WithEvents Available_Medical As System.Windows.Forms.ListBox
    Friend WithEvents Medical_list As System.Windows.Forms.ListBox
    Friend WithEvents medical_label As System.Windows.Forms.Label
    Friend WithEvents Relationship_Panel As System.Windows.Forms.Panel
    Friend WithEvents relationship_label As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Btn_Relationship_add As System.Windows.Forms.Button
    Friend WithEvents Btn_Relationship_delete As System.Windows.Forms.Button
    Friend WithEvents Btn_Relationship_down As System.Windows.Forms.Button
    Friend WithEvents Btn_Relationship_up As System.Windows.Forms.Button
    Friend WithEvents Available_Relationship As System.Windows.Forms.ListBox
    Friend WithEvents Relationship_list As System.Windows.Forms.ListBox
    Friend WithEvents Relationship_To As System.Windows.Forms.ListBox
    Friend WithEvents Btn_Add_relationship As System.Windows.Forms.Button
    Friend WithEvents btn_relationship_jump As System.Windows.Forms.Button
    Friend WithEvents In_date_panel As System.Windows.Forms.Panel
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Btn_in_date_add As System.Windows.Forms.Button
    Friend WithEvents Btn_in_date_delete As System.Windows.Forms.Button
    Friend WithEvents Available_in_date_list As System.Windows.Forms.ListBox
    Private WithEvents In_date_list As System.Windows.Forms.DataGridView
    Friend WithEvents In_Date_Filter As System.Windows.Forms.TextBox
    Friend WithEvents date_label As System.Windows.Forms.Label
    Friend WithEvents Flexi_panel As System.Windows.Forms.Panel
    Friend WithEvents flexi_label As System.Windows.Forms.Label
End Class
