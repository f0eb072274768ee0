''' <summary>
''' People statistics (139): the people analysis by birth date, as Analysis_Birth_Date_Stats.
''' </summary>
Public Class Analysis_People_Stats
    Inherits Analysis_Birth_Date_Stats
End Class
