''' <summary>
''' Full wedding registry report, as Registry_Commitment_Full.
''' </summary>
Public Class Registry_Weddings_Full
    Inherits Registry_Commitment_Full
End Class
