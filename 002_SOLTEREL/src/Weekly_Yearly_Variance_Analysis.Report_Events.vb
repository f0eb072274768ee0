' Produces a year-over-year variance report: for each analysis group it averages the weekly
' amounts per year and prints, for up to twelve consecutive years, how each year's average differs
' from the one before. ReportStart calls setup_values to map years to columns and build the date
' window, loads the groups and filter, and opens the weekly query. The first FetchData call then
' sums every fetched row into the shared Analysis_* arrays. Each later call emits one group row,
' moving the shared position counter on, then one record with column totals and charts, then end
' of data.
Partial Public Class Weekly_Yearly_Variance_Analysis
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Blanks the twelve year columns, the group name and the full-year cell and hides the row's
    ''' fifteen lines; FetchData calls it first on every record, so a column with nothing to print
    ''' stays empty and the final totals record has an empty, line-less detail row.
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
    ''' Shows the same fifteen lines Reset_objects hides; FetchData calls it only for a record that
    ''' carries a group, never for the totals record.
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
    ''' Builds the chart category labels in the layout of the arrays sent to Chart_manage: one label
    ''' per year column in use, then Total in the last slot. With graph_objects = 3 and years 2019
    ''' to 2021, X_Legend becomes 2019, 2020, 2021, Total at indexes 0 to 3.
    ''' </summary>
    Public Sub Setup_graph_legend()

        Dim pointer As Integer

        ReDim X_Legend(graph_objects)

        For pointer = 1 To graph_objects
            X_Legend(pointer - 1) = mk_text(pointer)
        Next
        X_Legend(graph_objects) = "Total"

    End Sub

    ''' <summary>
    ''' Called by the report engine for each record; EOF False hands one more record to the layout
    ''' and True ends it. Three phases are driven by shared flags: a one-time sum while output_info
    ''' is 0, one record per described group while position is below 201, and one totals record
    ''' while Total_Bottom is 0.
    ''' </summary>
    Private Sub PC_Report_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

        Dim this_amount As Single
        Dim last_amount As Single
        Dim print_value As String
        Dim count As Integer
        Dim compare As Integer
        Dim work_date As Date
        Dim Ycount As Integer
        Dim find_year_value As Integer
        Dim pointer As Integer
        Dim item_pos As Integer
        Dim Item_category As Integer
        Dim item_amount As Single
        Dim total_value As Single
        Dim Wk_Toatal_Graph As Integer
        Dim Calculate_Type As String
        Dim main_pointer As Integer
        Dim Second_Pointer As Integer
        Dim Output_Category_Array() As Integer
        Dim MetaData As String
        Dim number_of_objects As Integer

        Dim finTest As Integer
        Dim attTest As Integer

        print_value = ""

        Reset_objects()

        ' ReportStart sets output_info to 0 and it is set to -1 here before the pass, so every
        ' later call skips straight to output.
        If output_info = 0 Then
            output_info = -1
            For pointer = 0 To MaxRowSV
                work_date = CDate(ViewSV("weekly_date", pointer))
                find_year_value = work_date.Year
                ' Maps the record's calendar year to its column 1 to 12 through year_position from
                ' setup_values; when no column matches, find_year_value keeps the year itself,
                ' such as 2009, which the > 12 test below discards.
                For Ycount = 1 To 12
                    If year_position(Ycount) = find_year_value Then
                        find_year_value = Ycount
                        Exit For
                    End If
                Next
                ' year_v is the year before the first column; its records (the window opens 1
                ' December of that year) go to column 0, the baseline that lets column 1 show a
                ' variance.
                If work_date.Year = year_v Then
                    find_year_value = 0
                End If
                If find_year_value > 12 Then
                    Continue For
                End If
                Item_category = ViewSV("group_id", pointer)
                ' Finds the record's group among the 201 loaded analysis items and adds to the
                ' first match only; a group not loaded, or an amount of zero or below, adds
                ' nothing, not even to the record counts that later decide whether a column has
                ' data.
                For item_pos = 0 To 200
                    If (Item_category = Analysis_item(item_pos)) Then
                        item_amount = ViewSV("amount", pointer)
                        If Not (item_amount > 0) Then
                            Exit For
                        End If
                        ' Sums and counts are kept side by side so the output phase can turn each
                        ' year column into an average, amount divided by records.
                        Analysis_amount(item_pos, find_year_value) = Analysis_amount(item_pos, find_year_value) + item_amount
                        Analysis_full_year(item_pos) = Analysis_full_year(item_pos) + item_amount
                        Analysis_total_records(item_pos, find_year_value) = Analysis_total_records(item_pos, find_year_value) + 1
                        Analysis_total_full_records(item_pos) = Analysis_total_full_records(item_pos) + 1
                        Exit For
                    End If
                Next
            Next
        End If

        ' position is shared across calls and is not reset here; each call resumes at the next
        ' group, skips entries with an empty description and returns after the first one it fills.
        Do While position < 201
            If Len(Analysis_description(position)) > 0 Then
                group_t.Text = Analysis_description(position)
                total_value = 0
                For pointer = 1 To 12
                    print_value = ""
                    ' A column is printed only if it and the column before it both have records;
                    ' column 1 compares against column 0, so with no baseline records column 1
                    ' stays blank.
                    If Analysis_total_records(position, pointer) > 0 Then
                        ' Type 1 groups are shown as currency and feed total_finance; every other
                        ' type is shown as a plain signed number and feeds total_attendance.
                        If Analysis_type(position) = 1 Then
                            compare = 0
                            If Analysis_total_records(position, pointer) > 0 Then
                                compare = compare + 1
                                ' The variance is the change in average per record, not in totals:
                                ' 1200 over 4 records this year (300) against 1000 over 5 records
                                ' last year (200) shows +$100.
                                this_amount = Analysis_amount(position, pointer) / Analysis_total_records(position, pointer)
                            End If
                            If Analysis_total_records(position, pointer - 1) > 0 Then
                                compare = compare + 1
                                last_amount = Analysis_amount(position, pointer - 1) / Analysis_total_records(position, pointer - 1)
                            End If
                            If compare = 2 Then
                                total_value = total_value + (this_amount - last_amount)
                                If this_amount - last_amount < 0 Then
                                    ' Str keeps the minus sign, which Right then strips so the
                                    ' sign can go before the dollar sign: -12.4 rounds to -12,
                                    ' prints as -12 and becomes -$12; rounded text of exactly 0
                                    ' prints as $0 instead.
                                    print_value = Trim(Str(Math.Round(this_amount - last_amount, 0)))
                                    If print_value <> "0" Then
                                        print_value = "-$" & Microsoft.VisualBasic.Right(print_value, Len(print_value) - 1)
                                    Else

                                        print_value = "$0"

                                    End If
                                Else
                                    ' Zero and positive differences get +$; Math.Round sends
                                    ' halves to the even number, so 2.5 shows +$2.
                                    print_value = "+$" & Math.Round(this_amount - last_amount, 0)
                                End If
                                ' Column totals add the unrounded differences, so a footer value
                                ' can differ from the sum of the rounded values printed above it.
                                total_finance(pointer) = total_finance(pointer) + (this_amount - last_amount)
                                Graph_amount(position, pointer) = Math.Round(this_amount - last_amount, 0)
                            End If
                        Else
                            compare = 0
                            If Analysis_total_records(position, pointer) > 0 Then
                                this_amount = Analysis_amount(position, pointer) / Analysis_total_records(position, pointer)
                                compare = compare + 1
                            End If
                            If Analysis_total_records(position, pointer - 1) > 0 Then
                                last_amount = Analysis_amount(position, pointer - 1) / Analysis_total_records(position, pointer - 1)
                                compare = compare + 1
                            End If
                            If compare = 2 Then
                                total_value = total_value + (this_amount - last_amount)
                                If this_amount - last_amount < 0 Then
                                    ' Taking Abs before rounding keeps the sign out of Str, so the
                                    ' minus is written only once.
                                    print_value = "-" & Trim(Str(Math.Round(Math.Abs(this_amount - last_amount))))
                                Else
                                    print_value = "+" & Trim(Str(Math.Round(this_amount - last_amount)))
                                End If
                                total_attendance(pointer) = total_attendance(pointer) + (this_amount - last_amount)
                                Graph_amount(position, pointer) = Math.Round(this_amount - last_amount, 0)
                            End If
                        End If
                        ' Only columns with data reach this point; the rest keep the blank text
                        ' from Reset_objects.
                        Select Case pointer
                            Case 1
                                Amount1.Text = print_value
                            Case 2
                                Amount2.Text = print_value
                            Case 3
                                Amount3.Text = print_value
                            Case 4
                                Amount4.Text = print_value
                            Case 5
                                Amount5.Text = print_value
                            Case 6
                                Amount6.Text = print_value
                            Case 7
                                Amount7.Text = print_value
                            Case 8
                                Amount8.Text = print_value
                            Case 9
                                Amount9.Text = print_value
                            Case 10
                                Amount10.Text = print_value
                            Case 11
                                Amount11.Text = print_value
                            Case 12
                                Amount12.Text = print_value
                        End Select
                    End If
                Next
                ' The full-year cell shows the sum of the column variances: averages 200, 300 and
                ' 250 in columns 0 to 2 give +100 and -50, so +$50, which equals last average
                ' minus baseline only when no column between them is missing.
                If Analysis_type(position) = 1 Then
                    If total_value < 0 Then
                        print_value = Trim(Str(Math.Round(total_value, 0)))
                        If print_value <> "0" Then
                            full_year.Text = "-$" & Microsoft.VisualBasic.Right(print_value, Len(print_value) - 1)
                        Else

                            full_year.Text = "$0"
                        End If
                    Else
                        full_year.Text = "+$" & CStr(Math.Round(total_value, 0))
                    End If
                    Graph_full_year(position) = total_value
                End If
                ' Types other than 1 and 2 leave full_year blank, though their column variances
                ' still went into total_attendance.
                If Analysis_type(position) = 2 Then
                    If total_value < 0 Then
                        full_year.Text = "-" & Trim(Str(Math.Round(Math.Abs(total_value))))
                    Else
                        full_year.Text = "+" & Trim(Str(Math.Round(total_value)))
                    End If
                    Graph_full_year(position) = total_value
                End If
                Make_lines_visible()
                ' Moving position on before returning makes the next call start after this group.
                position = position + 1
                eArgs.EOF = False
                Exit Sub
            End If
            position = position + 1
        Loop

        ' Reached once every group is printed: the first time it emits one extra record with the
        ' per-column finance and attendance totals and the charts, and sets Total_Bottom to -1 so
        ' the next call ends the report.
        If Total_Bottom = 0 Then
            Total_Bottom = -1
            For pointer = 1 To 12
                ' A column whose total is exactly zero, including one no group added to, leaves
                ' its footer cell untouched.
                If total_finance(pointer) <> 0 Then
                    If total_finance(pointer) < 0 Then
                        print_value = Trim(Str(Math.Round(total_finance(pointer), 0)))
                        If print_value <> "0" Then
                            print_value = "-$" & Microsoft.VisualBasic.Right(print_value, Len(print_value) - 1)
                        Else

                            print_value = "$0"

                        End If
                    Else
                        print_value = "+$" & Math.Round(total_finance(pointer), 0)
                    End If
                    ' finTest is an Integer, so True is stored as -1; the later comparison with
                    ' True also converts to -1, so the finance label appears only when some column
                    ' was printed.
                    finTest = True
                    Select Case pointer
                        Case 1
                            fin_t1.Text = print_value
                        Case 2
                            fin_t2.Text = print_value
                        Case 3
                            fin_t3.Text = print_value
                        Case 4
                            fin_t4.Text = print_value
                        Case 5
                            fin_t5.Text = print_value
                        Case 6
                            fin_t6.Text = print_value
                        Case 7
                            fin_t7.Text = print_value
                        Case 8
                            fin_t8.Text = print_value
                        Case 9
                            fin_t9.Text = print_value
                        Case 10
                            fin_t10.Text = print_value
                        Case 11
                            fin_t11.Text = print_value
                        Case 12
                            fin_t12.Text = print_value
                    End Select
                End If
            Next
            For pointer = 1 To 12
                If total_attendance(pointer) <> 0 Then
                    If total_attendance(pointer) < 0 Then
                        print_value = "-" & Trim(Str(Math.Round(Math.Abs(total_attendance(pointer)))))
                    Else
                        print_value = "+" & Trim(Str(Math.Round(total_attendance(pointer))))
                    End If
                    attTest = True
                    Select Case pointer
                        Case 1
                            att_t1.Text = print_value
                        Case 2
                            att_t2.Text = print_value
                        Case 3
                            att_t3.Text = print_value
                        Case 4
                            att_t4.Text = print_value
                        Case 5
                            att_t5.Text = print_value
                        Case 6
                            att_t6.Text = print_value
                        Case 7
                            att_t7.Text = print_value
                        Case 8
                            att_t8.Text = print_value
                        Case 9
                            att_t9.Text = print_value
                        Case 10
                            att_t10.Text = print_value
                        Case 11
                            att_t11.Text = print_value
                        Case 12
                            att_t12.Text = print_value
                    End Select
                End If
            Next
            If finTest = True Then
                finance_total.Visible = True
            End If
            If attTest = True Then
                attendance_total.Visible = True
            End If
            eArgs.EOF = False

            Load_weekly_Graph_Values()

            count = 0
            Calculate_Type = ""
            ' These fixed values go unchanged to Chart_manage for every chart.
            Item_category = 2
            number_of_objects = 12
            Wk_Toatal_Graph = -1
            Graph_Active = -1
            Setup_graph_legend()

            Dim is_item As Integer
            is_item = 0
            ' Each group flagged -1 in Wk_Graph_Active takes the next of the twelve chart controls
            ' in group order; a thirteenth or later flagged group matches no case and is not
            ' drawn.
            For main_pointer = 0 To 200
                If Wk_Graph_Active(main_pointer) = -1 Then
                    is_item = -1
                    If Analysis_type(main_pointer) = 1 Then
                        MetaData = Analysis_description(main_pointer) & " $"
                    Else
                        MetaData = Analysis_description(main_pointer)
                    End If
                    ' ReDim gives graph_objects + 1 zeroed slots laid out like X_Legend: year
                    ' columns 1 to graph_objects go to indexes 0 to graph_objects - 1 and the
                    ' full-year sum to the last. Charts plot rounded yearly sums, not variances,
                    ' leave baseline column 0 out, and keep 0 for a sum of zero or below.
                    ReDim Output_Category_Array(graph_objects)
                    For Second_Pointer = 0 To (graph_objects - 1)
                        If Analysis_amount(main_pointer, Second_Pointer + 1) > 0 Then
                            item_amount = Analysis_amount(main_pointer, Second_Pointer + 1)

                            Output_Category_Array(Second_Pointer) = Math.Round(item_amount)

                        End If
                    Next
                    If Analysis_full_year(main_pointer) > 0 Then
                        Output_Category_Array(graph_objects) = Math.Round(Analysis_full_year(main_pointer))
                    End If
                    Select Case count
                        Case 0
                            Chart_manage(ChartControl1, MetaData, Calculate_Type, Output_Category_Array, X_Legend, Item_category, number_of_objects, Wk_Toatal_Graph)
                        Case 1
                            Chart_manage(ChartControl2, MetaData, Calculate_Type, Output_Category_Array, X_Legend, Item_category, number_of_objects, Wk_Toatal_Graph)
                        Case 2
                            Chart_manage(ChartControl3, MetaData, Calculate_Type, Output_Category_Array, X_Legend, Item_category, number_of_objects, Wk_Toatal_Graph)
                        Case 3
                            Chart_manage(ChartControl4, MetaData, Calculate_Type, Output_Category_Array, X_Legend, Item_category, number_of_objects, Wk_Toatal_Graph)
                        Case 4
                            Chart_manage(ChartControl5, MetaData, Calculate_Type, Output_Category_Array, X_Legend, Item_category, number_of_objects, Wk_Toatal_Graph)
                        Case 5
                            Chart_manage(ChartControl6, MetaData, Calculate_Type, Output_Category_Array, X_Legend, Item_category, number_of_objects, Wk_Toatal_Graph)
                        Case 6
                            Chart_manage(ChartControl7, MetaData, Calculate_Type, Output_Category_Array, X_Legend, Item_category, number_of_objects, Wk_Toatal_Graph)
                        Case 7
                            Chart_manage(ChartControl8, MetaData, Calculate_Type, Output_Category_Array, X_Legend, Item_category, number_of_objects, Wk_Toatal_Graph)
                        Case 8
                            Chart_manage(ChartControl9, MetaData, Calculate_Type, Output_Category_Array, X_Legend, Item_category, number_of_objects, Wk_Toatal_Graph)
                        Case 9
                            Chart_manage(ChartControl10, MetaData, Calculate_Type, Output_Category_Array, X_Legend, Item_category, number_of_objects, Wk_Toatal_Graph)
                        Case 10
                            Chart_manage(ChartControl11, MetaData, Calculate_Type, Output_Category_Array, X_Legend, Item_category, number_of_objects, Wk_Toatal_Graph)
                        Case 11
                            Chart_manage(ChartControl12, MetaData, Calculate_Type, Output_Category_Array, X_Legend, Item_category, number_of_objects, Wk_Toatal_Graph)
                    End Select
                    count = count + 1
                End If
            Next
            ' With no flagged group no chart is drawn, so the page break before the charts is
            ' hidden.
            If is_item = 0 Then
                PageBreak1.Visible = False
            End If

        Else
            ' Every call after the totals record ends the data.
            eArgs.EOF = True
        End If

    End Sub

    Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format
        Report_Page_Number(Page_Number, Me)
    End Sub

    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint
        Setup_Report_Header(Title, Logo, Header_line)
    End Sub

    ''' <summary>
    ''' Turns the chosen year range into the report's columns and query window. A reversed range is
    ''' swapped; consecutive years from the first fill the twelve slots, unused slots get empty text
    ''' and 0, and graph_objects grows by one per used slot. With 2019 to 2021, slots 1 to 3 hold
    ''' 2019, 2020 and 2021, slots 4 to 12 are empty and graph_objects grows by 3; a range longer
    ''' than twelve years keeps only the first twelve, though date_finish still uses the last year.
    ''' </summary>
    Private Sub setup_values()
        Dim fromYear As Integer
        Dim toYear As Integer
        fromYear = Weekly_Yearly_year_From()
        toYear = Weekly_Yearly_year_To()
        If toYear < fromYear Then
            Dim swap_year As Integer = fromYear
            fromYear = toYear
            toYear = swap_year
        End If

        Dim loop_year_start As Integer
        Dim loop_year_end As Integer
        Dim counter As Integer
        loop_year_start = fromYear
        loop_year_end = toYear
        For counter = 1 To 12
            If fromYear <= toYear Then
                mk_text(counter) = Trim(Str(fromYear))
                mk_value(counter) = fromYear
                graph_objects = graph_objects + 1
            Else
                mk_text(counter) = ""
                mk_value(counter) = 0
            End If
            fromYear = fromYear + 1
        Next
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

        ' FetchData matches each record's year against year_position to find its column; unused
        ' slots hold 0, which no record year matches.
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

        ' Roster_Date_Ausy_USA = 1 writes dates day first, otherwise month first; both forms mean
        ' 1 January and 31 December.
        If Roster_Date_Ausy_USA = 1 Then
            date_start = "01/01/" & Trim(Str(loop_year_start))
            date_finish = "31/12/" & Trim(Str(loop_year_end))
        Else
            date_start = "01/01/" & Trim(Str(loop_year_start))
            date_finish = "12/31/" & Trim(Str(loop_year_end))
        End If

        Table_Details.Text = loop_year_start & " to " & loop_year_end & " " & Weekly_Yearly_Project_Title() & " project"
        ' The text from Trim(Str(...)) is converted back to a number for the subtraction, giving
        ' the year before the range.
        year_v = Trim(Str(loop_year_start)) - 1
        ' date_start is replaced so the window opens on 1 December of the year before the range,
        ' bringing in the column 0 baseline records; in both date orders the text means 1
        ' December.
        If Roster_Date_Ausy_USA = 1 Then
            date_start = "01/12/" & Trim(Str(loop_year_start - 1))
        Else
            date_start = "12/01/" & Trim(Str(loop_year_start - 1))
        End If
        Fix_actual_Dates(date_start, date_finish)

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
            ' setup_values must run before the query, which uses the date_start and date_finish it
            ' builds, and before FetchData, which needs year_position and year_v.
            setup_values()
            ' Fills the item, description, type and chart-flag arrays and the extra WHERE text flt
            ' that is added to the query.
            Call Weekly_Monthly_Sub.Get_Weekly_Monthy_Filters(Analysis_item, Analysis_description, Analysis_type, flt, Wk_Graph_Active)
            ' Makes the first FetchData call sum the rows opened below.
            output_info = 0
            ' The # delimiters mark date literals, written in the order Roster_Date_Ausy_USA
            ' chose.
            Call DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_weekly_output_anlaysis] WHERE ([weekly_project_id]=" & Weekly_Monthly_Sub.Weekly_Monthly_Project_ID & ") AND ([weekly_date]>= #" & date_start & "# AND [weekly_date]<=  #" & date_finish & "#) " & flt & ";")
        Catch ex As Exception
            err("Weekly Analysis Report Start", ex, "", 0)
        End Try
    End Sub

End Class
