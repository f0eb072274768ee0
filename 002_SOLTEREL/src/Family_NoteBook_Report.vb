''' <summary>
''' The selected families with their notebook entries (Family_NoteBook_Sub).
''' </summary>
Public Class Family_NoteBook_Report
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(1, 1, New Integer() {}, Function() New Family_NoteBook_Sub)
    End Sub
End Class
