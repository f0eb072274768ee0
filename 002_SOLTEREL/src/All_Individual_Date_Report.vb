''' <summary>
''' All Individual Date Report over everyone the selection holds: the same report as Individual_Date_Report, which the launcher starts under this number.
''' </summary>
Public Class All_Individual_Date_Report
    Inherits Individual_Date_Report
End Class
