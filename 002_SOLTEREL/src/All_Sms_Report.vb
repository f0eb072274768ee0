''' <summary>
''' Group members by SMS list (the report tree's Group Members: SMS lists): a row per SMS list that the selection's
''' people have, with how many and the people holding it (Group_Members_By over the loaded table, suppressed types
''' left out as Sms_List_Report leaves them out).
''' </summary>
Public Class All_Sms_Report
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(2, 1, New Integer() {13})
    End Sub

    Protected Overrides Sub Open_Tables()
        MyBase.Open_Tables()
        Group_Members_By("P", "list_id", "list_name", AddressOf Suppress_sms_list_check, " AND List_type = 2")
    End Sub
End Class
