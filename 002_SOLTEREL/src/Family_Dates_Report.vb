''' <summary>
''' The selected families with their family dates, a line each: date and description, leaving out suppressed date types as Find_Family_Date_exist does.
''' </summary>
Public Class Family_Dates_Report
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(1, 1, New Integer() {18})
    End Sub

    Protected Overrides Sub Fill_Row()
        Dim lines As New List(Of String)
        For Each row As DataRow In Family_Table_Data("U", "surname_id=" & Report_surname_id)
            If Suppress_family_date_check(Mrow(row, "family_date_id")) = 0 Then lines.Add(Mrow(row, "Family_date") & " " & Mrow(row, "Date_Description"))
        Next
        Details.Text = String.Join(vbCrLf, lines)
    End Sub
End Class
