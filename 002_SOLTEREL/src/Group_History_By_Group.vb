''' <summary>
''' Group history, a family a row, with each person's group history (Group_History_by_People_Sub over the group history records).
''' </summary>
Public Class Group_History_By_Group
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(1, 1, New Integer() {6, 39}, Function() New Group_History_by_People_Sub)
    End Sub
End Class
