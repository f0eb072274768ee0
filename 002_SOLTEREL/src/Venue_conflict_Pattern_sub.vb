''' <summary>
''' Checks a proposed venue booking against the venue's existing bookings and adds the Booking_id of
''' each clashing one to Global_listbox, in three variants: Pattern2 against fixed (type 1) rows,
''' and fixed or Pattern1 against pattern (type 2) rows. Each public Sub queries Tbl_Venue_Booking
''' for one venue and booking type, leaving out the booking being edited, and opens the result into
''' DB_Family_View_Single. It also loads the venue's room rows into DB_Family_View_Single2 only
''' while the ByRef first_time latch is still 0. It then walks rows 0 to MaxRowSV and calls its
''' Function with the row index, so the Function's ViewSV reads depend on that view still holding
''' the rows. Each Function returns Integer 0 for False or -1 for True, which is why callers test
''' for -1. Periods that cross midnight are handled by also matching the neighbouring weekday and
''' moving one period by a day.
''' </summary>
Module Pattern2_To_Fixed
    Public Sub Conflict_Pattern2_To_Fixed(ByVal mode As Integer, ByVal Booking_Period As DateTimePicker, ByVal Finish_Date_Time As DateTime, ByVal Booking1_End_Date As DateTime, ByVal Room_List_Qry As String, ByVal Exclusion_Dates As DataGridView, ByVal Bk_Venue_id As Integer, ByVal Venue_Booking_Existing_Id As Integer, ByVal Booking_Date As DateTimePicker, ByVal DtTimeStart As Date, ByVal DtTimeFinish As Date, ByVal Pattern_Available_Day As ComboBox, ByVal Bk1 As CheckBox, ByVal Bk2 As CheckBox, ByVal Bk3 As CheckBox, ByVal Bk4 As CheckBox, ByVal Bk5 As CheckBox, ByRef first_time As Integer, ByRef first_time_exclusion As Integer, ByVal Wk_Of_Month() As Integer, ByVal DaysAdd As Integer, ByVal pattern2_day As Integer, ByVal Pattern2_Date_Start As DateTime, ByVal Pattern2_Date_Finish As DateTime)
        '***********************************************************************************************************************************************
        '*
        '* Function to open the appropriate record sets - V14.01 - 19.03.19
        '*
        '***********************************************************************************************************************************************
        Try
            ' Only fixed bookings (Booking_Type 1) of this venue are candidates here; the ID is
            ' concatenated straight into the SQL text.
            Dim SQL_String5 = "SELECT * FROM [Tbl_Venue_Booking] WHERE [Venue_Project_id] = " & Bk_Venue_id & " AND [Booking_Type] = 1 "
            ' When an existing booking is being changed, its own row is left out so it cannot be
            ' reported as clashing with itself; 0 or a negative ID means a new booking and leaves
            ' the query unfiltered.
            If Venue_Booking_Existing_Id > 0 Then
                SQL_String5 = SQL_String5 & " AND Booking_ID <>" & Venue_Booking_Existing_Id
            End If
            ' The room rows are loaded once per check: first_time is ByRef, so setting it to -1
            ' stops later calls sharing the same variable from reloading them.
            If first_time = 0 Then
                DB_Family_View_Single2.OpenSV2("SELECT * FROM [Tbl_Venue_Booking_Room] WHERE [Venue_Project_id] = " & Bk_Venue_id & ";")
                first_time = -1
            End If
            ' Opening this query replaces what DB_Family_View_Single held, and the Function below
            ' reads row x from it, so this must come before the loop.
            DB_Family_View_Single.OpenSV(SQL_String5)

            Dim Booking_X As Integer

            ' MaxRowSV is not set here; the loop relies on it matching the row count of the query
            ' just opened.
            For x = 0 To MaxRowSV
                Booking_X = DB_Family_View_Single.ViewSV("Booking_id", x)

                ' With the room search active, a booking is only tested when LRow2 returns at
                ' least one entry for its ID combined with Room_List_Qry; otherwise every row of
                ' the venue is tested.
                If Conflict_Booking_Search_Active = -1 Then
                    If DataRow_Retrieve_Data.LRow2("Booking_ID= " & Booking_X & " AND " & Room_List_Qry).length > 0 Then
                        ' SelectedIndex of the day combo is passed as Day_of_week, but the
                        ' Function does not use it; the weekday it matches on is pattern2_day.
                        If Pattern2_To_Fixed_DB_Time_Sub(x, DtTimeStart, Finish_Date_Time, pattern2_day, DaysAdd, Pattern_Available_Day.SelectedIndex, Booking_Period, Exclusion_Dates, Pattern2_Date_Start, Pattern2_Date_Finish) = -1 Then
                            Global_listbox.items.add(Booking_X)
                        End If
                    End If
                Else
                    If Pattern2_To_Fixed_DB_Time_Sub(x, DtTimeStart, Finish_Date_Time, pattern2_day, DaysAdd, Pattern_Available_Day.SelectedIndex, Booking_Period, Exclusion_Dates, Pattern2_Date_Start, Pattern2_Date_Finish) = -1 Then
                        Global_listbox.items.add(Booking_X)
                    End If
                End If
            Next x

        Catch ex As Exception
            ' strSubName stays empty, so only the label text identifies where the error came from
            ' when Error_Control.err reports it.
            Dim strSubName As String = ""
            Error_Control.err("Venue Booking Pattern2 to Fixed", ex, strSubName, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Walks each calendar day of one stored fixed booking and, for each, each Pattern2 occurrence
    ''' from Pattern2_Date_Start to Pattern2_Date_Finish stepping DaysAdd days, returning -1 at the
    ''' first overlap not cleared by the exclusion grid, else 0.
    ''' </summary>
    Public Function Pattern2_To_Fixed_DB_Time_Sub(ByVal x As Integer, ByVal Form_Start As Date, ByVal Form_Finish As Date, ByVal pattern2_day As Integer, ByVal DaysAdd As Integer, ByVal Day_of_week As Integer, ByVal Booking_Period As DateTimePicker, ByVal Exclusion_Dates As DataGridView, ByVal Pattern2_Date_Start As DateTime, ByVal Pattern2_Date_Finish As DateTime) As Integer
        '************************************************************************************************************************************************
        '
        '* Venue Function to df if there is a clash when changing a booking to pattern 2 Fixed booking
        '* Called by 'Check Conflict'
        '
        '* Only called when a date on a fixed booking matches the selected pattern day.
        '* Sub 'changebkpattern2' ensures the start and end time of a pattern 2 job is before or after the finish and start times
        '* of an already changed booking.(so a job cannot finish or start on the same day). Because of this the Fixed booking and Pattern 2 must be 
        '* on different calendar days, and so not the same date.
        '*
        '************************************************************************************************************************************************
        Pattern2_To_Fixed_DB_Time_Sub = False
        '************************************************************************************************************************************************
        Dim Hours_Add_X As Integer
        Dim Minutes_Add_X As Integer
        ' Booking_Start carries both the first date and the start time; Booking1_Date_to gives the
        ' last date and Booking_Finish supplies the finish time used below.
        Dim Date_Book_Start As Date = DB_Family_View_Single.ViewSV("Booking_Start", x)
        Dim Date_Book_Finish As Date = DB_Family_View_Single.ViewSV("Booking1_Date_to", x)

        Dim Time_Book_Start As Date = DB_Family_View_Single.ViewSV("Booking_Finish", x)

        ' The first two arguments are wrapped in parentheses, so copies are passed and the call
        ' cannot change Time_Book_Start or Date_Book_Start; only Hours_Add_X and Minutes_Add_X are
        ' read back and later added to each day's start.
        work_out_time_Booking((Time_Book_Start), (Date_Book_Start), Hours_Add_X, Minutes_Add_X)

        Dim Form_Start_before As Integer = 0
        Dim Form_Start_after As Integer = 0

        ' True (stored as -1) when the proposed period ends at an earlier time of day than it
        ' starts, e.g. 22:00 to 02:00, meaning it runs into the next day.
        If Form_Start.TimeOfDay > Form_Finish.TimeOfDay Then
            Form_Start_after = True
        End If
        ' Same test for the stored fixed booking: a start time later than its finish time means it
        ' crosses midnight.
        If Date_Book_Start.TimeOfDay > Time_Book_Start.TimeOfDay Then
            Form_Start_before = True
        End If


        Dim BookingDate_Start_Date As Object
        Dim Pattern2_Date_Current As Object
        '*Loop * if fixed booking spans more than one day
        While (Date_Book_Start.Date <= Date_Book_Finish.Date)
            BookingDate_Start_Date = CDate(Date_Book_Start)
            BookingDate_Start_Date = BookingDate_Start_Date.AddHours(Hours_Add_X) 'As the time is not saved in the normal Date_Start/Finish the time must be added to the date
            BookingDate_Start_Date = BookingDate_Start_Date.AddMinutes(Minutes_Add_X)

            ' DaysAdd must be positive for this inner loop to reach a date after
            ' Pattern2_Date_Finish and stop.
            Pattern2_Date_Current = Pattern2_Date_Start
            Do Until Pattern2_Date_Current.Date > Pattern2_Date_Finish.Date
                '******************************************
                'Is the fixed date a pattern2 match
                Dim ans_pattern As Integer = 0
                ' DayOfWeek counts Sunday as 0 through Saturday as 6, so pattern2_day must use the
                ' same numbering to match.
                If pattern2_day = Date_Book_Start.DayOfWeek Then
                    ans_pattern = -1
                End If
                ' A proposed period running past midnight can also hit a fixed booking on the next
                ' weekday; e.g. pattern2_day 6 (Saturday) gives re 7, wrapped to 0, so Sunday
                ' fixed dates also match.
                If Form_Start_after = True Then
                    Dim re As Integer = pattern2_day + 1
                    If re = 7 Then
                        re = 0
                    End If
                    If re = Date_Book_Start.DayOfWeek Then
                        ans_pattern = -1
                    End If
                End If
                ' A fixed booking crossing midnight can reach into the pattern day from the day
                ' before; e.g. pattern2_day 0 (Sunday) gives -1, wrapped to 6, so Saturday fixed
                ' dates also match.
                If Form_Start_before = True Then
                    Dim re As Integer = pattern2_day - 1
                    If re = -1 Then
                        re = 6
                    End If
                    If re = Date_Book_Start.DayOfWeek Then
                        ans_pattern = -1
                    End If
                End If

                If ans_pattern = -1 Then '- if the fixed date matches the pattern2 day
                    ' The proposed start is rebuilt on the current pattern date with the form's
                    ' hour and minute and zero seconds, so the seconds of Form_Start are ignored.
                    Dim Form_Start_Date As New Date(Pattern2_Date_Current.year, Pattern2_Date_Current.month, Pattern2_Date_Current.day, Form_Start.Hour, Form_Start.Minute, 0)
                    Dim Form_Finish_Date As Object
                    Form_Finish_Date = (Form_Start_Date)
                    ' Booking_Period is read as a duration from its hour and minute; e.g. a value
                    ' of 03:30 on a 22:00 start gives a finish of 01:30 the next date.
                    Form_Finish_Date = Form_Finish_Date.AddHours(Booking_Period.Value.Hour)
                    Form_Finish_Date = Form_Finish_Date.Addminutes(Booking_Period.Value.Minute)
                    ' The stored period for this day runs from Date_Book_Start to
                    ' BookingDate_Start_Date, i.e. the same date plus the offsets worked out
                    ' above.
                    If OverlappingPeriods(Date_Book_Start, BookingDate_Start_Date, Form_Start_Date, Form_Finish_Date) = True Then
                        If Check_Pattern_Window_Exclusion(Date_Book_Start, Exclusion_Dates) = False Then
                            Pattern2_To_Fixed_DB_Time_Sub = True
                            ' The first clash ends both loops at once, leaving the return value
                            ' -1; later days are not checked.
                            GoTo Conflict_End_of_Checking
                        End If

                    End If
                End If

                ' Pattern occurrences keep the time built above because only the date of
                ' Pattern2_Date_Current is used.
                Pattern2_Date_Current = Pattern2_Date_Current.AddDays(DaysAdd)
            Loop
            ' Next calendar day of the fixed booking; the inner Pattern2 walk restarts from
            ' Pattern2_Date_Start each time.
            Date_Book_Start = Date_Book_Start.AddDays(1)
        End While
Conflict_End_of_Checking:
    End Function
End Module

Module Fixed_To_Pattern1
    Public Sub Conflict_Fixed_To_Pattern1(ByVal mode As Integer, ByVal Booking_Date_to As DateTimePicker, ByVal Booking_Period As DateTimePicker, ByVal Finish_Date_Time As DateTime, ByVal Booking1_Start_Date As DateTime, ByVal Booking1_End_Date As DateTime, ByVal Room_List_Qry As String, ByVal Exclusion_Dates As DataGridView, ByVal Bk_Venue_id As Integer, ByVal Venue_Booking_Existing_Id As Integer, ByVal Booking_Date As DateTimePicker, ByVal DtTimeStart As Date, ByVal DtTimeFinish As Date, ByVal Pattern_Available_Day As ComboBox, ByVal Bk1 As CheckBox, ByVal Bk2 As CheckBox, ByVal Bk3 As CheckBox, ByVal Bk4 As CheckBox, ByVal Bk5 As CheckBox, ByRef first_time As Integer, ByRef first_time_exclusion As Integer, ByVal Wk_Of_Month() As Integer, ByVal DaysAdd As Integer, ByVal pattern2_day As Integer, ByVal Pattern2_Date_Start As DateTime, ByVal Pattern2_Date_Finish As DateTime)
        '***********************************************************************************************************************************************
        '*
        '* Function to open the appropriate record sets - V14.01 - 19.03.19
        '*
        '***********************************************************************************************************************************************
        Try
            ' Here the stored candidates are pattern bookings (Booking_Type 2), which carry
            ' Pattern_Day and the Pattern_1 to Pattern_5 week flags read by the Function.
            Dim SQL_String5 = "SELECT * FROM [Tbl_Venue_Booking] WHERE [Venue_Project_id] = " & Bk_Venue_id & " AND [Booking_Type] = 2 "
            If Venue_Booking_Existing_Id > 0 Then
                SQL_String5 = SQL_String5 & " AND Booking_ID <>" & Venue_Booking_Existing_Id
            End If
            ' Unlike the other two Subs, the booking rows are opened before the room rows; the two
            ' views are separate, so the order does not affect the loop.
            DB_Family_View_Single.OpenSV(SQL_String5)

            If first_time = 0 Then
                DB_Family_View_Single2.OpenSV2("SELECT * FROM [Tbl_Venue_Booking_Room] WHERE [Venue_Project_id] = " & Bk_Venue_id & ";")
                first_time = -1
            End If

            Dim Booking_X As Integer

            For x = 0 To MaxRowSV
                Booking_X = DB_Family_View_Single.ViewSV("Booking_id", x)
                '**************************************************************************************************
                If Conflict_Booking_Search_Active = -1 Then
                    If DataRow_Retrieve_Data.LRow2("Booking_ID= " & Booking_X & " AND " & Room_List_Qry).length > 0 Then
                        ' first_time_exclusion is passed on ByRef so the exclusion check can keep
                        ' its state across every row and across repeated calls.
                        If Fixed_To_Pattern1_DB_Time_Sub(x, Booking_X, first_time_exclusion, Booking_Date_to, Bk_Venue_id, DtTimeStart, Finish_Date_Time, Booking_Period, Exclusion_Dates) = -1 Then
                            Global_listbox.items.add(Booking_X)
                        End If
                    End If
                Else
                    If Fixed_To_Pattern1_DB_Time_Sub(x, Booking_X, first_time_exclusion, Booking_Date_to, Bk_Venue_id, DtTimeStart, Finish_Date_Time, Booking_Period, Exclusion_Dates) = -1 Then
                        Global_listbox.items.add(Booking_X)
                    End If
                End If
            Next x

        Catch ex As Exception
            Dim strSubName As String = ""
            Error_Control.err("Venue Booking Analysis Fixed to Pattern1", ex, strSubName, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Walks each day of the proposed period from Form_Start to the date in Booking_Date_to and
    ''' tests it against one stored weekly booking in row x, returning -1 at the first overlap on a
    ''' matching day that is not excluded, else 0.
    ''' </summary>
    Public Function Fixed_To_Pattern1_DB_Time_Sub(ByVal x As Integer, ByVal id As Integer, _
ByRef first_time_exclusion As Integer, ByVal Booking_Date_to As DateTimePicker, ByVal Bk_Venue_id As Integer, ByVal Form_Start As Date, ByVal Form_Finish As Date, ByVal Booking_Period As DateTimePicker, ByVal Exclusion_Dates As DataGridView) As Integer
        '************************************************************************************************************************************************
        '
        '* Venue Function to df if there is a clash between a fixed booking and a proposed weekly booking
        '* Called by 'Check Conflict'
        '
        '************************************************************************************************************************************************
        Fixed_To_Pattern1_DB_Time_Sub = False
        '************************************************************************************************************************************************
        '**************************************************************
        '* code reworked for version 14.04

        Dim Hours_Add_X As Integer
        Dim Minutes_Add_X As Integer

        ' Pattern_Day is the stored booking's weekday, compared below with DayOfWeek, so 0 is
        ' Sunday.
        Dim Booking_Method As Integer = DB_Family_View_Single.ViewSV("Pattern_Day", x)
        Dim Date_Book_Start As Date = DB_Family_View_Single.ViewSV("Booking_Start", x)
        Dim Booking_Date_To_Book As Date = DB_Family_View_Single.ViewSV("Booking_Finish", x)

        ' Indexes 1 to 5 stand for the week flags; index 0 is never set and stays 0.
        Dim Week_Pattern(5) As Integer

        work_out_time_Booking((Booking_Date_To_Book), (Date_Book_Start), Hours_Add_X, Minutes_Add_X)

        ' A stored flag of 1 becomes -1 in Week_Pattern, which is what Test_Week_of_Month
        ' receives.
        If DB_Family_View_Single.ViewSV("Pattern_1", x) = 1 Then
            Week_Pattern(1) = -1
        End If
        If DB_Family_View_Single.ViewSV("Pattern_2", x) = 1 Then
            Week_Pattern(2) = -1
        End If
        If DB_Family_View_Single.ViewSV("Pattern_3", x) = 1 Then
            Week_Pattern(3) = -1
        End If
        If DB_Family_View_Single.ViewSV("Pattern_4", x) = 1 Then
            Week_Pattern(4) = -1
        End If
        If DB_Family_View_Single.ViewSV("Pattern_5", x) = 1 Then
            Week_Pattern(5) = -1
        End If

        Dim Form_Start_before As Integer = 0
        Dim Form_Start_after As Integer = 0
        Dim Date_Book_Start_before As Integer = 0
        Dim Date_Book_Start_after As Integer = 0
        Dim Book_Date_start_prev_Day As Integer
        Dim Book_Date_start_next_Day As Integer

        ' If the proposed period runs past midnight, the day before the pattern day also matches;
        ' e.g. Booking_Method 0 (Sunday) gives -1, wrapped to 6, and Form_Start_before marks that
        ' wrap.
        If Form_Start.TimeOfDay > Form_Finish.TimeOfDay Then
            Form_Start_after = True
            Book_Date_start_next_Day = Booking_Method - 1
            If Book_Date_start_next_Day = -1 Then
                Form_Start_before = True
                Book_Date_start_next_Day = 6
            End If
        Else
            Book_Date_start_next_Day = Booking_Method
        End If

        ' If the stored booking runs past midnight, the day after the pattern day also matches;
        ' e.g. Booking_Method 6 gives 7, wrapped to 0, and Date_Book_Start_before marks that wrap.
        If Date_Book_Start.TimeOfDay > Booking_Date_To_Book.TimeOfDay Then
            Date_Book_Start_after = True
            Book_Date_start_prev_Day = Booking_Method + 1
            If Book_Date_start_prev_Day = 7 Then
                Date_Book_Start_before = True
                Book_Date_start_prev_Day = 0
            End If
        Else
            Book_Date_start_prev_Day = Booking_Method
        End If
        Dim Add_Day_to_BD_after As Date


        '*Loop * if fixed booking spans more than one day
        While (Form_Start.Date <= Booking_Date_to.Value.Date)
            ' Days outside the stored booking's selected weeks of the month are skipped before any
            ' time comparison.
            If Test_Week_of_Month(Week_Pattern, Form_Start, Form_Start_after, Date_Book_Start_after) = True Then

                '******************************************
                'Object copy
                Add_Day_to_BD_after = Form_Start
                Add_Day_to_BD_after = Add_Day_to_BD_after.AddHours(Booking_Period.Value.Hour)
                Add_Day_to_BD_after = Add_Day_to_BD_after.AddMinutes(Booking_Period.Value.Minute)
                'A new date is created using the Booking_Date date and the time part of Date_Book_Start
                Dim Date_Book_Start_New As New Date(Form_Start.Year, Form_Start.Month, Form_Start.Day, Date_Book_Start.Hour, Date_Book_Start.Minute, 0)

                Dim Ans_pattern As Integer = 0
                If Form_Start.DayOfWeek = Booking_Method Then
                    Ans_pattern = -1
                End If
                ' On the day before the pattern day the stored start is moved to the next date;
                ' e.g. pattern day 3, proposed day 2: 2 > 3 fails, so AddDays(1), and with
                ' Booking_Method 0 the wrap flag also leads to AddDays(1).
                If Form_Start_after = True Then
                    If Form_Start.DayOfWeek = Book_Date_start_next_Day Then
                        Ans_pattern = -1
                        If Form_Start.DayOfWeek > Booking_Method And Form_Start_before = False Then
                            Date_Book_Start_New = Date_Book_Start_New.AddDays(-1)
                        Else
                            Date_Book_Start_New = Date_Book_Start_New.AddDays(1)
                        End If
                    End If
                End If
                ' On the day after the pattern day the stored start is moved back a date; e.g.
                ' pattern day 3, proposed day 4: 4 > 3 gives AddDays(-1), and with pattern day 6
                ' the wrap flag gives the same.
                If Date_Book_Start_after = True Then
                    If Form_Start.DayOfWeek = Book_Date_start_prev_Day Then
                        Ans_pattern = -1
                        If Form_Start.DayOfWeek > Booking_Method Or Date_Book_Start_before = True Then
                            Date_Book_Start_New = Date_Book_Start_New.AddDays(-1)
                        Else
                            Date_Book_Start_New = Date_Book_Start_New.AddDays(1)
                        End If
                    End If
                End If
                If Ans_pattern = -1 Then
                    ' The stored finish is the moved start plus the offsets from
                    ' work_out_time_Booking, so a period crossing midnight ends on the following
                    ' date.
                    Dim Booking_Date_To_Book_New As Date
                    Booking_Date_To_Book_New = Date_Book_Start_New
                    Booking_Date_To_Book_New = Booking_Date_To_Book_New.AddHours(Hours_Add_X)
                    Booking_Date_To_Book_New = Booking_Date_To_Book_New.AddMinutes(Minutes_Add_X)
                    ' Only days marked in Ans_pattern get the overlap test; other weekdays fall
                    ' through to the next date.
                    If OverlappingPeriods(Date_Book_Start_New, Booking_Date_To_Book_New, Form_Start, Add_Day_to_BD_after) = True Then
                        ' A clash counts only if the exclusion check for this proposed date, the
                        ' stored booking id and the venue returns False.
                        If Check_Pattern_DB_Exclusion(Form_Start, id, Bk_Venue_id, first_time_exclusion) = False Then
                            Fixed_To_Pattern1_DB_Time_Sub = True
                            GoTo Conflict_End_of_Checking
                        End If
                    End If
                End If
            End If
            '*****************************************
            'code added to check if continues next day
            Form_Start = Form_Start.AddDays(1)
        End While

Conflict_End_of_Checking:
    End Function
End Module

Module Pattern1_To_Pattern1
    Public Sub Conflict_Pattern1_To_Pattern1(ByVal mode As Integer, ByVal Booking_Period As DateTimePicker, ByVal Finish_Date_Time As DateTime, ByVal Booking1_Start_Date As DateTime, ByVal Booking1_End_Date As DateTime, ByVal Room_List_Qry As String, ByVal Exclusion_Dates As DataGridView, ByVal Bk_Venue_id As Integer, ByVal Venue_Booking_Existing_Id As Integer, ByVal Booking_Date As DateTimePicker, ByVal DtTimeStart As Date, ByVal DtTimeFinish As Date, ByVal Pattern_Available_Day As ComboBox, ByVal Bk1 As CheckBox, ByVal Bk2 As CheckBox, ByVal Bk3 As CheckBox, ByVal Bk4 As CheckBox, ByVal Bk5 As CheckBox, ByRef first_time As Integer, ByRef first_time_exclusion As Integer, ByVal Wk_Of_Month() As Integer, ByVal DaysAdd As Integer, ByVal pattern2_day As Integer, ByVal Pattern2_Date_Start As DateTime, ByVal Pattern2_Date_Finish As DateTime)
        '***********************************************************************************************************************************************
        '*
        '* Function to open the appropriate record sets - V14.01 - 19.03.19
        '*
        '***********************************************************************************************************************************************
        Try
            ' Stored candidates are pattern bookings of the venue; both sides of the comparison
            ' are weekly patterns.
            Dim SQL_String5 = "SELECT * FROM [Tbl_Venue_Booking] WHERE [Venue_Project_id] = " & Bk_Venue_id & " AND [Booking_Type] = 2 "
            If Venue_Booking_Existing_Id > 0 Then
                SQL_String5 = SQL_String5 & " AND Booking_ID <>" & Venue_Booking_Existing_Id
            End If
            ' Wk_Of_Month is an array, so ByVal passes its reference and this clearing and filling
            ' change the caller's array too; it needs at least six elements, with index 0 always
            ' left 0.
            Array.Clear(Wk_Of_Month, 0, Wk_Of_Month.Length)
            If Bk1.Checked = True Then
                Wk_Of_Month(1) = 1
            End If
            If Bk2.Checked = True Then
                Wk_Of_Month(2) = 1
            End If
            If Bk3.Checked = True Then
                Wk_Of_Month(3) = 1
            End If
            If Bk4.Checked = True Then
                Wk_Of_Month(4) = 1
            End If
            If Bk5.Checked = True Then
                Wk_Of_Month(5) = 1
            End If
            ' Same once-only room load as in the other Subs, sharing the ByRef first_time latch.
            If first_time = 0 Then
                DB_Family_View_Single2.OpenSV2("SELECT * FROM [Tbl_Venue_Booking_Room] WHERE [Venue_Project_id] = " & Bk_Venue_id & ";")
                first_time = -1
            End If
            DB_Family_View_Single.OpenSV(SQL_String5)

            Dim Booking_X As Integer

            For x = 0 To MaxRowSV
                Booking_X = DB_Family_View_Single.ViewSV("Booking_id", x)

                If Conflict_Booking_Search_Active = -1 Then
                    If DataRow_Retrieve_Data.LRow2("Booking_ID= " & Booking_X & " AND " & Room_List_Qry).length > 0 Then
                        ' SelectedIndex of the day combo is used directly as the proposed weekday,
                        ' so its item order must match the stored Pattern_Day numbering.
                        If Pattern1_To_Pattern1_DB_Time_Sub(x, DtTimeStart, Finish_Date_Time, Wk_Of_Month, Pattern_Available_Day.SelectedIndex, Booking_Period, Exclusion_Dates) = -1 Then
                            Global_listbox.items.add(Booking_X)
                        End If
                    End If
                Else
                    If Pattern1_To_Pattern1_DB_Time_Sub(x, DtTimeStart, Finish_Date_Time, Wk_Of_Month, Pattern_Available_Day.SelectedIndex, Booking_Period, Exclusion_Dates) = -1 Then
                        Global_listbox.items.add(Booking_X)
                    End If
                End If
            Next x

        Catch ex As Exception
            Dim strSubName As String = ""
            Error_Control.err("Venue Booking Analysis Pattern1 to Pattern1", ex, strSubName, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Compares two weekly patterns by weekday, week of month and time of day only, with no
    ''' calendar date range; returns -1 when they share a weekday and a week and their times
    ''' overlap, else 0.
    ''' </summary>
    Public Function Pattern1_To_Pattern1_DB_Time_Sub(ByVal x As Integer, ByVal Form_Start As Date, ByVal Form_Finish As Date, ByVal Wk_Of_Month() As Integer, ByVal Day_of_week As Integer, ByVal Booking_Period As DateTimePicker, ByVal Exclusion_Dates As DataGridView) As Integer
        '************************************************************************************************************************************************************
        '
        '* Venue Function to df if there is a clash between a changed pettern1 booking and a non changed pattern1 booking
        '* Called by 'Check Conflict'
        '
        '************************************************************************************************************************************************************
        Pattern1_To_Pattern1_DB_Time_Sub = False
        '************************************************************************************************************************************************
        Dim Hours_Add_X3 As Integer
        Dim Minutes_Add_X3 As Integer
        Dim Day_Start_before As Integer = 0
        Dim Day_start_after As Integer = 0
        Dim Day_Before_Prev_Week As Integer = 0
        Dim Day_alternate_week As Integer = 0
        Dim Get_pattern_start_date2 As Date
        Dim Get_pattern_finish_date2 As Date
        Dim time_Start2 As Date
        Dim time_finish2 As Date
        Dim Booking_Method As Integer
        Dim Week_Pattern(5) As Integer
        Dim Booking_Day_Before As Integer
        Dim Booking_Day_After As Integer

        Get_pattern_start_date2 = DB_Family_View_Single.ViewSV("Booking_Start", x)
        Get_pattern_finish_date2 = DB_Family_View_Single.ViewSV("Booking_Finish", x)
        work_out_time_Booking((Get_pattern_finish_date2), (Get_pattern_start_date2), Hours_Add_X3, Minutes_Add_X3)

        ' Both periods are anchored to the same arbitrary date so only times of day and any
        ' one-day shift decide the overlap.
        time_Start2 = New DateTime(2016, 1, 1, Get_pattern_start_date2.Hour, Get_pattern_start_date2.Minute, 0)

        time_finish2 = time_Start2
        time_finish2 = time_finish2.AddHours(Hours_Add_X3)
        time_finish2 = time_finish2.AddMinutes(Minutes_Add_X3)

        Dim Add_Day_to_BD As Date

        ' The proposed period is anchored the same way; e.g. 22:00 for 04:00 gives the first of
        ' the month 22:00 to the second 02:00.
        Dim Date_Form_start As Date = New DateTime(2016, 1, 1, Form_Start.Hour, Form_Start.Minute, 0)
        Add_Day_to_BD = Date_Form_start
        Add_Day_to_BD = Add_Day_to_BD.AddHours(Booking_Period.Value.Hour)
        Add_Day_to_BD = Add_Day_to_BD.AddMinutes(Booking_Period.Value.Minute)

        Booking_Method = DB_Family_View_Single.ViewSV("Pattern_Day", x)
        ' A proposed period crossing midnight can meet a stored booking on the next weekday, with
        ' 6 wrapping to 0.
        If Date_Form_start.TimeOfDay > Add_Day_to_BD.TimeOfDay Then
            Day_start_after = True
            Booking_Day_After = Day_of_week + 1
            If Booking_Day_After = 7 Then
                Booking_Day_After = 0
            End If
        Else
            Booking_Day_After = Day_of_week
        End If

        ' A stored period crossing midnight can meet the proposed day from the day before, with 0
        ' wrapping to 6 and Day_Before_Prev_Week set.
        If time_Start2.TimeOfDay > time_finish2.TimeOfDay Then
            Day_Start_before = True
            Booking_Day_Before = Day_of_week - 1
            If Booking_Day_Before = -1 Then
                Day_Before_Prev_Week = True
                Booking_Day_Before = 6
            End If
        Else
            Booking_Day_Before = Day_of_week
        End If

        ' Covers a Saturday stored booking running into a Sunday proposal, found through the wrap
        ' from day 0 to 6.
        If Day_Before_Prev_Week = True AndAlso Booking_Method = 6 Then
            Day_alternate_week = True
        End If

        ' The same weekday on both sides needs no shift, and the anchored periods are compared as
        ' they stand.
        If Booking_Method = Day_of_week Then
            Day_alternate_week = True
        End If

        ' E.g. proposed Monday 22:00 to 02:00 and stored Tuesday 01:00 to 03:00: the proposal
        ' moves back a day to end at 02:00 on the anchor date, overlapping the stored 01:00 to
        ' 03:00.
        If Day_start_after = True Then
            If Booking_Method = Booking_Day_After Then
                Date_Form_start = Date_Form_start.AddDays(-1)
                Add_Day_to_BD = Add_Day_to_BD.AddDays(-1)
                Day_alternate_week = True
            End If
        End If

        ' E.g. stored Sunday 23:00 to 01:00 and proposed Monday 00:30: the proposal moves forward
        ' a day to 00:30 on the next date, inside the stored period's end.
        If Day_Start_before = True Then
            If Booking_Method = Booking_Day_Before Then
                Date_Form_start = Date_Form_start.AddDays(1)
                Add_Day_to_BD = Add_Day_to_BD.AddDays(1)
                Day_alternate_week = True
            End If
        End If


        ' Without a shared weekday, found by one of the checks above, no week or time test is made
        ' and the result stays 0.
        If Day_alternate_week = True Then
            If DB_Family_View_Single.ViewSV("Pattern_1", x) = 1 Then
                Week_Pattern(1) = 1
            End If
            If DB_Family_View_Single.ViewSV("Pattern_2", x) = 1 Then
                Week_Pattern(2) = 1
            End If
            If DB_Family_View_Single.ViewSV("Pattern_3", x) = 1 Then
                Week_Pattern(3) = 1
            End If
            If DB_Family_View_Single.ViewSV("Pattern_4", x) = 1 Then
                Week_Pattern(4) = 1
            End If
            If DB_Family_View_Single.ViewSV("Pattern_5", x) = 1 Then
                Week_Pattern(5) = 1
            End If
            ' The overlap test does not change between passes, so the result is -1 as soon as one
            ' week index is set on both sides and the times overlap; there is no exclusion check
            ' here.
            For Day_X4 = 1 To 5

                If Wk_Of_Month(Day_X4) = 1 And Week_Pattern(Day_X4) = 1 Then
                    If OverlappingPeriods(Date_Form_start, Add_Day_to_BD, time_Start2, time_finish2) = True Then

                        Pattern1_To_Pattern1_DB_Time_Sub = True
                        GoTo Conflict_End_of_Checking
                    End If
                End If
            Next Day_X4
        End If
Conflict_End_of_Checking:
    End Function

End Module
