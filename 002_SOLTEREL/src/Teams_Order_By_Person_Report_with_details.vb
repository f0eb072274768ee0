''' <summary>
''' Teams ordered by person with contact details (1113), as Teams_Order_By_Person_Report, with each person's contact
''' details under their name, as Duty_Order_By_Person_Report_With_Details prints them.
''' </summary>
Public Class Teams_Order_By_Person_Report_with_details
    Inherits Teams_Order_By_Person_Report

    Public Sub New()
        Duty_Order_By_Person_Report_With_Details.Add_Contacts(Me)
    End Sub
End Class
