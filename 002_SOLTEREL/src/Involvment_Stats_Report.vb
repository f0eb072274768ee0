''' <summary>
''' Builds a report of each person's roster involvement between the roster start and finish dates,
''' with per-person detail shown in a subreport. ReportStart sets up the page, puts the date,
''' project and duty filters into the shared strings PassA, PassB and PassD, and opens the main
''' query sorted by surname. Each Detail1 format moves pos forward to the next new person and opens
''' that person's subreport query. FetchData ends the report once pos runs past the last row,
''' resetting pos and current_id for another run. ReportEnd disposes the subreport created at start.
''' </summary>
Public Class Involvment_Stats_Report
    Private position As Integer
    Private current_id As Integer
    ''' <summary>
    ''' Starts at -1 so the first increment in Detail1_Format lands on row 0.
    ''' </summary>
    Private pos As Integer = -1
    Dim ReportSubReport1 As Involvment_Stats_Report_Sub = Nothing

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format
        ' Repeats until a row with a new person id yields subquery rows. For ids 7, 7, 9, the
        ' first pass stops at row 0, and the next skips row 1 and stops at row 2.
        Do
            pos = pos + 1
            ' Past the last row, the section is blanked and FetchData then sets EOF.
            If pos > MaxRowSV Then
                Make_All_Objects_Invisible(Me)
                Exit Sub
            End If
            SubReport1.Visible = True

            Dim id_no As Integer
            id_no = ViewSV("person_id", pos)
            If current_id <> id_no Then
                If Format_Filter_Active = True Or Format_Filter_Tagging_Active = True Or Format_Filter_More_Active = True Then
                    Dim found As Integer = False
                    For i As Integer = 0 To Master_Table.Rows.Count - 1
                        If id_no = Master_Table.Rows(i)(3) Then
                            found = True
                            Exit For
                        End If
                    Next
                    ' Skipped people leave current_id unchanged.
                    If found = False Then GoTo SkipIt
                End If
                current_id = id_no
                PassC = "AND [Person_id]=" & id_no
                ' PassC is added last, so this person's condition is joined to the shared date,
                ' project and duty filters.
                OpenSV2("SELECT * FROM [qry_roster_participation_sub_stats] WHERE (" & PassB & ")" & PassA & PassD & PassC & ";")
                If MaxRowSV2 <> -1 Then Exit Do

            End If
SkipIt:
        Loop

        surname.Text = Roster_Surname(pos)
        Given.Text = Given_Name("QRY_1", pos, Dtset_S_V)

    End Sub

    Private Sub Involvment_Stats_Report_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportEnd
        ' Disposes the subreport created in ReportStart and clears the field.
        Me.ReportSubReport1.Document.Dispose()
        Me.ReportSubReport1.Dispose()
        Me.ReportSubReport1 = Nothing
    End Sub

    Private Sub Roster_build_Report_Sub_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart

        Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_label, 0)
        Setup_Report_Data_Tables()
        Title.Text = Roster_Start_Date & " to " & Roster_Finish_Date

        ReportSubReport1 = New Involvment_Stats_Report_Sub()
        Me.SubReport1.Report = ReportSubReport1

        ' Finish_Date holds the start date and Start_date the finish date, so the range below runs
        ' from start to finish.
        Dim Finish_Date As String = Roster_Start_Date
        Dim Start_date As String = Roster_Finish_Date

        Fix_actual_Dates(Finish_Date, Start_date)

        Dim Building_block As String = " AND ([Date1] >=#" & Finish_Date & "# AND [Date1] <= #" & Start_date & "#)"
        Dim Project_Filter As String = Roster_Output_Project
        Dim Duty_Filter As String = Roster_Output_Duty

        PassA = Building_block
        PassB = Project_Filter
        PassD = Duty_Filter

        Dim sort_order As String = " ORDER BY [Surname], [primary_name], [Position1], [Person_id]"
        OpenSV("SELECT * FROM [qry_roster_participation] WHERE " & Project_Filter & Building_block & Duty_Filter & sort_order & ";")

    End Sub

    Private Sub Roster_build_Report_Sub_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        If pos > MaxRowSV Then
            ' Resets the cursor and last id so a new run starts again from row 0.
            pos = -1
            current_id = 0
            eArgs.EOF = True
            Exit Sub
        End If
        eArgs.EOF = False
    End Sub

    Private Sub PageFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.Format
        Report_Page_Number(Page_Number, Me)
    End Sub

    Private Sub ReportHeader1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader1.BeforePrint
        Setup_Report_Header(Title, Logo, Header_line)
    End Sub

    Private Sub ReportHeader1_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportHeader1.Format
    End Sub


End Class
