Public Class Library_Assets_Format_6

    ' REPORT SPECIFIC VARIABLES
    ' Position variable for table that data comes from
    Dim pos As Integer = -1

    ' REPORT SPECIFIC EVENTS START HERE
    Private Sub PC_Report_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart

        ' Calls the main SR Subroutine in Report_Setup
        ' This assigns the properties of Sectionreport and assigns controls to variables.
        Report_Setup.Setup_Report(Me, 1, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)

        'This sets up the data tables that are being used in the report
        Report_Setup.Setup_Report_Data_Tables()

        Report_Name.Text = "Library Assets - " + Library_Name

        ' Opens a recorset with the tables specific to this report in it.
        DB_Family_View_Single.OpenSV("SELECT * FROM [qry_library_asset_load]" + library_filter + ";")

        'Filters by Category if one is given
        If Len(library_catagory_filter) > 0 Then
            ' Only opened when a filter is given. FetchData tests the same condition before using
            ' LRow3, so the two checks must stay in step.
            DB_Family_View_Single3.OpenSV3("SELECT * FROM [tbl_library_asset_catagory] WHERE " + library_catagory_filter + ";")
        End If
    End Sub

    Private Sub PC_Report_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData

        ' With a category filter this loop keeps advancing until it finds an asset_id that has
        ' rows in the category table. If none match, the scan ends at EOF and no detail rows
        ' print.
        Do
            ' Tells the SR if there is data to move into a text control
            pos = pos + 1
            ' Rows run from 0 to MaxRowSV. Resetting pos to -1 lets the report be run again from
            ' the first row.
            If pos > MaxRowSV Then
                ' this means there is no data
                ' so doesn't move into a control
                eArgs.EOF = True
                ' sets to inital pos value for next time around
                pos = -1
                Exit Sub
            End If
            eArgs.EOF = False
            'Tests for catagory filter.  If there is one, then it skips the ones that are not within the filter
        Loop While Len(library_catagory_filter) > 0 AndAlso DataRow_Retrieve_Data.LRow3("asset_id=" & DB_Family_View_Single.ViewSV("Asset_id", pos)).length = 0
    End Sub

    Private Sub PageFooter1_Format_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.Format
        ' Runs for each page footer, so every page gets its own number.
        Report_Setup.Report_Page_Number(Page_Number, Me)
    End Sub

    ' #######################################################################################
    '
    '   Report Header Design and Formating here
    '
    ' #######################################################################################

    Private Sub ReportHeader1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader1.BeforePrint

        Report_Setup.Setup_Report_Header(Title, Logo, Header_line)

    End Sub

    ' #######################################################################################
    '
    '   Detail Design and Formating here
    '
    ' #######################################################################################
    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format
        ' pos is -1 once EOF has reset it, so no row is read then.
        If pos <> -1 Then
            Title_a.Text = ""
            Id.Text = ""
            comment.Text = ""
            status_a.Text = ""


            Title_a.Text = DB_Family_View_Single.ViewSV("title", pos)
            Dim x As Integer = DB_Family_View_Single.ViewSV("asset_id", pos)
            Id.Text = CStr(x)

            '1:"On Shelf", 2:"On Loan", 3:"On Hold", 4:"In Repair", 5:"Lost", 6:"Archived"
            Dim s As String = ""

            ' A status outside 1 to 6 leaves the status column blank.
            Select Case CInt(DB_Family_View_Single.ViewSV("status", pos))
                Case Is = 1
                    s = "On Shelf"
                Case Is = 2
                    s = "On Loan"
                Case Is = 3
                    s = "On Hold"
                Case Is = 4
                    s = "In Repair"
                Case Is = 5
                    s = "Lost"
                Case Is = 6
                    s = "Archived"
            End Select
            status_a.Text = s


            s = Trim(DB_Family_View_Single.ViewSV("comment", pos))

            ' A comment that is empty or only spaces prints as an empty field.
            If Len(s) > 0 Then
                comment.Text = s

            Else
                comment.Text = ""
            End If

        End If
    End Sub

    Private Sub ReportHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader1.Format

    End Sub
End Class
