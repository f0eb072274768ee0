' Builds a month-by-month variance report for one project's weekly records. Each analysis group
' gets a row showing, for each month, how the average amount per record changed from the month
' before, plus a full-year sum of those changes. ReportStart works out the period, loads the group
' lists and opens the query. FetchData then runs as a state machine over class fields: it
' aggregates every row on its first call, emits one record per described group as position climbs
' to 200, and ends with a totals record that also fills the charts. Calendar and date-range
' options lay months out January first; otherwise columns and totals start at July.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document


Partial Public Class Weekly_Monthly_Variance_Analysis
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' FetchData is called repeatedly, and each call that sets eArgs.EOF = False yields one Detail
    ''' record. The first call aggregates the data. Later calls give one record per described group,
    ''' then one totals record, then EOF = True. The locals below are recreated on every call, so
    ''' flags such as finance_shown only describe the current call.
    ''' </summary>
    Private Sub PC_Report_FetchData(ByVal sender As Object, ByVal eArgs As FetchEventArgs) Handles Me.FetchData
        Dim work As String = ""
        Dim finance_shown As Integer = 0
        Dim attendance_shown As Integer = 0
        Dim financial_order As Integer = 0
        ' Runs on every call, so the totals record prints without the previous group's labels and
        ' divider lines.
        Reset_objects()

        ' output_info is set to 0 in ReportStart and flipped to -1 here, so the whole result set
        ' is summed only once, on the first fetch.
        If output_info = 0 Then
            output_info = -1
            ' Buckets 1 to 12 hold calendar months. Bucket 0 holds the month before the period,
            ' which is the comparison for the first month.
            For counter = 0 To Startup_Shutdown.MaxRowSV
                Dim date1 As Date = DB_Family_View_Single.ViewSV("weekly_date", counter)
                Dim month_no As Integer = Month(date1)
                ' In calendar-year mode the query starts on 1 December of the previous year, and
                ' year_v is that year. Any row dated in year_v therefore goes to bucket 0. For
                ' 2023, a row on 10 December 2022 lands in bucket 0, not bucket 12.
                If month_v = -1 Then
                    If Year(date1) = year_v Then month_no = 0
                End If
                ' In financial mode the query starts on 1 June of the previous year. Only June
                ' rows of year_v move to bucket 0; June of the selected year stays in bucket 6.
                If finance_v = -1 Then
                    If Year(date1) = year_v Then
                        If Month(date1) = 6 Then
                            month_no = 0
                        End If
                    End If
                End If
                ' Rows whose group id is not in Analysis_item match no slot and are ignored.
                Dim Group_Id As Integer = DB_Family_View_Single.ViewSV("group_id", counter)
                For analysis_count = 0 To 200
                    ' Exit For stops at the first matching slot, so a row is never counted twice
                    ' even if a group id appears in more than one slot.
                    If Group_Id = Analysis_item(analysis_count) Then
                        Dim amount As Single = DB_Family_View_Single.ViewSV("amount", counter)
                        ' Only positive amounts are counted, in both the sum and the record count,
                        ' so zero or negative rows do not lower the monthly average. Full-year
                        ' sums and counts also take rows in bucket 0.
                        If amount > 0 Then
                            Analysis_amount(analysis_count, month_no) = Analysis_amount(analysis_count, month_no) + amount
                            Analysis_full_year(analysis_count) = Analysis_full_year(analysis_count) + amount
                            Analysis_total_records(analysis_count, month_no) = Analysis_total_records(analysis_count, month_no) + 1
                            Analysis_total_full_records(analysis_count) = Analysis_total_full_records(analysis_count) + 1
                        End If
                        Exit For
                    End If
                Next
            Next
        End If

        ' position is a class field that keeps its value between calls. Each described group
        ' returns from inside this loop, so the next call resumes at the following slot. Slots
        ' with an empty description are passed over without producing a record.
        Do While position <= 200
            If Len(Analysis_description(position)) > 0 Then
                Dim line_total As Single = 0
                ' month1_v and month2_v are only read when count reaches 2, which means both were
                ' assigned in the same iteration.
                Dim month1_v As Single
                Dim month2_v As Single
                group_t.Text = Analysis_description(position)
                ' loopc is the calendar month, and prev is normally the month before it; in
                ' calendar mode January's prev is bucket 0, the previous December.
                For loopc = 1 To 12
                    Dim prev As Integer = loopc - 1
                    ' In financial mode, January is compared with December (bucket 12, which falls
                    ' in the previous calendar year).
                    If finance_v = -1 And loopc = 1 Then prev = 12
                    ' July, the first financial month, is compared with bucket 0, the June before
                    ' the year.
                    If finance_v = -1 And loopc = 7 Then prev = 0
                    ' A month only gets a cell when it has records. The variance itself also needs
                    ' records in the comparison month.
                    If Analysis_total_records(position, loopc) > 0 Then
                        ' For money groups the variance is the difference of the two monthly
                        ' averages. For example, 3 records totalling 450 (average 150) against 2
                        ' totalling 325 (average 162.5) give -12.5.
                        If Analysis_type(position) = 1 Then 'financial
                            Dim count As Integer = 0
                            If Analysis_total_records(position, loopc) > 0 Then
                                count = count + 1
                                month1_v = Analysis_amount(position, loopc) / Analysis_total_records(position, loopc)
                            End If
                            ' Each month is compared with the previous month's bucket. Month 1 uses
                            ' bucket 0 in calendar-year mode and bucket 12 in financial-year mode,
                            ' where July uses bucket 0; in date-range mode January never reaches a
                            ' count of 2.
                            If Analysis_total_records(position, prev) > 0 Then
                                count = count + 1
                                month2_v = Analysis_amount(position, prev) / Analysis_total_records(position, prev)
                            End If
                            If count = 2 Then
                                line_total = line_total + (month1_v - month2_v)
                                ' Math.Round rounds halves to even, so -12.5 becomes -12. Str puts
                                ' the minus before the digits ("-12"), and Right drops that minus
                                ' so the text reads "-$12". When the rounded text is "0" the cell
                                ' reads "$0".
                                If month1_v - month2_v < 0 Then
                                    work = Trim(Str(Math.Round(month1_v - month2_v, 0)))
                                    If work <> "0" Then
                                        work = "-$" & Microsoft.VisualBasic.Right(work, Len(work) - 1)
                                    Else
                                        work = "$0"
                                    End If
                                Else
                                    ' Positive or zero differences get a leading "+$", for example
                                    ' +$4.
                                    work = "+$" & Math.Round(month1_v - month2_v, 0)
                                End If

                                ' total_finance adds the unrounded variance of every money group
                                ' for this calendar month, for the totals record. Graph_amount
                                ' keeps the rounded value for the charts.
                                total_finance(loopc) = total_finance(loopc) + (month1_v - month2_v)
                                Graph_amount(position, loopc) = Math.Round(month1_v - month2_v, 0)
                            End If
                        Else

                            ' Other group types, such as attendance, use the same
                            ' average-difference rule but print without a dollar sign, for example
                            ' +3 or -2.
                            Dim count As Integer = 0
                            If Analysis_total_records(position, loopc) > 0 Then
                                month1_v = Analysis_amount(position, loopc) / Analysis_total_records(position, loopc)
                                count = count + 1
                            End If
                            If Analysis_total_records(position, prev) > 0 Then
                                month2_v = Analysis_amount(position, prev) / Analysis_total_records(position, prev)
                                count = count + 1
                            End If
                            If count = 2 Then
                                line_total = line_total + (month1_v - month2_v)
                                If month1_v - month2_v < 0 Then
                                    ' Taking Abs of the rounded value leaves exactly one leading
                                    ' minus in the text.
                                    work = "-" & Trim(Str(Math.Abs(Math.Round(month1_v - month2_v))))
                                Else
                                    work = "+" & Trim(Str(Math.Round(month1_v - month2_v)))
                                End If

                                ' total_attendance collects the non-money variances per month for
                                ' the attendance totals row.
                                total_attendance(loopc) = total_attendance(loopc) + (month1_v - month2_v)
                                Graph_amount(position, loopc) = Math.Round(month1_v - month2_v, 0)
                            End If
                        End If

                        ' Calendar and date-range layouts put month n in column n. Otherwise the
                        ' columns start at July: calendar month 7 goes to Amount1 and month 1 to
                        ' Amount7, matching the headings set in setup_values.
                        If Weekly_Monthly_Sub.Weekly_Monthly_Calender_Check() = -1 Or Weekly_Monthly_Sub.Weekly_Monthly_date_Check() = -1 Then
                            Select Case loopc
                                Case 1
                                    Amount1.Text = work
                                Case 2
                                    Amount2.Text = work
                                Case 3
                                    Amount3.Text = work
                                Case 4
                                    Amount4.Text = work
                                Case 5
                                    Amount5.Text = work
                                Case 6
                                    Amount6.Text = work
                                Case 7
                                    Amount7.Text = work
                                Case 8
                                    Amount8.Text = work
                                Case 9
                                    Amount9.Text = work
                                Case 10
                                    Amount10.Text = work
                                Case 11
                                    Amount11.Text = work
                                Case 12
                                    Amount12.Text = work
                            End Select
                        Else
                            Select Case loopc
                                Case 1
                                    Amount7.Text = work
                                Case 2
                                    Amount8.Text = work
                                Case 3
                                    Amount9.Text = work
                                Case 4
                                    Amount10.Text = work
                                Case 5
                                    Amount11.Text = work
                                Case 6
                                    Amount12.Text = work
                                Case 7
                                    Amount1.Text = work
                                Case 8
                                    Amount2.Text = work
                                Case 9
                                    Amount3.Text = work
                                Case 10
                                    Amount4.Text = work
                                Case 11
                                    Amount5.Text = work
                                Case 12
                                    Amount6.Text = work
                            End Select
                        End If

                    End If
                Next
                ' The full-year cell is the sum of the monthly variances, not a difference of
                ' yearly averages, and uses the monthly format. For example, -12.5, +4 and +20 sum
                ' to 11.5, which rounds to +$12.
                If Analysis_type(position) = 1 Then 'financial
                    If line_total < 0 Then
                        work = Trim(Str(Math.Round(line_total, 0)))
                        If work <> "0" Then
                            full_year.Text = "-$" & Microsoft.VisualBasic.Right(work, Len(work) - 1)
                        Else
                            full_year.Text = "$0"
                        End If
                    Else
                        full_year.Text = "+$" & Math.Round(line_total, 0)
                    End If
                    ' Graph_full_year keeps the unrounded sum for the chart's year bar.
                    Graph_full_year(position) = line_total
                End If
                If Analysis_type(position) = 2 Then 'attendance
                    If line_total < 0 Then
                        full_year.Text = "-" & Trim(Str(Math.Abs(Math.Round(line_total))))
                    Else
                        full_year.Text = "+" & Trim(Str(Math.Round(line_total)))
                    End If
                    Graph_full_year(position) = line_total
                End If
                ' The row's divider lines are shown only on group records.
                Make_lines_visible()
                position = position + 1
                ' EOF False hands this group's row to the report. Returning here is what makes one
                ' record per group.
                eArgs.EOF = False
                Exit Sub
            Else
                position = position + 1
            End If
        Loop

        ' Reached once position passes 200. Total_Bottom allows a single totals record; on the
        ' next call both guards are spent and EOF is set True.
        If Total_Bottom = 0 Then
            Total_Bottom = -1
            For loopc = 1 To 12
                ' A month whose summed variance is exactly zero, including a month with no
                ' figures, is left blank.
                If total_finance(loopc) <> 0 Then
                    If total_finance(loopc) < 0 Then
                        work = Trim(Str(Math.Round(total_finance(loopc), 0)))
                        If work <> "0" Then
                            work = "-$" & Microsoft.VisualBasic.Right(work, Len(work) - 1)
                        Else
                            work = "$0"
                        End If
                    Else
                        work = "+$" & Math.Round(total_finance(loopc), 0)
                    End If
                    ' Marks that at least one money total was written in this call.
                    finance_shown = -1
                    ' Same column rotation as the group rows, so the totals line up under their
                    ' months.
                    If Weekly_Monthly_Sub.Weekly_Monthly_Calender_Check() = -1 Or Weekly_Monthly_Sub.Weekly_Monthly_date_Check() = -1 Then
                        Select Case loopc
                            Case 1
                                fin_t1.Text = work
                            Case 2
                                fin_t2.Text = work
                            Case 3
                                fin_t3.Text = work
                            Case 4
                                fin_t4.Text = work
                            Case 5
                                fin_t5.Text = work
                            Case 6
                                fin_t6.Text = work
                            Case 7
                                fin_t7.Text = work
                            Case 8
                                fin_t8.Text = work
                            Case 9
                                fin_t9.Text = work
                            Case 10
                                fin_t10.Text = work
                            Case 11
                                fin_t11.Text = work
                            Case 12
                                fin_t12.Text = work
                        End Select
                    Else
                        Select Case loopc
                            Case 1
                                fin_t7.Text = work
                            Case 2
                                fin_t8.Text = work
                            Case 3
                                fin_t9.Text = work
                            Case 4
                                fin_t10.Text = work
                            Case 5
                                fin_t11.Text = work
                            Case 6
                                fin_t12.Text = work
                            Case 7
                                fin_t1.Text = work
                            Case 8
                                fin_t2.Text = work
                            Case 9
                                fin_t3.Text = work
                            Case 10
                                fin_t4.Text = work
                            Case 11
                                fin_t5.Text = work
                            Case 12
                                fin_t6.Text = work
                        End Select
                    End If
                End If
            Next

            ' Attendance totals use the signed format without currency and the same column
            ' rotation.
            For loopc = 1 To 12 'attencance finish
                If total_attendance(loopc) <> 0 Then
                    If total_attendance(loopc) < 0 Then
                        work = "-" & Trim(Str(Math.Abs(Math.Round(total_attendance(loopc)))))
                    Else
                        work = "+" & Trim(Str(Math.Round(total_attendance(loopc))))
                    End If
                    attendance_shown = -1
                    If Weekly_Monthly_Sub.Weekly_Monthly_Calender_Check() = -1 Or Weekly_Monthly_Sub.Weekly_Monthly_date_Check() = -1 Then
                        Select Case loopc
                            Case 1
                                att_t1.Text = work
                            Case 2
                                att_t2.Text = work
                            Case 3
                                att_t3.Text = work
                            Case 4
                                att_t4.Text = work
                            Case 5
                                att_t5.Text = work
                            Case 6
                                att_t6.Text = work
                            Case 7
                                att_t7.Text = work
                            Case 8
                                att_t8.Text = work
                            Case 9
                                att_t9.Text = work
                            Case 10
                                att_t10.Text = work
                            Case 11
                                att_t11.Text = work
                            Case 12
                                att_t12.Text = work
                        End Select
                    Else
                        Select Case loopc
                            Case 1
                                att_t7.Text = work
                            Case 2
                                att_t8.Text = work
                            Case 3
                                att_t9.Text = work
                            Case 4
                                att_t10.Text = work
                            Case 5
                                att_t11.Text = work
                            Case 6
                                att_t12.Text = work
                            Case 7
                                att_t1.Text = work
                            Case 8
                                att_t2.Text = work
                            Case 9
                                att_t3.Text = work
                            Case 10
                                att_t4.Text = work
                            Case 11
                                att_t5.Text = work
                            Case 12
                                att_t6.Text = work
                        End Select
                    End If
                End If
            Next

            ' Each total caption is shown only when at least one of its monthly totals was
            ' written.
            If finance_shown = -1 Then finance_total.Visible = True
            If attendance_shown = -1 Then attendance_total.Visible = True

            ' The totals record is still a real record, so EOF stays False and the charts below
            ' are filled before it prints.
            eArgs.EOF = False

            Load_weekly_Graph_Values()

            Dim graph_position As Integer = 0

            Dim y_legend As String = ""
            Dim start_bar As Integer = 2
            Dim finish_bar As Integer = 12
            Dim second_color As Integer = -1

            Dim no_graphs As Integer = 0

            Graph_Active = -1
            Setup_graph_legend()
            ' Every slot flagged in Wk_Graph_Active gets a chart, in slot order, starting at
            ' ChartControl1.
            For Loopc = 0 To 200

                If Wk_Graph_Active(Loopc) = -1 Then
                    no_graphs = -1
                    Dim chart_title As String
                    ' Money groups get " $" added to the chart title.
                    If Analysis_type(Loopc) = 1 Then
                        chart_title = Analysis_description(Loopc) & " $"
                    Else
                        chart_title = Analysis_description(Loopc)
                    End If
                    ' figures has 13 entries: indexes 0 to 11 are months in legend order and index
                    ' 12 is the full year. Months without a variance stay 0.
                    Dim figures(12) As Integer
                    Dim value As Integer
                    ' financial_order is set to -1 once the financial option is found and then
                    ' stays -1 for the remaining charts in this call.
                    If Weekly_Monthly_Sub.Weekly_Monthly_financial_Check() = -1 Then
                        financial_order = -1
                    End If
                    ' In financial order, calendar month m+1 goes to index (m+6) mod 12. July (m =
                    ' 6) lands at 0 and January (m = 0) at 6, matching the July-first X_Legend.
                    For month As Integer = 0 To 11
                        If financial_order = -1 Then
                            Select Case month
                                Case 0
                                    value = 6
                                Case 1
                                    value = 7
                                Case 2
                                    value = 8
                                Case 3
                                    value = 9
                                Case 4
                                    value = 10
                                Case 5
                                    value = 11
                                Case 6
                                    value = 0
                                Case 7
                                    value = 1
                                Case 8
                                    value = 2
                                Case 9
                                    value = 3
                                Case 10
                                    value = 4
                                Case 11
                                    value = 5
                            End Select
                        Else
                            value = month
                        End If
                        figures(value) = Graph_amount(Loopc, month + 1)

                    Next
                    ' The year bar is filled only when the group had any positive records. Storing
                    ' it in the Integer array converts it to a whole number.
                    If Analysis_total_full_records(Loopc) > 0 Then figures(12) = Graph_full_year(Loopc)
                    ' Only graph_position 0 to 11 has a case. Later active slots are counted but
                    ' get no chart.
                    Select Case graph_position
                        Case 0
                            Chart_manage(ChartControl1, chart_title, y_legend, figures, X_Legend, start_bar, finish_bar, second_color)
                        Case 1
                            Chart_manage(ChartControl2, chart_title, y_legend, figures, X_Legend, start_bar, finish_bar, second_color)
                        Case 2
                            Chart_manage(ChartControl3, chart_title, y_legend, figures, X_Legend, start_bar, finish_bar, second_color)
                        Case 3
                            Chart_manage(ChartControl4, chart_title, y_legend, figures, X_Legend, start_bar, finish_bar, second_color)
                        Case 4
                            Chart_manage(ChartControl5, chart_title, y_legend, figures, X_Legend, start_bar, finish_bar, second_color)
                        Case 5
                            Chart_manage(ChartControl6, chart_title, y_legend, figures, X_Legend, start_bar, finish_bar, second_color)
                        Case 6
                            Chart_manage(ChartControl7, chart_title, y_legend, figures, X_Legend, start_bar, finish_bar, second_color)
                        Case 7
                            Chart_manage(ChartControl8, chart_title, y_legend, figures, X_Legend, start_bar, finish_bar, second_color)
                        Case 8
                            Chart_manage(ChartControl9, chart_title, y_legend, figures, X_Legend, start_bar, finish_bar, second_color)
                        Case 9
                            Chart_manage(ChartControl10, chart_title, y_legend, figures, X_Legend, start_bar, finish_bar, second_color)
                        Case 10
                            Chart_manage(ChartControl11, chart_title, y_legend, figures, X_Legend, start_bar, finish_bar, second_color)
                        Case 11
                            Chart_manage(ChartControl12, chart_title, y_legend, figures, X_Legend, start_bar, finish_bar, second_color)

                    End Select
                    graph_position = graph_position + 1
                End If
            Next
            ' no_graphs stays 0 only when no slot was flagged; then PageBreak1 is hidden.
            If no_graphs = 0 Then
                PageBreak1.Visible = False
            End If
            Exit Sub
        End If

        ' Reached on any call after the totals record, which ends the data.
        eArgs.EOF = True
    End Sub
    Private Sub PageFooter1_Format_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.Format
        ' Fills the page number each time a page footer is formatted.
        Report_Setup.Report_Page_Number(Page_Number, Me)
    End Sub
    Private Sub ReportHeader1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader1.BeforePrint
        ' Fills the title, logo and header line just before the report header prints.
        Report_Setup.Setup_Report_Header(Title, Logo, Header_line)
    End Sub

    ''' <summary>
    ''' Sets the month headings, the financal_year flag and the period bounds date_start and
    ''' date_finish. It also sets the mode flags month_v and finance_v, year_v (all read by
    ''' FetchData) and the Table_Details caption. It must run before the query in ReportStart opens.
    ''' </summary>
    Private Sub setup_values()
        ' The headings use the same January-first or July-first choice as FetchData's column
        ' placement.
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
        ' In date-range mode the bounds come from the selection and are put in order first. The
        ' caption is built before Fix_actual_Dates, so it shows dates as the user entered them.
        If Weekly_Monthly_Sub.Weekly_Monthly_date_Check() = -1 Then
            date_start = Weekly_Monthly_Sub.Weekly_Monthly_date1_from()
            date_finish = Weekly_Monthly_Sub.Weekly_Monthly_date1_to()
            Dim Total_records As Integer = Weekly_Monthly_Sub.Weekly_Monthly_Record_total()
            Common_Dates.Correct_Date_Order(date_start, date_finish)
            Table_Details.Text = date_start & " to " & date_finish & " (" & Total_records & " records ) " & Weekly_Monthly_Sub.Weekly_Monthly_Project_Title() & " project"
            Common_Dates.Fix_actual_Dates(date_start, date_finish) 'convert date format to database format

        End If
        If Weekly_Monthly_Sub.Weekly_Monthly_year_Check() = -1 Then
            month_v = -1
            ' When Roster_Date_Ausy_USA is 1 the dates are written day/month/year, otherwise
            ' month/day/year. Because & binds looser than -, year() - 1 is computed before
            ' concatenation. For 2024 this gives 01/12/2023 to 31/12/2024.
            If Roster_Date_Ausy_USA = 1 Then
                date_start = "01/12/" & Weekly_Monthly_Sub.Weekly_Monthly_year() - 1
                date_finish = "31/12/" & Weekly_Monthly_Sub.Weekly_Monthly_year()
            Else
                date_start = "12/01/" & Weekly_Monthly_Sub.Weekly_Monthly_year() - 1
                date_finish = "12/31/" & Weekly_Monthly_Sub.Weekly_Monthly_year()
            End If
            ' year_v is the previous year, so FetchData can route that December into bucket 0.
            year_v = Weekly_Monthly_Sub.Weekly_Monthly_year() - 1
            Table_Details.Text = Weekly_Monthly_Sub.Weekly_Monthly_year() & " Calendar Year (" & Weekly_Monthly_Sub.Weekly_Monthly_Project_Title() & " project)"

            Fix_actual_Dates(date_start, date_finish) 'convert date format to database format
        End If
        ' Financial mode covers 1 June of the previous year to 30 June of the selected year. The
        ' extra June supplies the comparison for July, and the caption shows these dates before
        ' conversion.
        If Weekly_Monthly_Sub.Weekly_Monthly_financial_Check() = -1 Then
            finance_v = -1
            If Roster_Date_Ausy_USA = 1 Then
                date_start = "01/06/" & Weekly_Monthly_Sub.Weekly_Monthly_year() - 1
                date_finish = "30/06/" & Weekly_Monthly_Sub.Weekly_Monthly_year()
            Else
                date_start = "06/01/" & Weekly_Monthly_Sub.Weekly_Monthly_year() - 1
                date_finish = "06/30/" & Weekly_Monthly_Sub.Weekly_Monthly_year()
            End If

            ' FetchData uses year_v to send only the earlier June to bucket 0.
            year_v = Weekly_Monthly_Sub.Weekly_Monthly_year() - 1
            Table_Details.Text = Weekly_Monthly_Sub.Weekly_Monthly_year() & " Financial Year (" & Weekly_Monthly_Sub.Weekly_Monthly_Project_Title() & " project ) (" & date_start & " to " & date_finish & ")"
            Fix_actual_Dates(date_start, date_finish) 'convert date format to database format
        End If

    End Sub


    ''' <summary>
    ''' Clears every row label and hides the row's divider lines. It is called at the start of each
    ''' FetchData, so a record shows only what that call writes.
    ''' </summary>
    Public Sub Reset_objects()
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

    ''' <summary>
    ''' Undoes the line hiding done by Reset_objects; only group records call it.
    ''' </summary>
    Public Sub Make_lines_visible()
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
    ''' X_Legend has 13 labels, and index 12 "Year" matches figures(12). The calendar and date-range
    ''' options get January-first labels; every other option gets the July-first order.
    ''' </summary>
    Public Sub Setup_graph_legend()
        ' Uses the same condition as setup_values. The order of the chart figures is chosen
        ' separately, by the financial check in FetchData.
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
        Try
            Startup_Shutdown.Format_filters_in_use = ""
            ' Lays out the shared title, logo, lines and sections before any data is read.
            Call Report_Setup.Setup_Report(Me, 0, 0, Me.Title, Me.Logo, Me.Header_line, Me.thin_line, Me.thick_line, Me.Footer_vision, Me.Detail1, Me.ReportHeader1, Me.PageFooter1, Me.Report_Name, Me.Alpha_Label, 0)
            Call Report_Setup.Setup_Report_Data_Tables()
            ' Must come before the query below, because it sets date_start and date_finish.
            setup_values()
            ' Fills the group ids, descriptions, types, chart flags and the extra filter text flt
            ' used by FetchData and the query.
            Call Weekly_Monthly_Sub.Get_Weekly_Monthy_Filters(Analysis_item, Analysis_description, Analysis_type, flt, Wk_Graph_Active)
            ' Makes the first FetchData call run the aggregation pass.
            output_info = 0
            ' The date bounds go between # marks as date literals, after the setup_values
            ' conversion. flt is appended after the period condition.
            Call DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_weekly_output_anlaysis] WHERE ([weekly_project_id]=" & Weekly_Monthly_Sub.Weekly_Monthly_Project_ID & ") AND ([weekly_date]>= #" & date_start & "# AND [weekly_date]<=  #" & date_finish & "#) " & flt & ";")
        Catch ex As Exception
            ' Any failure during setup is passed to err under this routine's name rather than
            ' stopping the report.
            err("Weekly Analysis Report Start", ex, "", 0)
        End Try
    End Sub

End Class
