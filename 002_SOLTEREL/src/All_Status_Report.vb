''' <summary>
''' Group members by status (the report tree's Group Members: statuses): a row per status that the selection's
''' people have, with how many and the people holding it (Group_Members_By over the loaded table, suppressed types
''' left out as Status_Report leaves them out).
''' </summary>
Public Class All_Status_Report
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(2, 1, New Integer() {5})
    End Sub

    Protected Overrides Sub Open_Tables()
        MyBase.Open_Tables()
        Group_Members_By("H", "status_id", "status", AddressOf Suppress_status_check)
    End Sub
End Class
