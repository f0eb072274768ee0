' Lays out an ActiveReports section report of one library's assets. ReportStart first reads the
' library's resource rows into two parallel arrays, because the next OpenSV call replaces what
' ViewSV reads with the asset rows. It also loads the category table when a category filter is
' set. FetchData moves the shared pos index through the asset rows and skips rows that fail the
' category filter. Detail1_Format then fills each line from the row at pos.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports.Document.Section
Public Class Library_Assets_Format_2
    ''' <summary>
    ''' Starts at -1 so the first FetchData moves it to row 0; Detail1_Format treats -1 as no
    ''' current row.
    ''' </summary>
    Dim pos As Integer = -1
    Dim Resource_type() As String = {}
    Dim Resource_Id() As Integer = {}
    Dim Resource_active As Integer
    Private Sub PC_Report_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart

        ' Set up report

        Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision,
            Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)

        Setup_Report_Data_Tables()

        Report_Name.Text = "Library Assets - " & Library_Name

        OpenSV("SELECT * FROM [qry_library_resource_load] WHERE [library_id]=" & library_id & ";")

        If MaxRowSV > -1 Then

            ' Marks the resource arrays as filled; while it stays 0, the resource column is left
            ' blank.
            Resource_active = -1

            ReDim Resource_type(MaxRowSV)
            ReDim Resource_Id(MaxRowSV)

            For x = 0 To MaxRowSV

                Resource_type(x) = ViewSV("resource", x)
                Resource_Id(x) = ViewSV("resource_id", x)

            Next

        End If

        OpenSV("SELECT * FROM [qry_library_asset_load]" & library_filter & ";")

        If Len(library_catagory_filter) > 0 Then

            OpenSV3("SELECT * FROM [tbl_library_asset_catagory] WHERE " & library_catagory_filter & ";")

        End If

    End Sub
    Private Sub PC_Report_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

Check_Asset_Record:

        pos += 1

        ' With MaxRowSV = 2, rows 0 to 2 are printed and pos 3 ends the data. Resetting pos to -1
        ' lets a rerun start again from row 0.
        If pos > MaxRowSV Then eArgs.EOF = True : pos = -1 : Exit Sub
        eArgs.EOF = False

        If Len(library_catagory_filter) > 0 Then

            ' Check against catagory filter if catagory filtering is active

            If LRow3("asset_id=" & ViewSV("Asset_id", pos)).length = 0 Then GoTo Check_Asset_Record

        End If

    End Sub

    Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format

        ' ********
        ' PAGE No.
        ' ********

        Report_Page_Number(Page_Number, Me)

    End Sub

    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint

        ' *************
        ' REPORT HEADER
        ' *************

        Setup_Report_Header(Title, Logo, Header_line)

    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

        ' ****************
        ' DETAIL SELECTION
        ' ****************


        Dim asset_id As Integer


        If pos = -1 Then Exit Sub

        Title_a.Text = ""
        Id.Text = ""
        resource.Text = ""
        status_a.Text = ""


        Title_a.Text = ViewSV("title", pos)


        asset_id = ViewSV("asset_id", pos)
        Id.Text = asset_id

        Dim status As String = ""
        ' Only codes 1 to 6 have labels; any other code leaves the status empty.
        Select Case CInt(ViewSV("status", pos))
            Case 1
                status = "On Shelf"
            Case 2
                status = "On Loan"
            Case 3
                status = "On Hold"
            Case 4
                status = "In Repair"
            Case 5
                status = "Lost"
            Case 6
                status = "Archived"
        End Select

        status_a.Text = status

        If Resource_active = -1 Then

            status = ""

            Dim res_id As Integer = ViewSV("resource_id", pos)

            ' Linear search where the first matching id wins; an unmatched id leaves the text
            ' empty, so the resource column is blank.
            For x = 0 To UBound(Resource_Id)

                If Resource_Id(x) = res_id Then

                    status = Trim(Resource_type(x))
                    Exit For

                End If

            Next

            If Len(status) > 0 Then

                resource.Text = status
            Else
                resource.Text = ""
            End If

        Else
            resource.Text = ""
        End If


        ' status is reused here to hold the formatted date text.
        status = Date_Short_Time(ViewSV("date1", pos))
        If Len(status) > 0 Then

            added_a.Text = status
        Else
            added_a.Text = ""
        End If

    End Sub

    Private Sub ReportHeader1_Format(sender As Object, e As EventArgs) Handles ReportHeader1.Format

    End Sub
End Class
