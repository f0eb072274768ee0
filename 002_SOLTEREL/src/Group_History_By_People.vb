''' <summary>
''' Group history, a person a row, with the groups each has been in (Group_History_by_People_Sub over the group history records).
''' </summary>
Public Class Group_History_By_People
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(2, 1, New Integer() {6, 39}, Function() New Group_History_by_People_Sub)
    End Sub
End Class
