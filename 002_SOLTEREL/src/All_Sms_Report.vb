''' <summary>
''' All Sms Report over everyone the selection holds: the same report as Sms_List_Report, which the launcher starts under this number.
''' </summary>
Public Class All_Sms_Report
    Inherits Sms_List_Report
End Class
