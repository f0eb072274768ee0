' Builds the dashboard's alert figures and detail grids: venue booking reminders, venue booking
' conflicts, queued SMS and email files, compliance, asset and date alerts. The summary routines
' query the database through the shared SV, SV2 and SE result sets and add rows to a DataGridView
' passed in. They add to a shared total and set the caller's Found_data to -1 when they find
' anything, and never set it back to 0, so one flag can be passed through several of them.
' Conflict checks copy each booking into hidden controls on Startup_Background, run
' Venue_Booking_Module.Analysis_of_Booking, and read the conflict count from Global_listbox. Outer
' loops keep their settings table in SV while per-row searches go to SV2, so the order of OpenSV
' calls matters.
Imports System.ComponentModel
Imports SOLTEREL.PC_SettingsGet
Module Alert
    ''' <summary>
    ''' Mode switch read by Collect_Venue_Booking_Reminder. At -1 each due booking gets a full
    ''' detail row through Add_Reminder_Data. At 0, the default, bookings are only counted and one
    ''' summary row is added at the end. Only Collect_DashBoard_Venue_Reminder sets it to -1, and it
    ''' sets it back to 0 after the scan.
    ''' </summary>
    Dim Dashboard_Alert_Active As Integer
#Region "Venue in Dash Board."
    ''' <summary>
    ''' Fills the dashboard reminder grid with one detail row per due booking. Clearing first keeps
    ''' rows from an earlier refresh out. Row autosizing is off during the fill and switched to
    ''' AllCells afterwards, so heights are worked out once all the multi-line cells are in place.
    ''' </summary>
    Public Sub Collect_DashBoard_Venue_Reminder(ByRef Reminder_Grid As DataGridView)
        Reminder_Grid.Rows.Clear()
        Reminder_Grid.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
        ' Columns 4 and 1 wrap because Add_Reminder_Data puts room names one per line in column 4
        ' and can split the date text in column 1 with Carriage_R.
        Reminder_Grid.Columns(4).DefaultCellStyle.WrapMode = DataGridViewTriState.True
        Reminder_Grid.Columns(1).DefaultCellStyle.WrapMode = DataGridViewTriState.True
        ' Detail mode makes the scan call Add_Reminder_Data for every due booking. It also
        ' suppresses the "Booking Reminders" summary row, which is only added in mode 0.
        Dashboard_Alert_Active = -1
        ' The found flag is only set in summary mode, so its value is not used here.
        Dim Found_Data_not_used As Integer
        Collect_Venue_Booking_Reminder(Found_Data_not_used, Reminder_Grid)
        ' Reset so that later direct calls of Collect_Venue_Booking_Reminder only count. The scan
        ' catches its own exceptions, so this reset still runs if it fails part way.
        Dashboard_Alert_Active = 0

        Reminder_Grid.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
        ' With no due bookings the grid is disabled and painted grey. Header visual styles are
        ' switched off so that the custom header colours actually show.
        If Reminder_Grid.Rows.Count = 0 Then
            Reminder_Grid.Enabled = False
            Reminder_Grid.EnableHeadersVisualStyles = False
            Reminder_Grid.ColumnHeadersDefaultCellStyle.BackColor = Color.LightGray
            Reminder_Grid.ColumnHeadersDefaultCellStyle.ForeColor = Color.Gray
            Reminder_Grid.BackgroundColor = Color.LightGray
        End If
    End Sub
    ''' <summary>
    ''' Adds one reminder row for booking row x of the SV result set, so it must be called while SV
    ''' still holds the Tbl_Venue_Booking query opened by Collect_Venue_Booking_Reminder. Its own
    ''' lookups go to SV2, which leaves the caller's SV rows and loop position untouched.
    ''' </summary>
    Public Sub Add_Reminder_Data(ByRef Reminder_Grid As DataGridView, booking_id As Integer, Alert_Reminder As Integer, x As Integer, Venue_project As Integer)
        Dim Date_Description As String = ""
        Dim Booking_Date_Display As String = ""
        Dim strStartTime, strFinishTime As String
        Dim Event_Text As String = ""
        Dim Col1 As String = ""
        Dim localRoom As String, localExclusionDate As Date
        Dim localbookingstringlist As String
        ' The Alert_Reminder argument is replaced by the stored value for row x. A value of 3
        ' gives the label "3 days" and 1 gives "1 day". Zero or less leaves the first column
        ' empty.
        Alert_Reminder = ViewSV("Alert_Reminder", x)
        Col1 = ""
        If Alert_Reminder > 0 Then
            If Alert_Reminder = 1 Then
                Col1 = Alert_Reminder & " day"
            Else
                Col1 = Alert_Reminder & " days"
            End If
        End If
        Dim Booking_Type As Integer = ViewSV("Booking_Type", x)
        ' Only the first matching event row is used. If none matches, the event cell stays empty.
        OpenSV2("SELECT * FROM [Qry_Venue_Load_Event_Via_Booking_ID] WHERE [Booking_id] = " & booking_id & ";")
        If MaxRowSV2 > -1 Then
            Event_Text = ViewSV2("Event", 0)
        End If
        Dim strDateStart As Date = ViewSV("Booking_Start", x)
        ' Times are shown as 12-hour clock values with AM/PM, so a start at 14:30 becomes "02:30
        ' PM".
        Dim strTimeStart As String = strDateStart.ToString("hh:mm tt")
        Dim strTimeFinish As String = CDate(ViewSV("Booking_Finish", x)).ToString("hh:mm tt")
        Dim I, J, K, L As Integer
        ' Reopening SV2 replaces the event query, whose value has already been copied. Every room
        ' booked under this booking is joined one per line into the rooms cell. With no room rows
        ' the cell is empty.
        OpenSV2("SELECT * FROM [Qry_Venue_Load_Records_Room] WHERE [Booking_id] = " & booking_id & ";")
        Dim Not_Active As String = ""
        For I = 0 To MaxRowSV2
            If Len(Not_Active) > 0 Then
                Not_Active = Not_Active & Carriage_R & ViewSV2("Room_Name", I)
            Else
                Not_Active = ViewSV2("Room_Name", I)
            End If
        Next
        ' Booking_Type selects the date text. Type 1 is a single date or date range, type 2 is a
        ' monthly weekday pattern, and type 3 repeats every one to four weeks between two dates.
        ' Any other type leaves the date cell empty.
        Select Case Booking_Type
            Case Is = 1
                Dim localBooking1_Date_To As Date = ViewSV("Booking1_Date_To", x)
                ' A range is shown only when the end is later than the start. An end equal to or
                ' before the start shows the start date alone.
                If localBooking1_Date_To > strDateStart Then
                    Booking_Date_Display = strDateStart.ToLongDateString & " to" & Carriage_R & localBooking1_Date_To.ToLongDateString
                Else
                    Booking_Date_Display = strDateStart.ToLongDateString
                End If
            Case Is = 2
                Dim pattern_1, pattern_2, pattern_3, pattern_4, pattern_5, pattern_day As Integer
                pattern_1 = ViewSV("Pattern_1", x)
                pattern_2 = ViewSV("Pattern_2", x)
                pattern_3 = ViewSV("Pattern_3", x)
                pattern_4 = ViewSV("Pattern_4", x)
                pattern_5 = ViewSV("Pattern_5", x)
                pattern_day = ViewSV("Pattern_Day", x)
                Dim weeks As String = ""
                ' Each Pattern_n flag equal to 1 adds that week of the month. For example, flags 1
                ' and 3 with Pattern_Day 2 give "1st,3rd,", which is trimmed to "1st,3rd" and then
                ' read as "1st,3rd Tuesday of every Month".
                If pattern_1 = 1 Then
                    weeks = weeks + "1st,"
                End If
                If pattern_2 = 1 Then
                    weeks = weeks + "2nd,"
                End If
                If pattern_3 = 1 Then
                    weeks = weeks + "3rd,"
                End If
                If pattern_4 = 1 Then
                    weeks = weeks + "4th,"
                End If
                If pattern_5 = 1 Then
                    weeks = weeks + "5th,"
                End If
                If Len(weeks) > 0 Then
                    weeks = Left1(weeks, Len(weeks) - 1)
                End If
                Dim days As String = ""
                ' Day numbers run from 0 for Sunday to 6 for Saturday, the same order as .NET
                ' DayOfWeek, which the reminder scan compares them with. A value outside 0 to 6
                ' leaves the day blank.
                Select Case pattern_day
                    Case Is = 0
                        days = " Sunday"
                    Case Is = 1
                        days = " Monday"
                    Case Is = 2
                        days = " Tuesday"
                    Case Is = 3
                        days = " Wednesday"
                    Case Is = 4
                        days = " Thursday"
                    Case Is = 5
                        days = " Friday"
                    Case Is = 6
                        days = " Saturday"
                End Select
                Booking_Date_Display = weeks & days & " of every Month"
            Case Is = 3
                Dim Pattern2_week, Pattern2_day As Integer

                Pattern2_week = ViewSV("Pattern2_week", x)
                Pattern2_day = ViewSV("Pattern2_day", x)
                Dim Pattern2_Date_Start, Pattern2_Date_Finish As Date
                Pattern2_Date_Start = ViewSV("Pattern2_Date_Start", x)
                Pattern2_Date_Finish = ViewSV("Pattern2_Date_Finish", x)
                Dim P2_Week, P2_Day As String
                Dim P2_strDateStart, P2_strDateFinish As String
                P2_Week = ""
                ' Pattern2_week picks the interval. 0 means every week, and 1 to 3 mean every
                ' second to fourth week, matching the 7 to 28 day steps used in
                ' Collect_Venue_Booking_Reminder. Week 1 with day 1 reads "Every 2nd Week on
                ' Monday", followed by the date range on a new line.
                Select Case Pattern2_week
                    Case Is = 0
                        P2_Week = "Week"
                    Case Is = 1
                        P2_Week = "2nd Week"
                    Case Is = 2
                        P2_Week = "3rd Week"
                    Case Is = 3
                        P2_Week = "4th Week"
                End Select
                P2_Day = ""
                Select Case Pattern2_day
                    Case Is = 0
                        P2_Day = "Sunday"

                    Case Is = 1
                        P2_Day = "Monday"

                    Case Is = 2
                        P2_Day = "Tuesday"

                    Case Is = 3
                        P2_Day = "Wednesday"

                    Case Is = 4
                        P2_Day = "Thursday"

                    Case Is = 5
                        P2_Day = "Friday"

                    Case Is = 6
                        P2_Day = "Saturday"

                End Select
                P2_strDateStart = Date_Short_Time(CStr(Pattern2_Date_Start))
                P2_strDateFinish = Date_Short_Time(CStr(Pattern2_Date_Finish))
                Booking_Date_Display = "Every " & P2_Week & " on " & P2_Day & Carriage_R & "From " & P2_strDateStart & " to " & P2_strDateFinish
        End Select
        ' The cell order must match the grid's columns: label, date text, start, finish, rooms,
        ' event, booking id, a description that is always empty here, and venue project id.
        Reminder_Grid.Rows.Add(Col1, Booking_Date_Display, strTimeStart, strTimeFinish, Not_Active, Event_Text, booking_id, Date_Description, Venue_project)

    End Sub
    ''' <summary>
    ''' Scans every booking whose Alert_Reminder is above 0 and decides, by booking type, whether
    ''' one of its occurrences falls inside the reminder window. Each loop leaves on the first
    ''' qualifying occurrence, so a booking is counted, and in detail mode listed, only once. In
    ''' summary mode one row carrying the total is added at the end and Found_data is set to -1.
    ''' </summary>
    Public Sub Collect_Venue_Booking_Reminder(ByRef Found_data As Integer, ByRef Venue_Alert_Display As DataGridView)
        Try
            ' The shared count is reset on every call, so it reflects only this scan.
            Venue_Reminder_Count = 0
            ' SV stays on this table for the whole loop because Add_Reminder_Data reads row X from
            ' it. SV must therefore not be reopened within the loop.
            OpenSV("SELECT * FROM [Tbl_Venue_Booking] Where [Alert_Reminder]>0;")
            If MaxRowSV > -1 Then
                Dim temp_date, today_alert_date_start, today_alert_date_finish, localbookingstartDate, localbookingfinishdate, localbookingfinishdate_activation, today_date_from, today_time_from As Date

                Dim localbookingid, localbookingVenueid, localbookingtype As Integer
                Dim Date_Description As String
                Dim Sort_Date_From, Sort_Date_To As String
                Dim localbooking1datefrom, localbooking1dateto As Date
                Dim localAlert_Reminder As Integer
                For X = 0 To MaxRowSV
                    localbookingid = ViewSV("Booking_ID", X)
                    localbookingVenueid = ViewSV("Venue_Project_id", X)
                    localbookingtype = ViewSV("Booking_Type", X)
                    localAlert_Reminder = ViewSV("Alert_Reminder", X)
                    localbookingstartDate = Date_Short_Time(ViewSV("Booking_Start", X))
                    ' This shared value is overwritten on every row and handed to the exclusion
                    ' check for the booking being tested.
                    Venue_Booking_Project_Id = ViewSV("Venue_Project_id", X)
                    Select Case localbookingtype
                        Case Is = 1
                            ' Type 1 treats each day from the start date through Booking1_Date_To,
                            ' both cut to midnight, as a whole day running from 00:00:01 to
                            ' 23:59:59.
                            localbooking1datefrom = New Date(localbookingstartDate.Year, localbookingstartDate.Month, localbookingstartDate.Day, 0, 0, 0)
                            localbooking1dateto = CDate(ViewSV("Booking1_Date_To", X))
                            localbooking1dateto = New Date(localbooking1dateto.Year, localbooking1dateto.Month, localbooking1dateto.Day, 0, 0, 0)
                            temp_date = localbooking1datefrom
                            Do While temp_date <= localbooking1dateto
                                localbookingstartDate = New Date(temp_date.Year, temp_date.Month, temp_date.Day, 0, 0, 1)
                                localbookingfinishdate = New Date(temp_date.Year, temp_date.Month, temp_date.Day, 23, 59, 59)
                                ' A day counts only while it has not fully passed and its start,
                                ' moved back by the reminder days, has already been reached. With
                                ' a 3-day reminder and a booking day of the 10th, the alert is
                                ' live from 00:00:01 on the 7th until 23:59:59 on the 10th. After
                                ' that, a later day in the range can take over.
                                If localbookingfinishdate > Now Then
                                    ' Negating the reminder lets AddDays move the start backwards,
                                    ' so a reminder of 3 becomes an offset of -3.
                                    Dim Override_Date As Integer = 0 - localAlert_Reminder
                                    If localbookingstartDate.AddDays(Override_Date) <= Now Then
                                        If Dashboard_Alert_Active = -1 Then
                                            Add_Reminder_Data(Venue_Alert_Display, localbookingid, localAlert_Reminder, X, localbookingVenueid)
                                            Venue_Reminder_Count = Venue_Reminder_Count + 1
                                            ' Leaving at the first due day means a multi-day
                                            ' booking is counted once, not once per day.
                                            Exit Do
                                        Else
                                            Venue_Reminder_Count = Venue_Reminder_Count + 1
                                            Exit Do
                                        End If
                                    End If
                                End If
                                temp_date = DateAdd("d", 1, temp_date)
                            Loop
                        ' Type 2 looks only at dates from today up to the reminder days ahead. A
                        ' date qualifies when its weekday equals Pattern_Day and its week of the
                        ' month has its Pattern flag set.
                        Case Is = 2
                            Dim pattern_1, pattern_2, pattern_3, pattern_4, pattern_5, pattern_day, pattern_week, localbookingenddate, activate_count As Integer
                            activate_count = 0
                            pattern_1 = ViewSV("Pattern_1", X)
                            pattern_2 = ViewSV("Pattern_2", X)
                            pattern_3 = ViewSV("Pattern_3", X)
                            pattern_4 = ViewSV("Pattern_4", X)
                            pattern_5 = ViewSV("Pattern_5", X)
                            pattern_day = ViewSV("Pattern_Day", X)
                            temp_date = localbookingstartDate
                            today_date_from = New Date(Now.Year, Now.Month, Now.Day)
                            today_alert_date_finish = today_date_from.AddDays(localAlert_Reminder)
                            temp_date = today_date_from
                            ' The end date is included, so a reminder of 7 tests 8 dates: today
                            ' and the next seven days. A reminder of 0 tests today alone.
                            Do Until temp_date > today_alert_date_finish
                                If temp_date.DayOfWeek = pattern_day Then
                                    ' Find_Week_in_Month's result is matched against 1 to 5. Any
                                    ' other value leaves pattern_week at 0, so that date cannot
                                    ' qualify.
                                    localbookingenddate = Find_Week_in_Month(temp_date)
                                    pattern_week = 0
                                    Select Case localbookingenddate
                                        Case Is = 1
                                            If pattern_1 = 1 Then
                                                pattern_week = -1
                                            End If
                                        Case Is = 2
                                            If pattern_2 = 1 Then
                                                pattern_week = -1
                                            End If
                                        Case Is = 3
                                            If pattern_3 = 1 Then
                                                pattern_week = -1
                                            End If
                                        Case Is = 4
                                            If pattern_4 = 1 Then
                                                pattern_week = -1
                                            End If
                                        Case Is = 5
                                            If pattern_5 = 1 Then
                                                pattern_week = -1
                                            End If
                                    End Select
                                    ' Here -1 marks the week as selected. The date still counts
                                    ' only if Check_Pattern_DB_Exclusion returns 0. Any other
                                    ' result skips that date and the scan moves on to later days.
                                    If pattern_week = -1 Then
                                        'Found Data
                                        Dim Exclusion_Active As Integer = Check_Pattern_DB_Exclusion(temp_date, localbookingid, Venue_Booking_Project_Id, activate_count)
                                        If Exclusion_Active = 0 Then
                                            If Dashboard_Alert_Active = -1 Then
                                                Add_Reminder_Data(Venue_Alert_Display, localbookingid, localAlert_Reminder, X, localbookingVenueid)
                                                Venue_Reminder_Count = Venue_Reminder_Count + 1
                                                Exit Do
                                            Else
                                                Venue_Reminder_Count = Venue_Reminder_Count + 1
                                                Exit Do
                                            End If
                                        End If
                                    End If
                                End If
                                temp_date = DateAdd("d", 1, temp_date)
                            Loop
                        ' Type 3 is a booking that repeats every 7, 14, 21 or 28 days from
                        ' Pattern2_Date_Start until Pattern2_Date_Finish.
                        Case Is = 3
                            Dim activate_count As Integer = 0
                            Dim Pattern2_week, Pattern2_day, localbookingduration As Integer
                            Pattern2_week = ViewSV("Pattern2_week", X)
                            Pattern2_day = ViewSV("Pattern2_day", X)
                            Dim Pattern2_Date_Start, Pattern2_Date_Finish As Date
                            Pattern2_Date_Start = ViewSV("Pattern2_Date_Start", X)
                            Pattern2_Date_Finish = ViewSV("Pattern2_Date_Finish", X)
                            'Build Alert date range
                            today_date_from = New Date(Now.Year, Now.Month, Now.Day)
                            ' The pattern stays live until the last second of its finish day. Once
                            ' that moment has passed, the booking is skipped entirely.
                            today_alert_date_finish = New Date(Pattern2_Date_Finish.Year, Pattern2_Date_Finish.Month, Pattern2_Date_Finish.Day, 23, 59, 59)
                            Dim Override_Date As Integer = 0 - localAlert_Reminder
                            If today_alert_date_finish >= Now Then
                                'If Alert Date is Less than NOW then event is inactive
                                localbookingfinishdate_activation = Pattern2_Date_Start.AddDays(Override_Date)
                                If today_date_from >= localbookingfinishdate_activation Then
                                    ' Pattern2_week values 0 to 3 become a step of 7, 14, 21 or 28
                                    ' days between occurrences.
                                    Select Case Pattern2_week
                                        Case Is = 0
                                            localbookingduration = 7
                                        Case Is = 1
                                            localbookingduration = 14
                                        Case Is = 2
                                            localbookingduration = 21
                                        Case Is = 3
                                            localbookingduration = 28
                                    End Select
                                    temp_date = Pattern2_Date_Start
                                    ' Walks the occurrences from the start date, one step at a
                                    ' time, and stops after the finish date.
                                    Do While temp_date <= Pattern2_Date_Finish
                                        If temp_date >= Pattern2_Date_Start And temp_date <= Pattern2_Date_Finish Then
                                            ' For type 3 any exclusion result other than -1 lets
                                            ' the occurrence count. The first such occurrence
                                            ' inside the reminder window lists or counts the
                                            ' booking once.
                                            If Check_Pattern_DB_Exclusion(temp_date, localbookingid, Venue_Booking_Project_Id, activate_count) <> -1 Then
                                                localbookingfinishdate = temp_date.Date.AddDays(Override_Date)
                                                ' An occurrence qualifies when today is on or after
                                                ' the occurrence minus the reminder days, and the
                                                ' occurrence itself is today or later. For example,
                                                ' take a start on the 1st, a 14-day step and a 3-day
                                                ' reminder. The occurrences are the 1st, 15th and
                                                ' 29th. On the 13th, the 1st is already past, while
                                                ' the 15th qualifies because the 15th minus 3 is the
                                                ' 12th.
                                                If today_date_from >= localbookingfinishdate And temp_date.Date >= today_date_from Then
                                                    If Dashboard_Alert_Active = -1 Then
                                                        Add_Reminder_Data(Venue_Alert_Display, localbookingid, localAlert_Reminder, X, localbookingVenueid)
                                                        Venue_Reminder_Count = Venue_Reminder_Count + 1
                                                        Exit Do
                                                    Else
                                                        Venue_Reminder_Count = Venue_Reminder_Count + 1
                                                        Exit Do
                                                    End If
                                                End If
                                            End If
                                        End If
