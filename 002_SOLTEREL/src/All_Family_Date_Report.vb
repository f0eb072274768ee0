''' <summary>
''' All Family Date Report over everyone the selection holds: the same report as Family_Dates_Report, which the launcher starts under this number.
''' </summary>
Public Class All_Family_Date_Report
    Inherits Family_Dates_Report
End Class
