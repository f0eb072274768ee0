''' <summary>
''' Teams ordered by person with contact details (1113), as Teams_Order_By_Person_Report, with each person's contact
''' details under their name, as Duty_Order_By_Person_Report_With_Details prints them.
''' </summary>
Public Class Teams_Order_By_Person_Report_with_details
    Inherits Teams_Order_By_Person_Report

    Private ReadOnly Contacts As New GrapeCity.ActiveReports.SectionReportModel.TextBox With {.Name = "Contacts", .Left = 0, .Top = 0.1968504!, .Width = 2.87!, .Height = 0.039!, .Text = "", .Style = "font-size: 8.25pt"}

    Public Sub New()
        Duty_Order_By_Person_Report_With_Details.Add_Contacts(Me, Contacts)
    End Sub
End Class
