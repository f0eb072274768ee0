''' <summary>
''' Group members by flexi field value (the report tree's Group Members: flexi fields): a row per flexi field value that the selection's
''' people have, with how many and the people holding it (Group_Members_By over the loaded table, suppressed types
''' left out as Flexi_Report leaves them out).
''' </summary>
Public Class All_Flexi_Report
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(2, 1, New Integer() {12})
    End Sub

    Protected Overrides Sub Open_Tables()
        MyBase.Open_Tables()
        Group_Members_By("O", "flexi_id", "flexi", AddressOf Suppress_flexi_check)
    End Sub
End Class
