''' <summary>
''' All Individual Group Report over everyone the selection holds: the same report as In_Group_Report, which the launcher starts under this number.
''' </summary>
Public Class All_Individual_Group_Report
    Inherits In_Group_Report
End Class
