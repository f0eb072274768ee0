''' <summary>
''' All Ministry Report over everyone the selection holds: the same report as Ministry_Report, which the launcher starts under this number.
''' </summary>
Public Class All_Ministry_Report
    Inherits Ministry_Report
End Class
