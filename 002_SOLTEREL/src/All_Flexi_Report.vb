''' <summary>
''' All Flexi Report over everyone the selection holds: the same report as Flexi_Report, which the launcher starts under this number.
''' </summary>
Public Class All_Flexi_Report
    Inherits Flexi_Report
End Class
