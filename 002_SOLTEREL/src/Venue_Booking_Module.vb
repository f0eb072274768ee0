' Supports the venue booking screens: it checks that the Windows short date pattern suits the
' current culture, does time arithmetic, labels dates with weekday names and builds whole-day
' query bounds. The list and combo loaders share one result set: OpenSV runs a query, and ViewSV
' and MaxRowSV then read its rows, so each loader must finish reading before another OpenSV call.
' Analysis_of_Booking turns picker values into start and finish times and a room filter. It then
' runs the three conflict routines chosen by mode, all fed the same shared variables.
Imports System.Net.Mail
Imports System.Globalization


Module Venue_Booking_Module
    ''' <summary>
    ''' Compares the culture name with the first letter Left1 gives for the upper-cased short date
    ''' pattern, and opens the regional settings dialog modally when the two disagree. Cultures
    ''' other than en-AU and en-US are never flagged.
    ''' </summary>
    Public Sub Test_Region_Correct_Date_Format()
        Dim FullCultureName As String = Globalization.CultureInfo.CurrentCulture.ToString

        Dim Reg_Date_Slice_Mask As String = Globalization.CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern

        ' Example: en-AU with pattern "M/d/yyyy" upper-cases to "M/D/YYYY", whose first letter "M"
        ' matches, so pass1 becomes 1.
        If FullCultureName = "en-AU" AndAlso Left1(Reg_Date_Slice_Mask.ToUpper, 1) = "M" Then 'Wrong region - need date format ie dd/MM/yyyy
            ' pass1 is set before ShowDialog, so the value is already in place while the modal
            ' dialog runs.
            pass1 = 1
            Windows_Regional_Settings.ShowDialog()
        End If
        If FullCultureName = "en-US" AndAlso Left1(Reg_Date_Slice_Mask.ToUpper, 1) = "D" Then 'Wrong region - need date format ie MM/dd/yyyy
            pass1 = 2
            Windows_Regional_Settings.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Adds the hour and minute of dtTime2 to dtTime; the date part of dtTime2 is ignored. Example:
    ''' start 9:30 AM plus a period reading 02:45 gives "12:15 PM". Any exception returns an empty
    ''' string.
    ''' </summary>
    Public Function Finished_Time_Work_Out(ByVal dtTime As DateTime, ByVal dtTime2 As DateTime) As String '2 DateTime variables are being used for period and U/time
        Dim hours1, min1 As Integer 'period length
        Try
            ' "HH" reads the 24-hour hour, so a 13-hour period adds 13 hours, not 1.
            hours1 = CInt(dtTime2.ToString("HH"))
            min1 = CInt(dtTime2.ToString("mm"))
            dtTime = dtTime.AddHours(hours1)
            dtTime = dtTime.AddMinutes(min1)
            ' Only the 12-hour time with the culture's AM/PM designator is returned, so a finish
            ' past midnight shows no change of day.
            Return dtTime.ToString("hh:mm tt")
        Catch ex As Exception
        End Try
        Finished_Time_Work_Out = ""
    End Function

    ''' <summary>
    ''' Puts the gap between the two picker values into hh and mm, dates included. TimeSpan.Hours
    ''' drops whole days, so a 26-hour gap gives hh = 2.
    ''' </summary>
    Public Sub Debuct_Time(ByVal tm1 As DateTimePicker, ByVal tm2 As DateTimePicker, ByRef hh As Integer, ByRef mm As Integer)
        Dim duration As TimeSpan = tm1.Value - tm2.Value
        hh = duration.Hours
        mm = duration.Minutes
        ' When tm1 is earlier, the components come out negative, so the difference is taken the
        ' other way. Example: tm1 10:15 and tm2 12:45 give -2 and -30, then 2 and 30, so argument
        ' order does not matter.
        If hh < 0 OrElse mm < 0 Then
            Dim duration2 As TimeSpan = tm2.Value - tm1.Value
            hh = duration2.Hours
            mm = duration2.Minutes
        End If
    End Sub

    ''' <summary>
    ''' Returns only the bracketed English weekday with a leading space, such as " (Monday)",
    ''' whatever the culture.
    ''' </summary>
    Public Function Sort_Venue_Day(ByVal dt As Date) As String
        Sort_Venue_Day = ""
        Dim Check4 As DayOfWeek = dt.DayOfWeek
        Select Case Check4
            Case DayOfWeek.Monday
                Sort_Venue_Day = " (Monday)"
            Case DayOfWeek.Tuesday
                Sort_Venue_Day = " (Tuesday)"
            Case DayOfWeek.Wednesday
                Sort_Venue_Day = " (Wednesday)"
            Case DayOfWeek.Thursday
                Sort_Venue_Day = " (Thursday)"
            Case DayOfWeek.Friday
                Sort_Venue_Day = " (Friday)"
            Case DayOfWeek.Saturday
                Sort_Venue_Day = " (Saturday)"
            Case DayOfWeek.Sunday
                Sort_Venue_Day = " (Sunday)"
        End Select
    End Function

    ''' <summary>
    ''' The function-name variable holds the abbreviated weekday suffix. The Return puts the date,
    ''' formatted with Forced_Date_Format, in front of it.
    ''' </summary>
    Public Function Sort_Venue_Date(ByVal dt As Date) As String
        Sort_Venue_Date = ""
        Dim Check4 As DayOfWeek = dt.DayOfWeek
        Select Case Check4
            Case DayOfWeek.Monday
                Sort_Venue_Date = " (Mon)"
            Case DayOfWeek.Tuesday
                Sort_Venue_Date = " (Tue)"
            Case DayOfWeek.Wednesday
                Sort_Venue_Date = " (Wed)"
            Case DayOfWeek.Thursday
                Sort_Venue_Date = " (Thu)"
            Case DayOfWeek.Friday
                Sort_Venue_Date = " (Fri)"
            Case DayOfWeek.Saturday
                Sort_Venue_Date = " (Sat)"
            Case DayOfWeek.Sunday
                Sort_Venue_Date = " (Sun)"
        End Select
        Return dt.ToString(Forced_Date_Format) & Sort_Venue_Date
    End Function

    ''' <summary>
    ''' Same as Sort_Venue_Date, but with the full weekday name and no brackets.
    ''' </summary>
    Public Function Sort_Venue_Date2(ByVal dt As Date) As String
        Sort_Venue_Date2 = ""
        Dim Check4 As DayOfWeek = dt.DayOfWeek
        Select Case Check4
            Case DayOfWeek.Monday
                Sort_Venue_Date2 = " Monday"
            Case DayOfWeek.Tuesday
                Sort_Venue_Date2 = " Tuesday"
            Case DayOfWeek.Wednesday
                Sort_Venue_Date2 = " Wednesday"
            Case DayOfWeek.Thursday
                Sort_Venue_Date2 = " Thursday"
            Case DayOfWeek.Friday
                Sort_Venue_Date2 = " Friday"
            Case DayOfWeek.Saturday
                Sort_Venue_Date2 = " Saturday"
            Case DayOfWeek.Sunday
                Sort_Venue_Date2 = " Sunday"
        End Select
        Return dt.ToString(Forced_Date_Format) & Sort_Venue_Date2
    End Function
    ''' <summary>
    ''' Same logic as Debuct_Time, working on Date values instead of pickers.
    ''' </summary>
    Public Sub Debuct_Time2(ByVal tm1 As Date, ByVal tm2 As Date, ByRef hh As Integer, ByRef mm As Integer)
        Dim duration As TimeSpan = tm1 - tm2
        hh = duration.Hours
        mm = duration.Minutes
        If hh < 0 OrElse mm < 0 Then
            Dim duration2 As TimeSpan = tm2 - tm1
            hh = duration2.Hours
            mm = duration2.Minutes
        End If
    End Sub

    Public Function Find_Week_in_Month(ByVal dd As Date) As Integer
        'return 1 for 1-7, 2 for 8-14, 3 for 15-21, 4 for 22-28, 5 for 29-31
        Try
            ' Integer division puts days into blocks of seven. Example: day 29 gives 28 \ 7 = 4,
            ' plus 1, which is 5.
            Return (dd.Day - 1) \ 7 + 1
        Catch ex As Exception
        End Try
        Return 0
    End Function

    ''' <summary>
    ''' Produces string bounds that cover every second of each chosen whole day. The picker values
    ''' are first turned into strings and passed to Correct_Date_Order.
    ''' </summary>
    Public Sub Fix_Venue_Find_Date(ByVal dt1 As DateTimePicker, ByVal dt2 As DateTimePicker, ByRef Date_lower As String, ByRef Date_upper As String)
        Date_lower = dt1.Value
        Date_upper = dt2.Value
        Correct_Date_Order(Date_lower, Date_upper)
        ' The strings are converted back to Date with the current culture, so this round trip
        ' depends on the regional date format.
        Dim LowDate As Date = Date_lower
        Dim HighDate As Date = Date_upper
        ' The invariant culture keeps the query text as MM/dd/yyyy on every machine. Example: day
        ' 5 of month 3 becomes "03/05/yyyy 00:00:01" for its year.
        Date_lower = New Date(LowDate.Year, LowDate.Month, LowDate.Day, 0, 0, 1).ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
        ' The upper bound is the last second of the later day.
        Date_upper = New Date(HighDate.Year, HighDate.Month, HighDate.Day, 23, 59, 59).ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
    End Sub

    ''' <summary>
    ''' The text is fixed width with the most significant part first, so these strings sort in the
    ''' same order as the dates.
    ''' </summary>
    Public Function Date_Time_Sort(ByVal dt As DateTime) As String
        ' The parts are joined with zero padding, so month 1, day 5, hour 10, minute 7 adds
        ' "01051007" after the year.
        Return dt.ToString("yyyyMMddHHmm", CultureInfo.InvariantCulture)
    End Function


    ''' <summary>
    ''' Parses vl with the current culture, keeps only its hour and minute, and sets the picker to
    ''' that time today with seconds at zero. Text that cannot be parsed throws.
    ''' </summary>
    Public Sub Setup_Time(ByRef datepicker As DateTimePicker, ByVal vl As String)
        Dim hh As String
        Dim mm As String
        Dim dt2 As DateTime = Convert.ToDateTime(vl)
        hh = dt2.ToString("HH")
        mm = dt2.ToString("mm")
        datepicker.Value = New DateTime(DateTime.Now.Year, DateTime.Now.Month, DateTime.Now.Day, CInt(hh), CInt(mm), 0)
    End Sub

    ''' <summary>
    ''' Fills the list box with room names and ids for the project held in Venue_Booking_Project_Id.
    ''' The loop runs through MaxRowSV itself.
    ''' </summary>
    Public Sub Load_Venue_Room(room_list As ListBox)
        Dim x As Integer
        room_list.Items.Clear()
        OpenSV("SELECT * FROM [qry_Venue_Load_Room] WHERE [Venue_Project_Id]=" & Venue_Booking_Project_Id & ";")
        For x = 0 To MaxRowSV
            Call ListBuild(room_list, ViewSV("Room_Name", x), ViewSV("Room_Id", x))
        Next
    End Sub

    ''' <summary>
    ''' Same as Load_Venue_Room, but filters on the given id instead of the shared project id.
    ''' </summary>
    Public Sub Load_Venue_Room_with_ID(room_list As ListBox, id As Integer)
        Dim x As Integer
        room_list.Items.Clear()
        OpenSV("SELECT * FROM [qry_Venue_Load_Room] WHERE [Venue_Project_Id]=" & id & ";")
        For x = 0 To MaxRowSV
            Call ListBuild(room_list, ViewSV("Room_Name", x), ViewSV("Room_Id", x))
        Next
    End Sub

    Public Sub Load_Venue_Event(ByVal Event_List As ComboBox)
        Dim x As Integer
        Event_List.Items.Clear()
        OpenSV("SELECT * FROM [Qry_Venue_Load_Event] WHERE [Venue_Project_Id]=" & Venue_Booking_Project_Id & ";")
        For x = 0 To MaxRowSV
            Call ComboBuild(Event_List, ViewSV("Event_Name", x), ViewSV("Event_Id", x))
        Next
    End Sub

    ''' <summary>
    ''' Passing -1 puts a "No Selection" entry with value 0 ahead of the database rows; any other
    ''' value adds nothing.
    ''' </summary>
    Public Sub Load_Venue_Administrator(administrator_List As ComboBox, Optional Add_No_Selection As Integer = 0)
        Dim x As Integer
        administrator_List.Items.Clear()
        If Add_No_Selection = -1 Then
            Call ComboBuild(administrator_List, "No Selection", 0)
        End If
        OpenSV("SELECT * FROM [Qry_Venue_Load_Administrator] WHERE [Venue_Project_Id]=" & Venue_Booking_Project_Id & ";")
        For x = 0 To MaxRowSV
            Call ComboBuild(administrator_List, ViewSV("Administrator_Name", x), ViewSV("Administrator_Id", x))
        Next
    End Sub

    ''' <summary>
    ''' Works out booking times from the pickers and builds the room filter, then runs the conflict
    ''' routines for the booking type given by mode.
    ''' </summary>
    Public Sub Analysis_of_Booking(ByVal Booking_Date As DateTimePicker, ByVal Booking_Date_to As DateTimePicker, ByVal Booking_Time As DateTimePicker, ByVal Booking_Period As DateTimePicker, ByVal mode As Integer, ByVal Bk1 As CheckBox, ByVal Bk2 As CheckBox, ByVal Bk3 As CheckBox, ByVal Bk4 As CheckBox, ByVal Bk5 As CheckBox, ByVal Pattern_Available_Day As ComboBox, ByVal Room_list As CheckedListBox, ByVal Exclusion_Dates As DataGridView, ByVal Venue_Booking_Existing_Id As Integer, ByVal pattern2_week As Integer, ByVal pattern2_day As Integer, ByVal Pattern2_Date_Start As Date, ByVal Pattern2_Date_Finish As Date, Optional ByVal Venue_id As Integer = -1)
        Dim Role As String = ""
        Dim x As Integer
        Dim Rm As Integer
        Dim Booking_Duplicate_Preference As Integer
        Dim Y5 As Integer
        Dim date_variation As Integer
        Dim Potential_Conflict() As Integer
        Dim date_start As Date
        Dim time_start As Date
        Dim time_finish As Date
        Dim date_finish As Date
        Dim time_finish2 As Date
        Dim ClientID As Integer
        Try

            Role = ""
            ' A Venue_id of zero or more overrides the shared project id for the search.
            If Venue_id > -1 Then
                ClientID = Venue_id
            Else
                ClientID = Venue_Booking_Project_Id
            End If

            ' Cleared first so that each analysis starts from an empty list.
            Global_listbox.Items.Clear()

            ' Takes the date from Booking_Date and the time from Booking_Time, with seconds at
            ' zero.
            time_start = New DateTime(Booking_Date.Value.Year, Booking_Date.Value.Month, Booking_Date.Value.Day, Booking_Time.Value.Hour, Booking_Time.Value.Minute, 0)
            date_start = New Date(Booking_Date.Value.Year, Booking_Date.Value.Month, Booking_Date.Value.Day)
            date_finish = New Date(Booking_Date_to.Value.Year, Booking_Date_to.Value.Month, Booking_Date_to.Value.Day)

            'Calculate finish date/time of booking
            time_finish = time_start
            ' Example: a 9:00 start with a period reading 01:30 finishes at 10:30. A finish past
            ' midnight moves to the next date.
            time_finish = time_finish.AddHours(Booking_Period.Value.Hour)
            time_finish = time_finish.AddMinutes(Booking_Period.Value.Minute)

            ' Builds the same time window on the last day, Booking_Date_to.
            time_finish2 = New DateTime(date_finish.Year, date_finish.Month, date_finish.Day, time_start.Hour, time_start.Minute, 0)
            time_finish2 = time_finish2.AddHours(Booking_Period.Value.Hour)
            time_finish2 = time_finish2.AddMinutes(Booking_Period.Value.Minute)

            ' Only when Conflict_Booking_Search_Active is -1 is a room filter built; otherwise Rm
            ' becomes -1 and Role stays empty.
            If Conflict_Booking_Search_Active = -1 Then
                'Build filter for rooms
                Rm = 0
                Booking_Duplicate_Preference = 0
                Role = ""
                For Each selecteditem In Room_list.CheckedItems
                    x = Room_list.Items.IndexOf(selecteditem)
                    ' Booking_Duplicate_Preference works here as a first-item flag, so only the
                    ' later rooms get " OR ". Example: room ids 3 and 7 give "([Room_ID] = 3 OR
                    ' [Room_ID] = 7)", each id as ListItemD returns it.
                    If Booking_Duplicate_Preference = 0 Then
                        Booking_Duplicate_Preference = -1
                        Role = Role & "[Room_ID] = " & ListItemD(Room_list, x)
                    Else
                        Role = Role & " OR [Room_ID] = " & ListItemD(Room_list, x)
                    End If
                Next
                Role = "(" & Role & ")"
                ' With no room checked the filter is "()", so the method returns before any
                ' search.
                If Role = "()" Then Exit Sub
            Else
                Rm = -1
            End If

            'Fixed Date Booking
            ReDim Potential_Conflict(5)

            ' Maps pattern2_week values 0 to 3 to steps of 7, 14, 21 or 28 days; any other value
            ' leaves date_variation at 0.
            Select Case pattern2_week
                Case 0 : date_variation = 7
                Case 1 : date_variation = 14
                Case 2 : date_variation = 21
                Case 3 : date_variation = 28
            End Select

            ' Each case calls three routines in turn with the same Y5, Potential_Conflict and
            ' times. A mode other than 1, 2 or 3 runs none of them.
            Select Case mode

                Case 1

                    'search fixed
                    Conflict_Fixed_To_Fixed(mode, Booking_Date_to, Booking_Period, time_finish2, date_finish, Role, Exclusion_Dates, ClientID, Venue_Booking_Existing_Id, Booking_Date, time_start, time_finish, Pattern_Available_Day, Bk1, Bk2, Bk3, Bk4, Bk5, Rm, Y5, Potential_Conflict, date_variation, pattern2_day, Pattern2_Date_Start, Pattern2_Date_Finish)
                    Conflict_Fixed_To_Pattern1(mode, Booking_Date_to, Booking_Period, time_finish2, date_start, date_finish, Role, Exclusion_Dates, ClientID, Venue_Booking_Existing_Id, Booking_Date, time_start, time_finish, Pattern_Available_Day, Bk1, Bk2, Bk3, Bk4, Bk5, Rm, Y5, Potential_Conflict, date_variation, pattern2_day, Pattern2_Date_Start, Pattern2_Date_Finish)
                    Conflict_Fixed_To_Pattern2(mode, Booking_Period, Booking_Date_to, time_finish2, date_start, date_finish, Role, Exclusion_Dates, ClientID, Venue_Booking_Existing_Id, Booking_Date, time_start, time_finish, Pattern_Available_Day, Bk1, Bk2, Bk3, Bk4, Bk5, Rm, Y5, Potential_Conflict, date_variation, pattern2_day, Pattern2_Date_Start, Pattern2_Date_Finish)

                Case 2
                    'Pattern 1 booking
                    Conflict_Pattern1_To_Fixed(mode, Booking_Period, time_finish2, date_finish, Role, Exclusion_Dates, ClientID, Venue_Booking_Existing_Id, Booking_Date, time_start, time_finish, Pattern_Available_Day, Bk1, Bk2, Bk3, Bk4, Bk5, Rm, Y5, Potential_Conflict, date_variation, pattern2_day, Pattern2_Date_Start, Pattern2_Date_Finish)
                    Conflict_Pattern1_To_Pattern1(mode, Booking_Period, time_finish2, date_start, date_finish, Role, Exclusion_Dates, ClientID, Venue_Booking_Existing_Id, Booking_Date, time_start, time_finish, Pattern_Available_Day, Bk1, Bk2, Bk3, Bk4, Bk5, Rm, Y5, Potential_Conflict, date_variation, pattern2_day, Pattern2_Date_Start, Pattern2_Date_Finish)
                    Conflict_Pattern1_To_Pattern2(mode, Booking_Period, Booking_Date_to, time_finish2, date_start, date_finish, Role, Exclusion_Dates, ClientID, Venue_Booking_Existing_Id, Booking_Date, time_start, time_finish, Pattern_Available_Day, Bk1, Bk2, Bk3, Bk4, Bk5, Rm, Y5, Potential_Conflict, date_variation, pattern2_day, Pattern2_Date_Start, Pattern2_Date_Finish)
                Case 3
                    Conflict_Pattern2_To_Fixed(mode, Booking_Period, time_finish2, date_finish, Role, Exclusion_Dates, ClientID, Venue_Booking_Existing_Id, Booking_Date, time_start, time_finish, Pattern_Available_Day, Bk1, Bk2, Bk3, Bk4, Bk5, Rm, Y5, Potential_Conflict, date_variation, pattern2_day, Pattern2_Date_Start, Pattern2_Date_Finish)
                    Conflict_Pattern2_To_Pattern1(mode, Booking_Period, time_finish2, date_start, date_finish, Role, Exclusion_Dates, ClientID, Venue_Booking_Existing_Id, Booking_Date, time_start, time_finish, Pattern_Available_Day, Bk1, Bk2, Bk3, Bk4, Bk5, Rm, Y5, Potential_Conflict, date_variation, pattern2_day, Pattern2_Date_Start, Pattern2_Date_Finish)
                    Conflict_Pattern2_To_Pattern2(mode, Booking_Period, time_finish2, date_start, date_finish, Role, Exclusion_Dates, ClientID, Venue_Booking_Existing_Id, Booking_Date, time_start, time_finish, Pattern_Available_Day, Bk1, Bk2, Bk3, Bk4, Bk5, Rm, Y5, Potential_Conflict, date_variation, pattern2_day, Pattern2_Date_Start, Pattern2_Date_Finish)
            End Select
        Catch ex As Exception
            Dim sss As String = ""
            ' Any exception in the setup or the routines is reported through err under this
            ' caption, and the sub then ends.
            err("Venue Booking Conflict Routine", ex, sss, 0)
        End Try
    End Sub

End Module
