''' <summary>
''' Group members by medical condition (the report tree's Group Members: medical conditions): a row per medical condition that the selection's
''' people have, with how many and the people holding it (Group_Members_By over the loaded table, suppressed types
''' left out as Medical_Report leaves them out).
''' </summary>
Public Class All_Medical_Report
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(2, 1, New Integer() {8})
    End Sub

    Protected Overrides Sub Open_Tables()
        MyBase.Open_Tables()
        Group_Members_By("K", "medical_id", "medical", AddressOf Suppress_medical_check)
    End Sub
End Class
