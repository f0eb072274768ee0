Partial Class Format_Filters
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    Friend WithEvents Fm_Group As System.Windows.Forms.ListBox
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents Fm_Date As System.Windows.Forms.ListBox
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents Occupation As System.Windows.Forms.ListBox
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents Suburb As System.Windows.Forms.ListBox
    Friend WithEvents TabPage10 As System.Windows.Forms.TabPage
    Friend WithEvents Medical As System.Windows.Forms.ListBox
    Friend WithEvents TabPage11 As System.Windows.Forms.TabPage
    Friend WithEvents Relationship As System.Windows.Forms.ListBox
    Friend WithEvents TabPage13 As System.Windows.Forms.TabPage
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents In_Condition As System.Windows.Forms.ListBox
    Friend WithEvents In_Deceased As System.Windows.Forms.CheckBox
    Friend WithEvents In_Contacts As System.Windows.Forms.CheckBox
    Friend WithEvents In_Archive As System.Windows.Forms.CheckBox
    Friend WithEvents In_Prospect As System.Windows.Forms.CheckBox
    Friend WithEvents In_Privacy As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents In_Active As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage14 As System.Windows.Forms.TabPage
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents fam_condition As System.Windows.Forms.ListBox
    Friend WithEvents Fam_Archive As System.Windows.Forms.CheckBox
    Friend WithEvents Fam_Prospect As System.Windows.Forms.CheckBox
    Friend WithEvents Fam_Privacy As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Fam_Active As System.Windows.Forms.CheckBox
    Friend WithEvents Title As System.Windows.Forms.Label
    Friend WithEvents Fam_Date_Choice3 As System.Windows.Forms.RadioButton
    Friend WithEvents Fam_Date_Choice2 As System.Windows.Forms.RadioButton
    Friend WithEvents Fam_Date_Choice1 As System.Windows.Forms.RadioButton
    Friend WithEvents Flexi_Items As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Flexi_Choice3 As System.Windows.Forms.RadioButton
    Friend WithEvents Flexi_Choice2 As System.Windows.Forms.RadioButton
    Friend WithEvents Flexi_Choice1 As System.Windows.Forms.RadioButton
    Friend WithEvents medical_choice3 As RadioButton
    Friend WithEvents medical_choice2 As RadioButton
    Friend WithEvents medical_choice1 As RadioButton
    Friend WithEvents TabPage15 As TabPage
    Friend WithEvents Sms_list As System.Windows.Forms.ListBox
    Friend WithEvents TabPage16 As System.Windows.Forms.TabPage
    Friend WithEvents Email_list As System.Windows.Forms.ListBox
    Friend WithEvents ToolStripButton_Load_now As System.Windows.Forms.ToolStripButton
    Friend WithEvents btn_data As Button
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
#End Region
End Class
