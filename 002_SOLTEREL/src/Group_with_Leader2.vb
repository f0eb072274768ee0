''' <summary>
''' Group report with its leader and members' details and family group field: Team_Members_With_Personal2 under the launcher's number 107.
''' </summary>
Public Class Group_with_Leader2
    Inherits Team_Members_With_Personal2
End Class
