''' <summary>
''' Checks a new fixed booking against every stored repeat booking (Booking_Type 3) at the same
''' venue and adds each clashing Booking_id to Global_listbox. The sub queries the venue's type 3
''' rows, loads the venue's room rows once per search, and for each row calls the function, filtered
''' by room when Conflict_Booking_Search_Active is True. The function walks each day of the new
''' booking and, on days that meet the repeat's weekday, steps through the repeat's dates testing
''' for time overlap. The function reads row x of DB_Family_View_Single, so it relies on the result
''' set opened by the sub.
''' </summary>
Module Fixed_to_Pattern2

    Public Sub Conflict_Fixed_To_Pattern2(ByVal mode As Integer, ByVal Booking_Period As DateTimePicker, ByVal Booking_Date_to As DateTimePicker, ByVal Finish_Date_Time As DateTime, ByVal Booking1_Start_Date As Date, ByVal Booking1_End_Date As Date, ByVal Room_List_Qry As String, ByVal Exclusion_Dates As DataGridView, ByVal Bk_Venue_id As Integer, ByVal Venue_Booking_Existing_Id As Integer, ByVal Booking_Date As DateTimePicker, ByVal DtTimeStart As DateTime, ByVal DtTimeFinish As DateTime, ByVal Pattern_Available_Day As ComboBox, ByVal Bk1 As CheckBox, ByVal Bk2 As CheckBox, ByVal Bk3 As CheckBox, ByVal Bk4 As CheckBox, ByVal Bk5 As CheckBox, ByRef first_time As Integer, ByRef first_time_exclusion As Integer, ByVal Wk_Of_Month() As Integer, ByVal DaysAdd As Integer, ByVal pattern2_day As Integer, ByVal Pattern2_Date_Start As Date, ByVal Pattern2_Date_Finish As Date)

        ' Looks for conflict between an existing repeat Booking (type 3) and
        ' a new booking that is a Fixed one or more bookings with differing dates.

        Dim Venue_Sql_Conflict As String
        Dim Existing_id As Integer

        Try

            Venue_Sql_Conflict = "SELECT * FROM [Tbl_Venue_Booking] WHERE [Venue_Project_id] = " & CStr(Bk_Venue_id) & " AND [Booking_Type] = 3 "

            If Venue_Booking_Existing_Id > 0 Then
                ' Leaves out the booking being edited so it is not reported as clashing with
                ' itself.
                Venue_Sql_Conflict = Venue_Sql_Conflict & " AND Booking_ID <>" & CStr(Venue_Booking_Existing_Id)
            End If

            ' first_time is ByRef, so after the room rows load it stays -1 and later calls skip
            ' the load; the caller must reset it to 0 to reload.
            If first_time = 0 Then

                Call DB_Family_View_Single2.OpenSV2("SELECT * FROM [Tbl_Venue_Booking_Room] WHERE [Venue_Project_id] = " & CStr(Bk_Venue_id) & ";")
                first_time = -1

            End If

            DB_Family_View_Single.OpenSV(Venue_Sql_Conflict)

            For i = 0 To MaxRowSV

                Existing_id = CInt(DB_Family_View_Single.ViewSV("Booking_id", i))

                ' With the room filter active, a repeat row is checked only when LRow2 finds a row
                ' for this Booking_ID that also meets Room_List_Qry; otherwise every type 3 row is
                ' checked whatever its rooms.
                If Conflict_Booking_Search_Active = True Then

                    If DataRow_Retrieve_Data.LRow2("Booking_ID= " & Existing_id & " AND " & Room_List_Qry).length > 0 Then

                        If Fixed_To_Pattern2_DB_Time_Sub(i, Existing_id, Bk_Venue_id, first_time_exclusion, Booking_Date_to, DtTimeStart, Finish_Date_Time, Booking_Period) = True Then Global_listbox.Items.Add(Existing_id)
                    End If

                Else

                    If Fixed_To_Pattern2_DB_Time_Sub(i, Existing_id, Bk_Venue_id, first_time_exclusion, Booking_Date_to, DtTimeStart, Finish_Date_Time, Booking_Period) = True Then Global_listbox.Items.Add(Existing_id)

                End If

            Next i

        Catch ex As Exception

            Dim St As String = ""

            Error_Control.err("Venue Booking Analysis Fixed to Pattern2", ex, St, 0)

        End Try

    End Sub
    ''' <summary>
    ''' The result is Integer, so False stores 0 and True stores -1, and the caller's "= True" test
    ''' matches -1.
    ''' </summary>
    Public Function Fixed_To_Pattern2_DB_Time_Sub(ByVal x As Integer, ByVal id As Integer, ByVal Bk_Venue_id As Integer, ByRef first_time_exclusion As Integer, ByVal Booking_Date_to As DateTimePicker, ByVal Form_Start As DateTime, ByVal Form_Finish As DateTime, ByVal Booking_Period As DateTimePicker) As Integer

        ' Looking for Conflict where a new Fixed booking conflicts with
        ' an existing Repeat Booking (type 3)

        Dim Pt2_Date_Start As Date                      ' Start of date range for Booking 2 (Repeat)
        Dim Pt2_Date_Finish As Date                     ' End of date range for Booking 2 (Repeat)
        Dim Pt2_Week As Integer                         ' Col for Booking 2 (Repeat) with indicator 0=first week in month etc
        Dim Pt2_Day As Integer                          ' The day of the week for Booking 2 (Repeat)
        Dim Pattern_Weekly As Integer                   ' Number of days between repeats of Booking 2 (Repeat)
        Dim DtTimeStart_Bk As Date                      ' Start Date Time for Booking 1 PB
        Dim DtTimeFinish_Bk As Date                     ' End Date Time For Booking 1 PB
        Dim Duration_Hours As Integer                   ' Number of Hours from start date time to Finish Date time
        Dim Duration_Mins As Integer                    ' Number of Mins from start date time to Finish Date time
        ' These Integer flags hold True as -1, which is why the tests below compare them with -1.
        Dim Pattern_Back_Night As Integer
        Dim Pattern_Forward_Night As Integer
        Dim Repeat_Night As Integer
        Dim check_day As Integer
        Dim Pattern_Date As Object
        Dim Date_Time_DB_Finish As Object
        Dim date_time_bk2_finish As Date


        Fixed_To_Pattern2_DB_Time_Sub = False

        Pt2_Date_Start = CDate(DB_Family_View_Single.ViewSV("Pattern2_Date_Start", x))
        Pt2_Date_Finish = CDate(DB_Family_View_Single.ViewSV("Pattern2_Date_Finish", x))
        Pt2_Week = CInt(DB_Family_View_Single.ViewSV("Pattern2_week", x))
        Pt2_Day = CInt(DB_Family_View_Single.ViewSV("Pattern2_day", x))

        DtTimeStart_Bk = CDate(DB_Family_View_Single.ViewSV("Booking_Start", x))
        DtTimeFinish_Bk = CDate(DB_Family_View_Single.ViewSV("Booking_Finish", x))

        Work_out_time_Booking(DtTimeFinish_Bk, DtTimeStart_Bk, Duration_Hours, Duration_Mins)

        ' Maps the stored week value to the days between repeats, e.g. 2 gives 21 days.
        Select Case Pt2_Week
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

        ' Marks a repeat that runs past midnight, e.g. 22:00 to 01:00, so it also reaches the
        ' following weekday.
        If DtTimeStart_Bk.TimeOfDay > DtTimeFinish_Bk.TimeOfDay Then Pattern_Back_Night = True

        ' Form_Start is ByVal, so moving it a day per pass leaves the caller's value alone and
        ' keeps the form's time of day.
        Do While Form_Start.Date <= Booking_Date_to.Value.Date ' standing on a new booking date

            Repeat_Night = 0

            ' DayOfWeek counts Sunday as 0, so Pt2_Day is compared on the same 0 to 6 scale.
            If Pt2_Day = Form_Start.DayOfWeek Then Repeat_Night = True

            If Pattern_Forward_Night = -1 Then

                ' A new booking that crosses midnight can start the day before the repeat's
                ' weekday; Sunday 0 wraps back to Saturday 6.
                check_day = Pt2_Day - 1
                If check_day = -1 Then check_day = 6

                If check_day = Form_Start.DayOfWeek Then Repeat_Night = True

            End If

            If Pattern_Back_Night = -1 Then

                ' A repeat that crosses midnight reaches the next weekday; Saturday 6 wraps to
                ' Sunday 0.
                check_day = Pt2_Day + 1
                If check_day = 7 Then check_day = 0

                If check_day = Form_Start.DayOfWeek Then Repeat_Night = True

            End If

            If Repeat_Night = -1 Then

                Pattern_Date = Pt2_Date_Start

                ' Visits each repeat date from its start in Pattern_Weekly steps until past the
                ' repeat's finish date.
                Do Until Pattern_Date.Date > Pt2_Date_Finish.Date

                    ' Establish if the dates between the new booking and the repeat booking overlap

                    Dim Date_Time_DB As Date = New DateTime(Pattern_Date.year, Pattern_Date.month, Pattern_Date.day, DtTimeStart_Bk.Hour, DtTimeStart_Bk.Minute, 0)

                    ' Finish is the repeat's start time plus its stored duration, e.g. 22:00 plus
                    ' 3 h 0 min gives 01:00 the next day.
                    Date_Time_DB_Finish = Date_Time_DB
                    Date_Time_DB_Finish = Date_Time_DB_Finish.AddHours(Duration_Hours)
                    Date_Time_DB_Finish = Date_Time_DB_Finish.AddMinutes(Duration_Mins)

                    ' Finish of the new booking is Form_Start plus the hour and minute of
                    ' Booking_Period, e.g. 19:30 with 02:15 gives 21:45.
                    date_time_bk2_finish = Form_Start
                    date_time_bk2_finish = date_time_bk2_finish.AddHours(Booking_Period.Value.Hour)
                    date_time_bk2_finish = date_time_bk2_finish.AddMinutes(Booking_Period.Value.Minute)

                    ' An overlap counts only if Check_Pattern_DB_Exclusion returns False for this
                    ' day; the first such clash ends the search with True.
                    If OverlappingPeriods(Date_Time_DB, Date_Time_DB_Finish, Form_Start, date_time_bk2_finish) = True Then
                        If Check_Pattern_DB_Exclusion(Form_Start, id, Bk_Venue_id, first_time_exclusion) = False Then
                            Fixed_To_Pattern2_DB_Time_Sub = True
                            GoTo Error_Handler_Exit
                        End If
                    End If

                    ' Pattern_Date is an Object, so AddDays is resolved at run time on the Date it
                    ' holds.
                    Pattern_Date = Pattern_Date.adddays(Pattern_Weekly)

                Loop

            End If

            Form_Start = Form_Start.AddDays(1)

        Loop ' date

Error_Handler_Exit:

    End Function
End Module
