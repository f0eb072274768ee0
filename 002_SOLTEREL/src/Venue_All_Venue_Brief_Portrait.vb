''' <summary>
''' Venue_All_Venue_Brief_Landscape printed portrait.
''' </summary>
Public Class Venue_All_Venue_Brief_Portrait
    Inherits Venue_All_Venue_Brief_Landscape

    Public Sub New()
        MyBase.New()
        ' its columns within the portrait page's printable width
        Portrait_Columns(Me, {"Label1", "Label5", "Label3", "Label4", "Label2", "Label6", "Label7"},
                         {"Date_Label", "Booking_Label", "Start_Label", "Finish_Label", "room_Label", "Event_Label", "Contact_Label"},
                         {0, 0.8, 2.3, 3.04, 3.78, 5.12, 6.46}, {0.75, 1.45, 0.7, 0.7, 1.3, 1.3, 1.33})
    End Sub

    Private Sub Portrait_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Portrait
    End Sub
End Class
