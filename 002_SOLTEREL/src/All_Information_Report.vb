''' <summary>
''' The selected people, a family a row, with all their information: their statuses, relationships and SMS
''' lists, the addresses and file memo ticked in its options window (Pre_flight_All_Information), then the
''' sub report of each subject the row has (birthdays, occupations, groups, ministries, medical notes,
''' individual dates, flexi fields, email lists, family contacts, visits and notebook), which show their
''' all-data labels while the report runs (All_Data_Report), and the portraits when ticked.
''' </summary>
Public Class All_Information_Report
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(1, 1, New Integer() {0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15, 16, 17, 18, 19, 22, 23},
                   Function() If(Find_Birthdates_exist(), New Birthday_sub, Nothing), Function() If(Find_Occupation_exist(), New Occupation_sub, Nothing),
                   Function() If(Find_in_group_exist(), New In_Group_sub, Nothing), Function() If(Find_ministry_exist(), New Ministry_sub, Nothing),
                   Function() If(Find_medical_exist(), New Medical_sub, Nothing), Function() If(Find_Individual_Date_exist(), New Individual_Date_sub, Nothing),
                   Function() If(Find_Flexi_exist(), New Flexi_sub, Nothing), Function() If(Find_email_exist(), New Email_list_sub, Nothing),
                   Function() If(Find_Other_Contact_exist(), New Family_Contacts_Sub, Nothing), Function() If(Find_Family_Visit_exist(), New Family_Visitation_Sub, Nothing),
                   Function() If(Find_family_NoteBook_exist(), New Family_NoteBook_Sub, Nothing), Function() If(Family_Portraits_Included = -1, New Family_Photo_Sub, Nothing))
    End Sub

    Private Sub All_Information_Report_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        All_Data_Report = -1
        PassB = Today ' Birthday_sub's as-at date for the ages; this report's options have none
    End Sub

    Private Sub All_Information_Report_ReportEnd(sender As Object, e As EventArgs) Handles Me.ReportEnd
        All_Data_Report = 0
    End Sub

    Protected Overrides Sub Fill_Row()
        Dim parts As New List(Of String)
        For Each retrieve As Person_Retrieve In New Person_Retrieve() {AddressOf Retrieve_Status, AddressOf Retrieve_Relationship, AddressOf Retrieve_Sms_list}
            Dim lines = Person_Lines(retrieve)
            If Len(lines) > 0 Then parts.Add(lines)
        Next
        parts.AddRange(Address_Lines(pos, pass13, pass14))
        If family_file_memo_include = -1 Then
            Dim memo As String = ""
            Retrieve_Family_Memo(memo)
            parts.Add(memo)
        End If
        Details.Text = String.Join(vbCrLf, parts.Where(Function(p) Len(Trim(p)) > 0))
    End Sub
End Class
