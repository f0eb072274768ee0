' Builds the rows of the venue booking reports into the shared grid Datagridview_Global from
' booking records, with room names and administrator names looked up in two further views. Both
' procedures take their filters from module-level values (pass4…pass16, PassA…PassK,
' Selected_report_To_run and similar), so the caller must set these before calling. Each procedure
' opens the room view, the administrator view and the bookings view before its loop, because the
' loop reads bookings by row index and looks up rooms and administrators by filter expression.
' Report_All_Booking_Retrieve adds one row per kept booking, describing its date or recurrence as
' text. Report_Calendar_Retrieve adds one row for each date a booking occurs inside the
' PassD–PassE period, then sorts the grid on a yyyyMMddHHmm key column. Any exception is passed to
' err with a report label, and rows added before the failure stay in the grid.
Imports GrapeCity.ActiveReports
Imports System.Data.OleDb
Imports TXTextControl
Module Venue_Report_Data
    ''' <summary>
    ''' Clears the grid and sets type-filter flags from the selected report code. It then tests each
    ''' booking row against the alert, type, event-text, surname, given-name and room filters. Each
    ''' row that passes becomes one grid row of 17 values, including a readable description of when
    ''' the booking happens. The booking's Notes text is copied only when bk_notes is -1.
    ''' </summary>
    Public Sub Report_All_Booking_Retrieve(Datag As DataGridView, Optional bk_notes As Integer = 0)

        Try
            Dim AV_Conference_Required As Integer
            Dim CanvasRequired As Integer
            Dim Flipcharts_required As Integer
            Dim Stage_Required As Integer
            Dim AudiologyRequired As Integer
            Dim KSThanksgivingRequired As Integer
            Dim Room As String
            Dim StartTime As String
            Dim FinishTime As String
            Dim BookingDateStr As String = ""
            Dim event1 As String = ""

            Dim admin As String = ""
            Dim booker_name As String = ""
            Dim Rooms As String
            Dim notes As String = ""
            Dim booking_notes As String = ""
            Dim booking_Type As String = ""
            Dim Pattern_Description As String = ""
            Dim Contact_Phone As String = ""
            Dim Contact_Mobile As String = ""
            Dim Contact_email As String = ""


            ' Rows go into the shared Datagridview_Global, so it is emptied first; without this,
            ' rows from an earlier report run would stay mixed in with the new ones.
            Datagridview_Global.Rows.Clear()

            ' The event, surname and given-name filters are compared against upper-cased field
            ' values, so they can only match when the passed text is itself upper case. An empty
            ' filter string switches that test off.
            Dim LBRef As Integer = pass4
            Dim LBdate_radio As Integer = pass5
            Dim LBcontact As String = PassC
            Dim LBsurname As String = Passj
            Dim LBgiven As String = PassK
            Dim BK_F As String = PassB
            Dim LBroom_ID As Integer = pass7

            ' These flags use VB's -1 for true. Flag_Fixed = -1 keeps every booking type.
            ' Flag_Fixed = 0 with flag_Fixed_Only = -1 keeps only type 1. Otherwise type 1 is
            ' dropped, and a set pattern flag drops the other pattern type. A report code not
            ' handled below leaves all four flags at 0, which drops type 1 and keeps types 2 and
            ' 3.
            Dim Flag_Fixed As Integer
            Dim flag_Pattern_1 As Integer
            Dim flag_Pattern_2 As Integer
            Dim flag_Fixed_Only As Integer

            ' Codes 1304, 1305, 1306, 1313 and 1314 all set Flag_Fixed = -1, so no booking is
            ' skipped for its type.
            If Selected_report_To_run = 1304 Then 'Room Allocation
                Flag_Fixed = -1
                flag_Pattern_1 = 0
                flag_Pattern_2 = 0

            End If
            If Selected_report_To_run = 1305 Then 'Reference Report
                Flag_Fixed = -1
                flag_Pattern_1 = 0
                flag_Pattern_2 = 0

            End If
            If Selected_report_To_run = 1306 Then 'Load Report
                Flag_Fixed = -1
                flag_Pattern_1 = 0
                flag_Pattern_2 = 0

            End If
            ' Codes 1307 and 1309 set flag_Fixed_Only, so only bookings with Booking_Type 1 are
            ' kept.
            If Selected_report_To_run = 1307 Then  'Calendar Report
                Flag_Fixed = 0
                flag_Fixed_Only = -1
                flag_Pattern_1 = 0
                flag_Pattern_2 = 0

            End If
            ' Code 1308: type 1 is dropped by the general rule and type 3 by flag_Pattern_1, so
            ' only type 2 bookings remain.
            If Selected_report_To_run = 1308 Then   'Kalendar report
                Flag_Fixed = 0
                flag_Fixed_Only = 0
                flag_Pattern_1 = -1
                flag_Pattern_2 = 0

            End If

            If Selected_report_To_run = 1309 Then  'Template Report
                Flag_Fixed = 0
                flag_Fixed_Only = -1
                flag_Pattern_1 = 0
                flag_Pattern_2 = 0

            End If
            ' Codes 1310 and 1311 set flag_Pattern_2, which drops type 2, leaving only type 3
            ' bookings.
            If Selected_report_To_run = 1310 Then  'Calendar Report
                Flag_Fixed = 0
                flag_Fixed_Only = 0
                flag_Pattern_1 = 0
                flag_Pattern_2 = -1

            End If
            If Selected_report_To_run = 1311 Then  ' Pattern Data
                Flag_Fixed = 0
                flag_Fixed_Only = 0
                flag_Pattern_1 = 0
                flag_Pattern_2 = -1
            End If
            If Selected_report_To_run = 1313 Then  'Times Report
                Flag_Fixed = -1
                flag_Pattern_1 = 0
                flag_Pattern_2 = 0
            End If
            If Selected_report_To_run = 1314 Then  'Event Report
                Flag_Fixed = -1
                flag_Pattern_1 = 0
                flag_Pattern_2 = 0
            End If

            ' The room view must be open before the loop, because the room check and room-name
            ' list below search it by Booking_ID.
            DB_Family_View_Single2.OpenSV2(PassF) 'Bookings_Rooms

            DB_Family_View_Single4.OpenSV4("Tbl_Venue_Administrator_Setup") 'used for administrator name

            DB_Family_View_Single.OpenSV(PassA) 'bookings

            ' Walks row indexes 0 through MaxRowSV inclusive. Every failed filter jumps to
            ' Punch_0ut_Next, which moves on to the next booking without adding a row.
            For row = 0 To MaxRowSV

                Dim Booking_Type_ID As Integer
                Booking_Type_ID = DB_Family_View_Single.ViewSV("Booking_Type", (row))
                Dim Booking_Alert_Days As Integer
                Booking_Alert_Days = DB_Family_View_Single.ViewSV("Alert_Reminder", (row))
                ' When Venue_Alert_Reminder is -1, bookings whose Alert_Reminder is 0 are left
                ' out.
                If Venue_Alert_Reminder = -1 Then '  just show bookings with alerts
                    If Booking_Alert_Days = 0 Then GoTo Punch_0ut_Next

                End If


                ' Trace for code 1308 (Flag_Fixed 0, flag_Fixed_Only 0, flag_Pattern_1 -1): a type
                ' 1 row is skipped at the first test, a type 3 row at the second, and a type 2 row
                ' passes on.
                If Flag_Fixed = 0 Then
                    If flag_Fixed_Only = -1 Then
                        If Booking_Type_ID = 2 Or Booking_Type_ID = 3 Then GoTo Punch_0ut_Next
                    Else
                        If Booking_Type_ID = 1 Then GoTo Punch_0ut_Next
                        If flag_Pattern_1 = -1 And Booking_Type_ID = 3 Then GoTo Punch_0ut_Next
                        If flag_Pattern_2 = -1 And Booking_Type_ID = 2 Then GoTo Punch_0ut_Next

                    End If

                End If

                Dim Find_Id As Integer = DB_Family_View_Single.ViewSV("Booking_ID", (row))
                event1 = DB_Family_View_Single.ViewSV("Event", (row))

                'simple room - space
                'search anywhere 
                If Len(LBcontact) > 0 Then
                    ' When pass5 is -1, the whole upper-cased event must equal the search text.
                    ' Otherwise a substring match is enough; InStr returns 0 when the text is
                    ' absent.
                    If LBdate_radio = -1 Then
                        If UCase(event1) <> LBcontact Then GoTo Punch_0ut_Next
                    Else
                        If InStr(UCase(event1), LBcontact) = 0 Then GoTo Punch_0ut_Next
                    End If
                End If

                'Filters
                If Len(LBsurname) > 0 Then
                    If UCase(DB_Family_View_Single.ViewSV("Contact_Surname", (row))) <> LBsurname Then GoTo Punch_0ut_Next

                End If
                If Len(LBgiven) > 0 Then
                    If UCase(DB_Family_View_Single.ViewSV("Contact_given", (row))) <> LBgiven Then GoTo Punch_0ut_Next

                End If

                Rooms = ""

                ' When pass7 is -1, the booking needs at least one room row matching Booking_ID
                ' plus the PassB text. That text is appended straight after the number, so it must
                ' be empty or continue the expression, for example with an AND clause.
                If LBroom_ID = -1 Then
                    If LRow2("Booking_ID= " & Find_Id & BK_F).length = 0 Then GoTo Punch_0ut_Next
                End If
                ' The room list filters on Booking_ID only, not on PassB. For a booking in rooms A
                ' and B this gives "A", Carriage_R, "B".
                For Each row2 As DataRow In Dtset_S_V2.Tables(0).Select("Booking_ID= " & Find_Id)
                    If Len(Rooms) > 0 Then
                        Rooms = Rooms & Carriage_R & Mrow(row2, "Room_Name")
                    Else
                        Rooms = Mrow(row2, "Room_Name")
                    End If
                Next

                ' Start and finish are shown on a 12-hour clock, so a 14:30 start becomes "02:30
                ' PM".
                BookingDateStr = Date_Short_Time(DB_Family_View_Single.ViewSV("Created", row))
                Dim swStartDate, swEndDate As DateTime
                swStartDate = DB_Family_View_Single.ViewSV("Booking_Start", row)
                StartTime = swStartDate.ToString("hh:mm tt")
                swEndDate = DB_Family_View_Single.ViewSV("Booking_Finish", row)
                FinishTime = swEndDate.ToString("hh:mm tt")

                ' For a fixed booking, a range is shown over two lines only when Booking1_Date_To
                ' is later than the full start date-time. An end value earlier on the same day, or
                ' equal to the start, shows just the start date.
                If Booking_Type_ID = 1 Then
                    'fixed
                    Dim swEndDate_Fixed As DateTime
                    swEndDate_Fixed = DB_Family_View_Single.ViewSV("Booking1_Date_To", row)
                    If swEndDate_Fixed > swStartDate Then
                        booking_Type = swStartDate.ToLongDateString & " to" & Carriage_R & swEndDate_Fixed.ToLongDateString
                    Else
                        booking_Type = swStartDate.ToLongDateString
                    End If

                End If
                ' Each week flag equal to 1 adds an ordinal and a comma. For example, Pattern_1 =
                ' 1, Pattern_3 = 1 and Pattern_Day = 2 give "1st,3rd Tuesday of every Month".
                If Booking_Type_ID = 2 Then
                    Dim Pattern_1 As Integer = DB_Family_View_Single.ViewSV("Pattern_1", row)
                    Dim Pattern_2 As Integer = DB_Family_View_Single.ViewSV("Pattern_2", row)
                    Dim Pattern_3 As Integer = DB_Family_View_Single.ViewSV("Pattern_3", row)
                    Dim Pattern_4 As Integer = DB_Family_View_Single.ViewSV("Pattern_4", row)
                    Dim Pattern_5 As Integer = DB_Family_View_Single.ViewSV("Pattern_5", row)
                    Dim Pattern_day As Integer = DB_Family_View_Single.ViewSV("Pattern_Day", row)
                    Dim Pattern_line1 As String = ""
                    If Pattern_1 = 1 Then Pattern_line1 = Pattern_line1 & "1st" & ","
                    If Pattern_2 = 1 Then Pattern_line1 = Pattern_line1 & "2nd" & ","
                    If Pattern_3 = 1 Then Pattern_line1 = Pattern_line1 & "3rd" & ","
                    If Pattern_4 = 1 Then Pattern_line1 = Pattern_line1 & "4th" & ","
                    If Pattern_5 = 1 Then Pattern_line1 = Pattern_line1 & "5th" & ","
                    ' The length passed is one less than the current length, which drops the
                    ' trailing comma left by the last ordinal. An empty string is left alone, so
                    ' no week flags gives " Tuesday of every Month".
                    If Len(Pattern_line1) > 0 Then Pattern_line1 = Left1(Pattern_line1, Len(Pattern_line1) - 1)
                    Dim Pattern_line2 As String = ""
                    ' Day numbers run 0 = Sunday to 6 = Saturday, the same order as .NET
                    ' DayOfWeek. Any other value leaves the day text empty.
                    Select Case Pattern_day
                        Case 0
                            Pattern_line2 = " Sunday"
                        Case 1
                            Pattern_line2 = " Monday"
                        Case 2
                            Pattern_line2 = " Tuesday"
                        Case 3
                            Pattern_line2 = " Wednesday"
                        Case 4
                            Pattern_line2 = " Thursday"
                        Case 5
                            Pattern_line2 = " Friday"
                        Case 6
                            Pattern_line2 = " Saturday"

                    End Select
                    booking_Type = Pattern_line1 & Pattern_line2 & " of every Month"

                End If
                ' For pattern 2, Pattern2_week values 0 to 3 describe a repeat every one to four
                ' weeks. This matches the 7/14/21/28-day steps the calendar report uses. For
                ' example, week 1 and day 5 give "Every 2nd Week on Friday" followed by the
                ' from/to line.
                If Booking_Type_ID = 3 Then
                    'pattern2
                    Dim Pattern2_Week As Integer = DB_Family_View_Single.ViewSV("Pattern2_week", row)
                    Dim Pattern2_day As Integer = DB_Family_View_Single.ViewSV("Pattern2_day", row)
                    Dim Pattern2_Date_Start = DB_Family_View_Single.ViewSV("Pattern2_Date_Start", row)
                    Dim Pattern2_Date_Finish = DB_Family_View_Single.ViewSV("Pattern2_Date_Finish", row)
                    Dim Pattern2_Line1 As String = ""
                    Select Case Pattern2_Week
                        Case 0
                            Pattern2_Line1 = "Week"
                        Case 1
                            Pattern2_Line1 = "2nd Week"
                        Case 2
                            Pattern2_Line1 = "3rd Week"
                        Case 3
                            Pattern2_Line1 = "4th Week"
                    End Select

                    Dim Pattern2_Line2 As String = ""
                    Select Case Pattern2_day
                        Case 0
                            Pattern2_Line2 = "Sunday"
                        Case 1
                            Pattern2_Line2 = "Monday"
                        Case 2
                            Pattern2_Line2 = "Tuesday"
                        Case 3
                            Pattern2_Line2 = "Wednesday"
                        Case 4
                            Pattern2_Line2 = "Thursday"
                        Case 5
                            Pattern2_Line2 = "Friday"
                        Case 6
                            Pattern2_Line2 = "Saturday"

                    End Select

                    Dim Start_Timeg As String = Date_Short_Time(Pattern2_Date_Start)
                    Dim Finish_Timeg As String = Date_Short_Time(Pattern2_Date_Finish)
                    booking_Type = "Every " & Pattern2_Line1 & " on " & Pattern2_Line2 & Carriage_R & "From " & Start_Timeg & " to " & Finish_Timeg


                End If

                ' booker_name holds the surname and admin the given name. The grid receives them
                ' joined as "given surname" and also as two separate columns.
                booker_name = DB_Family_View_Single.ViewSV("Contact_Surname", (row))

                admin = DB_Family_View_Single.ViewSV("Contact_Given", (row))
                notes = ""
                Dim Frow_administrator_id As Integer
                Dim Lrow_administrator_name
                Frow_administrator_id = DB_Family_View_Single.ViewSV("Administrator_id", (row))
                ' The administrator name is looked up by Administrator_id and written to the notes
                ' column. When no administrator row matches, notes stays empty.
                Lrow_administrator_name = LRow4("Administrator_id=" & Frow_administrator_id)
                If Lrow_administrator_name.length > 0 Then
                    notes = Vrow(Lrow_administrator_name(0)("Administrator_name"))
                End If

                Contact_Phone = DB_Family_View_Single.ViewSV("Contact_Phone", (row))
                Contact_Mobile = DB_Family_View_Single.ViewSV("Contact_Mobile", (row))
                Contact_email = DB_Family_View_Single.ViewSV("Contact_Email", (row))

                ' booking_notes is declared outside the loop and is only assigned here, so it
                ' stays "" for every row unless bk_notes is -1.
                If bk_notes = -1 Then booking_notes = DB_Family_View_Single.ViewSV("Notes", (row))

                If Booking_Type_ID = 1 Then Pattern_Description = "Fixed"
                If Booking_Type_ID = 2 Then Pattern_Description = "Pattern 1"
                If Booking_Type_ID = 3 Then Pattern_Description = "Pattern 2"

                ' Column order of the 17 values: created, date description, start, finish, rooms,
                ' event, full name, administrator, type label, phone, mobile, email, surname,
                ' given name, Booking_ID, notes, alert days. The grid's columns must follow this
                ' order.
                Datagridview_Global.Rows.Add(BookingDateStr, booking_Type, StartTime, FinishTime, Rooms, event1, admin & " " & booker_name, notes, Pattern_Description, Contact_Phone, Contact_Mobile, Contact_email, booker_name, admin, Find_Id, booking_notes, Booking_Alert_Days)

