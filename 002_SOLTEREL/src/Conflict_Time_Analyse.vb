''' <summary>
''' Decides whether a requested time window, repeated every Form_Days_add days from Form_Start to
''' Form_Finish, collides with the stored booking at index x, returning -1 on a clash and 0
''' otherwise. Fixed_DB_Time_Test compares every day of the stored booking with every step of the
''' request. Pattern1_DB_Time_Test steps the stored booking a week at a time and tests only request
''' steps that fall on the stored Pattern_Day, or the weekday after it, and whose week of the month
''' Pattern_2_Test_Week_in_Month accepts. Both split the work into four cases by whether each
''' window's start time of day is later than its finish time, meaning that window runs past
''' midnight.
''' </summary>
Module Conflict_Time_Analyse

    ''' <summary>
    ''' Both flags start at 0 and become -1 when a window crosses midnight, so exactly one of the
    ''' four If blocks below matches, and the first test inside it that holds returns -1.
    ''' Form_Days_add must be positive, or the inner loop never reaches Form_Finish. fx_type is read
    ''' only in the case where just the stored booking crosses midnight.
    ''' </summary>
    Public Function Fixed_DB_Time_Test(ByVal x As Integer, ByVal Form_Start As Date, ByVal Form_Finish As Date, ByVal Form_Days_add As Integer, ByVal fx_type As Integer) As Integer
        Dim DB_Booking_Start_time_Pat_Midnight As Integer
        Dim Booking_Start_time_Pat_Midnight As Integer

        ' The stored window runs from Booking_Start to Booking1_Date_Finish as ViewSV gives them
        ' for index x. DB_Booking_Start is advanced a day at a time below, so its Date moves while
        ' its TimeOfDay stays fixed.
        Dim DB_Booking_Start As Date = ViewSV("Booking_Start", x)
        Dim DB_Booking_Finish As Date = ViewSV("Booking1_Date_Finish", x)

        ' Example: 22:00 to 02:00 has a start time later than its finish time, so it counts as
        ' running past midnight; 09:00 to 11:00 does not.
        If DB_Booking_Start.TimeOfDay > DB_Booking_Finish.TimeOfDay Then
            DB_Booking_Start_time_Pat_Midnight = -1
        End If

        If Form_Start.TimeOfDay > Form_Finish.TimeOfDay Then
            Booking_Start_time_Pat_Midnight = -1
        End If

        ' Neither window crosses midnight, so a clash is the start of either window falling inside
        ' the other's times of day. Example: stored 09:00-11:00 and request 10:00-12:00; 09:00 is
        ' outside 10:00-12:00, but the request's 10:00 lies inside 09:00-11:00, so the result is
        ' -1.
        If Booking_Start_time_Pat_Midnight = 0 And DB_Booking_Start_time_Pat_Midnight = 0 Then

            While DB_Booking_Start.Date <= DB_Booking_Finish.Date
                Dim Suff As Date = Form_Start
                While Suff.Date <= Form_Finish.Date
                    ' This test uses only values the loops never change, so it decides on the
                    ' first pass or not at all.
                    If DB_Booking_Start.TimeOfDay >= Form_Start.TimeOfDay And DB_Booking_Start.TimeOfDay <= Form_Finish.TimeOfDay Then
                        Return -1
                    End If

                    If Suff.TimeOfDay >= DB_Booking_Start.TimeOfDay And Suff.TimeOfDay <= DB_Booking_Finish.TimeOfDay Then
                        Return -1
                    End If
                    Suff = Suff.AddDays(Form_Days_add)
                End While
                DB_Booking_Start = DB_Booking_Start.AddDays(1)
            End While


        End If

        ' Only the request runs past midnight. The first two tests compare times of day. The last
        ' two compare full date-times, so they also depend on how far DB_Booking_Start and Suff
        ' have been stepped.
        If Booking_Start_time_Pat_Midnight = -1 And DB_Booking_Start_time_Pat_Midnight = 0 Then

            While DB_Booking_Start.Date <= DB_Booking_Finish.Date

                Dim Suff As Date = Form_Start
                While Suff.Date <= Form_Finish.Date

                    If DB_Booking_Start.TimeOfDay >= Suff.TimeOfDay And DB_Booking_Start.TimeOfDay <= Form_Finish.TimeOfDay Then
                        Return -1
                    End If

                    If Suff.TimeOfDay >= DB_Booking_Start.TimeOfDay And Suff.TimeOfDay <= DB_Booking_Finish.TimeOfDay Then
                        Return -1
                    End If

                    If Suff <= DB_Booking_Start And Suff >= DB_Booking_Finish Then '20/12/2022

                        Return -1
                    End If
                    If Suff <= DB_Booking_Start And Form_Finish > DB_Booking_Finish Then '20/12/2022

                        Return -1
                    End If

                    Suff = Suff.AddDays(Form_Days_add)

                End While
                DB_Booking_Start = DB_Booking_Start.AddDays(1)

            End While

        End If

        ' Only the stored booking runs past midnight, so its start and finish times are compared
        ' with the request's finish time and with each step's start time.
        If DB_Booking_Start_time_Pat_Midnight = -1 And Booking_Start_time_Pat_Midnight = 0 Then

            While DB_Booking_Start.Date <= DB_Booking_Finish.Date
                Dim Suff As Date = Form_Start
                While Suff.Date <= Form_Finish.Date

                    ' With fx_type = -1, this test applies only when the day before the request's
                    ' finish date is the stored booking's current day.
                    If fx_type = -1 Then
                        If Form_Finish.AddDays(-1).Date = DB_Booking_Start.Date Then
                            If Form_Finish.TimeOfDay >= DB_Booking_Start.TimeOfDay And Suff.TimeOfDay <= DB_Booking_Finish.TimeOfDay Then
                                Return -1
                            End If
                        End If
                    Else
                        If Form_Finish.TimeOfDay >= DB_Booking_Start.TimeOfDay And Suff.TimeOfDay <= DB_Booking_Finish.TimeOfDay Then
                            Return -1
                        End If
                    End If

                    ' This test and the last one in the block compare full date-times, not just
                    ' times of day.
                    If Form_Finish.TimeOfDay <= DB_Booking_Finish.TimeOfDay And Suff >= DB_Booking_Start Then
                        Return -1
                    End If

                    If Suff.TimeOfDay >= DB_Booking_Start.TimeOfDay And Suff.TimeOfDay <= DB_Booking_Finish.TimeOfDay Then '14/03/2023
                        Return -1
                    End If

                    If Suff = DB_Booking_Start And Form_Finish <= DB_Booking_Finish Then
                        Return -1
                    End If
                    Suff = Suff.AddDays(Form_Days_add)

                End While
                DB_Booking_Start = DB_Booking_Start.AddDays(1)

            End While
        End If


        ' Both windows run past midnight. The first two tests are the same as in the
        ' neither-crosses case. The other two combine a time-of-day test with full date-time
        ' comparisons against the stored start.
        If DB_Booking_Start_time_Pat_Midnight = -1 And Booking_Start_time_Pat_Midnight = -1 Then

            While DB_Booking_Start.Date <= DB_Booking_Finish.Date
                Dim Suff As Date = Form_Start
                While Suff.Date <= Form_Finish.Date
                    If DB_Booking_Start.TimeOfDay >= Form_Start.TimeOfDay And DB_Booking_Start.TimeOfDay <= Form_Finish.TimeOfDay Then
                        Return -1
                    End If

                    If Suff.TimeOfDay >= DB_Booking_Start.TimeOfDay And Suff.TimeOfDay <= DB_Booking_Finish.TimeOfDay Then
                        Return -1
                    End If


                    ' Suff >= DB_Booking_Start already implies Suff >=
                    ' DB_Booking_Start.AddDays(-1). So this holds when the step starts at or after
                    ' the stored start and its time of day is no later than the stored finish
                    ' time.
                    If Suff.TimeOfDay <= DB_Booking_Finish.TimeOfDay And Suff >= DB_Booking_Start.AddDays(-1) And Suff >= DB_Booking_Start Then '16/12/2022
                        Return -1 '16/12/2022
                    End If

                    If Suff.TimeOfDay >= DB_Booking_Finish.TimeOfDay And Suff <= DB_Booking_Start And Form_Finish.TimeOfDay >= DB_Booking_Start.TimeOfDay Then
                        Return -1
                    End If
                    Suff = Suff.AddDays(Form_Days_add)
                End While
                DB_Booking_Start = DB_Booking_Start.AddDays(1)
            End While
        End If


        ' Reached only when no test in the matching block held for any pair of days.
        Return 0

    End Function

    ''' <summary>
    ''' Returns -1 when dd is the Nth occurrence of its weekday in its month and pN equals 1,
    ''' otherwise 0. Only the value 1 counts as a selected week.
    ''' </summary>
    Public Function Pattern_2_Test_Week_in_Month(ByVal dd As Date, ByVal p1 As Integer, ByVal p2 As Integer, ByVal p3 As Integer, ByVal p4 As Integer, ByVal p5 As Integer) As Integer
        ' Round-trips dd through its short date string to drop the time of day. Without this, the
        ' equality test against DattVal, which is built at midnight, could not match.
        dd = dd.ToShortDateString

        Dim Pattern_St As Integer = dd.DayOfWeek
        Dim DattVal As Date

        ' Finds the first day of the month that has dd's weekday; that day always lies between day
        ' 1 and day 7.
        For dayIndex = 1 To 7
            DattVal = New DateTime(dd.Year, dd.Month, dayIndex)

            Dim DayOfWeek = DattVal.DayOfWeek
            If DayOfWeek = Pattern_St Then
                ' wkcout counts occurrences of that weekday. Example: if the first Wednesday is
                ' day 1 and dd is the Wednesday on day 15, then day 1 is 1, day 8 is 2 and day 15
                ' is 3, so p3 decides. Five steps cover four weeks past the first occurrence,
                ' which is enough to reach any day of a month.
                For wkcout As Integer = 1 To 5
                    If DattVal = dd Then
                        If p1 = 1 And wkcout = 1 Then
                            Return -1

                        ElseIf p2 = 1 And wkcout = 2 Then
                            Return -1

                        ElseIf p3 = 1 And wkcout = 3 Then
                            Return -1

                        ElseIf p4 = 1 And wkcout = 4 Then
                            Return -1
                        ElseIf p5 = 1 And wkcout = 5 Then
                            Return -1
                        End If
                        ' dd was found, but its week's flag is not 1.
                        Return 0
                    End If
                    DattVal = DattVal.AddDays(7)
                Next
            End If
        Next
        Return 0
    End Function

    ''' <summary>
    ''' Uses the same four cases as Fixed_DB_Time_Test, with three differences: the stored window
    ''' ends at Booking_Finish, the stored booking advances seven days per pass, and request steps
    ''' are filtered by weekday and week of the month before any time test.
    ''' </summary>
    Public Function Pattern1_DB_Time_Test(ByVal x As Integer, ByVal Form_Start As Date, ByVal Form_Finish As Date, ByVal Form_Days_add As Integer) As Integer
        Dim DB_Booking_Start_time_Pat_Midnight As Integer
        Dim Booking_Start_time_Pat_Midnight As Integer
        Dim DB_Booking_Start As Date = ViewSV("Booking_Start", x)
        Dim DB_Booking_Finish As Date = ViewSV("Booking_Finish", x)

        ' These flags are passed to Pattern_2_Test_Week_in_Month, where only the value 1 selects a
        ' week.
        Dim Pattern_1 As Integer = ViewSV("Pattern_1", x)
        Dim Pattern_2 As Integer = ViewSV("Pattern_2", x)
        Dim Pattern_3 As Integer = ViewSV("Pattern_3", x)
        Dim Pattern_4 As Integer = ViewSV("Pattern_4", x)
        Dim Pattern_5 As Integer = ViewSV("Pattern_5", x)
        Dim pattern_Day As Integer = ViewSV("Pattern_Day", x)
        Dim DayFromStartToFinish As Integer = pattern_Day

        If DB_Booking_Start.TimeOfDay > DB_Booking_Finish.TimeOfDay Then
            DB_Booking_Start_time_Pat_Midnight = -1

        End If

        If Form_Start.TimeOfDay > Form_Finish.TimeOfDay Then
            Booking_Start_time_Pat_Midnight = -1
            ' Gives the next weekday with wrap-around in DayOfWeek numbering: Pattern_Day 2 gives
            ' 3, and 6 gives 0.
            DayFromStartToFinish = (pattern_Day + 1) Mod 7
        End If


        If Booking_Start_time_Pat_Midnight = 0 And DB_Booking_Start_time_Pat_Midnight = 0 Then

            While DB_Booking_Start.Date <= DB_Booking_Finish.Date 'find DB_Finish

                Dim Suff As Date = Form_Start

                While Suff.Date <= Form_Finish.Date  'find Form_Finish
                    ' When neither window crosses midnight, only the pattern weekday itself is
                    ' tested.
                    If Suff.DayOfWeek = pattern_Day Then
                        ' The week-of-month test is applied to the request step Suff, not to the
                        ' stored booking's day.
                        If Pattern_2_Test_Week_in_Month(Suff, Pattern_1, Pattern_2, Pattern_3, Pattern_4, Pattern_5) = -1 Then
                            If DB_Booking_Start.TimeOfDay >= Form_Start.TimeOfDay And DB_Booking_Start.TimeOfDay <= Form_Finish.TimeOfDay Then
                                Return -1
                            End If

                            If Suff.TimeOfDay >= DB_Booking_Start.TimeOfDay And Suff.TimeOfDay <= DB_Booking_Finish.TimeOfDay Then
                                Return -1
                            End If
                        End If

                    End If
                    Suff = Suff.AddDays(Form_Days_add)
                End While
                ' Seven-day steps keep the stored booking on its own weekday.
                DB_Booking_Start = DB_Booking_Start.AddDays(7)
            End While
        End If

        If Booking_Start_time_Pat_Midnight = -1 And DB_Booking_Start_time_Pat_Midnight = 0 Then

            While DB_Booking_Start.Date <= DB_Booking_Finish.Date
                Dim Suff As Date = Form_Start
                While Suff.Date <= Form_Finish.Date
                    ' DayFromStartToFinish lets the request's after-midnight day be tested as well
                    ' as the pattern day.
                    If Suff.DayOfWeek = pattern_Day Or Suff.DayOfWeek = DayFromStartToFinish Then
                        If Pattern_2_Test_Week_in_Month(Suff, Pattern_1, Pattern_2, Pattern_3, Pattern_4, Pattern_5) = -1 Then


                            'Start time of Booking must be less than end time of exist booking
                            'AND before any existing booking

                            If DB_Booking_Start.TimeOfDay >= Suff.TimeOfDay And DB_Booking_Start.TimeOfDay <= Form_Finish.TimeOfDay Then
                                Return -1
                            End If

                            'start time form must be before existing booking pattern before midnight
                            If Form_Finish.TimeOfDay >= DB_Booking_Start.TimeOfDay And Suff <= DB_Booking_Finish Then
                                Return -1 'pattern week before midnight 01/02/2023
                            End If

                            If Form_Finish.TimeOfDay <= DB_Booking_Finish.TimeOfDay And Form_Finish.TimeOfDay >= DB_Booking_Start.TimeOfDay Then
                                Return -1
                            End If

                            If Form_Finish.TimeOfDay <= DB_Booking_Finish.TimeOfDay And Form_Finish.TimeOfDay >= DB_Booking_Start.TimeOfDay Then
                                Return -1
                            End If

                            'need to be after and existing booking after midnight 25/01/2023
                            If Suff.TimeOfDay >= DB_Booking_Start.TimeOfDay And New DateTime("2016", "1", "1", Form_Finish.Hour, Form_Finish.Minute, 0) > DB_Booking_Start And Suff.TimeOfDay <= DB_Booking_Finish.TimeOfDay Then
                                ' Reached when the step starts within the stored times of day and
                                ' the request's finish hour and minute, set on a fixed calendar
                                ' day, is later than the full stored start date-time. So the
                                ' stored start's date matters here, not just its time.
                                Return -1
                            End If

                            '22/12/2022 start
                            If Suff <= DB_Booking_Start And Suff >= DB_Booking_Finish Then
                                Return -1
                            End If
                            ' Both of these full date-time tests need the step to start no later
                            ' than the current stored start.
                            If Suff <= DB_Booking_Start And Form_Finish > DB_Booking_Finish Then
                                Return -1
                            End If
                            '22/12/2022 end

                        End If
                    End If
                    Suff = Suff.AddDays(Form_Days_add)
                End While
                DB_Booking_Start = DB_Booking_Start.AddDays(7)
            End While

        End If


        If DB_Booking_Start_time_Pat_Midnight = -1 And Booking_Start_time_Pat_Midnight = 0 Then

            While DB_Booking_Start.Date <= DB_Booking_Finish.Date
                Dim Suff As Date = Form_Start
                While Suff.Date <= Form_Finish.Date
                    If Suff.DayOfWeek = pattern_Day Or Suff.DayOfWeek = DayFromStartToFinish Then
                        If Pattern_2_Test_Week_in_Month(Suff, Pattern_1, Pattern_2, Pattern_3, Pattern_4, Pattern_5) = -1 Then


                            'start time form must be before existing booking pattern before midnight
                            If Form_Finish.TimeOfDay >= DB_Booking_Start.TimeOfDay And Suff <= DB_Booking_Finish Then
                                Return -1 'pattern week before midnight 01/02/2023
                            End If

                            'end time Form to before start date pattern 19/12/2022   start
                            If Form_Finish.TimeOfDay <= DB_Booking_Finish.TimeOfDay And Suff >= DB_Booking_Start Then
                                Return -1
                            End If
                            'end time Form to before start date pattern start 19/12/2022  end

                            If Suff.TimeOfDay >= DB_Booking_Start.TimeOfDay And Suff.TimeOfDay <= DB_Booking_Finish.TimeOfDay Then
                                Return -1
                            End If

                            If Suff = DB_Booking_Start And Form_Finish <= DB_Booking_Finish Then
                                Return -1
                            End If

                        End If
                    End If

                    Suff = Suff.AddDays(Form_Days_add)

                End While
                DB_Booking_Start = DB_Booking_Start.AddDays(7)

            End While

        End If

        ' Both windows cross midnight. The tests are the same as in the matching case of
        ' Fixed_DB_Time_Test, placed behind the weekday and week-of-month filters.
        If DB_Booking_Start_time_Pat_Midnight = -1 And Booking_Start_time_Pat_Midnight = -1 Then


            While DB_Booking_Start.Date <= DB_Booking_Finish.Date
                Dim Suff As Date = Form_Start
                While Suff.Date <= Form_Finish.Date
                    If Suff.DayOfWeek = pattern_Day Or Suff.DayOfWeek = DayFromStartToFinish Then
                        If Pattern_2_Test_Week_in_Month(Suff, Pattern_1, Pattern_2, Pattern_3, Pattern_4, Pattern_5) = -1 Then


                            If DB_Booking_Start.TimeOfDay >= Form_Start.TimeOfDay And DB_Booking_Start.TimeOfDay <= Form_Finish.TimeOfDay Then
                                Return -1
                            End If

                            If Suff.TimeOfDay >= DB_Booking_Start.TimeOfDay And Suff.TimeOfDay <= DB_Booking_Finish.TimeOfDay Then
                                Return -1
                            End If

                            If Suff.TimeOfDay <= DB_Booking_Finish.TimeOfDay And Suff >= DB_Booking_Start.AddDays(-1) And Suff >= DB_Booking_Start Then
                                Return -1  'Within Time
                            End If


                            If Suff.TimeOfDay >= DB_Booking_Finish.TimeOfDay And Suff <= DB_Booking_Start And Form_Finish.TimeOfDay >= DB_Booking_Start.TimeOfDay Then
                                Return -1 'Within Time
                            End If


                        End If
                    End If
                    Suff = Suff.AddDays(Form_Days_add)
                End While
                DB_Booking_Start = DB_Booking_Start.AddDays(7)
            End While
        End If

        ' Reached only when no filtered request step clashed with any weekly stored start.
        Return 0

    End Function

End Module
