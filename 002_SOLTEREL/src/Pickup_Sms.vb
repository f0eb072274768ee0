' SMS to one student's pickup people (pass1 the student id, pass3 1 online or 2 visiting, PassA the name).
Public Class Pickup_Sms
    Inherits Bulk_Pickup_Sms
    Dim student_id, student_mode As Integer, student_name As String

    ' Read when the form is made, just before it is shown.
    Public Sub New()
        MyBase.New()
        student_id = pass1
        student_mode = pass3
        student_name = PassA
    End Sub

    Private Sub Single_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Hide_Class_Choice()
        All_Class.Checked = True
    End Sub

    Protected Overrides Sub Load_Recipients()
        Email_SMS_load_Student_Pickups(Send_Sms_Grid, 1, student_id, student_mode, student_name, Pickups_Missing)
    End Sub
End Class
