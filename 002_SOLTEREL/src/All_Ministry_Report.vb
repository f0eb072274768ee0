''' <summary>
''' Group members by ministry (the report tree's Group Members: ministries): a row per ministry that the selection's
''' people have, with how many and the people holding it (Group_Members_By over the loaded table, suppressed types
''' left out as Ministry_Report leaves them out).
''' </summary>
Public Class All_Ministry_Report
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(2, 1, New Integer() {7})
    End Sub

    Protected Overrides Sub Open_Tables()
        MyBase.Open_Tables()
        Group_Members_By("J", "ministry_id", "ministry", AddressOf Suppress_ministry_check)
    End Sub
End Class