' Jump target for skipped bookings; it sits directly before Next, so control continues with the
' next row.
Punch_0ut_Next:
90:
            Next

        Catch ex As Exception
            ' Failures are reported through err with a report label. Rows already added are not
            ' removed.
            Dim errstr As String = ""
            err("Venue Booking All Booking Report Data Get", ex, errstr, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Expands bookings into one grid row per occurring date between PassD and PassE. The first
    ''' pass treats every row of the PassA view as a fixed booking with a date range. The second
    ''' pass reopens the bookings view with PassF and expands type 2 and type 3 rows by their
    ''' recurrence rules. Each occurrence carries a yyyyMMddHHmm key in column 3. After both passes
    ''' the grid is sorted on that key, so fixed and pattern occurrences interleave by date and
    ''' time.
    ''' </summary>
    Public Sub Report_Calendar_Retrieve(Datag As DataGridView, Optional bk_notes As Integer = 0)
        Try
            Datagridview_Global.Rows.Clear()

            Dim LBRef As Integer = pass4
            Dim LBdate_radio As Integer = pass5
            Dim LBcontact As String = PassC
            Dim LBsurname As String = Passj
            Dim LBgiven As String = PassK
            Dim BK_F As String = PassB
            Dim PassDate1 As Date = PassD
            Dim PassDate2 As Date = PassE
            ' Unlike the first procedure, pass6 here chooses the final sort direction, and pass7
            ' turns on the room-match requirement.
            Dim LBroom_ID As Integer = pass6
            Dim Loadbooking As Integer = pass7
            Dim booking_fixed, booking_pattern1, booking_pattern2 As Integer
            Dim Exclusion_Result As Integer


            ' Report_Booking_Type_Filter = -1 works once: it is reset to 0 here, and pass14,
            ' pass15 and pass16 choose which types to expand. Any later call without the caller
            ' setting it again expands all three types.
            If Report_Booking_Type_Filter = -1 Then
                Report_Booking_Type_Filter = 0
                booking_fixed = pass14
                booking_pattern1 = pass15
                booking_pattern2 = pass16
            Else
                booking_fixed = -1
                booking_pattern1 = -1
                booking_pattern2 = -1
            End If
            ' Dropping the time of day makes both bounds midnight. Midnight occurrence dates on
            ' the end day then still pass the <= PassDate2 tests, whatever time PassE carried.
            PassDate1 = New Date(PassDate1.Year, PassDate1.Month, PassDate1.Day)
            PassDate2 = New Date(PassDate2.Year, PassDate2.Month, PassDate2.Day)

            Dim BookingDate As String = ""
            Dim StartTime As String = ""
            Dim FinishTime As String = ""
            Dim BookingDateStr As String = ""
            Dim event1 As String = ""

            Dim booker_surname As String = ""
            Dim booker_given As String = ""
            Dim Rooms As String = ""
            Dim notes As String = ""
            Dim booking_notes As String = ""
            Dim BookingTime As String = ""
            Dim BookingDateTime As String = ""
            Dim Booking_id As Integer
            Dim BookingtypeStr As String = ""
            Dim Date_From, Date_To As Date
            Dim Contact_Phone As String = ""
            Dim Contact_Mobile As String = ""
            Dim Contact_email As String = ""
            Dim Alert_Days As Integer
            Dim AlertDaysStr As String = ""


            ' LBRef and BK_F are concatenated into the SQL text, so BK_F must be empty or a valid
            ' continuation of the WHERE clause.
            DB_Family_View_Single2.OpenSV2("SELECT * FROM [Qry_Venue_Load_Records_Room] WHERE [Venue_Project_id] = " & LBRef & BK_F & ";")
            DB_Family_View_Single4.OpenSV4("Tbl_Venue_Administrator_Setup") 'used for administrator name
            DB_Family_View_Single.OpenSV(PassA) 'bookings


            'Fixed Bookings
            If booking_fixed = -1 Then
                'start at the start of the period
                For row = 0 To MaxRowSV
                    Booking_id = DB_Family_View_Single.ViewSV("Booking_ID", (row))
                    event1 = DB_Family_View_Single.ViewSV("Event", (row))
                    Alert_Days = DB_Family_View_Single.ViewSV("Alert_Reminder", (row))
                    AlertDaysStr = ""
                    ' The alert text is empty for 0, "1 day" for 1, and "N days" for any larger N.
                    ' It only reaches the grid when the month display is active.
                    If Alert_Days > 0 Then
                        If Alert_Days = 1 Then
                            AlertDaysStr = CStr(Alert_Days) & " day"
                        Else
                            AlertDaysStr = CStr(Alert_Days) & " days"
                        End If
                    End If

                    If Venue_Alert_Reminder = -1 Then '  just show bookings with alerts
                        If Alert_Days = 0 Then GoTo Punch_0ut_Next

                    End If


                    'Check if search text has been entered or check box set.
                    If Len(LBcontact) > 0 Then
                        If LBdate_radio = -1 Then
                            If UCase(event1) <> LBcontact Then GoTo Punch_0ut_Next
                        Else
                            If InStr(UCase(event1), LBcontact) = 0 Then GoTo Punch_0ut_Next
                        End If
                    End If


                    'Filters
                    If Len(LBsurname) > 0 Then
                        If UCase(DB_Family_View_Single.ViewSV("Contact_Surname", (row))) <> LBsurname Then GoTo Punch_0ut_Next

                    End If
                    If Len(LBgiven) > 0 Then
                        If UCase(DB_Family_View_Single.ViewSV("Contact_given", (row))) <> LBgiven Then GoTo Punch_0ut_Next

                    End If

                    'check room name from Query
                    If Loadbooking = -1 Then
                        ' When pass7 is -1, a booking with no room row matching Booking_ID plus
                        ' BK_F is skipped.
                        If LRow2("Booking_ID= " & Booking_id & BK_F).length = 0 Then GoTo Punch_0ut_Next
                    End If

                    Rooms = ""
                    For Each row2 As DataRow In Dtset_S_V2.Tables(0).Select("Booking_ID= " & Booking_id)
                        If Len(Rooms) > 0 Then
                            Rooms = Rooms & Carriage_R & Mrow(row2, "Room_Name")
                        Else
                            Rooms = Mrow(row2, "Room_Name")
                        End If
                    Next

                    ' date Requirement are as follows: as a week
                    ' Date Requirement - earliest date given by period
                    ' Date Requirement - monthly is missing dates autill record end date.
                    '' End Date needs to be the earliest date given by recordeand period end date


                    Date_From = DB_Family_View_Single.ViewSV("Booking_Start", (row))
                    ' BookingDate is rebuilt for each day inside the While loop below, so this
                    ' first value is always overwritten before use.
                    BookingDate = Date_From.ToString("yyyyMMddHHmm")

                    Date_To = DB_Family_View_Single.ViewSV("Booking_Finish", (row))
                    FinishTime = Date_To.ToString("hh:mm tt")

                    booker_surname = DB_Family_View_Single.ViewSV("Contact_Surname", (row))

                    booker_given = DB_Family_View_Single.ViewSV("Contact_Given", (row))

                    notes = ""
                    Dim Frow_administrator_id As Integer
                    Dim Lrow_administrator_name
                    Frow_administrator_id = DB_Family_View_Single.ViewSV("Administrator_id", (row))
                    Lrow_administrator_name = LRow4("Administrator_id=" & Frow_administrator_id)
                    If Lrow_administrator_name.length > 0 Then
                        notes = Vrow(Lrow_administrator_name(0)("Administrator_name"))
                    End If

                    BookingDateTime = Date_Short_Time(DB_Family_View_Single.ViewSV("Created", (row)))
                    BookingtypeStr = "Fixed"

                    Contact_Phone = DB_Family_View_Single.ViewSV("Contact_Phone", (row))
                    Contact_Mobile = DB_Family_View_Single.ViewSV("Contact_Mobile", (row))
                    Contact_email = DB_Family_View_Single.ViewSV("Contact_Email", (row))
                    If bk_notes = -1 Then booking_notes = DB_Family_View_Single.ViewSV("Notes", (row))


                    'check each time if earlier or later than required dates and tweak accordingly

                    ' get an earliest date
                    Dim Earliest_Date As New Date(Date_From.Year, Date_From.Month, Date_From.Day)
                    Dim EndDate As Date = DB_Family_View_Single.ViewSV("Booking1_Date_To", row)
                    Dim Latest_date As New Date(EndDate.Year, EndDate.Month, EndDate.Day)

                    If Earliest_Date < PassDate1 Then Earliest_Date = PassDate1
                    If Latest_date > PassDate2 Then Latest_date = PassDate2

                    While Earliest_Date <= Latest_date
                        ' The sort key is the occurrence date plus the booking's start time,
                        ' yyyyMMdd then HHmm; a 09:30 start adds "0930". Fixed-width digits make
                        ' text order match chronological order.
                        BookingDate = Earliest_Date.ToString("yyyyMMdd") & Date_From.ToString("HHmm")

                        ' With the month display off, 17 values are added, including booking
                        ' notes. With it on, the notes column is blank and an 18th value holds the
                        ' alert text.
                        If Venue_Month_Display_Active = 0 Then
                            Datagridview_Global.Rows.Add(Earliest_Date.ToString(Forced_Date_Format), Date_From.ToString("hh:mm tt"), FinishTime, BookingDate, Rooms, event1, booker_given & " " & booker_surname, notes, BookingDateTime, BookingtypeStr, Contact_Phone, Contact_Mobile, Contact_email, booker_surname, booker_given, Booking_id, booking_notes)
                        Else
                            Datagridview_Global.Rows.Add(Earliest_Date.ToString(Forced_Date_Format), Date_From.ToString("hh:mm tt"), FinishTime, BookingDate, Rooms, event1, booker_given & " " & booker_surname, notes, BookingDateTime, BookingtypeStr, Contact_Phone, Contact_Mobile, Contact_email, booker_surname, booker_given, Booking_id, "", AlertDaysStr)
                        End If

                        ' Steps one calendar day at a time, so a fixed booking appears on every
                        ' day of its clipped range.
                        Earliest_Date = Earliest_Date.AddDays(1)
                    End While

' Skipped bookings resume here with the next row; the While loop above has already finished for a
' kept booking.
Punch_0ut_Next:
90:
                Next
            End If


            'Pattern 1 search first
            DB_Family_View_Single.OpenSV(PassF) 'bookings

            ' This pass runs whatever booking_fixed is. flag_Venue_Aware is reset to 0 for each
            ' booking, so contact and administrator details are read only once, at the first kept
            ' occurrence.
            For row = 0 To MaxRowSV
                Dim flag_Venue_Aware As Integer = 0
                Dim Booking_Type_ID As Integer
                'Other Filters
                Booking_Type_ID = DB_Family_View_Single.ViewSV("Booking_Type", (row))
                Booking_id = DB_Family_View_Single.ViewSV("Booking_ID", (row))
                event1 = DB_Family_View_Single.ViewSV("Event", (row))
                Alert_Days = DB_Family_View_Single.ViewSV("Alert_Reminder", (row))
                AlertDaysStr = ""
                If Alert_Days > 0 Then
                    If Alert_Days = 1 Then
                        AlertDaysStr = CStr(Alert_Days) & " day"
                    Else
                        AlertDaysStr = CStr(Alert_Days) & " days"
                    End If
                End If

                If Venue_Alert_Reminder = -1 Then '  just show bookings with alerts
                    If Alert_Days = 0 Then GoTo Punch_0ut_Next2

                End If


                'Check if search text has been entered or check box set.
                If Len(LBcontact) > 0 Then
                    If LBdate_radio = -1 Then
                        If UCase(event1) <> LBcontact Then GoTo Punch_0ut_Next2
                    Else
                        If InStr(UCase(event1), LBcontact) = 0 Then GoTo Punch_0ut_Next2
                    End If
                End If


                'Filters
                If Len(LBsurname) > 0 Then
                    If UCase(DB_Family_View_Single.ViewSV("Contact_Surname", (row))) <> LBsurname Then GoTo Punch_0ut_Next2

                End If
                If Len(LBgiven) > 0 Then
                    If UCase(DB_Family_View_Single.ViewSV("Contact_given", (row))) <> LBgiven Then GoTo Punch_0ut_Next2

                End If

                'check room name from Query
                If Loadbooking = -1 Then
                    If LRow2("Booking_ID= " & Booking_id & BK_F).length = 0 Then GoTo Punch_0ut_Next2
                End If

                Rooms = ""
                For Each row2 As DataRow In Dtset_S_V2.Tables(0).Select("Booking_ID= " & Booking_id)
                    If Len(Rooms) > 0 Then
                        Rooms = Rooms & Carriage_R & Mrow(row2, "Room_Name")
                    Else
                        Rooms = Mrow(row2, "Room_Name")
                    End If
                Next

                ' BookingTime (HHmm) and FinishTime come from the booking's own start and finish.
                ' Every occurrence of the pattern therefore shows the same times.
                Date_From = DB_Family_View_Single.ViewSV("Booking_Start", (row))
                BookingTime = Date_From.ToString("HHmm")

                Date_To = DB_Family_View_Single.ViewSV("Booking_Finish", (row))
                FinishTime = Date_To.ToString("hh:mm tt")


                ''Aquire monthday information
                If Booking_Type_ID = 2 And booking_pattern1 = -1 Then
                    Dim Pattern_1 As Integer = DB_Family_View_Single.ViewSV("Pattern_1", row)
                    Dim Pattern_2 As Integer = DB_Family_View_Single.ViewSV("Pattern_2", row)
                    Dim Pattern_3 As Integer = DB_Family_View_Single.ViewSV("Pattern_3", row)
                    Dim Pattern_4 As Integer = DB_Family_View_Single.ViewSV("Pattern_4", row)
                    Dim Pattern_5 As Integer = DB_Family_View_Single.ViewSV("Pattern_5", row)
                    Dim Pattern_Day As Integer = DB_Family_View_Single.ViewSV("Pattern_Day", row)
                    Dim myDate As Date = PassDate1

                    While myDate <= PassDate2
                        If myDate.DayOfWeek = Pattern_Day Then
                            Dim Curr_week As Integer = Find_Week_in_Month(myDate)
                            Dim Week_Fnd As Integer = 0
                            Select Case (Curr_week)
                                Case 1
                                    If Pattern_1 = 1 Then Week_Fnd = -1
                                Case 2
                                    If Pattern_2 = 1 Then Week_Fnd = -1
                                Case 3
                                    If Pattern_3 = 1 Then Week_Fnd = -1
                                Case 4
                                    If Pattern_4 = 1 Then Week_Fnd = -1
                                Case 5
                                    If Pattern_5 = 1 Then Week_Fnd = -1
                            End Select
                            If Week_Fnd = -1 Then


                                'check for adhoc bookings
                                Dim pattern_DB_response As Integer
                                ' A response of -1 from Check_Pattern_DB_Exclusion drops this one
                                ' date. Any other value keeps the occurrence.
                                pattern_DB_response = Check_Pattern_DB_Exclusion(myDate, Booking_id, LBRef, Exclusion_Result)
                                If pattern_DB_response <> -1 Then
                                    ' The first kept date of a booking loads its contact fields
                                    ' and administrator name. Later dates reuse the values already
                                    ' held in the shared variables.
                                    If flag_Venue_Aware = 0 Then
                                        flag_Venue_Aware = -1

                                        booker_surname = DB_Family_View_Single.ViewSV("Contact_Surname", (row))

                                        booker_given = DB_Family_View_Single.ViewSV("Contact_Given", (row))

                                        notes = ""
                                        Dim Frow_administrator_id As Integer
                                        Dim Lrow_administrator_name
                                        Frow_administrator_id = DB_Family_View_Single.ViewSV("Administrator_id", (row))
                                        Lrow_administrator_name = LRow4("Administrator_id=" & Frow_administrator_id)
                                        If Lrow_administrator_name.length > 0 Then
                                            notes = Vrow(Lrow_administrator_name(0)("Administrator_name"))
                                        End If

                                        BookingDateTime = Date_Short_Time(DB_Family_View_Single.ViewSV("Created", (row)))

                                        Contact_Phone = DB_Family_View_Single.ViewSV("Contact_Phone", (row))
                                        Contact_Mobile = DB_Family_View_Single.ViewSV("Contact_Mobile", (row))
                                        Contact_email = DB_Family_View_Single.ViewSV("Contact_Email", (row))
                                        If bk_notes = -1 Then booking_notes = DB_Family_View_Single.ViewSV("Notes", (row))

                                    End If

                                    ' The Pattern 1 row uses the same column layout as the fixed
                                    ' rows. The key is the occurrence date followed by the
                                    ' booking's start time.
                                    BookingtypeStr = "Pattern 1"

                                    If Venue_Month_Display_Active = 0 Then
                                        Datagridview_Global.Rows.Add(myDate.ToString(Forced_Date_Format), Date_From.ToString("hh:mm tt"), FinishTime, myDate.ToString("yyyyMMdd") & BookingTime, Rooms, event1, booker_given & " " & booker_surname, notes, BookingDateTime, BookingtypeStr, Contact_Phone, Contact_Mobile, Contact_email, booker_surname, booker_given, Booking_id, booking_notes)
                                    Else
                                        Datagridview_Global.Rows.Add(myDate.ToString(Forced_Date_Format), Date_From.ToString("hh:mm tt"), FinishTime, myDate.ToString("yyyyMMdd") & BookingTime, Rooms, event1, booker_given & " " & booker_surname, notes, BookingDateTime, BookingtypeStr, Contact_Phone, Contact_Mobile, Contact_email, booker_surname, booker_given, Booking_id, "", AlertDaysStr)
                                    End If
                                End If
                            End If

                        End If
100:
Punch_0ut_Friday_Next_Day:
                        ' Advancing one day at a time means each weekday of the period is tested,
                        ' which the week-in-month check needs.
                        myDate = myDate.AddDays(1)

                    End While

                End If


'''********************************Patten 2*************************************

                '' order is Week/day of week (list for each week/day, start date, end date)
                If Booking_Type_ID = 3 And booking_pattern2 = -1 Then
                    ' Pattern 2 occurrences start at Pattern2_Date_Start and repeat every
                    ' Week_Span days. Only week values 0 to 3 set a step, of 7, 14, 21 or 28 days.
                    Dim Pattern2_Week As Integer = DB_Family_View_Single.ViewSV("Pattern2_week", row)
                    Dim Pattern2_day As Integer = DB_Family_View_Single.ViewSV("Pattern2_day", row)
                    Dim Pattern2_Date_Start = DB_Family_View_Single.ViewSV("Pattern2_Date_Start", row)
                    Dim Pattern2_Date_Finish = DB_Family_View_Single.ViewSV("Pattern2_Date_Finish", row)
                    Dim Week_Span As Integer
                    Select Case Pattern2_Week
                        Case 0
                            Week_Span = 7
                        Case 1
                            Week_Span = 14
                        Case 2
                            Week_Span = 21
                        Case 3
                            Week_Span = 28
                    End Select


                    ' Only the start is cut to midnight. Each myDate is a midnight value, so a
                    ' date falling on the finish day still passes the myDate >
                    ' Pattern2_Date_Finish test.
                    Pattern2_Date_Start = CDate(Pattern2_Date_Start).Date
                    Dim myDate As Date = Pattern2_Date_Start
                    ' Skips the booking when its series and the report period do not overlap, that
                    ' is, when the period ends before the series starts or the series finishes
                    ' before the period starts.
                    If Not (PassDate2 < Pattern2_Date_Start OrElse Pattern2_Date_Finish < PassDate1) Then
                        'now add days (step to next week) and 
                        '       test if we are past the end definition (howver no email required so dates tested)
                        '       test if we are before the start of our search period
                        '       test if we are on a valid adhoc booking.

                        While myDate <= PassDate2
                            ' Dates before the period are not added, but they still advance
                            ' through Punch_0ut_Day, keeping the step aligned to the series start.
                            ' For example, start day 1, span 14 and period days 10–31 skip day 1,
                            ' add days 15 and 29, and stop before day 43.
                            If Not (myDate < Pattern2_Date_Start OrElse myDate > Pattern2_Date_Finish) Then
                                If myDate < PassDate1 Then GoTo Punch_0ut_Day
                                Dim pattern_DB_response As Integer
                                pattern_DB_response = Check_Pattern_DB_Exclusion(myDate, Booking_id, LBRef, Exclusion_Result)
                                If pattern_DB_response <> -1 Then
                                    If flag_Venue_Aware = 0 Then
                                        flag_Venue_Aware = -1

                                        booker_surname = DB_Family_View_Single.ViewSV("Contact_Surname", (row))

                                        booker_given = DB_Family_View_Single.ViewSV("Contact_Given", (row))

                                        notes = ""
                                        Dim Frow_administrator_id As Integer
                                        Dim Lrow_administrator_name
                                        Frow_administrator_id = DB_Family_View_Single.ViewSV("Administrator_id", (row))
                                        Lrow_administrator_name = LRow4("Administrator_id=" & Frow_administrator_id)
                                        If Lrow_administrator_name.length > 0 Then
                                            notes = Vrow(Lrow_administrator_name(0)("Administrator_name"))
                                        End If

                                        BookingDateTime = Date_Short_Time(DB_Family_View_Single.ViewSV("Created", (row)))

                                        Contact_Phone = DB_Family_View_Single.ViewSV("Contact_Phone", (row))
                                        Contact_Mobile = DB_Family_View_Single.ViewSV("Contact_Mobile", (row))
                                        Contact_email = DB_Family_View_Single.ViewSV("Contact_Email", (row))
                                        If bk_notes = -1 Then booking_notes = DB_Family_View_Single.ViewSV("Notes", (row))


                                    End If


                                    ' Pattern 2 rows share the fixed-row layout. The time in the
                                    ' key comes from the booking's start, not from
                                    ' Pattern2_Date_Start.
                                    BookingtypeStr = "Pattern 2"

                                    If Venue_Month_Display_Active = 0 Then
                                        Datagridview_Global.Rows.Add(myDate.ToString(Forced_Date_Format), Date_From.ToString("hh:mm tt"), FinishTime, myDate.ToString("yyyyMMdd") & BookingTime, Rooms, event1, booker_given & " " & booker_surname, notes, BookingDateTime, BookingtypeStr, Contact_Phone, Contact_Mobile, Contact_email, booker_surname, booker_given, Booking_id, booking_notes)
                                    Else
                                        Datagridview_Global.Rows.Add(myDate.ToString(Forced_Date_Format), Date_From.ToString("hh:mm tt"), FinishTime, myDate.ToString("yyyyMMdd") & BookingTime, Rooms, event1, booker_given & " " & booker_surname, notes, BookingDateTime, BookingtypeStr, Contact_Phone, Contact_Mobile, Contact_email, booker_surname, booker_given, Booking_id, "", AlertDaysStr)
                                    End If

                                End If

                            End If

110:
Punch_0ut_Day:
                            ' Steps forward by whole repeat intervals from the series start, not
                            ' from PassDate1.
                            myDate = myDate.AddDays(Week_Span)


                        End While
                    End If

                End If


' Jump target for a filtered-out booking, placed just before Next so the pass moves on to the next
' row.
Punch_0ut_Next2:
120:
            Next

            ' Column 3 holds the yyyyMMddHHmm key. pass6 = -1 sorts oldest first; any other value
            ' sorts newest first.
            If LBroom_ID = -1 Then
                Datagridview_Global.Sort(Datagridview_Global.Columns(3), System.ComponentModel.ListSortDirection.Ascending)
            Else
                Datagridview_Global.Sort(Datagridview_Global.Columns(3), System.ComponentModel.ListSortDirection.Descending)
            End If


2102:

        Catch ex As Exception
            ' Errors go to err with the calendar report label. Rows already added stay in the
            ' grid, unsorted if the failure came before the sort.
            Dim errstr As String = ""
            err("Venue Booking Calendar Report Data Get", ex, errstr, 0)
        End Try
    End Sub
End Module
