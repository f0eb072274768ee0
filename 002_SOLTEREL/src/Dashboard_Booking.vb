' Builds the venue booking page of the form. load_Venue reads the rooms, fixed bookings and
' pattern bookings of the project in Venue_Booking_Project_Id, and turns each booking into one
' Booking_Grid row per date it falls on inside the Booking_Date_From to Booking_Date_to window,
' adding each such date to a per-room tally in Room_Grid. Fixed bookings (type 1) are filtered by
' date in the query and then walked day by day; type 2 patterns are walked day by day across the
' window and kept by weekday and week of month; type 3 patterns step from their own start date in
' multiples of seven days. Every pattern date passes through Check_Pattern_DB_Exclusion before it
' is shown. After sorting, counts per booking type fill Booking_Type_Grid, whose five rows
' Setup_Booking adds and load_Venue writes into by row index, and Turn_off_on_Venue clears
' selections and switches the grids by whether they hold rows.
Partial Public Class Dashboard
    Inherits System.Windows.Forms.Form

    Public Sub load_Venue()
        Dim Pattern_Race_Holiday As Integer
        Dim Count_exclude As Integer
        ' When form_active is 0 the method returns at once, leaving both grids exactly as they
        ' were.
        If form_active = 0 Then
            Exit Sub
        End If

        Dim Start_time As String
        Dim Room_block As Integer
        Dim Count_event As Integer
        Dim Room_names As String
        Dim Start_date As Date
        Dim Finish_Date As Date

        Dim sort_a As String
        Dim sort_b As String
        Dim sort_c As String
        Dim sort_d As String
        Dim sort_e As String
        Dim sort_f As String
        Dim sort_i As String
        Dim sort_j As String
        Dim sort_k As String
        Dim sort_l As String
        Dim sort_m As String
        Dim sort_n As String
        Dim sort_o As String
        Dim date_m As Date

        Dim Booking_id As Integer

        Dim i As Integer
        Dim find_id As Integer

        Dim days_to_next As Integer
        Dim Alert_days As Integer
        Dim Pattern_date As Date
        Dim Pattern_week_number As Integer

        Dim start_day As Object
        Dim last_day As Object

        Dim limit_date1 As Date
        Dim limit_date2 As Date
        Dim sort_alert As String

        Try
            CursorBusy()
            ' Both grids are cleared on every call, so a reload never stacks rows or room counts
            ' from an earlier window.
            Booking_Grid.Rows.Clear()
            Room_Grid.Rows.Clear()

            ' Load Room list

            OpenSV("SELECT * FROM [qry_Venue_Load_Room] WHERE [Venue_Project_Id]=" & Venue_Booking_Project_Id & ";")

            For i = 0 To MaxRowSV
                ' Each room row holds the name in column 0, a count that starts at 0 in column 1,
                ' and the Room_Id in column 2. Later steps find a room by matching column 2 and
                ' add to column 1.
                Room_Grid.Rows.Add(ViewSV("Room_Name", i), 0, ViewSV("Room_Id", i))
            Next
            Application.DoEvents()

            ' Only year, month and day are kept, so both window ends are midnight and can be
            ' compared with the midnight day values built later for each booking.
            Dim Cell_Date_From = New DateTime(Booking_Date_From.Value.Year, Booking_Date_From.Value.Month, Booking_Date_From.Value.Day)
            Dim Cell_Date_to = New DateTime(Booking_Date_to.Value.Year, Booking_Date_to.Value.Month, Booking_Date_to.Value.Day)


            ' Row auto-sizing stays off while rows are added and is set back to AllCells after the
            ' sort, so rows are measured once at the end. Columns 1 (start time) and 4 (room
            ' names, one per line) wrap.
            Booking_Grid.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
            Booking_Grid.Columns(4).DefaultCellStyle.WrapMode = DataGridViewTriState.True
            Booking_Grid.Columns(1).DefaultCellStyle.WrapMode = DataGridViewTriState.True

            sort_a = ""
            sort_b = ""
            sort_c = ""
            sort_d = ""
            sort_e = ""
            sort_f = ""
            sort_i = ""
            sort_j = ""
            sort_m = ""
            sort_n = ""
            sort_o = ""
            sort_k = ""
            sort_l = ""

            ' sort_k and sort_l start empty and are read afterwards as the lower and upper bounds
            ' of the window in sort_alert.
            Fix_Venue_Find_Date(Booking_Date_From, Booking_Date_to, sort_k, sort_l)

            ' A fixed booking is loaded only when its start or its Booking1_Date_To falls inside
            ' the chosen window, with both ends inclusive, or when it spans the window.
            sort_alert = " AND (([Booking_Start]>= #" & sort_k & "# AND [Booking_Start]<=  #" & sort_l & "#) OR ([Booking1_Date_To]>= #" & sort_k & "# AND [Booking1_Date_To]<=  #" & sort_l & "#) OR ([Booking_Start]<= #" & sort_k & "# AND [Booking1_Date_To]>= #" & sort_l & "#))"

            ' The room rows and the administrator setup are opened before the booking query,
            ' because both loops below look up rooms by Booking_ID and administrator names by
            ' Administrator_id for each booking.
            OpenSV2("SELECT * FROM [Qry_Venue_Load_Records_Room] WHERE [Venue_Project_id] = " & Venue_Booking_Project_Id & ";")
            OpenSV4("Tbl_Venue_Administrator_Setup")
            OpenSV("SELECT * FROM [Qry_Venue_Load_Records] WHERE [Booking_Type] = 1 AND [Venue_Project_ID] =" & Venue_Booking_Project_Id & sort_alert & ";")

            Dim Reminder As String = ""
            For i = 0 To MaxRowSV

                Booking_id = ViewSV("Booking_ID", i)
                sort_c = ViewSV("Event", i)
                ' The reminder text takes the day count with its plural: 1 gives "1 day", 3 gives
                ' "3 days", and 0 or a negative value gives an empty text.
                Alert_days = ViewSV("Alert_Reminder", i)

                If Alert_days > 0 Then
                    If Alert_days = 1 Then
                        Reminder = Alert_days & " day"
                    Else
                        Reminder = Alert_days & " days"
                    End If
                Else
                    Reminder = ""
                End If

                Room_names = ""
                Dim row_search As DataRow()
                ' All room names of the booking are joined with Carriage_R between them; a booking
                ' with no room rows gets an empty name.
                row_search = Dtset_S_V2.Tables(0).Select("Booking_ID= " & Booking_id)
                For Each Line_row As DataRow In row_search
                    If Len(Room_names) > 0 Then
                        Room_names = Room_names & Carriage_R & Mrow(Line_row, "Room_Name")
                    Else
                        Room_names = Mrow(Line_row, "Room_Name")
                    End If
                Next

                Start_date = ViewSV("Booking_Start", i)
                sort_a = Start_date.ToString("yyyyMMddHHmm")
                Finish_Date = ViewSV("Booking_Finish", i)
                sort_b = Finish_Date.ToString("hh:mm tt")

                sort_e = ViewSV("Contact_Surname", i)
                sort_d = ViewSV("Contact_Given", i)
                sort_f = ""
                Dim adminr_id As Integer = ViewSV("Administrator_id", i)

                ' When no setup row has this Administrator_id, the administrator column stays
                ' empty.
                Dim RowAdiminstrator As Object = LRow4("Administrator_id=" & adminr_id)
                If RowAdiminstrator.length > 0 Then
                    sort_f = Vrow(RowAdiminstrator(0)("Administrator_name"))
                End If

                sort_i = Date_Short_Time(ViewSV("Created", i))

                If ViewSV("Booking_Type", i) = 1 Then
                    sort_j = "Fixed"
                Else
                    sort_j = "Pattern"
                End If

                sort_m = ViewSV("Contact_Phone", i)
                sort_n = ViewSV("Contact_Mobile", i)
                sort_o = ViewSV("Contact_Email", i)

                ' Both ends of the booking are cut to midnight and then clamped to the window.
                ' Example: a booking from day 3 to day 10 in a window of day 5 to day 11 starts at
                ' day 5 and ends at day 10.
                limit_date1 = New DateTime(Start_date.Year, Start_date.Month, Start_date.Day, 0, 0, 0)
                date_m = ViewSV("Booking1_Date_To", i)
                limit_date2 = New DateTime(date_m.Year, date_m.Month, date_m.Day, 0, 0, 0)

                If limit_date1 < Cell_Date_From Then
                    limit_date1 = Cell_Date_From
                End If

                If limit_date2 > Cell_Date_to Then
                    limit_date2 = Cell_Date_to
                End If

                ' For the example above the loop adds rows for days 5 through 10, so Count_event
                ' ends at 6. A booking whose clamped start is past its clamped end adds no rows
                ' and leaves Count_event at 0.
                Count_event = 0

                While limit_date1 <= limit_date2
                    Count_event = Count_event + 1
                    sort_a = limit_date1.ToString("yyyyMMddHHmm")

                    ' The 17 values fill the columns in order: display date, start time, finish
                    ' time, sort key, rooms, event, full name, administrator, created, type,
                    ' phone, mobile, email, surname, given name, Booking_id and reminder. The sort
                    ' key comes from limit_date1, which is midnight, so it ends in 0000 whatever
                    ' the start time.
                    Booking_Grid.Rows.Add(Sort_Venue_Date(limit_date1), Start_date.ToString("hh:mm tt"), sort_b, sort_a, Room_names, sort_c, sort_d & " " & sort_e, sort_f, sort_i, sort_j, sort_m, sort_n, sort_o, sort_e, sort_d, Booking_id, Reminder)
                    limit_date1 = limit_date1.AddDays(1)
                End While

                row_search = Dtset_S_V2.Tables(0).Select("Booking_ID= " & Booking_id)

                ' Each room of the booking gets Count_event added, once for every day row just
                ' made; a booking with two rooms over six days adds 6 to both rooms.
                For Each Line_row As DataRow In row_search
                    Room_block = Mrow(Line_row, "Room_ID")
                    For j As Integer = 0 To Room_Grid.Rows.Count - 1

                        If CInt(Room_Grid.Item(2, j).Value) = Room_block Then
                            Room_Grid.Item(1, j).Value = Val(Room_Grid.Item(1, j).Value) + Count_event
                        End If
                    Next

                Next

            Next

            ' READ PATTERN
            OpenSV("SELECT * FROM [Qry_Venue_Load_Records] WHERE ([Booking_Type] = 2 or [Booking_Type] = 3) AND [Venue_Project_ID] =" & Venue_Booking_Project_Id & ";")

            ' These rows now come from the pattern query, which has no date filter, so each
            ' pattern booking is expanded here against the window.
            For i = 0 To MaxRowSV
                ' find_id goes to -1 on the first shown date of a booking, so its contact, event
                ' and administrator fields are read once and reused for its later dates.
                find_id = 0

                Pattern_race_holiday = ViewSV("Booking_Type", i)

                Booking_id = ViewSV("Booking_ID", i)

                Dim Pattern_Start_Date As Date
                Dim Pattern_End_Date As Date

                Dim Array_pattern(4) As Integer
                Dim Pattern_Day_selection As Integer

                Alert_days = ViewSV("Alert_Reminder", i)
                If Alert_days > 0 Then
                    If Alert_days = 1 Then
                        Reminder = Alert_days & " day"
                    Else
                        Reminder = Alert_days & " days"
                    End If
                Else
                    Reminder = ""
                End If

                Room_names = ""
                Dim row_search As DataRow()
                row_search = Dtset_S_V2.Tables(0).Select("Booking_ID= " & Booking_id)
                For Each Line_row As DataRow In row_search
                    If Len(Room_names) > 0 Then
                        Room_names = Room_names & Carriage_R & Mrow(Line_row, "Room_Name")
                    Else
                        Room_names = Mrow(Line_row, "Room_Name")
                    End If
                Next


                Pattern_Start_Date = ViewSV("Booking_Start", i)
                ' Only the time of day of Booking_Start and Booking_Finish is used for patterns;
                ' the dates come from walking the window or the type 3 schedule.
                Start_time = Pattern_Start_Date.ToString("HHmm")
                Pattern_End_Date = ViewSV("Booking_Finish", i)
                sort_b = Pattern_End_Date.ToString("hh:mm tt")

                If Pattern_race_holiday = 2 Then

                    ' Pattern_1 to Pattern_5 mark, with a value of 1, which weeks of the month (1
                    ' to 5) the booking runs in.
                    Array_pattern(0) = ViewSV("Pattern_1", i)
                    Array_pattern(1) = ViewSV("Pattern_2", i)
                    Array_pattern(2) = ViewSV("Pattern_3", i)
                    Array_pattern(3) = ViewSV("Pattern_4", i)
                    Array_pattern(4) = ViewSV("Pattern_5", i)
                    Pattern_Day_selection = ViewSV("Pattern_Day", i)

                    Pattern_date = Cell_Date_From

                    ' Every day of the window is tested; only those whose DayOfWeek equals
                    ' Pattern_Day pass, since DayOfWeek counts Sunday as 0, a Pattern_Day of 1
                    ' matches Mondays.
                    While Pattern_date <= Cell_Date_to

                        If Pattern_date.DayOfWeek = Pattern_Day_selection Then

                            ' Now we found a day in the week, now we can update the Pattern number if we have a ticked Pattern_Day
                            Pattern_week_number = Find_Week_in_Month(Pattern_date)

                            Const On_Off = 1
                            Dim Pattern_Sun As Integer = 0

                            ' The week number picks Array_pattern(week - 1); a week number outside
                            ' 1 to 5 matches no case, so Pattern_Sun stays 0 and the day is
                            ' skipped.
                            Select Case Pattern_week_number

                                Case 1

                                    If Array_pattern(0) = On_Off Then
                                        Pattern_Sun = -1
                                    End If

                                Case 2

                                    If Array_pattern(1) = On_Off Then
                                        Pattern_Sun = -1
                                    End If

                                Case 3

                                    If Array_pattern(2) = On_Off Then
                                        Pattern_Sun = -1
                                    End If
                                Case 4

                                    If Array_pattern(3) = On_Off Then
                                        Pattern_Sun = -1
                                    End If

                                Case 5
                                    If Array_pattern(4) = On_Off Then
                                        Pattern_Sun = -1
                                    End If

                            End Select

                            If Pattern_Sun = -1 Then
                                ' now check for deleted date
                                If (Check_Pattern_DB_Exclusion(Pattern_date, Booking_id, Venue_Booking_Project_Id, Count_exclude) <> -1) Then

                                    ' A result of -1 from Check_Pattern_DB_Exclusion drops the
                                    ' date, so it gets neither a grid row nor a room count.
                                    If find_id = 0 Then
                                        find_id = -1
                                        ' name
                                        sort_e = ViewSV("Contact_Surname", i)
                                        sort_d = ViewSV("Contact_Given", i)

                                        ' event
                                        sort_c = ViewSV("Event", i)
                                        sort_f = ""
                                        Dim Admin_id As Integer = ViewSV("Administrator_id", i)
                                        Dim RowAdiminstrator = LRow4("Administrator_id=" & Admin_id)

                                        If RowAdiminstrator.length > 0 Then
                                            sort_f = Vrow(RowAdiminstrator(0)("Administrator_name"))
                                        End If

                                        sort_i = Date_Short_Time(ViewSV("Created", i))
                                        If ViewSV("Booking_Type", i) = 1 Then
                                            sort_j = "Fixed"
                                        Else
                                            sort_j = "Pattern"
                                        End If
                                        sort_m = ViewSV("Contact_Phone", i)
                                        sort_n = ViewSV("Contact_Mobile", i)
                                        sort_o = ViewSV("Contact_Email", i)
                                    End If

                                    ' A pattern adds 1 to each of its rooms per shown date,
                                    ' matching the one row added just below.
                                    row_search = Dtset_S_V2.Tables(0).Select("Booking_ID= " & Booking_id)
                                    For Each Line_row As DataRow In row_search
                                        Room_block = Mrow(Line_row, "Room_ID")

                                        For j As Integer = 0 To Room_Grid.Rows.Count - 1

                                            If CInt(Room_Grid.Item(2, j).Value) = Room_block Then
                                                Room_Grid.Item(1, j).Value = Val(Room_Grid.Item(1, j).Value) + 1
                                            End If
                                        Next
                                    Next

                                    ' The sort key joins the date as yyyyMMdd with the start time
                                    ' as HHmm, so pattern rows sort by both day and start time.
                                    Booking_Grid.Rows.Add(Sort_Venue_Date(Pattern_date), Pattern_Start_Date.ToString("hh:mm tt"), sort_b,
                                              Pattern_date.ToString("yyyyMMdd") & Start_time, Room_names, sort_c, sort_d & " " & sort_e, sort_f, sort_i, sort_j, sort_m, sort_n, sort_o, sort_e, sort_d, Booking_id, Reminder)
                                End If


                            End If
                        End If
