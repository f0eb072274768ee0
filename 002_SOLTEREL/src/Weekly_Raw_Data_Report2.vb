''' <summary>
''' Builds a weekly report in which each detail row shows one date and that date's amounts for up to
''' ten analysis slots, then per-slot totals, averages, highs and lows and a column chart.
''' ReportStart resolves the date range in setup_values, loads the group selections and extra filter
''' into the Analysis arrays, maps them into group_position and opens the query. FetchData then runs
''' once per detail row, moving the shared cursor pos through the rows of one date and accumulating
''' group_total, record_total, Highest and Lowest. When the rows run out it writes the summary
''' fields, builds the chart through Setup_graph_legend and signals end of data. The running arrays
''' and pos persist between FetchData calls, so ReportStart must run first and the calls must stay
''' in order.
''' </summary>
Public Class Weekly_Raw_Data_Report2
    ' ********************************************************************************************************
    ' Raw data Report
    '
    ' ********************************************************************************************************
    Dim date_start As String
    Dim date_finish As String
    Dim position As Int32
    ''' <summary>
    ''' Slots 1 to 10 are used: column 0 holds the group id matched against each row's group_id, and
    ''' column 1 the display type, where 1 shows currency and 2 a plain number; a slot of any other
    ''' type is still matched but is neither shown nor totalled.
    ''' </summary>
    Dim group_position(20, 1) As Integer
    ''' <summary>
    ''' Running sum of amounts per slot across the whole range; a slot's summary fields are written
    ''' only when this ends above zero.
    ''' </summary>
    Dim group_total(20) As Single
    ''' <summary>
    ''' Count of positive amounts per slot, used as the divisor for the average, so zero and
    ''' negative amounts are left out of the count.
    ''' </summary>
    Dim record_total(20) As Single
    ''' <summary>
    ''' Largest amount per slot; it starts at zero, so it is only shown once some amount above zero
    ''' has been seen.
    ''' </summary>
    Dim Highest(20) As Single
    ''' <summary>
    ''' Smallest positive amount per slot; ReportStart seeds it with 9999999 so the first positive
    ''' amount replaces it, and the summary treats an untouched seed as no value.
    ''' </summary>
    Dim Lowest(20) As Single
    Dim graph_captiion(20) As String
    ''' <summary>
    ''' Short form of the date last started as a detail row; FetchData compares rows against it to
    ''' find where one date's rows end.
    ''' </summary>
    Dim date_memory As String
    Dim Data_f(30) As Long
    Dim lb(30) As String
    ''' <summary>
    ''' Zero-based lists filled by Get_Weekly_Monthy_Filters: entry n-1 feeds slot n of
    ''' group_position, its caption and its chart entry.
    ''' </summary>
    Dim Analysis_item(20) As Integer
    Dim Analysis_description(20) As String
    ''' <summary>
    ''' A value of -1 marks a slot whose total is added to the chart.
    ''' </summary>
    Dim Wk_Graph_Active(20) As Integer
    Dim Analysis_type(20) As Integer
    ''' <summary>
    ''' Extra SQL condition text appended as it stands after the date condition of the query.
    ''' </summary>
    Dim flt As String
    ''' <summary>
    ''' Cursor into the shared result rows, starting at 0 and treated as valid up to MaxRowSV
    ''' inclusive; it keeps its value between FetchData calls.
    ''' </summary>
    Dim pos As Int32 = 0
    Dim output_info As Int32
    Dim search_position As Int32
    ''' <summary>
    ''' Chart series built in Setup_graph_legend, starting empty so the first ReDim gives index 0.
    ''' </summary>
    Dim X_Legend() As String = {}
    Dim X_Data() As Int32 = {}
    ''' <summary>
    ''' Set to -1 once the last result row has been consumed, so the next FetchData call goes
    ''' straight to the summary.
    ''' </summary>
    Dim Report_finished As Int32

    ' ******************************************************************************
    ' *                                                                            *
    ' ******************************************************************************

    Private Sub PC_Report_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart
        ' *******************************************************************************
        ' Get the report started - identitify columns to put infor, get the filters etc
        ' ********************************************************************************
        Dim Active_Port As String
        Dim a As Int32
        ' Seeds the Lowest sentinel for indexes 0 to 10, which covers every slot from 1 to 10 used
        ' below.
        For a = 0 To 10
            Lowest(a) = 9999999
        Next
        Format_filters_in_use = ""
        Call Report_Setup.Setup_Report(Me, 1, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)
        Call Report_Setup.Setup_Report_Data_Tables()
        ' Dates must be resolved before the query below, since date_start and date_finish are
        ' placed straight into its text.
        Call setup_values()
        ' Fills the Analysis arrays, the filter text and the chart flags that the loop below and
        ' Setup_graph_legend read.
        Call Weekly_Monthly_Sub.Get_Weekly_Monthy_Filters(Analysis_item, Analysis_description, Analysis_type, flt, Wk_Graph_Active)
        Dim loop1 As Int32
        ' Shifts the zero-based filter lists into slots 1 to 10; slot 10 is mapped, totalled and
        ' may be charted, but only slots 1 to 9 have caption, detail and summary fields.
        For loop1 = 1 To 10
            group_position(loop1, 0) = Analysis_item(loop1 - 1)
            group_position(loop1, 1) = Analysis_type(loop1 - 1)
            Active_Port = Analysis_description(loop1 - 1)
            Select Case loop1
                Case 1
                    group1.Text = Active_Port
                Case 2
                    group2.Text = Active_Port
                Case 3
                    group3.Text = Active_Port
                Case 4
                    group4.Text = Active_Port
                Case 5
                    group5.Text = Active_Port
                Case 6
                    group6.Text = Active_Port
                Case 7
                    group7.Text = Active_Port
                Case 8
                    group8.Text = Active_Port
                Case 9
                    group9.Text = Active_Port
            End Select
        Next
        ' Rows are limited to the selected project and the inclusive date range, with dates in
        ' #...# literals and flt appended before the closing semicolon; FetchData groups rows by
        ' consecutive equal dates, so it relies on each date's rows coming together.
        Call DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_weekly_output_anlaysis] WHERE ([weekly_project_id]=" & Weekly_Monthly_Sub.Weekly_Monthly_Project_ID & ") AND ([weekly_date]>= #" & date_start & "# AND [weekly_date]<=  #" & date_finish & "#) " + flt + ";")

    End Sub

    ''' <summary>
    ''' Runs once per detail row. A call that finds a new date fills one row and returns EOF False;
    ''' the call after the data runs out fills the summary fields, builds the chart and returns EOF
    ''' True. For example, rows dated D1, D1, D2 give two detail rows: the first call reads both D1
    ''' rows and stops with pos on D2, the second reads D2, reaches MaxRowSV and marks the report
    ''' finished, and the third writes the totals.
    ''' </summary>
    Private Sub PC_Report_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData
        ' ******* Set up varibles, such as the date 1st row of values to come in
        ' Then begin record loop of data reading infor in until a new date is encountered or the end of the records
        Call Reset_objects()
        Dim Report_weekly_date As String
        Dim report_group As Int32
        Dim Single_data As Single
        Dim single_string As String
        If Report_finished = 0 Then
            ' pos is compared inclusively, so MaxRowSV is taken as the index of the last row.
            If pos <= Startup_Shutdown.MaxRowSV Then
                ' A new row starts only when the date at pos differs from the last date printed;
                ' otherwise control falls through to the summary.
                If date_memory <> Common_Dates.Date_Short_Time(DB_Family_View_Single.ViewSV("weekly_date", pos)) Then
                    Report_weekly_date = Common_Dates.Date_Short_Time(DB_Family_View_Single.ViewSV("weekly_date", pos))
                    date_i.Text = Report_weekly_date
                    date_memory = Report_weekly_date
                    ' Reads every consecutive row sharing this date; the loop ends when the next
                    ' row's date differs, leaving pos on that row for the next call, or through
                    ' the end-of-data exit inside.
                    Do While date_memory = Common_Dates.Date_Short_Time(DB_Family_View_Single.ViewSV("weekly_date", pos))
                        report_group = DB_Family_View_Single.ViewSV("group_id", pos)
                        Dim sel_count As Int32
                        ' Finds the first slot whose group id matches the row; Exit For stops
                        ' there, so a group id mapped to two slots only feeds the lower one.
                        For sel_count = 1 To 10
                            If group_position(sel_count, 0) = report_group Then
                                Single_data = DB_Family_View_Single.ViewSV("amount", pos)
                                If group_position(sel_count, 1) = 1 Then
                                    Select Case sel_count
                                        Case 1
                                            group1_i.Text = FormatCurrency(Single_data, -1, TriState.UseDefault, TriState.True, TriState.True)
                                        Case 2
                                            group2_i.Text = FormatCurrency(Single_data, -1, TriState.UseDefault, TriState.True, TriState.True)
                                        Case 3
                                            group3_i.Text = FormatCurrency(Single_data, -1, TriState.UseDefault, TriState.True, TriState.True)
                                        Case 4
                                            group4_i.Text = FormatCurrency(Single_data, -1, TriState.UseDefault, TriState.True, TriState.True)
                                        Case 5
                                            group5_i.Text = FormatCurrency(Single_data, -1, TriState.UseDefault, TriState.True, TriState.True)
                                        Case 6
                                            group6_i.Text = FormatCurrency(Single_data, -1, TriState.UseDefault, TriState.True, TriState.True)
                                        Case 7
                                            group7_i.Text = FormatCurrency(Single_data, -1, TriState.UseDefault, TriState.True, TriState.True)
                                        Case 8
                                            group8_i.Text = FormatCurrency(Single_data, -1, TriState.UseDefault, TriState.True, TriState.True)
                                        Case 9
                                            group9_i.Text = FormatCurrency(Single_data, -1, TriState.UseDefault, TriState.True, TriState.True)
                                    End Select
                                    group_total(sel_count) = group_total(sel_count) + Single_data
                                    ' Only positive amounts are counted: amounts 10, 0 and 20 give
                                    ' a total of 30, a count of 2 and a later average of 15.
                                    If Single_data > 0 Then record_total(sel_count) = record_total(sel_count) + 1
                                End If
                                ' Type 2 shows the raw number, relying on implicit conversion of
                                ' the Single to text.
                                If group_position(sel_count, 1) = 2 Then
                                    Select Case sel_count
                                        Case 1
                                            group1_i.Text = Single_data
                                        Case 2
                                            group2_i.Text = Single_data
                                        Case 3
                                            group3_i.Text = Single_data
                                        Case 4
                                            group4_i.Text = Single_data
                                        Case 5
                                            group5_i.Text = Single_data
                                        Case 6
                                            group6_i.Text = Single_data
                                        Case 7
                                            group7_i.Text = Single_data
                                        Case 8
                                            group8_i.Text = Single_data
                                        Case 9
                                            group9_i.Text = Single_data
                                    End Select
                                    group_total(sel_count) = group_total(sel_count) + Single_data
                                    If Single_data > 0 Then record_total(sel_count) = record_total(sel_count) + 1
                                End If
                                ' Highest and Lowest are updated for any matched slot whatever its
                                ' type, with Lowest taking only positive amounts.
                                If Single_data > Highest(sel_count) Then Highest(sel_count) = Single_data
                                If Single_data > 0 Then
                                    If Single_data < Lowest(sel_count) Then Lowest(sel_count) = Single_data
                                End If
                                Exit For
                            End If
                        Next

                        ' On the last row the report is marked finished but EOF stays False, so
                        ' the row just filled is still printed; the next call then skips straight
                        ' to the summary.
                        If pos >= Startup_Shutdown.MaxRowSV Then
                            Report_finished = -1
                            eArgs.EOF = False
                            Exit Sub
                        Else
                            pos = pos + 1
                        End If
                    Loop
                    ' The date changed: pos already points at the first row of the next date,
                    ' which the next call picks up.
                    eArgs.EOF = False
                    Exit Sub

                End If
            End If
        End If
        Dim finish_count As Int32
        ' Summary pass over slots 1 to 10; a slot whose total is zero or below gets no summary
        ' fields at all, even if it had rows.
        For finish_count = 1 To 10
            If group_total(finish_count) > 0 Then
                ' Type 1 slots show total, average, highest and lowest as currency.
                If group_position(finish_count, 1) = 1 Then
                    single_string = FormatCurrency(group_total(finish_count), -1, TriState.UseDefault, TriState.True, TriState.True)
                    Select Case finish_count
                        Case 1
                            finished1.Text = single_string
                        Case 2
                            finished2.Text = single_string
                        Case 3
                            finished3.Text = single_string
                        Case 4
                            finished4.Text = single_string
                        Case 5
                            finished5.Text = single_string
                        Case 6
                            finished6.Text = single_string
                        Case 7
                            finished7.Text = single_string
                        Case 8
                            finished8.Text = single_string
                        Case 9
                            finished9.Text = single_string
                    End Select
                    ' The average divides by the count of positive amounts, not by the number of
                    ' rows or dates.
                    If record_total(finish_count) > 0 Then
                        single_string = FormatCurrency(group_total(finish_count) / record_total(finish_count), -1, TriState.UseDefault, TriState.True, TriState.True)
                        Select Case finish_count
                            Case 1
                                average1.Text = single_string
                            Case 2
                                average2.Text = single_string
                            Case 3
                                average3.Text = single_string
                            Case 4
                                average4.Text = single_string
                            Case 5
                                average5.Text = single_string
                            Case 6
                                average6.Text = single_string
                            Case 7
                                average7.Text = single_string
                            Case 8
                                average8.Text = single_string
                            Case 9
                                average9.Text = single_string
                        End Select
                    End If
                    If Highest(finish_count) > 0 Then
                        single_string = FormatCurrency(Highest(finish_count), -1, TriState.UseDefault, TriState.True, TriState.True)
                        Select Case finish_count
                            Case 1
                                highest1.Text = single_string
                            Case 2
                                highest2.Text = single_string
                            Case 3
                                highest3.Text = single_string
                            Case 4
                                highest4.Text = single_string
                            Case 5
                                highest5.Text = single_string
                            Case 6
                                highest6.Text = single_string
                            Case 7
                                highest7.Text = single_string
                            Case 8
                                highest8.Text = single_string
                            Case 9
                                highest9.Text = single_string
                        End Select
                    End If
                    ' Lowest still at its seed means no positive amount was seen, so the field is
                    ' not written.
                    If Lowest(finish_count) < 9999999 Then
                        single_string = FormatCurrency(Lowest(finish_count), -1, TriState.UseDefault, TriState.True, TriState.True)
                        Select Case finish_count
                            Case 1
                                lowest1.Text = single_string
                            Case 2
                                lowest2.Text = single_string
                            Case 3
                                lowest3.Text = single_string
                            Case 4
                                lowest4.Text = single_string
                            Case 5
                                lowest5.Text = single_string
                            Case 6
                                lowest6.Text = single_string
                            Case 7
                                lowest7.Text = single_string
                            Case 8
                                lowest8.Text = single_string
                            Case 9
                                lowest9.Text = single_string
                        End Select
                    End If
                End If
                ' Type 2 slots show the same figures as plain numbers.
                If group_position(finish_count, 1) = 2 Then
                    single_string = group_total(finish_count)
                    Select Case finish_count
                        Case 1
                            finished1.Text = single_string
                        Case 2
                            finished2.Text = single_string
                        Case 3
                            finished3.Text = single_string
                        Case 4
                            finished4.Text = single_string
                        Case 5
                            finished5.Text = single_string
                        Case 6
                            finished6.Text = single_string
                        Case 7
                            finished7.Text = single_string
                        Case 8
                            finished8.Text = single_string
                        Case 9
                            finished9.Text = single_string
                    End Select
                    If record_total(finish_count) > 0 Then
                        ' Math.Round with no mode rounds halves to even, so an average of 2.5
                        ' shows as 2 and 3.5 as 4.
                        single_string = Math.Round(group_total(finish_count) / record_total(finish_count), 0)
                        Select Case finish_count
                            Case 1
                                average1.Text = single_string
                            Case 2
                                average2.Text = single_string
                            Case 3
                                average3.Text = single_string
                            Case 4
                                average4.Text = single_string
                            Case 5
                                average5.Text = single_string
                            Case 6
                                average6.Text = single_string
                            Case 7
                                average7.Text = single_string
                            Case 8
                                average8.Text = single_string
                            Case 9
                                average9.Text = single_string
                        End Select
                    End If
                    If Highest(finish_count) > 0 Then
                        single_string = Highest(finish_count)
                        Select Case finish_count
                            Case 1
                                highest1.Text = single_string
                            Case 2
                                highest2.Text = single_string
                            Case 3
                                highest3.Text = single_string
                            Case 4
                                highest4.Text = single_string
                            Case 5
                                highest5.Text = single_string
                            Case 6
                                highest6.Text = single_string
                            Case 7
                                highest7.Text = single_string
                            Case 8
                                highest8.Text = single_string
                            Case 9
                                highest9.Text = single_string
                        End Select
                    End If
                    If Lowest(finish_count) < 9999999 Then
                        single_string = Lowest(finish_count)
                        Select Case finish_count
                            Case 1
                                lowest1.Text = single_string
                            Case 2
                                lowest2.Text = single_string
                            Case 3
                                lowest3.Text = single_string
                            Case 4
                                lowest4.Text = single_string
                            Case 5
                                lowest5.Text = single_string
                            Case 6
                                lowest6.Text = single_string
                            Case 7
                                lowest7.Text = single_string
                            Case 8
                                lowest8.Text = single_string
                            Case 9
                                lowest9.Text = single_string
                        End Select
                    End If
                End If
            End If
        Next
        ' The chart is built here because group_total is complete only once every row has been
        ' read.
        Call Setup_graph_legend()
        ' Signals that no further detail rows follow.
        eArgs.EOF = True

    End Sub

    ''' <summary>
    ''' Writes the page number into Page_Number each time the page footer is formatted.
    ''' </summary>
    Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format
        ' ********************************************************************************************
        ' Put page number at the bottom of the report
        '
        Call Report_Setup.Report_Page_Number(Page_Number, Me)
    End Sub

    ''' <summary>
    ''' Fills the title, logo and header line just before the report header prints.
    ''' </summary>
    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint
        ' ***********************************************************************************************
        ' Header with company Title on it
        '
        ' ***********************************************************************************************
        Call Report_Setup.Setup_Report_Header(Title, Logo, Header_line)
    End Sub

    ' ********** These routine are to deal with free form routines that don't work with differnt periods of time
    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

    End Sub

    ''' <summary>
    ''' Nothing is set when the report header is formatted; its content comes from the BeforePrint
    ''' handler.
    ''' </summary>
    Private Sub ReportHeader1_Format(sender As Object, e As EventArgs) Handles ReportHeader1.Format
    End Sub

    ''' <summary>
    ''' Each of the three checks is independent, so if more than one reads -1 the later block
    ''' overwrites the dates and Table_Details text of the earlier one, with the financial year
    ''' block running last.
    ''' </summary>
    Private Sub setup_values()
        '*****
        ' This routine is to get the routine ready fro data and reponse to the way the uyser wants to see the infor.
        ' IE weekly etc.

        'On return the variables defined above will be set up
        '
        ' date_finish = end date
        ' date_start = Start date
        '
        ' *******
        If Weekly_Monthly_Sub.Weekly_Monthly_date_Check = -1 Then
            date_start = Weekly_Monthly_Sub.Weekly_Monthly_date1_from
            date_finish = Weekly_Monthly_Sub.Weekly_Monthly_date1_to
            ' The record count for the heading is read before the dates are put in order.
            Dim a As Int32 = Weekly_Monthly_Sub.Weekly_Monthly_Record_total()
            Common_Dates.Correct_Date_Order(date_start, date_finish)
            Dim My_date As String = date_start & " to " & date_finish & " (" & a & " records ) " & Weekly_Monthly_Sub.Weekly_Monthly_Project_Title & " project"
            Table_Details.Text = My_date
            ' Runs after the heading text is set, so any change it makes to the dates does not
            ' reach the heading, only the query.
            Common_Dates.Fix_actual_Dates(date_start, date_finish)
        End If
        If Weekly_Monthly_Sub.Weekly_Monthly_year_Check = -1 Then
            ' Roster_Date_Ausy_USA = 1 builds day/month text; any other value builds month/day for
            ' the same 1 January to 31 December span.
            If Roster_Date_Ausy_USA = 1 Then
                date_start = "01/01/" & Weekly_Monthly_Sub.Weekly_Monthly_year()
                date_finish = "31/12/" & Weekly_Monthly_Sub.Weekly_Monthly_year()
            Else
                date_start = "01/01/" & Weekly_Monthly_Sub.Weekly_Monthly_year()
                date_finish = "12/31/" & Weekly_Monthly_Sub.Weekly_Monthly_year()
            End If
            Dim My_date As String = Weekly_Monthly_Sub.Weekly_Monthly_year() & " Calendar Year (" & Weekly_Monthly_Sub.Weekly_Monthly_Project_Title() & " project)"
            Table_Details.Text = My_date
            Common_Dates.Fix_actual_Dates(date_start, date_finish)
        End If
        If Weekly_Monthly_Sub.Weekly_Monthly_financial_Check = -1 Then
            If Roster_Date_Ausy_USA = 1 Then
                ' Subtraction binds tighter than &, so the year is reduced before concatenation:
                ' year Y gives 1 July of Y-1 to 30 June of Y.
                date_start = "01/07/" & Weekly_Monthly_Sub.Weekly_Monthly_year() - 1
                date_finish = "30/06/" & Weekly_Monthly_Sub.Weekly_Monthly_year()
            Else
                date_start = "07/01/" & Weekly_Monthly_Sub.Weekly_Monthly_year() - 1
                date_finish = "06/30/" & Weekly_Monthly_Sub.Weekly_Monthly_year()
            End If
            ' This heading also lists the built dates, taken before Fix_actual_Dates runs.
            Dim My_date As String = Weekly_Monthly_Sub.Weekly_Monthly_year() & " Financial Year (" & Weekly_Monthly_Sub.Weekly_Monthly_Project_Title() & " project ) (" & date_start & " to " & date_finish & ")"
            Table_Details.Text = My_date
            Common_Dates.Fix_actual_Dates(date_start, date_finish)
        End If
    End Sub

    ''' <summary>
    ''' Clears only the date cell and the nine group cells; the summary fields are written once at
    ''' the end and are not touched here.
    ''' </summary>
    Public Sub Reset_objects()
        ' *************************************************************************************************
        ' reset the objects to empty
        ' * **********************************************************************************************
        date_i.Text = ""
        group1_i.Text = ""
        group2_i.Text = ""
        group3_i.Text = ""
        group4_i.Text = ""
        group5_i.Text = ""
        group6_i.Text = ""
        group7_i.Text = ""
        group8_i.Text = ""
        group9_i.Text = ""
    End Sub

    ''' <summary>
    ''' Appends one chart entry per slot flagged -1 in Wk_Graph_Active, using the slot's caption and
    ''' its whole-range total, then draws the chart only if at least one slot was added.
    ''' </summary>
    Public Sub Setup_graph_legend()
        ' *********************************************************************
        ' Set up graph legend
        '
        ' ************************************************************************
        Call Common_Graph.Load_weekly_Graph_Values()
        Dim project_id As String = ""
        Dim Type As Int32 = 2 ' Column bar
        Dim st_no As Int32 = 12 ' colour 
        Dim value_type As Int32 = -1 ' integer
        ' Set to -1 even when no slot is flagged and no chart is drawn.
        Startup_Shutdown.Graph_Active = -1
        Dim found_element As Int32
        Dim Loop2 As Int32
        Dim graph_caption As String
        For Loop2 = 1 To 10
            If Wk_Graph_Active(Loop2 - 1) = -1 Then
                found_element = -1
                ' Each ReDim Preserve grows both arrays by one; from an empty array the first pass
                ' gives length 1 with index 0.
                ReDim Preserve X_Legend(0 To (UBound(X_Legend) + 1))
                ReDim Preserve X_Data(0 To (UBound(X_Data) + 1))
                X_Legend(X_Legend.GetUpperBound(0)) = Analysis_description(Loop2 - 1)
                ' group_total is a Single stored into an Int32 array, so the total is rounded to a
                ' whole number with halves to even; 12.5 becomes 12.
                X_Data(X_Data.GetUpperBound(0)) = group_total(Loop2)
            End If
        Next
        ' found_element stays 0 unless a slot was added, and any nonzero value counts as True.
        If found_element Then
            graph_caption = "Total"
            Call Common_Graph.Chart_manage(ChartControl1, graph_caption, project_id, X_Data, X_Legend, Type, st_no, value_type)
        End If
    End Sub

    ''' <summary>
    ''' Nothing is set when the report footer is formatted.
    ''' </summary>
    Private Sub ReportFooter1_Format(sender As Object, e As EventArgs) Handles ReportFooter1.Format

    End Sub
End Class
