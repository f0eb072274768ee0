''' <summary>
''' All Status Report over everyone the selection holds: the same report as Status_Report, which the launcher starts under this number.
''' </summary>
Public Class All_Status_Report
    Inherits Status_Report
End Class
