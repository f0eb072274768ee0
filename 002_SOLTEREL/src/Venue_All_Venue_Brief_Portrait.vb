''' <summary>
''' Venue_All_Venue_Brief_Landscape printed portrait.
''' </summary>
Public Class Venue_All_Venue_Brief_Portrait
    Inherits Venue_All_Venue_Brief_Landscape

    Private Sub Portrait_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Portrait
    End Sub
End Class
