''' <summary>
''' Venue_Calendar_Brief2_Landscape printed portrait (1315).
''' </summary>
Public Class Venue_Calendar_Brief2_Portrait
    Inherits Venue_Calendar_Brief2_Landscape

    Private Sub Portrait_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Portrait
    End Sub
End Class
