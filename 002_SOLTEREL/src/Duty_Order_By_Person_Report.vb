''' <summary>
''' Prints one detail block per person from the duty-people query, with a subreport for each.
''' ReportStart sets up the layout, creates the subreport and opens the query, sorted according to
''' Roster_surnames. Each Detail1 format moves the shared row cursor pos forward, skips rows of the
''' person just printed and people absent from Master_Table while a filter is active, then sets
''' PassC and the name fields. FetchData ends the report once pos passes MaxRowSV. ReportEnd
''' disposes the subreport made at start.
''' </summary>
Public Class Duty_Order_By_Person_Report
    Dim position As Integer
    Dim current_id As Integer
    ''' <summary>
    ''' Starts at -1 so the first increment reads row 0.
    ''' </summary>
    Dim pos As Integer = -1
    Dim ReportSubReport1 As Duty_Order_By_Person_Report_Sub = Nothing

    Private Sub Detail1_Format(ByVal sender As Object,
                               ByVal e As System.EventArgs) Handles Detail1.Format

        Dim tempid As Integer

' Skipped rows jump back here, so one format call can step over several rows.
label:
        pos = pos + 1

        ' Past the last row the section is blanked instead of printed, and FetchData then signals
        ' EOF.
        If pos > MaxRowSV Then
            Make_All_Objects_Invisible(Me)
            Exit Sub
        End If
        SubReport1.Visible = True

        tempid = ViewSV("person_id", pos)
        ' Only consecutive repeats of a person_id are skipped, so a person whose rows are not
        ' adjacent prints again.
        If current_id <> tempid Then
            'Start of Filter Handling
            If Format_Filter_Active = -1 Or
           Format_Filter_Tagging_Active = -1 Or
           Format_Filter_More_Active = -1 Then
                Dim OKtoPrint As Integer = 0
                ' While any filter flag is -1, a person prints only if column 3 of some
                ' Master_Table row holds their id.
                For i = 0 To Master_Table.Rows.Count - 1
                    If tempid = Master_Table.Rows(i)(3) Then
                        OKtoPrint = -1
                        Exit For
                    End If
                Next

                If OKtoPrint = 0 Then GoTo label

            End If
            'End of Filter handling
        Else
            GoTo label
        End If

        current_id = tempid
        ' For example, tempid 42 gives "AND [Person_id]=42".
        PassC = "AND [Person_id]=" & tempid

        surname.Text = Roster_Surname(pos)
        Given.Text = Given_Name("QRY_1", pos, Dtset_S_V)

    End Sub

    Private Sub Duty_Order_By_Person_Report_ReportEnd(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportEnd
        ' Clears what ReportStart created, so the next run builds a fresh subreport.
        ReportSubReport1.Document.Dispose()
        ReportSubReport1.Dispose()
        ReportSubReport1 = Nothing

    End Sub

    Private Sub Roster_build_Report_Sub_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportStart
        Setup_Report(Me, 0, 0,
        Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_label, 0)

        Setup_Report_Data_Tables()

        ReportSubReport1 = New Duty_Order_By_Person_Report_Sub
        SubReport1.Report = ReportSubReport1

        Dim qry_where_clause As String = Roster_Output_Project
        PassB = qry_where_clause
        Dim sort_sql As String
        If Roster_surnames = -1 Then
            sort_sql = " ORDER BY [sort_surname], [name], [Position1]"
        Else
            sort_sql = " ORDER BY [Surname], [primary_name], [Position1]"
        End If
        OpenSV("SELECT * FROM [qry_roster_report_duty_people] WHERE " & qry_where_clause & sort_sql & ";")

    End Sub

    Private Sub Roster_build_Report_Sub_FetchData(ByVal sender As Object,
                                        ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' Resetting pos and current_id lets a later run start again from row 0.
        If pos > MaxRowSV Then
            pos = -1
            current_id = 0
            eArgs.EOF = True
            Exit Sub
        End If
        eArgs.EOF = False
        Exit Sub
    End Sub

    Private Sub PageFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.Format
        Report_Page_Number(Page_Number, Me)
    End Sub

    Private Sub ReportHeader1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader1.BeforePrint
        Setup_Report_Header(Title, Logo, Header_line)
    End Sub
    Private Sub ReportHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader1.Format

    End Sub

End Class
