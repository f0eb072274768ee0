Partial Class Global_setup
    Inherits System.Windows.Forms.Form


    Friend WithEvents Item_list As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage10 As System.Windows.Forms.TabPage
    Friend WithEvents Title As System.Windows.Forms.Label
    Friend WithEvents Btn_help As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
    Friend WithEvents Server_Authentication As System.Windows.Forms.CheckBox
    Friend WithEvents SSL_Mode As System.Windows.Forms.CheckBox
    Friend WithEvents Auto_Port_SSL As System.Windows.Forms.CheckBox
    Friend WithEvents Mail_Password As System.Windows.Forms.TextBox
    Friend WithEvents Mail_User_Name As System.Windows.Forms.TextBox
    Friend WithEvents Email_Name As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Email_Address As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Chunking As System.Windows.Forms.CheckBox
    Friend WithEvents Label_Mode As System.Windows.Forms.Label
    Friend WithEvents Mail_Option As System.Windows.Forms.ComboBox
    Friend WithEvents Mail_Authentication As System.Windows.Forms.CheckBox
    Friend WithEvents Port As System.Windows.Forms.TextBox
    Friend WithEvents Label_port As System.Windows.Forms.Label
    Friend WithEvents Label_ssl As System.Windows.Forms.Label
    Friend WithEvents Label_Password As System.Windows.Forms.Label
    Friend WithEvents Label_Username As System.Windows.Forms.Label
    Friend WithEvents SSL_Option As System.Windows.Forms.ComboBox
    Friend WithEvents Label_delay3 As System.Windows.Forms.Label
    Friend WithEvents Email_delay_Time As System.Windows.Forms.TextBox
    Friend WithEvents Label_delay2 As System.Windows.Forms.Label
    Friend WithEvents Email_Delay_Email As System.Windows.Forms.TextBox
    Friend WithEvents Label_delay1 As System.Windows.Forms.Label
    Friend WithEvents Email_Delay As System.Windows.Forms.CheckBox
    Friend WithEvents btn_Email_Setup As System.Windows.Forms.Button
    Friend WithEvents Email_Restriction_Amount As System.Windows.Forms.TextBox
    Friend WithEvents Email_Restriction As System.Windows.Forms.CheckBox
    Friend WithEvents Label1_Restriction As System.Windows.Forms.Label
    Friend WithEvents btn_Email_Test As System.Windows.Forms.Button
    Friend WithEvents Church7 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Church6 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
End Class
