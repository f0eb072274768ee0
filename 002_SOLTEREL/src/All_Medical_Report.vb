''' <summary>
''' All Medical Report over everyone the selection holds: the same report as Medical_Report, which the launcher starts under this number.
''' </summary>
Public Class All_Medical_Report
    Inherits Medical_Report
End Class
