''' <summary>
''' Group members by group (the report tree's Group Members: groups): a row per group that the selection's
''' people have, with how many and the people holding it (Group_Members_By over the loaded table, suppressed types
''' left out as In_Group_Report leaves them out).
''' </summary>
Public Class All_Individual_Group_Report
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(2, 1, New Integer() {6})
    End Sub

    Protected Overrides Sub Open_Tables()
        MyBase.Open_Tables()
        Group_Members_By("I", "group_id", "group1", AddressOf Suppress_in_group_check)
    End Sub
End Class
