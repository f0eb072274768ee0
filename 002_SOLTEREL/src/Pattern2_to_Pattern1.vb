''' <summary>
''' Checks existing type 2 bookings, which repeat on a weekday in the ticked weeks of the month,
''' against a new repeating booking.
''' </summary>
Module Pattern2_to_Pattern1

    ''' <summary>
    ''' Each type 2 booking of this venue that clashes is added to Global_listbox. An exception
    ''' stops the scan and is reported.
    ''' </summary>
    Public Sub Conflict_Pattern2_To_Pattern1(ByVal mode As Integer, ByVal Booking_Period As DateTimePicker, ByVal Finish_Date_Time As DateTime, ByVal Booking1_Start_Date As Date, ByVal Booking1_End_Date As Date, ByVal Room_List_Qry As String, ByVal Exclusion_Dates As DataGridView, ByVal Bk_Venue_id As Integer, ByVal Venue_Booking_Existing_Id As Integer, ByVal Booking_Date As DateTimePicker, ByVal DtTimeStart As DateTime, ByVal DtTimeFinish As DateTime, ByVal Pattern_Available_Day As ComboBox, ByVal Bk1 As CheckBox, ByVal Bk2 As CheckBox, ByVal Bk3 As CheckBox, ByVal Bk4 As CheckBox, ByVal Bk5 As CheckBox, ByRef first_time As Integer, ByRef first_time_exclusion As Integer, ByVal Wk_Of_Month() As Integer, ByVal DaysAdd As Integer, ByVal pattern2_day As Integer, ByVal Pattern2_Date_Start As Date, ByVal Pattern2_Date_Finish As Date)

        ' Seeking a Conflict for a one of booking (Pattern 1) conflicting with a repeat booking (Repeat set up)
        ' Both the New Bookings is in the database (i,e. Venue-Booking_id > 0)
        ' Establishing a conflict is complex because of the many repeat sequences and where days can be selected for types 1 and 2.

        Dim Venue_Sql_Conflict As String
        Dim Existing_id As Integer

        Try

            Venue_Sql_Conflict = "SELECT * FROM [Tbl_Venue_Booking] WHERE [Venue_Project_id] = " & CStr(Bk_Venue_id) & " AND [Booking_Type] = 2 "

            If Venue_Booking_Existing_Id > 0 Then

                ' Leaves out the booking being edited so it cannot clash with its own saved row.
                Venue_Sql_Conflict = Venue_Sql_Conflict & " AND Booking_ID <>" & CStr(Venue_Booking_Existing_Id)

            End If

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

                    ' SO if no rooms match, adding all returns all repeat projects for that type!
                    If DataRow_Retrieve_Data.LRow2("Booking_ID= " & Existing_id & " AND " & Room_List_Qry).length > 0 Then

                        ' Room_List_Qry is appended after AND, so it must be a complete filter
                        ' condition.
                        If Pattern2_To_Pattern1_DB_Time_Sub(i, Existing_id, Bk_Venue_id, first_time_exclusion, DaysAdd, pattern2_day, Pattern2_Date_Start, Pattern2_Date_Finish, DtTimeStart, Finish_Date_Time, Wk_Of_Month, Pattern_Available_Day.SelectedIndex, Booking_Period, Exclusion_Dates) = True Then Global_listbox.Items.Add(Existing_id)

                    End If

                Else

                    If Pattern2_To_Pattern1_DB_Time_Sub(i, Existing_id, Bk_Venue_id, first_time_exclusion, DaysAdd, pattern2_day, Pattern2_Date_Start, Pattern2_Date_Finish, DtTimeStart, Finish_Date_Time, Wk_Of_Month, Pattern_Available_Day.SelectedIndex, Booking_Period, Exclusion_Dates) = True Then Global_listbox.Items.Add(Existing_id)

                End If

            Next i

        Catch ex As Exception

            Dim St As String = ""

            Error_Control.err("Venue Booking Analysis Pattern2 to Pattern1", ex, St, 0)

        End Try


    End Sub
    ''' <summary>
    ''' Returns -1 (True) when a new occurrence overlaps the existing booking in one of its weeks
    ''' and that date is not excluded, else 0.
    ''' </summary>
    Public Function Pattern2_To_Pattern1_DB_Time_Sub(ByVal x As Integer, ByVal id As Integer, ByVal Bk_Venue_id As Integer, ByRef first_time_exclusion As Integer, ByVal DaysAdd As Integer, ByVal pattern2_day As Integer, ByVal Pattern2_Date_Start As Date, ByVal Pattern2_Date_Finish As Date, ByVal Form_Start As DateTime, ByVal Form_Finish As DateTime, ByVal Wk_Of_Month() As Integer, ByVal Day_of_week As Integer, ByVal Booking_Period As DateTimePicker, ByVal Exclusion_Dates As DataGridView) As Integer

        ' Booking_Period - Find from booking form the time difference.
        ' Form_Start - Find from Booking form - The time selected.
        ' Form_Finish - Set the date to from the selected Form date value the date printed in the Booking to repeat till field.

        Dim Repeat_Day As Integer        ' Column for Booking 1 Repeat of Day of week
        Dim DtTimeStart_Bk As Date       ' Start Date Time for Booking 1 PB
        Dim DtTimeFinish_Bk As Date      ' End Date Time For Booking 1 PB
        Dim Duration_Hours As Integer    ' Number of Hours from start date time to Finish Date time
        Dim Duration_Mins As Integer     ' Number of Mins from start date time to Finish Date time
        ' Indexes 1 to 5 match Pattern_1 to Pattern_5. Index 0 stays 0, so week 0 never matches. A
        ' week number outside 0 to 5 throws, and the caller reports it.
        Dim Pattern_Week(5) As Integer   ' Weeks of the month in which Booking 1 repeats
        Dim Pattern_Forward_Night As Integer
        Dim Pattern_Back_Night As Integer
        Dim Repeat_Night As Integer
        Dim check_day As Integer
        Dim Date_Time_New As DateTime
        Dim date_time_old_finish As DateTime
        Dim Date_Time_DB As DateTime
        Dim Date_Finish_Bk As Date

        Pattern2_To_Pattern1_DB_Time_Sub = False

        DtTimeStart_Bk = CDate(DB_Family_View_Single.ViewSV("Booking_Start", x))
        DtTimeFinish_Bk = CDate(DB_Family_View_Single.ViewSV("Booking_Finish", x))
        Work_out_time_Booking(DtTimeFinish_Bk, DtTimeStart_Bk, Duration_Hours, Duration_Mins)

        Repeat_Day = CInt(DB_Family_View_Single.ViewSV("Pattern_Day", x))

        If DB_Family_View_Single.ViewSV("Pattern_1", x) = 1 Then Pattern_Week(1) = 1
        If DB_Family_View_Single.ViewSV("Pattern_2", x) = 1 Then Pattern_Week(2) = 1
        If DB_Family_View_Single.ViewSV("Pattern_3", x) = 1 Then Pattern_Week(3) = 1
        If DB_Family_View_Single.ViewSV("Pattern_4", x) = 1 Then Pattern_Week(4) = 1
        If DB_Family_View_Single.ViewSV("Pattern_5", x) = 1 Then Pattern_Week(5) = 1

        ' Only same-day or adjacent-day pairs are checked. If none applies, the function returns 0
        ' without looping.
        If Repeat_Day = pattern2_day Then Repeat_Night = True

        ' Establish if Form Times traverse calendar days

        If Form_Start.TimeOfDay > Form_Finish.TimeOfDay Then

            ' When the new booking crosses midnight, the existing day must be the next day, with
            ' Saturday wrapping to Sunday.
            check_day = (pattern2_day + 1)
            If check_day = 7 Then check_day = 0

            If Repeat_Day = check_day Then

                Pattern_Forward_Night = True
                Repeat_Night = True

            End If

        End If

        If DtTimeStart_Bk.TimeOfDay > DtTimeFinish_Bk.TimeOfDay Then

            ' When the existing booking crosses midnight, its day must be the one before the new
            ' booking's day, with Sunday wrapping to Saturday.
            check_day = (pattern2_day - 1)
            If check_day = -1 Then check_day = 6

            If Repeat_Day = check_day Then

                Pattern_Back_Night = True
                Repeat_Night = True

            End If

        End If

        If Repeat_Night Then

            ' Pattern2_Date_Start is ByVal and serves as the loop cursor. DaysAdd must be positive
            ' for the date to pass Pattern2_Date_Finish.
            Do While Pattern2_Date_Start.Date <= Pattern2_Date_Finish.Date

                Date_Time_New = New DateTime(Pattern2_Date_Start.Year, Pattern2_Date_Start.Month, Pattern2_Date_Start.Day, Form_Start.Hour, Form_Start.Minute, 0)

                ' Take an existing booking Mon 22:00 to 02:00 and a new one at Tue 01:00. The new
                ' start moves to Mon 01:00, so the week of month and the existing start are taken
                ' from Monday, giving Mon 22:00 to Tue 02:00.
                If Pattern_Back_Night = -1 Then Date_Time_New = Date_Time_New.AddDays(-1)

                date_time_old_finish = Date_Time_New
                date_time_old_finish = date_time_old_finish.AddHours(Booking_Period.Value.Hour)
                date_time_old_finish = date_time_old_finish.AddMinutes(Booking_Period.Value.Minute)

                If Pattern_Week(Find_Week_in_Month(If(Pattern_Forward_Night = -1, Date_Time_New.AddDays(1), Date_Time_New))) = 1 Then

                    Date_Time_DB = New DateTime(Date_Time_New.Year, Date_Time_New.Month, Date_Time_New.Day, DtTimeStart_Bk.Hour, DtTimeStart_Bk.Minute, 0) '  Corresponds to Repeats start time

                    ' The existing occurrence falls on the day after the new booking's start date.
                    If Pattern_Forward_Night = -1 Then Date_Time_DB = Date_Time_DB.AddDays(1)

                    Date_Finish_Bk = Date_Time_DB.AddHours(Duration_Hours)
                    Date_Finish_Bk = Date_Finish_Bk.AddMinutes(Duration_Mins)

                    If Pattern_Back_Night = -1 Then

                        ' Moves the new booking back to its own day, Tue 01:00 in the example,
                        ' before the overlap test.
                        Date_Time_New = Date_Time_New.AddDays(1)
                        date_time_old_finish = date_time_old_finish.AddDays(1)

                    End If

                    If OverlappingPeriods(Date_Time_New, date_time_old_finish, Date_Time_DB, Date_Finish_Bk) = True Then
                        ' Dates listed on the form are checked before those stored for the
                        ' booking.
                        If Check_Pattern_Window_Exclusion(Date_Time_New, Exclusion_Dates) = False Then
                            If Check_Pattern_DB_Exclusion(Date_Time_DB, id, Bk_Venue_id, first_time_exclusion) = False Then
                                Pattern2_To_Pattern1_DB_Time_Sub = True
                                GoTo Error_Handler_Exit
                            End If
                        End If
                    End If

                End If

                Pattern2_Date_Start = Pattern2_Date_Start.AddDays(DaysAdd)

            Loop

        End If

Error_Handler_Exit:

    End Function

End Module
