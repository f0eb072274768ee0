''' <summary>
''' Lists one person's loan history for a library as report rows. The start event runs a query
''' filtered by library and person. Each fetch then moves a shared row index forward until it passes
''' the last row, and each detail format fills the fields from the row at that index.
''' </summary>
Public Class Library_1_personal_history
    Dim pos As Integer = -1
    Dim start_date As Date
    Dim end_date As Date

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
        Id.Text = DB_Family_View_Single.ViewSV("asset_id", pos)
        ISBN.Text = DB_Family_View_Single.ViewSV("ISBN", pos)
        Dim x As String = DB_Family_View_Single.ViewSV("Loan_date", pos)
        Borrowed.Text = Date_Short_Time(x)
        x = DB_Family_View_Single.ViewSV("Loan_return", pos)
        returned.Text = Date_Short_Time(x)
        title.Text = DB_Family_View_Single.ViewSV("title", pos)
        If Len(Borrowed.Text) > 0 And Len(returned.Text) > 0 Then
            start_date = DB_Family_View_Single.ViewSV("Loan_date", pos)
            end_date = DB_Family_View_Single.ViewSV("Loan_return", pos)
            ' Counts both end days, so a loan taken and returned on the same day shows 1.
            Period.Text = Microsoft.VisualBasic.DateDiff(Microsoft.VisualBasic.DateInterval.Day, start_date, end_date) + 1
        Else
            Period.Text = ""
        End If

    End Sub

    Private Sub Library_personal_history_FetchData(sender As Object, eArgs As FetchEventArgs) _
        Handles Me.FetchData
        pos += 1
        ' Past the last row the report ends, and the index goes back to -1 so a rerun starts at
        ' row 0.
        If pos > MaxRowSV Then
            eArgs.EOF = True
            pos = -1
        Else
            eArgs.EOF = False
        End If
    End Sub

    Private Sub Library_personal_history_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        DB_Family_View_Single.OpenSV(
            "SELECT * FROM [qry_library_asset_history] where [library_id] = " &
            library_id & " AND [Person_id]=" & pass1 & ";")
    End Sub
End Class
