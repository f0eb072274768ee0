''' <summary>
''' Group report with its members' details (107): Group_All_Details_with_Personal_Details2 under the launcher's number 107.
''' </summary>
Public Class Group_with_Leader2
    Inherits Group_All_Details_with_Personal_Details2
End Class
