''' <summary>
''' Expired items (905), as ChildSafe_Analysis_Report.
''' </summary>
Public Class ChildSafe_Build_Expired_Report
    Inherits ChildSafe_Analysis_Report
End Class
