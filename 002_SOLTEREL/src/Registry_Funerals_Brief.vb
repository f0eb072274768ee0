''' <summary>
''' Brief funeral registry report: Registry_Funerals_Full, whose rows are the brief sub reports.
''' </summary>
Public Class Registry_Funerals_Brief
    Inherits Registry_Funerals_Full
End Class
