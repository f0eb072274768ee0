' Email to one teacher (pass2 the person id), at their address.
Public Class Teacher_Email
    Inherits Bulk_Pickup_Email
    Dim person_id As Integer

    ' Read when the form is made, just before it is shown.
    Public Sub New()
        MyBase.New()
        person_id = pass2
    End Sub

    Private Sub Single_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        For Each c As Control In {Label2, Department, All_Class, Class_Active, Name_Sort, Class_Sort, chk_Duplicates} : c.Visible = False : Next
        All_Class.Checked = True
    End Sub

    Protected Overrides Sub Load_Recipients()
        Email_SMS_load_Teacher(Send_Email_Grid, 2, person_id, Pickups_Missing)
    End Sub

    Protected Overrides ReadOnly Property Send_Option As Integer
        Get
            Return 2
        End Get
    End Property
End Class
