''' <summary>
''' Group members by individual date type (the report tree's Group Members: individual dates): a row per individual date type that the selection's
''' people have, with how many and the people holding it (Group_Members_By over the loaded table, suppressed types
''' left out as Individual_Date_Report leaves them out).
''' </summary>
Public Class All_Individual_Date_Report
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(2, 1, New Integer() {11})
    End Sub

    Protected Overrides Sub Open_Tables()
        MyBase.Open_Tables()
        Group_Members_By("N", "in_date_id", "Date_Description", AddressOf Suppress_in_date_check)
    End Sub
End Class
