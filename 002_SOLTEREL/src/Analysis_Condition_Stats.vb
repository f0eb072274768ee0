''' <summary>
''' Condition statistics (140): the analysis by individual date, as Analysis_Individual_Date_Stats.
''' </summary>
Public Class Analysis_Condition_Stats
    Inherits Analysis_Individual_Date_Stats
End Class
