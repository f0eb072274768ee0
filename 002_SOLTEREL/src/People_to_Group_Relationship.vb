''' <summary>
''' People and the groups they are in, a person a row (In_Group_sub), with the relationship tables loaded (500).
''' </summary>
Public Class People_to_Group_Relationship
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(2, 1, New Integer() {6, 9, 10}, Function() If(Find_in_group_exist(), New In_Group_sub, Nothing))
    End Sub
End Class
