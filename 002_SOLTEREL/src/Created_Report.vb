''' <summary>
''' The selected families with when each family record was created and last edited (the surname table's Created and Last_Edit; the report tree's Family Edited &amp; Created).
''' </summary>
Public Class Created_Report
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(1, 1, New Integer() {20})
    End Sub

    Protected Overrides Sub Fill_Row()
        Dim lines As New List(Of String)
        For Each row As DataRow In Family_Table_Data("A", "surname_id=" & Report_surname_id)
            lines.Add("Created " & Mrow(row, "Created") & "    Edited " & Mrow(row, "Last_Edit"))
        Next
        Details.Text = String.Join(vbCrLf, lines)
    End Sub
End Class
