' Email to one student's pickup people (pass1 the student id, pass3 1 online or 2 visiting, PassA the name).
Public Class Pickup_Email
    Inherits Bulk_Pickup_Email
    Dim student_id, student_mode As Integer, student_name As String

    ' Read when the form is made, just before it is shown.
    Public Sub New()
        MyBase.New()
        student_id = pass1
        student_mode = pass3
        student_name = PassA
    End Sub

    Private Sub Single_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        For Each c As Control In {Label2, Department, All_Class, Class_Active, Name_Sort, Class_Sort, chk_Duplicates} : c.Visible = False : Next
        All_Class.Checked = True
    End Sub

    Protected Overrides Sub Load_Recipients()
        Email_SMS_load_Student_Pickups(Send_Email_Grid, 2, student_id, student_mode, student_name, Pickups_Missing)
    End Sub
End Class
