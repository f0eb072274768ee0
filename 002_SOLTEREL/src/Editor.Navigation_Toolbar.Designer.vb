Partial Class Editor
    Inherits System.Windows.Forms.Form

    Friend WithEvents btn_family_group_delete As Button
    Friend WithEvents btn_family_group_down As Button
    Friend WithEvents btn_family_group_up As Button
    Friend WithEvents Available_Family_group As System.Windows.Forms.ListBox
    Friend WithEvents Family_group_list As System.Windows.Forms.ListBox
    Friend WithEvents Family_date_Panel As System.Windows.Forms.Panel
    Friend WithEvents btn_family_date_members As System.Windows.Forms.Button
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents family_date_label As System.Windows.Forms.Label
    Friend WithEvents Family_Date_Filter As System.Windows.Forms.TextBox
    Private WithEvents Family_date_list As System.Windows.Forms.DataGridView
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Btn_family_date_add As System.Windows.Forms.Button
    Friend WithEvents Btn_family_date_delete As System.Windows.Forms.Button
    Friend WithEvents Available_family_date_list As System.Windows.Forms.ListBox
    Friend WithEvents Event_date_panel As System.Windows.Forms.Panel
    Friend WithEvents Btn_Family_event_new As System.Windows.Forms.Button
    Friend WithEvents Btn_Family_event_delete As System.Windows.Forms.Button
    Friend WithEvents Btn_Family_event_down As System.Windows.Forms.Button
    Friend WithEvents Btn_Family_event_up As System.Windows.Forms.Button
    Friend WithEvents event_label As System.Windows.Forms.Label
    Friend WithEvents family_event_Filter As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Other_contact_Panel As System.Windows.Forms.Panel
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Other_contacts_label As System.Windows.Forms.Label
    Friend WithEvents btn_other_contact_new As System.Windows.Forms.Button
    Friend WithEvents btn_other_contact_delete As System.Windows.Forms.Button
    Friend WithEvents btn_other_contact_down As System.Windows.Forms.Button
    Friend WithEvents btn_other_contact_up As System.Windows.Forms.Button
    Private WithEvents Other_Contacts As System.Windows.Forms.DataGridView
    Private WithEvents family_event As DataGridView
    Friend WithEvents Visitation_panel As System.Windows.Forms.Panel
    Friend WithEvents visitation_label As System.Windows.Forms.Label
    Friend WithEvents btn_visitation_new As System.Windows.Forms.Button
    Friend WithEvents btn_visitation_delete As System.Windows.Forms.Button
    Friend WithEvents btn_visitation_down As System.Windows.Forms.Button
    Friend WithEvents btn_visitation_up As System.Windows.Forms.Button
    Private WithEvents visitation_list As System.Windows.Forms.DataGridView
    Friend WithEvents Address_panel As System.Windows.Forms.Panel

End Class
