''' <summary>
''' Church roster report (1101), as the personal roster report Roster_X_Personal_Report_Master.
''' </summary>
Public Class Roster_Report
    Inherits Roster_X_Personal_Report_Master
End Class
