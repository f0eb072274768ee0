''' <summary>
''' Class birth date statistics, as Class_Birth_Date_Stats1.
''' </summary>
Public Class Class_Birth_Date_Stats2
    Inherits Class_Birth_Date_Stats1
End Class
