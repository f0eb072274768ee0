''' <summary>
''' The selected families with their file memos (Retrieve_Family_Memo).
''' </summary>
Public Class Family_Memo_Report
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(1, 1, New Integer() {22})
    End Sub

    Protected Overrides Sub Fill_Row()
        Dim dat As String = ""
        Retrieve_Family_Memo(dat)
        Details.Text = dat
    End Sub
End Class
