''' <summary>
''' The selected people, a family a row, with their family events (the events table loaded for the name checks).
''' </summary>
Public Class Family_Events_Report
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(1, 1, New Integer() {17})
    End Sub
End Class
