''' <summary>
''' The selected people, a family a row, with their visits and visit notes (Family_Visitation_Sub, Family_Visit_NoteBook_Sub).
''' </summary>
Public Class Family_Visitation_Report
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(1, 1, New Integer() {19, 23}, Function() If(Find_Family_Visit_exist(), New Family_Visitation_Sub, Nothing), Function() New Family_Visit_NoteBook_Sub)
    End Sub
End Class
