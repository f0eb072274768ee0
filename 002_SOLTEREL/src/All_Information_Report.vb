''' <summary>
''' The selected people, a family a row, with all their information: every subject's sub report in turn.
''' </summary>
Public Class All_Information_Report
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(1, 1, New Integer() {2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 15, 16, 17, 18, 19, 22, 23}, Function() New Birthday_sub, Function() New Occupation_sub, Function() New In_Group_sub, Function() New Ministry_sub, Function() New Medical_sub, Function() New Individual_Date_sub, Function() New Flexi_sub, Function() New Email_list_sub, Function() New Family_Contacts_Sub, Function() New Family_Visitation_Sub, Function() New Family_NoteBook_Sub)
    End Sub
End Class
