' Builds a section report of average weekly values per month for the chosen analysis groups of one
' project, followed by a totals row and up to twelve charts. ReportStart reads the period and the
' checked groups from the Pre_Flight_Weekly_Monthly_Analysis form through the Weekly_Monthly_Sub
' module, fills the Analysis_ arrays and opens the weekly records. FetchData is then called once
' per detail row. Its first call sums every record into per-group, per-month totals, and each
' later call prints one group. A final row prints the finance and attendance totals and draws the
' charts, and the call after that ends the report. In a financial year every month column and
' chart point is shifted so that July comes first.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel

Partial Public Class Weekly_Monthly_Average_Analysis
    Inherits SectionReport

    ''' <summary>
    ''' Runs once per detail row in unbound mode: setting eArgs.EOF to False hands the current
    ''' control values to the report as a row, and setting it to True stops the report. The method
    ''' relies on state kept between calls: output_info (0 until the records are summed), position
    ''' (the next Analysis slot to print, up to 200) and Total_Bottom (0 until the totals row has
    ''' been produced).
    ''' </summary>
    Private Sub PC_Report_FetchData(ByVal sender As System.Object, ByVal eArgs As FetchEventArgs) Handles Me.FetchData


        Dim flt As String
        Dim i As Integer
        Dim wk_value As Single
        Dim wk_a_item_id As Integer
        Dim line_info As String
        Dim Month As Integer
        Dim y, z As Integer
        Dim Graph_number As Integer
        Dim wk_month_date As Date

        ' finance_found and attendance_found become -1 once any month total is above zero, and
        ' that value is what makes the matching total label visible.
        Dim j, finance_found, attendance_found As Integer
        Dim get_new_data As Integer


        Dim Graph_request As Integer
        Dim graph_X_N As String
        Dim start_month_position, End_month_position As Integer

        ' The same controls are reused for every row, so the texts and column lines of the
        ' previous row are blanked before anything is filled in.
        Call Reset_objects()   'reset all the totals etc 
        ' Only the first call sums the records; output_info is set to -1 at once so that later
        ' rows reuse the totals already built.
        If output_info = 0 Then
            output_info = -1
            For i = 0 To MaxRowSV
                ' The month (1 to 12) of the record's weekly date is the second index of the
                ' per-month arrays whatever period was chosen; the financial-year shift happens
                ' only when printing and charting.
                wk_month_date = ViewSV("weekly_date", i)
                Month = wk_month_date.Month
                ' check if its a money recording
                wk_a_item_id = ViewSV("group_id", i)
                ' Finds the first Analysis slot whose item id equals the record's group_id; a
                ' record whose group matches no slot adds nothing.
                For y = 0 To 200
                    If wk_a_item_id = Analysis_item(y) Then
                        wk_value = ViewSV("amount", i)
                        ' Only amounts above zero count, both in the sum and in the record count,
                        ' so a zero or negative entry does not lower the average. For example,
                        ' March entries of 100, 150 and 0 give a sum of 250 over 2 records.
                        If wk_value > 0 Then
                            Analysis_amount(y, Month) = Analysis_amount(y, Month) + wk_value
                            Analysis_full_year(y) = Analysis_full_year(y) + wk_value
                            Analysis_total_records(y, Month) = Analysis_total_records(y, Month) + 1
                            Analysis_total_full_records(y) = Analysis_total_full_records(y) + 1
                        End If
                        ' Leaving at the first match means a group id held in two slots is summed
                        ' only into the earlier one.
                        Exit For
                    End If
                Next y
            Next i
        End If
        ' print each of the line items out from the data set 


its_again:
        ' Each call walks forward from position to the next slot with a description, prints it and
        ' returns. Slots with an empty description are skipped by jumping back to its_again, and
        ' when position reaches 201 the code falls through to the totals.
        If position < 201 Then
            If Len(Analysis_description(position)) > 0 Then
                ' add the new line item and fill the boxes with the additions
                group_t.Text = Analysis_description(position)
                ' Each month cell shows the rounded average per record, the sum divided by the
                ' count; months without records stay blank from Reset_objects. With the March
                ' figures above, 250 / 2 = 125, which prints as "$125" for a money group.
                For z = 1 To 12
                    If Analysis_total_records(position, z) > 0 Then
                        ' Type 1 is money and gets a $ prefix; every other type is treated as
                        ' attendance. The unrounded average of each group is added to that month's
                        ' finance or attendance total for the totals row.
                        If Analysis_type(position) = 1 Then
                            ' Math.Round with 0 digits rounds halves to the even neighbour, so an
                            ' average of 2.5 prints as 2 and 3.5 prints as 4.
                            line_info = "$" + CStr(Math.Round(Analysis_amount(position, z) / Analysis_total_records(position, z), 0))
                            total_finance(z) = total_finance(z) + (Analysis_amount(position, z) / Analysis_total_records(position, z))
                        Else
                            line_info = Trim(Str(Math.Round(Analysis_amount(position, z) / Analysis_total_records(position, z), 0)))
                            total_attendance(z) = total_attendance(z) + (Analysis_amount(position, z) / Analysis_total_records(position, z))
                        End If
                        ' Calendar year and date range keep month z in column z. A financial year
                        ' puts January to June (z = 1 to 6) into columns 7 to 12 and July to
                        ' December into columns 1 to 6, matching the headers set in setup_values;
                        ' for example, March (z = 3) lands in Amount9, which is headed Mar.
                        If Weekly_Monthly_Calender_Check() = True Or Weekly_Monthly_date_Check() = True Then
                            Select Case z
                                Case = 1
                                    Amount1.Text = line_info
                                Case = 2
                                    Amount2.Text = line_info
                                Case = 3
                                    Amount3.Text = line_info
                                Case = 4
                                    Amount4.Text = line_info
                                Case = 5
                                    Amount5.Text = line_info
                                Case = 6
                                    Amount6.Text = line_info
                                Case = 7
                                    Amount7.Text = line_info
                                Case = 8
                                    Amount8.Text = line_info
                                Case = 9
                                    Amount9.Text = line_info
                                Case = 10
                                    Amount10.Text = line_info
                                Case = 11
                                    Amount11.Text = line_info
                                Case = 12
                                    Amount12.Text = line_info
                            End Select
                        Else
                            Select Case z
                                Case = 1
                                    Amount7.Text = line_info
                                Case = 2
                                    Amount8.Text = line_info
                                Case = 3
                                    Amount9.Text = line_info
                                Case = 4
                                    Amount10.Text = line_info
                                Case = 5
                                    Amount11.Text = line_info
                                Case = 6
                                    Amount12.Text = line_info
                                Case = 7
                                    Amount1.Text = line_info
                                Case = 8
                                    Amount2.Text = line_info
                                Case = 9
                                    Amount3.Text = line_info
                                Case = 10
                                    Amount4.Text = line_info
                                Case = 11
                                    Amount5.Text = line_info
                                Case = 12
                                    Amount6.Text = line_info
                            End Select
                        End If
                    End If
                Next z
                ' add the full year if needed
                If Analysis_full_year(position) > 0 Then
                    If Analysis_type(position) = 1 Then
                        If Analysis_total_full_records(position) > 0 Then
                            full_year.Text = "$" + CStr(Math.Round(Analysis_full_year(position) / Analysis_total_full_records(position), 0))
                        End If
                    End If
                    If Analysis_type(position) = 2 Then
                        If Analysis_total_full_records(position) > 0 Then
                            full_year.Text = CStr(Math.Round(Analysis_full_year(position) / Analysis_total_full_records(position), 0))
                        End If
                    End If
                End If
                ' Column lines are shown only on rows that carry a group, because Reset_objects
                ' hides them again on the next call.
                Call Make_lines_visible()
                ' Advancing before returning makes the next FetchData call start at the following
                ' slot.
                position = position + 1
                eArgs.EOF = False
                Exit Sub
            Else
                position = position + 1
                GoTo its_again
            End If
        End If
        ' add in the totals filed inside the items 

Total_Lines:
        ' This is reached only once every slot up to 200 has been passed. The first such call
        ' emits one totals row and sets Total_Bottom to -1; the next call sees -1 and sets EOF to
        ' True, which ends the report.
        If Total_Bottom = 0 Then
            Total_Bottom = -1
            ' load up the fincial totals 
            For z = 1 To 12
                ' Each finance cell is the sum of that month's averages across all money groups,
                ' rounded; two money groups averaging 125 and 40 in March give $165. Months whose
                ' total is not above zero stay blank, and the column mapping is the same as for
                ' the group rows.
                If total_finance(z) > 0 Then
                    line_info = "$" + Trim(Str(Math.Round(total_finance(z), 0)))
                    finance_found = -1
                    If Weekly_Monthly_Calender_Check() = True Or Weekly_Monthly_date_Check() = True Then
                        Select Case z
                            Case = 1
                                fin_t1.Text = line_info
                            Case = 2
                                fin_t2.Text = line_info
                            Case = 3
                                fin_t3.Text = line_info
                            Case = 4
                                fin_t4.Text = line_info
                            Case = 5
                                fin_t5.Text = line_info
                            Case = 6
                                fin_t6.Text = line_info
                            Case = 7
                                fin_t7.Text = line_info
                            Case = 8
                                fin_t8.Text = line_info
                            Case = 9
                                fin_t9.Text = line_info
                            Case = 10
                                fin_t10.Text = line_info
                            Case = 11
                                fin_t11.Text = line_info
                            Case = 12
                                fin_t12.Text = line_info
                        End Select
                    Else
                        Select Case z
                            Case = 1
                                fin_t7.Text = line_info
                            Case = 2
                                fin_t8.Text = line_info
                            Case = 3
                                fin_t9.Text = line_info
                            Case = 4
                                fin_t10.Text = line_info
                            Case = 5
                                fin_t11.Text = line_info
                            Case = 6
                                fin_t12.Text = line_info
                            Case = 7
                                fin_t1.Text = line_info
                            Case = 8
                                fin_t2.Text = line_info
                            Case = 9
                                fin_t3.Text = line_info
                            Case = 10
                                fin_t4.Text = line_info
                            Case = 11
                                fin_t5.Text = line_info
                            Case = 12
                                fin_t6.Text = line_info
                        End Select
                    End If
                End If
            Next z
            ' Attendance totals follow the same column mapping, and only months with a total above
            ' zero are written.
            For z = 1 To 12
                line_info = Trim(Str(total_attendance(z)))
                If total_attendance(z) > 0 Then
                    attendance_found = -1
                    If Weekly_Monthly_Calender_Check() = True Or Weekly_Monthly_date_Check() = True Then
                        Select Case z
                            Case = 1
                                att_t1.Text = line_info
                            Case = 2
                                att_t2.Text = line_info
                            Case = 3
                                att_t3.Text = line_info
                            Case = 4
                                att_t4.Text = line_info
                            Case = 5
                                att_t5.Text = line_info
                            Case = 6
                                att_t6.Text = line_info
                            Case = 7
                                att_t7.Text = line_info
                            Case = 8
                                att_t8.Text = line_info
                            Case = 9
                                att_t9.Text = line_info
                            Case = 10
                                att_t10.Text = line_info
                            Case = 11
                                att_t11.Text = line_info
                            Case = 12
                                att_t12.Text = line_info
                        End Select
                    Else
                        Select Case z
                            Case = 1
                                att_t7.Text = line_info
                            Case = 2
                                att_t8.Text = line_info
                            Case = 3
                                att_t9.Text = line_info
                            Case = 4
                                att_t10.Text = line_info
                            Case = 5
                                att_t11.Text = line_info
                            Case = 6
                                att_t12.Text = line_info
                            Case = 7
                                att_t1.Text = line_info
                            Case = 8
                                att_t2.Text = line_info
                            Case = 9
                                att_t3.Text = line_info
                            Case = 10
                                att_t4.Text = line_info
                            Case = 11
                                att_t5.Text = line_info
                            Case = 12
                                att_t6.Text = line_info
                        End Select
                    End If
                End If
            Next z
            ' Each total label is made visible only when at least one month of its kind had a
            ' value.
            If finance_found = -1 Then
                finance_total.Visible = True
            End If
            If attendance_found = -1 Then
                attendance_total.Visible = True
            End If
            ' The totals row is still a data row, so EOF stays False; the charts below are drawn
            ' during this same call.
            eArgs.EOF = False
            ' setup and draw the graph
            Call Load_weekly_Graph_Values()
            Graph_number = 0
            flt = ""
            ' These arguments are passed unchanged to Chart_manage for every chart. flt here is
            ' the local empty string, not the query filter built in ReportStart.
            Graph_request = 2
            Month = 12
            get_new_data = -1
            Graph_Active = -1
            ' Fills X_Legend with the twelve month labels plus Year at index 12, in the same order
            ' as the data array built below.
            Call Setup_graph_legend()
            Dim nothing_found As Integer
            nothing_found = 0
            ' start_month_position serves only as a flag: it is -1 for a financial year, where the
            ' month order is rotated, and otherwise stays 0.
            If Weekly_Monthly_financial_Check() = True Then
                start_month_position = -1
            End If
            ' Each slot whose Wk_Graph_Active is -1 gets its own chart, in slot order. The first
            ' such group goes to ChartControl1, the second to ChartControl2, and so on up to
            ' ChartControl12; groups after the twelfth are counted but are not given a chart.
            For i = 0 To 200
                If Wk_Graph_Active(i) = -1 Then
                    nothing_found = -1
                    If Analysis_type(i) = 1 Then
                        ' For money groups, " $" is added to the name passed to Chart_manage.
                        graph_X_N = Analysis_description(i) + " $"
                    Else
                        graph_X_N = Analysis_description(i)
                    End If
                    ' data holds thirteen values: indexes 0 to 11 are months in legend order and
                    ' index 12 is the full year. The declaration runs on every pass, so each group
                    ' starts from zeros and months without records plot as 0.
                    Dim data(12) As Integer
                    ' this only uses the y values 
                    For j = 0 To 11
                        ' In a financial year, month j + 1 moves six places: January to June (j =
                        ' 0 to 5) go to points 6 to 11, and July to December (j = 6 to 11) go to
                        ' points 0 to 5, so point 0 is July as in the legend. Otherwise point j is
                        ' month j + 1.
                        If start_month_position = -1 Then
                            Select Case j
                                Case Is = 0
                                    End_month_position = 6
                                Case Is = 1
                                    End_month_position = 7
                                Case Is = 2
                                    End_month_position = 8
                                Case Is = 3
                                    End_month_position = 9
                                Case Is = 4
                                    End_month_position = 10
                                Case Is = 5
                                    End_month_position = 11
                                Case Is = 6
                                    End_month_position = 0
                                Case Is = 7
                                    End_month_position = 1
                                Case Is = 8
                                    End_month_position = 2
                                Case Is = 9
                                    End_month_position = 3
                                Case Is = 10
                                    End_month_position = 4
                                Case Is = 11
                                    End_month_position = 5
                            End Select

                        Else
                            End_month_position = j
                        End If
                        If Analysis_total_records(i, j + 1) > 0 Then
                            ' This is the same average as in the table, rounded and stored as an
                            ' Integer, so 103.33 plots as 103.
                            wk_value = Analysis_amount(i, j + 1) / Analysis_total_records(i, j + 1)
                            data(End_month_position) = Math.Round(wk_value)
                        End If
                    Next
                    If Analysis_total_full_records(i) > 0 Then
                        ' Point 12 is the full-year average, matching the Year legend entry.
                        data(12) = Math.Round(Analysis_full_year(i) / Analysis_total_full_records(i))
                    End If
                    Select Case Graph_number
                        Case = 0
                            Chart_manage(ChartControl1, graph_X_N, flt, data, X_Legend, Graph_request, Month, get_new_data)
                        Case = 1
                            Chart_manage(ChartControl2, graph_X_N, flt, data, X_Legend, Graph_request, Month, get_new_data)
                        Case = 2
                            Chart_manage(ChartControl3, graph_X_N, flt, data, X_Legend, Graph_request, Month, get_new_data)
                        Case = 3
                            Chart_manage(ChartControl4, graph_X_N, flt, data, X_Legend, Graph_request, Month, get_new_data)
                        Case = 4
                            Chart_manage(ChartControl5, graph_X_N, flt, data, X_Legend, Graph_request, Month, get_new_data)
                        Case = 5
                            Chart_manage(ChartControl6, graph_X_N, flt, data, X_Legend, Graph_request, Month, get_new_data)
                        Case = 6
                            Chart_manage(ChartControl7, graph_X_N, flt, data, X_Legend, Graph_request, Month, get_new_data)
                        Case = 7
                            Chart_manage(ChartControl8, graph_X_N, flt, data, X_Legend, Graph_request, Month, get_new_data)
                        Case = 8
                            Chart_manage(ChartControl9, graph_X_N, flt, data, X_Legend, Graph_request, Month, get_new_data)
                        Case = 9
                            Chart_manage(ChartControl10, graph_X_N, flt, data, X_Legend, Graph_request, Month, get_new_data)
                        Case = 10
                            Chart_manage(ChartControl11, graph_X_N, flt, data, X_Legend, Graph_request, Month, get_new_data)
                        Case = 11
                            Chart_manage(ChartControl12, graph_X_N, flt, data, X_Legend, Graph_request, Month, get_new_data)
                    End Select
                    Graph_number = Graph_number + 1
                End If
            Next i
            If nothing_found = 0 Then
                PageBreak1.Visible = False
            End If
        Else
            ' Both the group rows and the totals row are already out, so this call ends the
            ' report.
            eArgs.EOF = True
            Exit Sub
        End If
    End Sub
    Private Sub PageFooter1_Format_1(ByVal sender As Object, ByVal e As EventArgs) Handles PageFooter1.Format
        Report_Setup.Report_Page_Number(Page_Number, Me)
    End Sub
    Private Sub ReportHeader1_BeforePrint(ByVal sender As Object, ByVal e As EventArgs) Handles ReportHeader1.BeforePrint
        '*******************************************************************
        '     this is a call to move the logo picture box to a new location
        '*******************************************************************
        Call Report_Setup.Setup_Report_Header(Title, Logo, Header_line)
    End Sub
    ''' <summary>
    ''' Sets the month headers and the period used by the query. Calendar year and date range use
    ''' January-first columns with financal_year set to 0; a financial year uses July-first columns
    ''' with financal_year set to -1. Each of the three period blocks below tests its own option and
    ''' sets date_start, date_finish and the Table_Details caption before calling Fix_actual_Dates.
    ''' </summary>
    Private Sub setup_values()
        If Weekly_Monthly_Calender_Check() = True Or Weekly_Monthly_date_Check() = True Then
            financal_year = 0
            Me.Month1.Text = "Jan"
            Me.Month2.Text = "Feb"
            Me.Month3.Text = "Mar"
            Me.Month4.Text = "Apr"
            Me.Month5.Text = "May"
            Me.Month6.Text = "Jun"
            Me.Month7.Text = "Jul"
            Me.Month8.Text = "Aug"
            Me.Month9.Text = "Sep"
            Me.Month10.Text = "Oct"
            Me.Month11.Text = "Nov"
            Me.Month12.Text = "Dec"
        Else
            financal_year = -1
            Me.Month7.Text = "Jan"
            Me.Month8.Text = "Feb"
            Me.Month9.Text = "Mar"
            Me.Month10.Text = "Apr"
            Me.Month11.Text = "May"
            Me.Month12.Text = "Jun"
            Me.Month1.Text = "Jul"
            Me.Month2.Text = "Aug"
            Me.Month3.Text = "Sep"
            Me.Month4.Text = "Oct"
            Me.Month5.Text = "Nov"
            Me.Month6.Text = "Dec"
        End If
        ' For a date range, the two ends are the texts of the selected From and To list items. The
        ' caption is built after Correct_Date_Order has received both, and the record count is the
        ' number of list entries between the two picks, inclusive.
        If Weekly_Monthly_date_Check() = True Then
            date_start = Weekly_Monthly_date1_from()
            date_finish = Weekly_Monthly_date1_to()
            Dim total_records As Integer
            total_records = Weekly_Monthly_Record_total()
            Call Correct_Date_Order(date_start, date_finish)
            Table_Details.Text = date_start + " to " + date_finish + " (" + CStr(total_records) + " records ) " + Weekly_Monthly_Project_Title() + " project"
            Call Fix_actual_Dates(date_start, date_finish)
        End If

        ' Weekly_Monthly_year_Check reads the same R_Calendar button as
        ' Weekly_Monthly_Calender_Check. The year's ends are written day/month when
        ' Roster_Date_Ausy_USA is 1 and month/day otherwise, so 31 December appears as 31/12 or
        ' 12/31, while 01/01 reads the same either way.
        If Weekly_Monthly_year_Check() = True Then
            If Roster_Date_Ausy_USA = 1 Then
                date_start = "01/01/" + CStr(Weekly_Monthly_year())
                date_finish = "31/12/" + CStr(Weekly_Monthly_year())
            Else
                date_start = "01/01/" + CStr(Weekly_Monthly_year())
                date_finish = "12/31/" + CStr(Weekly_Monthly_year())
            End If
            Table_Details.Text = CStr(Weekly_Monthly_year()) + " Calendar Year (" + Weekly_Monthly_Project_Title() + " project)"
            Call Fix_actual_Dates(date_start, date_finish)
        End If

        ' A financial year named Y runs from 1 July of Y - 1 to 30 June of Y, written in the same
        ' day/month or month/day order; the caption shows both ends.
        If Weekly_Monthly_financial_Check() = True Then
            If Roster_Date_Ausy_USA = 1 Then
                date_start = "01/07/" + CStr(Weekly_Monthly_year() - 1)
                date_finish = "30/06/" + CStr(Weekly_Monthly_year())
            Else
                date_start = "07/01/" + CStr(Weekly_Monthly_year() - 1)
                date_finish = "06/30/" + CStr(Weekly_Monthly_year())
            End If
            Table_Details.Text = CStr(Weekly_Monthly_year()) + " Financial Year (" + Weekly_Monthly_Project_Title() + " project ) (" + date_start + " to " + date_finish + ")"
            Call Fix_actual_Dates(date_start, date_finish)
        End If

    End Sub
    ''' <summary>
    ''' On the totals row the lines stay hidden, because only group rows call Make_lines_visible.
    ''' The fin_t and att_t boxes are not touched here; they are written only in the totals row.
    ''' </summary>
    Public Sub Reset_objects()
        '***********************************************************
        '    this is called to clear all the date every detail 
        '    line as there are a lot of details 
        '***********************************************************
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
        '*****************************************************************
        '    this is called to make the columns visible as they have 
        '    been populated with objects
        '****************************************************************

        Line18.Visible = True   ' jan 2
        Line19.Visible = True   ' full year 14
        Line20.Visible = True   'feb 3
        Line21.Visible = True   'mar 4
        Line22.Visible = True   'apr 5
        Line23.Visible = True   'may 6
        Line24.Visible = True   'jun 7
        Line25.Visible = True   'jul 8 
        Line26.Visible = True   'aug 9
        Line27.Visible = True   ' sep 10
        Line28.Visible = True   ' oct 11
        Line29.Visible = True   ' nov 12
        Line30.Visible = True    'dec 13
        Line31.Visible = True   ' jan 1
        Line34.Visible = True

    End Sub
    ''' <summary>
    ''' Index 12 is always Year, and indexes 0 to 11 follow the same calendar or July-first order as
    ''' the column headers, so the chart points line up with the data array built in FetchData.
    ''' </summary>
    Public Sub Setup_graph_legend()
        If Weekly_Monthly_Calender_Check() = True Or Weekly_Monthly_date_Check() = True Then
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

    Private Sub ReportFooter1_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportFooter1.Format

    End Sub

    Private Sub ReportHeader1_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportHeader1.Format

    End Sub

    ''' <summary>
    ''' Lays the report out, works out the period (setup_values), reads the analysis groups and
    ''' filters, then opens the weekly records of the project in that period for FetchData, as
    ''' the weekly raw data reports do.
    ''' </summary>
    Private Sub PC_Report_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        ' Any exception from layout, filters or the query is passed to err with this report's
        ' name.
        Try
            Startup_Shutdown.Format_filters_in_use = ""
            Call Report_Setup.Setup_Report(Me, 0, 0, Me.Title, Me.Logo, Me.Header_line, Me.thin_line, Me.thick_line, Me.Footer_vision, Me.Detail1, Me.ReportHeader1, Me.PageFooter1, Me.Report_Name, Me.Alpha_Label, 0)
            Call Report_Setup.Setup_Report_Data_Tables()
            ' setup_values must run before the query because it sets date_start and date_finish.
            setup_values()
            ' Fills the Analysis arrays and Wk_Graph_Active from the checked grid rows and adds
            ' the group filter to flt, which needs to be empty here because the call appends to
            ' it.
            Call Weekly_Monthly_Sub.Get_Weekly_Monthy_Filters(Analysis_item, Analysis_description, Analysis_type, flt, Wk_Graph_Active)
            ' Zero makes the first FetchData call sum the records.
            output_info = 0
            ' The dates go between # marks as text, in the day and month order that setup_values
            ' produced. flt is either empty or an AND clause that limits group_id to the checked
            ' groups.
            Call DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_weekly_output_anlaysis] WHERE ([weekly_project_id]=" & Weekly_Monthly_Sub.Weekly_Monthly_Project_ID & ") AND ([weekly_date]>= #" & date_start & "# AND [weekly_date]<=  #" & date_finish & "#) " & flt & ";")
        Catch ex As Exception
            err("Weekly Analysis Report Start", ex, "", 0)
        End Try
    End Sub

End Class

''' <summary>
''' Reads the report's choices from the options form held in Access_Form_weekly_Monthly, which has
''' to be assigned before the report starts because every member reads through it.
''' </summary>
Friend Module Weekly_Monthly_Sub

    Friend Access_Form_weekly_Monthly As Pre_Flight_Weekly_Monthly_Analysis
    ''' <summary>
    ''' CInt of a Boolean gives -1 for True and 0 for False, so callers can compare the Integer
    ''' result with True.
    ''' </summary>
    Public Function Weekly_Monthly_Calender_Check() As Integer
        Weekly_Monthly_Calender_Check = CInt(Access_Form_weekly_Monthly.R_Calendar.Checked)
    End Function
    Public Function Weekly_Monthly_financial_Check() As Integer
        Weekly_Monthly_financial_Check = CInt(Access_Form_weekly_Monthly.r_Financial.Checked)
    End Function

    Public Function Weekly_Monthly_date_Check() As Integer
        Weekly_Monthly_date_Check = CInt(Access_Form_weekly_Monthly.R_Range.Checked)
    End Function

    ''' <summary>
    ''' Returns the text of the selected From entry; with nothing selected, SelectedItem is Nothing
    ''' and ToString throws.
    ''' </summary>
    Public Function Weekly_Monthly_date1_from() As String
        Weekly_Monthly_date1_from = Access_Form_weekly_Monthly.a_From.SelectedItem.ToString
    End Function
    Public Function Weekly_Monthly_date1_to() As String
        Weekly_Monthly_date1_to = Access_Form_weekly_Monthly.A_To.SelectedItem.ToString
    End Function

    ''' <summary>
    ''' Counts the list entries from one selection to the other, inclusive and in either order: From
    ''' at index 2 and To at index 5 give 4, and equal indexes give 1.
    ''' </summary>
    Public Function Weekly_Monthly_Record_total() As Integer
        If Access_Form_weekly_Monthly.A_To.SelectedIndex > Access_Form_weekly_Monthly.a_From.SelectedIndex Then
            Weekly_Monthly_Record_total = Access_Form_weekly_Monthly.A_To.SelectedIndex - Access_Form_weekly_Monthly.a_From.SelectedIndex + 1
        Else
            Weekly_Monthly_Record_total = Access_Form_weekly_Monthly.a_From.SelectedIndex - Access_Form_weekly_Monthly.A_To.SelectedIndex + 1
        End If
    End Function

    Public Function Weekly_Monthly_Project_Title() As String
        Weekly_Monthly_Project_Title = Access_Form_weekly_Monthly.Project.SelectedItem.ToString
    End Function

    Public Function Weekly_Monthly_Project_ID() As Integer
        Weekly_Monthly_Project_ID = CInt(ComboItemD(Access_Form_weekly_Monthly.Project, Access_Form_weekly_Monthly.Project.SelectedIndex))
    End Function
    ''' <summary>
    ''' This reads R_Calendar, the same button as Weekly_Monthly_Calender_Check, so the two always
    ''' agree.
    ''' </summary>
    Public Function Weekly_Monthly_year_Check() As Integer
        Weekly_Monthly_year_Check = CInt(Access_Form_weekly_Monthly.R_Calendar.Checked)
    End Function
    Public Function Weekly_Monthly_year() As Integer
        ' Val reads the leading number of the selected text and gives 0 when the text does not
        ' start with digits.
        Weekly_Monthly_year = Val(Access_Form_weekly_Monthly.A_Year.SelectedItem.ToString)
    End Function

    ''' <summary>
    ''' Walks the money grid and then the attendance grid. For every row whose cell 1 is checked, it
    ''' stores cell 3 as the group id, cell 0 as the description and cell 2 as the chart flag in the
    ''' next free slot. Slot x is shared by both grids, so attendance groups follow money groups,
    ''' and this order becomes the row and chart order of the report. Type is 1 for money and 2 for
    ''' attendance, and the arrays must have room for every checked row.
    ''' </summary>
    Public Sub Get_Weekly_Monthy_Filters(ByRef Analysis_item() As Integer, ByRef Analysis_description() As String, ByRef Analysis_type() As Integer, ByRef flt As String, ByRef wk_Graph_Active() As Integer)

        Dim i, x As Integer
        x = 0
        For i = 0 To Access_Form_weekly_Monthly.Money_in.Rows.Count - 1
            If Access_Form_weekly_Monthly.Money_in.Rows(i).Cells(1).Value = True Then
                ' Each id adds a clause ending in " OR ", giving for example "[group_id]=5 OR
                ' [group_id]=9 OR ".
                flt = flt + "[group_id]=" + CStr(Val(Access_Form_weekly_Monthly.Money_in.Rows(i).Cells(3).Value)) + " OR "
                Analysis_item(x) = Val(Access_Form_weekly_Monthly.Money_in.Rows(i).Cells(3).Value)
                Analysis_description(x) = CStr(Access_Form_weekly_Monthly.Money_in.Rows(i).Cells(0).Value)
                wk_Graph_Active(x) = Val(Access_Form_weekly_Monthly.Money_in.Rows(i).Cells(2).Value)
                Analysis_type(x) = 1
                x = x + 1
            End If
        Next i
        For i = 0 To Access_Form_weekly_Monthly.Attendance_in.Rows.Count - 1
            If Access_Form_weekly_Monthly.Attendance_in.Rows(i).Cells(1).Value = True Then
                flt = flt + "[group_id]=" + CStr(Val(Access_Form_weekly_Monthly.Attendance_in.Rows(i).Cells(3).Value)) + " OR "
                Analysis_item(x) = Val(Access_Form_weekly_Monthly.Attendance_in.Rows(i).Cells(3).Value)
                Analysis_description(x) = CStr(Access_Form_weekly_Monthly.Attendance_in.Rows(i).Cells(0).Value)
                wk_Graph_Active(x) = Val(Access_Form_weekly_Monthly.Attendance_in.Rows(i).Cells(2).Value)
                Analysis_type(x) = 2
                x = x + 1
            End If
        Next i
        ' now trim the last characters
        If Len(flt) > 0 Then
            flt = Microsoft.VisualBasic.Left(flt, Len(flt) - 3)
            flt = "AND (" + flt + ")"
        End If
    End Sub

End Module
