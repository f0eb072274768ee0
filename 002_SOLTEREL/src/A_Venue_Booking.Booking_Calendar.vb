' Fills Booking_Grid with one row for each calendar day on which a venue booking falls between the
' From and To pickers, for the current Venue_Booking_Project_Id. One-off bookings (type 1) are
' fetched with a date-range condition and spread across each day they cover. Repeating bookings
' (types 2 and 3) are fetched whole and expanded day by day from their pattern fields, with
' Check_Pattern_DB_Exclusion removing excluded dates. When Venue_Booking_Filters_Active is set,
' the room, administrator and event choices on A_Venue_Filters narrow the rows. Room names come
' from the set opened by OpenSV2 and administrator names from the set opened by OpenSV4, so both
' are opened before the booking loops run. The grid is then sorted on its key column and may be
' shaded by day; the form also holds a tab-switch handler and a dialog opener.
Partial Public Class A_Venue_Booking
    Inherits System.Windows.Forms.Form

    Sub Load_Booking_Calendar()
        Dim day_month_year_calendar As String

        Try
            CursorBusy()
            All_Booking_Grid.Rows.Clear()
            Booking_Grid.Rows.Clear()
            ' All_Booking_Grid is emptied and hidden so that only the calendar grid is visible
            ' while it loads.
            All_Booking_Grid.Visible = False
            Booking_Grid.Visible = True
            ' DoEvents lets the cleared and swapped grids repaint before the long queries and fill
            ' below.
            Application.DoEvents()

            Dim alert_text As String = ""

            ' Both bounds are rebuilt from year, month and day only, dropping any time of day, so
            ' they compare cleanly with the midnight dates DD1, DD2 and date_at used in the loops.
            Dim date_from As New Date(Booking_Date_From.Value.Year, Booking_Date_From.Value.Month, Booking_Date_From.Value.Day)
            Dim date_to As New Date(Booking_Date_to.Value.Year, Booking_Date_to.Value.Month, Booking_Date_to.Value.Day)

            ' found_room and found_room_select are Integers that receive True, which VB converts
            ' to -1; the later "= True" tests also convert True to -1, so they must keep being set
            ' with True rather than 1.
            Dim found_room As Integer = 0
            Dim room_id_text As String = ""
            Dim found_room_select As Integer = 0

            If Venue_Booking_Filters_Active = True Then

                ' Each checked room adds a Room_ID term, the first bare and the rest prefixed with
                ' OR, using the value ListItemD returns for that item; e.g. checked rooms with
                ' values 3 and 7 give "Room_ID = 3 OR Room_ID = 7".
                For room_index = 0 To A_Venue_Filters.Room_list.Items.Count - 1
                    If A_Venue_Filters.Room_list.GetItemChecked(room_index) = True Then
                        found_room_select = True
                        If found_room = 0 Then
                            found_room = True
                            room_id_text = room_id_text & "Room_ID = " & ListItemD(A_Venue_Filters.Room_list, room_index)
                        Else
                            room_id_text = room_id_text & " OR Room_ID = " & ListItemD(A_Venue_Filters.Room_list, room_index)
                        End If
                    End If
                Next room_index

            End If
            ' The parentheses after AND keep the OR terms bound together when appended to the
            ' Booking_ID filter below; with no room checked the string stays empty and the room
            ' test is skipped altogether.
            If found_room_select = True Then
                room_id_text = " AND (" & room_id_text & ")"
            Else
                room_id_text = ""
            End If

            ' Row autosizing is off while rows are added and set to AllCells at the end; column 4
            ' holds room names joined by Carriage_R and wraps so each room shows on its own line.
            Booking_Grid.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
            Booking_Grid.Columns(4).DefaultCellStyle.WrapMode = DataGridViewTriState.True

            Dim day_month_year As String = ""
            Dim day_month_year_last As String = ""
            ' shade_calendar starts at 1 so the first day group in the shading pass is painted
            ' white.
            Dim shade_calendar As Integer = 1
            Dim event_Name_Year As String = ""
            Dim desc_text As String = ""
            Dim contact_text As String = ""
            Dim administrator_text As String = ""
            Dim created_text As String = ""
            Dim status_text As String = ""
            Dim phone_text As String = ""
            Dim mobile_text As String = ""
            Dim email_text As String = ""
            Dim last_admnistrator_text As String = ""
            If Venue_Booking_Filters_Active = True Then
                ' Index 0 of Administrator_List counts as no choice; any later index appends an
                ' Administrator_ID condition to both booking queries, using ComboItemD's value for
                ' the selected item.
                If A_Venue_Filters.Administrator_List.SelectedIndex > 0 Then
                    last_admnistrator_text = " AND [Administrator_ID]= " & ComboItemD(A_Venue_Filters.Administrator_List, -1)
                End If
            End If


            Dim start_date As String = ""
            Dim end_date As String = ""
            ' start_date and end_date are handed to Fix_Venue_Find_Date along with the two
            ' pickers, then placed inside the Access date literals of the one-off query.
            Fix_Venue_Find_Date(Booking_Date_From, Booking_Date_to, start_date, end_date)

            ' A one-off booking is picked when either its start or its Booking1_Date_To falls
            ' inside the range, or when it starts before the range and ends after it. The # marks
            ' delimit Access date literals.
            Dim command_text1_Check As String = " AND (([Booking_Start]>= #" & start_date & "# AND [Booking_Start]<=  #" & end_date & "#)" &
                " OR ([Booking1_Date_To]>= #" & start_date & "# AND [Booking1_Date_To]<=  #" & end_date & "#)" &
                " OR ([Booking_Start]<= #" & start_date & "# AND [Booking1_Date_To]>= #" & end_date & "#))"


            Dim event_text As String = ""
            Dim event_F_match As Integer

            ' The event filter runs only with filters active and a non-blank Event_List; both
            ' sides are upper-cased, so the match is case-insensitive, either on the whole name
            ' (event_F_match checked) or as a substring.
            If Venue_Booking_Filters_Active = True AndAlso Len(Trim(A_Venue_Filters.Event_List.Text)) > 0 Then

                event_text = UCase(Trim(A_Venue_Filters.Event_List.Text))
                If A_Venue_Filters.event_F_match.Checked = True Then
                    event_F_match = True
                Else
                    event_F_match = False
                End If

            End If

            ' Room links for the whole project are loaded once; per booking, LRow2 tests them
            ' against the room filter and Dtset_S_V2 supplies the room names.
            OpenSV2("SELECT * FROM [Qry_Venue_Load_Records_Room] WHERE [Venue_Project_id] = " & Venue_Booking_Project_Id & ";")

            ' The administrator table is read once so each booking's Administrator_id can be
            ' turned into a name through LRow4 without another query.
            OpenSV4("Tbl_Venue_Administrator_Setup")

            ' NON REPEAT
            OpenSV("SELECT * FROM [Qry_Venue_Load_Records] WHERE [Booking_Type] = 1 AND [Venue_Project_ID] =" & CStr(Venue_Booking_Project_Id) & command_text1_Check & last_admnistrator_text & ";")
            ' ALL Bookings that have no repeated patterns
            For i = 0 To MaxRowSV
                Dim Booking_id_Temp As Integer = ViewSV("Booking_ID", i)
                ' ON NON REPEAT

                Dim Booking_Start_Temp As Date
                Dim Booking_Finish_Temp As Date

                event_Name_Year = ViewSV("Event", i)
                ' Alert_Reminder becomes the last grid column: 1 gives "1 day", 3 gives "3 days",
                ' and zero or less leaves it blank.
                Dim day_alert As Integer = ViewSV("Alert_Reminder", i)
                alert_text = ""
                If day_alert > 0 Then
                    If day_alert = 1 Then
                        alert_text = CStr(day_alert) & " day"
                    Else
                        alert_text = CStr(day_alert) & " days"
                    End If
                End If

                ' A booking that fails the event filter jumps straight to the end of the loop and
                ' adds no rows.
                If Len(event_text) > 0 Then
                    If event_F_match = True Then
                        If UCase(event_Name_Year) = event_text Then

                        Else
                            GoTo Venue_Event_Exit
                        End If
                    Else
                        If InStr(UCase(event_Name_Year), event_text) = 0 Then
                            GoTo Venue_Event_Exit
                        End If
                    End If

                End If

                ' With a room filter, a booking is kept only when at least one of its room links
                ' also matches room_id_text; with no filter every booking passes.
                If found_room_select <> True OrElse Not (LRow2("Booking_ID= " & Booking_id_Temp & room_id_text).length = 0) Then
                    Dim room_name As String = ""
                    ' Every room linked to the booking is listed, not only the filtered ones,
                    ' joined by Carriage_R.
                    For Each row2 In Dtset_S_V2.Tables(0).Select("Booking_ID= " & Booking_id_Temp)
                        If Len(room_name) > 0 Then
                            room_name = room_name & Carriage_R & Mrow(row2, "Room_Name")
                        Else
                            room_name = Mrow(row2, "Room_Name")
                        End If

                    Next

                    ' LENGTH OF BOOKING OF 1 DAY ONLY
                    Booking_Start_Temp = ViewSV("Booking_Start", i)
                    Booking_Finish_Temp = ViewSV("Booking_Finish", i)
                    Dim Finish_Time_Display_N As String

                    ' Times are shown in 12-hour form with AM/PM, while the sort key below uses
                    ' 24-hour HHmm so that text order matches time order.
                    Finish_Time_Display_N = Booking_Finish_Temp.ToString("hh:mm tt")

                    contact_text = ViewSV("Contact_Surname", i)
                    desc_text = ViewSV("Contact_Given", i)

                    administrator_text = ""
                    Dim administartor_row_id As Integer = ViewSV("Administrator_id", i)
                    Dim LAdministrator As Object
                    ' An administrator id with no match in the setup table leaves the name blank.
                    LAdministrator = LRow4("Administrator_id=" & administartor_row_id)

                    If LAdministrator.length > 0 Then
                        administrator_text = Vrow(LAdministrator(0)("Administrator_name"))
                    End If

                    created_text = Date_Short_Time(ViewSV("Created", i))
                    status_text = "Fixed"
                    phone_text = ViewSV("Contact_Phone", i)
                    mobile_text = ViewSV("Contact_Mobile", i)
                    email_text = ViewSV("Contact_Email", i)

                    ' DD1 and DD2 are the booking's first and last days at midnight, clipped to
                    ' the picker range; e.g. a booking running from the 3rd to the 6th with a
                    ' range of the 5th to the 10th yields rows for the 5th and 6th only.
                    Dim DD1 As New Date(Booking_Start_Temp.Year, Booking_Start_Temp.Month, Booking_Start_Temp.Day, 0, 0, 0)
                    Dim Booking1_Date_To As Date = ViewSV("Booking1_Date_To", i)
                    Dim DD2 As New Date(Booking1_Date_To.Year, Booking1_Date_To.Month, Booking1_Date_To.Day, 0, 0, 0)

                    If DD1 < date_from Then
                        DD1 = date_from
                    End If

                    If DD2 > date_to Then
                        DD2 = date_to
                    End If

                    Do While DD1 <= DD2
                        ' The key is eight date digits followed by four 24-hour time digits, e.g.
                        ' day 5 at 14:30 ends in "051430", so sorting column 3 as text orders rows
                        ' by day and then by start time.
                        day_month_year_calendar = DD1.ToString("yyyyMMdd") & Booking_Start_Temp.ToString("HHmm")
                        ' Each row carries 18 values: display date, start, finish, sort key,
                        ' rooms, event, given name plus surname, administrator, created, status,
                        ' phone, mobile, email, surname, given name, booking id, an empty column
                        ' and the alert text.
                        Booking_Grid.Rows.Add(Sort_Venue_Date(DD1), Booking_Start_Temp.ToString("hh:mm tt"), Finish_Time_Display_N, day_month_year_calendar, room_name,
                        event_Name_Year, desc_text & " " & contact_text, administrator_text, created_text, status_text, phone_text, mobile_text, email_text, contact_text, desc_text, Booking_id_Temp, "", alert_text)

                        DD1 = DD1.AddDays(1)
                    Loop

                    ' After its rows are added the booking jumps to the loop end, the same as a
                    ' filtered-out one.
                    GoTo Venue_Event_Exit

                End If

