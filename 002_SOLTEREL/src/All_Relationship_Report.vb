''' <summary>
''' Group members by relationship (the report tree's Group Members: relationships): a row per relationship that the selection's
''' people have, with how many and the people holding it (Group_Members_By over the loaded table, suppressed types
''' left out as Relationship_Report leaves them out).
''' </summary>
Public Class All_Relationship_Report
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(2, 1, New Integer() {9})
    End Sub

    Protected Overrides Sub Open_Tables()
        MyBase.Open_Tables()
        Group_Members_By("L", "relationship_id", "relationship", AddressOf Suppress_relationship_check)
    End Sub
End Class
