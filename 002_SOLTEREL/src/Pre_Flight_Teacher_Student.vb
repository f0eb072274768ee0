' The classroom report's first dialog: the department and classes the report covers (Sign_Class_Filter,
' Sign_Class_Filter_Type, pass2), the report's other options cleared, no date filter (PassB, which
' the run dialogs read) and pass9 1, which has Pre_Flight_Teachers_1_Run keep each teacher's class,
' whose students the report lists under the teacher; pass1 -1 when cancelled; the dialog of
' Pre_Flight_Class2_Common.
Public Class Pre_Flight_Teacher_Student
    Inherits Pre_Flight_Class2_Common

    Private Sub No_Date_Filter(sender As Object, e As EventArgs) Handles Btn_Load.Click
        PassB = ""
        pass9 = 1
    End Sub
End Class
