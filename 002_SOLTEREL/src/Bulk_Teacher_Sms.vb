' SMS to the class teachers (grid layout 2 of Pickup_Plus_Bulk_SMS_Create).
Public Class Bulk_Teacher_Sms
    Inherits Bulk_Pickup_Sms

    Protected Overrides Sub Load_Recipients()
        Email_SMS_load_Class_Teacher(Send_Sms_Grid, 1, chk_Duplicates.Checked, Pickups_Missing, missing_label, Name_Sort)
    End Sub

    Protected Overrides ReadOnly Property Send_Option As Integer
        Get
            Return 2
        End Get
    End Property
End Class
