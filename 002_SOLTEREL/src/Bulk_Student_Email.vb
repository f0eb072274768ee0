' Email to the class students themselves (their own addresses).
Public Class Bulk_Student_Email
    Inherits Bulk_Pickup_Email

    Protected Overrides Sub Load_Recipients()
        Email_SMS_load_Class_Students_Address(Send_Email_Grid, 2, chk_Duplicates.Checked, Pickups_Missing, missing_label, Name_Sort)
    End Sub
End Class
