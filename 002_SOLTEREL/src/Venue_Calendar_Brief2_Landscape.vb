''' <summary>
''' Brief venue calendar (1316), as Venue_Calendar_Brief3_Landscape.
''' </summary>
Public Class Venue_Calendar_Brief2_Landscape
    Inherits Venue_Calendar_Brief3_Landscape
End Class
