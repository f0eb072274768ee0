''' <summary>
''' Duty ordered by person with contact details (1112), as Duty_Order_By_Person_Report.
''' </summary>
Public Class Duty_Order_By_Person_Report_With_Details
    Inherits Duty_Order_By_Person_Report
End Class
