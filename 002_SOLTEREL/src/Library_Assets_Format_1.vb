' Builds a library asset listing with ActiveReports from a single-view data source opened when the
' report starts. ReportStart sets up the layout and opens the asset query, plus a category table
' when a category filter is set. FetchData advances the shared row index pos and skips assets with
' no match in that table, and Detail1_Format fills the fields from row pos. At end of data pos
' goes back to -1, so a rerun starts again at row 0.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel
Imports DDDataAccess

Public Class Library_Assets_Format_1

    ''' <summary>
    ''' Current row index shared by FetchData and Detail1_Format; -1 means no row is current.
    ''' </summary>
    Dim pos As Integer = -1

    Private Sub PC_Report_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        Report_Setup.Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)

        Report_Setup.Setup_Report_Data_Tables()

        ' report with connected table or tables
        Report_Name.Text = "Library Assets - " & Library_Name
        DB_Family_View_Single.OpenSV("SELECT * FROM [qry_library_asset_load]" & library_filter & ";")
        ' The category table is only opened when a filter exists, and FetchData checks the same
        ' condition before reading it.
        If Len(library_catagory_filter) > 0 Then
            DB_Family_View_Single3.OpenSV3("SELECT * FROM [tbl_library_asset_catagory] WHERE " & library_catagory_filter & ";")
        End If

    End Sub

    Private Sub PC_Report_FetchData(sender As Object, eArgs As FetchEventArgs) Handles Me.FetchData
        ' Example: with a filter, if row 0's asset_id has no match in the category rows, the loop
        ' moves on to row 1 before returning, so row 0 is never printed.
        Do
            pos = pos + 1
            ' MaxRowSV is taken as the last valid index, so rows 0 to MaxRowSV inclusive are used.
            If pos > MaxRowSV Then
                eArgs.EOF = True
                pos = -1
                Exit Sub
            End If
            eArgs.EOF = False
        Loop While Len(library_catagory_filter) > 0 AndAlso LRow3("asset_id=" & ViewSV("Asset_id", pos)).length = 0
    End Sub

    Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format

        ' Page numbers
        Report_Setup.Report_Page_Number(Page_Number, Me)

    End Sub

    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint

        ' Header text
        Report_Setup.Setup_Report_Header(Title, Logo, Header_line)

    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

        ' normal fields from the SELECT statement table
        If pos <> -1 Then
            Dim temp_string As String
            Dim temp_value As Integer

            Title_a.Text = ""
            Id.Text = ""
            author.Text = ""
            status_a.Text = ""

            Title_a.Text = ViewSV("title", pos)
            temp_value = ViewSV("asset_id", pos)
            Id.Text = temp_value

            temp_string = Trim(ViewSV("author", pos))
            If Len(temp_string) > 0 Then
                author.Text = temp_string
            Else
                author.Text = ""
            End If

            temp_string = ""
            ' Status codes 1 to 6 map to labels; any other value leaves the status blank.
            Select Case CInt(ViewSV("status", pos))
                Case 1
                    temp_string = "On Shelf"
                Case 2
                    temp_string = "On Loan"
                Case 3
                    temp_string = "On Hold"
                Case 4
                    temp_string = "In Repair"
                Case 5
                    temp_string = "Lost"
                Case 6
                    temp_string = "Archived"
            End Select
            status_a.Text = temp_string

        End If

    End Sub

    Private Sub ReportHeader1_Format(sender As Object, e As EventArgs) Handles ReportHeader1.Format

    End Sub

End Class
