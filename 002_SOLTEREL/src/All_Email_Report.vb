''' <summary>
''' Group members by email list (the report tree's Group Members: email lists): a row per email list that the selection's
''' people have, with how many and the people holding it (Group_Members_By over the loaded table, suppressed types
''' left out as Email_List_Report leaves them out).
''' </summary>
Public Class All_Email_Report
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(2, 1, New Integer() {14})
    End Sub

    Protected Overrides Sub Open_Tables()
        MyBase.Open_Tables()
        Group_Members_By("Q", "list_id", "list_name", AddressOf Suppress_email_list_check, " AND List_type = 1")
    End Sub
End Class
