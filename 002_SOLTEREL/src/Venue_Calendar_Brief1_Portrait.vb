''' <summary>
''' Venue_Calendar_Brief1_Landscape printed portrait.
''' </summary>
Public Class Venue_Calendar_Brief1_Portrait
    Inherits Venue_Calendar_Brief1_Landscape

    Private Sub Portrait_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Portrait
    End Sub
End Class
