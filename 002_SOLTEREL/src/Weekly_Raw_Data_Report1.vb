' Builds a weekly output report that lists, for each date in a chosen period, the amount recorded
' against up to seven analysis groups, then prints per-group totals, averages, highest and lowest
' values and a chart of the totals. ReportStart works out the date range, loads the group settings
' into parallel arrays and opens the query. FetchData then walks the shared cursor pos, emitting
' one detail row per distinct date while accumulating statistics in group_total, record_total,
' Highest and Lowest. Once the records are used up, FetchData writes the summary fields, calls
' Setup_graph_legend to chart the totals and ends the report, so the summary relies on every
' earlier fetch having run first.
Imports Microsoft.VisualBasic
Imports System
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.SectionReportModel
Imports GrapeCity.ActiveReports.Chart
Imports GrapeCity.ActiveReports.Chart.Graphics
Imports System.Drawing.Drawing2D
Public Class Weekly_Raw_Data_Report1

    Dim date_start As String
    Dim date_finish As String

    Dim position As Integer

    ''' <summary>
    ''' Rows 1 to 7 each stand for one group. Column 0 holds the group id matched against each
    ''' record's group_id. Column 1 holds the analysis type: 1 formats values as currency and 2 as a
    ''' plain number. A record for any other type still updates Highest and Lowest, but it is
    ''' neither shown nor totalled.
    ''' </summary>
    Dim group_position(20, 1) As Integer
    ''' <summary>
    ''' The running sum of amounts and the count of records with a positive amount give the average,
    ''' so zero amounts add nothing and are not counted.
    ''' </summary>
    Dim group_total(20) As Single
    Dim record_total(20) As Single
    ''' <summary>
    ''' These hold the largest amount and the smallest positive amount for each row. Lowest starts
    ''' at the 9999999 sentinel, and a row that still holds it prints no lowest value.
    ''' </summary>
    Dim Highest(20) As Single
    Dim Lowest(20) As Single

    Dim graph_captiion(20) As String

    ''' <summary>
    ''' This is the date string of the detail row being built. Records join the row while their
    ''' formatted weekly_date equals it, and a different date starts the next row.
    ''' </summary>
    Dim date_memory As String

    Dim Data_f(30) As Long
    Dim lb(30) As String
    ''' <summary>
    ''' These arrays are filled from the filters and indexed from 0, so row n of the row-indexed
    ''' arrays reads element n-1 here.
    ''' </summary>
    Dim Analysis_item(20) As Integer
    Dim Analysis_description(20) As String
    Dim Wk_Graph_Active(20) As Integer
    Dim Analysis_type(20) As Integer
    Dim flt As String
    ''' <summary>
    ''' This is the cursor into the opened view. After each detail row it points at the first record
    ''' of the next date.
    ''' </summary>
    Dim pos As Integer = 0
    Dim output_info As Integer
    Dim search_position As Integer
    ''' <summary>
    ''' Both start empty with upper bound -1, so the first ReDim Preserve creates element 0.
    ''' </summary>
    Dim X_Legend(-1) As String
    Dim X_Data(-1) As Integer
    ''' <summary>
    ''' This is set to -1 once the last record has been consumed, which sends the next fetch
    ''' straight to the summary.
    ''' </summary>
    Dim Report_finished As Integer

    Private Sub PC_Report_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        Dim n As Integer
        Dim row As Integer
        Dim report_name As String

        ' The sentinel lets any positive amount replace it, and it covers every row from 1 to 7
        ' used below.
        For n = 0 To 7
            Lowest(n) = 9999999
        Next


        Startup_Shutdown.Format_filters_in_use = ""

        Call Report_Setup.Setup_Report(Me, 0, 0, Me.Title, Me.Logo, Me.Header_line, Me.thin_line, Me.thick_line, Me.Footer_vision, Me.Detail1, Me.ReportHeader1, Me.PageFooter1, Me.Report_Name, Me.Alpha_Label, 0)
        Call Report_Setup.Setup_Report_Data_Tables()

        ' This must run before the query text is built, because it sets date_start and
        ' date_finish.
        setup_values()

        ' This supplies the group ids, descriptions, types and graph flags, plus the filter text
        ' flt added to the query.
        Call Weekly_Monthly_Sub.Get_Weekly_Monthy_Filters(Analysis_item, Analysis_description, Analysis_type, flt, Wk_Graph_Active)


        ' Row 7 is mapped and totalled like the others but has no caption or text field, so it
        ' only appears in the chart.
        For row = 1 To 7
            group_position(row, 0) = Analysis_item(row - 1)
            group_position(row, 1) = Analysis_type(row - 1)

            report_name = Analysis_description(row - 1)
            Select Case row
                Case 1 : group1.Text = report_name
                Case 2 : group2.Text = report_name
                Case 3 : group3.Text = report_name
                Case 4 : group4.Text = report_name
                Case 5 : group5.Text = report_name
                Case 6 : group6.Text = report_name

            End Select

        Next

        ' The project id and the dates are spliced into the SQL text between # delimiters, and flt
        ' is appended unchanged. For the statement to stay valid, flt must be empty or a valid
        ' continuation of the WHERE clause.
        Call DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_weekly_output_anlaysis] " &
                                      "WHERE ([weekly_project_id]=" & Weekly_Monthly_Sub.Weekly_Monthly_Project_ID() & ") AND " &
                                     "([weekly_date]>= #" & date_start & "# AND [weekly_date]<=  #" & date_finish & "#) " & flt & ";")

    End Sub

    ''' <summary>
    ''' This runs once per detail row. Each call either emits one row for the next distinct date,
    ''' or, when no new date remains, fills the summary fields and ends the report with EOF True.
    ''' </summary>
    Private Sub PC_Report_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        Dim date_ss As String

        ' Clearing first lets a group with no record on this date show blank instead of the
        ' previous row's value.
        Reset_objects()
        Dim group_id As Integer
        Dim amount As Single
        Dim row As Integer

        Dim txt As String
        ' A new detail row starts only while records remain and the record at pos carries a date
        ' other than the last one printed. Otherwise control falls through to the summary.
        If Report_finished = 0 AndAlso pos <= Startup_Shutdown.MaxRowSV AndAlso date_memory <> Common_Dates.Date_Short_Time(CStr(DB_Family_View_Single.ViewSV("weekly_date", pos))) Then

            date_ss = Common_Dates.Date_Short_Time(CStr(DB_Family_View_Single.ViewSV("weekly_date", pos)))
            date_i.Text = date_ss
            date_memory = date_ss

            ' Only consecutive records with the same date share a row. If the same date appears
            ' again later, it gets a separate detail row.
            Do While date_memory = Common_Dates.Date_Short_Time(CStr(DB_Family_View_Single.ViewSV("weekly_date", pos)))
                group_id = CInt(DB_Family_View_Single.ViewSV("group_id", pos))

                For row = 1 To 7

                    ' Because of Exit For below, a record counts toward the first matching row
                    ' only.
                    If group_position(row, 0) = group_id Then

                        amount = CSng(DB_Family_View_Single.ViewSV("amount", pos))
                        If group_position(row, 1) = 1 Then
                            Select Case row
                                Case 1 : group1_i.Text = FormatCurrency(amount, -1, TriState.UseDefault, TriState.True, TriState.True)
                                Case 2 : group2_i.Text = FormatCurrency(amount, -1, TriState.UseDefault, TriState.True, TriState.True)
                                Case 3 : group3_i.Text = FormatCurrency(amount, -1, TriState.UseDefault, TriState.True, TriState.True)
                                Case 4 : group4_i.Text = FormatCurrency(amount, -1, TriState.UseDefault, TriState.True, TriState.True)
                                Case 5 : group5_i.Text = FormatCurrency(amount, -1, TriState.UseDefault, TriState.True, TriState.True)
                                Case 6 : group6_i.Text = FormatCurrency(amount, -1, TriState.UseDefault, TriState.True, TriState.True)

                            End Select

                            group_total(row) = group_total(row) + amount
                            If amount > 0 Then
                                record_total(row) = record_total(row) + 1
                            End If

                        End If
                        If group_position(row, 1) = 2 Then
                            Select Case row
                                Case 1 : group1_i.Text = CStr(amount)
                                Case 2 : group2_i.Text = CStr(amount)
                                Case 3 : group3_i.Text = CStr(amount)
                                Case 4 : group4_i.Text = CStr(amount)
                                Case 5 : group5_i.Text = CStr(amount)
                                Case 6 : group6_i.Text = CStr(amount)

                            End Select

                            group_total(row) = group_total(row) + amount
                            If amount > 0 Then
                                record_total(row) = record_total(row) + 1
                            End If

                        End If

                        ' Highest and Lowest are tracked for every matched type. For example,
                        ' amounts 5, 0 and 2 on three dates give group_total 7, record_total 2,
                        ' Highest 5 and Lowest 2, because the zero neither counts nor lowers the
                        ' minimum.
                        If amount > Highest(row) Then
                            Highest(row) = amount
                        End If
                        If amount > 0 Then
                            If amount < Lowest(row) Then
                                Lowest(row) = amount
                            End If

                        End If
                        Exit For
                    End If
                Next

                ' On the last record, the row is still emitted with EOF False, and Report_finished
                ' routes the following call to the summary. This check also stops pos from moving
                ' past MaxRowSV.
                If pos >= Startup_Shutdown.MaxRowSV Then
                    Report_finished = -1
                    eArgs.EOF = False
                    Exit Sub
                End If
                pos = pos + 1

            Loop
            ' The loop ended on a date change, so pos already sits on the next date's first
            ' record.
            eArgs.EOF = False
            Exit Sub
        End If

        ' Only rows whose total is positive get summary values. A row whose amounts sum to zero or
        ' less keeps its summary fields empty.
        For row = 1 To 7
            If group_total(row) > 0 Then

                If group_position(row, 1) = 1 Then

                    txt = FormatCurrency(group_total(row), -1, TriState.UseDefault, TriState.True, TriState.True)

                    Select Case row
                        Case 1 : finished1.Text = txt
                        Case 2 : finished2.Text = txt
                        Case 3 : finished3.Text = txt
                        Case 4 : finished4.Text = txt
                        Case 5 : finished5.Text = txt
                        Case 6 : finished6.Text = txt

                    End Select

                    If record_total(row) > 0 Then
                        ' Currency averages keep their fraction and are only shaped by
                        ' FormatCurrency, unlike the rounded plain averages below.
                        txt = FormatCurrency(group_total(row) / record_total(row), -1, TriState.UseDefault, TriState.True, TriState.True)

                        Select Case row
                            Case 1 : average1.Text = txt
                            Case 2 : average2.Text = txt
                            Case 3 : average3.Text = txt
                            Case 4 : average4.Text = txt
                            Case 5 : average5.Text = txt
                            Case 6 : average6.Text = txt
                        End Select

                    End If

                    If Highest(row) > 0 Then

                        txt = FormatCurrency(Highest(row), -1, TriState.UseDefault, TriState.True, TriState.True)

                        Select Case row
                            Case 1 : highest1.Text = txt
                            Case 2 : highest2.Text = txt
                            Case 3 : highest3.Text = txt
                            Case 4 : highest4.Text = txt
                            Case 5 : highest5.Text = txt
                            Case 6 : highest6.Text = txt
                        End Select

                    End If

                    If Lowest(row) < 9999999 Then

                        txt = FormatCurrency(Lowest(row), -1, TriState.UseDefault, TriState.True, TriState.True)

                        Select Case row
                            Case 1 : lowest1.Text = txt
                            Case 2 : lowest2.Text = txt
                            Case 3 : lowest3.Text = txt
                            Case 4 : lowest4.Text = txt
                            Case 5 : lowest5.Text = txt
                            Case 6 : lowest6.Text = txt
                        End Select

                    End If

                End If

                If group_position(row, 1) = 2 Then

                    txt = CStr(group_total(row))

                    Select Case row
                        Case 1 : finished1.Text = txt
                        Case 2 : finished2.Text = txt
                        Case 3 : finished3.Text = txt
                        Case 4 : finished4.Text = txt
                        Case 5 : finished5.Text = txt
                        Case 6 : finished6.Text = txt
                    End Select

                    If record_total(row) > 0 Then
                        ' Plain averages are rounded to whole numbers by Math.Round, which rounds
                        ' halves to even. For example, 7 over 2 records gives 3.5 and prints 4,
                        ' while 5 over 2 gives 2.5 and prints 2.
                        txt = CStr(Math.Round(group_total(row) / record_total(row), 0))

                        Select Case row
                            Case 1 : average1.Text = txt
                            Case 2 : average2.Text = txt
                            Case 3 : average3.Text = txt
                            Case 4 : average4.Text = txt
                            Case 5 : average5.Text = txt
                            Case 6 : average6.Text = txt
                        End Select

                    End If

                    If Highest(row) > 0 Then

                        txt = CStr(Highest(row))

                        Select Case row
                            Case 1 : highest1.Text = txt
                            Case 2 : highest2.Text = txt
                            Case 3 : highest3.Text = txt
                            Case 4 : highest4.Text = txt
                            Case 5 : highest5.Text = txt
                            Case 6 : highest6.Text = txt
                        End Select

                    End If

                    If Lowest(row) < 9999999 Then

                        txt = CStr(Lowest(row))

                        Select Case row
                            Case 1 : lowest1.Text = txt
                            Case 2 : lowest2.Text = txt
                            Case 3 : lowest3.Text = txt
                            Case 4 : lowest4.Text = txt
                            Case 5 : lowest5.Text = txt
                            Case 6 : lowest6.Text = txt
                        End Select

                    End If
                End If
            End If
        Next
        ' The chart is built once, here, after every total is final.
        Call setup_graph_legend()
        ' EOF True stops further fetches, so no detail row is added after the summary.
        eArgs.EOF = True
    End Sub

    Private Sub PageFooter1_Format_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.Format
        ' The page number is refreshed each time a page footer is formatted.
        Call Report_Setup.Report_Page_Number(Me.Page_Number, Me)
    End Sub

    Private Sub ReportHeader1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader1.BeforePrint
        Call Report_Setup.Setup_Report_Header(Me.Title, Me.Logo, Me.Header_line)
    End Sub

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format

    End Sub

    Private Sub ReportHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader1.Format

    End Sub
    ''' <summary>
    ''' This sets the report period and the Table_Details caption from the period checks. They are
    ''' tested in the order date range, calendar year, financial year, so when several are set the
    ''' last one decides both the dates and the caption.
    ''' </summary>
    Private Sub setup_values()

        Dim a As Integer

        If Weekly_Monthly_Sub.Weekly_Monthly_date_Check = True Then

            date_start = Weekly_Monthly_Sub.Weekly_Monthly_date1_from()
            date_finish = Weekly_Monthly_Sub.Weekly_Monthly_date1_to()
            a = Weekly_Monthly_Sub.Weekly_Monthly_Record_total

            ' The caption is built after Correct_Date_Order but before Fix_actual_Dates is called
            ' on the same variables.
            Call Common_Dates.Correct_Date_Order(date_start, date_finish)
            Table_Details.Text = date_start & " to " & date_finish & " (" & CStr(a) & " records ) " & Weekly_Monthly_Sub.Weekly_Monthly_Project_Title & " project"
            Call Common_Dates.Fix_actual_Dates(date_start, date_finish)

        End If

        If Weekly_Monthly_Sub.Weekly_Monthly_year_Check = True Then
            ' A setting of 1 writes day-first strings, and any other value writes month-first
            ' strings; both cover the whole calendar year.
            If Startup_Shutdown.Roster_Date_Ausy_USA = 1 Then
                date_start = "01/01/" & Weekly_Monthly_Sub.Weekly_Monthly_year
                date_finish = "31/12/" & Weekly_Monthly_Sub.Weekly_Monthly_year
            Else
                date_start = "01/01/" & Weekly_Monthly_Sub.Weekly_Monthly_year
                date_finish = "12/31/" & Weekly_Monthly_Sub.Weekly_Monthly_year
            End If

            Table_Details.Text = Weekly_Monthly_Sub.Weekly_Monthly_year & " Calendar Year (" & Weekly_Monthly_Sub.Weekly_Monthly_Project_Title & " project)"
            Call Common_Dates.Fix_actual_Dates(date_start, date_finish)

        End If
        If Weekly_Monthly_Sub.Weekly_Monthly_financial_Check = True Then
            If Startup_Shutdown.Roster_Date_Ausy_USA = 1 Then
                ' & binds more loosely than -, so the year is reduced before concatenation. For
                ' year Y, the range runs from the first of July of Y-1 to the thirtieth of June of
                ' Y.
                date_start = "01/07/" & Weekly_Monthly_Sub.Weekly_Monthly_year - 1
                date_finish = "30/06/" & Weekly_Monthly_Sub.Weekly_Monthly_year
            Else
                date_start = "07/01/" & Weekly_Monthly_Sub.Weekly_Monthly_year - 1
                date_finish = "06/30/" & Weekly_Monthly_Sub.Weekly_Monthly_year
            End If

            Table_Details.Text = Weekly_Monthly_Sub.Weekly_Monthly_year & " Financial Year (" & Weekly_Monthly_Sub.Weekly_Monthly_Project_Title & " project ) (" & date_start & " to " & date_finish & ")"
            Call Common_Dates.Fix_actual_Dates(date_start, date_finish)

        End If

    End Sub

    ''' <summary>
    ''' Only detail fields are cleared here. The summary fields are written once, at the end, and
    ''' are left alone.
    ''' </summary>
    Sub Reset_objects()
        date_i.Text = ""
        group1_i.Text = ""
        group2_i.Text = ""
        group3_i.Text = ""
        group4_i.Text = ""
        group5_i.Text = ""
        group6_i.Text = ""

    End Sub
    ''' <summary>
    ''' Each row whose graph flag is set adds its description and its total to the chart data. CInt
    ''' converts the total to an integer, rounding halves to even.
    ''' </summary>
    Sub Setup_graph_legend()

        Call Common_Graph.Load_weekly_Graph_Values()
        Dim heading As String = ""
        Dim no_of_columns As Integer = 2
        Dim no_of_items_per_column As Integer = 12
        Dim setting As Integer = -1

        Startup_Shutdown.Graph_Active = -1
        Dim loadtxt As Integer
        Dim row As Integer

        For row = 1 To 7
            ' An Integer compared with True matches only -1, so a flag of 1 does not enable the
            ' row.
            If Wk_Graph_Active(row - 1) = True Then
                loadtxt = True
                ' Both arrays grow together, so each legend entry keeps the same index as its
                ' value.
                ReDim Preserve X_Legend(UBound(X_Legend) + 1)
                ReDim Preserve X_Data(UBound(X_Data) + 1)

                X_Legend(X_Legend.GetUpperBound(0)) = Analysis_description(row - 1)
                X_Data(X_Data.GetUpperBound(0)) = CInt(group_total(row))

            End If
        Next

        ' With no active rows, loadtxt stays 0 and no chart is drawn.
        If loadtxt Then
            Dim heading2 As String = "Total"
            Call Common_Graph.Chart_manage(Me.ChartControl1, heading2, heading, X_Data, X_Legend, no_of_columns, no_of_items_per_column, setting)
        End If

    End Sub

    Private Sub ReportFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter1.Format

    End Sub
End Class
