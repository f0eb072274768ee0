''' <summary>
''' The selected people, a family a row, with each person's school year (the personal details table).
''' </summary>
Public Class School_Year
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(1, 1, New Integer() {2})
    End Sub

    Protected Overrides Sub Fill_Row()
        Dim lines As New List(Of String)
        For i = 0 To UBound(Report_person_id)
            For Each row As DataRow In Family_Table_Data("C", "person_id=" & Report_person_id(i))
                If Val(Mrow(row, "School_Year")) > 0 Then lines.Add(Report_Given_Name(i) & ": " & Mrow(row, "School_Year"))
            Next
        Next
        Details.Text = String.Join(vbCrLf, lines)
    End Sub
End Class
