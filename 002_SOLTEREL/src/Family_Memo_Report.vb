''' <summary>
''' The selected people, a family a row, with their file memos (the memo table loaded for the name checks).
''' </summary>
Public Class Family_Memo_Report
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(1, 1, New Integer() {22})
    End Sub
End Class
