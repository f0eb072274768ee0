Imports GrapeCity.ActiveReports

''' <summary>
''' One day of Prayer_Report's calendar: the day of the month, the families to pray for on it, and below them in navy
''' the day's prayer item from Prayer Setup (Exchange_Extra_Prayer, by day number), which the whole church prays for.
''' Prayer_Report deals the families over the days (Exchange_Month_Day_Quanity) and keeps the
''' running totals in Exchange_Compensate; Exchange_Prayer_Family_Count is the last family printed.
''' The families are those of Exchange_Prayer_Id, named from the family table (A) where it is loaded.
''' </summary>
Public Class Prayer_Sub

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail1.Format
        Dim Names As String = ""
        Dim Family_Id As Integer
        Day_Number.Text = CStr(Exchange_Day_Count + 1)
        ' The day's families follow on from the last one printed, up to this day's running total taken as an index:
        ' Prayer_Report deals one family fewer than Exchange_Prayer_Id holds, so the first day also takes the first.
        Do While Exchange_Prayer_Family_Count < Exchange_Compensate(Exchange_Day_Count)
            Exchange_Prayer_Family_Count += 1
            If Exchange_Prayer_Family_Count > UBound(Exchange_Prayer_Id) Then Exit Do
            Family_Id = Exchange_Prayer_Id(Exchange_Prayer_Family_Count)
            If Len(Names) > 0 Then Names = Names & Carriage_R
            If DtsetMV0.Tables.Contains("A") Then
                For Each Row In Family_Table_Data("A", "Surname_id=" & Family_Id)
                    Names = Names & Mrow(Row, "Surname") & ", " & Mrow(Row, "Primary_Name")
                Next Row
            End If
        Loop
        Families.Text = Names
        Prayer_Item.Text = Exchange_Extra_Prayer(Exchange_Day_Count + 1)
    End Sub

End Class
