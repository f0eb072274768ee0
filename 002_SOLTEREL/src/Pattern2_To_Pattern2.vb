''' <summary>
''' Compares a new monthly Pattern2 booking with stored Pattern2 bookings at the same venue and
''' collects the clashing booking ids.
''' </summary>
Module Pattern2_To_Pattern2

    'Form Name
    'Common_Venue_Check
    'RDL Name
    ' N/A
    'DB Tables Used
    ' Tbl_Venue_Booking, Tbl_Venue_Booking_Room
    'DB Views Used
    ' N/A 

    Sub Conflict_Pattern2_To_Pattern2(ByVal mode As Integer, ByVal Booking_Period As DateTimePicker, ByVal Finish_Date_Time As Date, ByVal Booking1_Start_Date As Date, _
                                      ByVal Booking1_End_Date As Date, ByVal Room_List_Qry As String, ByVal Exclusion_Dates As DataGridView, ByVal Bk_Venue_id As Integer, _
                                      ByVal Venue_Booking_Existing_Id As Integer, ByVal Booking_Date As DateTimePicker, _
                                      ByVal DtTimeStart As Date, ByVal DtTimeFinish As Date, ByVal Pattern_Available_Day As ComboBox, ByVal Bk1 As CheckBox, _
                                      ByVal Bk2 As CheckBox, ByVal Bk3 As CheckBox, _
                                      ByVal Bk4 As CheckBox, ByVal Bk5 As CheckBox, ByRef first_time As Integer, ByRef first_time_exclusion As Integer, _
                                      ByVal Wk_Of_Month() As Integer, ByVal DaysAdd As Integer, ByVal pattern2_day As Integer, _
                                      ByVal Pattern2_Date_Start As DateTime, ByVal Pattern2_Date_Finish As DateTime)

        ' N.B. Pattern2_Date_Start and Pattern2_Date_Finish are the outer parameters of the analysis and are known as fixed.
        Dim sv2 As String
        Dim i As Integer
        Dim Result As Integer
        Dim ErrTxt As String

        Try

            ' Only rows with Booking_Type 3 at this venue are compared.
            sv2 = "SELECT * FROM [Tbl_Venue_Booking] WHERE [Venue_Project_id] = " & Bk_Venue_id & " AND [Booking_Type] = 3 "

            ' When an existing booking is being edited, it is left out so that it is not reported
            ' as clashing with itself.
            If Venue_Booking_Existing_Id > 0 Then
                sv2 = sv2 & " AND Booking_ID <>" & Venue_Booking_Existing_Id
            End If

            ' The room table is opened once per venue, because first_time is ByRef and stays set
            ' across calls.
            If first_time = False Then
                DB_Family_View_Single2.OpenSV2("SELECT * FROM [Tbl_Venue_Booking_Room] WHERE [Venue_Project_id] = " & Bk_Venue_id & ";")
                first_time = True
            End If

            DB_Family_View_Single.OpenSV(sv2)

            For i = 0 To MaxRowSV

                Result = DB_Family_View_Single.ViewSV("Booking_id", i)

                ' Room check part is conditional. If switched On then room check is applied.

                If Conflict_Booking_Search_Active = True Then
                    If LRow2("Booking_ID= " & Result & " AND " & Room_List_Qry).length > 0 Then    ' Quicker version. 
                        If Pattern2_To_Pattern2_DB_Time_Sub(i, Result, DaysAdd, pattern2_day, Pattern_Available_Day.SelectedIndex, Bk_Venue_id, first_time_exclusion, DtTimeStart, Finish_Date_Time, Booking_Period, Exclusion_Dates, Pattern2_Date_Start, Pattern2_Date_Finish) = True Then
                            ' Global_listbox is never cleared here, so ids accumulate across
                            ' calls. Each booking is added at most once per call, because the
                            ' check returns at its first clash.
                            Global_listbox.Items.Add(Result)
                        End If
                        ' No conflict
                    End If
                Else
                    If Pattern2_To_Pattern2_DB_Time_Sub(i, Result, DaysAdd, pattern2_day, Pattern_Available_Day.SelectedIndex, Bk_Venue_id, first_time_exclusion, DtTimeStart, Finish_Date_Time, Booking_Period, Exclusion_Dates, Pattern2_Date_Start, Pattern2_Date_Finish) = True Then
                        Global_listbox.Items.Add(Result)
                    End If
                    ' No conflict
                End If


            Next i


        Catch ex As Exception
            ' Any failure stops the scan. Ids already added stay in the list.
            ErrTxt = ""
            err("Venue Booking Analysis Fixed to Pattern2", ex, ErrTxt, 0)
        End Try


    End Sub

    ''' <summary>
    ''' Returns True at the first occurrence pair that overlaps in time and whose date is not
    ''' excluded on screen or in the database.
    ''' </summary>
    Function Pattern2_To_Pattern2_DB_Time_Sub(ByVal x As Integer, ByVal id As Integer, ByVal DaysAdd As Integer, _
                                              ByVal pattern2_day As Integer, ByVal Day_of_week As Integer, ByVal Bk_Venue_id As Integer, _
                                              ByRef first_time_exclusion As Integer, ByVal Form_Start As DateTime, ByVal Form_Finish As DateTime, _
                                              ByVal Booking_Period As DateTimePicker, ByVal Exclusion_Dates As DataGridView, _
                                              ByVal Pattern2_Date_Start As DateTime, ByVal Pattern2_Date_Finish As DateTime) As Integer

        ' N.B. Pattern2_Date_Start and Pattern2_Date_Finish are the outer parameters of the analysis and are known as fixed.
        ' Inner parameters are Pattern2_Date_Start_Inner and Pattern2_Date_Finish_Inner.
        '
        '******************************************************************************************************************************************************
        '
        ' Pattern2_To_Pattern2_DB_Time_Sub looks at the same tbl_Venue_Booking using DB_Family_View_Single. The booking is for both outer and inner 
        ' bookings should have been entered as Pattern2. In this example the pattern2_week occurence of the month specified and the day is specified as
        ' the same. For example the second Tuesday of the month. This is then converted to either week1, etc. or a booking list of dates.
        '
        ' N.B. Pattern2_Date_Start and Pattern2_Date_Finish are the outer parameters of the analysis and are known as fixed.
        '
        ' ********************************************************************************************************************************************************
        Dim Pattern2_Date_Start_Inner As DateTime
        Dim Pattern2_Date_Finish_Inner As DateTime

        Dim Pattern2_week_Inner As Integer
        Dim Pattern2_day_Inner As Integer

        Dim DBTimeStart As DateTime
        Dim DBTimeFinish As DateTime
        Dim DBPeriodHours As Integer
        Dim DBPeriodMins As Integer
        Dim DBWeeks As Integer
        Dim CND1 As Integer
        Dim CND2 As Integer
        Dim FinishDate As DateTime
        Dim Day_of_week_Add As Integer
        Dim Conflict_Day_0 As Integer

        ' Date range is taken into account so that a conflict has not been declared because of different dates.

        Pattern2_Date_Start_Inner = DB_Family_View_Single.ViewSV("Pattern2_Date_Start", x)
        Pattern2_Date_Finish_Inner = DB_Family_View_Single.ViewSV("Pattern2_Date_Finish", x)

        Pattern2_week_Inner = DB_Family_View_Single.ViewSV("Pattern2_week", x)
        Pattern2_day_Inner = DB_Family_View_Single.ViewSV("Pattern2_day", x)

        DBTimeStart = DB_Family_View_Single.ViewSV("Booking_Start", x)
        DBTimeFinish = DB_Family_View_Single.ViewSV("Booking_Finish", x)

        ' DBPeriodHours and DBPeriodMins give the length of each stored occurrence, used below.
        Work_out_time_Booking(DBTimeFinish, DBTimeStart, DBPeriodHours, DBPeriodMins)

        ' Pattern2_week 0–3 sets the step between stored occurrences. For example, 1 gives 14
        ' days.
        Select Case Pattern2_week_Inner
            Case 0
                DBWeeks = 7
            Case 1
                DBWeeks = 14
            Case 2
                DBWeeks = 21
            Case 3
                DBWeeks = 28
        End Select

        ' Form 1 CND1, CND2

        ' Both times activated in case form changed time.
        If Form_Start.TimeOfDay > Form_Finish.TimeOfDay Then CND1 = True
        If DBTimeStart.TimeOfDay > DBTimeFinish.TimeOfDay Then CND2 = True

        Day_of_week_Add = False

        ' Days are 0–6. The same weekday is always a candidate for a clash.
        If pattern2_day = Pattern2_day_Inner Then Day_of_week_Add = True

        ' A new booking that runs past midnight reaches into the next day, so the day before the
        ' stored day also counts. Day 0 wraps to 6.
        If CND1 = True Then
            Conflict_Day_0 = Pattern2_day_Inner - 1
            If Conflict_Day_0 = -1 Then Conflict_Day_0 = 6
            If pattern2_day = Conflict_Day_0 Then Day_of_week_Add = True
        End If

        ' A stored booking that runs past midnight reaches into the following day. Day 6 wraps to
        ' 0.
        If CND2 = True Then
            Conflict_Day_0 = Pattern2_day_Inner + 1
            If Conflict_Day_0 = 7 Then Conflict_Day_0 = 0
            If pattern2_day = Conflict_Day_0 Then Day_of_week_Add = True
        End If

        If Day_of_week_Add = True Then

            ' Pattern2_Date_Start is ByVal, so stepping it here leaves the caller's value
            ' unchanged. DaysAdd must be positive for this loop to end.
            Do While Pattern2_Date_Start.Date <= Pattern2_Date_Finish.Date

                ' StartDate starts at Pattern2_Date_Start_Inner and runs through the inner date range.
                Dim StartDate As DateTime = Pattern2_Date_Start_Inner

                ' Every stored occurrence is tested against each new occurrence date.
                Do While StartDate.Date <= Pattern2_Date_Finish_Inner.Date

                    ' Variable StartDate1_O is now the inner date but with the time set to the correct value.
                    Dim StartDate1_O As Object = New DateTime(StartDate.Year, StartDate.Month, StartDate.Day, DBTimeStart.Hour, DBTimeStart.Minute, 0)

                    ' This adds the booking period to the start time
                    Dim StartDate2_O As DateTime = StartDate1_O
                    StartDate2_O = StartDate2_O.AddHours(DBPeriodHours)
                    StartDate2_O = StartDate2_O.AddMinutes(DBPeriodMins)

                    ' The new occurrence uses the outer date with the form's start time, with
                    ' seconds zeroed. Both occurrences stand on their own dates, so a booking that
                    ' runs overnight reaches into the next day through its length.
                    FinishDate = New DateTime(Pattern2_Date_Start.Year, Pattern2_Date_Start.Month, Pattern2_Date_Start.Day, Form_Start.Hour, Form_Start.Minute, 0)

                    Dim FinishDate2 As DateTime = FinishDate
                    ' Only the hour and minute of Booking_Period are used. For example, 02:30 adds
                    ' 2h30m.
                    FinishDate2 = FinishDate2.AddHours(Booking_Period.Value.Hour)
                    FinishDate2 = FinishDate2.AddMinutes(Booking_Period.Value.Minute)

                    If OverlappingPeriods((StartDate1_O), StartDate2_O, FinishDate, FinishDate2) = True Then
                        ' Exclusions are tested against the new occurrence's date, not against the
                        ' stored date.
                        If Check_Pattern_Window_Exclusion(FinishDate, Exclusion_Dates) = False Then
                            If Check_Pattern_DB_Exclusion(FinishDate, id, Bk_Venue_id, first_time_exclusion) = False Then
                                Return True
                            End If
                        End If
                    End If

                    ' This adds the number of weeks to the start date
                    StartDate = StartDate.AddDays(DBWeeks)
                Loop

                ' Date add routine added back so that the cycle can be comopleted.
                Pattern2_Date_Start = (Pattern2_Date_Start.AddDays(DaysAdd))

            Loop
        End If
        ' Reached when no weekday matches or every overlap falls on an excluded date.
        Return False
        ' No conflict

    End Function

End Module
