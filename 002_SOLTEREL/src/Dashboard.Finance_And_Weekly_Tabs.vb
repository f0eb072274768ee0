' Builds the finance and weekly tabs of the dashboard: a per-person financial summary over a
' chosen date range, and per-group finance and attendance statistics for a weekly project.
' financial_analaysis fills Finance_Records and the four summary boxes, and double-clicking a row
' opens a detail dialog. On the weekly tab, Setup_Weekly fills the project list. Choosing a
' project loads its groups into the shared Analysis_type, Analysis_item and Analysis_description
' arrays and then its dates through Load_Weekly_dates. Changing the dates runs weekly_analaysis,
' which totals query rows per group into Finance_Cat and Att_Cat. The flags weekly_startup and
' Do_only_one_weekly_analysis decide which handlers chain into the next.
Partial Public Class Dashboard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by the two GotFocus handlers to record which weekly grid last had focus: 0 for
    ''' Finance_Cat, 1 for Att_Cat.
    ''' </summary>
    Dim Weekly_Row As Integer
    ''' <summary>
    ''' Zero shows names in the finance grid; any other value blanks the name columns and writes a
    ''' notice into the first row instead.
    ''' </summary>
    Dim Finance_Hide_Names As Integer
    ''' <summary>
    ''' Held at -1 by Setup_Weekly while it picks the initial project, so that Load_Weekly_dates
    ''' fills the date lists without selecting dates itself.
    ''' </summary>
    Dim weekly_startup As Integer

    ''' <summary>
    ''' While -1, changes to Weekly_to do not trigger weekly_analaysis. Load_Weekly_dates uses it so
    ''' that selecting both dates runs the analysis once instead of twice.
    ''' </summary>
    Dim Do_only_one_weekly_analysis As Integer

    ''' <summary>
    ''' Builds one grid row per person for the selected finance project and date range. It also
    ''' keeps running figures across all persons: the lowest positive amount, the highest amount,
    ''' the sum of amounts and the count of amounts. Example: amounts 50, 0 and 20 give lowest 20
    ''' (zero is skipped), highest 50, sum 70, count 3 and an overall average of 23.33.
    ''' </summary>
    Sub financial_analaysis()


        Try
            ' Nothing runs until a start date is chosen. A_To is read without this check.
            If a_From.SelectedIndex > -1 Then
                System.Windows.Forms.Application.DoEvents()
                Finance_Records.Rows.Clear()

                Dim starting As String
                Dim Ending As String

                Starting = a_From.SelectedItem.ToString
                Ending = A_To.SelectedItem.ToString

                Dim Highest As Single
                Dim lowest As Single
                Dim Total_received As Integer
                Dim Average_received As Single

                ' Sentinels. A value still equal to its start value after the loop means no amount
                ' replaced it, and it is shown as 0.
                Highest = -9999
                lowest = 100000000
                Total_received = 0
                Average_received = 0

                Fix_actual_Dates(Starting, Ending)

                Dim Data_Finance_project As Integer
                ' The database id behind the chosen project entry, used to filter the query.
                Data_Finance_project = ComboItemD(Finance_project, Finance_project.SelectedIndex)


                ' Date bounds are wrapped in # as date literals, and both ends are inclusive. The
                ' second query, Qry_finance_pin_order, is opened next.
                OpenSV("SELECT * FROM " & "[Qry_finance_individual_analysis] WHERE [finance_project_id]=" & Data_Finance_project & " AND ([finance_date]>= #" & Starting & "# AND [finance_date]<=  #" & Ending & "#);")
                OpenSV2("Qry_finance_pin_order")

                Dim category As String
                Dim descriptions As String

                Dim row23 As Object
                Dim Total_amount As Single
                Dim pin As Integer
                Dim average1 As Single
                Dim count As Integer
                Dim record As Single
                Dim row_index As Integer
                Dim Icount As Integer
                Dim data1 As String
                ' MaxRowSV is used as the last row index, so -1 means the range query returned
                ' nothing. The person loop is then skipped and both extremes are forced to 0.
                If MaxRowSV = -1 Then
                    Highest = 0
                    lowest = 0
                Else
                    ' Each row of Dash_Master_Table supplies category (item 0), description (item
                    ' 1) and person id (item 3) for one candidate grid row.
                    For counter = 0 To Dash_Master_Table.Rows.Count - 1
                        category = (Dash_Master_Table.Rows(counter).Item(0))
                        descriptions = (Dash_Master_Table.Rows(counter).Item(1))

                        Dim Total_amount1 As Single
                        Dim count1 As Integer

                        ' Per-person accumulators are reset for every person. The cross-person
                        ' totals above are not.
                        Total_amount1 = 0
                        average1 = 0
                        count1 = 0
                        Dim person_id As Integer
                        person_id = (Dash_Master_Table.Rows(counter).Item(3))
                        ' A person gets a grid row only if this lookup returns at least one entry.
                        ' The pin is taken from the first entry.
                        row23 = LRow2("person_id=" & person_id)

                        If row23.length > 0 Then
                            pin = Vrow(row23(0)("Personal_Pin"))
                            ' Each entry's Data value adds to the person's own total and count and
                            ' to the running figures for the whole range.
                            For Each row23 In LRow("person_id =" & person_id)
                                record = Mrow(row23, "Data")
                                Total_amount1 = Total_amount1 + record
                                count1 = count1 + 1

                                If record > 0 AndAlso record < lowest Then
                                    lowest = record
                                End If
                                If record > Highest Then
                                    Highest = record
                                End If
                                Average_received = Average_received + record
                                Total_received = Total_received + 1
                            Next
                            ' Leaves the person's average at 0 when they have no entries or their
                            ' total is not positive, which also prevents division by zero.
                            If count1 > 0 AndAlso Total_amount1 > 0 Then
                                average1 = Total_amount1 / count1

                            End If
                            ' Columns: 0 pin, 1 category, 2 description, 3 total, 4 average, 5
                            ' entry count, 6 person id. The double-click handler reads cells 1, 2,
                            ' 5 and 6.
                            row_index = Finance_Records.Rows.Add()
                            Finance_Records.Rows(row_index).Cells(0).Value = Trim(Str(pin))
                            ' Icount is local and starts at 0, so when names are hidden only the
                            ' first row added in each run gets the notice. Later rows leave both
                            ' name cells empty.
                            If Finance_Hide_Names = 0 Then
                                Finance_Records.Rows(row_index).Cells(1).Value = category
                                Finance_Records.Rows(row_index).Cells(2).Value = descriptions
                            ElseIf Icount = 0 Then
                                Icount = -1
                                Finance_Records.Rows(row_index).Cells(1).Value = "No Security Access to Names"
                            End If

                            Finance_Records.Rows(row_index).Cells(3).Value = FormatCurrency(Total_amount1)
                            Finance_Records.Rows(row_index).Cells(4).Value = FormatCurrency(average1)
                            Finance_Records.Rows(row_index).Cells(5).Value = Trim(Str(count1))
                            Finance_Records.Rows(row_index).Cells(6).Value = person_id
                        End If

                    Next

                End If
