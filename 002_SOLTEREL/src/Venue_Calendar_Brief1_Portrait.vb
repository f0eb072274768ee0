''' <summary>
''' Venue_Calendar_Brief1_Landscape printed portrait.
''' </summary>
Public Class Venue_Calendar_Brief1_Portrait
    Inherits Venue_Calendar_Brief1_Landscape

    Public Sub New()
        MyBase.New()
        ' its columns within the portrait page's printable width
        Portrait_Columns(Me, {"Label1", "Label3", "Label4", "Label2", "Label5", "Label6", "Label7"},
                         {"Date_Label", "Start_Label", "Finish_Label", "room_Label", "Event_Label", "Contact_Label", "Type_label"},
                         {0, 1.3, 1.97, 2.68, 4.02, 5.36, 7.0}, {1.26, 0.67, 0.67, 1.3, 1.3, 1.6, 0.79})
    End Sub

    Private Sub Portrait_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Portrait
    End Sub
End Class