100:
                        Pattern_date = Pattern_date.AddDays(1)
                    End While

                End If

                If Pattern_race_holiday = 3 Then
                    ' For type 3, Pattern2_week selects the step between dates: 0 gives 7 days, 1
                    ' gives 14, 2 gives 21 and 3 gives 28.
                    Array_pattern(0) = ViewSV("Pattern2_week", i)
                    Array_pattern(1) = ViewSV("Pattern2_day", i)
                    start_day = ViewSV("Pattern2_Date_Start", i)
                    last_day = ViewSV("Pattern2_Date_Finish", i)

                    Select Case Array_pattern(0)
                        Case 0
                            ' Week
                            days_to_next = 7
                        Case 1
                            days_to_next = 14
                        Case 2
                            days_to_next = 21
                        Case 3
                            days_to_next = 28
                    End Select

                    Pattern_date = start_day

                    ' A type 3 booking is skipped entirely when the window ends before its first
                    ' date or its last date comes before the window.
                    If Not (Cell_Date_to < start_day) Then
                        If Not (last_day < Cell_Date_From) Then

                            ' Dates are stepped from start_day, not from the window start, so the
                            ' booking keeps its own rhythm. Example: start on day 1, step 14,
                            ' window day 10 to day 20: day 1 is before the window and jumps ahead,
                            ' day 15 is shown, day 29 ends the loop.
                            While Pattern_date <= Cell_Date_to
                                If Not (Pattern_date < start_day) AndAlso Not (Pattern_date > last_day) Then

                                    If Pattern_date < Cell_Date_From Then
                                        GoTo jump_to
                                    End If

                                    If (Check_Pattern_DB_Exclusion(Pattern_date, Booking_id, Venue_Booking_Project_Id, Count_exclude) <> -1) Then

                                        If find_id = 0 Then
                                            find_id = -1
                                            ' name
                                            sort_e = ViewSV("Contact_Surname", i)
                                            sort_d = ViewSV("Contact_Given", i)

                                            ' event
                                            sort_c = ViewSV("Event", i)
                                            sort_f = ""
                                            Dim Admin_id As Integer = ViewSV("Administrator_id", i)
                                            Dim RowAdiminstrator = LRow4("Administrator_id=" & Admin_id)

                                            If RowAdiminstrator.length > 0 Then

                                                sort_f = Vrow(RowAdiminstrator(0)("Administrator_name"))
                                            End If

                                            sort_i = Date_Short_Time(ViewSV("Created", i))

                                            sort_m = ViewSV("Contact_Phone", i)
                                            sort_n = ViewSV("Contact_Mobile", i)
                                            sort_o = ViewSV("Contact_Email", i)


                                        End If

                                        ' The type label is set on every shown date, since the
                                        ' block above that runs once per booking does not set it
                                        ' for type 3.
                                        sort_j = "Pattern 2"
                                        row_search = Dtset_S_V2.Tables(0).Select("Booking_ID= " & Booking_id)
                                        For Each Line_row As DataRow In row_search
                                            Room_block = Mrow(Line_row, "Room_ID")

                                            For j As Integer = 0 To Room_Grid.Rows.Count - 1

                                                If CInt(Room_Grid.Item(2, j).Value) = Room_block Then
                                                    Room_Grid.Item(1, j).Value = Val(Room_Grid.Item(1, j).Value) + 1
                                                End If
                                            Next
                                        Next

                                        Booking_Grid.Rows.Add(Sort_Venue_Date(Pattern_date), Pattern_Start_Date.ToString("hh:mm tt"), sort_b,
                                              Pattern_date.ToString("yyyyMMdd") & Start_time, Room_names, sort_c, sort_d & " " & sort_e, sort_f, sort_i, sort_j, sort_m, sort_n, sort_o, sort_e, sort_d, Booking_id, Reminder)

                                    End If
                                End If
