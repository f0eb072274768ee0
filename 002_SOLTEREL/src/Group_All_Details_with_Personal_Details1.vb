''' <summary>
''' Group details with personal details: as its sibling Group_All_Details_with_Personal_Details2 (109).
''' </summary>
Public Class Group_All_Details_with_Personal_Details1
    Inherits Group_All_Details_with_Personal_Details2
End Class