Venue_Event_Exit:
90:
            Next i

            ' REPEATS
            OpenSV("SELECT * FROM [Qry_Venue_Load_Records] WHERE ([Booking_Type] = 2 OR [Booking_Type] = 3) AND [Venue_Project_ID] =" & CStr(Venue_Booking_Project_Id) & last_admnistrator_text & ";")
            ' Repeating bookings are fetched with no date condition because their occurrences are
            ' worked out here from the pattern fields; the administrator filter still applies.
            For i = 0 To MaxRowSV
                ' found records whether contact and administrator details have been read for this
                ' booking, so they are loaded once, at its first occurring date, and reused for
                ' its later rows.
                Dim found As Integer = 0
                Dim Booking_Type_Temp As Integer = ViewSV("Booking_Type", i)
                Dim Booking_id_Temp As Integer = ViewSV("Booking_ID", i)

                Dim Booking_Start_Temp As Date
                Dim Booking_Start_Temp_Time As String
                Dim Booking_Finish_Temp As Date

                event_Name_Year = ViewSV("Event", i)
                Dim day_alert As Integer = ViewSV("Alert_Reminder", i)
                alert_text = ""
                If day_alert > 0 Then
                    If day_alert = 1 Then
                        alert_text = CStr(day_alert) & " day"
                    Else
                        alert_text = CStr(day_alert) & " days"
                    End If
                End If
                If Len(event_text) > 0 Then
                    If event_F_match = True Then
                        If UCase(event_Name_Year) = event_text Then

                        Else
                            GoTo Venue_Event_Exit_Repeat
                        End If
                    Else
                        If InStr(UCase(event_Name_Year), event_text) = 0 Then
                            GoTo Venue_Event_Exit_Repeat
                        End If
                    End If

                End If

                If found_room_select <> True OrElse Not (LRow2("Booking_ID= " & Booking_id_Temp & room_id_text).length = 0) Then

                    Dim room_name As String = ""
                    For Each row2 In Dtset_S_V2.Tables(0).Select("Booking_ID= " & Booking_id_Temp)

                        If Len(room_name) > 0 Then
                            room_name = room_name & Carriage_R & Mrow(row2, "Room_Name")
                        Else
                            room_name = Mrow(row2, "Room_Name")
                        End If

                    Next

                    Booking_Start_Temp = ViewSV("Booking_Start", i)
                    Booking_Start_Temp_Time = Booking_Start_Temp.ToString("HHmm")
                    Booking_Finish_Temp = ViewSV("Booking_Finish", i)
                    Dim Finish_Time_Display_N As String

                    Finish_Time_Display_N = Booking_Finish_Temp.ToString("hh:mm tt")

                    Dim pattern_1 As Integer
                    Dim pattern_2 As Integer
                    Dim pattern_3 As Integer
                    Dim pattern_4 As Integer
                    Dim pattern_5 As Integer
                    Dim pattern_day As Integer
                    Dim check_pattern_Pass As Integer
                    Dim Exclude_pattern As Integer


                    ' Type 2 walks every day of the range and keeps those whose DayOfWeek equals
                    ' Pattern_Day (.NET numbering, Sunday = 0) and whose week of the month from
                    ' Find_Week_in_Month has its Pattern_1 to Pattern_5 flag set to 1; e.g.
                    ' Pattern_Day 2 with only Pattern_1 and Pattern_3 set gives the first and
                    ' third Tuesdays.
                    If Booking_Type_Temp = 2 Then
                        pattern_1 = ViewSV("Pattern_1", i)
                        pattern_2 = ViewSV("Pattern_2", i)
                        pattern_3 = ViewSV("Pattern_3", i)
                        pattern_4 = ViewSV("Pattern_4", i)
                        pattern_5 = ViewSV("Pattern_5", i)
                        pattern_day = ViewSV("Pattern_Day", i)

                        Dim date_at As Date
                        date_at = date_from
                        Do While date_at <= date_to
                            If date_at.DayOfWeek = pattern_day Then
                                Dim Week_of_month As Integer
                                Week_of_month = Find_Week_in_Month(date_at)
                                check_pattern_Pass = False
                                ' A week number outside 1 to 5 matches no case, so
                                ' check_pattern_Pass stays False and the day is dropped.
                                Select Case Week_of_month
                                    Case 1
                                        If pattern_1 = 1 Then
                                            check_pattern_Pass = True
                                        End If
                                    Case 2
                                        If pattern_2 = 1 Then
                                            check_pattern_Pass = True
                                        End If
                                    Case 3
                                        If pattern_3 = 1 Then
                                            check_pattern_Pass = True
                                        End If
                                    Case 4
                                        If pattern_4 = 1 Then
                                            check_pattern_Pass = True
                                        End If
                                    Case 5
                                        If pattern_5 = 1 Then
                                            check_pattern_Pass = True
                                        End If
                                End Select
                                If check_pattern_Pass = True Then
                                    ' A True result from Check_Pattern_DB_Exclusion marks the date
                                    ' as excluded for this booking and project, so no row is
                                    ' added; Exclude_pattern is passed along but not read
                                    ' afterwards here.
                                    If Check_Pattern_DB_Exclusion(date_at, Booking_id_Temp, Venue_Booking_Project_Id, Exclude_pattern) <> True Then

                                        If found = 0 Then
                                            found = True
                                            contact_text = ViewSV("Contact_Surname", i)
                                            desc_text = ViewSV("Contact_Given", i)
                                            event_Name_Year = ViewSV("Event", i)
                                            administrator_text = ""
                                            Dim administartor_row_id As Integer = ViewSV("Administrator_id", i)
                                            Dim LAdministrator As Object
                                            LAdministrator = LRow4("Administrator_id=" & administartor_row_id)

                                            If LAdministrator.length > 0 Then
                                                administrator_text = Vrow(LAdministrator(0)("Administrator_name"))
                                            End If
                                            created_text = Date_Short_Time(ViewSV("Created", i))

                                            phone_text = ViewSV("Contact_Phone", i)
                                            mobile_text = ViewSV("Contact_Mobile", i)
                                            email_text = ViewSV("Contact_Email", i)
                                        End If

                                        ' The status column shows which kind of booking produced
                                        ' the row: "Fixed" for one-off, "Pattern 1" for type 2 and
                                        ' "Pattern 2" for type 3.
                                        status_text = "Pattern 1"
                                        Booking_Grid.Rows.Add(Sort_Venue_Date(date_at), Booking_Start_Temp.ToString("hh:mm tt"), Finish_Time_Display_N, date_at.ToString("yyyyMMdd") & Booking_Start_Temp_Time,
                                        room_name, event_Name_Year, desc_text & " " & contact_text, administrator_text, created_text, status_text, phone_text, mobile_text, email_text, contact_text, desc_text, Booking_id_Temp, "", alert_text)
                                    End If
                                End If
                            End If

