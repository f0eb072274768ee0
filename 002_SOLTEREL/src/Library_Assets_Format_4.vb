' Lists library assets in a section report fed by hand rather than by a bound data source.
' ReportStart loads every asset row into a shared view and, when a category filter is set, a
' category table too. Each FetchData call moves the shared index pos to the next row to print.
' Detail1_Format then copies that row into the text boxes.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.Drawing
Imports GrapeCity.ActiveReports.SectionReportModel

Public Class Library_Assets_Format_4

    ''' <summary>
    ''' Index of the current asset row; -1 before the first fetch and again after the last one.
    ''' </summary>
    Dim pos As Integer = -1

    Private Sub PC_Report_ReportStart(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        Call Report_Setup.Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)
        Call Setup_Report_Data_Tables()

        Report_Name.Text = "Library Assets - " & Library_Name

        ' library_filter is added straight after the table name, so it must be empty or carry its
        ' own WHERE.
        Call DB_Family_View_Single.OpenSV("SELECT * FROM [qry_library_asset_load]" & library_filter & ";")

        ' Category rows load only when a filter exists, the same test FetchData uses before
        ' looking them up.
        If Len(library_catagory_filter) > 0 Then
            Call DB_Family_View_Single3.OpenSV3("SELECT * FROM [tbl_library_asset_catagory] WHERE " & library_catagory_filter & ";")
        End If


    End Sub

    Private Sub PC_Report_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData



        ' With a category filter, the loop keeps skipping assets whose category lookup returns no
        ' rows.
        Do
            pos = pos + 1


            ' Rows run from 0 to MaxRowSV; with MaxRowSV = 2, the fourth fetch sets EOF. Resetting
            ' pos lets a rerun start at row 0.
            If pos > MaxRowSV Then
                eArgs.EOF = True
                pos = -1
                Exit Sub
            End If

            eArgs.EOF = False
            'loop until we find one with a tag
        Loop While Len(library_catagory_filter) > 0 AndAlso DataRow_Retrieve_Data.LRow3("asset_id=" & DB_Family_View_Single.ViewSV("Asset_id", pos)).length = 0

    End Sub

    Private Sub PageFooter1_Format_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.Format
        Call Report_Setup.Report_Page_Number(Page_Number, Me)
    End Sub

    Private Sub ReportHeader1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader1.BeforePrint
        Call Report_Setup.Setup_Report_Header(Title, Logo, Header_line)
    End Sub

    Private Sub Detail1_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Detail1.Format
        Dim temp As String
        Dim temp2 As Integer

        ' pos is -1 once the data has ended, so there is no row to print.
        If pos = -1 Then
            Exit Sub
        End If

        Title_a.Text = ""
        Id.Text = ""
        added_a.Text = ""
        primary_a.Text = ""
        loan_a.Text = ""



        Title_a.Text = DB_Family_View_Single.ViewSV("title", pos)
        temp2 = DB_Family_View_Single.ViewSV("asset_id", pos)
        Id.Text = temp2


        ' An empty result from the date helper leaves the field blank.
        temp = Common_Dates.Date_Short_Time(DB_Family_View_Single.ViewSV("date1", pos))
        If Len(temp) > 0 Then
            added_a.Text = temp
        Else
            added_a.Text = ""
        End If

        ' Edition 0 marks the primary asset; any other value prints Copy.
        If DB_Family_View_Single.ViewSV("edition", pos) = 0 Then
            primary_a.Text = "Primary"
        Else
            primary_a.Text = "Copy"
        End If

        loan_a.Text = DB_Family_View_Single.ViewSV("loan_days", pos)

    End Sub

    Private Sub ReportHeader1_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportHeader1.Format


    End Sub


End Class
