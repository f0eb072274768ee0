' SMS to one teacher (pass2 the person id), at their mobile number.
Public Class Teacher_Sms
    Inherits Bulk_Pickup_Sms
    Dim person_id As Integer

    ' Read when the form is made, just before it is shown.
    Public Sub New()
        MyBase.New()
        person_id = pass2
    End Sub

    Private Sub Single_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Hide_Class_Choice()
        All_Class.Checked = True
    End Sub

    Protected Overrides Sub Load_Recipients()
        Email_SMS_load_Teacher(Send_Sms_Grid, 1, person_id, Pickups_Missing)
    End Sub

    Protected Overrides ReadOnly Property Send_Option As Integer
        Get
            Return 2
        End Get
    End Property
End Class
