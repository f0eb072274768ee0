''' <summary>
''' Brief commitment registry report: Registry_Commitment_Full, whose rows are the brief sub reports (Registry_Commitment_Brief_sub1 and 2).
''' </summary>
Public Class Registry_Commitment_Brief
    Inherits Registry_Commitment_Full
End Class
