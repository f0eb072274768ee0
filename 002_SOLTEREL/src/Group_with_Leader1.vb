''' <summary>
''' Group report with its leader and members' details: the group members report (Team_Members_With_Personal) under the number the launcher gives it (106).
''' </summary>
Public Class Group_with_Leader1
    Inherits Team_Members_With_Personal
End Class
