' Builds a section report that adds up weekly amounts per analysis group by calendar year, in up
' to twelve consecutive year columns plus a full-period total, and then charts the flagged groups.
' ReportStart lays out the report, computes the year columns and date range in setup_values, loads
' the group arrays and filter, and opens the query. FetchData is then called once per record. Its
' first call aggregates every query row into Analysis_amount and Analysis_full_year; later calls
' emit one group row each, then one totals record that also fills the charts, and then end the
' report. Progress between calls is kept in shared state: output_info, position and Total_Bottom.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Chart
Imports GrapeCity.ActiveReports.Chart.Style
Imports GrapeCity.ActiveReports.SectionReportModel

Partial Public Class Weekly_Yearly_Total_Analysis
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' The fifteen grid lines, Line18 to Line31 and Line34, are hidden by Reset_objects at the
    ''' start of every record. Make_lines_visible shows them again only for a group row, so the
    ''' totals record prints without them.
    ''' </summary>
    Private WithEvents Line18 As Global.GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line19 As Global.GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line20 As Global.GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line21 As Global.GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line22 As Global.GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line23 As Global.GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line24 As Global.GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line25 As Global.GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line26 As Global.GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line27 As Global.GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line28 As Global.GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line29 As Global.GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line30 As Global.GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line31 As Global.GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line34 As Global.GrapeCity.ActiveReports.SectionReportModel.Line
    ''' <summary>
    ''' Charted groups are assigned in order: the first group whose Wk_Graph_Active is -1 goes to
    ''' ChartControl1, the next to ChartControl2, and so on. A thirteenth or later flagged group is
    ''' counted but drawn on no chart.
    ''' </summary>
    Private WithEvents ChartControl1 As Global.GrapeCity.ActiveReports.SectionReportModel.ChartControl
    Private WithEvents ChartControl2 As Global.GrapeCity.ActiveReports.SectionReportModel.ChartControl
    Private WithEvents ChartControl3 As Global.GrapeCity.ActiveReports.SectionReportModel.ChartControl
    Private WithEvents ChartControl4 As Global.GrapeCity.ActiveReports.SectionReportModel.ChartControl
    Private WithEvents ChartControl5 As Global.GrapeCity.ActiveReports.SectionReportModel.ChartControl
    Private WithEvents ChartControl6 As Global.GrapeCity.ActiveReports.SectionReportModel.ChartControl
    Private WithEvents ChartControl7 As Global.GrapeCity.ActiveReports.SectionReportModel.ChartControl
    Private WithEvents ChartControl8 As Global.GrapeCity.ActiveReports.SectionReportModel.ChartControl
    ''' <summary>
    ''' Hidden by FetchData when no group is flagged for charting.
    ''' </summary>
    Private WithEvents PageBreak1 As Global.GrapeCity.ActiveReports.SectionReportModel.PageBreak
    Private WithEvents ChartControl9 As Global.GrapeCity.ActiveReports.SectionReportModel.ChartControl
    Private WithEvents ChartControl10 As Global.GrapeCity.ActiveReports.SectionReportModel.ChartControl
    Private WithEvents ChartControl11 As Global.GrapeCity.ActiveReports.SectionReportModel.ChartControl
    Private WithEvents ChartControl12 As Global.GrapeCity.ActiveReports.SectionReportModel.ChartControl

    ''' <summary>
    ''' Each call does one of three things: it emits one group row, or it emits the totals record
    ''' and fills the charts, or it sets EOF to end the report. Group rows appear only while
    ''' position is at most 200, and the totals record appears only while Total_Bottom is 0.
    ''' </summary>
    Private Sub PC_Report_FetchData(ByVal sender As Object, ByVal eArgs As FetchEventArgs) Handles Me.FetchData
        ' Clearing first means a value printed in column 5 for one group never shows under a later
        ' group that has nothing in that year.
        Reset_objects()
        Dim Pay_Row As Integer
        Dim Xref_row As Integer
        Dim pay_amount As Single
        Dim pay_info As String
        Dim chart_text As String
        Dim Print_line As Integer
        Dim Move_position As Integer
        Dim Active_graph As Integer
        Dim group_id As Integer
        Dim header As String

        ' First call only: setting output_info to -1 ensures the query rows are summed just once.
        If output_info = 0 Then
            output_info = -1

            Dim x As Date
            For sv_row As Integer = 0 To MaxRowSV
                x = CDate(ViewSV("weekly_date", sv_row))
                ' The record's calendar year is mapped to a column by searching
                ' year_position(1..12). For example, with columns 2019, 2020 and 2021, a row dated
                ' in 2020 lands in column 2.
                Pay_Row = x.Year
                For Xref_row = 1 To 12
                    If year_position(Xref_row) = Pay_Row Then
                        Pay_Row = Xref_row
                        Exit For
                    End If
                Next Xref_row
                ' When no column holds the year, the For loop ends with Xref_row at 13 and the row
                ' is skipped. This drops any year past the twelfth column.
                If Xref_row > 12 Then Continue For
                group_id = CInt(ViewSV("group_id", sv_row))
                ' Only rows whose group_id matches one of Analysis_item(0..200) are added, and the
                ' first match wins. A group with no entry is left out of both the columns and the
                ' full-period total.
                For Xref_row = 0 To 200
                    If group_id = Analysis_item(Xref_row) Then
                        pay_amount = CSng(ViewSV("amount", sv_row))
                        Analysis_amount(Xref_row, Pay_Row) = Analysis_amount(Xref_row, Pay_Row) + pay_amount
                        Analysis_full_year(Xref_row) = Analysis_full_year(Xref_row) + pay_amount
                        Exit For
                    End If
                Next Xref_row
            Next sv_row
        End If

        ' Scans from the saved position to the next group with a description, prints it as one
        ' record, and returns with EOF False. Groups with an empty description are stepped over
        ' without output.
        Do While position <= 200
            If Len(Analysis_description(position)) > 0 Then
                group_t.Text = Analysis_description(position)
                For Xref_row = 1 To 12
                    ' Zero and negative column sums stay blank. Type 1 groups also feed
                    ' total_finance, and every other type feeds total_attendance. These totals
                    ' grow as rows are printed, so they are complete only once the scan passes
                    ' 200.
                    If Analysis_amount(position, Xref_row) > 0 Then
                        If Analysis_type(position) = 1 Then
                            ' Math.Round uses round-half-to-even, so 12.5 prints as $12 and 13.5
                            ' as $14.
                            pay_info = "$" & Math.Round(Analysis_amount(position, Xref_row), 0)
                            total_finance(Xref_row) = total_finance(Xref_row) + Analysis_amount(position, Xref_row)
                        Else
                            pay_info = Trim(Str(Math.Round(Analysis_amount(position, Xref_row))))
                            total_attendance(Xref_row) = total_attendance(Xref_row) + Analysis_amount(position, Xref_row)
                        End If
                        Select Case Xref_row
                            Case 1
                                Amount1.Text = pay_info
                            Case 2
                                Amount2.Text = pay_info
                            Case 3
                                Amount3.Text = pay_info
                            Case 4
                                Amount4.Text = pay_info
                            Case 5
                                Amount5.Text = pay_info
                            Case 6
                                Amount6.Text = pay_info
                            Case 7
                                Amount7.Text = pay_info
                            Case 8
                                Amount8.Text = pay_info
                            Case 9
                                Amount9.Text = pay_info
                            Case 10
                                Amount10.Text = pay_info
                            Case 11
                                Amount11.Text = pay_info
                            Case 12
                                Amount12.Text = pay_info
                        End Select
                    End If
                Next Xref_row

                ' The full-period cell is filled only for types 1 and 2. A group of any other type
                ' keeps the blank left by Reset_objects.
                If Analysis_full_year(position) > 0 Then
                    If Analysis_type(position) = 1 AndAlso Analysis_full_year(position) > 0 Then
                        full_year.Text = "$" & Math.Round(Analysis_full_year(position), 0)
                    End If
                    If Analysis_type(position) = 2 AndAlso Analysis_full_year(position) > 0 Then
                        full_year.Text = Math.Round(Analysis_full_year(position), 0)
                    End If
                End If
                Make_lines_visible()

                ' Moving past this group before returning lets the next FetchData call resume at
                ' the following index.
                position = position + 1
                eArgs.EOF = False
                Exit Sub
            End If
            position = position + 1
        Loop

        ' Runs once, after the last group. It prints the column totals and keeps the report open
        ' for this one extra record, whose call also fills the charts. The call after it finds
        ' Total_Bottom at -1 and sets EOF True.
        If Total_Bottom = 0 Then
            Total_Bottom = -1
            Dim show_finance_total As Integer
            For Xref_row = 1 To 12
                If total_finance(Xref_row) > 0 Then
                    pay_info = "$" & Trim(Str(Math.Round(total_finance(Xref_row), 0)))
                    show_finance_total = -1
                    Select Case Xref_row
                        Case 1
                            fin_t1.Text = pay_info
                        Case 2
                            fin_t2.Text = pay_info
                        Case 3
                            fin_t3.Text = pay_info
                        Case 4
                            fin_t4.Text = pay_info
                        Case 5
                            fin_t5.Text = pay_info
                        Case 6
                            fin_t6.Text = pay_info
                        Case 7
                            fin_t7.Text = pay_info
                        Case 8
                            fin_t8.Text = pay_info
                        Case 9
                            fin_t9.Text = pay_info
                        Case 10
                            fin_t10.Text = pay_info
                        Case 11
                            fin_t11.Text = pay_info
                        Case 12
                            fin_t12.Text = pay_info
                    End Select
                End If
            Next Xref_row

            Dim show_attendance_total As Integer
            For Xref_row = 1 To 12
                ' Attendance totals go through Str without Math.Round, so a fractional sum shows
                ' its decimals; for example, 12.5 prints as 12.5.
                pay_info = Trim(Str(total_attendance(Xref_row)))
                If total_attendance(Xref_row) > 0 Then
                    show_attendance_total = -1
                    Select Case Xref_row
                        Case 1
                            att_t1.Text = pay_info
                        Case 2
                            att_t2.Text = pay_info
                        Case 3
                            att_t3.Text = pay_info
                        Case 4
                            att_t4.Text = pay_info
                        Case 5
                            att_t5.Text = pay_info
                        Case 6
                            att_t6.Text = pay_info
                        Case 7
                            att_t7.Text = pay_info
                        Case 8
                            att_t8.Text = pay_info
                        Case 9
                            att_t9.Text = pay_info
                        Case 10
                            att_t10.Text = pay_info
                        Case 11
                            att_t11.Text = pay_info
                        Case 12
                            att_t12.Text = pay_info
                    End Select
                End If
            Next Xref_row

            ' finance_total and attendance_total are made visible only when at least one column of
            ' that kind has a positive total.
            If show_finance_total = -1 Then
                finance_total.Visible = True
            End If
            If show_attendance_total = -1 Then
                attendance_total.Visible = True
            End If

            eArgs.EOF = False
            Load_weekly_Graph_Values()
        Else
            eArgs.EOF = True
            Exit Sub
        End If
        Dim Graph_row As Integer = 0
        chart_text = ""
        Print_line = 2
        Move_position = 12
        Active_graph = -1
        Startup_Shutdown.Graph_Active = -1 '' default ''
        ' X_Legend must be built before the loop, so that each chart gets one label per year
        ' column plus "Total".
        Call Setup_graph_legend()
        Dim some_active As Integer = 0
        For Pay_Row = 0 To 200
            If Wk_Graph_Active(Pay_Row) = -1 Then
                some_active = -1
                If Analysis_type(Pay_Row) = 1 Then
                    header = Analysis_description(Pay_Row) & " $"
                Else
                    header = Analysis_description(Pay_Row)
                End If
                ' graph_value has graph_objects + 1 elements (indices 0 to graph_objects): one per
                ' year column, with the last holding the full-period total. With three year
                ' columns, indices 0-2 hold 2019-2021 and index 3 holds the total, matching
                ' X_Legend.
                Dim graph_value(graph_objects) As Integer
                '' load up graph values ''
                For Xref_row = 0 To graph_objects - 1
                    If Analysis_amount(Pay_Row, Xref_row + 1) > 0 Then

                        pay_amount = Analysis_amount(Pay_Row, Xref_row + 1)
                        ' Assigning the Single to an Integer rounds it to the nearest whole
                        ' number, with ties going to even. Columns with no positive sum stay 0.
                        graph_value(Xref_row) = pay_amount
                    End If
                Next Xref_row
                If Analysis_full_year(Pay_Row) > 0 Then
                    graph_value(graph_objects) = Math.Round(Analysis_full_year(Pay_Row))
                End If
                Select Case Graph_row
                    Case 0
                        Chart_manage(ChartControl1, header, chart_text, graph_value, X_Legend, Print_line, Move_position, Active_graph)
                    Case 1
                        Chart_manage(ChartControl2, header, chart_text, graph_value, X_Legend, Print_line, Move_position, Active_graph)
                    Case 2
                        Chart_manage(ChartControl3, header, chart_text, graph_value, X_Legend, Print_line, Move_position, Active_graph)
                    Case 3
                        Chart_manage(ChartControl4, header, chart_text, graph_value, X_Legend, Print_line, Move_position, Active_graph)
                    Case 4
                        Chart_manage(ChartControl5, header, chart_text, graph_value, X_Legend, Print_line, Move_position, Active_graph)
                    Case 5
                        Chart_manage(ChartControl6, header, chart_text, graph_value, X_Legend, Print_line, Move_position, Active_graph)
                    Case 6
                        Chart_manage(ChartControl7, header, chart_text, graph_value, X_Legend, Print_line, Move_position, Active_graph)
                    Case 7
                        Chart_manage(ChartControl8, header, chart_text, graph_value, X_Legend, Print_line, Move_position, Active_graph)
                    Case 8
                        Chart_manage(ChartControl9, header, chart_text, graph_value, X_Legend, Print_line, Move_position, Active_graph)
                    Case 9
                        Chart_manage(ChartControl10, header, chart_text, graph_value, X_Legend, Print_line, Move_position, Active_graph)
                    Case 10
                        Chart_manage(ChartControl11, header, chart_text, graph_value, X_Legend, Print_line, Move_position, Active_graph)
                    Case 11
                        Chart_manage(ChartControl12, header, chart_text, graph_value, X_Legend, Print_line, Move_position, Active_graph)
                End Select
                Graph_row = Graph_row + 1
            End If
        Next Pay_Row
        ' some_active stays 0 only when no group is flagged.
        If some_active = 0 Then
            PageBreak1.Visible = False
        End If
    End Sub

    Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format
        Report_Page_Number(Page_Number, Me)
    End Sub

    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint
        Setup_Report_Header(Title, Logo, Header_line)
    End Sub
    ''' <summary>
    ''' Derives up to twelve consecutive year columns from the From and To years, swapping the two
    ''' if they are entered in reverse. It then fills the column headings, year_position and the
    ''' query date range. For example, From 2021 and To 2019 are swapped to 2019-2021: columns 1-3
    ''' get 2019, 2020 and 2021, columns 4-12 get an empty heading and 0, and graph_objects rises by
    ''' 3.
    ''' </summary>
    Private Sub setup_values()
        Dim start_year As Integer = Weekly_Yearly_Sub.Weekly_Yearly_year_From()
        Dim last_year As Integer = Weekly_Yearly_Sub.Weekly_Yearly_year_To()
        Dim save_year As Integer
        If last_year < start_year Then
            save_year = start_year
            start_year = last_year
            last_year = save_year
        End If
        ' The entered range is kept here because start_year is advanced in the loop below.
        Dim store_start_year As Integer = start_year
        Dim store_last_year As Integer = last_year
        For a1 As Integer = 1 To 12
            If start_year <= last_year Then
                mk_text(a1) = Trim(Str(start_year))
                mk_value(a1) = start_year
                ' graph_objects is incremented from its current value, so it equals the number of
                ' used columns only when it is 0 on entry.
                graph_objects = graph_objects + 1
            Else
                mk_text(a1) = ""
                mk_value(a1) = 0
            End If
            start_year = start_year + 1
        Next a1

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

        ' FetchData searches year_position to place a record's year. Unused columns hold 0, which
        ' no record's year matches.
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

        ' Both branches begin on 01/01; only the finish date changes with the setting, to 31/12
        ' (day first) when it is 1 and to 12/31 (month first) otherwise.
        If Roster_Date_Ausy_USA = 1 Then
            date_start = "01/01/" & Trim(Str(store_start_year))
            date_finish = "31/12/" & Trim(Str(store_last_year))
        Else
            date_start = "01/01/" & Trim(Str(store_start_year))
            date_finish = "12/31/" & Trim(Str(store_last_year))
        End If

        Table_Details.Text = store_start_year & " to " & store_last_year & " " & Weekly_Yearly_Sub.Weekly_Yearly_Project_Title & " project"

        ' Fix_actual_Dates receives the built strings before ReportStart places date_start and
        ' date_finish inside the query's # literals.
        Call Fix_actual_Dates(date_start, date_finish)
    End Sub

    ''' <summary>
    ''' Blanks the group row's texts and hides its fifteen grid lines. FetchData calls it first on
    ''' every record, including the totals record.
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
    ''' Shows the same fifteen lines that Reset_objects hides.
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
    ''' Sizes X_Legend to graph_objects + 1 entries: the year headings from
    ''' mk_text(1..graph_objects) at indices 0 to graph_objects - 1, followed by "Total". It must
    ''' run after setup_values has set graph_objects and mk_text.
    ''' </summary>
    Public Sub Setup_graph_legend()
        ReDim X_Legend(graph_objects)
        For Move_position As Integer = 1 To graph_objects
            X_Legend(Move_position - 1) = mk_text(Move_position)
        Next Move_position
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
            ' Fills the arrays FetchData reads, each indexed 0 to 200. Analysis_item holds the
            ' group_id for each index, and an empty Analysis_description makes the index skipped.
            ' Analysis_type 1 marks money, and Wk_Graph_Active -1 marks a charted group. flt is
            ' appended to the WHERE clause.
            Call Weekly_Monthly_Sub.Get_Weekly_Monthy_Filters(Analysis_item, Analysis_description, Analysis_type, flt, Wk_Graph_Active)
            ' Resetting output_info makes the next FetchData call aggregate the newly opened rows.
            output_info = 0
            ' The query must run after setup_values, because date_start and date_finish come from
            ' it. flt is appended unchanged after the date condition.
            Call DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_weekly_output_anlaysis] WHERE ([weekly_project_id]=" & Weekly_Monthly_Sub.Weekly_Monthly_Project_ID & ") AND ([weekly_date]>= #" & date_start & "# AND [weekly_date]<=  #" & date_finish & "#) " & flt & ";")
        Catch ex As Exception
            ' Any failure during setup is passed to err with this label and is not rethrown.
            err("Weekly Analysis Report Start", ex, "", 0)
        End Try
    End Sub

End Class