110:
' Dates before the window land here, so they advance by the step without any exclusion check, row
' or room count.
jump_to:
                                Pattern_date = Pattern_date.AddDays(days_to_next)

                            End While
                        End If
                    End If
                End If
120:
            Next

            ' The keys in column 3 are fixed-width digit strings, so an ascending text sort gives
            ' date and time order.
            Booking_Grid.Sort(Booking_Grid.Columns(3), System.ComponentModel.ListSortDirection.Ascending)
            Booking_Grid.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
            ' Update Summary grid

            Dim Time_today_now As String = New DateTime(Now.Year, Now.Month, Now.Day, 0, 0, 1).ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)

            OpenSV("SELECT * FROM [Tbl_Venue_Booking] " & " WHERE [Venue_Project_id] = " & Venue_Booking_Project_Id & ";")

            ' The five rows are written by index in the order Setup_Booking adds them: fixed,
            ' pattern 1, pattern 2, expired fixed, expired pattern 2. These counts cover all
            ' bookings of the project, not only those in the window.
            Booking_Type_Grid.Item(1, 0).Value = Dtset_S_V.Tables(0).Select("Booking_Type=1").Count
            Booking_Type_Grid.Item(1, 1).Value = Dtset_S_V.Tables(0).Select("Booking_Type=2").Count
            Booking_Type_Grid.Item(1, 2).Value = Dtset_S_V.Tables(0).Select("Booking_Type=3").Count


            ' A fixed booking counts as expired when its Booking_Start is before today; a type 3
            ' booking counts as expired when Pattern2_Date_Finish is before today.
            Booking_Type_Grid.Item(1, 3).Value = Dtset_S_V.Tables(0).Select("Booking_Type=1 AND [Booking_Start] < #" & Time_today_now & "#").Count
            Booking_Type_Grid.Item(1, 4).Value = Dtset_S_V.Tables(0).Select("Booking_Type=3 AND [Pattern2_Date_Finish] < #" & Time_today_now & "#").Count

            Turn_off_on_Venue()
            Booking_Grid.Focus()
            CursorFree()

        Catch ex As Exception
            ' On failure auto-sizing and the cursor are restored before the error is passed to
            ' err, so the form is not left busy with unsized rows.
            Booking_Grid.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
            CursorFree()
            err("Dashboard Venue Load Bookings Calendar", ex, "", 0)

        End Try

    End Sub

    Public Sub Setup_Booking()

        ' Each project goes into the Venue_project combo with its name shown and its id as the
        ' value, and the first project is selected when any exist.
        DB_Family_View_Single.OpenSV("Qry_Venue_Load_Project")
        For i As Integer = 0 To MaxRowSV
            ComboBuild(Venue_project, ViewSV("Venue_project_Name", i), ViewSV("Venue_project_id", i))
        Next
        If Venue_project.Items.Count > 0 Then
            Venue_project.SelectedIndex = 0
        End If

        ' Fix columns
        Change_To_Arial_10_Font(Booking_Grid)
        Change_To_Arial_10_Font(Room_Grid)
        Change_To_Arial_10_Font(Booking_Type_Grid)

        ' Columns 0 to 12 and column 16 (the reminder) are tinted; columns 13 to 15 (surname,
        ' given name and Booking_id) are left plain.
        For i As Integer = 0 To 12
            Booking_Grid.Columns(i).DefaultCellStyle.BackColor = Color.LightCyan
        Next
        Booking_Grid.Columns(16).DefaultCellStyle.BackColor = Color.LightCyan
        Booking_Grid.EnableHeadersVisualStyles = False
        Booking_Grid.ColumnHeadersDefaultCellStyle.BackColor = Color.Aquamarine
        Room_Grid.Columns(0).DefaultCellStyle.BackColor = Color.LightCyan
        Room_Grid.Columns(1).DefaultCellStyle.BackColor = Color.LightYellow
        Room_Grid.EnableHeadersVisualStyles = False
        Room_Grid.ColumnHeadersDefaultCellStyle.BackColor = Color.Aquamarine

        Booking_Type_Grid.Columns(0).DefaultCellStyle.BackColor = Color.LightCyan
        Booking_Type_Grid.Columns(1).DefaultCellStyle.BackColor = Color.LightYellow
        Booking_Type_Grid.EnableHeadersVisualStyles = False
        Booking_Type_Grid.ColumnHeadersDefaultCellStyle.BackColor = Color.Aquamarine

        ' The order of these rows is the order load_Venue relies on when it writes the counts by
        ' row index 0 to 4.
        Booking_Type_Grid.Rows.Add("All Fixed Bookings")
        Booking_Type_Grid.Rows.Add("All Pattern 1 Bookings")
        Booking_Type_Grid.Rows.Add("All Pattern 2 Bookings")
        Booking_Type_Grid.Rows.Add("All Expired Fixed Bookings")
        Booking_Type_Grid.Rows.Add("All Expired Pattern 2 Bookings")

        ' The window end is set six days ahead of now; the load uses only its date part.
        Booking_Date_to.Value = Now.AddDays(6)
        ' Where Mono lays the page out wider to its fonts than the Dashboard's width leaves it, the room and booking type
        ' lists (double-clicked for their bookings and their Email) move left as far as they stood past the page.
        Dim past As Integer = Booking_Type_Grid.Right + Booking_Grid.Left - TabPage11.ClientSize.Width
        ' Both moves sit on one single-line If, so both run only when past is positive. Example: a
        ' Right of 1030, a Left of 10 and a page width of 1000 give 40, and both lists move 40
        ' pixels left.
        If past > 0 Then Room_Grid.Left -= past : Booking_Type_Grid.Left -= past

    End Sub
    Private Sub PictureBox12_Click(sender As Object, e As EventArgs)
        Run_Gauge()
    End Sub
    ''' <summary>
    ''' Clears the highlight of each grid's current row, then passes 0 to Turn_Grid_On_Off for an
    ''' empty Booking_Grid or Room_Grid and -1 for one that holds rows.
    ''' </summary>
    Public Sub Turn_off_on_Venue()
        ' With On Error Resume Next any failing line is skipped and the next one runs, for example
        ' when a grid has rows but CurrentRow is Nothing.
        On Error Resume Next
        If Booking_Grid.Rows.Count > 0 Then
            If Booking_Grid.CurrentRow.Index > -1 Then
                Booking_Grid.Rows(Booking_Grid.CurrentRow.Index).Selected = False
            End If
        End If
        If Room_Grid.Rows.Count > 0 Then
            If Room_Grid.CurrentRow.Index > -1 Then
                Room_Grid.Rows(Room_Grid.CurrentRow.Index).Selected = False
            End If
        End If
        ' Booking_Type_Grid only has its selection cleared; it is not passed to Turn_Grid_On_Off,
        ' since it always holds its five summary rows.
        If Booking_Type_Grid.Rows.Count > 0 Then
            If Booking_Type_Grid.CurrentRow.Index > -1 Then
                Booking_Type_Grid.Rows(Booking_Type_Grid.CurrentRow.Index).Selected = False
            End If
        End If

        If Booking_Grid.Rows.Count = 0 Then
            Turn_Grid_On_Off(0, Booking_Grid, dummy_grid)
        Else
            Turn_Grid_On_Off(-1, Booking_Grid, dummy_grid)
        End If
        If Room_Grid.Rows.Count = 0 Then
            Turn_Grid_On_Off(0, Room_Grid, dummy_grid)
        Else
            Turn_Grid_On_Off(-1, Room_Grid, dummy_grid)
        End If
    End Sub

End Class
