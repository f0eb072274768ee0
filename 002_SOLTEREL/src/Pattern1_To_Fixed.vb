''' <summary>
''' Adds to Global_listbox the id of each stored type-1 booking in the venue project that clashes
''' with a weekly pattern request. Conflict_Pattern1_To_Fixed turns the five week checkboxes into
''' Wk_Of_Month flags, loads candidate rows and passes each row index to
''' Pattern1_To_Fixed_DB_Time_Sub. That function walks each day of the stored booking and keeps the
''' days that Test_Week_of_Month accepts and that fall on the pattern weekday or a neighbour reached
''' across midnight. It places the request's occurrence on that day and reports an overlap unless
''' the exclusion check rejects the date.
''' </summary>
Module Pattern1_To_Fixed
    Public Sub Conflict_Pattern1_To_Fixed(ByVal mode As Integer, ByVal Booking_Period As DateTimePicker, ByVal Finish_Date_Time As Date, ByVal Booking1_End_Date As Date, ByVal Room_List_Qry As String, ByVal Exclusion_Dates As DataGridView, ByVal Bk_Venue_id As Integer, ByVal Venue_Booking_Existing_Id As Integer, ByVal Booking_Date As DateTimePicker, ByVal DtTimeStart As Date, ByVal DtTimeFinish As Date, ByVal Pattern_Available_Day As ComboBox, ByVal Bk1 As CheckBox, ByVal Bk2 As CheckBox, ByVal Bk3 As CheckBox, ByVal Bk4 As CheckBox, ByVal Bk5 As CheckBox, ByRef first_time As Integer, ByRef first_time_exclusion As Integer, ByVal Wk_Of_Month() As Integer, ByVal DaysAdd As Integer, ByVal pattern2_day As Integer, ByVal Pattern2_Date_Start As Date, ByVal Pattern2_Date_Finish As Date)
        Try
            Dim Sql2 As String
            Dim Existing_Booking_ID As Integer

            'create array where -1 means exists
            ' to speed up test

            Sql2 = "SELECT * FROM [Tbl_Venue_Booking] WHERE [Venue_Project_id] = " & Bk_Venue_id & " AND [Booking_Type] = 1 "

            If Venue_Booking_Existing_Id > 0 Then
                Sql2 = Sql2 & " AND Booking_ID <>" & Venue_Booking_Existing_Id
            End If
            ' The caller's array is cleared and refilled in place, so it must hold at least
            ' indexes 0 to 5. Week N uses index N, and index 0 stays 0.
            Array.Clear(Wk_Of_Month, 0, Wk_Of_Month.Length)

            If Bk1.Checked Then
                Wk_Of_Month(1) = -1
            End If
            If Bk2.Checked Then
                Wk_Of_Month(2) = -1
            End If
            If Bk3.Checked Then
                Wk_Of_Month(3) = -1
            End If
            If Bk4.Checked Then
                Wk_Of_Month(4) = -1
            End If
            If Bk5.Checked Then
                Wk_Of_Month(5) = -1
            End If


            If first_time = 0 Then
                OpenSV2("SELECT * FROM [Tbl_Venue_Booking_Room] WHERE [Venue_Project_id] = " & Bk_Venue_id & ";")
                first_time = -1
            End If

            OpenSV(Sql2)

            For count As Integer = 0 To MaxRowSV

                Existing_Booking_ID = ViewSV("Booking_id", count)

                ' Uses the same room filter and inclusive row loop as Conflict_Fixed_To_Fixed.
                If Conflict_Booking_Search_Active = -1 Then
                    If LRow2("Booking_ID= " & Existing_Booking_ID & " AND " & Room_List_Qry).length > 0 Then

                        ' SelectedIndex is taken as the weekday, so the combo's items must follow
                        ' DayOfWeek order.
                        If Pattern1_To_Fixed_DB_Time_Sub(count, DtTimeStart, Finish_Date_Time, Wk_Of_Month, Pattern_Available_Day.SelectedIndex, Booking_Period, Exclusion_Dates) = -1 Then
                            Global_listbox.Items.Add(Existing_Booking_ID)
                        End If

                    End If

                Else

                    If Pattern1_To_Fixed_DB_Time_Sub(count, DtTimeStart, Finish_Date_Time, Wk_Of_Month, Pattern_Available_Day.SelectedIndex, Booking_Period, Exclusion_Dates) = -1 Then
                        Global_listbox.Items.Add(Existing_Booking_ID)
                    End If

                End If

            Next

        Catch ex As Exception
            Dim Msg As String = ""
            err("Venue Booking Analysis Pattern1 to Fixed", ex, Msg, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Returns -1 for the first stored day whose overlap with the request's occurrence passes the
    ''' exclusion check, otherwise 0.
    ''' </summary>
    Function Pattern1_To_Fixed_DB_Time_Sub(ByVal x As Integer, ByVal Form_Start As Date, ByVal Form_Finish As Date, ByVal Wk_Of_Month() As Integer, ByVal Day_of_week As Integer, ByVal Booking_Period As DateTimePicker, ByVal Exclusion_Dates As DataGridView) As Integer
        Dim DB_Time_Hr As Integer
        Dim DB_Time_Min As Integer
        Dim DB_Booking_Start_time_Pat_Midnight As Integer
        Dim Booking_Start_time_Pat_Midnight As Integer
        Dim DayFromStartToFinish As Integer
        Dim Booking_Start_Day_Pat_Midnight As Integer
        Dim DB_Booking_Start_Day_Pat_Midnight As Integer

        Dim DB_Booking_Start As Date = ViewSV("Booking_Start", x)
        Dim DB_Booking_Finish As Date = ViewSV("Booking1_Date_Finish", x)
        Dim DB_Day_Before As Integer
        Dim DB_Booking_End As Date = ViewSV("Booking1_Date_to", x)
        Dim Booking_End As Date = ViewSV("Booking_Finish", x)


        ' DB_Time_Hr and DB_Time_Min are filled from Booking_Finish and the stored start, and they
        ' give each stored day's end below.
        Conflict_Commonvb.Work_out_time_Booking(Booking_End, DB_Booking_Start, DB_Time_Hr, DB_Time_Min)

        ' A request whose start time is later than its finish time spills into the next weekday.
        ' Example: Day_of_week 2 gives 3, while 6 wraps to 0 and sets
        ' Booking_Start_Day_Pat_Midnight.
        If Form_Start.TimeOfDay > Form_Finish.TimeOfDay Then
            Booking_Start_time_Pat_Midnight = -1
            DayFromStartToFinish = Day_of_week + 1
            If DayFromStartToFinish = 7 Then
                Booking_Start_Day_Pat_Midnight = -1
                DayFromStartToFinish = 0
            End If
        Else
            DayFromStartToFinish = Day_of_week
        End If

        'dated of exisiting booking
        If DB_Booking_Start.TimeOfDay > Booking_End.TimeOfDay Then
            DB_Booking_Start_time_Pat_Midnight = -1
            DB_Day_Before = Day_of_week - 1
            If DB_Day_Before = -1 Then
                DB_Booking_Start_Day_Pat_Midnight = -1
                DB_Day_Before = 6
            End If
        Else
            DB_Day_Before = Day_of_week
        End If

        ' The stored booking is walked a day at a time up to the date in Booking1_Date_to.
        While DB_Booking_Start.Date <= DB_Booking_End.Date

            ' The week-of-month test is applied to the stored day and is told whether either
            ' window crosses midnight.
            If Conflict_Commonvb.Test_Week_of_Month(Wk_Of_Month, DB_Booking_Start, Booking_Start_time_Pat_Midnight, DB_Booking_Start_time_Pat_Midnight) = -1 Then

                Dim DB_Date_start As Date = DB_Booking_Start
                DB_Date_start = DB_Date_start.AddHours(DB_Time_Hr)
                DB_Date_start = DB_Date_start.AddMinutes(DB_Time_Min)
                ' The request occurrence is first placed on the stored day at Form_Start's hour
                ' and minute, with seconds set to zero.
                Dim Suff As New DateTime(DB_Booking_Start.Year, DB_Booking_Start.Month, DB_Booking_Start.Day, Form_Start.Hour, Form_Start.Minute, 0)


                Dim clash As Integer

                If DB_Booking_Start.DayOfWeek = Day_of_week Then
                    clash = -1
                End If

                If Booking_Start_time_Pat_Midnight = -1 Then
                    If DB_Booking_Start.DayOfWeek = DayFromStartToFinish Then
                        clash = -1
                        ' On the weekday after the pattern day, the occurrence began the evening
                        ' before, so Suff moves back a day; the wrap flag forces the same move
                        ' when pattern day 6 spills into 0. Example: pattern day 2, request
                        ' 22:00-01:00 and a Wednesday (3) stored day make Suff Tuesday 22:00.
                        If DB_Booking_Start.DayOfWeek > Day_of_week Or Booking_Start_Day_Pat_Midnight = -1 Then '02/02/2023
                            Suff = Suff.AddDays(-1)
                        Else
                            Suff = Suff.AddDays(1)
                        End If

                    End If
                End If

                If DB_Booking_Start_time_Pat_Midnight = -1 Then
                    If DB_Booking_Start.DayOfWeek = DB_Day_Before Then
                        clash = -1
                        ' Example: pattern day 2 and a Monday (1) stored day; 1 > 2 fails, so Suff
                        ' moves forward to Tuesday at the request's start. Day-1 and day+1 are
                        ' different weekdays, so at most one of the two shifts applies to a given
                        ' day.
                        If DB_Booking_Start.DayOfWeek > Day_of_week And DB_Booking_Start_Day_Pat_Midnight = 0 Then '02/02/2023
                            Suff = Suff.AddDays(-1)
                        Else
                            Suff = Suff.AddDays(1)
                        End If

                    End If
                End If

                If clash = -1 Then
                    ' The request window is Suff plus Booking_Period's hours and minutes. The
                    ' stored window is the day's start plus the stored duration.
                    Dim Find_Date_start As Date = Suff
                    Find_Date_start = Find_Date_start.AddHours(Booking_Period.Value.Hour)
                    Find_Date_start = Find_Date_start.AddMinutes(Booking_Period.Value.Minute)


                    ' An overlap counts only when Check_Pattern_Window_Exclusion returns 0 for the
                    ' shifted occurrence date Suff; otherwise the walk goes on to the next day.
                    If OverlappingPeriods(Suff, Find_Date_start, DB_Booking_Start, DB_Date_start) = True Then

                        '21/12/2022 start
                        If Venue_Conflict_Common_Exclusion.Check_Pattern_Window_Exclusion(Suff, Exclusion_Dates) = 0 Then '21/12/2022
                            Return -1
                        End If
                        '21/12/2022 end
                    End If

                End If

            End If

            ' Daily steps keep the stored start's time of day fixed.
            DB_Booking_Start = DB_Booking_Start.AddDays(1)

        End While

        ' Reached only when no stored day gave an overlap that passed the exclusion check.
        Return 0

    End Function

End Module
