''' <summary>
''' All Family Group Report over everyone the selection holds: the same report as Family_Group_Report, which the launcher starts under this number.
''' </summary>
Public Class All_Family_Group_Report
    Inherits Family_Group_Report
End Class
