Partial Class Make_Booking
    Inherits System.Windows.Forms.Form

    Friend WithEvents Btn_Book As System.Windows.Forms.Button
    Friend WithEvents Btn_help As System.Windows.Forms.Button
    Friend WithEvents Room_list As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Event_List As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Administrator_List As System.Windows.Forms.ComboBox
    Friend WithEvents Booking_Date As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Booking_Time As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Booking_Period As System.Windows.Forms.DateTimePicker
    Friend WithEvents Btn_Add_Administrator As System.Windows.Forms.Button
    Friend WithEvents Btn_Add_Event As System.Windows.Forms.Button
    Friend WithEvents Btn_Add_Room As System.Windows.Forms.Button
    Friend WithEvents Btn_Default_Time As System.Windows.Forms.Button
    Friend WithEvents Btn_Default_Period As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Contact_Surname As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Contact_Phone As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Contact_Mobile As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Contact_Email As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Contact_Notes As System.Windows.Forms.TextBox
    Friend WithEvents Btn_Find_People As System.Windows.Forms.Button
    Friend WithEvents Btn_Booking_Pattern As System.Windows.Forms.Button
    Friend WithEvents Btn_check_Conflict As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Finished_Time As System.Windows.Forms.Label
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents Date_Book As System.Windows.Forms.RadioButton
    Friend WithEvents Pattern_Book1 As System.Windows.Forms.RadioButton
    Friend WithEvents Pattern1_panel As System.Windows.Forms.Panel
    Friend WithEvents Bk5 As System.Windows.Forms.CheckBox
    Friend WithEvents Bk4 As System.Windows.Forms.CheckBox
    Friend WithEvents Bk3 As System.Windows.Forms.CheckBox
    Friend WithEvents Bk2 As System.Windows.Forms.CheckBox
    Friend WithEvents Bk1 As System.Windows.Forms.CheckBox
End Class
