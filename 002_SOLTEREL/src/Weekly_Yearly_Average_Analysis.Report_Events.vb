' Builds a year-by-year report of average weekly amounts for selected money and attendance groups,
' with up to twelve year columns and a full-period column. ReportStart lays out the report, fills
' the year columns in setup_values, loads the chosen groups and opens the weekly records.
' FetchData then aggregates all records on its first call and emits one detail record per
' described group, resuming each time from the shared position counter. Last, it emits one totals
' record that also feeds the charts. The flags output_info and Total_Bottom make the aggregation
' and the totals run once each, and Reset_objects clears the detail controls before every record.
Partial Public Class Weekly_Yearly_Average_Analysis
    Inherits GrapeCity.ActiveReports.SectionReport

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
    Private WithEvents ChartControl1 As GrapeCity.ActiveReports.SectionReportModel.ChartControl
    Private WithEvents ChartControl2 As GrapeCity.ActiveReports.SectionReportModel.ChartControl
    Private WithEvents ChartControl3 As GrapeCity.ActiveReports.SectionReportModel.ChartControl
    Private WithEvents ChartControl4 As GrapeCity.ActiveReports.SectionReportModel.ChartControl
    Private WithEvents ChartControl5 As GrapeCity.ActiveReports.SectionReportModel.ChartControl
    Private WithEvents ChartControl6 As GrapeCity.ActiveReports.SectionReportModel.ChartControl
    Private WithEvents ChartControl7 As GrapeCity.ActiveReports.SectionReportModel.ChartControl
    Private WithEvents ChartControl8 As GrapeCity.ActiveReports.SectionReportModel.ChartControl
    Private WithEvents PageBreak1 As GrapeCity.ActiveReports.SectionReportModel.PageBreak
    Private WithEvents ChartControl9 As GrapeCity.ActiveReports.SectionReportModel.ChartControl
    Private WithEvents ChartControl10 As GrapeCity.ActiveReports.SectionReportModel.ChartControl
    Private WithEvents ChartControl11 As GrapeCity.ActiveReports.SectionReportModel.ChartControl
    Private WithEvents ChartControl12 As GrapeCity.ActiveReports.SectionReportModel.ChartControl

    ''' <summary>
    ''' The report engine calls this once per detail record until EOF is set True; each call either
    ''' fills one record and returns early, or ends the data.
    ''' </summary>
    Private Sub PC_Report_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

        Dim financial As Single
        Dim temp_value As String
        Dim i As Integer
        Dim temp_doc As String
        Dim graph_completed As Integer
        Dim weekly_date As System.DateTime
        Dim w_year As Integer
        Dim item As Integer
        Dim money As Single
        Dim finance_done As Integer
        Dim attendance_done As Integer

        ' Every record starts blank with its grid lines hidden, so the totals record carries no
        ' group name, no per-group amounts and no lines.
        Reset_objects()

        ' The whole record set is read on the first call only; ReportStart sets output_info to 0
        ' and it becomes -1 here, so later calls go straight to output.
        If output_info = 0 Then
            output_info = -1
            For i = 0 To Startup_Shutdown.MaxRowSV
                weekly_date = DB_Family_View_Single.ViewSV("weekly_date", i)
                w_year = weekly_date.Year
                ' Maps the record's calendar year to its column 1 to 12 through year_position, and
                ' w_year is reused to hold that column number. Unused columns hold 0, which no
                ' DateTime year equals.
                For item = 1 To 12
                    If year_position(item) = w_year Then
                        w_year = item
                        Exit For
                    End If
                Next item
                ' Years with no column are left out of the report.
                If item > 12 Then Continue For
                ' item is reused for the record's group id, which is matched against the selected
                ' groups in Analysis_item.
                item = DB_Family_View_Single.ViewSV("group_id", i)
                For row = 0 To 200
                    If item = Analysis_item(row) Then
                        money = DB_Family_View_Single.ViewSV("amount", i)
                        ' Only positive amounts are counted, in both the sum and the record count,
                        ' so zero or negative weeks do not pull the average down. Example: amounts
                        ' 100, 0 and 200 in one year give a sum of 300 over 2 records.
                        If money > 0 Then
                            Analysis_amount(row, w_year) = Analysis_amount(row, w_year) + money
                            Analysis_full_year(row) = Analysis_full_year(row) + money
                            Analysis_total_records(row, w_year) = Analysis_total_records(row, w_year) + 1
                            Analysis_total_full_records(row) = Analysis_total_full_records(row) + 1
                            Exit For
                        End If
                    End If
                Next row
            Next i
        End If

        ' position is shared state, not a local. The loop resumes at the group after the last one
        ' emitted, and it skips groups with an empty description.
        For position = position To 200
            If Len(Analysis_description(position)) > 0 Then
                group_t.Text = Analysis_description(position)
                For count = 1 To 12
                    ' A year with no counted records leaves its cell blank instead of dividing by
                    ' zero.
                    If Analysis_total_records(position, count) > 0 Then
                        If Analysis_type(position) = 1 Then
                            ' The cell shows the average per counted week, the sum divided by the
                            ' record count, rounded to a whole number by Math.Round's default
                            ' to-even rule. For example, 600 over 3 records shows $200, and 5 over
                            ' 2 records (2.5) shows $2. Money groups (type 1) get a dollar sign.
                            temp_value = "$" & Math.Round(Analysis_amount(position, count) / Analysis_total_records(position, count), 0)
                            ' The unrounded average is added to the column total, so the totals
                            ' record shows the sum of each group's yearly averages, kept apart for
                            ' money and attendance.
                            total_finance(count) = total_finance(count) + (Analysis_amount(position, count) / Analysis_total_records(position, count))
                        Else
                            temp_value = Trim(Str(Math.Round(Analysis_amount(position, count) / Analysis_total_records(position, count), 0)))
                            total_attendance(count) = total_attendance(count) + (Analysis_amount(position, count) / Analysis_total_records(position, count))
                        End If
                        Select Case count
                            Case 1
                                Amount1.Text = temp_value
                            Case 2
                                Amount2.Text = temp_value
                            Case 3
                                Amount3.Text = temp_value
                            Case 4
                                Amount4.Text = temp_value
                            Case 5
                                Amount5.Text = temp_value
                            Case 6
                                Amount6.Text = temp_value
                            Case 7
                                Amount7.Text = temp_value
                            Case 8
                                Amount8.Text = temp_value
                            Case 9
                                Amount9.Text = temp_value
                            Case 10
                                Amount10.Text = temp_value
                            Case 11
                                Amount11.Text = temp_value
                            Case 12
                                Amount12.Text = temp_value
                        End Select
                    End If
                Next count
                ' The full-period cell averages over every counted week across all year columns:
                ' Analysis_full_year divided by Analysis_total_full_records.
                If Analysis_full_year(position) > 0 Then
                    If Analysis_type(position) = 1 Then
                        If Analysis_total_full_records(position) > 0 Then
                            full_year.Text = "$" & Math.Round(Analysis_full_year(position) / Analysis_total_full_records(position), 0)
                        End If
                    End If
                    If Analysis_type(position) = 2 Then
                        If Analysis_total_full_records(position) > 0 Then
                            full_year.Text = Math.Round(Analysis_full_year(position) / Analysis_total_full_records(position), 0)
                        End If
                    End If
                End If
                ' Grid lines are shown only on group records. Setting EOF False and leaving with
                ' Exit Sub hands this one record to the engine, and position is advanced first so
                ' the next call starts at the following group.
                Make_lines_visible()
                position = position + 1
                eArgs.EOF = False
                Exit Sub
            End If
        Next position

        ' Reached once all groups are output. Total_Bottom lets the totals record be produced
        ' once; the call after it takes the Else branch and sets EOF True, which ends the report.
        If Total_Bottom = 0 Then
            Total_Bottom = -1
            For i = 1 To 12
                If total_finance(i) > 0 Then
                    ' Finance totals are rounded and given a dollar sign; columns whose total is 0
                    ' stay blank.
                    temp_value = "$" & Trim(Str(Math.Round(total_finance(i), 0)))
                    finance_done = -1
                    Select Case i
                        Case 1
                            fin_t1.Text = temp_value
                        Case 2
                            fin_t2.Text = temp_value
                        Case 3
                            fin_t3.Text = temp_value
                        Case 4
                            fin_t4.Text = temp_value
                        Case 5
                            fin_t5.Text = temp_value
                        Case 6
                            fin_t6.Text = temp_value
                        Case 7
                            fin_t7.Text = temp_value
                        Case 8
                            fin_t8.Text = temp_value
                        Case 9
                            fin_t9.Text = temp_value
                        Case 10
                            fin_t10.Text = temp_value
                        Case 11
                            fin_t11.Text = temp_value
                        Case 12
                            fin_t12.Text = temp_value
                    End Select
                End If
            Next i
            For i = 1 To 12
                ' Attendance totals are written unrounded, as Str formats them, and only for
                ' positive columns.
                temp_value = Trim(Str(total_attendance(i)))
                If total_attendance(i) > 0 Then
                    attendance_done = -1
                    Select Case i
                        Case 1
                            att_t1.Text = temp_value
                        Case 2
                            att_t2.Text = temp_value
                        Case 3
                            att_t3.Text = temp_value
                        Case 4
                            att_t4.Text = temp_value
                        Case 5
                            att_t5.Text = temp_value
                        Case 6
                            att_t6.Text = temp_value
                        Case 7
                            att_t7.Text = temp_value
                        Case 8
                            att_t8.Text = temp_value
                        Case 9
                            att_t9.Text = temp_value
                        Case 10
                            att_t10.Text = temp_value
                        Case 11
                            att_t11.Text = temp_value
                        Case 12
                            att_t12.Text = temp_value
                    End Select
                End If
            Next i
            ' Each total label is shown only when at least one column of that kind had a value;
            ' finance_done and attendance_done start at 0 on every call.
            If finance_done = -1 Then
                finance_total.Visible = True
            End If
            If attendance_done = -1 Then
                attendance_total.Visible = True
            End If
            eArgs.EOF = False
            Load_weekly_Graph_Values()
            graph_completed = 0
            temp_doc = ""
            Dim chart_type As Integer = 2
            Dim font_size As Integer = 12
            Dim background2 As Integer = -1
            Graph_Active = -1
            ' Setup_graph_legend relies on graph_objects and mk_text from setup_values; it gives
            ' one legend label per year column plus a closing Total.
            Setup_graph_legend()
            Dim no_graphs As Integer = 0
            ' Each group flagged -1 in Wk_Graph_Active gets the next chart control in order. A
            ' group past the twelfth has no matching Case and is not drawn.
            For row = 0 To 200
                If Wk_Graph_Active(row) = -1 Then
                    no_graphs = -1
                    Dim label_y As String
                    If Analysis_type(row) = 1 Then
                        label_y = Analysis_description(row) & " $"
                    Else
                        label_y = Analysis_description(row)
                    End If
                    ' row_of_values has graph_objects + 1 slots, matching X_Legend: one per year
                    ' column, then the full-period figure last. Charts use the yearly sums, not
                    ' the averages, and storing the Single into an Integer rounds them. Example:
                    ' with three years, slots 0 to 2 take columns 1 to 3 and slot 3 takes the
                    ' full-period sum.
                    Dim row_of_values(graph_objects) As Integer
                    For count = 0 To graph_objects - 1
                        ' The array is new on each pass, so a non-positive sum leaves its slot at
                        ' 0.
                        If Analysis_amount(row, count + 1) > 0 Then
                            financial = Analysis_amount(row, count + 1)
                            row_of_values(count) = financial
                        End If
                    Next count
                    If Analysis_full_year(row) > 0 Then
                        row_of_values(graph_objects) = Analysis_full_year(row)
                    End If
                    Select Case graph_completed
                        Case 0
                            Chart_manage(ChartControl1, label_y, temp_doc, row_of_values, X_Legend, chart_type, font_size, background2)
                        Case 1
                            Chart_manage(ChartControl2, label_y, temp_doc, row_of_values, X_Legend, chart_type, font_size, background2)
                        Case 2
                            Chart_manage(ChartControl3, label_y, temp_doc, row_of_values, X_Legend, chart_type, font_size, background2)
                        Case 3
                            Chart_manage(ChartControl4, label_y, temp_doc, row_of_values, X_Legend, chart_type, font_size, background2)
                        Case 4
                            Chart_manage(ChartControl5, label_y, temp_doc, row_of_values, X_Legend, chart_type, font_size, background2)
                        Case 5
                            Chart_manage(ChartControl6, label_y, temp_doc, row_of_values, X_Legend, chart_type, font_size, background2)
                        Case 6
                            Chart_manage(ChartControl7, label_y, temp_doc, row_of_values, X_Legend, chart_type, font_size, background2)
                        Case 7
                            Chart_manage(ChartControl8, label_y, temp_doc, row_of_values, X_Legend, chart_type, font_size, background2)
                        Case 8
                            Chart_manage(ChartControl9, label_y, temp_doc, row_of_values, X_Legend, chart_type, font_size, background2)
                        Case 9
                            Chart_manage(ChartControl10, label_y, temp_doc, row_of_values, X_Legend, chart_type, font_size, background2)
                        Case 10
                            Chart_manage(ChartControl11, label_y, temp_doc, row_of_values, X_Legend, chart_type, font_size, background2)
                        Case 11
                            Chart_manage(ChartControl12, label_y, temp_doc, row_of_values, X_Legend, chart_type, font_size, background2)
                    End Select
                    graph_completed = graph_completed + 1
                End If
            Next row
            ' When no group is charted, PageBreak1 is hidden so no page break is made for charts.
            If no_graphs = 0 Then
                PageBreak1.Visible = False
            End If
        Else
            eArgs.EOF = True
        End If

    End Sub

    Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format

        ' Page numbering for each formatted page footer is handed to Report_Setup.
        Report_Setup.Report_Page_Number(Page_Number, Me)

    End Sub

    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint

        Report_Setup.Setup_Report_Header(Title, Logo, Header_line)

    End Sub

    ''' <summary>
    ''' Turns the chosen From and To years into up to twelve consecutive year columns, the
    ''' column-to-year lookup FetchData uses, and the date range for the query. It must run before
    ''' the query is opened and before Setup_graph_legend.
    ''' </summary>
    Private Sub setup_values()

        Dim year_start As Integer = Weekly_Yearly_year_From()
        Dim year_end As Integer = Weekly_Yearly_year_To()
        ' A reversed range is swapped so the columns always run from the earlier year.
        If year_end < year_start Then
            Dim temp_year As Integer = year_start
            year_start = year_end
            year_end = temp_year
        End If
        Dim y_start As Integer = year_start
        Dim y_end As Integer = year_end
        ' Example: 2019 to 2021 fills columns 1 to 3 with 2019, 2020 and 2021, leaves columns 4 to
        ' 12 blank with value 0, and adds 3 to graph_objects. A range longer than twelve years
        ' keeps only its first twelve years as columns.
        For count = 1 To 12
            If year_start <= year_end Then
                mk_text(count) = Trim(Str(year_start))
                mk_value(count) = year_start
                ' graph_objects is added to rather than set, so its final value depends on its
                ' value before this call.
                graph_objects = graph_objects + 1
            Else
                mk_text(count) = ""
                mk_value(count) = 0
            End If
            year_start = year_start + 1
        Next count
        Month1.Text = mk_text(1)
        Month2.Text = mk_text(2)
        Month3.Text = mk_text(3)
        Month4.Text = mk_text(4)
        Month5.Text = mk_text(5)
        Month6.Text = mk_text(6)
        Month7.Text = mk_text(7)
        Month8.Text = mk_text(8)
        Month9.Text = mk_text(9)
        Month10.Text = mk_text(10)
        Month11.Text = mk_text(11)
        Month12.Text = mk_text(12)
        year_position(1) = mk_value(1)
        year_position(2) = mk_value(2)
        year_position(3) = mk_value(3)
        year_position(4) = mk_value(4)
        year_position(5) = mk_value(5)
        year_position(6) = mk_value(6)
        year_position(7) = mk_value(7)
        year_position(8) = mk_value(8)
        year_position(9) = mk_value(9)
        year_position(10) = mk_value(10)
        year_position(11) = mk_value(11)
        year_position(12) = mk_value(12)

        ' When Roster_Date_Ausy_USA is 1 the end date is written day first, otherwise month first;
        ' 01/01 reads the same either way. The range still runs to y_end even past the twelfth
        ' column, and FetchData skips those rows.
        If Roster_Date_Ausy_USA = 1 Then
            date_start = "01/01/" & Trim(Str(y_start))
            date_finish = "31/12/" & Trim(Str(y_end))
        Else
            date_start = "01/01/" & Trim(Str(y_start))
            date_finish = "12/31/" & Trim(Str(y_end))
        End If
        Table_Details.Text = y_start & " to " & y_end & " " & Weekly_Yearly_Project_Title() & " project"
        Fix_actual_Dates(date_start, date_finish)

    End Sub

    ''' <summary>
    ''' Blanks every detail field and hides the detail grid lines; FetchData calls it before
    ''' building each record so no values carry over between records.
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
    ''' X_Legend is resized to graph_objects + 1 entries: year labels from mk_text(1 to
    ''' graph_objects) at 0 to graph_objects - 1, then Total last. Example: three years give 2019,
    ''' 2020, 2021, Total.
    ''' </summary>
    Public Sub Setup_graph_legend()

        ReDim X_Legend(graph_objects)
        For count = 1 To graph_objects
            X_Legend(count - 1) = mk_text(count)
        Next count
        X_Legend(graph_objects) = "Total"

    End Sub

    Private Sub ReportFooter1_Format(sender As Object, e As EventArgs) Handles ReportFooter1.Format

    End Sub

    Private Sub ReportHeader1_Format(sender As Object, e As EventArgs) Handles ReportHeader1.Format

    End Sub

    ''' <summary>
    ''' Lays the report out, works out the period (setup_values), reads the analysis groups and
    ''' filters, then opens the weekly records of the project in that period for FetchData, as
    ''' the weekly raw data reports do.
    ''' </summary>
    Private Sub PC_Report_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        Try
            Startup_Shutdown.Format_filters_in_use = ""
            Call Report_Setup.Setup_Report(Me, 0, 0, Me.Title, Me.Logo, Me.Header_line, Me.thin_line, Me.thick_line, Me.Footer_vision, Me.Detail1, Me.ReportHeader1, Me.PageFooter1, Me.Report_Name, Me.Alpha_Label, 0)
            Call Report_Setup.Setup_Report_Data_Tables()
            setup_values()
            ' The group arrays and flt filled here drive both the query and FetchData's matching,
            ' and flt is appended to the WHERE clause as it stands.
            Call Weekly_Monthly_Sub.Get_Weekly_Monthy_Filters(Analysis_item, Analysis_description, Analysis_type, flt, Wk_Graph_Active)
            ' Resetting output_info makes the first FetchData call aggregate the newly opened
            ' records.
            output_info = 0
            ' The dates from setup_values go inside # delimiters as date literals, and the project
            ' id is read from Weekly_Monthly_Sub.
            Call DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_weekly_output_anlaysis] WHERE ([weekly_project_id]=" & Weekly_Monthly_Sub.Weekly_Monthly_Project_ID & ") AND ([weekly_date]>= #" & date_start & "# AND [weekly_date]<=  #" & date_finish & "#) " & flt & ";")
        Catch ex As Exception
            ' Any failure during setup is reported through err with this label instead of being
            ' raised to the report engine.
            err("Weekly Analysis Report Start", ex, "", 0)
        End Try
    End Sub

End Class
