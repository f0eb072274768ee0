''' <summary>
''' Group details with family: as Group_All_Details_with_Personal_Details2 (108).
''' </summary>
Public Class Group_All_Details
    Inherits Group_All_Details_with_Personal_Details2
End Class
