' The classroom report's first dialog: the department and classes the report covers (Sign_Class_Filter,
' Sign_Class_Filter_Type, pass2), the report's other options cleared, no date filter (PassB, which
' the run dialogs read) and every sign-in date (PassC, the condition the status run puts after its
' Where), pass1 -1 when cancelled; the dialog of Pre_Flight_Class2_Common.
Public Class Pre_Flight_Students_Records
    Inherits Pre_Flight_Class2_Common

    Private Sub No_Date_Filter(sender As Object, e As EventArgs) Handles Btn_Load.Click
        PassB = ""
        PassC = "[Sign_Date] Is Not Null"
    End Sub
End Class
