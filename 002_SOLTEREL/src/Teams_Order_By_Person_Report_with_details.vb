''' <summary>
''' Teams ordered by person with contact details (1113), as Teams_Order_By_Person_Report.
''' </summary>
Public Class Teams_Order_By_Person_Report_with_details
    Inherits Teams_Order_By_Person_Report
End Class
