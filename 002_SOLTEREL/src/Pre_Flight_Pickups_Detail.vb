' The classroom report's first dialog: the department and classes the report covers (Sign_Class_Filter,
' Sign_Class_Filter_Type, pass2), the report's other options cleared, pass1 -1 when cancelled; the
' dialog of Pre_Flight_Class2_Common.
Public Class Pre_Flight_Pickups_Detail
    Inherits Pre_Flight_Class2_Common
End Class
