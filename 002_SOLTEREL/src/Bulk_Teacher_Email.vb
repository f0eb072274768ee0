' Email to the class teachers (grid layout 2 of Pickup_Plus_Bulk_Email_Create).
Public Class Bulk_Teacher_Email
    Inherits Bulk_Pickup_Email

    Protected Overrides Sub Load_Recipients()
        Email_SMS_load_Class_Teacher(Send_Email_Grid, 2, chk_Duplicates.Checked, Pickups_Missing, missing_label, Name_Sort)
    End Sub

    Protected Overrides ReadOnly Property Send_Option As Integer
        Get
            Return 2
        End Get
    End Property
End Class
