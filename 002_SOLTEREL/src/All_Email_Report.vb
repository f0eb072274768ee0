''' <summary>
''' All Email Report over everyone the selection holds: the same report as Email_List_Report, which the launcher starts under this number.
''' </summary>
Public Class All_Email_Report
    Inherits Email_List_Report
End Class
