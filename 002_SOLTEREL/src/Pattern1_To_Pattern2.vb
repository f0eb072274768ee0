''' <summary>
''' Checks existing repeat bookings (type 3) against a new booking that repeats on one weekday in
''' the weeks ticked on the form.
''' </summary>
Module Pattern1_To_Pattern2

    ''' <summary>
    ''' Each type 3 booking of this venue that clashes is added to Global_listbox. An exception
    ''' stops the scan and is reported.
    ''' </summary>
    Public Sub Conflict_Pattern1_To_Pattern2(ByVal mode As Integer, ByVal Booking_Period As DateTimePicker, ByVal Booking_Date_to As DateTimePicker, ByVal Finish_Date_Time As DateTime, ByVal Booking1_Start_Date As Date, ByVal Booking1_End_Date As Date, ByVal Room_List_Qry As String, ByVal Exclusion_Dates As DataGridView, ByVal Bk_Venue_id As Integer, ByVal Venue_Booking_Existing_Id As Integer, ByVal Booking_Date As DateTimePicker, ByVal DtTimeStart As DateTime, ByVal DtTimeFinish As DateTime, ByVal Pattern_Available_Day As ComboBox, ByVal Bk1 As CheckBox, ByVal Bk2 As CheckBox, ByVal Bk3 As CheckBox, ByVal Bk4 As CheckBox, ByVal Bk5 As CheckBox, ByRef first_time As Integer, ByRef first_time_exclusion As Integer, ByVal Wk_Of_Month() As Integer, ByVal DaysAdd As Integer, ByVal pattern2_day As Integer, ByVal Pattern2_Date_Start As Date, ByVal Pattern2_Date_Finish As Date)

        ' Looking for conflict for a Re-Bookings (repeat) conflicting with a a one of booking (Pattern 1)

        Dim Venue_Sql_Conflict As String
        Dim Existing_id As Integer

        Try

            Venue_Sql_Conflict = "SELECT * FROM [Tbl_Venue_Booking] WHERE [Venue_Project_id] = " & CStr(Bk_Venue_id) & " AND [Booking_Type] = 3 "

            If Venue_Booking_Existing_Id > 0 Then
                ' Leaves out the booking being edited so it cannot clash with its own saved row.
                Venue_Sql_Conflict = Venue_Sql_Conflict & " AND Booking_ID <>" & CStr(Venue_Booking_Existing_Id)
            End If

            ' Wk_Of_Month is an array, so the caller sees these writes even though it is passed
            ' ByVal. It is cleared first so weeks from an earlier call do not stay set. It needs
            ' at least six elements, and index 0 is never set.
            Array.Clear(Wk_Of_Month, 0, Wk_Of_Month.Length)
            ' True is stored as -1, and the later = True test matches it.
            If Bk1.Checked = True Then Wk_Of_Month(1) = True
            If Bk2.Checked = True Then Wk_Of_Month(2) = True
            If Bk3.Checked = True Then Wk_Of_Month(3) = True
            If Bk4.Checked = True Then Wk_Of_Month(4) = True
            If Bk5.Checked = True Then Wk_Of_Month(5) = True

            ' The room rows are loaded once per search. first_time is ByRef, so the caller's flag
            ' becomes -1.
            If first_time = 0 Then

                Call DB_Family_View_Single2.OpenSV2("SELECT * FROM [Tbl_Venue_Booking_Room] WHERE [Venue_Project_id] = " & CStr(Bk_Venue_id) & ";")
                first_time = -1

            End If

            DB_Family_View_Single.OpenSV(Venue_Sql_Conflict)

            For i = 0 To MaxRowSV

                Existing_id = CInt(DB_Family_View_Single.ViewSV("Booking_id", i))

                If Conflict_Booking_Search_Active = True Then

                    ' Room_List_Qry is appended after AND, so it must be a complete filter
                    ' condition.
                    If DataRow_Retrieve_Data.LRow2("Booking_ID= " & Existing_id & " AND " & Room_List_Qry).length > 0 Then

                        If Pattern1_To_Pattern2_DB_Time_Sub(i, Existing_id, Wk_Of_Month, Pattern_Available_Day.SelectedIndex, Bk_Venue_id, first_time_exclusion, Booking_Date_to, DtTimeStart, Finish_Date_Time, Booking_Period, Exclusion_Dates) = True Then Global_listbox.Items.Add(Existing_id)

                    End If

                Else

                    If Pattern1_To_Pattern2_DB_Time_Sub(i, Existing_id, Wk_Of_Month, Pattern_Available_Day.SelectedIndex, Bk_Venue_id, first_time_exclusion, Booking_Date_to, DtTimeStart, Finish_Date_Time, Booking_Period, Exclusion_Dates) = True Then Global_listbox.Items.Add(Existing_id)

                End If

            Next i

        Catch ex As Exception

            Dim St As String = ""
            Error_Control.err("Venue Booking Pattern1 to Pattern2", ex, St, 0)

        End Try


    End Sub
    ''' <summary>
    ''' Walks the existing repeat's dates. Returns -1 (True) at the first date that is in a week
    ''' ticked on the form, overlaps the new booking's time and is not excluded, else 0.
    ''' </summary>
    Public Function Pattern1_To_Pattern2_DB_Time_Sub(ByVal x As Integer, ByVal id As Integer, ByVal Wk_Of_Month() As Integer, ByVal Day_of_week As Integer, ByVal Bk_Venue_id As Integer, ByRef first_time_exclusion As Integer, ByVal Booking_Date_to As DateTimePicker, ByVal Form_Start As DateTime, ByVal Form_Finish As DateTime, ByVal Booking_Period As DateTimePicker, ByVal Exclusion_Dates As DataGridView) As Integer

        ' Looking for conflict for a Re-Booking (type 3) where a repeat Booking 2 done in the past
        ' conflicts with a 'one of' booking.

        Dim DtTimeStart_Bk As Date       ' Start Date Time for Booking 1 PB
        Dim DtTimeFinish_Bk As Date      ' End Date Time For Booking 1 PB
        Dim Duration_Hours As Integer    ' Number of Hours from start date time to Finish Date time
        Dim Duration_Mins As Integer     ' Number of Mins from start date time to Finish Date time
        Dim Pattern_Weekly As Integer
        Dim Pattern_Forward_Night As Integer
        Dim Pattern_Back_Night As Integer
        Dim Week_Ahead As Integer
        Dim Week_Behind As Integer
        Dim Repeat_Night As Integer
        Dim check_day As Integer
        Dim Pt2_Date_Start As Date                      ' Start of date range for Booking 2 (Repeat)
        Dim Pt2_Date_Finish As Date                     ' End of date range for Booking 2 (Repeat)
        Dim Pt2_Week As Integer                         ' Col for Booking 2 (Repeat) with indicator 0=first week in month etc
        Dim Pt2_Day As Integer                          ' The day of the week for Booking 2 (Repeat)
        Dim date_time_old_finish As Object

        Pattern1_To_Pattern2_DB_Time_Sub = False

        Pt2_Date_Start = CDate(DB_Family_View_Single.ViewSV("Pattern2_Date_Start", x))
        Pt2_Date_Finish = CDate(DB_Family_View_Single.ViewSV("Pattern2_Date_Finish", x))

        Pt2_Week = CInt(DB_Family_View_Single.ViewSV("Pattern2_week", x))
        Pt2_Day = CInt(DB_Family_View_Single.ViewSV("Pattern2_day", x))

        DtTimeStart_Bk = CDate(DB_Family_View_Single.ViewSV("Booking_Start", x))
        DtTimeFinish_Bk = CDate(DB_Family_View_Single.ViewSV("Booking_Finish", x))

        Work_out_time_Booking(DtTimeFinish_Bk, DtTimeStart_Bk, Duration_Hours, Duration_Mins) ' this gives the repeat booking duration

        ' Establish which day of week is the repeat Booking
        ' Establish the number of days in the interval for the conflict check

        Select Case Pt2_Week
            ' Pt2_Week is expected to be 0 to 3, giving a step of 7, 14, 21 or 28 days.
            Case 0
                Pattern_Weekly = 7
            Case 1
                Pattern_Weekly = 14
            Case 2
                Pattern_Weekly = 21
            Case 3
                Pattern_Weekly = 28
        End Select

        ' Establish if Form Times traverse calendar days

        If Form_Start.TimeOfDay > Form_Finish.TimeOfDay Then Pattern_Forward_Night = True

        ' True is -1 in these Integers, hence the = -1 tests below.
        If DtTimeStart_Bk.TimeOfDay > DtTimeFinish_Bk.TimeOfDay Then Pattern_Back_Night = True

        ' Pt2_Date_Start is a local copy of the stored value and serves as the loop cursor.
        Do While Pt2_Date_Start.Date <= Pt2_Date_Finish.Date ' standing on a new booking date

            Repeat_Night = 0

            ' Day_of_week is the combo's SelectedIndex and is compared directly with the stored
            ' day, so both must use the same numbering.
            If Pt2_Day = Day_of_week Then Repeat_Night = True

            If Pattern_Forward_Night = -1 Then

                ' A new booking that crosses midnight reaches into the next day. A Saturday to
                ' Sunday wrap sets Week_Ahead.
                check_day = (Day_of_week + 1)
                If check_day = 7 Then

                    Week_Ahead = -1
                    check_day = 0

                End If

                If Pt2_Day = check_day Then Repeat_Night = True

            End If

            If Pattern_Back_Night = -1 Then

                ' An existing booking that crosses midnight started the day before. A Sunday to
                ' Saturday wrap sets Week_Behind. Both flags depend only on Day_of_week, so they
                ' hold the same value on every pass.
                check_day = (Day_of_week - 1)
                If check_day = -1 Then

                    Week_Behind = -1
                    check_day = 6

                End If

                If Pt2_Day = check_day Then Repeat_Night = True

            End If

            ' Determine if the existing booking falls within the
            ' repeat of Booking (id)

            If Repeat_Night = True Then

                ' The week of month is taken from the existing occurrence's date and checked
                ' against the weeks ticked on the form.
                If Wk_Of_Month(Find_Week_in_Month(Pt2_Date_Start)) = True Then

                    ' Seconds are dropped from the repeat's start. Its finish is that start plus
                    ' the stored duration.
                    Dim Date_Time_DB As Date = New DateTime(Pt2_Date_Start.Year, Pt2_Date_Start.Month, Pt2_Date_Start.Day, DtTimeStart_Bk.Hour, DtTimeStart_Bk.Minute, 0) '  Corresponds to Repeats start time

                    Dim Date_Finish_Bk As Date = Date_Time_DB

                    Date_Finish_Bk = Date_Finish_Bk.AddHours(Duration_Hours)
                    Date_Finish_Bk = Date_Finish_Bk.AddMinutes(Duration_Mins)

                    ' Establish if time of re-Bkking New Bkg (in loop) is within but need to establish if tha child date is not
                    ' the same as the new parent

                    Dim New_Xclude_Date As Date = New DateTime(Pt2_Date_Start.Year, Pt2_Date_Start.Month, Pt2_Date_Start.Day, Form_Start.Hour, Form_Start.Minute, 0)

                    If Pattern_Forward_Night = -1 Or Pattern_Back_Night = -1 Then
                        If (Pt2_Day > Day_of_week Or Week_Ahead = -1) And Week_Behind = 0 Then New_Xclude_Date = New_Xclude_Date.AddDays(-1) Else New_Xclude_Date = New_Xclude_Date.AddDays(1)
                    End If

                    ' The new booking's finish is its start plus Booking_Period's hours and
                    ' minutes. For example, 19:00 plus 03:00 gives 22:00.
                    date_time_old_finish = New_Xclude_Date

                    date_time_old_finish = date_time_old_finish.AddHours(Booking_Period.Value.Hour)
                    date_time_old_finish = date_time_old_finish.AddMinutes(Booking_Period.Value.Minute)


                    ' Both exclusion checks use the new booking's date for this pass, with form
                    ' dates checked first.
                    If OverlappingPeriods(Date_Time_DB, Date_Finish_Bk, New_Xclude_Date, date_time_old_finish) = True Then
                        If Check_Pattern_Window_Exclusion(New_Xclude_Date, Exclusion_Dates) = False Then
                            If Check_Pattern_DB_Exclusion(New_Xclude_Date, id, Bk_Venue_id, first_time_exclusion) = False Then
                                Pattern1_To_Pattern2_DB_Time_Sub = True
                                ' Returns at the first conflict.
                                Exit Function
                            End If
                        End If
                    End If
                End If
            End If


            ' Steps to the existing repeat's next date.
            Pt2_Date_Start = Pt2_Date_Start.AddDays(Pattern_Weekly)


        Loop ' date

    End Function

End Module
