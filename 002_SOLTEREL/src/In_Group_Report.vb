''' <summary>
''' The selected people, a family a row, with their groups (In_Group_sub).
''' </summary>
Public Class In_Group_Report
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(1, 1, New Integer() {6}, Function() If(Find_in_group_exist(), New In_Group_sub, Nothing))
    End Sub
End Class
