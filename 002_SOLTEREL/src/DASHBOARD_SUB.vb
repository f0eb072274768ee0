''' <summary>
''' Builds the dashboard's attendance and group statistics and writes them into WinForms grids,
''' labels and list boxes. The attendance routines read each person's roll records for the chosen
''' project and for one date or a run of dates from a combo box. They decode each record's stored
''' attendance number into flags indexed 1 to 11 and tally per-slot counts, summary counts and 5%
''' percentage bands. The group routines load a membership table, and two of them also load a list
''' of groups. They match memberships against the rows of Dash_Master_Table, using the column held
''' in the module field pos, and record in Individual_Group_Active which rows belong to any group.
''' The Find routines then use those flags to list people with or without a group, while the smaller
''' helpers style grids, add date-tag rows and choose which surname to show.
''' </summary>
Module Dashboard_Sub
    ''' <summary>
    ''' Parallel arrays: index k of Group_Name, Group_ID and Group_Count describes the same group,
    ''' so every append grows all three with ReDim Preserve before writing the new last slot.
    ''' Dashboard_Group_Analysis resets them to empty arrays with upper bound -1. Until that has run
    ''' they are Nothing, and UBound on them in Dashboard_Group_Analysis_Find_Email_SMS would throw.
    ''' </summary>
    Dim Group_Name() As String
    Dim Group_ID() As Integer
    Dim Group_Count() As Integer
    ''' <summary>
    ''' Written by Dash_Date_Analysis, where it counts people with at least one record in the date
    ''' range, and by Dashboard_Group_Analysis_Find_Email_SMS. Dashboard_Group_Analysis and
    ''' Dashboard_Group_Analysis_Find take a ByVal parameter with the same name, so inside them this
    ''' field is hidden and left unchanged.
    ''' </summary>
    Dim Total_Found As Integer

    ''' <summary>
    ''' Holds one flag per Dash_Master_Table row, by row index: 1 once that row is matched to a
    ''' qualifying group membership, 0 otherwise. Each group routine ReDims it to Rows.Count, which
    ''' leaves one extra slot at the end. The loops that read it stop at Rows.Count - 1, so that
    ''' slot is never counted.
    ''' </summary>
    Dim Individual_Group_Active() As Integer
    ''' <summary>
    ''' The group routines that compute these counts take ByVal parameters with the same names. The
    ''' values they produce therefore stay in those parameters and reach the screen only through the
    ''' grids they fill.
    ''' </summary>
    Dim People_without_group As Integer
    Dim People_with_group As Integer

    ''' <summary>
    ''' Holds the column of Dash_Master_Table that membership ids are compared with: 3 holds person
    ''' ids and 2 holds surname ids, as the row reads in the Find routines show. The group routines
    ''' set it before each comparison; -1 is only the starting value.
    ''' </summary>
    Dim pos As Integer = -1
    '======================================================================================================================== REGISTRY
    Public Sub Setup_Registry_Grid(ctrl As DataGridView, Optional ps As Integer = -1)
        ' Styles a registry grid after Common_Scaling sets its font. Column 0 is cyan. Column 1 is
        ' yellow when ps is left at its default of -1 and cyan for any other value, so a caller
        ' that passes ps gets both columns the same colour.
        Common_Scaling.Change_To_Arial_10_Font(ctrl)
        If ps = -1 Then
            ctrl.Columns(1).DefaultCellStyle.BackColor = (Color.LightYellow)
        Else
            ctrl.Columns(1).DefaultCellStyle.BackColor = (Color.LightCyan)
        End If

        ctrl.Columns(0).DefaultCellStyle.BackColor = (Color.LightCyan)
        ' Header visual styles must be off, otherwise WinForms draws the system header style and
        ' ignores the BackColor set on the next line.
        ctrl.EnableHeadersVisualStyles = False
        ctrl.ColumnHeadersDefaultCellStyle.BackColor = Color.Aquamarine
    End Sub
    '========================================================================================================================= DATE ANALYSIS
    '============================================================================================================ SPECIFIC DAY ANALYSIS
    Public Sub Specific_Date_Analysis(Roll_Project As ComboBox, Roll_Date As ComboBox, Roll_Day_Event As DataGridView, Roll_Day_Absent As DataGridView, Roll_Day_Other As DataGridView, ByRef Day_Label As Label)

        ' Fills three grids for the single roll date chosen in Roll_Date. Roll_Day_Event gets
        ' members, visitors and totals per flagged slot 1 to 7, Roll_Day_Absent gets member counts
        ' for flagged slots 8 to 11, and Roll_Day_Other gets three summary figures. The arrays run
        ' from index 0 but are used from 1, so a slot number indexes them directly.
        Dim msg As Integer
        Dim num As Integer
        Dim new_row As Integer
        Dim alert As Integer
        Dim roll_date_id As Integer
        ' Filled below by Load_in_Roll_attendance_Details together with roll_service_name and
        ' real_service. Only slots flagged -1 here are listed in the grids or checked in phase 2.
        Dim total_attendance() As Integer = New Integer(11) {}
        ' Holds one record's decoded flags, where -1 at index j means the person is marked for
        ' slot j. It is re-created with ReDim for every record, so no flag carries over from the
        ' previous person.
        Dim person_roll() As Integer = New Integer(11) {}
        Dim person_attendance(11) As Integer
        ' Holds visitor numbers per slot from tbl_roll_visitors, indexed by service_id; it has
        ' indices only up to 7, matching the slots listed in Roll_Day_Event.
        Dim attendance() As Integer = New Integer(7) {}
        Dim found_rows() As DataRow

        Dim roll_service_name(11) As String
        Dim real_service(11) As Integer
        Dim on_sun As Integer
        Dim roll_value As Integer
        Dim temp As Integer
        Dim counter As Integer

        Dim all As Integer


        Application.DoEvents()
        ' The grids are cleared before the Roll_Date check, so when no date is selected they stay
        ' empty and the label keeps its plain title.
        Roll_Day_Event.Rows.Clear()
        Roll_Day_Absent.Rows.Clear()
        Roll_Day_Other.Rows.Clear()
        Roll_Day_Other.Rows.Clear()

        Day_Label.Text = "Specific Day Record"

        If Roll_Date.SelectedIndex > -1 Then
            msg = 0
            ' CursorBusy here is paired with CursorFree at the end of this block; both depend on
            ' msg, which this routine sets to 0.
            If msg = 0 Then CursorBusy()
            counter = 0

            on_sun = 0
            counter = 0
            Day_Label.Text = "Specific Day Record (" & Roll_Date.SelectedItem.ToString & ")"
            ' Get Date Selected
            roll_date_id = Common_Combobox.ComboItemD(Roll_Date, Roll_Date.SelectedIndex)

            ' The project id goes into the shared pass2. The date goes into Report_lower_Date,
            ' converted by DB_Date_Format so that it can sit between the # marks of the query text
            ' below.
            pass2 = Common_Combobox.ComboItemD(Roll_Project, Roll_Project.SelectedIndex)
            Report_lower_Date = Common_Dates.DB_Date_Format(Roll_Date.SelectedItem.ToString)

            ' Loads the slot names, the per-slot flags (total_attendance) and the display order
            ' (real_service) that the listing loops below rely on.
            Load_in_Roll_attendance_Details(roll_service_name, total_attendance, real_service)
            ' Fetches every record for this project on this date in one query. The rows are then
            ' searched per person through Dtset_S_V.Tables(0) rather than queried again.
            OpenSV("SELECT * FROM [qry_roll_load_attendance] WHERE [roll_project_id]=" & pass2 & " AND [roll_date] =#" & Report_lower_Date & "#;")

            ' When there are no records at all, every tally stays 0, counter included, so Unknown
            ' shows 0 rather than the number of people.
            If MaxRowSV > -1 Then
                For num = 0 To Dash_Master_Table.Rows.Count - 1
                    ' counter goes up once per master row and down once per matching record, so a
                    ' person with one record adds 0 and a person with none adds 1. Example: 50
                    ' rows of which 42 have a record gives Unknown = 8.
                    counter += 1
                    found_rows = Dtset_S_V.Tables(0).Select("person_id=" & Val(Dash_Master_Table.Rows(num)(3)))
                    For Each record As DataRow In found_rows
                        counter -= 1
                        ReDim person_roll(11)
                        Dim person_present(11) As Integer

                        roll_value = DataRow_Retrieve_Data.Mrow(record, "attendance")
                        ' convert_roll_from_decimal turns the single stored attendance number into
                        ' the per-slot flags in person_roll.
                        convert_roll_from_decimal(person_roll, roll_value)
                        ' +++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++ DO ANALYSIS

                        ' +++++++++++++++++++++++++++++++++++++++++++++++++++
                        '       PHASE 1 - CHECK THE ATTENDANCE FOR ALL SERVICES
                        '-------------------------------------------------------------------------------------------------------------------
                        alert = 0
                        ' Phase 1 adds every marked slot from 1 to 11 to person_attendance. alert
                        ' makes a record that is marked in several of slots 1 to 7 add only 1 to
                        ' on_sun, the Different People Attending figure.
                        For j = 1 To 11

                            If person_roll(j) = -1 Then
                                person_present(j) = -1
                                If j < 8 Then
                                    If alert = 0 Then
                                        on_sun = on_sun + 1
                                        alert = -1
                                    End If
                                End If

                                person_attendance(j) += 1
                            End If

                        Next j


                        '            + + + ++++++++++++++++++++++++++++++++++++++++++++++
                        '       PHASE 2 - CHECK IF EVERY EVENT HELD WAS ATTENDED
                        '-------------------------------------------------------------------------------------------------------------------
                        alert = 0
                        ' Phase 2 fails a record as soon as one slot flagged in total_attendance
                        ' is missing from person_present. Example: with slots 1 and 3 flagged,
                        ' marks in 1, 3 and 5 pass and a mark in 1 alone fails. With no slot
                        ' flagged, every record passes and counts toward all.
                        For j = 1 To 7
                            If total_attendance(j) = -1 Then
                                If person_present(j) <> -1 Then
                                    alert = -1
                                    Exit For
                                End If
                            End If
                        Next j

                        If alert = 0 Then
                            all = all + 1
                        End If
                    Next record
                Next num

                ' ++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
            End If
            ' Reads the visitor counts for this date by roll_date_id. When the query returns
            ' nothing, MaxRowSV is -1, the loop runs zero times and every visitor figure stays 0.
            Call OpenSV("SELECT * FROM [tbl_roll_visitors] WHERE [roll_date_id]=" & roll_date_id & ";")
            For i = 0 To MaxRowSV
                ' service_id is used directly as the array index, so it must lie between 0 and 7.
                num = ViewSV("service_id", i)
                attendance(num) = ViewSV("visitors", i)
            Next i

            '      List the events held in service order
            For onsun = 1 To 11

                ' The outer loop walks display positions 1 to 11, and this inner loop finds the
                ' slot whose real_service equals each position. Rows therefore appear in
                ' real_service order, not slot order. Example: real_service(3) = 1 and
                ' real_service(1) = 2 list slot 3 before slot 1.
                For j = 1 To 11

                    If real_service(j) = onsun Then
                        If total_attendance(j) = -1 Then
                            temp = j
                            ' Slots 1 to 7 go to the event grid with member, visitor and combined
                            ' counts, and slots 8 to 11 go to the absent grid with the member
                            ' count only. Each row also stores its slot number j, in column 4 or
                            ' column 2.
                            If temp < 8 Then
                                new_row = Roll_Day_Event.Rows.Add
                                Roll_Day_Event.Rows(new_row).Cells(0).Value = roll_service_name(j)
                                Roll_Day_Event.Rows(new_row).Cells(1).Value = person_attendance(j)
                                Roll_Day_Event.Rows(new_row).Cells(2).Value = attendance(j)
                                Roll_Day_Event.Rows(new_row).Cells(3).Value = person_attendance(j) + attendance(j)
                                Roll_Day_Event.Rows(new_row).Cells(4).Value = j
                            Else
                                If temp > 7 Then
                                    new_row = Roll_Day_Absent.Rows.Add
                                    Roll_Day_Absent.Rows(new_row).Cells(0).Value = roll_service_name(j)
                                    Roll_Day_Absent.Rows(new_row).Cells(1).Value = person_attendance(j)
                                    Roll_Day_Absent.Rows(new_row).Cells(2).Value = j
                                End If
                            End If
                        End If
                    End If
                Next j
            Next onsun

            ' Slots with real_service 0 have no display position, so they are added after the
            ' ordered ones in plain slot order, split between the two grids in the same way.
            For j = 1 To 11
                If real_service(j) = 0 Then
                    If total_attendance(j) = -1 Then
                        temp = j
                        If temp < 8 Then
                            new_row = Roll_Day_Event.Rows.Add
                            Roll_Day_Event.Rows(new_row).Cells(0).Value = roll_service_name(j)
                            Roll_Day_Event.Rows(new_row).Cells(1).Value = person_attendance(j)
                            Roll_Day_Event.Rows(new_row).Cells(2).Value = attendance(j)
                            Roll_Day_Event.Rows(new_row).Cells(3).Value = person_attendance(j) + attendance(j)
                            Roll_Day_Event.Rows(new_row).Cells(4).Value = j
                        Else
                            If temp > 7 Then
                                new_row = Roll_Day_Absent.Rows.Add
                                Roll_Day_Absent.Rows(new_row).Cells(0).Value = roll_service_name(j)
                                Roll_Day_Absent.Rows(new_row).Cells(1).Value = person_attendance(j)
                                Roll_Day_Absent.Rows(new_row).Cells(2).Value = j
                            End If
                        End If
                    End If
                End If
            Next j

            ' The summary rows are always written in this order, so Roll_Day_Other holds Unknown,
            ' Different People Attending and Attended All Events at rows 0, 1 and 2.
            new_row = Roll_Day_Other.Rows.Add
            Roll_Day_Other.Rows(new_row).Cells(0).Value = "Unknown"
            Roll_Day_Other.Rows(new_row).Cells(1).Value = counter

            new_row = Roll_Day_Other.Rows.Add
            Roll_Day_Other.Rows(new_row).Cells(0).Value = "Different People Attending"
            Roll_Day_Other.Rows(new_row).Cells(1).Value = on_sun


            new_row = Roll_Day_Other.Rows.Add
            Roll_Day_Other.Rows(new_row).Cells(0).Value = "Attended All Events"
            Roll_Day_Other.Rows(new_row).Cells(1).Value = all


            ' Clears the highlight that adding rows leaves on each grid's current row. CurrentRow
            ' is Nothing when a grid has no current cell; the empty Catch absorbs that exception,
            ' which also skips any grids left in the block.
            Try
                If Roll_Day_Event.Rows.Count > 0 Then
                    If Roll_Day_Event.CurrentRow.Index > -1 Then Roll_Day_Event.Rows(Roll_Day_Event.CurrentRow.Index).Selected = False
                End If
                If Roll_Day_Absent.Rows.Count > 0 Then
                    If Roll_Day_Absent.CurrentRow.Index > -1 Then Roll_Day_Absent.Rows(Roll_Day_Absent.CurrentRow.Index).Selected = False
                End If
                If Roll_Day_Other.Rows.Count > 0 Then
                    If Roll_Day_Other.CurrentRow.Index > -1 Then Roll_Day_Other.Rows(Roll_Day_Other.CurrentRow.Index).Selected = False
                End If
            Catch ex As Exception
            End Try
            If msg = 0 Then CursorFree()
        End If

    End Sub
    ''' <summary>
    ''' Builds a histogram of per-person attendance percentages over a run of roll dates, for the
    ''' slots checked in attendance_check. The run starts at the selected Roll_Date item and spans
    ''' lookback items from there. roll_active holds one entry per list position, where -1 means
    ''' chosen. The result is 20 bands of 5% in Roll_Analysis and the mean percentage in
    ''' Average_Label.
    ''' </summary>
    Public Sub Dash_Date_Analysis(roll_active() As Integer, Roll_Project As ComboBox, Roll_Date As ComboBox, lookback As TextBox, Roll_Analysis As DataGridView, attendance_check As CheckedListBox, Average_Label As Label, Roll_Analysis_from As Label, Roll_Analysis_to As Label)
        Dim pl As Integer
        Application.DoEvents()
        ' The grid and labels are blanked first, so an early exit below leaves the display empty
        ' instead of showing the previous analysis.
        Roll_Analysis.Rows.Clear()
        Average_Label.Text = ""
        Roll_Analysis_from.Text = ""
        Roll_Analysis_to.Text = ""
        ' Val returns 0 for blank or non-numeric text, so such input exits here along with any
        ' count below 1.
        If Val(lookback.Text) < 1 Then Exit Sub
        Dim ret As Integer
        Dim last_item As Integer
        last_item = attendance_check.Items.Count - 1
        ' Exits unless at least one list position is chosen; ret stays 0 when no entry of
        ' roll_active from 0 to last_item is -1.
        For j = 0 To last_item
            If roll_active(j) = -1 Then
                ret = -1
                Exit For
            End If
        Next j
        If ret = 0 Then Exit Sub

        If Roll_Date.SelectedIndex > -1 Then


            Dim msg As Integer
            Dim num As Integer
            Dim day As Integer
            Dim i As Integer
            Dim x As Integer
            Dim y As Integer
            Dim valu As Integer
            Dim missed_services As Integer
            Dim each_day_services As Integer
            Dim all_active_services As Integer
            Dim using_event As Integer
            Dim roll_date_id As Integer
            Dim found_rows() As DataRow

            Dim actual_services As Integer
            ' Work_Day holds 20 band counters; band i covers figures above 5*i and up to 5*(i+1).
            Dim Work_Day() As Integer = New Integer(19) {}
            Dim total_attendance() As Integer = New Integer(11) {}
            Dim person_attendance() As Integer
            Dim service_count_attendance() As Single = New Single(11) {}

            Dim attended_each_service As Single
            Dim full_attend As Single
            Dim figure As Single
            Dim avg_total As Single
            Dim total As Integer

            msg = 0

            ' This is the module field, reset for this run. It ends as the number of people with
            ' at least one record in the range, which is the divisor for the average.
            Total_Found = 0

            If msg = 0 Then CursorBusy()
            num = 0
            avg_total = 0
            full_attend = 0
            attended_each_service = 0
            total = 0

            roll_date_id = Common_Combobox.ComboItemD(Roll_Date, Roll_Date.SelectedIndex)
            pass2 = Common_Combobox.ComboItemD(Roll_Project, Roll_Project.SelectedIndex)
            Report_lower_Date = Roll_Date.SelectedItem.ToString
            day = Val(lookback.Text)


            ' The range spans day items from the selected index. If that runs past the last item,
            ' the range is clipped and the shorter count is written back to lookback. Example:
            ' with 10 items, selected index 7 and lookback 5, 7+5-1 = 11 > 9, so day becomes 3 and
            ' the upper date is item 9.
            If Roll_Date.SelectedIndex + day - 1 > Roll_Date.Items.Count - 1 Then
                Report_Upper_Date = Roll_Date.Items(Roll_Date.Items.Count - 1).ToString
                day = Roll_Date.Items.Count - Roll_Date.SelectedIndex
                ' Dash_Roll_Analysis_Lookback_update is -1 only while lookback.Text is rewritten
                ' here, and it is set back to 0 straight after.
                Dash_Roll_Analysis_Lookback_update = -1
                lookback.Text = day
                Dash_Roll_Analysis_Lookback_update = 0
            Else
                Report_Upper_Date = Roll_Date.Items(Roll_Date.SelectedIndex + day - 1).ToString
            End If

            ' The dates come from list positions, not from a comparison of the dates themselves,
            ' so the pair passes through Correct_Date_Order before being shown and queried.
            Common_Dates.Correct_Date_Order(Report_lower_Date, Report_Upper_Date)

            Roll_Analysis_from.Text = Report_lower_Date
            Roll_Analysis_to.Text = Report_Upper_Date

            ' Analysis_service(1 to 7) is cleared and then set to -1 for the slot id stored as
            ' item data on each chosen list entry. It is therefore indexed by slot id, not by list
            ' position.
            For j = 1 To 7
                Analysis_service(j) = 0
            Next j
            For j = 0 To last_item
                If roll_active(j) = -1 Then
                    actual_services = CommonClass.ListItemD(attendance_check, j)
                    Analysis_service(actual_services) = -1
                End If

            Next j

            ' +++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
            '          COUNT THE ACTIVE EVENTS
            using_event = 0
            For j = 1 To 7
                If Analysis_service(j) = -1 Then
                    using_event = using_event + 1
                End If
            Next j
            all_active_services = using_event * each_day_services
            ' all_active_services ends as the number of chosen slots, for example 3 when slots 1,
            ' 2 and 4 are chosen. It is both the most one record can score from slots 1 to 7 and
            ' the amount each record adds to the denominator.
            all_active_services = using_event

            OpenSV("SELECT * FROM [Tbl_roll_setup] WHERE [roll_project_id]=" & pass2 & ";")
            ' include1 to include4 from the project's setup row fill include_as_full(0 to 3), one
            ' entry per slot 8 to 11. The value -1 makes a mark in that slot count as full
            ' attendance.
            x = ViewSV("include1", 0)
            If x <> 0 Then
                include_as_full(0) = x
            Else
                include_as_full(0) = 0
            End If
            x = ViewSV("include2", 0)
            If x <> 0 Then
                include_as_full(1) = x
            Else
                include_as_full(1) = 0
            End If
            x = ViewSV("include3", 0)
            If x <> 0 Then
                include_as_full(2) = x
            Else
                include_as_full(2) = 0
            End If
            x = ViewSV("include4", 0)
            If x <> 0 Then
                include_as_full(3) = x
            Else
                include_as_full(3) = 0
            End If

            ' +++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

            '                       GO through each person and check which date they have attendended ++++++++++++++++

            Common_Dates.Fix_actual_Dates(Report_lower_Date, Report_Upper_Date)

            ' Fetches all records for the project between the two dates inclusive, after
            ' Fix_actual_Dates has prepared both dates for the # literals.
            OpenSV("SELECT * FROM [qry_roll_load_attendance] WHERE [roll_project_id]=" & pass2 & " AND (([roll_date] >=#" & Report_lower_Date & "#) AND ([roll_date] <=#" & Report_Upper_Date & "#));")

            If MaxRowSV > -1 Then


                For num = 0 To Dash_Master_Table.Rows.Count - 1
                    ' Run through roll for each individual
                    '  Check Activeness
                    actual_services = 0
                    missed_services = 0
                    total = 0
                    found_rows = Dtset_S_V.Tables(0).Select("person_id=" & Val(Dash_Master_Table.Rows(num)(3)))
                    For Each record As DataRow In found_rows

                        actual_services = -1
                        ' Each record adds the number of chosen slots to the denominator, so 4
                        ' records with 3 chosen slots give 12.
                        missed_services = missed_services + all_active_services
                        ReDim total_attendance(11)
                        ReDim person_attendance(11)


                        valu = DataRow_Retrieve_Data.Mrow(record, "attendance")
                        ' total_attendance now holds the current record's decoded flags and is
                        ' re-created for each record by the ReDim above.
                        convert_roll_from_decimal(total_attendance, valu)

                        ' Do Analysis on Events
                        '       PHASE 1 - CHECK THE NUMBER OF EVENT WE ATTENDED IN THE LAST PERIOD
                        x = 0
                        '   Reset the Activation Counter (Y) to Zero
                        y = 0
                        ' Slots 1 to 7 score 1 each when chosen and marked. x makes
                        ' attended_each_service count the record once, however many slots it has.
                        ' y counts the record's chosen and marked slots for the full-attendance
                        ' test below.
                        For j = 1 To 11
                            If j < 8 Then
                                If Analysis_service(j) = -1 Then
                                    If total_attendance(j) = -1 Then
                                        If x = 0 Then
                                            attended_each_service = attended_each_service + 1
                                            x = -1
                                        End If
                                        y = y + 1
                                        service_count_attendance(j) = service_count_attendance(j) + 1
                                        total = total + 1
                                    End If
                                End If
                            ElseIf total_attendance(j) = -1 Then
                                service_count_attendance(j) = service_count_attendance(j) + 1
                                ' A marked slot j from 8 to 11 whose include_as_full(j - 8) is -1
                                ' credits the full per-record score. Example: with 3 chosen slots,
                                ' a record with none of them but with a marked included slot adds
                                ' 3, so a person's total can exceed missed_services.
                                If include_as_full(j - 8) = -1 Then
                                    total = total + all_active_services
                                End If
                            End If
                        Next j


                        ' y reaches all_active_services only when every chosen slot is marked in
                        ' this record.
                        If y = all_active_services Then
                            full_attend = full_attend + 1
                        End If

                    Next record

                    '   AVERAGE
                    If actual_services = -1 Then
                        ' figure = total / missed_services * 100. Example: 9 marks out of 12
                        ' possible gives 75.
                        If missed_services > 0 Then
                            figure = (total / missed_services) * 100
                        End If

                        Total_Found = Total_Found + 1
                        '    +++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
                        'GRAPH
                        avg_total = avg_total + figure

                        ' The first band i with figure <= 5*(i+1) gets the count. 75 lands in band
                        ' 14 (71% - 75%), 5.5 in band 1 and 0 in band 0. A figure above 100
                        ' matches no band and is counted only in the average.
                        For i = 0 To 19
                            If figure <= 5 * (i + 1) Then
                                Work_Day(i) = Work_Day(i) + 1
                                Exit For
                            End If
                        Next i
                    End If
                Next num
            End If


            ' RUN THROUGH TO FIND AVERAGE ATTENDANCE
            attended_each_service = attended_each_service / each_day_services
            full_attend = full_attend / each_day_services

            ' The average is the mean of the per-person figures, not of all marks pooled. With no
            ' one found it stays 0 and shows as 0%.
            If Total_Found > 0 Then avg_total = avg_total / Total_Found
            Average_Label.Text = Math.Round(avg_total, 1) & "%"

            ' Writes the 20 bands in order, one row each, with the fixed range label in column 0
            ' and the band count from Work_Day in column 1.
            For j = 0 To 19
                Select Case j
                    Case 0
                        pl = Roll_Analysis.Rows.Add
                        Roll_Analysis.Rows(pl).Cells(0).Value = "     0% - 5%"
                        Roll_Analysis.Rows(pl).Cells(1).Value = Work_Day(j)
                    Case 1
                        pl = Roll_Analysis.Rows.Add
                        Roll_Analysis.Rows(pl).Cells(0).Value = "     6% - 10%"
                        Roll_Analysis.Rows(pl).Cells(1).Value = Work_Day(j)
                    Case 2
                        pl = Roll_Analysis.Rows.Add
                        Roll_Analysis.Rows(pl).Cells(0).Value = "  11% - 15%"
                        Roll_Analysis.Rows(pl).Cells(1).Value = Work_Day(j)
                    Case 3
                        pl = Roll_Analysis.Rows.Add
                        Roll_Analysis.Rows(pl).Cells(0).Value = "  16% - 20%"
                        Roll_Analysis.Rows(pl).Cells(1).Value = Work_Day(j)
                    Case 4
                        pl = Roll_Analysis.Rows.Add
                        Roll_Analysis.Rows(pl).Cells(0).Value = "  21% - 25%"
                        Roll_Analysis.Rows(pl).Cells(1).Value = Work_Day(j)
                    Case 5
                        pl = Roll_Analysis.Rows.Add
                        Roll_Analysis.Rows(pl).Cells(0).Value = "  26% - 30%"
                        Roll_Analysis.Rows(pl).Cells(1).Value = Work_Day(j)
                    Case 6
                        pl = Roll_Analysis.Rows.Add
                        Roll_Analysis.Rows(pl).Cells(0).Value = "  31% - 35%"
                        Roll_Analysis.Rows(pl).Cells(1).Value = Work_Day(j)
                    Case 7
                        pl = Roll_Analysis.Rows.Add
                        Roll_Analysis.Rows(pl).Cells(0).Value = "  36% - 40%"
                        Roll_Analysis.Rows(pl).Cells(1).Value = Work_Day(j)
                    Case 8
                        pl = Roll_Analysis.Rows.Add
                        Roll_Analysis.Rows(pl).Cells(0).Value = "  41% - 45%"
                        Roll_Analysis.Rows(pl).Cells(1).Value = Work_Day(j)
                    Case 9
                        pl = Roll_Analysis.Rows.Add
                        Roll_Analysis.Rows(pl).Cells(0).Value = "  46% - 50%"
                        Roll_Analysis.Rows(pl).Cells(1).Value = Work_Day(j)
                    Case 10
                        pl = Roll_Analysis.Rows.Add
                        Roll_Analysis.Rows(pl).Cells(0).Value = "  51% - 55%"
                        Roll_Analysis.Rows(pl).Cells(1).Value = Work_Day(j)
                    Case 11
                        pl = Roll_Analysis.Rows.Add
                        Roll_Analysis.Rows(pl).Cells(0).Value = "  56% - 60%"
                        Roll_Analysis.Rows(pl).Cells(1).Value = Work_Day(j)
                    Case 12
                        pl = Roll_Analysis.Rows.Add
                        Roll_Analysis.Rows(pl).Cells(0).Value = "  61% - 65%"
                        Roll_Analysis.Rows(pl).Cells(1).Value = Work_Day(j)
                    Case 13
                        pl = Roll_Analysis.Rows.Add
                        Roll_Analysis.Rows(pl).Cells(0).Value = "  66% - 70%"
                        Roll_Analysis.Rows(pl).Cells(1).Value = Work_Day(j)
                    Case 14
                        pl = Roll_Analysis.Rows.Add
                        Roll_Analysis.Rows(pl).Cells(0).Value = "  71% - 75%"
                        Roll_Analysis.Rows(pl).Cells(1).Value = Work_Day(j)
                    Case 15
                        pl = Roll_Analysis.Rows.Add
                        Roll_Analysis.Rows(pl).Cells(0).Value = "  76% - 80%"
                        Roll_Analysis.Rows(pl).Cells(1).Value = Work_Day(j)
                    Case 16
                        pl = Roll_Analysis.Rows.Add
                        Roll_Analysis.Rows(pl).Cells(0).Value = "  81% - 85%"
                        Roll_Analysis.Rows(pl).Cells(1).Value = Work_Day(j)
                    Case 17
                        pl = Roll_Analysis.Rows.Add
                        Roll_Analysis.Rows(pl).Cells(0).Value = "  86% - 90%"
                        Roll_Analysis.Rows(pl).Cells(1).Value = Work_Day(j)
                    Case 18
                        pl = Roll_Analysis.Rows.Add
                        Roll_Analysis.Rows(pl).Cells(0).Value = "  91% - 95%"
                        Roll_Analysis.Rows(pl).Cells(1).Value = Work_Day(j)
                    Case 19
                        pl = Roll_Analysis.Rows.Add
                        Roll_Analysis.Rows(pl).Cells(0).Value = "  96% - 100%"
                        Roll_Analysis.Rows(pl).Cells(1).Value = Work_Day(j)
                End Select
            Next j

            If msg = 0 Then CursorFree()
        End If
    End Sub

    ''' <summary>
    ''' Counts members per group and the people with and without any group. It fills Group_Grid with
    ''' one row per group (name, count, percentage, id) and group_total_grid with three summary
    ''' rows. Order_Group picks which of the two list queries supplies the groups, and table is
    ''' loaded as the membership data.
    ''' </summary>
    Public Sub Dashboard_Group_Analysis(Order_Group As Integer, table As String, Group_list1 As String, Group_list2 As String, Groud_id As String, Groud_id2 As String, find_mode As Integer, Group_Title_Field As String, Total_Found As Integer, People_with_group As Integer, People_without_group As Integer, Total_title As String, ministry_group As Integer, Tag_mode As Integer, Group_Grid As DataGridView, group_total_grid As DataGridView)
        ' find_mode = 0     EVERY PERSON
        ' 1 = Every FAMILY
        Total_Found = 0
        People_with_group = 0
        People_without_group = 0
        ' ReDim to upper bound -1 gives empty arrays, so UBound is -1 and the membership loops
        ' start with no groups known.
        ReDim Group_Name(-1)
        ReDim Group_ID(-1)
        ReDim Group_Count(-1)

        Dim Msg As Integer
        Dim i As Integer
        Dim num As Integer
        Dim Group_id_test As Integer
        Dim person_id_test As Integer
        Dim row As Integer

        If Order_Group = 0 Then
            OpenSV(Group_list1)
        Else
            OpenSV(Group_list2)
        End If

        ' Loads the membership source under the name XX. Family_Table_Data then returns its rows
        ' for a filter string, here the rows whose Groud_id2 column equals the current group id.
        report_db({table}, {"XX"})
        ' The percentages use every row in Dash_Master_Table as the base, whether or not the row
        ' is in a group.
        Total_Found = Dash_Master_Table.Rows.Count
        ReDim Individual_Group_Active(Total_Found)


        For num = 0 To MaxRowSV


            Group_id_test = ViewSV(Groud_id, num)

            Msg = 0

            ' Each membership row is resolved to a person id in person mode (find_mode 0, compared
            ' with column 3) or to a surname id otherwise (compared with column 2).
            For Each Record As DataRow In Family_Table_Data("XX", Groud_id2 & "=" & Group_id_test)
                If find_mode = 0 Then
                    person_id_test = DataRow_Retrieve_Data.Mrow(Record, "person_id")
                    pos = 3
                Else
                    person_id_test = DataRow_Retrieve_Data.Mrow(Record, "surname_id")
                    pos = 2
                End If

                ' Tag_mode 1, 2 or 3 skips memberships whose matching tag field is False, jumping
                ' to Skip_Loop at the end of this loop body so the next membership row is taken.
                ' Any other value applies no tag filter.
                Select Case Tag_mode
                    Case 1
                        If DataRow_Retrieve_Data.Mrow(Record, "in_date_tagged") = False Then GoTo Skip_Loop
                    Case 2
                        If DataRow_Retrieve_Data.Mrow(Record, "flexi_tagged") = False Then GoTo Skip_Loop
                    Case 3
                        If DataRow_Retrieve_Data.Mrow(Record, "family_date_tagged") = False Then GoTo Skip_Loop
                End Select
                ' Scans the master rows in turn. In person mode the scan stops at the first match,
                ' while in family mode every row sharing the surname id is counted. Example: a
                ' family of 4 in one group adds 4 to that group's count and flags 4 rows.
                For i = 0 To Dash_Master_Table.Rows.Count - 1
                    If Dash_Master_Table.Rows(i)(pos) = person_id_test Then

                        Dim alert As Integer = 0
                        ' If the group already has an entry, its count rises by 1, subject to
                        ' ministry_group: 0 accepts any membership, while 1 and 2 need
                        ' ministry_type equal to that value. alert is set either way, so a
                        ' rejected membership never creates a new entry.
                        For j = 0 To UBound(Group_ID)
                            If Group_ID(j) = Group_id_test Then
                                Select Case ministry_group
                                    Case 0
                                        Individual_Group_Active(i) = 1
                                        Group_Count(j) += 1
                                    Case 1
                                        If DataRow_Retrieve_Data.Mrow(Record, "ministry_type") = 1 Then
                                            Individual_Group_Active(i) = 1
                                            Group_Count(j) += 1
                                        End If
                                    Case 2
                                        If DataRow_Retrieve_Data.Mrow(Record, "ministry_type") = 2 Then
                                            Individual_Group_Active(i) = 1
                                            Group_Count(j) += 1
                                        End If
                                End Select
                                alert = -1
                                Exit For
                            End If
                        Next j

                        ' This is the first qualifying member of a group not yet listed, so a new
                        ' entry is appended with count 1 and named from the current group row.
                        If alert = 0 Then


                            Select Case ministry_group
                                Case 0
                                    ReDim Preserve Group_ID(UBound(Group_ID) + 1)
                                    ReDim Preserve Group_Name(UBound(Group_Name) + 1)
                                    ReDim Preserve Group_Count(UBound(Group_Count) + 1)
                                    Group_ID(Group_ID.GetUpperBound(0)) = Group_id_test
                                    Group_Name(Group_Name.GetUpperBound(0)) = ViewSV(Group_Title_Field, num)
                                    Group_Count(Group_Count.GetUpperBound(0)) = 1
                                    Individual_Group_Active(i) = 1
                                Case 1
                                    If DataRow_Retrieve_Data.Mrow(Record, "ministry_type") = 1 Then

                                        ReDim Preserve Group_ID(UBound(Group_ID) + 1)
                                        ReDim Preserve Group_Name(UBound(Group_Name) + 1)
                                        ReDim Preserve Group_Count(UBound(Group_Count) + 1)
                                        Group_ID(Group_ID.GetUpperBound(0)) = Group_id_test
                                        Group_Name(Group_Name.GetUpperBound(0)) = ViewSV(Group_Title_Field, num)
                                        Group_Count(Group_Count.GetUpperBound(0)) = 1
                                        Individual_Group_Active(i) = 1
                                    End If
                                Case 2
                                    If DataRow_Retrieve_Data.Mrow(Record, "ministry_type") = 2 Then

                                        ReDim Preserve Group_ID(UBound(Group_ID) + 1)
                                        ReDim Preserve Group_Name(UBound(Group_Name) + 1)
                                        ReDim Preserve Group_Count(UBound(Group_Count) + 1)
                                        Group_ID(Group_ID.GetUpperBound(0)) = Group_id_test
                                        Group_Name(Group_Name.GetUpperBound(0)) = ViewSV(Group_Title_Field, num)
                                        Group_Count(Group_Count.GetUpperBound(0)) = 1
                                        Individual_Group_Active(i) = 1
                                    End If
                            End Select
                        End If

                        If find_mode = 0 Then
                            Exit For
                        End If
                    End If
                Next i

