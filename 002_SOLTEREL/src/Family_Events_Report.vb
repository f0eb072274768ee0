''' <summary>
''' The selected families with their events, a line each: date and event (the events table, in the order the report options sort it).
''' </summary>
Public Class Family_Events_Report
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(1, 1, New Integer() {17})
    End Sub

    Protected Overrides Sub Fill_Row()
        Details.Text = Family_Lines("T", "event_date", "event")
    End Sub
End Class