100:

                            date_at = date_at.AddDays(1)
                        Loop
                    End If

                    ' Type 3 steps from Pattern2_Date_Start by a cycle of 7, 14, 21 or 28 days,
                    ' chosen by Pattern2_week 0 to 3, keeping dates that lie within the pattern's
                    ' start and finish and inside the range.
                    If Booking_Type_Temp = 3 Then
                        Dim pattern2_week As Integer = ViewSV("Pattern2_week", i)
                        Dim pattern2_day As Integer = ViewSV("Pattern2_day", i)
                        Dim pattern2_Start As Date = ViewSV("Pattern2_Date_Start", i)
                        Dim pattern2_Finish As Date = ViewSV("Pattern2_Date_Finish", i)
                        Dim cycle As Integer

                        Select Case pattern2_week
                            Case 0 'Weekly
                                cycle = 7
                            Case 1 '2 Weekly
                                cycle = 14
                            Case 2 '3 Weekly
                                cycle = 21
                            Case 3 '4 Weekly
                                cycle = 28
                        End Select

                        Dim date_at As Date = pattern2_Start
                        ' These two tests skip the booking when its pattern starts after the range
                        ' ends or finished before the range begins; both labels lead to the same
                        ' Next i.
                        If date_to < pattern2_Start Then GoTo Venue_Find_Exit_Repeat
                        If pattern2_Finish < date_from Then GoTo Venue_Event_Exit_Repeat
                        Do While date_at <= date_to
                            If date_at >= pattern2_Start AndAlso date_at <= pattern2_Finish Then
                                ' Cycle dates before date_from still advance the walk but add no
                                ' row; e.g. a fortnightly pattern starting on day 1 with a range
                                ' of days 10 to 31 skips day 1 and adds days 15 and 29.
                                If date_at < date_from Then
                                    GoTo Venue_Loops
                                End If
                                If Check_Pattern_DB_Exclusion(date_at, Booking_id_Temp, Venue_Booking_Project_Id, Exclude_pattern) <> True Then

                                    If found = 0 Then
                                        found = True
                                        contact_text = ViewSV("Contact_Surname", i)
                                        desc_text = ViewSV("Contact_Given", i)
                                        event_Name_Year = ViewSV("Event", i)
                                        administrator_text = ""

                                        Dim administartor_row_id As Integer = ViewSV("Administrator_id", i)
                                        Dim LAdministrator As Object
                                        LAdministrator = LRow4("Administrator_id=" & administartor_row_id)

                                        If LAdministrator.length > 0 Then
                                            administrator_text = Vrow(LAdministrator(0)("Administrator_name"))
                                        End If

                                        created_text = Date_Short_Time(ViewSV("Created", i))

                                        phone_text = ViewSV("Contact_Phone", i)
                                        mobile_text = ViewSV("Contact_Mobile", i)
                                        email_text = ViewSV("Contact_Email", i)
                                    End If

                                    status_text = "Pattern 2"
                                    Booking_Grid.Rows.Add(Sort_Venue_Date(date_at), Booking_Start_Temp.ToString("hh:mm tt"), Finish_Time_Display_N, date_at.ToString("yyyyMMdd") & Booking_Start_Temp_Time,
                                    room_name, event_Name_Year, desc_text & " " & contact_text, administrator_text, created_text, status_text, phone_text, mobile_text, email_text, contact_text, desc_text, Booking_id_Temp, "", alert_text)

                                End If
                            End If

