''' <summary>
''' Brief wedding registry report, as Registry_Weddings_Full.
''' </summary>
Public Class Registry_Weddings_Brief
    Inherits Registry_Weddings_Full
End Class
