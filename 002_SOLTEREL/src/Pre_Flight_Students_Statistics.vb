' The classroom report's first dialog: the department and classes the report covers (Sign_Class_Filter,
' Sign_Class_Filter_Type, pass2), the report's other options cleared and no date filter (PassB, which
' the run dialogs read), pass1 -1 when cancelled; the dialog of Pre_Flight_Class2_Common.
Public Class Pre_Flight_Students_Statistics
    Inherits Pre_Flight_Class2_Common

    Private Sub No_Date_Filter(sender As Object, e As EventArgs) Handles Btn_Load.Click
        PassB = ""
    End Sub
End Class
