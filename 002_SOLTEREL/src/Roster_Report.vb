''' <summary>
''' The church roster (1101): the roster grid of Pre_Flight_Create_Roster (Access_Form_Roster_Grid) as it
''' stands, a date a row (the grid's row headers, as Roster_X_Personal_Report_Sub reads them) with each duty
''' (column header) and who is on it, printed landscape. The launcher sets Roster_Print_Active, so the viewer
''' keeps the printed roster in the print history.
''' </summary>
Public Class Roster_Report
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(2, 1, New Integer() {})
        Adds_To_Send_List = False
        Landscape = 1
        Details.Width = 9.5!
    End Sub

    Protected Overrides Sub Open_Tables()
        Dim Grid As DataGridView = Access_Form_Roster_Grid.roster_Grid
        Stat_Rows = New List(Of String())
        ' Only the first 300 rows keep their people, as in the personal roster.
        For r As Integer = 0 To Math.Min(Grid.Rows.Count - 1, 299)
            Dim duties As New List(Of String)
            For c As Integer = 0 To Grid.Columns.Count - 1
                Dim cell As String = CStr(Grid.Rows(r).Cells(c).Value & "")
                If Len(Trim(cell)) > 0 Then duties.Add(Grid.Columns(c).HeaderText & ": " & cell)
            Next
            Stat_Rows.Add(New String() {CStr(Grid.Rows(r).HeaderCell.Value), "", "", String.Join(vbCrLf, duties)})
        Next
    End Sub
End Class