110:
Venue_Loops:
                            ' Venue_Loops is the single step point of the walk, reached both
                            ' normally and from the early skip above.
                            date_at = date_at.AddDays(cycle)
                        Loop

                    End If
                    GoTo Venue_Event_Exit_Repeat

                End If

Venue_Find_Exit_Repeat:
Venue_Event_Exit_Repeat:
120:
            Next i

            'sort Booking_Grid here date asc /desc
            If load_Ascending.Checked = True Then
                ' Column 3 holds the text sort key, so this orders rows by day and start time,
                ' oldest or newest first according to load_Ascending.
                Booking_Grid.Sort(Booking_Grid.Columns(3), System.ComponentModel.ListSortDirection.Ascending)
            Else
                Booking_Grid.Sort(Booking_Grid.Columns(3), System.ComponentModel.ListSortDirection.Descending)
            End If

            'SHADE EVERY 2nd DAY EVENT/BOOKING
            If Shade.Checked = True Then

                ' Any conversion failure ends the shading pass early, leaving the rows already
                ' coloured and the grid contents intact.
                Try

                    Dim Cell_Date As Date
                    For t As Integer = 0 To Booking_Grid.Rows.Count - 1

                        ' The first ten characters of the display-date cell, as produced by
                        ' Sort_Venue_Date, are converted back to a Date to find which day the row
                        ' belongs to.
                        Cell_Date = CommonFunction.Left1(CStr(Booking_Grid.Rows(t).Cells(0).Value), 10)

                        day_month_year = Cell_Date.Year & Cell_Date.Month & Cell_Date.Day

                        ' Because rows are sorted, equal days are adjacent; each new day flips
                        ' shade_calendar and all rows of that day share its colour, so days
                        ' alternate white and light gray starting with white.
                        If day_month_year <> day_month_year_last Then
                            day_month_year_last = day_month_year

                            If shade_calendar = 1 Then
                                shade_calendar = 0
                                Booking_Grid.Rows(t).DefaultCellStyle.BackColor = Color.White
                            Else
                                shade_calendar = 1
                                Booking_Grid.Rows(t).DefaultCellStyle.BackColor = Color.LightGray
                            End If
                        Else
                            If shade_calendar = 1 Then

                                Booking_Grid.Rows(t).DefaultCellStyle.BackColor = Color.LightGray
                            Else

                                Booking_Grid.Rows(t).DefaultCellStyle.BackColor = Color.White
                            End If
                        End If

                    Next t

                Catch ex As Exception

                End Try
            End If

            ' Row heights are computed once, after the fill and sort, now that all rows are
            ' present.
            Booking_Grid.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells

            ' An empty result hides the grid through Turn_Venue_Grid_On_Off(False) and shows a
            ' message unless the reload came from a delete (loading_from_Delete); otherwise the
            ' first row is selected.
            If Booking_Grid.Rows.Count = 0 Then
                Turn_Venue_Grid_On_Off(False)
                If loading_from_Delete = False Then
                    MsgBox("No Bookings Found", MsgBoxStyle.Information, Pc)
                End If
            Else
                Turn_Venue_Grid_On_Off(True)
                Booking_Grid.Rows(0).Selected = True


            End If

            CursorFree()

        Catch ex As Exception
            Dim MyAddInfo As String = ""
            ' Any error in the load is reported through err with this title and an empty
            ' extra-info string.
            err("Venue Load Bookings Calendar", ex, MyAddInfo, 0)
        End Try
    End Sub

    Private Sub Tool_Check_Click(sender As Object, e As EventArgs)
        ' Opens Check_Availability modally with this form as owner; control returns here once the
        ' dialog closes.
        Check_Availability.ShowDialog(Me)
    End Sub
    Private Sub Item_list_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Item_list.SelectedIndexChanged
        ' The loaded flag stops tab switching until it is set; the selected ItemData's Value1 is
        ' used directly as the tab index.
        If loaded Then
            current_tab = CType(Item_list.SelectedItem, ItemData).Value1
            Program_TabControl.SelectedIndex = current_tab
        End If
    End Sub

End Class
