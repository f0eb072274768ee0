''' <summary>
''' Wedding registry statistics, as Registry_Commitment_Stat.
''' </summary>
Public Class Registry_Weddings_Stat
    Inherits Registry_Commitment_Stat
End Class
