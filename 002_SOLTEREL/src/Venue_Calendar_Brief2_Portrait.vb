''' <summary>
''' Venue_Calendar_Brief2_Landscape printed portrait (1315).
''' </summary>
Public Class Venue_Calendar_Brief2_Portrait
    Inherits Venue_Calendar_Brief2_Landscape

    Public Sub New()
        MyBase.New()
        ' its columns within the portrait page's printable width
        Portrait_Columns(Me, {"Label1", "Label3", "Label4", "Label5", "Label2", "Label6"},
                         {"Date_Label", "Start_Label", "Finish_Label", "Event_Label", "room_Label", "Contact_label"},
                         {0, 1.3, 1.97, 2.72, 4.46, 6.2}, {1.26, 0.67, 0.67, 1.7, 1.7, 1.59})
    End Sub

    Private Sub Portrait_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Portrait
    End Sub
End Class
