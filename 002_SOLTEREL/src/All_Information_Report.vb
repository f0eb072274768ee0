''' <summary>
''' The selected people, a family a row, with all their information: their statuses, relationships and SMS
''' lists, then every subject's sub report in turn (birthdays, occupations, groups, ministries, medical notes,
''' individual dates, flexi fields, email lists, family contacts, visits and notebook).
''' </summary>
Public Class All_Information_Report
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(1, 1, New Integer() {2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15, 16, 17, 18, 19, 22, 23},
                   Function() New Birthday_sub, Function() New Occupation_sub, Function() New In_Group_sub, Function() New Ministry_sub,
                   Function() New Medical_sub, Function() New Individual_Date_sub, Function() New Flexi_sub, Function() New Email_list_sub,
                   Function() New Family_Contacts_Sub, Function() New Family_Visitation_Sub, Function() New Family_NoteBook_Sub)
    End Sub

    Protected Overrides Sub Fill_Row()
        Dim parts As New List(Of String)
        For Each retrieve As Person_Retrieve In New Person_Retrieve() {AddressOf Retrieve_Status, AddressOf Retrieve_Relationship, AddressOf Retrieve_Sms_list}
            Dim lines = Person_Lines(retrieve)
            If Len(lines) > 0 Then parts.Add(lines)
        Next
        Details.Text = String.Join(vbCrLf, parts)
    End Sub
End Class
