''' <summary>
''' Full asset report (1401), as Assets_Notes_Report.
''' </summary>
Public Class Assets_full_Report
    Inherits Assets_Notes_Report
End Class
