''' <summary>
''' Group members by family date type (the report tree's Group Members: family dates): a row per family date type that the selection's
''' people have, with how many and the people of the families holding it (Group_Members_By over the loaded table, suppressed types
''' left out as Family_Dates_Report leaves them out).
''' </summary>
Public Class All_Family_Date_Report
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(2, 1, New Integer() {18})
    End Sub

    Protected Overrides Sub Open_Tables()
        MyBase.Open_Tables()
        Group_Members_By("U", "family_date_id", "Date_Description", AddressOf Suppress_family_date_check, "", True)
    End Sub
End Class
