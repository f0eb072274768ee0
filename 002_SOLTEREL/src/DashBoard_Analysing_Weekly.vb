''' <summary>
''' Form that shows one year of weekly records for a project and group: a list of dated amounts, and
''' a month-by-month summary as an average, a total or a month-to-month variance. Load fills the
''' year and analysis pickers and styles both grids. Shown then runs Analyse_Data once and sets
''' loading_form to -1, and after that a change to either picker runs the analysis again.
''' Analyse_Data reads the group type and the weekly rows through OpenSV2 and OpenSV, using pass2
''' and pass1 as project and group ids. It sorts positive amounts into monthly buckets, then writes
''' twelve month rows followed by yearly, highest and lowest summary rows. Group type 1 shows values
''' as currency; any other group type shows plain numbers.
''' </summary>
Public Class DashBoard_Analysing_Weekly
    ''' <summary>
    ''' Stays 0 until the first analysis in Shown has finished, then becomes -1. The picker change
    ''' handlers test it, so the SelectedIndex assignments made during Load do not run Analyse_Data
    ''' before the form is shown.
    ''' </summary>
    Dim loading_form As Integer

    ''' <summary>
    ''' Disposing here releases the form and its grids when it closes, so a closed instance cannot
    ''' be shown again.
    ''' </summary>
    Private Sub DashBoard_Analysing_Weekly_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub DashBoard_Analysing_Weekly_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Call LoadHelpKey(e, Me.Tag)
    End Sub

    Public Sub New()

        ' This call is required by the designer.
        Call Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Call Scale_Mode_Rescale_Set(Me)

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub DashBoard_Analysing_Weekly_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim Del_record As Integer

            Analysis_Name.Text = PassA


            Dim Date_of_thing As Date = Now


            ' Lists the years from next year down to fifteen years back, newest first; in 2024,
            ' for example, this gives 2025 down to 2009, seventeen entries.
            For Wk = Date_of_thing.Year + 1 To Date_of_thing.Year - 15 Step -1
                Year_S.Items.Add(Wk)
            Next
            ' Selects the year whose text equals PassE. Del_record marks that a match was found;
            ' when none is found, the first entry (next year) is selected instead.
            For Wk = 0 To Year_S.Items.Count - 1
                If PassE = Year_S.Items.Item(Wk).ToString Then
                    Year_S.SelectedIndex = Wk
                    Del_record = -1
                End If
            Next
            If Del_record = 0 Then Year_S.SelectedIndex = 0

            Analysis_Type.Items.Add("Average")
            Analysis_Type.Items.Add("Total")
            Analysis_Type.Items.Add("Variance")
            ' The order of these items matters, because Analyse_Data tests the selected index: 0
            ' is Average, 1 is Total and 2 is Variance.
            Analysis_Type.SelectedIndex = 0

            Weekly_records.EnableHeadersVisualStyles = False
            Weekly_records.ColumnHeadersDefaultCellStyle.BackColor = Color.Aquamarine
            Weekly_records.Columns(0).DefaultCellStyle.BackColor = Color.LightCyan
            Weekly_records.Columns(1).DefaultCellStyle.BackColor = Color.LightYellow

            Weekly_Analysis.EnableHeadersVisualStyles = False
            Weekly_Analysis.ColumnHeadersDefaultCellStyle.BackColor = Color.Aquamarine
            Weekly_Analysis.Columns(0).DefaultCellStyle.BackColor = Color.LightCyan
            Weekly_Analysis.Columns(1).DefaultCellStyle.BackColor = Color.LightYellow

            Change_To_Arial_10_Font(Weekly_records)
            Change_To_Arial_10_Font(Weekly_Analysis)

        Catch ex As Exception
            Dim errstring As String = ""
            Call err("Dashboard Analysing Weekly Load", ex, errstring, 0)
        End Try

    End Sub

    Private Sub btn_button_Click(sender As Object, e As EventArgs) Handles btn_button.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clears both grids, queries the rows for the selected year and rebuilds both grids. It runs
    ''' on Shown and again on each picker change once loading_form is -1. Every exception is passed
    ''' to err, so a failed query leaves the grids partly filled and does not stop the form.
    ''' </summary>
    Sub Analyse_Data()

        Try
            ' Indexes 1 to 12 are calendar months. Index 0 holds the December before the selected
            ' year and is filled only in Variance mode. yearly_total sums the positive amounts in
            ' each bucket, and yearly_totals counts how many positive records fell into it.
            Dim yearly_total(12) As Single
            Dim yearly_totals(12) As Single
            Dim yearly_total_data(12) As Single
            Weekly_records.Rows.Clear()
            Weekly_Analysis.Rows.Clear()
            ' Starts as a sentinel value that only positive amounts can lower; if no amount lowers
            ' it, it is reset to 0 after the loop.
            Dim lowest_records As Single = 999999
            Dim Analysis_Type_Number As Integer = Analysis_Type.SelectedIndex
            Dim draw_year As Integer = Year_S.SelectedItem.ToString

            Dim date1 As String
            Dim date2 As String
            ' Average and Total cover 1 January to 31 December of the chosen year. Variance starts
            ' on 1 December of the year before, so that January can be compared with the December
            ' before it. When Roster_Date_Ausy_USA is 1 the strings are built day-first; otherwise
            ' they are built month-first.
            If Analysis_Type_Number < 2 Then
                If Roster_Date_Ausy_USA = 1 Then
                    date1 = "01/01/" & draw_year
                    date2 = "31/12/" & draw_year
                Else
                    date1 = "01/01/" & draw_year
                    date2 = "12/31/" & draw_year
                End If
            Else
                If Roster_Date_Ausy_USA = 1 Then
                    date1 = "01/12/" & draw_year - 1
                    date2 = "31/12/" & draw_year
                Else
                    date1 = "12/01/" & draw_year - 1
                    date2 = "12/31/" & draw_year

                End If
            End If
            ' Used only in Variance mode, to recognise rows from the December before the chosen
            ' year.
            Dim current_year As Integer = draw_year - 1

            Call OpenSV2("SELECT * FROM [qry_weekly_load] WHERE [weekly_project_id]=" & pass2 & " AND [group_id]=" & pass1 & ";")
            Dim group_type As Integer

            ' group_type is taken from the first row of the load query; when that query returns no
            ' rows it stays 0 and values are shown as plain numbers.
            If MaxRowSV2 > -1 Then
                group_type = ViewSV2("Group_type", 0)
            End If

            Call Fix_actual_Dates(date1, date2)
            ' The two date strings are placed inside # delimiters in the query text, after
            ' Fix_actual_Dates has been applied to them.
            Call OpenSV("SELECT * FROM [Qry_weekly_output_anlaysis] WHERE ([weekly_project_id]=" & pass2 & ") AND ([weekly_date]>= #" & date1 & "# AND [weekly_date]<=  #" & date2 & "#)  AND [group_id]=" & pass1 & ";")
            Dim highest_records As Single = 0
            Dim total_amount As Single = 0
            Dim total_records As Single = 0
            Dim yearly_total_amount As Single = 0
            Dim yearly_total_totals As Single = 0
            ' Every returned row is listed in Weekly_records, including zero and negative amounts.
            ' Only positive amounts go into the monthly buckets, the lowest record and the counts
            ' used for averages. Highest starts at 0, so it rises above 0 only when some amount is
            ' positive.
            For count = 0 To MaxRowSV
                Dim date_put As String = Date_Short_Time(ViewSV("weekly_date", count))
                Dim row = Weekly_records.Rows.Add()
                Weekly_records.Rows(row).Cells(0).Value = date_put
                Dim amount_draw As Single = ViewSV("amount", count)
                If group_type = 1 Then
                    ' A digits argument of -1 uses the regional default number of decimals; the
                    ' two TriState.True arguments show negatives in parentheses and group the
                    ' digits.
                    Weekly_records.Rows(row).Cells(1).Value = FormatCurrency(amount_draw, -1, TriState.UseDefault, TriState.True, TriState.True)
                Else
                    ' Str puts a leading space before a non-negative number, and Trim removes it.
                    Weekly_records.Rows(row).Cells(1).Value = Trim(Str(amount_draw))
                End If

                total_amount = total_amount + amount_draw
                If amount_draw > 0 Then
                    total_records = total_records + 1
                End If
                If amount_draw > highest_records Then
                    highest_records = amount_draw
                End If
                If 0 < amount_draw And amount_draw < lowest_records Then
                    lowest_records = amount_draw
                End If

                Dim actual_date As Date

                If amount_draw > 0 Then
                    actual_date = ViewSV("weekly_date", count)
                    Dim year_record As Integer
                    Dim current_month As Integer = actual_date.Month
                    ' Example for 2024 in Variance mode: a row dated 8 Dec 2023 goes to bucket 0
                    ' and a row dated 8 Dec 2024 goes to bucket 12. In the other modes the date
                    ' range covers only the chosen year, so bucket 0 stays empty.
                    If Analysis_Type_Number < 2 Then
                        year_record = current_month
                    ElseIf actual_date.Year = current_year Then
                        year_record = 0
                    Else
                        year_record = current_month
                    End If

                    yearly_total(year_record) = yearly_total(year_record) + amount_draw
                    yearly_total_amount = yearly_total_amount + amount_draw
                    yearly_totals(year_record) = yearly_totals(year_record) + 1
                    yearly_total_totals = yearly_total_totals + 1
                End If
            Next count
            ' When the query returns nothing, both grids are turned off and the type picker and
            ' its label are disabled until a year with data is analysed.
            If Weekly_records.Rows.Count = 0 Then
                Call Turn_Grid_On_Off(0, Weekly_records, dummy_grid)
                Call Turn_Grid_On_Off(0, Weekly_Analysis, dummy_grid)
                Analysis_Type.Enabled = False
                Label38.Enabled = False
                Exit Sub
            End If

            Call Turn_Grid_On_Off(-1, Weekly_records, dummy_grid)
            Call Turn_Grid_On_Off(-1, Weekly_Analysis, dummy_grid)
            Analysis_Type.Enabled = True
            Label38.Enabled = True

            If lowest_records = 999999 Then lowest_records = 0
            Dim percentage_draw As Single = 0
            For count = 1 To 12
                Dim Analysed_Data As String = ""
                Dim previous_amount As Single
                ' Average divides a month's sum by its count of positive records. For a month with
                ' none, this is 0/0, which is NaN for Single; in the plain-number branch Str turns
                ' it into the text NaN, which the check below keeps out of the cell.
                If Analysis_Type_Number = 0 Then
                    If group_type = 1 Then
                        Analysed_Data = FormatCurrency(yearly_total(count) / yearly_totals(count), -1, TriState.UseDefault, TriState.True, TriState.True)
                    Else
                        Analysed_Data = Trim(Str(Math.Round(yearly_total(count) / yearly_totals(count), 0)))
                    End If
                End If
                If Analysis_Type_Number = 1 Then
                    If group_type = 1 Then
                        Analysed_Data = FormatCurrency(yearly_total(count), -1, TriState.UseDefault, TriState.True, TriState.True)
                    Else
                        Analysed_Data = Trim(Str(Math.Round(yearly_total(count), 0)))
                    End If
                End If
                ' Variance compares each month's average with the average of the bucket before it,
                ' so January is compared with bucket 0, the prior December. A difference is shown,
                ' and added to percentage_draw, only when both months have positive records.
                ' Example: a December average of 100 and a January average of 80 show -$20 (or
                ' -20) for January and add -20 to percentage_draw.
                If Analysis_Type_Number = 2 Then
                    If group_type = 1 Then
                        Dim number_fix As Integer = 0
                        Dim percent_month As Single
                        ' number_fix counts how many of the two months have records; a difference
                        ' is computed only when it reaches 2.
                        If yearly_totals(count) > 0 Then
                            number_fix = number_fix + 1
                            percent_month = yearly_total(count) / yearly_totals(count)
                        End If
                        If yearly_totals(count - 1) > 0 Then
                            number_fix = number_fix + 1
                            previous_amount = yearly_total(count - 1) / yearly_totals(count - 1)
                        End If
                        If number_fix = 2 Then
                            percentage_draw = percentage_draw + percent_month - previous_amount
                            ' For a negative difference, the rounded text from Str is passed to
                            ' Right1 with one less than its length and prefixed with "-$". Text
                            ' that is just "0" is shown as "$0" with no sign.
                            If percent_month - previous_amount < 0 Then
                                Analysed_Data = Trim(Str(Math.Round(percent_month - previous_amount, 0)))
                                If Analysed_Data <> "0" Then
                                    Analysed_Data = "-$" & Right1((Analysed_Data), Len(Analysed_Data) - 1)
                                Else
                                    Analysed_Data = "$0"
                                End If
                            Else
                                Analysed_Data = "+$" & (Math.Round(percent_month - previous_amount, 0))
                            End If
                        End If
                    Else
                        Dim number_fix As Integer = 0
                        Dim percent_month As Single
                        If yearly_totals(count) > 0 Then
                            percent_month = yearly_total(count) / yearly_totals(count)
                            number_fix = number_fix + 1
                        End If
                        If yearly_totals(count - 1) > 0 Then
                            previous_amount = yearly_total(count - 1) / yearly_totals(count - 1)
                            number_fix = number_fix + 1
                        End If
                        ' Here the sign comes straight from Str for negative differences, and "+"
                        ' is added otherwise, so an exact zero shows as "+0".
                        If number_fix = 2 Then
                            percentage_draw = percentage_draw + percent_month - previous_amount
                            If percent_month - previous_amount < 0 Then
                                Analysed_Data = Trim(Str(Math.Round(percent_month - previous_amount))) & ""
                            Else
                                Analysed_Data = "+" & (Trim(Str(Math.Round(percent_month - previous_amount))))
                            End If
                        End If
                    End If
                End If
                ' A row is added for every month, even when no value is written, so the grid
                ' always has twelve month rows before the summary rows.
                Dim row = Weekly_Analysis.Rows.Add()
                ' Empty text covers months without a computed value, such as Variance months that
                ' lack a pair to compare.
                If Len(Analysed_Data) > 0 And Not Analysed_Data = "NaN" Then
                    Weekly_Analysis.Rows(row).Cells(1).Value = Analysed_Data
                End If
                Select Case count
                    Case 1 : Weekly_Analysis.Rows(row).Cells(0).Value = "January"
                    Case 2 : Weekly_Analysis.Rows(row).Cells(0).Value = "February"
                    Case 3 : Weekly_Analysis.Rows(row).Cells(0).Value = "March"
                    Case 4 : Weekly_Analysis.Rows(row).Cells(0).Value = "April"
                    Case 5 : Weekly_Analysis.Rows(row).Cells(0).Value = "May"
                    Case 6 : Weekly_Analysis.Rows(row).Cells(0).Value = "June"
                    Case 7 : Weekly_Analysis.Rows(row).Cells(0).Value = "July"
                    Case 8 : Weekly_Analysis.Rows(row).Cells(0).Value = "August"
                    Case 9 : Weekly_Analysis.Rows(row).Cells(0).Value = "September"
                    Case 10 : Weekly_Analysis.Rows(row).Cells(0).Value = "October"
                    Case 11 : Weekly_Analysis.Rows(row).Cells(0).Value = "November"
                    Case 12 : Weekly_Analysis.Rows(row).Cells(0).Value = "December"
                End Select
            Next count

            ' row1 - 1 is the December row. Giving it and the new summary row a 2-pixel divider
            ' sets the summary lines apart from the months.
            Dim row1 = Weekly_Analysis.Rows.Add()
            Weekly_Analysis.Rows(row1 - 1).DividerHeight = 2
            Weekly_Analysis.Rows(row1).DividerHeight = 2
            Select Case Analysis_Type.SelectedIndex
                Case 0 : Weekly_Analysis.Rows(row1).Cells(0).Value = "Yearly Average"
                Case 1 : Weekly_Analysis.Rows(row1).Cells(0).Value = "Yearly Total"
                Case 2 : Weekly_Analysis.Rows(row1).Cells(0).Value = "Yearly Variance"
            End Select

            ' The yearly value is filled only when some positive amount was seen, so
            ' yearly_total_totals is at least 1 and the average never divides by zero. Example:
            ' amounts 100, 50 and 0 give an average of 75, because the zero is not counted. In
            ' Variance mode the sums also include the prior December bucket.
            If yearly_total_amount > 0 Then
                If Analysis_Type_Number = 0 Then
                    If group_type = 1 Then
                        Weekly_Analysis.Rows(row1).Cells(1).Value = FormatCurrency(yearly_total_amount / yearly_total_totals, -1, TriState.UseDefault, TriState.True, TriState.True)
                    Else
                        Weekly_Analysis.Rows(row1).Cells(1).Value = Math.Round(yearly_total_amount / yearly_total_totals, 0)
                    End If
                End If
                If Analysis_Type_Number = 1 Then
                    If group_type = 1 Then
                        Weekly_Analysis.Rows(row1).Cells(1).Value = FormatCurrency(yearly_total_amount, -1, TriState.UseDefault, TriState.True, TriState.True)
                    Else
                        Weekly_Analysis.Rows(row1).Cells(1).Value = Math.Round(yearly_total_amount, 0)
                    End If
                End If
                ' Yearly Variance shows percentage_draw, the sum of the month differences shown
                ' above. For consecutive months that all have records, it equals the last month's
                ' average minus the first one's; for example, 100, 80 and 90 give -20 and +10, a
                ' total of -10.
                If Analysis_Type_Number = 2 Then
                    If group_type = 1 Then
                        If percentage_draw < 0 Then
                            Dim total_pay_shown As String = Trim(Str(Math.Round(percentage_draw, 0)))

                            If total_pay_shown <> "0" Then
                                Weekly_Analysis.Rows(row1).Cells(1).Value = "-$" & Right1((total_pay_shown), Len(total_pay_shown) - 1)
                            Else
                                Weekly_Analysis.Rows(row1).Cells(1).Value = "$0"
                            End If
                        Else
                            Weekly_Analysis.Rows(row1).Cells(1).Value = "+$" & Math.Round(percentage_draw, 0)
                        End If
                    Else
                        If percentage_draw < 0 Then
                            Dim total_pay_shown As String = Trim(Str(Math.Round(percentage_draw, 0)))
                            If total_pay_shown <> "0" Then
                                Weekly_Analysis.Rows(row1).Cells(1).Value = "-" & Right1((total_pay_shown), Len(total_pay_shown) - 1)
                            Else
                                Weekly_Analysis.Rows(row1).Cells(1).Value = "0"
                            End If
                        Else
                            Weekly_Analysis.Rows(row1).Cells(1).Value = "+" & Math.Round(percentage_draw, 0)
                        End If
                    End If
                End If
            End If

            ' Highest and lowest reflect positive amounts only; when there is no positive amount,
            ' both show 0.
            row1 = Weekly_Analysis.Rows.Add()
            Weekly_Analysis.Rows(row1).Cells(0).Value = "Highest Record"
            If group_type = 1 Then
                Weekly_Analysis.Rows(row1).Cells(1).Value = FormatCurrency(highest_records, -1, TriState.UseDefault, TriState.True, TriState.True)
            Else
                Weekly_Analysis.Rows(row1).Cells(1).Value = highest_records
            End If
            row1 = Weekly_Analysis.Rows.Add()
            Weekly_Analysis.Rows(row1).Cells(0).Value = "Lowest Record"
            If group_type = 1 Then
                Weekly_Analysis.Rows(row1).Cells(1).Value = FormatCurrency(lowest_records, -1, TriState.UseDefault, TriState.True, TriState.True)
            Else
                Weekly_Analysis.Rows(row1).Cells(1).Value = lowest_records
            End If

            ' CurrentRow is Nothing when no row is current, and reading its Index then throws. The
            ' empty Catch ignores that, so the analysis still ends with no row highlighted.
            Try
                If Weekly_Analysis.CurrentRow.Index > -1 Then Weekly_Analysis.Rows(Weekly_Analysis.CurrentRow.Index).Selected = False
                If Weekly_records.CurrentRow.Index > -1 Then Weekly_records.Rows(Weekly_records.CurrentRow.Index).Selected = False
            Catch ex As Exception
            End Try

        Catch ex As Exception
            Dim errstring As String = ""
            Call err("Dashboard Analysing Weekly Analysis Sub", ex, errstring, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Runs the first analysis only after the form is visible, then allows picker changes to run it
    ''' again.
    ''' </summary>
    Private Sub DashBoard_Analysing_Weekly_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Call Analyse_Data()
        loading_form = -1
    End Sub

    Private Sub Year_S_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Year_S.SelectedIndexChanged
        If loading_form = -1 Then Call Analyse_Data()
    End Sub

    Private Sub Analysis_Type_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Analysis_Type.SelectedIndexChanged
        If loading_form = -1 Then Call Analyse_Data()
    End Sub


    Private Sub Weekly_records_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Weekly_records.CellContentClick

    End Sub

    ''' <summary>
    ''' Clears the highlighted row in the analysis grid, so only the grid that has focus shows a
    ''' selection. Errors from a missing current row are ignored.
    ''' </summary>
    Private Sub Weekly_records_GotFocus(sender As Object, e As EventArgs) Handles Weekly_records.GotFocus
        Try
            If Weekly_Analysis.Rows.Count > 0 Then If Weekly_Analysis.CurrentRow.Index > -1 Then Weekly_Analysis.Rows(Weekly_Analysis.CurrentRow.Index).Selected = False
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Weekly_Analysis_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Weekly_Analysis.CellContentClick

    End Sub

    ''' <summary>
    ''' Same as the handler above, but clears the highlighted row in the records grid.
    ''' </summary>
    Private Sub Weekly_Analysis_GotFocus(sender As Object, e As EventArgs) Handles Weekly_Analysis.GotFocus
        Try
            If Weekly_records.Rows.Count > 0 Then If Weekly_records.CurrentRow.Index > -1 Then Weekly_records.Rows(Weekly_records.CurrentRow.Index).Selected = False
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' While the chart is shown, pass1 holds 6. Its earlier value, which Analyse_Data uses as
        ' group_id in its queries, is put back afterwards.
        PassA = "Weekly Analysis for" & ComboDesc(Year_S, -1) & "( " & ComboDesc(Analysis_Type, -1) & " Analysis)"
        Dim saved_group_id = pass1
        pass1 = 6
        ' ShowDialog is modal, so the saved group id is restored only after the chart window
        ' closes.
        Dashboard_Chart.ShowDialog(Me)
        pass1 = saved_group_id
    End Sub
End Class
