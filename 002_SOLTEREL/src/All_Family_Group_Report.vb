''' <summary>
''' Group members by family group (the report tree's Group Members: family groups): a row per family group that the selection's
''' people have, with how many and the people of the families holding it (Group_Members_By over the loaded table, suppressed types
''' left out as Family_Group_Report leaves them out).
''' </summary>
Public Class All_Family_Group_Report
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(2, 1, New Integer() {15})
    End Sub

    Protected Overrides Sub Open_Tables()
        MyBase.Open_Tables()
        Group_Members_By("R", "family_group_id", "group1", AddressOf Suppress_family_group_check, "", True)
    End Sub
End Class
