Imports GrapeCity.ActiveReports

''' <summary>
''' The personal roster under Roster_X_Personal_Report_Master: every cell of the roster grid of
''' Pre_Flight_Create_Roster (Access_Form_Roster_Grid) on which the person (Personal_Roster_Id)
''' or, in the family format, the family (Family_Roster_Id) stands, with its date and duty.
''' The grid's cells keep their people as "B&lt;id&gt;B" tokens in grid_memory_people, indexed
''' (column, row), or (row, column) when the duties are on top.
''' </summary>
Public Class Roster_X_Personal_Report_Sub
    Dim pos As Integer = -1
    Dim Cell_Row As New List(Of Integer)
    Dim Cell_Column As New List(Of Integer)

    Private Sub Roster_X_Personal_Report_Sub_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        Dim Token As String
        Dim People As String
        Me.PrintWidth = Personal_Roster_PrintWidth
        Person_Name.Text = Roster_Personal_Name
        If Roster_Personal_Individual_Format = True Then
            Token = "B" & Personal_Roster_Id & "B"
        Else
            Token = "B" & Family_Roster_Id & "B"
        End If
        Dim Grid As DataGridView = Access_Form_Roster_Grid.roster_Grid
        ' Only the first 300 rows keep their people.
        For r As Integer = 0 To Math.Min(Grid.Rows.Count - 1, 299)
            For c As Integer = 0 To Grid.Columns.Count - 1
                If Roster_Design_Duty_Top = False Then
                    People = grid_memory_people(c, r)
                Else
                    People = grid_memory_people(r, c)
                End If
                If InStr(People, Token) > 0 Then
                    Cell_Row.Add(r)
                    Cell_Column.Add(c)
                End If
            Next
        Next
    End Sub

    Private Sub Roster_X_Personal_Report_Sub_FetchData(sender As Object, eArgs As SectionReport.FetchEventArgs) Handles Me.FetchData
        pos += 1
        If pos > Cell_Row.Count - 1 Then
            eArgs.EOF = True
            pos = -1
            Exit Sub
        End If
        eArgs.EOF = False
        Dim Grid As DataGridView = Access_Form_Roster_Grid.roster_Grid
        Roster_Date.Text = CStr(Grid.Rows(Cell_Row(pos)).HeaderCell.Value)
        Roster_Duty.Text = Grid.Columns(Cell_Column(pos)).HeaderText
        Roster_Cell.Text = CStr(Grid.Rows(Cell_Row(pos)).Cells(Cell_Column(pos)).Value)
    End Sub

End Class
