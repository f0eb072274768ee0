''' <summary>
''' The selected people, a family a row, with each person's preferred name (the people table).
''' </summary>
Public Class Preferred_Name
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(1, 1, New Integer() {21})
    End Sub

    Protected Overrides Sub Fill_Row()
        Dim lines As New List(Of String)
        For i = 0 To UBound(Report_person_id)
            For Each row As DataRow In Family_Table_Data("B", "person_id=" & Report_person_id(i))
                If Len(Mrow(row, "preferred_name")) > 0 Then lines.Add(Report_Given_Name(i) & ": " & Mrow(row, "preferred_name"))
            Next
        Next
        Details.Text = String.Join(vbCrLf, lines)
    End Sub
End Class