Skip_Loop:
100:
            Next
            ' Msg is set to 0 for every group row, so each one is checked here. A group with no
            ' qualifying member gets an entry whose count ReDim Preserve leaves at 0, so each
            ' distinct group id in the list appears in the grid.
            If Msg = 0 Then

                Dim alert As Integer = 0
                For i = 0 To UBound(Group_ID)
                    If Group_ID(i) = Group_id_test Then
                        alert = -1
                        Exit For
                    End If
                Next i

                If alert = 0 Then

                    ReDim Preserve Group_ID(UBound(Group_ID) + 1)
                    ReDim Preserve Group_Name(UBound(Group_Name) + 1)
                    ReDim Preserve Group_Count(UBound(Group_Count) + 1)

                    Group_ID(Group_ID.GetUpperBound(0)) = Group_id_test
                    Group_Name(Group_Name.GetUpperBound(0)) = ViewSV(Group_Title_Field, num)
                End If


            End If

        Next num

        ' A row counts once however many groups it belongs to, so the group counts can add up to
        ' more than People_with_group.
        For i = 0 To Dash_Master_Table.Rows.Count - 1
            If Individual_Group_Active(i) = 1 Then People_with_group += 1

        Next i
        People_without_group = Total_Found - People_with_group

        ' Group_Grid is appended to without being cleared here, while group_total_grid is cleared
        ' below before its three rows are written.
        For num = 0 To UBound(Group_ID)


            row = Group_Grid.Rows.Add
            Group_Grid.Rows(row).Cells(0).Value = Group_Name(num)
            Group_Grid.Rows(row).Cells(1).Value = Group_Count(num)

            Group_Grid.Rows(row).Cells(2).Value = Percentage_Calc(Group_Count(num), Total_Found)
            Group_Grid.Rows(row).Cells(3).Value = Group_ID(num)
        Next num


        group_total_grid.Rows.Clear()
        group_total_grid.Rows.Add()
        group_total_grid.Rows(0).Cells(0).Value = "Total People Found"
        group_total_grid.Rows(0).Cells(1).Value = Total_Found
        ' Row 0 is the base of every percentage, so its percentage is written as the constant 100.
        group_total_grid.Rows(0).Cells(2).Value = 100

        group_total_grid.Rows.Add()
        group_total_grid.Rows(1).Cells(0).Value = "People with " & Total_title
        group_total_grid.Rows(1).Cells(1).Value = People_with_group
        group_total_grid.Rows(1).Cells(2).Value = Percentage_Calc(People_with_group, Total_Found)

        group_total_grid.Rows.Add()
        group_total_grid.Rows(2).Cells(0).Value = "People without a " & Total_title
        group_total_grid.Rows(2).Cells(1).Value = People_without_group
        group_total_grid.Rows(2).Cells(2).Value = Percentage_Calc(People_without_group, Total_Found)
        ' If Group_Grid has no current row, the exception also skips the second statement.
        Try
            If Group_Grid.CurrentRow.Index > -1 Then Group_Grid.Rows(Group_Grid.CurrentRow.Index).Selected = False
            group_total_grid.Rows(group_total_grid.CurrentRow.Index).Selected = False
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Lists people from the membership table named by table into Group_people. Total_find 0 adds
    ''' each qualifying membership's person at once, 1 adds each master row matched by any
    ''' qualifying membership, and 2 adds each master row matched by none. With add_date_tag 1 or 2,
    ''' ministry_group 0 and Total_find 0, each person also gets a date_tag row with their date and
    ''' tag.
    ''' </summary>
    Public Sub Dashboard_Group_Analysis_Find(add_date_tag As Integer, Total_find As Integer, table As String, find_mode As Integer, Total_Found As Integer, People_with_group As Integer, People_without_group As Integer, ministry_group As Integer, Tag_mode As Integer, Group_people As ListBox, date_tag As DataGridView)
        ' Total_Find = 0   - Add Everyone found in the Group
        ' Total_Find = 1   - Add Everyone With a Group
        ' Total_Find = 2   - Add Everyone Without a Group

        ' find_mode = 0     EVERY PERSON
        ' 1 = Every FAMILY


        Dim num As Integer
        Dim person_id_test As Integer
        Dim surname_id_test As Integer
        Dim record_id_test As Integer
        Dim firstname As String
        Dim surname As String
        Dim add_tag As Integer
        Dim date_info As String

        ' Case 0 loads only the membership source. Cases 1 and 2 also load individual or family
        ' date rows as XXX for the date id in pass7.
        Select Case add_date_tag
            Case 0
                report_db({table}, {"XX"})
            Case 1
                report_db({table, "SELECT * FROM [tbl_individual_date] WHERE [in_date_id]=" & pass7 & ";"}, {"XX", "XXX"})
            Case 2
                report_db({table, "SELECT * FROM [tbl_family_date] WHERE [family_date_id]=" & pass7 & ";"}, {"XX", "XXX"})
        End Select

        Total_Found = Dash_Master_Table.Rows.Count
        ' Rebuilt here with all zeros, so only the memberships scanned in this call decide who
        ' counts as being in a group.
        ReDim Individual_Group_Active(Total_Found)

        ' The empty filter means every membership row is considered, not just one group's rows.
        For Each Record As DataRow In Family_Table_Data("XX", "")

            If find_mode = 0 Then

                record_id_test = DataRow_Retrieve_Data.Mrow(Record, "person_id")
                pos = 3
            Else

                record_id_test = DataRow_Retrieve_Data.Mrow(Record, "surname_id")
                pos = 2
            End If
            Select Case Tag_mode
                Case 1
                    If DataRow_Retrieve_Data.Mrow(Record, "in_date_tagged") = False Then GoTo Skip_Loop

                Case 2
                    If DataRow_Retrieve_Data.Mrow(Record, "flexi_tagged") = False Then GoTo Skip_Loop
                Case 3
                    If DataRow_Retrieve_Data.Mrow(Record, "family_date_tagged") = False Then GoTo Skip_Loop
            End Select

            For num = 0 To Dash_Master_Table.Rows.Count - 1
                If Dash_Master_Table.Rows(num)(pos) = record_id_test Then

                    person_id_test = Dash_Master_Table.Rows(num)(3)
                    surname_id_test = Dash_Master_Table.Rows(num)(2)

                    firstname = Dash_Master_Table.Rows(num)(0)
                    surname = Dash_Master_Table.Rows(num)(1)
                    Select Case ministry_group
                        Case 0
                            ' With Total_find 0 a person is added once per qualifying membership
                            ' row, so membership in two groups lists them twice. The other modes
                            ' only flag the row and list from the flags afterwards, giving one
                            ' entry per row.
                            If Total_find = 0 Then
                                Group_people.Items.Add(New Common_ListItem.ItemData5(firstname & " " & surname, surname_id_test, person_id_test))
                                If add_date_tag = 1 Then
                                    add_tag = 0
                                    ' add_tag is -1 when the membership is tagged, which
                                    ' Age_add_people shows as Yes. date_info keeps the last
                                    ' matching date row, or stays empty when there is none.
                                    If DataRow_Retrieve_Data.Mrow(Record, "in_date_tagged") = True Then add_tag = -1

                                    date_info = ""
                                    For Each Record_in_date As DataRow In Family_Table_Data("XXX", "person_id=" & person_id_test)

                                        date_info = Common_Dates.Date_Short_Time(DataRow_Retrieve_Data.Mrow(Record_in_date, "in_date"))
                                    Next

                                    Age_add_people(firstname & " " & surname, date_info, add_tag, date_tag)
                                End If
                                If add_date_tag = 2 Then

                                    add_tag = 0
                                    If DataRow_Retrieve_Data.Mrow(Record, "family_date_tagged") = True Then add_tag = -1
                                    date_info = ""
                                    ' Family dates are matched by surname id, so every member of
                                    ' the family gets the same date.
                                    For Each Record_family_date As DataRow In Family_Table_Data("XXX", "surname_id=" & surname_id_test)
                                        date_info = Common_Dates.Date_Short_Time(DataRow_Retrieve_Data.Mrow(Record_family_date, "family_date"))
                                    Next
                                    Age_add_people(firstname & " " & surname, date_info, add_tag, date_tag)
                                End If
                            Else
                                Individual_Group_Active(num) = 1
                            End If

                        Case 1
                            If DataRow_Retrieve_Data.Mrow(Record, "ministry_type") = 1 Then
                                If Total_find = 0 Then
                                    Group_people.Items.Add(New Common_ListItem.ItemData5(firstname & " " & surname, surname_id_test, person_id_test))
                                Else
                                    Individual_Group_Active(num) = 1
                                End If
                            End If
                        Case 2
                            If DataRow_Retrieve_Data.Mrow(Record, "ministry_type") = 2 Then
                                If Total_find = 0 Then

                                    Group_people.Items.Add(New Common_ListItem.ItemData5(firstname & " " & surname, surname_id_test, person_id_test))
                                Else
                                    Individual_Group_Active(num) = 1
                                End If
                            End If
                    End Select

                    If find_mode = 0 Then
                        Exit For
                    End If
                End If
            Next num
Skip_Loop:
100:
        Next


        ' Rows are listed in Dash_Master_Table order, one entry per flagged row.
        If Total_find = 1 Then
            For num = 0 To Dash_Master_Table.Rows.Count - 1
                If Individual_Group_Active(num) = 1 Then
                    person_id_test = Dash_Master_Table.Rows(num)(3)
                    surname_id_test = Dash_Master_Table.Rows(num)(2)
                    firstname = Dash_Master_Table.Rows(num)(0)
                    surname = Dash_Master_Table.Rows(num)(1)
                    Group_people.Items.Add(New Common_ListItem.ItemData5(firstname & " " & surname, surname_id_test, person_id_test))
                End If
            Next num


        End If
        ' Lists the complement of mode 1: the rows never flagged by a qualifying membership.
        If Total_find = 2 Then
            For num = 0 To Dash_Master_Table.Rows.Count - 1
                If Individual_Group_Active(num) = 0 Then
                    person_id_test = Dash_Master_Table.Rows(num)(3)
                    surname_id_test = Dash_Master_Table.Rows(num)(2)
                    firstname = Dash_Master_Table.Rows(num)(0)
                    surname = Dash_Master_Table.Rows(num)(1)
                    Group_people.Items.Add(New Common_ListItem.ItemData5(firstname & " " & surname, surname_id_test, person_id_test))

                End If
            Next num
        End If
        Try
            If date_tag.Rows.Count > 0 Then
                If date_tag.CurrentRow.Index > -1 Then date_tag.Rows(date_tag.CurrentRow.Index).Selected = False
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Offers the same listing modes as Dashboard_Group_Analysis_Find, but takes its groups from a
    ''' list query and always matches memberships by person id, so find_mode only decides whether
    ''' the scan stops at the first match. It reads Group_ID, so Dashboard_Group_Analysis must have
    ''' run first to give that array a value. Total_Found here is the module field.
    ''' </summary>
    Public Sub Dashboard_Group_Analysis_Find_Email_SMS(Group_people As ListBox, Order_Group As Integer, table As String, Group_list1 As String, Group_list2 As String, Groud_id As String, Groud_id2 As String, find_mode As Integer, Group_Title_Field As String, Total_Find As Integer, People_with_group As Integer, People_without_group As Integer, Total_title As String, ministry_group As Integer, Tag_mode As Integer)
        ' Total_Find = 0   - Add Everyone found in the Group
        ' Total_Find = 1   - Add Everyone With a Group
        ' Total_Find = 2   - Add Everyone Without a Group

        ' find_mode = 0     EVERY PERSON
        ' 1 = Every FAMILY

        If Order_Group = 0 Then
            OpenSV(Group_list1)
        Else
            OpenSV(Group_list2)
        End If
        report_db({table}, {"XX"})
        Total_Found = Dash_Master_Table.Rows.Count
        ReDim Individual_Group_Active(Total_Found)

        For num = 0 To MaxRowSV

            Dim Group_id_test As Integer = ViewSV(Groud_id, num)
            ' Takes the memberships for the current group only, filtered on Groud_id2, without
            ' checking tags or ministry_type.
            For Each Record As DataRow In Family_Table_Data("XX", Groud_id2 & "=" & Group_id_test)

                Dim person_id_test As Integer = DataRow_Retrieve_Data.Mrow(Record, "person_id")
                pos = 3

                For i = 0 To Dash_Master_Table.Rows.Count - 1
                    If Dash_Master_Table.Rows(i)(pos) = person_id_test Then

                        Dim group_yes = 0
                        ' Whether or not the group id is already in Group_ID, mode 0 adds the
                        ' person and the row is flagged, so both branches give the same result.
                        ' With Total_Find 0, a person in two listed groups is added twice.
                        For j = 0 To UBound(Group_ID)
                            If Group_ID(j) = Group_id_test Then
                                If Total_Find = 0 Then
                                    Dim person_id As Integer = Dash_Master_Table.Rows(i)(3)
                                    Dim surname_id As Integer = Dash_Master_Table.Rows(i)(2)
                                    Dim FirstName As String = Dash_Master_Table.Rows(i)(0)
                                    Dim lastname As String = Dash_Master_Table.Rows(i)(1)
                                    Group_people.Items.Add(New Common_ListItem.ItemData5(FirstName & " " & lastname, surname_id, person_id))
                                End If
                                Individual_Group_Active(i) = 1
                                group_yes = -1
                                Exit For
                            End If
                        Next j

                        If group_yes = 0 Then

                            If Total_Find = 0 Then
                                Dim person_id As Integer = Dash_Master_Table.Rows(i)(3)
                                Dim surname_id As Integer = Dash_Master_Table.Rows(i)(2)
                                Dim FirstName As String = Dash_Master_Table.Rows(i)(0)
                                Dim lastname As String = Dash_Master_Table.Rows(i)(1)
                                Group_people.Items.Add(New Common_ListItem.ItemData5(FirstName & " " & lastname, surname_id, person_id))
                            End If
                            Individual_Group_Active(i) = 1
                        End If

                        If find_mode = 0 Then
                            Exit For
                        End If
                    End If
                Next i

            Next
        Next num

        ' Modes 1 and 2 list from the flags after all groups have been scanned, one entry per
        ' master row.
        If Total_Find = 1 Then
            For i = 0 To Dash_Master_Table.Rows.Count - 1
                If Individual_Group_Active(i) = 1 Then
                    Dim person_id As Integer = Dash_Master_Table.Rows(i)(3)
                    Dim surname_id As Integer = Dash_Master_Table.Rows(i)(2)
                    Dim FirstName As String = Dash_Master_Table.Rows(i)(0)
                    Dim lastname As String = Dash_Master_Table.Rows(i)(1)
                    Group_people.Items.Add(New Common_ListItem.ItemData5(FirstName & " " & lastname, surname_id, person_id))
                End If
            Next i
        End If
        If Total_Find = 2 Then
            For i = 0 To Dash_Master_Table.Rows.Count - 1
                If Individual_Group_Active(i) = 0 Then

                    Dim person_id As Integer = Dash_Master_Table.Rows(i)(3)
                    Dim surname_id As Integer = Dash_Master_Table.Rows(i)(2)
                    Dim FirstName As String = Dash_Master_Table.Rows(i)(0)
                    Dim lastname As String = Dash_Master_Table.Rows(i)(1)
                    Group_people.Items.Add(New Common_ListItem.ItemData5(FirstName & " " & lastname, surname_id, person_id))

                End If
            Next i
        End If
    End Sub
    ''' <summary>
    ''' Adds every Dash_Master_Table row to Group_people as first name and surname with the surname
    ''' and person ids, in table order, without clearing the list first.
    ''' </summary>
    Public Sub find_Group_Dashboard_everyone(Group_people As ListBox)

        For i = 0 To Dash_Master_Table.Rows.Count - 1

            Dim person_id As Integer = Dash_Master_Table.Rows(i)(3)
            Dim surname_id As Integer = Dash_Master_Table.Rows(i)(2)
            Dim FirstName As String = Dash_Master_Table.Rows(i)(0)
            Dim lastname As String = Dash_Master_Table.Rows(i)(1)
            Group_people.Items.Add(New Common_ListItem.ItemData5(FirstName & " " & lastname, surname_id, person_id))
        Next i
    End Sub
    ''' <summary>
    ''' Appends one row to date_tag with the name and date text, and with Yes in column 2 only when
    ''' tag is -1; otherwise that cell stays empty.
    ''' </summary>
    Public Sub Age_add_people(nm As String, dt As String, tag As Integer, date_tag As DataGridView)

        Dim new_row As Integer = date_tag.Rows.Add
        date_tag.Rows(new_row).Cells(0).Value = (nm)
        date_tag.Rows(new_row).Cells(1).Value = (dt)
        If tag = -1 Then
            date_tag.Rows(new_row).Cells(2).Value = ("Yes")
        End If
    End Sub
    ''' <summary>
    ''' Picks the surname to show for row x of the current ViewSV result. When
    ''' Dashboard_Roster_surnames is -1 and surname_hidden is 0, a non-empty other_surname wins; in
    ''' every other case surname is returned.
    ''' </summary>
    Public Function Dash_Roster_Surname(x As Integer) As String



        If Dashboard_Roster_surnames = -1 And ViewSV("surname_hidden", x) = 0 Then
            Dash_Roster_Surname = ViewSV("other_surname", x)
            If Len(ViewSV("other_surname", x)) > 0 Then
                Return (ViewSV("other_surname", x))
            Else
                Return (ViewSV("surname", x))
            End If
        Else
            Return (ViewSV("surname", x))
        End If
    End Function
    ''' <summary>
    ''' fnt 0 clears the grid's rows and greys it out. Any other value restores the aquamarine
    ''' header and takes the background colour from dummy, but does not refill the rows. On Error
    ''' Resume Next lets each later step run even if an earlier one fails.
    ''' </summary>
    Public Sub Turn_Grid_On_Off(fnt As Integer, obj As DataGridView, dummy As DataGridView)
        On Error Resume Next
        If fnt = 0 Then

            obj.Rows.Clear()
            obj.EnableHeadersVisualStyles = False
            obj.ColumnHeadersDefaultCellStyle.BackColor = Color.LightGray
            obj.ColumnHeadersDefaultCellStyle.ForeColor = Color.Gray
            obj.BackgroundColor = Color.LightGray
        Else
            obj.EnableHeadersVisualStyles = False
            obj.ColumnHeadersDefaultCellStyle.ForeColor = Color.Black
            obj.ColumnHeadersDefaultCellStyle.BackColor = Color.Aquamarine
            obj.BackgroundColor = dummy.BackgroundColor
        End If
        ' The Integer is converted to Boolean, so 0 disables the grid and any other value enables
        ' it.
        obj.Enabled = fnt
    End Sub
    ''' <summary>
    ''' Makes the same choice as Dash_Roster_Surname, but for row x of the ViewSV2 result and
    ''' switched by the individual_surnames check box on the Dashboard form.
    ''' </summary>
    Public Function Dash_Roster_Surname3(x As Integer) As String

        If My.Forms.Dashboard.individual_surnames.Checked And ViewSV2("surname_hidden", x) = 0 Then
            If Len(ViewSV2("other_surname", x)) > 0 Then
                Return (ViewSV2("other_surname", x))
            Else
                Return (ViewSV2("surname", x))
            End If
        Else
            Return (ViewSV2("surname", x))
        End If
    End Function
    ''' <summary>
    ''' Applies the same styling as Setup_Registry_Grid with ps left at its default.
    ''' </summary>
    Public Sub Setup_CarePlus_Grid(ctrl As DataGridView)
        Common_Scaling.Change_To_Arial_10_Font(ctrl)
        ctrl.Columns(1).DefaultCellStyle.BackColor = (Color.LightYellow)
        ctrl.Columns(0).DefaultCellStyle.BackColor = (Color.LightCyan)
        ctrl.EnableHeadersVisualStyles = False
        ctrl.ColumnHeadersDefaultCellStyle.BackColor = Color.Aquamarine
    End Sub
End Module
