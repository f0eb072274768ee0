''' <summary>
''' All Relationship Report over everyone the selection holds: the same report as Relationship_Report, which the launcher starts under this number.
''' </summary>
Public Class All_Relationship_Report
    Inherits Relationship_Report
End Class
