' Builds a yearly report for one project from its weekly records: a table with one row per
' analysis group and one column per month, then a totals row, then one bar chart per group chosen
' for charting. ReportStart has to run first. It sets the period, fills the group arrays and the
' filter, sets output_info to 0 and opens the weekly query. FetchData is then called once per
' record: the first call adds every weekly row into per-group, per-month arrays, and each later
' call sends out one group row, then the totals row with the charts, then ends the report. Months
' appear either January-first or July-first depending on the Weekly_Monthly_Sub checks, and
' setup_values, FetchData and Setup_graph_legend must pick the same order or labels and values
' will not line up. The state shared between calls (position, output_info, Total_Bottom, the
' totals and analysis arrays) is kept at class level, so FetchData works like a cursor across
' calls.
Partial Public Class Weekly_Monthly_Total_Analysis
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' These fifteen rules are the detail-row lines, hidden together by Reset_objects and shown
    ''' together by Make_lines_visible, so only group rows are ruled.
    ''' </summary>
    Private WithEvents Line18 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line19 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line20 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line21 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line22 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line23 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line24 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line25 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line26 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line27 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line28 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line29 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line30 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line31 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line34 As GrapeCity.ActiveReports.SectionReportModel.Line
    ''' <summary>
    ''' The twelve chart controls are filled in order by the graph pass in FetchData, one per
    ''' charted group; a control that is never chosen gets no Chart_manage call.
    ''' </summary>
    Private WithEvents ChartControl1 As GrapeCity.ActiveReports.SectionReportModel.ChartControl
    Private WithEvents ChartControl2 As GrapeCity.ActiveReports.SectionReportModel.ChartControl
    Private WithEvents ChartControl3 As GrapeCity.ActiveReports.SectionReportModel.ChartControl
    Private WithEvents ChartControl4 As GrapeCity.ActiveReports.SectionReportModel.ChartControl
    Private WithEvents ChartControl5 As GrapeCity.ActiveReports.SectionReportModel.ChartControl
    Private WithEvents ChartControl6 As GrapeCity.ActiveReports.SectionReportModel.ChartControl
    Private WithEvents ChartControl7 As GrapeCity.ActiveReports.SectionReportModel.ChartControl
    Private WithEvents ChartControl8 As GrapeCity.ActiveReports.SectionReportModel.ChartControl
    ''' <summary>
    ''' PageBreak1 is hidden by FetchData when no group is flagged for charting.
    ''' </summary>
    Private WithEvents PageBreak1 As GrapeCity.ActiveReports.SectionReportModel.PageBreak
    Private WithEvents ChartControl9 As GrapeCity.ActiveReports.SectionReportModel.ChartControl
    Private WithEvents ChartControl10 As GrapeCity.ActiveReports.SectionReportModel.ChartControl
    Private WithEvents ChartControl11 As GrapeCity.ActiveReports.SectionReportModel.ChartControl
    Private WithEvents ChartControl12 As GrapeCity.ActiveReports.SectionReportModel.ChartControl

    ''' <summary>
    ''' ActiveReports calls this once per record; a call that leaves eArgs.EOF False prints the
    ''' detail section once more. The flags give this sequence over successive calls: aggregate the
    ''' data once, then one row per group with a description, then one totals row that also builds
    ''' the charts, then EOF True.
    ''' </summary>
    Private Sub PC_Report_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

        Dim fin_year_control As Integer
        Dim point As Integer
        Dim group_id As Integer
        Dim amount As Single

        Dim z As DateTime
        Dim month_value As Integer
        Dim finance_total_run As Integer
        Dim attendance_total_run As Integer
        Dim total As String
        Dim group_name As String
        Dim start_item As Integer
        Dim end_item As Integer
        Dim colour() As Integer
        Dim graph_output As Integer
        Dim Graph_title As String
        Dim title_graph As Integer
        Dim analysis_type_item As Integer

        ' Clearing first matters because only positive months are written below: without it a
        ' group with an empty month would show the previous group's value. The totals record also
        ' prints with these fields blank and the rules hidden.
        Reset_objects()

        ' position contains the current item in the array
        If output_info = 0 Then
            ' The aggregation runs only on the first call; setting the flag to -1 stops later
            ' calls from adding the same rows again.
            output_info = -1
            ' Walks every row of the opened view. The month index is the calendar month of
            ' weekly_date, so Analysis_amount columns 1 to 12 always hold January to December
            ' whatever layout is in use; any reordering happens only when values are written to
            ' fields or chart slots.
            For x = 0 To Startup_Shutdown.MaxRowSV
                z = CDate(DB_Family_View_Single.ViewSV("weekly_date", x))
                month_value = z.Month
                group_id = DB_Family_View_Single.ViewSV("group_id", x)
                ' group_id 0 to 200
                For point = 0 To 200
                    ' The first slot whose Analysis_item equals the row's group_id takes the
                    ' amount. A row whose group matches no slot is left out of both the monthly
                    ' and the full-year sums. Example: a March row of 40 for the group in slot 3
                    ' adds 40 to Analysis_amount(3, 3) and to Analysis_full_year(3).
                    If group_id = Analysis_item(point) Then
                        amount = CSng(DB_Family_View_Single.ViewSV("amount", x))
                        Analysis_amount(point, month_value) = Analysis_amount(point, month_value) + amount
                        Analysis_full_year(point) = Analysis_full_year(point) + amount
                        Exit For
                    End If
                Next
            Next
        End If

        ' position persists between calls, so each call resumes at the next slot. Slots with an
        ' empty description are passed over without printing anything.
        Do Until position >= 201
            'if there is an active description in the array
            If Len(Analysis_description(position)) > 0 Then
                group_t.Text = Analysis_description(position)
                For x = 1 To 12
                    ' Only positive months are shown and added to the totals. Type 1 is money,
                    ' rounded to whole dollars with a "$" and summed into total_finance; every
                    ' other type is summed into total_attendance and shown without a sign.
                    If Analysis_amount(position, x) > 0 Then
                        If Analysis_type(position) = 1 Then
                            total = "$" + CStr(Math.Round(Analysis_amount(position, x), 0))
                            total_finance(x) = total_finance(x) + Analysis_amount(position, x)
                        Else
                            total = Trim(Str(Math.Round(Analysis_amount(position, x))))
                            total_attendance(x) = total_attendance(x) + Analysis_amount(position, x)
                        End If
                        ' In calendar or date-range mode month x goes to column x. Otherwise the
                        ' columns start at July, so month x goes to column ((x + 5) Mod 12) + 1:
                        ' January goes to Amount7 and July to Amount1, matching the Month labels
                        ' set in setup_values.
                        If Weekly_Monthly_Sub.Weekly_Monthly_Calender_Check() = -1 Or Weekly_Monthly_Sub.Weekly_Monthly_date_Check() = -1 Then
                            Select Case x
                                Case 1
                                    Amount1.Text = total
                                Case 2
                                    Amount2.Text = total
                                Case 3
                                    Amount3.Text = total
                                Case 4
                                    Amount4.Text = total
                                Case 5
                                    Amount5.Text = total
                                Case 6
                                    Amount6.Text = total
                                Case 7
                                    Amount7.Text = total
                                Case 8
                                    Amount8.Text = total
                                Case 9
                                    Amount9.Text = total
                                Case 10
                                    Amount10.Text = total
                                Case 11
                                    Amount11.Text = total
                                Case 12
                                    Amount12.Text = total
                            End Select
                        Else
                            Select Case x
                                Case 1
                                    Amount7.Text = total
                                Case 2
                                    Amount8.Text = total
                                Case 3
                                    Amount9.Text = total
                                Case 4
                                    Amount10.Text = total
                                Case 5
                                    Amount11.Text = total
                                Case 6
                                    Amount12.Text = total
                                Case 7
                                    Amount1.Text = total
                                Case 8
                                    Amount2.Text = total
                                Case 9
                                    Amount3.Text = total
                                Case 10
                                    Amount4.Text = total
                                Case 11
                                    Amount5.Text = total
                                Case 12
                                    Amount6.Text = total
                            End Select

                        End If

                    End If
                Next

                ' The full-year figure is shown only for types 1 and 2; a group of any other type
                ' leaves full_year blank.
                If Analysis_full_year(position) > 0 Then
                    If Analysis_type(position) = 1 Then
                        If Analysis_full_year(position) > 0 Then
                            full_year.Text = "$" + CStr(Math.Round(Analysis_full_year(position), 0))
                        End If
                    End If

                    If Analysis_type(position) = 2 Then
                        If Analysis_full_year(position) > 0 Then
                            full_year.Text = CStr(Math.Round(Analysis_full_year(position), 0))
                        End If
                    End If

                End If

                ' The row rules are made visible only here, so the totals record printed later has
                ' none.
                Make_lines_visible()

                ' position is advanced before returning, so the next call starts at the following
                ' slot instead of printing this group again. EOF False makes this call print one
                ' group row.
                position = position + 1
                ' activate the next array, until we reach the end of the array
                eArgs.EOF = False
                Exit Sub
            End If
            position = position + 1
        Loop
        ' Reached only after all 201 slots are passed. Total_Bottom ensures the totals record is
        ' sent out once; on the next call the block is skipped and the method falls through to EOF
        ' True.
        If Total_Bottom = 0 Then
            Total_Bottom = -1
            For x = 1 To 12
                ' The month-to-field mapping is the same one used for the Amount fields, so each
                ' monthly total lines up under its column.
                If total_finance(x) > 0 Then
                    total = "$" + Trim(Str(Math.Round(total_finance(x), 0)))
                    ' finance_total_run and attendance_total_run are locals that start at 0. They
                    ' become -1 only when some month has a positive total, and only then is the
                    ' matching caption made visible after the loops.
                    finance_total_run = -1
                    If Weekly_Monthly_Sub.Weekly_Monthly_Calender_Check() = -1 Or Weekly_Monthly_Sub.Weekly_Monthly_date_Check() = -1 Then
                        Select Case x
                            Case 1
                                fin_t1.Text = total
                            Case 2
                                fin_t2.Text = total
                            Case 3
                                fin_t3.Text = total
                            Case 4
                                fin_t4.Text = total
                            Case 5
                                fin_t5.Text = total
                            Case 6
                                fin_t6.Text = total
                            Case 7
                                fin_t7.Text = total
                            Case 8
                                fin_t8.Text = total
                            Case 9
                                fin_t9.Text = total
                            Case 10
                                fin_t10.Text = total
                            Case 11
                                fin_t11.Text = total
                            Case 12
                                fin_t12.Text = total
                        End Select
                    Else
                        Select Case x
                            Case 1
                                fin_t7.Text = total
                            Case 2
                                fin_t8.Text = total
                            Case 3
                                fin_t9.Text = total
                            Case 4
                                fin_t10.Text = total
                            Case 5
                                fin_t11.Text = total
                            Case 6
                                fin_t12.Text = total
                            Case 7
                                fin_t1.Text = total
                            Case 8
                                fin_t2.Text = total
                            Case 9
                                fin_t3.Text = total
                            Case 10
                                fin_t4.Text = total
                            Case 11
                                fin_t5.Text = total
                            Case 12
                                fin_t6.Text = total
                        End Select
                    End If
                End If
            Next

            For x = 1 To 12
                ' Attendance totals are written through Str without rounding, unlike the finance
                ' totals, and only for months above zero.
                total = Trim(Str(total_attendance(x)))
                If total_attendance(x) > 0 Then
                    attendance_total_run = -1
                    If Weekly_Monthly_Sub.Weekly_Monthly_Calender_Check() = -1 Or Weekly_Monthly_Sub.Weekly_Monthly_date_Check() = -1 Then
                        Select Case x
                            Case 1
                                att_t1.Text = total
                            Case 2
                                att_t2.Text = total
                            Case 3
                                att_t3.Text = total
                            Case 4
                                att_t4.Text = total
                            Case 5
                                att_t5.Text = total
                            Case 6
                                att_t6.Text = total
                            Case 7
                                att_t7.Text = total
                            Case 8
                                att_t8.Text = total
                            Case 9
                                att_t9.Text = total
                            Case 10
                                att_t10.Text = total
                            Case 11
                                att_t11.Text = total
                            Case 12
                                att_t12.Text = total
                        End Select
                    Else
                        Select Case x
                            Case 1
                                att_t7.Text = total
                            Case 2
                                att_t8.Text = total
                            Case 3
                                att_t9.Text = total
                            Case 4
                                att_t10.Text = total
                            Case 5
                                att_t11.Text = total
                            Case 6
                                att_t12.Text = total
                            Case 7
                                att_t1.Text = total
                            Case 8
                                att_t2.Text = total
                            Case 9
                                att_t3.Text = total
                            Case 10
                                att_t4.Text = total
                            Case 11
                                att_t5.Text = total
                            Case 12
                                att_t6.Text = total
                        End Select
                    End If
                End If
            Next

            If finance_total_run = -1 Then finance_total.Visible = True
            If attendance_total_run = -1 Then attendance_total.Visible = True
            ' This call prints the totals record, and the same call goes on to build the charts
            ' before returning.
            eArgs.EOF = False

            Load_weekly_Graph_Values()

            ' Every chart gets the same settings: start_item 2, end_item 12, title_graph -1 and an
            ' empty group_name, all passed unchanged to Chart_manage. graph_output counts the
            ' charts drawn so far and picks the next control.
            graph_output = 0
            group_name = ""
            start_item = 2
            end_item = 12
            title_graph = -1
            Graph_Active = -1
            Setup_graph_legend()
            analysis_type_item = 0

            ' fin_year_control is set only by the financial-year check, and only then are the bars
            ' placed July-first. The legend order comes from Setup_graph_legend's own calendar and
            ' date checks.
            If Weekly_Monthly_Sub.Weekly_Monthly_financial_Check() = -1 Then
                fin_year_control = -1
            End If

            For graph_active_no = 0 To 200

                ' Only groups flagged -1 in Wk_Graph_Active get a chart; analysis_type_item
                ' records that at least one did.
                If Wk_Graph_Active(graph_active_no) = -1 Then

                    analysis_type_item = -1

                    If Analysis_type(graph_active_no) = 1 Then
                        Graph_title = Analysis_description(graph_active_no) + " $"
                    Else
                        Graph_title = Analysis_description(graph_active_no)
                    End If

                    ' ReDim without Preserve gives each chart a fresh, zeroed array of 13 values
                    ' (0 to 12), so earlier groups' values do not carry over. Index 12 is the
                    ' full-year bar.
                    ReDim colour(12)

                    ' month_active 0 to 11 reads column month_active + 1, that is January to
                    ' December. In financial mode the slot is (month_active + 6) Mod 12, so
                    ' January lands in slot 6 and July in slot 0. Example: a March amount of 150.6
                    ' gives month_active 2, then point 8, then colour(8) = 151, which X_Legend(8)
                    ' labels "Mar".
                    For month_active = 0 To 11
                        If fin_year_control = -1 Then
                            Select Case month_active
                                Case 0
                                    point = 6
                                Case 1
                                    point = 7
                                Case 2
                                    point = 8
                                Case 3
                                    point = 9
                                Case 4
                                    point = 10
                                Case 5
                                    point = 11
                                Case 6
                                    point = 0
                                Case 7
                                    point = 1
                                Case 8
                                    point = 2
                                Case 9
                                    point = 3
                                Case 10
                                    point = 4
                                Case 11
                                    point = 5
                            End Select
                        Else
                            point = month_active
                        End If
                        If Analysis_amount(graph_active_no, month_active + 1) > 0 Then
                            amount = Analysis_amount(graph_active_no, month_active + 1)
                            ' CInt rounds to the nearest integer, with halves going to the even
                            ' neighbour; months at or below zero stay 0.
                            colour(point) = CInt(amount)
                        End If
                    Next
                    If Analysis_full_year(graph_active_no) > 0 Then
                        colour(12) = CInt(Analysis_full_year(graph_active_no))
                    End If

                    ' graph_output values 0 to 11 map to ChartControl1 to ChartControl12. From the
                    ' thirteenth charted group on, no Case matches and no chart is drawn, though
                    ' graph_output keeps counting.
                    Select Case graph_output
                        Case 0
                            Chart_manage(ChartControl1, Graph_title, group_name, colour, X_Legend, start_item, end_item, title_graph)
                        Case 1
                            Chart_manage(ChartControl2, Graph_title, group_name, colour, X_Legend, start_item, end_item, title_graph)
                        Case 2
                            Chart_manage(ChartControl3, Graph_title, group_name, colour, X_Legend, start_item, end_item, title_graph)
                        Case 3
                            Chart_manage(ChartControl4, Graph_title, group_name, colour, X_Legend, start_item, end_item, title_graph)
                        Case 4
                            Chart_manage(ChartControl5, Graph_title, group_name, colour, X_Legend, start_item, end_item, title_graph)
                        Case 5
                            Chart_manage(ChartControl6, Graph_title, group_name, colour, X_Legend, start_item, end_item, title_graph)
                        Case 6
                            Chart_manage(ChartControl7, Graph_title, group_name, colour, X_Legend, start_item, end_item, title_graph)
                        Case 7
                            Chart_manage(ChartControl8, Graph_title, group_name, colour, X_Legend, start_item, end_item, title_graph)
                        Case 8
                            Chart_manage(ChartControl9, Graph_title, group_name, colour, X_Legend, start_item, end_item, title_graph)
                        Case 9
                            Chart_manage(ChartControl10, Graph_title, group_name, colour, X_Legend, start_item, end_item, title_graph)
                        Case 10
                            Chart_manage(ChartControl11, Graph_title, group_name, colour, X_Legend, start_item, end_item, title_graph)
                        Case 11
                            Chart_manage(ChartControl12, Graph_title, group_name, colour, X_Legend, start_item, end_item, title_graph)
                    End Select

                    graph_output = graph_output + 1

                End If
            Next
            ' With no group charted, the page break before the chart area is hidden.
            If analysis_type_item = 0 Then
                PageBreak1.Visible = False
            End If
            ' Returns with EOF already False, so the totals record prints; the next call reaches
            ' EOF True.
            Exit Sub
        End If

        ' EOF is set True only once every slot has been passed and the totals record has been sent
        ' out.
        eArgs.EOF = True

    End Sub

    Private Sub PageFooter1_Format_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.Format
        ' Runs each time a page footer is formatted, so every page gets its number.
        Report_Setup.Report_Page_Number(Page_Number, Me)
    End Sub

    Private Sub ReportHeader1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader1.BeforePrint
        ' Fills the header's title, logo and line just before the header prints.
        Report_Setup.Setup_Report_Header(Title, Logo, Header_line)

    End Sub

    Private Sub setup_values()
        ' Calendar or date-range mode gives January-first columns and financal_year 0; any other
        ' mode gives July-first columns and financal_year -1. FetchData relies on the same test to
        ' place values under these labels.
        If Weekly_Monthly_Sub.Weekly_Monthly_Calender_Check() = -1 Or Weekly_Monthly_Sub.Weekly_Monthly_date_Check() = -1 Then
            financal_year = 0
            Month1.Text = "Jan"
            Month2.Text = "Feb"
            Month3.Text = "Mar"
            Month4.Text = "Apr"
            Month5.Text = "May"
            Month6.Text = "Jun"
            Month7.Text = "Jul"
            Month8.Text = "Aug"
            Month9.Text = "Sep"
            Month10.Text = "Oct"
            Month11.Text = "Nov"
            Month12.Text = "Dec"
        Else
            financal_year = -1
            Month7.Text = "Jan"
            Month8.Text = "Feb"
            Month9.Text = "Mar"
            Month10.Text = "Apr"
            Month11.Text = "May"
            Month12.Text = "Jun"
            Month1.Text = "Jul"
            Month2.Text = "Aug"
            Month3.Text = "Sep"
            Month4.Text = "Oct"
            Month5.Text = "Nov"
            Month6.Text = "Dec"

        End If
        ' Each active check overwrites date_start, date_finish and Table_Details. If more than one
        ' check is -1, the financial-year block wins because it runs last. These dates feed the
        ' query in ReportStart.
        If Weekly_Monthly_Sub.Weekly_Monthly_date_Check() = -1 Then
            date_start = Weekly_Monthly_Sub.Weekly_Monthly_date1_from()
            date_finish = Weekly_Monthly_Sub.Weekly_Monthly_date1_to
            ' The record total only appears in the caption text; it does not limit the query.
            Dim total As Integer = Weekly_Monthly_Sub.Weekly_Monthly_Record_total
            Correct_Date_Order(date_start, date_finish)
            Table_Details.Text = date_start + " to " + date_finish + " (" + CStr(total) + " records ) " + Weekly_Monthly_Sub.Weekly_Monthly_Project_Title() + " project"
            Fix_actual_Dates(date_start, date_finish)
        End If
        If Weekly_Monthly_Sub.Weekly_Monthly_year_Check() = -1 Then
            ' Roster_Date_Ausy_USA = 1 gives day-first date strings and any other value gives
            ' month-first. The "01/01/" start reads the same either way, so only the finish string
            ' differs.
            If Roster_Date_Ausy_USA = 1 Then
                date_start = "01/01/" + CStr(Weekly_Monthly_Sub.Weekly_Monthly_year())
                date_finish = "31/12/" + CStr(Weekly_Monthly_Sub.Weekly_Monthly_year())
            Else
                date_start = "01/01/" + CStr(Weekly_Monthly_Sub.Weekly_Monthly_year())
                date_finish = "12/31/" + CStr(Weekly_Monthly_Sub.Weekly_Monthly_year())
            End If
            Table_Details.Text = CStr(Weekly_Monthly_Sub.Weekly_Monthly_year()) + " Calendar Year (" + Weekly_Monthly_Sub.Weekly_Monthly_Project_Title + " project)"
            Fix_actual_Dates(date_start, date_finish)
        End If
        If Weekly_Monthly_Sub.Weekly_Monthly_financial_Check() = -1 Then
            If Roster_Date_Ausy_USA = 1 Then
                ' A financial year is named by the year it ends in: year Y runs from 1 July of Y -
                ' 1 to 30 June of Y, written in the same day-first or month-first order as above.
                date_start = "01/07/" + CStr(Weekly_Monthly_Sub.Weekly_Monthly_year - 1)
                date_finish = "30/06/" + CStr(Weekly_Monthly_Sub.Weekly_Monthly_year)
            Else
                date_start = "07/01/" + CStr(Weekly_Monthly_Sub.Weekly_Monthly_year - 1)
                date_finish = "06/30/" + CStr(Weekly_Monthly_Sub.Weekly_Monthly_year)
            End If
            Table_Details.Text = CStr(Weekly_Monthly_Sub.Weekly_Monthly_year()) + " Financial Year (" + Weekly_Monthly_Sub.Weekly_Monthly_Project_Title + " project ) (" + date_start + " to " + date_finish + ")"
            Fix_actual_Dates(date_start, date_finish)
        End If
    End Sub

    Public Sub Reset_objects()
        ' Only the per-group row fields and rules are cleared. The fin_t and att_t fields and the
        ' total captions are left untouched, since they are set only in the totals pass.
        group_t.Text = ""
        Amount1.Text = ""
        Amount2.Text = ""
        Amount3.Text = ""
        Amount4.Text = ""
        Amount5.Text = ""
        Amount6.Text = ""
        Amount7.Text = ""
        Amount8.Text = ""
        Amount9.Text = ""
        Amount10.Text = ""
        Amount11.Text = ""
        Amount12.Text = ""
        full_year.Text = ""
        Line18.Visible = False
        Line19.Visible = False
        Line20.Visible = False
        Line21.Visible = False
        Line22.Visible = False
        Line23.Visible = False
        Line24.Visible = False
        Line25.Visible = False
        Line26.Visible = False
        Line27.Visible = False
        Line28.Visible = False
        Line29.Visible = False
        Line30.Visible = False
        Line31.Visible = False
        Line34.Visible = False


    End Sub

    Public Sub Make_lines_visible()
        ' Shows the same fifteen rules that Reset_objects hides, so the pair must list the same
        ' lines.
        Line18.Visible = True
        Line19.Visible = True
        Line20.Visible = True
        Line21.Visible = True
        Line22.Visible = True
        Line23.Visible = True
        Line24.Visible = True
        Line25.Visible = True
        Line26.Visible = True
        Line27.Visible = True
        Line28.Visible = True
        Line29.Visible = True
        Line30.Visible = True
        Line31.Visible = True
        Line34.Visible = True
    End Sub

    ''' <summary>
    ''' The calendar-year and date-range checks give a January-first legend; every other mode
    ''' lists July first. Index 12 is the full-year bar.
    ''' </summary>
    Public Sub Setup_graph_legend()
        If Weekly_Monthly_Sub.Weekly_Monthly_Calender_Check() = -1 Or Weekly_Monthly_Sub.Weekly_Monthly_date_Check() = -1 Then
            X_Legend(0) = "Jan"
            X_Legend(1) = "Feb"
            X_Legend(2) = "Mar"
            X_Legend(3) = "Apr"
            X_Legend(4) = "May"
            X_Legend(5) = "Jun"
            X_Legend(6) = "Jul"
            X_Legend(7) = "Aug"
            X_Legend(8) = "Sep"
            X_Legend(9) = "Oct"
            X_Legend(10) = "Nov"
            X_Legend(11) = "Dec"
            X_Legend(12) = "Year"
        Else
            ' Slot 6 holds "Jan" here, which is the slot FetchData gives January when
            ' fin_year_control is -1.
            X_Legend(0) = "Jul"
            X_Legend(1) = "Aug"
            X_Legend(2) = "Sep"
            X_Legend(3) = "Oct"
            X_Legend(4) = "Nov"
            X_Legend(5) = "Dec"
            X_Legend(6) = "Jan"
            X_Legend(7) = "Feb"
            X_Legend(8) = "Mar"
            X_Legend(9) = "Apr"
            X_Legend(10) = "May"
            X_Legend(11) = "Jun"
            X_Legend(12) = "Year"
        End If
    End Sub

    Private Sub ReportFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter1.Format
    End Sub

    Private Sub ReportHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader1.Format

    End Sub

    ''' <summary>
    ''' Lays the report out, works out the period (setup_values), reads the analysis groups and
    ''' filters, then opens the weekly records of the project in that period for FetchData, as
    ''' the weekly raw data reports do.
    ''' </summary>
    Private Sub PC_Report_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        ' Any exception is passed to err with this report's label. If it is thrown before OpenSV,
        ' no query is opened for FetchData.
        Try
            Startup_Shutdown.Format_filters_in_use = ""
            Call Report_Setup.Setup_Report(Me, 0, 0, Me.Title, Me.Logo, Me.Header_line, Me.thin_line, Me.thick_line, Me.Footer_vision, Me.Detail1, Me.ReportHeader1, Me.PageFooter1, Me.Report_Name, Me.Alpha_Label, 0)
            Call Report_Setup.Setup_Report_Data_Tables()
            ' setup_values must come before the query, because it fills the date_start and
            ' date_finish used in the WHERE clause.
            setup_values()
            ' Fills the group slots (item, description and type), the extra filter flt and the
            ' Wk_Graph_Active chart flags that FetchData reads.
            Call Weekly_Monthly_Sub.Get_Weekly_Monthy_Filters(Analysis_item, Analysis_description, Analysis_type, flt, Wk_Graph_Active)
            ' Setting output_info to 0 makes the first FetchData call run the one-time
            ' aggregation.
            output_info = 0
            ' flt is appended as-is after the date condition, so it must be empty or begin with a
            ' connective such as AND for the statement to parse.
            Call DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_weekly_output_anlaysis] WHERE ([weekly_project_id]=" & Weekly_Monthly_Sub.Weekly_Monthly_Project_ID & ") AND ([weekly_date]>= #" & date_start & "# AND [weekly_date]<=  #" & date_finish & "#) " & flt & ";")
        Catch ex As Exception
            err("Weekly Analysis Report Start", ex, "", 0)
        End Try
    End Sub

End Class
