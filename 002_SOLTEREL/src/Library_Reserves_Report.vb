' Builds a printed list of reserved library assets for the current library, with who each
' reservation is for, its status, contact times and whether another copy is available. ReportStart
' runs the queries, and the reserve query becomes the row source that FetchData and Detail1_Format
' share through pos, MaxRowSV and ViewSV. FetchData moves pos to the next row that passes the
' active filters. Detail1_Format then fills the detail controls from that row. The copy column
' also draws on the asset table opened in ReportStart.
Partial Public Class Library_Reserves_Report

    Private pos As Integer = -1
    Private Resource_type() As String = {}
    Private Resource_Id() As Integer = {}
    Private Resource_active As Integer

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub PC_Report_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart
        Call Setup_Report(Me, 1, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)
        Call Setup_Report_Data_Tables()
        Report_Name.Text = "Library Assets Reserved - " & Library_Name

        ' The resource rows are copied into Resource_type and Resource_Id here because the next
        ' OpenSV call reloads the rows that MaxRowSV and ViewSV read. With no rows, both arrays
        ' stay empty.
        OpenSV("SELECT * FROM [qry_library_resource_load] WHERE [library_id]=" & library_id & ";")
        If MaxRowSV > -1 Then
            Resource_active = True

            ReDim Resource_type(MaxRowSV)
            ReDim Resource_Id(MaxRowSV)
            For I As Integer = 0 To MaxRowSV
                Resource_type(I) = ViewSV("resource", I)
                Resource_Id(I) = ViewSV("resource_id", I)
            Next
        End If
        ' This result set drives the rest of the report: FetchData walks it by pos, and
        ' Detail1_Format reads the row at pos.
        OpenSV("SELECT * FROM [qry_library_reserve_report]" & library_filter & ";")
        OpenSV2("Tbl_Library_asset")
        ' The category table is opened only when a category filter is set, and FetchData tests
        ' LRow3 under the same condition.
        If Len(library_catagory_filter) Then OpenSV3("SELECT * FROM [tbl_library_asset_catagory] WHERE " & library_catagory_filter & ";")

        OpenSV4("SELECT * FROM [tbl_library_duplicate] ;")

    End Sub

    Private Sub PC_Report_FetchData(sender As Object, eArgs As FetchEventArgs) Handles MyBase.FetchData
        Dim person_id As Integer

        ' Each pass advances pos by one. A row that fails a filter jumps to Skipme so the next row
        ' is tried, and an accepted row leaves through Exit Do with EOF still False.
        Do
            pos = pos + 1
            ' Past the last row (pos reaching MaxRowSV+1), EOF ends the data. pos returns to -1,
            ' so a rerun starts again at row 0 and Detail1_Format shows nothing.
            If pos > MaxRowSV Then
                eArgs.EOF = True
                pos = -1
                Exit Do
            Else
                eArgs.EOF = False
            End If
            If Len(library_catagory_filter) > 0 Then 'select assets based on library assets sub-grouping
                If LRow3("asset_id=" & ViewSV("Asset_id", pos)).length = 0 Then GoTo Skipme
            End If
            If Format_Filter_Active = True Then
                person_id = ViewSV("person_id", pos)
                Dim keep As Integer = 0
                ' The row is kept only when its person_id equals column 3 of some Master_Table
                ' row.
                For I As Integer = 0 To Master_Table.Rows.Count - 1
                    If person_id = Master_Table.Rows(I)(3) Then
                        keep = True
                        Exit For
                    End If
                Next
                If keep = False Then GoTo Skipme
            End If
            ' Passes 2 and 3 drop rows whose status is 2. Pass 2 also drops any reservation with
            ' an email, SMS or phone time recorded.
            If (pass2 = 2 Or pass2 = 3) Then
                If ViewSV("status", pos) = 2 Then GoTo Skipme
            End If
            If pass2 = 2 Then
                Dim email_sent, sms_sent, phone_call As String

                email_sent = Trim(ViewSV("email_sent", pos))
                sms_sent = Trim(ViewSV("sms_sent", pos))
                phone_call = Trim(ViewSV("phone_call", pos))
                If (Len(email_sent) > 0 Or Len(sms_sent) > 0 Or Len(phone_call) > 0) Then
                    GoTo Skipme
                End If
            End If
            Exit Do
Skipme:
        Loop
    End Sub
    Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format
        Call Report_Page_Number(Page_Number, Me)
    End Sub
    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint
        Call Setup_Report_Header(Title, Logo, Header_line)
    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
        Dim asset_id, status, Resource_active As Integer
        Dim status_desc, email_text, sms_text, phone_text As String
        Dim I As Integer
        Dim library_copy, catagory, Criteria, resource_id As String
        ' pos is -1 once FetchData has reported EOF, so there is no row to show.
        If pos = -1 Then Exit Sub

        Title_a.Text = ""
        Id.Text = ""
        Status_a.Text = ""
        Title_a.Text = ""
        reserved_for_a.Text = ""
        sms_a.Text = ""
        email_a.Text = ""
        phone_a.Text = ""
        copy_a.Text = ""
        Title_a.Text = ViewSV("title", pos)
        asset_id = ViewSV("asset_id", pos)
        Id.Text = asset_id

        reserved_for_a.Text = ViewSV("name", pos) & " " & ViewSV("surname", pos)
        reserved_a.Text = Date_short_AND_Time(ViewSV("on_hold_date", pos))

        status_desc = ""
        status = ViewSV("status", pos)
        ' Status codes outside 1 to 6 leave the status text blank.
        Select Case status
            Case 1
                status_desc = "On Shelf"
            Case 2
                status_desc = "On Loan"
            Case 3
                status_desc = "On Hold"
            Case 4
                status_desc = "In Repair"
            Case 5
                status_desc = "Lost"
            Case 6
                status_desc = "Archived"
        End Select
        Status_a.Text = status_desc

        email_text = Date_Short_Time(ViewSV("email_sent", pos))
        sms_text = Date_Short_Time(ViewSV("sms_sent", pos))
        phone_text = Date_Short_Time(ViewSV("phone_call", pos))

        ' An empty formatted time means that contact was not made, so the column shows No.
        If Len(email_text) > 0 Then
            email_a.Text = email_text
        Else
            email_a.Text = "No"
        End If

        If Len(sms_text) > 0 Then
            sms_a.Text = sms_text
        Else
            sms_a.Text = "No"
        End If
        If Len(phone_text) > 0 Then
            phone_a.Text = phone_text
        Else
            phone_a.Text = "No"
        End If

        catagory = ""
        Criteria = ""
        resource_id = ""
        ' Criteria is tested after this call. If it is still empty, the copy column shows N.
        Call Find_Duplicate_Assets_Load(catagory, asset_id, Criteria, Resource_active, resource_id)

        Dim status_on_loan As Integer
        If Len(Criteria) = 0 Then
            library_copy = "N"
        Else
            status_on_loan = 0
            ' Copies matching Criteria come from the first table of Dtset_S_V2. A single copy with
            ' status 1 (On Shelf in the mapping above) is enough for Y.
            Dim copies As DataRow() = Dtset_S_V2.Tables(0).Select(Criteria)
            For I = 0 To copies.Length - 1
                If Mrow(copies(I), "status") = 1 Then
                    status_on_loan = True
                    Exit For
                End If
            Next

            If status_on_loan Then library_copy = "Y" Else library_copy = "N"
        End If
        copy_a.Text = library_copy
    End Sub

    Private Sub ReportHeader1_Format(sender As Object, e As EventArgs) Handles ReportHeader1.Format

    End Sub

End Class
