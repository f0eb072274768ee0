''' <summary>
''' Collects into Global_listbox the id of each stored type-1 booking in the venue project that
''' overlaps the request. Conflict_Fixed_To_Fixed loads the candidate rows with OpenSV and, when a
''' room search is active, keeps only bookings whose room rows match Room_List_Qry. For each
''' remaining row it calls Fixed_To_Fixed_DB_Time_Sub with the row index, which compares each day of
''' the stored booking with each day of the request.
''' </summary>
Module Fixed_To_Fixed
    Public Sub Conflict_Fixed_To_Fixed(ByVal mode As Integer, ByVal Booking_Date_to As DateTimePicker, ByVal Booking_Period As DateTimePicker, ByVal Finish_Date_Time As Date, ByVal Booking1_End_Date As Date, ByVal Room_List_Qry As String, ByVal Exclusion_Dates As DataGridView, ByVal Bk_Venue_id As Integer, ByVal Venue_Booking_Existing_Id As Integer, ByVal Booking_Date As DateTimePicker, ByVal DtTimeStart As Date, ByVal DtTimeFinish As Date, Pattern_Available_Day As ComboBox, ByVal Bk1 As CheckBox, ByVal Bk2 As CheckBox, ByVal Bk3 As CheckBox, ByVal Bk4 As CheckBox, ByVal Bk5 As CheckBox, ByRef first_time As Integer, ByRef first_time_exclusion As Integer, ByVal Wk_Of_Month() As Integer, ByVal DaysAdd As Integer, ByVal pattern2_day As Integer, ByVal Pattern2_Date_Start As Date, ByVal Pattern2_Date_Finish As Date)
        Try
            Dim Sql2 As String
            Dim Existing_Booking_ID As Integer

            Sql2 = "SELECT * FROM [Tbl_Venue_Booking] WHERE [Venue_Project_id] = " & Bk_Venue_id & " AND [Booking_Type] = 1 "

            ' Leaves the booking being edited out of the candidates, so it is not reported as
            ' clashing with itself; a value of 0 or less means a new booking.
            If Venue_Booking_Existing_Id > 0 Then
                Sql2 = Sql2 & " AND Booking_ID <>" & Venue_Booking_Existing_Id
            End If

            ' first_time is ByRef, so the room rows are loaded only on the first call and the
            ' caller's flag is set to -1 so later calls reuse them.
            If first_time = 0 Then
                OpenSV2("SELECT * FROM [Tbl_Venue_Booking_Room] WHERE [Venue_Project_id] = " & Bk_Venue_id & ";")
                first_time = -1
            End If

            OpenSV(Sql2)

            ' MaxRowSV is used as the last index, so the loop bound is inclusive.
            For count As Integer = 0 To MaxRowSV

                Existing_Booking_ID = ViewSV("Booking_id", count)


                ' When the room search is active, a booking is tested only if LRow2 returns at
                ' least one row for its id combined with Room_List_Qry.
                If Conflict_Booking_Search_Active = -1 Then
                    If LRow2("Booking_ID= " & Existing_Booking_ID & " AND " & Room_List_Qry).length > 0 Then
                        If Fixed_To_Fixed_DB_Time_Sub(count, Booking_Date_to, DtTimeStart, Finish_Date_Time, Booking_Period) = -1 Then
                            Global_listbox.Items.Add(Existing_Booking_ID)

                        End If

                    End If

                Else

                    If Fixed_To_Fixed_DB_Time_Sub(count, Booking_Date_to, DtTimeStart, Finish_Date_Time, Booking_Period) = -1 Then
                        Global_listbox.Items.Add(Existing_Booking_ID)
                    End If


                End If

            Next


        Catch ex As Exception
            Dim Msg As String = ""
            ' Failures are reported through err under this analysis's label, and ids added before
            ' the failure stay in the list.
            err("Venue Booking Analysis Fixed to Fixed", ex, Msg, 0)
        End Try
    End Sub

    Function Fixed_To_Fixed_DB_Time_Sub(ByVal x As Integer, ByVal Booking_Date_to As DateTimePicker, ByVal Form_Start As Date, ByVal Form_Finish As Date, ByVal Booking_Period As DateTimePicker) As Integer
        Dim DB_Time_Hr As Integer
        Dim DB_Time_Min As Integer

        Dim DB_Booking_Start As Date = ViewSV("Booking_Start", x)
        ' The stored booking is walked one day at a time from its start to the date in
        ' Booking1_Date_to, keeping its time of day.
        Dim DB_Booking_Finish As Date = ViewSV("Booking1_Date_to", x)


        ' Work_out_time_Booking fills DB_Time_Hr and DB_Time_Min from Booking_Finish and the
        ' stored start, and they are added to each day's start below to give that day's end.
        Work_out_time_Booking(ViewSV("Booking_Finish", x), DB_Booking_Start, DB_Time_Hr, DB_Time_Min)

        While DB_Booking_Start.Date <= DB_Booking_Finish.Date
            Dim DB_Date_start As Date = DB_Booking_Start
            DB_Date_start = DB_Date_start.AddHours(DB_Time_Hr)
            DB_Date_start = DB_Date_start.AddMinutes(DB_Time_Min)


            Dim Suff As Date = Form_Start

            ' The request runs daily from Form_Start to Booking_Date_to's date. Each occurrence
            ' lasts Booking_Period's hours and minutes; for example, a 10:30 start with a 01:00
            ' period gives 10:30 to 11:30.
            While Suff.Date <= Booking_Date_to.Value.Date

                Dim Find_Date_start As Date = Suff
                Find_Date_start = Find_Date_start.AddHours(Booking_Period.Value.Hour)
                Find_Date_start = Find_Date_start.AddMinutes(Booking_Period.Value.Minute)

                ' Every stored day is compared with every request day, so the cost grows with the
                ' product of the two day counts, and the first overlap ends the search.
                If OverlappingPeriods(DB_Booking_Start, DB_Date_start, Suff, Find_Date_start) = True Then
                    Return -1
                End If

                Suff = Suff.AddDays(1)

            End While
            DB_Booking_Start = DB_Booking_Start.AddDays(1)

        End While

        Return 0

    End Function

End Module
