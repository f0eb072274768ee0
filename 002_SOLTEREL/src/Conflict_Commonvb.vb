'this module contains the conflict functions to be shared.

Module Conflict_Commonvb

    ''' <summary>
    ''' Week_No indexes Wk_Of_Month, and a value of -1 there marks a week that fails the test. The
    ''' function returns -1 if the start date's week fails. It also returns -1 if Fix_Date1 is -1
    ''' and the previous week fails, or if Fix_Date2 is -1 and the next week fails. Otherwise it
    ''' returns 0. An exception, such as an index outside the array, also returns 0.
    ''' </summary>
    Public Function Test_Week_of_Month(ByVal Wk_Of_Month() As Integer, ByVal Date_Start As Date, ByVal Fix_Date1 As Integer, ByVal Fix_Date2 As Integer) As Integer
        Dim Week_No As Integer
        Dim y As Integer

        Try


            'get week of month of start date
            Week_No = Find_Week_in_Month(Date_Start)

            If Wk_Of_Month(Week_No) = -1 Then Return -1

            'find previous week number legal
            If Fix_Date1 = -1 Then
                If Week_No = 0 Then
                    y = 4
                Else
                    y = Week_No - 1
                End If
                If Wk_Of_Month(y) = -1 Then Return -1
            End If

            'find next week number legal
            If Fix_Date2 = -1 Then

                ' The weeks wrap around: week 4 moves on to 0, just as week 0 goes back to 4
                ' above.
                If Week_No > 3 Then
                    y = 0
                Else
                    y = Week_No + 1
                End If
                If Wk_Of_Month(y) = -1 Then Return -1
            End If

            Return 0

        Catch ex As Exception
            Return 0
        End Try

    End Function

    ''' <summary>
    ''' Only the time of day is compared, and a start later than the finish means the span crosses
    ''' midnight. -1 means the two spans were shown not to clash. For example, existing 22:00–02:00
    ''' against new 10:00–12:00 returns -1 at the first test. When neither span crosses midnight,
    ''' the result is always 0.
    ''' </summary>
    Public Function Confirm_Conflict_Time(ByVal Tm_Start As DateTime, ByVal Tm_finish As Date, ByVal dttimestart As Date, ByVal DtTimeFinish As Date) As Integer


        If Tm_Start.TimeOfDay > Tm_finish.TimeOfDay Then

            If dttimestart.TimeOfDay > DtTimeFinish.TimeOfDay Then
                'start after finish

                If dttimestart.TimeOfDay >= Tm_finish.TimeOfDay And DtTimeFinish.TimeOfDay <= Tm_Start.TimeOfDay Then Return 0

            End If

            If dttimestart.TimeOfDay > Tm_finish.TimeOfDay And DtTimeFinish.TimeOfDay < Tm_Start.TimeOfDay Then Return -1

        End If

        If dttimestart.TimeOfDay > DtTimeFinish.TimeOfDay Then
            If dttimestart.TimeOfDay <= Tm_finish.TimeOfDay Then
                Return 0
            ElseIf DtTimeFinish.TimeOfDay >= Tm_Start.TimeOfDay Then
                Return 0
            Else
                Return -1
            End If

        End If

        Return 0

    End Function

    Public Sub Add_Conflict_Record_New(ByVal id As Integer)

        'add record to listbox, to flag that record has been previously recorded
        Global_listbox.Items.Add(id)

    End Sub

    ''' <summary>
    ''' first_time is ByRef, so the room table for the venue is loaded into the second view only
    ''' once across a series of calls. x is a row of the SV set, and a booking id is added to
    ''' Global_listbox only if a room row matches Room_List_Qry.
    ''' </summary>
    Public Sub Add_Conflict_Record(ByVal x As Integer, ByVal Bk_Venue_id As Integer, ByRef first_time As Integer, ByVal Room_List_Qry As String)

        Dim Search_id As Integer
        Dim RData As Object

        If first_time = 0 Then
            OpenSV2("SELECT * FROM [Tbl_Venue_Booking_Room] WHERE [Venue_Project_id] = " + CStr(Bk_Venue_id) + ";")

            first_time = -1
        End If
        'get record id
        Search_id = ViewSV("Booking_id", x)

        'search rooms for booking id carry this out only when all rooms flag = true

        RData = LRow2("Booking_ID= " & CStr(Search_id) & " AND " & Room_List_Qry)

        If RData.length > 0 Then
            'add booking id 
            Global_listbox.Items.Add(Vrow(RData(0)("Booking_id")))

        End If

        Return

    End Sub

    ''' <summary>
    ''' Gives the hours and minutes parts of the absolute difference. Whole days are dropped, so a
    ''' gap of 26h 30m gives hh = 2 and mm = 30.
    ''' </summary>
    Public Sub Work_out_time_Booking(ByVal tm1 As Date, ByVal tm2 As Date, ByRef hh As Integer, ByRef mm As Integer)
        Dim SpanDate As TimeSpan
        Dim SpanDate2 As TimeSpan

        SpanDate = tm1.Subtract(tm2)
        hh = SpanDate.Hours
        mm = SpanDate.Minutes

        If SpanDate < TimeSpan.Zero Then

            SpanDate2 = tm2.Subtract(tm1)
            hh = SpanDate2.Hours
            mm = SpanDate2.Minutes

        End If

    End Sub

    ''' <summary>
    ''' Subtract_days is always set. It is -1 if the new span crosses midnight and its finish is at
    ''' or after Tm_Start. It is also -1 if the existing span crosses midnight and the new start is
    ''' at or before Tm_finish. Otherwise it is 0. ng is -1 only in the first case.
    ''' </summary>
    Public Sub Work_Out_Subtract(ByRef Subtract_days As Integer, ByRef ng As Integer, ByVal DtTimeStart As Date, ByVal DtTimeFinish As Date, ByVal Tm_Start As Date, ByVal Tm_finish As Date)
        Dim Prev_Strt_Day As Integer = 0

        If DtTimeStart.TimeOfDay > DtTimeFinish.TimeOfDay And DtTimeFinish.TimeOfDay >= Tm_Start.TimeOfDay Then

            Subtract_days = -1
            ng = -1
            Prev_Strt_Day = -1
        Else
            ng = 0
            Prev_Strt_Day = 0
        End If


        If DtTimeStart.TimeOfDay <= Tm_finish.TimeOfDay And Tm_finish.TimeOfDay < Tm_Start.TimeOfDay Then

            Subtract_days = -1

        Else

            If Prev_Strt_Day = 0 Then
                Subtract_days = 0
            End If

        End If

    End Sub

    ''' <summary>
    ''' The overlap test includes both ends, so periods that only touch count as overlapping: for
    ''' example, day 1–3 and day 3–5. If the flag is -1, full date-times are compared; otherwise
    ''' only the dates are. There is no As clause, so the Boolean is returned as an Object.
    ''' </summary>
    Public Function OverlappingPeriods(ByVal period1_start As Date, ByVal period1_end As Date, ByVal period2_start As Date, ByVal period2_end As Date)

        'if date logic using online
        If Conflict_Share_Analysis_Date_Time = -1 Then
            If period1_start <= period2_end And period1_end >= period2_start Then Return True
        Else
            If period1_start.Date <= period2_end.Date And period1_end.Date >= period2_start.Date Then Return True

        End If

        Return False

    End Function


End Module
