' SMS to the class students themselves (their own mobile numbers).
Public Class Bulk_Student_Sms
    Inherits Bulk_Pickup_Sms

    Protected Overrides Sub Load_Recipients()
        Email_SMS_load_Class_Students_Address(Send_Sms_Grid, 1, chk_Duplicates.Checked, Pickups_Missing, missing_label, Name_Sort)
    End Sub
End Class
