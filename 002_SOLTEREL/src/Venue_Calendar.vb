''' <summary>
''' The venue calendar (1312), as Venue_Calendar_Full.
''' </summary>
Public Class Venue_Calendar
    Inherits Venue_Calendar_Full
End Class