60:
                ' Replaces untouched sentinels with 0 so the boxes do not show the start values.
                If lowest = 100000000 Then lowest = 0
                If Highest = -9999 Then Highest = 0
                ' average1 is reused here for the average over all amounts. Average_received holds
                ' the sum of all amounts and is what the Total_received box displays.
                If Total_received > 0 AndAlso Average_received > 0 Then
                    average1 = Average_received / Total_received

                End If
                Me.Total_received.Text = FormatCurrency(Average_received)
                Me.Average_received.Text = FormatCurrency(average1)
                Me.lowest.Text = FormatCurrency(lowest)
                Me.Highest.Text = FormatCurrency(Highest)

                Try

                    ' An empty grid is hidden behind dummy_grid and its summary labels and boxes
                    ' are greyed out. Otherwise all of them are shown and enabled.
                    If Finance_Records.Rows.Count = 0 Then
                        Turn_Grid_On_Off(0, Finance_Records, dummy_grid)

                        Label28.Enabled = False
                        Label29.Enabled = False
                        Label30.Enabled = False
                        Label31.Enabled = False
                        Me.Total_received.Enabled = False
                        Me.Average_received.Enabled = False
                        Me.lowest.Enabled = False
                        Me.Highest.Enabled = False
                    Else
                        Turn_Grid_On_Off(-1, Finance_Records, dummy_grid)

                        Label28.Enabled = True
                        Label29.Enabled = True
                        Label30.Enabled = True
                        Label31.Enabled = True
                        Me.Total_received.Enabled = True
                        Me.Average_received.Enabled = True
                        Me.lowest.Enabled = True
                        Me.Highest.Enabled = True

                    End If


                    ' Clears the highlight that the grid puts on its current row after filling, so
                    ' no person looks selected.
                    If Finance_Records.Rows.Count > 0 Then
                        If Finance_Records.CurrentRow.Index > -1 Then
                            Finance_Records.Rows(Finance_Records.CurrentRow.Index).Selected = False
                        End If
                    End If
                Catch ex As Exception
                End Try
            End If
        Catch ex As Exception
            ' Any failure during the analysis is passed to err with this context title.
            err("Dashboard Financial Analysis", ex, "", 0)

        End Try

    End Sub

    ''' <summary>
    ''' Opens the per-person detail for the double-clicked row, unless its entry count is zero.
    ''' </summary>
    Private Sub Finance_Records_DoubleClick(sender As Object, e As EventArgs) Handles Finance_Records.DoubleClick
        If Finance_Records.Rows.Count > 0 Then
            If Finance_Records.CurrentRow.Index > -1 Then
                ' Cell 5 holds the entry count as text, and Val turns it back into a number.
                If Val(Finance_Records.Rows(Finance_Records.CurrentRow.Index).Cells(5).Value) = 0 Then
                    MsgBox("There are no records to show.", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If

                ' Person id (cell 6), project id, date range, and the name as description then
                ' category are stored in the shared pass fields before the modal dialog opens.
                pass1 = Finance_Records.Rows(Finance_Records.CurrentRow.Index).Cells(6).Value
                pass2 = ComboItemD(Finance_project, Finance_project.SelectedIndex)

                PassA = a_From.SelectedItem.ToString
                PassB = A_To.SelectedItem.ToString

                PassC = Finance_Records.Rows(Finance_Records.CurrentRow.Index).Cells(2).Value & " " & Finance_Records.Rows(Finance_Records.CurrentRow.Index).Cells(1).Value

                Dashboard_Finance_Analysis.ShowDialog()
            End If
        End If
    End Sub


    ''' <summary>
    ''' Styles both weekly grids, then fills the project list and restores the last chosen project.
    ''' If there are no projects, the weekly controls are disabled and the grids hidden.
    ''' </summary>
    Sub Setup_Weekly()

        Try
            ' Column 1 gets one colour and columns 2 to 4 another. Column 0 keeps the default.
            Finance_Cat.Columns(1).DefaultCellStyle.BackColor = Color.LightYellow
            Finance_Cat.Columns(2).DefaultCellStyle.BackColor = Color.LightCyan
            Finance_Cat.Columns(3).DefaultCellStyle.BackColor = Color.LightCyan
            Finance_Cat.Columns(4).DefaultCellStyle.BackColor = Color.LightCyan

            Finance_Cat.EnableHeadersVisualStyles = False
            Finance_Cat.ColumnHeadersDefaultCellStyle.BackColor = Color.Aquamarine
            Change_To_Arial_10_Font(Finance_Cat)

            Att_Cat.Columns(1).DefaultCellStyle.BackColor = Color.LightYellow
            Att_Cat.Columns(2).DefaultCellStyle.BackColor = Color.LightCyan
            Att_Cat.Columns(3).DefaultCellStyle.BackColor = Color.LightCyan
            Att_Cat.Columns(4).DefaultCellStyle.BackColor = Color.LightCyan

            Att_Cat.EnableHeadersVisualStyles = False
            Att_Cat.ColumnHeadersDefaultCellStyle.BackColor = Color.Aquamarine
            Change_To_Arial_10_Font(Att_Cat)

            OPENSV("Qry_weekly_load_project")
            Dim i As Integer


            ' One combo entry per project row, keeping the project id with each entry so
            ' ComboItemD can read it back.
            For n = 0 To MaxRowSV
                ComboBuild(Weekly_Project, ViewSV("weekly_project", n), (ViewSV("weekly_project_id", n)))
            Next n

            If Weekly_Project.Items.Count > 0 Then
                ' Setting SelectedIndex raises Weekly_Project_SelectedIndexChanged, which loads
                ' groups and dates. The -1 flag stops Load_Weekly_dates from selecting dates
                ' during this first load.
                weekly_startup = -1
                ' Restores the saved project position only while it still fits the list; otherwise
                ' the first project is used.
                If Save_Weekly_project <= Weekly_Project.Items.Count - 1 Then
                    Weekly_Project.SelectedIndex = Save_Weekly_project
                Else
                    Weekly_Project.SelectedIndex = 0
                End If
                weekly_startup = 0

            Else
                Label34.Enabled = False
                Weekly_from.Enabled = False
                Weekly_to.Enabled = False
                Weekly_Project.Enabled = False
                Finance_Cat.Enabled = False
                Att_Cat.Enabled = False
                Turn_Grid_On_Off(0, Finance_Cat, dummy_grid)
                Turn_Grid_On_Off(0, Att_Cat, dummy_grid)
                Button4.Enabled = False
            End If

        Catch ex As Exception
            err("Weekly Setup", ex, "", 0)

        End Try

    End Sub

    Private Sub Finance_Records_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Finance_Records.CellContentClick

    End Sub

    Private Sub Finance_Cat_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Finance_Cat.CellContentClick

    End Sub


    ''' <summary>
    ''' Opens the weekly chart dialog for a finance group, unless its total is empty or zero.
    ''' </summary>
    Private Sub Finance_Cat_DoubleClick(sender As Object, e As EventArgs) Handles Finance_Cat.DoubleClick
        If Finance_Cat.Rows.Count > 0 Then
            If Finance_Cat.CurrentRow.Index > -1 Then
                Dim Cat_Total As Decimal
                ' Cell 1 holds currency text from FormatCurrency, so it is parsed with currency
                ' style in the current culture. Rows with no positive amounts leave cell 1 empty,
                ' which fails to parse and shows the message.
                If Not Decimal.TryParse(Convert.ToString(Finance_Cat.Rows(Finance_Cat.CurrentRow.Index).Cells(1).Value), System.Globalization.NumberStyles.Currency, Nothing, Cat_Total) OrElse Cat_Total = 0 Then
                    MsgBox("There are no records to show.", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If
                ' Cell 5 holds the group id that weekly_analaysis stored.
                pass1 = Finance_Cat.Rows(Finance_Cat.CurrentRow.Index).Cells(5).Value
                pass2 = ComboItemD(Weekly_Project, Weekly_Project.SelectedIndex)
                PassA = "Financial Category '" & Finance_Cat.Rows(Finance_Cat.CurrentRow.Index).Cells(0).Value & "'"
                ' PassE is built through Right1 from the first entry of Weekly_from, not the
                ' selected one.
                PassE = Right1(Weekly_from.Items(0).ToString, 4)
                ' The chart style, chart type and save_change are handed to the dialog and copied
                ' back after it closes. Changes made inside the dialog therefore carry over to the
                ' next double-click.
                pass6 = Save_Chart_Style
                pass7 = Save_Chart_Type
                pass8 = save_change
                DashBoard_Analysing_Weekly.ShowDialog()
                save_change = pass8
                Save_Chart_Style = pass6
                Save_Chart_Type = pass7
            End If
        End If
    End Sub

    Private Sub Att_Cat_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Att_Cat.CellContentClick

    End Sub

    ''' <summary>
    ''' Same as the finance version, but cell 1 holds a plain number, so Val is used, and the chart
    ''' settings are not round-tripped.
    ''' </summary>
    Private Sub Att_Cat_DoubleClick(sender As Object, e As EventArgs) Handles Att_Cat.DoubleClick
        If Att_Cat.Rows.Count > 0 Then
            If Att_Cat.CurrentRow.Index > -1 Then
                If Val(Att_Cat.Rows(Att_Cat.CurrentRow.Index).Cells(1).Value) = 0 Then
                    MsgBox("There are no records to show.", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If
                pass1 = Att_Cat.Rows(Att_Cat.CurrentRow.Index).Cells(5).Value
                pass2 = ComboItemD(Weekly_Project, Weekly_Project.SelectedIndex)
                PassA = "Attendance Category '" & Att_Cat.Rows(Att_Cat.CurrentRow.Index).Cells(0).Value & "'"
                PassE = Right1(Weekly_from.Items(0).ToString, 4)
                DashBoard_Analysing_Weekly.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the group list for the chosen project, then reloads its dates. The dates trigger
    ''' the analysis.
    ''' </summary>
    Private Sub Weekly_Project_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Weekly_Project.SelectedIndexChanged
        Dim weekly_project_id As Integer
        Dim Weekly_group_type1 As Integer
        Try
            If Weekly_Project.SelectedIndex > -1 Then
                ' Unlike the other calls, -1 is passed here instead of the selected index.
                weekly_project_id = ComboItemD(Weekly_Project, -1)
                ' The arrays are recreated with 201 zeroed slots. A zero in Analysis_item marks
                ' the end of the list for weekly_analaysis.
                ReDim Analysis_type(200)
                ReDim Analysis_item(200)
                ReDim Analysis_description(200)

                ' Type 1 (finance) groups fill the slots from 0, and Weekly_group_type1 counts
                ' them.
                OpenSV2("SELECT * FROM [qry_weekly_load] WHERE [Group_type]=1 " & "AND [weekly_project_id]=" & weekly_project_id & ";")

                For line = 0 To MaxRowSV2
                    Analysis_type(line) = 1
                    Analysis_item(line) = DB_Family_View_Single2.ViewSV2("group_id", line)
                    Analysis_description(line) = DB_Family_View_Single2.ViewSV2("group1", line)
                    Weekly_group_type1 = Weekly_group_type1 + 1
                Next

                ' Type 2 (attendance) groups follow directly after. Example: three finance groups
                ' take slots 0 to 2, two attendance groups take slots 3 and 4, and slot 5 stays
                ' zero.
                OpenSV2("SELECT * FROM " & "[qry_weekly_load] WHERE " & "[Group_type]=2 AND " & "[weekly_project_id]=" & weekly_project_id & ";")

                For line = 0 To MaxRowSV2
                    Analysis_type(line + Weekly_group_type1) = 2
                    Analysis_item(line + Weekly_group_type1) = DB_Family_View_Single2.ViewSV2("group_id", line)
                    Analysis_description(line + Weekly_group_type1) = DB_Family_View_Single2.ViewSV2("group1", line)
                Next

                Load_Weekly_dates()
            End If
            ' Remembered so that Setup_Weekly can restore this project next time; save_change is
            ' set to -1.
            Save_Weekly_project = Weekly_Project.SelectedIndex
            save_change = -1
        Catch ex As Exception
            err("Dashboard Weekly Project Change", ex, "", 0)
        End Try

    End Sub

    ''' <summary>
    ''' Fills both date lists with the same dates of the selected project and enables or disables
    ''' the weekly controls depending on whether any dates exist.
    ''' </summary>
    Sub Load_Weekly_dates()
        Dim weekly_date As String
        Dim weekly_date_id As Integer
        Try
            ' Clearing the lists also resets their selection to -1, so setting index 0 below
            ' counts as a change and raises the handlers.
            Weekly_from.Items.Clear()
            Weekly_to.Items.Clear()

            If Weekly_Project.SelectedIndex > -1 Then
                OpenSV("SELECT * FROM [Qry_weekly_load_dates] WHERE [weekly_project_id]=" & ComboItemD(Weekly_Project, Weekly_Project.SelectedIndex) & ";")
                For n = 0 To MaxRowSV
                    ' Each entry shows the date text from Date_Short_Time and keeps weekly_date_id
                    ' with it.
                    weekly_date = Date_Short_Time(ViewSV("weekly_date", n))
                    weekly_date_id = (ViewSV("weekly_date_id", n))
                    ComboBuild(Weekly_from, weekly_date, weekly_date_id)
                    ComboBuild(Weekly_to, weekly_date, weekly_date_id)
                Next
                If Weekly_from.Items.Count = 0 Then
                    Label35.Enabled = False
                    Label34.Enabled = False
                    Weekly_from.Enabled = False
                    Weekly_to.Enabled = False
                    Label36.Enabled = False
                    Weekly_Project.Enabled = False
                    Finance_Cat.Enabled = False
                    Att_Cat.Enabled = False
                    Turn_Grid_On_Off(0, Finance_Cat, dummy_grid)
                    Turn_Grid_On_Off(0, Att_Cat, dummy_grid)
                    Button4.Enabled = False
                Else
                    Label35.Enabled = True
                    Label34.Enabled = True
                    Weekly_from.Enabled = True
                    Weekly_to.Enabled = True
                    Label36.Enabled = True
                    Weekly_Project.Enabled = True
                    Finance_Cat.Enabled = True
                    Att_Cat.Enabled = True

                    ' Weekly_to is selected first while its handler is blocked, then Weekly_from,
                    ' whose handler always runs. The analysis therefore runs once, with both dates
                    ' set. If Weekly_from were set first, the analysis would run while Weekly_to
                    ' had no selection and fail.
                    If weekly_startup = 0 Then
                        Do_only_one_weekly_analysis = -1
                        Weekly_to.SelectedIndex = 0
                        Weekly_from.SelectedIndex = 0
                        Do_only_one_weekly_analysis = 0
                    End If

                    Turn_Grid_On_Off(-1, Finance_Cat, dummy_grid)
                    Turn_Grid_On_Off(-1, Att_Cat, dummy_grid)
                    Button4.Enabled = True
                End If
            End If
        Catch ex As Exception
            err("Load Weekly Dates", ex, "", 0)
        End Try
    End Sub


    ''' <summary>
    ''' Runs the analysis only when Load_Weekly_dates is not in the middle of setting both dates.
    ''' </summary>
    Private Sub Weekly_to_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Weekly_to.SelectedIndexChanged
        If Do_only_one_weekly_analysis = 0 Then
            weekly_analaysis()
        End If
    End Sub

    Private Sub Weekly_from_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Weekly_from.SelectedIndexChanged
        weekly_analaysis()
    End Sub

    ''' <summary>
    ''' Totals the weekly query rows for each group in the Analysis arrays over the selected date
    ''' range. It then writes finance groups to Finance_Cat and attendance groups to Att_Cat.
    ''' </summary>
    Sub weekly_analaysis()
        Try

            Finance_Cat.Rows.Clear()
            Att_Cat.Rows.Clear()

            Dim starting As String
            Dim Ending As String

            starting = Weekly_from.SelectedItem.ToString
            Ending = Weekly_to.SelectedItem.ToString

            Fix_actual_Dates(starting, Ending)

            Dim weekly_project_id As Integer
            weekly_project_id = ComboItemD(Weekly_Project, Weekly_Project.SelectedIndex)
            Dim groud As Integer
            Dim item As Integer

            Dim record As Single
            Dim row As Integer
            Dim type_count As Single
            Dim lowest_item As Single
            Dim total_item As Single
            Dim highest_item As Single

            ' Slot n of these arrays belongs to the group in slot n of the Analysis arrays.
            ' Totals, counts and highest values start at 0.
            Dim type_count1(200) As Single
            Dim lowest_item1(200) As Single
            Dim total_item1(200) As Single
            Dim highest_item1(200) As Single

            ' Sentinel for "no positive amount yet". It is replaced with 0 before display.
            For n = 0 To 200
                lowest_item1(n) = 9999999


            Next

            ' Filtered by project and an inclusive date range written as # date literals.
            OpenSV("SELECT * FROM " & "[Qry_weekly_output_anlaysis] WHERE " & "([weekly_project_id]=" & weekly_project_id & ")" & " AND ([weekly_date]>= #" & starting & "# AND [weekly_date]<=  #" & Ending & "#);")

            For n = 0 To MaxRowSV
                groud = ViewSV("group_id", n)
                ' Linear search for the row's group id, stopping at the first zero slot. Rows
                ' whose group is not in the list are ignored.
                For icounter = 0 To 200
                    If Analysis_item(icounter) = 0 Then Exit For
                    If groud = Analysis_item(icounter) Then

                        record = (ViewSV("amount", n))

                        total_item1(icounter) = total_item1(icounter) + record

                        ' Only positive amounts are counted, so zero rows add nothing to the total
                        ' and do not lower the average. Example: 40, 0 and 60 give total 100,
                        ' count 2, average 50, highest 60, lowest 40.
                        If record > 0 Then
                            type_count1(icounter) = type_count1(icounter) + 1
                        End If

                        If record > highest_item1(icounter) Then highest_item1(icounter) = record

                        If record > 0 AndAlso record < lowest_item1(icounter) Then
                            lowest_item1(icounter) = record
                        End If
                        Exit For
                    End If
                Next
            Next
            ' One row is added for every listed group, in slot order. Groups with no positive
            ' amounts get only a description and an id, with cells 1 to 4 left empty.
            For icounter = 0 To 200
                If Analysis_item(icounter) = 0 Then Exit For
                If lowest_item1(icounter) = 9999999 Then lowest_item1(icounter) = 0
                If Analysis_type(icounter) = 1 Then
                    row = Finance_Cat.Rows.Add()
                    Finance_Cat.Rows(row).Cells(0).Value = Analysis_description(icounter)
                    ' Cell 5 keeps the group id for the double-click handlers.
                    Finance_Cat.Rows(row).Cells(5).Value = Analysis_item(icounter)
                    If type_count1(icounter) > 0 Then ' stops division by zero error
                        Finance_Cat.Rows(row).Cells(1).Value = FormatCurrency(total_item1(icounter))
                        If type_count1(icounter) > 0 Then
                            Finance_Cat.Rows(row).Cells(2).Value = FormatCurrency(total_item1(icounter) / type_count1(icounter))
                        Else
                            Finance_Cat.Rows(row).Cells(2).Value = "$0.00"
                        End If
                        Finance_Cat.Rows(row).Cells(3).Value = FormatCurrency(highest_item1(icounter))
                        Finance_Cat.Rows(row).Cells(4).Value = FormatCurrency(lowest_item1(icounter))
                    End If
                End If
                If Analysis_type(icounter) = 2 Then
                    row = Att_Cat.Rows.Add()
                    Att_Cat.Rows(row).Cells(0).Value = Analysis_description(icounter)
                    Att_Cat.Rows(row).Cells(5).Value = Analysis_item(icounter)
                    If type_count1(icounter) > 0 Then ' stops division by zero error
                        ' Attendance values are shown as plain numbers. The average is rounded to
                        ' a whole number half-to-even, so 7/2 shows 4 and 5/2 shows 2.
                        Att_Cat.Rows(row).Cells(1).Value = total_item1(icounter)
                        If type_count1(icounter) > 0 Then
                            Att_Cat.Rows(row).Cells(2).Value = Math.Round(total_item1(icounter) / type_count1(icounter), 0)
                        Else
                            Att_Cat.Rows(row).Cells(2).Value = 0
                        End If
                        Att_Cat.Rows(row).Cells(3).Value = highest_item1(icounter)
                        Att_Cat.Rows(row).Cells(4).Value = lowest_item1(icounter)
                    End If
                End If
            Next
            Try

                ' Removes the initial highlight from each grid and hides any empty grid behind
                ' dummy_grid.
                If Att_Cat.Rows.Count > 0 Then
                    If Att_Cat.CurrentRow.Index > -1 Then
                        Att_Cat.Rows(Att_Cat.CurrentRow.Index).Selected = False
                    End If
                    Turn_Grid_On_Off(-1, Att_Cat, dummy_grid)
                Else
                    Turn_Grid_On_Off(0, Att_Cat, dummy_grid)
                End If

                If Finance_Cat.Rows.Count > 0 Then
                    If Finance_Cat.CurrentRow.Index > -1 Then
                        Finance_Cat.Rows(Finance_Cat.CurrentRow.Index).Selected = False
                    End If
                    Turn_Grid_On_Off(-1, Finance_Cat, dummy_grid)
                Else
                    Turn_Grid_On_Off(0, Finance_Cat, dummy_grid)
                End If

            Catch ex As Exception
            End Try

        Catch ex As Exception
            err("Dashboard Weekly Analysis", ex, "", 0)
        End Try
    End Sub


    ''' <summary>
    ''' Records which weekly grid is active and clears the other grid's highlighted row, so only one
    ''' grid shows a selection.
    ''' </summary>
    Private Sub Finance_Cat_GotFocus(sender As Object, e As EventArgs) Handles Finance_Cat.GotFocus
        Weekly_Row = 0

        If Att_Cat.Rows.Count > 0 Then
            If Att_Cat.CurrentRow.Index > -1 Then
                Att_Cat.Rows(Att_Cat.CurrentRow.Index).Selected = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirror of Finance_Cat_GotFocus: marks Att_Cat as active and clears Finance_Cat's highlight.
    ''' </summary>
    Private Sub Att_Cat_GotFocus(sender As Object, e As EventArgs) Handles Att_Cat.GotFocus
        Weekly_Row = 1

        If Finance_Cat.Rows.Count > 0 Then
            If Finance_Cat.CurrentRow.Index > -1 Then
                Finance_Cat.Rows(Finance_Cat.CurrentRow.Index).Selected = False
            End If
        End If
    End Sub
End Class