90:                                     temp_date = temp_date.AddDays(localbookingduration)
                                    Loop
                                End If
                            End If
                    End Select
100:
            Next
            End If
            ' In summary mode one row holds the total, for example "Booking Reminders" with 4.
            ' With no due bookings no row is added and Found_data keeps its earlier value.
            If Dashboard_Alert_Active = 0 Then
                If Venue_Reminder_Count > 0 Then
                    Venue_Alert_Display.Rows.Add("Booking Reminders", Venue_Reminder_Count)
                    Found_data = -1
                End If
            End If

        Catch ex As Exception
            ' Any error ends the scan silently. Neither the summary row nor Found_data is set, and
            ' any detail rows already added stay in the grid.
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Totals booking conflicts for each venue project listed in Tbl_Alert_Venue. It adds one
    ''' summary row for each project with conflicts, raises Venue_Alerts_Active_Total and sets
    ''' Found_data to -1.
    ''' </summary>
    Public Sub Collect_Venue_Booking_Alerts(ByRef Found_data As Integer, ByRef Venue_Alert_Display As DataGridView)
        Dim Conflict_Count As Integer
        Dim Venue_Project_Name() As String, Alert_results As Object, localID, I, J As Integer, Temp_Venue() As Object, UsedBefore, Venue_at_Least_One As Integer
        Venue_Alerts_Active_Total = 0
        Venue_at_Least_One = 0


        ' The hidden project combo is cleared and refilled below because
        ' Alert_Find_Conflict_Totals takes its project id from the combo's selection.
        Startup_Background.Venue_Project.Items.Clear()

        ' The project query is opened in SV before the name lookups. Tbl_Alert_Venue goes to SV2,
        ' and its row count sizes both arrays. With no alert rows both arrays are empty and no
        ' project is checked.
        OpenSV("Qry_Venue_Load_Project")
        OpenSV2("Tbl_Alert_Venue")

        ReDim Temp_Venue(0 To MaxRowSV2)
        ReDim Venue_Project_Name(0 To MaxRowSV2)
        For X = 0 To MaxRowSV2
            Temp_Venue(X) = ViewSV2("Venue_project_id", X)
            ' The name is found by filtering on the project id. If no row matches, the name entry
            ' stays unset and the summary label shows only " (Conflicts)".
            Alert_results = DataRow_Retrieve_Data.LRow("Venue_project_id=" & Temp_Venue(X))
            If Alert_results.length > 0 Then
                Venue_Project_Name(X) = DB_Common.Vrow(Alert_results(0)("Venue_project_Name"))
            End If

        Next
        Dim localPID As Integer
        For I = 0 To UBound(Temp_Venue)
            ' Reset for each project because Alert_Find_Conflict_Totals adds to its argument
            ' rather than assigning it.
            Conflict_Count = 0
            localPID = Temp_Venue(I)
            ' The combo is filled only once, on the first project, from a fresh read of the
            ' project query.
            If Venue_at_Least_One = 0 Then
                Venue_at_Least_One = -1
                OpenSV("Qry_Venue_Load_Project")
                For J = 0 To MaxRowSV
                    Common_Combobox.ComboBuild(Startup_Background.Venue_Project, ViewSV("Venue_project_Name", J), ViewSV("Venue_project_id", J))
                Next
            End If
            ' Selecting the matching item is what tells Alert_Find_Conflict_Totals which project
            ' to check. A project id missing from the combo is skipped and adds nothing.
            For J = 0 To Startup_Background.Venue_Project.Items.Count - 1
                If Common_Combobox.ComboItemD(Startup_Background.Venue_Project, J) = localPID Then
                    Startup_Background.Venue_Project.SelectedIndex = J
                    Alert_Find_Conflict_Totals(Conflict_Count)
                    Exit For
                End If
            Next
            ' Only projects with at least one conflict produce a row. A project with 2 conflicts
            ' adds 2 to the shared total and the row "<name> (Conflicts)" with 2.
            If Conflict_Count > 0 Then
                Venue_Alerts_Active_Total = Venue_Alerts_Active_Total + Conflict_Count
                Venue_Alert_Display.Rows.Add(Venue_Project_Name(I) & " (Conflicts)", Conflict_Count)
                Found_data = -1
            End If
1:      Next
    End Sub
    ''' <summary>
    ''' Adds to Venue_Alert_Count the conflicts found for every booking of the project selected in
    ''' the hidden combo. Each booking is copied into the Startup_Background controls,
    ''' Analysis_of_Booking is run on them, and the number of entries left in Global_listbox is
    ''' added to the count.
    ''' </summary>
    Public Sub Alert_Find_Conflict_Totals(ByRef Venue_Alert_Count As Integer)

        Dim ListIndex As Integer, localQuery2 As String

        Dim localVenue_Project_ID As Integer
        Try
            ' Called with -1 to read the selected item's id, so the caller must set SelectedIndex
            ' before calling.
            localVenue_Project_ID = Common_Combobox.ComboItemD(Startup_Background.Venue_Project, -1)
            Dim orderby As String = " ORDER BY [Created] ASC"

            ' Bookings are read into SE in creation order. Room and exclusion rows are queried
            ' once for the whole project, not once per booking.
            OpenSE("SELECT * FROM [Qry_Venue_Load_Records] WHERE [Venue_Project_ID] =" & localVenue_Project_ID & orderby & ";")
            OpenSE2("SELECT * FROM [Tbl_Venue_Booking_Room] WHERE [Venue_Project_ID] =" & localVenue_Project_ID & ";")
            OpenSE3("SELECT * FROM [Tbl_Venue_Booking_Exclusion] WHERE [Venue_Project_ID] =" & localVenue_Project_ID & ";")


            For X = 0 To MaxRowSE
                ' Every room tick, week flag and exclusion row is cleared first, so nothing from
                ' the previous booking leaks into this one's analysis.
                For j = 0 To Startup_Background.Room_list.Items.Count - 1
                    Startup_Background.Room_list.SetItemChecked(j, False)
                Next
                Startup_Background.Bk1.Checked = False
                Startup_Background.Bk2.Checked = False
                Startup_Background.Bk3.Checked = False
                Startup_Background.Bk4.Checked = False
                Startup_Background.Bk5.Checked = False
                Startup_Background.Exclusion_Dates.Rows.Clear()
                Dim localbookingid As Integer = ViewSE("Booking_ID", X)
                Dim localbookingtype As Integer = ViewSE("Booking_Type", X)
                ' Booking_Time takes the start value. Booking_Period first receives the finish,
                ' then is rebuilt on the finish's date using the Localhour and Localminute that
                ' Debuct_Time fills in.
                Startup_Background.Booking_Date.Value = CDate(ViewSE("Booking_Start", X))
                Startup_Background.Booking_Date_to.Value = CDate(ViewSE("Booking1_Date_To", X))
                Startup_Background.Booking_Time.Value = Startup_Background.Booking_Date.Value
                Startup_Background.Booking_Period.Value = CDate(ViewSE("Booking_Finish", X))
                Dim Localhour, Localminute As Integer
                Venue_Booking_Module.Debuct_Time(Startup_Background.Booking_Period, Startup_Background.Booking_Time, Localhour, Localminute)
                Startup_Background.Booking_Period.Value = New Date(Startup_Background.Booking_Period.Value.Year, Startup_Background.Booking_Period.Value.Month, Startup_Background.Booking_Period.Value.Day, Localhour, Localminute, 0)
                ' Pattern fields are loaded only for the matching booking type. For other types
                ' the week flags stay cleared from the reset above.
                If localbookingtype = 2 Then
                    Startup_Background.Bk1.Checked = CBool(ViewSE("Pattern_1", X))
                    Startup_Background.Bk2.Checked = CBool(ViewSE("Pattern_2", X))
                    Startup_Background.Bk3.Checked = CBool(ViewSE("Pattern_3", X))
                    Startup_Background.Bk4.Checked = CBool(ViewSE("Pattern_4", X))
                    Startup_Background.Bk5.Checked = CBool(ViewSE("Pattern_5", X))
                    Startup_Background.Pattern_Available_Day.SelectedIndex = CInt(ViewSE("Pattern_Day", X))
                End If
                If localbookingtype = 3 Then
                    Startup_Background.Pattern2_Week.SelectedIndex = ViewSE("Pattern2_Week", X)
                    Startup_Background.Pattern2_Day.SelectedIndex = ViewSE("Pattern2_Day", X)
                    Startup_Background.Pattern2_Start.Value = ViewSE("Pattern2_Date_Start", X)
                    Startup_Background.Pattern2_Finish.Value = ViewSE("Pattern2_Date_Finish", X)
                End If
                Dim mySelectedRow() As System.Data.DataRow
                Dim localroomid As Integer
                ' Ticks each room of this booking in Room_list by comparing the room id with each
                ' item's id. A room with no matching list item is ignored.
                mySelectedRow = Dtset_S_E2.Tables(0).Select("Booking_ID =" & localbookingid)

                For I As Integer = 0 To mySelectedRow.Length - 1
                    localroomid = Mrow(mySelectedRow(I), "Room_id")
                    For j = 0 To Startup_Background.Room_list.Items.Count - 1
                        If localroomid = ListItemD(Startup_Background.Room_list, j) Then
                            Startup_Background.Room_list.SetItemChecked(j, True)
                            Exit For
                        End If
                    Next
                Next
                ' This booking's exclusion periods are copied into the Exclusion_Dates grid as
                ' short date strings.
                mySelectedRow = Dtset_S_E3.Tables(0).Select("Booking_ID =" & localbookingid)
                For Each Exclusion_Row As System.Data.DataRow In mySelectedRow
                    Startup_Background.Exclusion_Dates.Rows.Add(Date_Short_Time(Mrow(Exclusion_Row, "Start_Date")), Date_Short_Time(Mrow(Exclusion_Row, "Finish_Date")))
                Next
                Dim localExisting_Booking_ID As Integer
                localExisting_Booking_ID = localbookingid
                ' The booking type is set on one of three controls and the search type is then
                ' read back from them. If more than one is checked, the later test wins: type 3
                ' over 2, and 2 over 1.
                If localbookingtype = 1 Then Startup_Background.Date_Book.Checked = True
                If localbookingtype = 2 Then Startup_Background.Pattern_Book1.Checked = True
                If localbookingtype = 3 Then Startup_Background.Pattern_Book2.Checked = True
                Dim localBookTypeSearch As Integer

                If Startup_Background.Date_Book.Checked Then localBookTypeSearch = 1
                If Startup_Background.Pattern_Book1.Checked Then localBookTypeSearch = 2
                If Startup_Background.Pattern_Book2.Checked Then localBookTypeSearch = 3
                ' Both shared flags are set to -1 before every Analysis_of_Booking call. The
                ' booking's own id and the project id are passed along with the loaded controls.
                Conflict_Booking_Search_Active = -1
                Conflict_Share_Analysis_Date_Time = -1
                Venue_Booking_Module.Analysis_of_Booking(Startup_Background.Booking_Date, Startup_Background.Booking_Date_to, Startup_Background.Booking_Time, Startup_Background.Booking_Period, localBookTypeSearch, Startup_Background.Bk1, Startup_Background.Bk2, Startup_Background.Bk3, Startup_Background.Bk4, Startup_Background.Bk5, Startup_Background.Pattern_Available_Day, Startup_Background.Room_list, Startup_Background.Exclusion_Dates, localExisting_Booking_ID, Startup_Background.Pattern2_Week.SelectedIndex, Startup_Background.Pattern2_Day.SelectedIndex, Startup_Background.Pattern2_Start.Value, Startup_Background.Pattern2_Finish.Value, localVenue_Project_ID)

                ' Each Global_listbox entry counts as one conflict. Two entries for one booking
                ' and three for another add 5.
                If Global_listbox.Items.Count > 0 Then
                    Venue_Alert_Count = Venue_Alert_Count + Global_listbox.Items.Count
                End If
            Next
        Catch ex As Exception
            ' On error the failure is logged under "Venue Alert Conflicts", and the count keeps
            ' whatever was added before the failure.
            Dim errortext As String = ""
            Error_Control.err("Venue Alert Conflicts", ex, errortext, 0)
            Exit Sub
        End Try

    End Sub
#End Region

    ''' <summary>
    ''' Loads the mail server settings into local variables and hands them to Activate_Email_Queue,
    ''' so the queue run uses settings read at call time. Alert_Reminder is passed as 0. Errors are
    ''' logged, not thrown.
    ''' </summary>
    Public Sub Alert_Open_Email_Queue()
        Try

            Dim ServerSMTP As String = ""
            Dim ServerPOP As String = ""
            Dim ServerIMAP As String = ""
            Dim UserSMTP As String = ""
            Dim UsernameIMAP As String = ""
            Dim PasswordPOP As String = ""
            Dim PasswordIMAP As String = ""
            Dim EncryptSMTP As Integer = 0
            Dim EncryptPOP As Integer = 0
            Dim AuthSMTP As Integer = 0
            Dim PortSMTP As Integer = 0
            Dim PortPOP As Integer = 0
            Dim PortIMAP As Integer = 0
            Dim TimeoutSMTP As Integer = 0
            Dim TimeoutPOP As Integer = 0
            Dim TimeoutIMAP As Integer = 0
            Dim Pop_Err As Integer = 0
            Dim Pop_Total As Integer = 0
            Dim Alert_Reminder As Integer = 0
            ' Load_In_Server_Details must run first. Every variable starts as an empty string or 0
            ' until it fills them.
            Load_In_Server_Details(ServerSMTP, PortSMTP, ServerPOP, ServerIMAP, PortPOP, PortIMAP, TimeoutSMTP, TimeoutPOP, TimeoutIMAP, EncryptSMTP, EncryptPOP, UsernameIMAP, UserSMTP, AuthSMTP, PasswordPOP, PasswordIMAP, Pop_Err, Pop_Total)
            Activate_Email_Queue(Alert_Reminder, ServerSMTP, PortSMTP, ServerPOP, ServerIMAP, PortPOP, PortIMAP, TimeoutSMTP, TimeoutPOP, TimeoutIMAP, EncryptSMTP, EncryptPOP, UsernameIMAP, UserSMTP, AuthSMTP, PasswordPOP, PasswordIMAP, Pop_Err, Pop_Total)
        Catch ex As Exception
            Dim errortext As String
            errortext = ""
            Error_Control.err("Alert Open Email", ex, errortext, 0)
        End Try

    End Sub
    ''' <summary>
    ''' Follows the same pattern for SMS: the gateway and device details are loaded by
    ''' Load_In_SMS_Details and passed to Activate_Sms_Queue, and errors are logged.
    ''' </summary>
    Public Sub Alert_Open_SMS_Queue()
        Try
            Dim SMSUsername As String = ""
            Dim SMSPassword As String = ""
            Dim SMSDeviceID As String = ""
            Dim SMSAccessToken As String = ""
            Dim SMSDeviceModel As String = ""
            Dim SMSDeviceVersion As String = ""
            Dim SMSAppVersion As String = ""
            Dim SMSAppValidity As String = ""
            Dim SMSAppName As String = ""
            Dim SMSGateway As Integer
            Dim Alert_Reminder As Integer = 0
            Load_In_SMS_Details(SMSUsername, SMSPassword, SMSDeviceID, SMSAccessToken, SMSDeviceModel, SMSDeviceVersion, SMSAppVersion, SMSAppValidity, SMSAppName, SMSGateway)
            Activate_Sms_Queue(Alert_Reminder, SMSUsername, SMSPassword, SMSDeviceID, SMSAccessToken, SMSDeviceModel, SMSDeviceVersion, SMSAppVersion, SMSAppValidity, SMSAppName, SMSGateway)
        Catch ex As Exception
            Dim errortext As String
            errortext = ""
            Error_Control.err("Alert Open SMS", ex, errortext, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Counts waiting files in the SMS and email outbox folders by extension. The third cell is a
    ''' type code: 1 for SMS, 2 for email. With 3 SMS files and 2 email files, two rows are added
    ''' and Sms_Email_Alerts_Active_Total becomes 5. A folder with no matching files adds no row.
    ''' </summary>
    Public Sub Collect_Email_SMS_Status(ByRef Found_data As Integer, SMS_Email_Alert_Displays As DataGridView)
        Sms_Email_Alerts_Active_Total = 0
        Dim Activate_Count As Integer
        ' The total is reset first, then set from the SMS count, and the email count is added to
        ' it.
        Activate_Count = CountFiles(Sms_To_Send_Path, "*.Qsm")
        If Activate_Count > 0 Then
            Found_data = -1
            Sms_Email_Alerts_Active_Total = Activate_Count
            SMS_Email_Alert_Displays.Rows.Add("SMS Exist in Queue", Activate_Count, 1)
        End If
        Activate_Count = CountFiles(Email_To_Send_Path, "*.Qml")
        If Activate_Count > 0 Then
            Found_data = -1
            Sms_Email_Alerts_Active_Total = Sms_Email_Alerts_Active_Total + Activate_Count
            SMS_Email_Alert_Displays.Rows.Add("Emails Exist in Queue", Activate_Count, 2)
        End If
    End Sub
#Region "Compliance ALert"
    ''' <summary>
    ''' For each compliance and event alert setting, counts matching records dated no later than
    ''' today plus Alert_Days. One row is added for each setting that has any.
    ''' </summary>
    Public Sub Collect_Careplus_Alerts(ByRef Found_data As Integer, ByRef Date_Alert_Displays As DataGridView)
        Dim localUnique_Number_Code_Text, localUnique_Number_Display_Text, where_condition_con As String
        Dim localcompliance_id, localevent_id, localAlert_days, localDisplay_Alert As Integer
        Dim localNextDueDate, localNextDueDisplay As String

        Try
            Dim Todayscurrent_date As String = Todays_Date()
            CarePlus_Alerts_Active_Total = 0
            ' This fixed filter keeps only records that are not archived, not deceased and not
            ' prospects, and whose Condition is 0 or 1.
            where_condition_con = " AND ( [Archive] = 0 AND [Decease] = 0 AND [prospect] =0 AND ([Condition]=0 or [Condition]=1))"

            OpenSV("Qry_Alert_CarePlus_Load")

            For i = 0 To MaxRowSV
                localcompliance_id = ViewSV("Compliance_id", i)
                localevent_id = ViewSV("Events_id", i)
                localAlert_days = ViewSV("Alert_Days", i)
                localDisplay_Alert = ViewSV("Display_Alert", i)
                ' The look-ahead has no lower bound, so records whose date has already passed are
                ' counted too. With Alert_Days of 14, everything dated up to 14 days from now is
                ' included.
                localNextDueDate = DateAdd("d", localAlert_days, Now)
                localNextDueDate = DB_Date_Format(localNextDueDate)
                ' The date is inserted as a #-delimited literal after DB_Date_Format. The query
                ' reuses SV2, while SV keeps the settings for the next pass of the loop.
                OpenSV2("SELECT * FROM Qry_Alert_Careplus WHERE [compliance_id]=" & localcompliance_id & " AND [event_id] =" & localevent_id & " AND [event_date] <=#" & localNextDueDate & "# " & where_condition_con & ";")
                If MaxRowSV2 > -1 Then
                    CarePlus_Alerts_Active_Total = CarePlus_Alerts_Active_Total + MaxRowSV2 + 1
                    ' The last-row index plus one is the record count. The row also carries the
                    ' "compliance\event" label from the first match, the two ids, the days and
                    ' Display_Alert.
                    Date_Alert_Displays.Rows.Add(ViewSV2("compliance", 0) & "\" & ViewSV2("event", 0), MaxRowSV2 + 1, localcompliance_id, localevent_id, localAlert_days, localDisplay_Alert)
                    Found_data = -1
                End If
            Next
        Catch ex As Exception
            ' Errors are logged under "Alert Collect Child Safe", and rows added so far remain.
            Dim localError_Description As String
            localError_Description = ""
            Error_Control.err("Alert Collect Child Safe", ex, localError_Description, 0)
        End Try

    End Sub

#End Region
#Region "Asset Alert"
    ''' <summary>
    ''' Applies the same look-ahead count to assets: for each category, items whose compliance date
    ''' is on or before today plus Alert_days. This routine has no Try block, so a database error
    ''' reaches the caller.
    ''' </summary>
    Public Sub Collect_Asset_Alerts(ByRef Found_data As Integer, ByRef Asset_Alert_Displays As DataGridView)
        Dim localCategory_ID, localAlert_days As Integer

        Dim localAlertDate As String
        Asset_Alerts_Active_Total = 0
        OpenSV("Tbl_Alerts_Asset")
        For i = 0 To MaxRowSV
            localCategory_ID = ViewSV("category_id", i)
            localAlert_days = ViewSV("Alert_days", i)
            ' For example, Alert_days of 30 counts every item in the category dated up to 30 days
            ' from now, including past dates.
            localAlertDate = DateAdd("d", localAlert_days, Now)
            localAlertDate = DB_Date_Format(localAlertDate)
            OpenSV2("SELECT * FROM Qry_Asset_Alert_Find WHERE [category_id]=" & localCategory_ID & " AND [compliance] <=#" & localAlertDate & "#;")
            If MaxRowSV2 > -1 Then
                Asset_Alerts_Active_Total = Asset_Alerts_Active_Total + MaxRowSV2 + 1
                ' The label comes from the first matched row's category. The id and days are kept
                ' in the row.
                Asset_Alert_Displays.Rows.Add(ViewSV2("Category", 0), MaxRowSV2 + 1, localCategory_ID, localAlert_days)
                Found_data = -1
            End If
        Next
    End Sub

#End Region
#Region "Date Alert"
    ''' <summary>
    ''' Counts upcoming yearly dates from three sources: birthdays, individual dates and family
    ''' dates. Each search compares month*100+day of the stored date with the keys from
    ''' Get_Alert_Dates, so the year is ignored and each date recurs every year.
    ''' </summary>
    Public Sub Collect_Date_Alerts(ByRef Found_data As Integer, ByRef Date_Alert_Displays As DataGridView)
        Dim localAlertDate As String
        Dim localdateid As Integer
        Dim sql, localCurrent_date, Alert_Condition_Filter As String
        Dim local_days As Integer
        Dim Date_Description As String
        Try
            localCurrent_date = Todays_Date()
            Date_Alerts_Active_Total = 0
            Alert_Condition_Filter = ""
            ' Only row 0 of the birthday settings is used. Create_Alert_Filters reads row 0 of SV,
            ' so it must run before SV is reopened with the birthday query.
            OpenSV("Tbl_Alerts_Birthday")
            If MaxRowSV > -1 Then
                local_days = ViewSV("days", 0)
                Create_Alert_Filters(Alert_Condition_Filter)
                Get_Alert_Dates(local_days, localCurrent_date, Sort_Date_From, Sort_Date_To)
                ' When the window stays within one year, a key must lie between the two bounds.
                ' When the window crosses the new year, for example with keys 1220 and 105, no key
                ' can satisfy both, so the test becomes "at or after the first bound, or at or
                ' before the second".
                If Val(Sort_Date_From) < Sort_Date_To Then
                    sql = "SELECT * From [Qry_Alert_BirthDate] Where ([birthdate] is not null) AND (((month([birthdate])*100)+ day([birthdate]))>=" & Sort_Date_From & " AND ((month([birthdate])*100)+ day([birthdate]))<=" & Sort_Date_To & ")" & Alert_Condition_Filter & ";"
                Else
                    sql = "SELECT * From [Qry_Alert_BirthDate] Where ([birthdate] is not null) AND (((month([birthdate])*100)+ day([birthdate]))>=" & Sort_Date_From & " OR ((month([birthdate])*100)+ day([birthdate]))<=" & Sort_Date_To & ")" & Alert_Condition_Filter & ";"
                End If
                OpenSV(sql)
                If MaxRowSV > -1 Then
                    Date_Alerts_Active_Total = Date_Alerts_Active_Total + MaxRowSV + 1
                    ' The third cell is a source code: 1 for birthday, 2 for individual date, 3
                    ' for family date. The fourth cell is the date id, which is 0 for birthdays.
                    Date_Alert_Displays.Rows.Add("Birth Date", MaxRowSV + 1, 1, 0)
                    Found_data = -1
                End If
            End If
            ' SV holds the individual date settings for the whole loop while each search runs in
            ' SV2. This matters because the days value and Create_Alert_Filters read row i of SV.
            OpenSV("Tbl_Alerts_In_Date")
            Dim localdateiddescription, Extra_Field_Name As String
            For i = 0 To MaxRowSV
                local_days = ViewSV("days", i)
                localdateid = ViewSV("in_date_id", i)
                ' Passing i takes the filter flags from this setting's own row rather than row 0.
                Create_Alert_Filters(Alert_Condition_Filter, i)
                Get_Alert_Dates(local_days, localCurrent_date, Sort_Date_From, Sort_Date_To)
                If Val(Sort_Date_From) < Sort_Date_To Then
                    sql = "SELECT * From [Qry_Alert_Individual_Date] Where ([in_date_id]=" & localdateid & ") AND ([in_Date] is not null) AND (((month([in_Date])*100)+ day([in_Date]))>=" & Sort_Date_From & " AND ((month([in_Date])*100)+ day([in_Date]))<=" & Sort_Date_To & ")" & Alert_Condition_Filter & ";"
                Else
                    sql = "SELECT * From [Qry_Alert_Individual_Date] Where ([in_date_id]=" & localdateid & ") AND ([in_Date] is not null) AND (((month([in_Date])*100)+ day([in_Date]))>=" & Sort_Date_From & " OR ((month([in_Date])*100)+ day([in_Date]))<=" & Sort_Date_To & ")" & Alert_Condition_Filter & ";"
                End If
                OpenSV2(sql)
                If MaxRowSV2 > -1 Then
                    Date_Alerts_Active_Total = Date_Alerts_Active_Total + MaxRowSV2 + 1
                    Date_Alert_Displays.Rows.Add(ViewSV2("Date_Description", 0), MaxRowSV2 + 1, 2, localdateid)
                    Found_data = -1
                End If
            Next
            ' Family dates follow the same pattern, with SV on the family settings and each search
            ' in SV2, and source code 3.
            OpenSV("Tbl_Alerts_Family_Date")
            For i = 0 To MaxRowSV
                local_days = ViewSV("days", i)
                localdateid = ViewSV("family_date_id", i)
                Create_Alert_Filters(Alert_Condition_Filter, i)
                Get_Alert_Dates(local_days, localCurrent_date, Sort_Date_From, Sort_Date_To)
                If Val(Sort_Date_From) < Sort_Date_To Then
                    sql = "SELECT * From [Qry_Alert_Family_Date] Where ([Family_date_id]=" & localdateid & ") AND ([Family_date] is not null) AND (((month([Family_date])*100)+ day([Family_date]))>=" & Sort_Date_From & " AND ((month([Family_date])*100)+ day([Family_date]))<=" & Sort_Date_To & ")" & Alert_Condition_Filter & ";"
                Else
                    sql = "SELECT * From [Qry_Alert_Family_Date] Where ([Family_date_id]=" & localdateid & ") AND ([Family_date] is not null) AND (((month([Family_date])*100)+ day([Family_date]))>=" & Sort_Date_From & " OR ((month([Family_date])*100)+ day([Family_date]))<=" & Sort_Date_To & ")" & Alert_Condition_Filter & ";"
                End If
                OpenSV2(sql)
                If MaxRowSV2 > -1 Then
                    Date_Alerts_Active_Total = Date_Alerts_Active_Total + MaxRowSV2 + 1
                    Date_Alert_Displays.Rows.Add(ViewSV2("Date_Description", 0), MaxRowSV2 + 1, 3, localdateid)
                    Found_data = -1
                End If
            Next
        Catch ex As Exception
            ' Errors are logged under "Alert Collect Date". Totals and rows from the sources
            ' already processed remain.
            Dim localError_Description As String
            localError_Description = ""
            Error_Control.err("Alert Collect Date", ex, localError_Description, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Turns a look-ahead window into two numeric keys. The end is Current_Date plus
    ''' Days_Look_Ahead. Both dates pass through Date_Short_Time, Correct_Date_Order and
    ''' DB_Date_Format, and each key is its first two characters times 100 plus characters 4 and 5.
    ''' A formatted date beginning "12/20" gives 1220.
    ''' </summary>
    Public Sub Get_Alert_Dates(Days_Look_Ahead As Integer, Current_Date As String, ByRef Sort_Date_From As String, ByRef Sort_Date_To As String)
        Dim Date_From, Date_To As String, FromDate, ToDate As Integer
        Dim FromMonth, ToMonth As Integer
        ' DateAdd is given the date as a string and returns a date that is stored back into a
        ' string.
        Date_To = DateAdd("d", Days_Look_Ahead, Current_Date)
        Date_From = Date_Short_Time(Current_Date)
        Date_To = Date_Short_Time(Date_To)
        Correct_Date_Order(Date_From, Date_To)
        Date_From = DB_Date_Format(Date_From)
        Date_To = DB_Date_Format(Date_To)
        ' Val reads only the digits at those positions, so the key depends entirely on the layout
        ' DB_Date_Format produces.
        FromDate = Val(Left1(Date_From, 2))
        ToDate = Val(Left1(Date_To, 2))
        FromMonth = Val(Mid1(Date_From, 4, 2))
        ToMonth = Val(Mid1(Date_To, 4, 2))
        ' The keys are returned as strings and are placed straight into the SQL text by
        ' Collect_Date_Alerts.
        Sort_Date_From = CStr((FromDate * 100) + FromMonth)
        Sort_Date_To = CStr((ToDate * 100) + ToMonth)
    End Sub

    ''' <summary>
    ''' Flags are read from row x of whatever SV holds at the call, row 0 unless the caller names
    ''' another. Callers must call this while SV still has the alert settings table open, before
    ''' any OpenSV replaces it.
    ''' </summary>
    Public Sub Create_Alert_Filters(ByRef Conditional_Filter As String, Optional x As Integer = 0)
        ' Builds " AND ((individual terms) AND (family terms))". Each flag equal to 1 adds one OR
        ' term, and the first term has no leading OR.
        Dim Field_Name_Contact As String
        Dim In_Active, In_Privacy, In_Prospect, In_Archive, In_Contacts, In_Deceased, Fam_Active, Fam_Privacy, Fam_Prospect, Fam_Archive As Integer
        In_Active = ViewSV("In_Active", x)
        In_Privacy = ViewSV("In_Privacy", x)
        In_Prospect = ViewSV("In_Prospect", x)
        In_Archive = ViewSV("In_Archive", x)
        In_Contacts = ViewSV("In_Contacts", x)
        In_Deceased = ViewSV("In_Deceased", x)
        Fam_Active = ViewSV("Fam_Active", x)
        Fam_Privacy = ViewSV("Fam_Privacy", x)
        Fam_Prospect = ViewSV("Fam_Prospect", x)
        Fam_Archive = ViewSV("Fam_Archive", x)
        Dim individuals As String = ""
        Dim LocalConditionFilter1 As String
        Dim LocalConditionFilter2 As String
        ' Individual flags each test their own yes/no column. With In_Active and In_Contacts set,
        ' the group is "([active]=1 OR [contact]=1)".
        If In_Active = 1 Then
            If Len(individuals) = 0 Then
                individuals = individuals & "[active]=1"
            Else
                individuals = individuals & " OR [active]=1"
            End If
        End If
        If In_Privacy = 1 Then
            If Len(individuals) = 0 Then
                individuals = individuals & "[privacy]=1"
            Else
                individuals = individuals & " OR [privacy]=1"
            End If
        End If
        If In_Prospect = 1 Then
            If Len(individuals) = 0 Then
                individuals = individuals & "[prospect]=1"
            Else
                individuals = individuals & " OR [prospect]=1"
            End If
        End If
        If In_Archive = 1 Then
            If Len(individuals) = 0 Then
                individuals = individuals & "[archive]=1"
            Else
                individuals = individuals & " OR [archive]=1"
            End If
        End If
        If In_Contacts = 1 Then
            If Len(individuals) = 0 Then
                individuals = individuals & "[contact]=1"
            Else
                individuals = individuals & " OR [contact]=1"
            End If
        End If
        If In_Deceased = 1 Then
            If Len(individuals) = 0 Then
                individuals = individuals & "[decease]=1"
            Else
                individuals = individuals & " OR [decease]=1"
            End If
        End If
        ' The individual terms are bracketed so that their ORs do not mix with the AND that joins
        ' them to the family terms.
        individuals = "(" & individuals & ")"
        Dim families As String = ""
        ' Fam_Active through Fam_Archive map to [condition] values 0, 1, 2 and 3. With Fam_Active
        ' and Fam_Prospect set, the group is "([condition]=0 OR [condition]=2)".
        If Fam_Active = 1 Then
            If Len(families) = 0 Then
                families = families & "[condition]=0"
            Else
                families = families & " OR [condition]=0"
            End If
        End If
        If Fam_Privacy = 1 Then
            If Len(families) = 0 Then
                families = families & "[condition]=1"
            Else
                families = families & " OR [condition]=1"
            End If
        End If
        If Fam_Prospect = 1 Then
            If Len(families) = 0 Then
                families = families & "[condition]=2"
            Else
                families = families & " OR [condition]=2"
            End If
        End If
        If Fam_Archive = 1 Then
            If Len(families) = 0 Then
                families = families & "[condition]=3"
            Else
                families = families & " OR [condition]=3"
            End If
        End If
        families = "(" & families & ")"
        ' The leading " AND" lets the result be appended directly after the date test in the alert
        ' queries.
        Conditional_Filter = " AND (" & individuals & " AND " & families & ")"
    End Sub
#End Region
#Region "Routine to Alert of Active Events on Dashbaord View where Conflicts Do Not Exist"

    ''' <summary>
    ''' Dashboard counterpart of Collect_Venue_Booking_Alerts. For each project in Tbl_Alert_Venue
    ''' it selects the project in the hidden combo and lets Dashboard_Alert_Find_Conflict_Totals add
    ''' one detail row per conflicting booking. It keeps no totals and sets no found flag.
    ''' </summary>
    Public Sub Collect_DashBoard_Venue_Alerts(Conflict_Grid As DataGridView, Btn_Conflict As Button)
        Dim Venue_Project_Name() As String, Alert_results As Object, localID, I, J As Integer, Temp_Venue() As Object, UsedBefore, Venue_at_Least_One As Integer
        Try
            ' Row autosizing stays off while rows are added and is switched back on by
            ' Dashboard_Alert_Find_Conflict_Totals. Columns 4 and 1 wrap because rooms and pattern
            ' dates are split across lines.
            Conflict_Grid.Rows.Clear()
            Conflict_Grid.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
            Conflict_Grid.Columns(4).DefaultCellStyle.WrapMode = DataGridViewTriState.True
            Conflict_Grid.Columns(1).DefaultCellStyle.WrapMode = DataGridViewTriState.True
            Venue_at_Least_One = 0

            ' The combo is rebuilt here because Dashboard_Alert_Find_Conflict_Totals reads the
            ' project id from its selection.
            Startup_Background.Venue_Project.Items.Clear()

            OpenSV("Qry_Venue_Load_Project")
            OpenSV2("Tbl_Alert_Venue")

            ReDim Temp_Venue(0 To MaxRowSV2)
            ReDim Venue_Project_Name(0 To MaxRowSV2)
            For X = 0 To MaxRowSV2
                Temp_Venue(X) = ViewSV2("Venue_project_id", X)
                Alert_results = DataRow_Retrieve_Data.LRow("Venue_project_id=" & Temp_Venue(X))
                If Alert_results.length > 0 Then
                    Venue_Project_Name(X) = DB_Common.Vrow(Alert_results(0)("Venue_project_Name"))
                End If

            Next
            Dim localPID As Integer
            For I = 0 To UBound(Temp_Venue)
                localPID = Temp_Venue(I)
                If Venue_at_Least_One = 0 Then
                    Venue_at_Least_One = -1
                    OpenSV("Qry_Venue_Load_Project")
                    For J = 0 To MaxRowSV
                        Common_Combobox.ComboBuild(Startup_Background.Venue_Project, ViewSV("Venue_project_Name", J), ViewSV("Venue_project_id", J))
                    Next
                End If
                For J = 0 To Startup_Background.Venue_Project.Items.Count - 1
                    If Common_Combobox.ComboItemD(Startup_Background.Venue_Project, J) = localPID Then
                        Startup_Background.Venue_Project.SelectedIndex = J
                        Dashboard_Alert_Find_Conflict_Totals(Conflict_Grid, Btn_Conflict)
                        Exit For
                    End If
                Next
            Next
            ' With no conflicting bookings, the button and grid are disabled and the grid is
            ' greyed, as in the reminder grid.
            If Conflict_Grid.Rows.Count = 0 Then
                Btn_Conflict.Enabled = False
                Conflict_Grid.Enabled = False
                Conflict_Grid.EnableHeadersVisualStyles = False
                Conflict_Grid.ColumnHeadersDefaultCellStyle.BackColor = Color.LightGray
                Conflict_Grid.ColumnHeadersDefaultCellStyle.ForeColor = Color.Gray
                Conflict_Grid.BackgroundColor = Color.LightGray
            End If
        Catch ex As Exception
            Dim localErrorstring As String = ""
            Error_Control.err("Venue Startup Dashboard Conflicts", ex, localErrorstring, 0)
        End Try
    End Sub
    ''' <summary>
    ''' For each booking of the selected project, runs the same conflict analysis as
    ''' Alert_Find_Conflict_Totals. When Global_listbox has entries, it adds a detail row describing
    ''' the booking and its conflicts.
    ''' </summary>
    Public Sub Dashboard_Alert_Find_Conflict_Totals(Conflict_Grid As DataGridView, Btn_Conflict As Button)

        Dim localVenue_Project_ID As Integer
        Dim localVenue_Project_Name, localVenue_Project_Group_Name, localEvent, localDetail As String
        Dim localrowcount As Integer
        Dim orderby As String
        Try
            ' Called with -1 to read the selected item's id, so Collect_DashBoard_Venue_Alerts
            ' must set SelectedIndex first.
            localVenue_Project_ID = Common_Combobox.ComboItemD(Startup_Background.Venue_Project, -1)
            localVenue_Project_Name = ""
            localVenue_Project_Group_Name = ""
            orderby = " ORDER BY [Created] ASC"

            Dim Reminder_Reminder_Start_Time, Reminder_Reminder_Finish_Time As String
            OpenSE("SELECT * FROM [Qry_Venue_Load_Records] WHERE [Venue_Project_ID] =" & localVenue_Project_ID & orderby & ";")
            OpenSE2("SELECT * FROM [Tbl_Venue_Booking_Room] WHERE [Venue_Project_ID] =" & localVenue_Project_ID & ";")
            OpenSE3("SELECT * FROM [Tbl_Venue_Booking_Exclusion] WHERE [Venue_Project_ID] =" & localVenue_Project_ID & ";")
            Dim localReminder As Integer
            Dim localReminder_Reminder As String = ""
            For X = 0 To MaxRowSE
                ' The reminder label follows the same rule as in Add_Reminder_Data: 1 gives "1
                ' day", 5 gives "5 days", and 0 leaves it empty.
                localReminder = ViewSE("Alert_Reminder", X)
                'Define Reminder Heading
                localReminder_Reminder = ""
                If localReminder > 0 Then
                    If localReminder = 1 Then
                        localReminder_Reminder = localReminder & " day"
                    Else
                        localReminder_Reminder = localReminder & " days"
                    End If
                End If
                ' Controls are cleared before each booking is loaded so that rooms, week flags and
                ' exclusions from the previous booking do not affect this analysis.
                For j = 0 To Startup_Background.Room_list.Items.Count - 1
                    Startup_Background.Room_list.SetItemChecked(j, False)
                Next
                Startup_Background.Bk1.Checked = False
                Startup_Background.Bk2.Checked = False
                Startup_Background.Bk3.Checked = False
                Startup_Background.Bk4.Checked = False
                Startup_Background.Bk5.Checked = False
                Startup_Background.Exclusion_Dates.Rows.Clear()

                Dim localbookingid As Integer = ViewSE("Booking_ID", X)
                Dim localbookingtype As Integer = ViewSE("Booking_Type", X)
                ' Start, end date and finish are loaded as in Alert_Find_Conflict_Totals, and
                ' Booking_Period is rebuilt from Debuct_Time's hour and minute.
                Startup_Background.Booking_Date.Value = CDate(ViewSE("Booking_Start", X))
                Startup_Background.Booking_Date_to.Value = CDate(ViewSE("Booking1_Date_To", X))
                Startup_Background.Booking_Time.Value = Startup_Background.Booking_Date.Value
                Startup_Background.Booking_Period.Value = CDate(ViewSE("Booking_Finish", X))
                Dim Localhour, Localminute As Integer

                Venue_Booking_Module.Debuct_Time(Startup_Background.Booking_Period, Startup_Background.Booking_Time, Localhour, Localminute)
                Startup_Background.Booking_Period.Value = New Date(Startup_Background.Booking_Period.Value.Year, Startup_Background.Booking_Period.Value.Month, Startup_Background.Booking_Period.Value.Day, Localhour, Localminute, 0)
                If localbookingtype = 2 Then
                    Startup_Background.Bk1.Checked = CBool(ViewSE("Pattern_1", X))
                    Startup_Background.Bk2.Checked = CBool(ViewSE("Pattern_2", X))
                    Startup_Background.Bk3.Checked = CBool(ViewSE("Pattern_3", X))
                    Startup_Background.Bk4.Checked = CBool(ViewSE("Pattern_4", X))
                    Startup_Background.Bk5.Checked = CBool(ViewSE("Pattern_5", X))
                    Startup_Background.Pattern_Available_Day.SelectedIndex = CInt(ViewSE("Pattern_Day", X))
                End If
                If localbookingtype = 3 Then
                    Startup_Background.Pattern2_Week.SelectedIndex = ViewSE("Pattern2_Week", X)
                    Startup_Background.Pattern2_Day.SelectedIndex = ViewSE("Pattern2_Day", X)
                    Startup_Background.Pattern2_Start.Value = ViewSE("Pattern2_Date_Start", X)
                    Startup_Background.Pattern2_Finish.Value = ViewSE("Pattern2_Date_Finish", X)
                End If
                Dim mySelectedRow() As System.Data.DataRow
                Dim localroomid As Integer

                mySelectedRow = Dtset_S_E2.Tables(0).Select("Booking_ID =" & localbookingid)

                For I As Integer = 0 To mySelectedRow.Length - 1

                    localroomid = Mrow(mySelectedRow(I), "Room_id")
                    For j = 0 To Startup_Background.Room_list.Items.Count - 1
                        If localroomid = ListItemD(Startup_Background.Room_list, j) Then
                            Startup_Background.Room_list.SetItemChecked(j, True)
                            Exit For
                        End If
                    Next
                Next
                mySelectedRow = Dtset_S_E3.Tables(0).Select("Booking_ID =" & localbookingid)

                For Each Exclusion_Row As System.Data.DataRow In mySelectedRow
                    Startup_Background.Exclusion_Dates.Rows.Add(Date_Short_Time(Mrow(Exclusion_Row, "Start_Date")), Date_Short_Time(Mrow(Exclusion_Row, "Finish_Date")))
                Next

                Dim localExisting_Booking_ID As Integer

                localExisting_Booking_ID = localbookingid
                If localbookingtype = 1 Then Startup_Background.Date_Book.Checked = True
                If localbookingtype = 2 Then Startup_Background.Pattern_Book1.Checked = True
                If localbookingtype = 3 Then Startup_Background.Pattern_Book2.Checked = True

                Dim localBookTypeSearch As Integer

                If Startup_Background.Date_Book.Checked Then localBookTypeSearch = 1
                If Startup_Background.Pattern_Book1.Checked Then localBookTypeSearch = 2
                If Startup_Background.Pattern_Book2.Checked Then localBookTypeSearch = 3

                Conflict_Booking_Search_Active = -1
                Conflict_Share_Analysis_Date_Time = -1
                ' The analysis result is read only through Global_listbox below, so the row is
                ' built from the controls as they stand after the call.
                Venue_Booking_Module.Analysis_of_Booking(Startup_Background.Booking_Date, Startup_Background.Booking_Date_to, Startup_Background.Booking_Time, Startup_Background.Booking_Period, localBookTypeSearch, Startup_Background.Bk1, Startup_Background.Bk2, Startup_Background.Bk3, Startup_Background.Bk4, Startup_Background.Bk5, Startup_Background.Pattern_Available_Day, Startup_Background.Room_list, Startup_Background.Exclusion_Dates, localExisting_Booking_ID, Startup_Background.Pattern2_Week.SelectedIndex, Startup_Background.Pattern2_Day.SelectedIndex, Startup_Background.Pattern2_Start.Value, Startup_Background.Pattern2_Finish.Value, localVenue_Project_ID)

                ' A row is added only when at least one conflict entry exists.
                If Global_listbox.Items.Count > 0 Then
                    Reminder_Reminder_Start_Time = Startup_Background.Booking_Date.Value.ToString("hh:mm tt")
                    ' The finish time is worked out by Finished_Time_Work_Out from the start value
                    ' and the rebuilt Booking_Period.
                    Reminder_Reminder_Finish_Time = Venue_Booking_Module.Finished_Time_Work_Out(Startup_Background.Booking_Date.Value, Startup_Background.Booking_Period.Value)

                    ' localVenue_Project_Name holds the booking's date text. It is built as in
                    ' Add_Reminder_Data, but from the control values rather than the database row.
                    If localbookingtype = 1 Then
                        localVenue_Project_Name = Startup_Background.Booking_Date.Value.ToLongDateString
                    End If
                    ' Ticked week boxes become "1st,", "2nd," and so on. The last comma is
                    ' trimmed, so boxes 2 and 4 with day index 5 read "2nd,4th Friday of every
                    ' Month".
                    If localbookingtype = 2 Then
                        Dim Weeks As String
                        Weeks = ""
                        If Startup_Background.Bk1.Checked Then
                            Weeks = Weeks & "1st,"
                        End If
                        If Startup_Background.Bk2.Checked Then
                            Weeks = Weeks & "2nd,"
                        End If
                        If Startup_Background.Bk3.Checked Then
                            Weeks = Weeks & "3rd,"
                        End If
                        If Startup_Background.Bk4.Checked Then
                            Weeks = Weeks & "4th,"
                        End If
                        If Startup_Background.Bk5.Checked Then
                            Weeks = Weeks & "5th,"
                        End If
                        If Len(Weeks) > 0 Then
                            Weeks = Left1(Weeks, Len(Weeks) - 1)
                        End If
                        Dim Days As String
                        Days = ""
                        Select Case Startup_Background.Pattern_Available_Day.SelectedIndex
                            Case Is = 0
                                Days = " Sunday"
                            Case Is = 1
                                Days = " Monday"
                            Case Is = 2
                                Days = " Tuesday"
                            Case Is = 3
                                Days = " Wednesday"
                            Case Is = 4
                                Days = " Thursday"
                            Case Is = 5
                                Days = " Friday"
                            Case Is = 6
                                Days = " Saturday"
                        End Select

                        localVenue_Project_Name = Weeks & Days & " of every Month"
                    End If
                    ' Type 3 text uses the same week and day wording as Add_Reminder_Data, with
                    ' the pattern's start and finish dates on a second line.
                    If localbookingtype = 3 Then
                        Dim P2_week, P2_day As Integer
                        P2_week = Startup_Background.Pattern2_Week.SelectedIndex
                        P2_day = Startup_Background.Pattern2_Day.SelectedIndex
                        Dim P_Week, P_Day As String
                        Dim P2_strDateStart, P2_strDateFinish As String
                        P_Week = ""
                        Select Case P2_week
                            Case Is = 0
                                P_Week = "Week"
                            Case Is = 1
                                P_Week = "2nd Week"
                            Case Is = 2
                                P_Week = "3rd Week"
                            Case Is = 3
                                P_Week = "4th Week"
                        End Select
                        P_Day = ""
                        Select Case P2_day
                            Case Is = 0
                                P_Day = "Sunday"
                            Case Is = 1
                                P_Day = "Monday"
                            Case Is = 2
                                P_Day = "Tuesday"
                            Case Is = 3
                                P_Day = "Wednesday"
                            Case Is = 4
                                P_Day = "Thursday"
                            Case Is = 5
                                P_Day = "Friday"
                            Case Is = 6
                                P_Day = "Saturday"
                        End Select
                        P2_strDateStart = Date_Short_Time(CStr(Startup_Background.Pattern2_Start.Value))
                        P2_strDateFinish = Date_Short_Time(CStr(Startup_Background.Pattern2_Finish.Value))
                        localVenue_Project_Name = "Every " & P_Week & " on " & P_Day & Carriage_R & "From " & P2_strDateStart & " to " & P2_strDateFinish
                    End If
                    ' The first cell is the number of conflict entries found for this booking.
                    localrowcount = Global_listbox.Items.Count
                    localEvent = ViewSE("Event", X)
                    localDetail = ""

                    ' Rooms are taken from the ticked Room_list items and joined one per line, so
                    ' the cell shows exactly the rooms used in the analysis.
                    For Each itm11 In Startup_Background.Room_list.CheckedItems
                        Dim J11 As Integer = Startup_Background.Room_list.Items.IndexOf(itm11)

                        If Len(localDetail) > 0 Then
                            localDetail = localDetail & Carriage_R & Startup_Background.Room_list.Items(J11).ToString
                        Else
                            localDetail = Startup_Background.Room_list.Items(J11).ToString
                        End If
                    Next

                    Dim E As String
                    E = ""
                    ' Every Global_listbox entry is followed by a comma, so entries A and B give
                    ' "A,B,".
                    For I As Integer = 0 To Global_listbox.Items.Count - 1
                        E = E & Global_listbox.Items(I).ToString & ","
                    Next
                    ' Cell order: conflict count, date text, start, finish, rooms, event, booking
                    ' id, conflict list, reminder label, project id.
                    Conflict_Grid.Rows.Add(localrowcount, localVenue_Project_Name, Reminder_Reminder_Start_Time, Reminder_Reminder_Finish_Time, localDetail, localEvent, localbookingid, E, localReminder_Reminder, localVenue_Project_ID)
                End If
            Next
            ' Autosizing is switched on after this project's rows. Each later project's call sets
            ' it again, and CursorFree runs only when no exception occurred.
            Conflict_Grid.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
            CommonSub.CursorFree()

        Catch ex As Exception
            ' Errors are logged under "Venue Dashboard Conflicts", and rows already added for this
            ' project remain in the grid.
            Dim localErrorstring As String
            localErrorstring = ""
            Error_Control.err("Venue Dashboard Conflicts", ex, localErrorstring, 0)
            Exit Sub
        End Try
    End Sub
#End Region
End Module
