Partial Class Editor
    Inherits System.Windows.Forms.Form

    Friend WithEvents Business_Email As System.Windows.Forms.TextBox
    Friend WithEvents Business_Fax As System.Windows.Forms.TextBox
    Friend WithEvents Business_phone As System.Windows.Forms.TextBox
    Friend WithEvents Personal_Email As System.Windows.Forms.TextBox
    Friend WithEvents Mobile_Phone As System.Windows.Forms.TextBox
    Friend WithEvents Other_Surname As System.Windows.Forms.TextBox
    Friend WithEvents BirthDate As System.Windows.Forms.TextBox
    Friend WithEvents Occupation As System.Windows.Forms.ComboBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Title As System.Windows.Forms.ComboBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Preffered_Name As System.Windows.Forms.TextBox
    Friend WithEvents Gender_label As System.Windows.Forms.Label
    Friend WithEvents Gender As System.Windows.Forms.ComboBox
    Friend WithEvents Individual_Condition As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Birth_Age As System.Windows.Forms.Label
    Friend WithEvents btn_Occupation_build As System.Windows.Forms.Button
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Hidden_Business_email As System.Windows.Forms.CheckBox
    Friend WithEvents Hidden_business_fax As System.Windows.Forms.CheckBox
    Friend WithEvents Hidden_Business_phone As System.Windows.Forms.CheckBox
    Friend WithEvents Hidden_personal_email As System.Windows.Forms.CheckBox
    Friend WithEvents Hidden_personal_mobile As System.Windows.Forms.CheckBox
    Friend WithEvents Hidden_other_surname As System.Windows.Forms.CheckBox
    Friend WithEvents Hidden_Birthdate As System.Windows.Forms.CheckBox
    Friend WithEvents Hidden_Middle_name As System.Windows.Forms.CheckBox
    Friend WithEvents Hidden_preferred_name As System.Windows.Forms.CheckBox
    Friend WithEvents Hidden_Title As System.Windows.Forms.CheckBox
    Friend WithEvents Hidden_occupation As System.Windows.Forms.CheckBox
    Friend WithEvents Btn_View As System.Windows.Forms.Button
    Friend WithEvents Btn_test As System.Windows.Forms.Button
    Friend WithEvents btn_Select As System.Windows.Forms.Button
    Friend WithEvents File_created As System.Windows.Forms.TextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents File_Last_edit As System.Windows.Forms.TextBox
    Friend WithEvents Family_group_panel As System.Windows.Forms.Panel
    Friend WithEvents btn_family_group_members As System.Windows.Forms.Button
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents btn_family_group_add As System.Windows.Forms.Button
End Class
