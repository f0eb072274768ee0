' Builds and drives a 42-cell month calendar of venue bookings for one project. Get_Variables
' turns the chosen project, month and filter screen into shared query strings and flags;
' Reset_Values blanks every cell and the per-cell arrays; Add_Data_To_Cells tallies the rows of
' Data_G into cells and writes each cell's summary. Display_Bookings answers a click on a day,
' using the row list Add_Data_To_Cells stored for that cell to open either the new-booking screen
' or the bookings dialog. The arrays are indexed by cell, with day 1 at cell pos, and are only
' added to, so Reset_Values must run before Add_Data_To_Cells.
Partial Public Class Venue_Month_Display
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Called with a one-based cell number and the day label of that cell; the cell's row list
    ''' decides between adding and reviewing bookings, and the dialog path may loop back here after
    ''' a rebuild.
    ''' </summary>
    Public Sub Display_Bookings(ByVal Label_pos As Integer, ByVal dt_label As Label)

        '*************************************************************************
        'Invokes add amendment screen to either add or change the booking record.
        '*************************************************************************

        Dim Day_pos As Integer
        ' Starts at 0 and is set to -1 only just before the jump back to begin, so that after a
        ' rebuild an emptied cell ends the call instead of opening the add screen.
        Dim Go_Ahead As Integer

        ' Clicks are ignored while the calendar is flagged inactive.
        If Calendar_Not_Active = -1 Then Exit Sub

        ' A blank day label belongs to a cell outside the month.
        If Val(dt_label.Text) < 1 Then Exit Sub

        ' Set before the empty-cell check so the clicked date is in place whichever branch runs.
        Pass_Current_Date_1 = New DateTime(Chosen_Date_From.Value.Year, Chosen_Date_From.Value.Month, (Val(dt_label.Text)))

begin:

10:
        'Check if there are any records for this date
        PassA = Booking_Grid_Position(Label_pos - 1)
        ' Booking_Grid_Position holds a comma-separated list of Data_G row numbers per cell,
        ' zero-based, so Label_pos 10 reads index 9; an empty list means no bookings on that day.
        If Len(PassA) = 0 Then
            'Assume no records. Open add amendment screen
            Try
                ' Only reached on the pass after a rebuild: the cell's bookings are gone, so the
                ' flag is cleared and nothing opens.
                If Go_Ahead = -1 Then
                    Go_Ahead = 0
                    Exit Sub
                Else
                    ' Flag set before Open_New_Booking runs; any exception from the call is
                    ' swallowed and the sub ends.
                    Setup_Venue_Booking_Date = -1
                    Open_New_Booking()
                End If
            Catch ex As Exception
                'No date
            End Try
            Exit Sub
        End If

        'Extract date
        Try
            Day_pos = Val(dt_label.Text)
            ' Rebuilds the same date as above from the label; a day invalid for the month raises
            ' and is ignored, leaving the earlier value.
            Pass_Current_Date_1 = New DateTime(Chosen_Date_From.Value.Year, Chosen_Date_From.Value.Month, (Day_pos))
        Catch ex As Exception

        End Try

        pass2 = Common_Combobox.ComboItemD(Venue_Project, -1)  'Project number
        'Set table count to select all table records
        pass10 = 0
        ' Modal, so execution waits here; pass10 was zeroed just before so only a -1 set while
        ' this dialog was open triggers the rebuild below.
        Venue_Month_Bookings.ShowDialog()

        'Check for refresh
        If pass10 = -1 Then
            Refresh_Venue_page = -1
            ' Rebuilding refills Booking_Grid_Position, which is why the loop below rereads this
            ' cell's list rather than trusting the old one.
            Build_Calendar()
        End If

        ' After a rebuild the same cell is checked again: if it still has bookings the dialog
        ' reopens, if not the Go_Ahead flag makes the call exit.
        If Rebuild_Booking_Calendar = -1 Then
            Go_Ahead = -1
            Rebuild_Booking_Calendar = 0
            GoTo begin
        End If

        Exit Sub
    End Sub
    ''' <summary>
    ''' Accumulates every Data_G row into its calendar cell, then writes a count and time-span
    ''' summary into each cell from pos to End_Pos that has bookings.
    ''' </summary>
    Public Sub Add_Data_To_Cells()

        Dim Day_Pos As Integer
        Dim Table_Count As Integer
        Dim Event_Title As String
        Dim Time_From As String
        Dim Time_To As String
        Dim My_Date As Date
        Dim PC_time_from As Date
        Dim PC_time_to As Date
        'Set limits
        For Table_Count = 0 To 41 'Last day in major loop may have exact match

            ' Each cell's bounds start at opposite extremes so the first booking's start and
            ' finish always replace them; only cells 0 to 41 are reset here.
            Report_lower_time(Table_Count) = "#23:59:59#"
            Report_upper_time(Table_Count) = "#00:00:00#"
        Next Table_Count
        ' Last row index; with no rows this is -1 and the loop below does not run.
        Table_Count = Data_G.RowCount - 1

        For x As Integer = 0 To Table_Count
            My_Date = CDate(Data_G.Rows(x).Cells(0).Value)
            Day_Pos = My_Date.Day
            ' Cell index is day plus pos minus 1, so with pos 3 day 1 lands in cell 3 and day 15
            ' in cell 17; the count is added to, not set.
            Booking_Count(Day_Pos + pos - 1) += 1


            If Len(Booking_Popup_Record(Day_Pos + pos - 1)) = 0 Then
                ' The first booking in a cell is prefixed with the formatted date and a line
                ' break; later ones are joined with Carriage_R_D and carry no date.
                Booking_Popup_Record(Day_Pos + pos - 1) = Booking_Popup_Record(Day_Pos + pos - 1) & Sort_Venue_Date2(CDate(Data_G.Rows(x).Cells(0).Value)) & Carriage_R & Data_G.Rows(x).Cells(1).Value & " To " & Data_G.Rows(x).Cells(2).Value & " (" & Data_G.Rows(x).Cells(5).Value & ")" & Carriage_R & Data_G.Rows(x).Cells(4).Value
            Else
                Booking_Popup_Record(Day_Pos + pos - 1) = Booking_Popup_Record(Day_Pos + pos - 1) & Carriage_R_D & Data_G.Rows(x).Cells(1).Value & " To " & Data_G.Rows(x).Cells(2).Value & " (" & Data_G.Rows(x).Cells(5).Value & ")" & Carriage_R & Data_G.Rows(x).Cells(4).Value
            End If

            If Len(Booking_Grid_Position(Day_Pos + pos - 1)) = 0 Then
                ' Builds the row list Display_Bookings reads back, e.g. rows 0, 3 and 7 on the
                ' same day give "0,3,7".
                Booking_Grid_Position(Day_Pos + pos - 1) = CStr(x)
            Else
                Booking_Grid_Position(Day_Pos + pos - 1) = Booking_Grid_Position(Day_Pos + pos - 1) & "," & CStr(x)
            End If


            ' Save lowest and highest start
            PC_time_from = CDate(Data_G.Rows(x).Cells(1).Value)
            PC_time_to = CDate(Data_G.Rows(x).Cells(2).Value)

            ' Keeps the earliest start and latest finish seen for the cell, comparing the values
            ' CDate gives for columns 1 and 2.
            If Report_lower_time(Day_Pos + pos - 1) > PC_time_from Then
                Report_lower_time(Day_Pos + pos - 1) = PC_time_from
            End If
            If Report_upper_time(Day_Pos + pos - 1) < PC_time_to Then
                Report_upper_time(Day_Pos + pos - 1) = PC_time_to
            End If

        Next x

        'Now populate the calendar cells
        For x As Integer = pos To End_Pos
            ' Cells with no bookings are skipped and keep the text Reset_Values gave them.
            If Booking_Count(x) > 0 Then
                If Booking_Count(x) = 1 Then
                    ' Singular or plural wording by count.
                    Event_Title = Booking_Count(x) & " Booking" & Carriage_R
                Else
                    Event_Title = Booking_Count(x) & " Bookings" & Carriage_R
                End If

                'Now add lowest start and highest start
                Time_From = Report_lower_time(x).ToString("hh:mm") & Report_lower_time(x).ToString("tt").ToLower
                Event_Title = Event_Title & "Start " & Time_From & Carriage_R
                ' 12-hour clock with a lowercase am/pm suffix, so 17:00 shows as 05:00pm.
                Time_To = Report_upper_time(x).ToString("hh:mm") & Report_upper_time(x).ToString("tt").ToLower
                ' A line break is put in front of the whole title; for two bookings from 09:00 to
                ' 17:00 the text is a break, "2 Bookings", "Start 09:00am", then "Finish 05:00pm",
                ' each on its own line.
                Event_Title = Carriage_R & Event_Title & "Finish " & Time_To

                ' Cell index x maps to label Data(x+1), so cell 0 is Data1 and cell 41 is Data42.
                Select Case x
                    Case 0
                        Data1.Text = Event_Title
                    Case 1
                        Data2.Text = Event_Title
                    Case 2
                        Data3.Text = Event_Title
                    Case 3
                        Data4.Text = Event_Title
                    Case 4
                        Data5.Text = Event_Title
                    Case 5
                        Data6.Text = Event_Title
                    Case 6
                        Data7.Text = Event_Title
                    Case 7
                        Data8.Text = Event_Title
                    Case 8
                        Data9.Text = Event_Title
                    Case 9
                        Data10.Text = Event_Title
                    Case 10
                        Data11.Text = Event_Title
                    Case 11
                        Data12.Text = Event_Title
                    Case 12
                        Data13.Text = Event_Title
                    Case 13
                        Data14.Text = Event_Title
                    Case 14
                        Data15.Text = Event_Title
                    Case 15
                        Data16.Text = Event_Title
                    Case 16
                        Data17.Text = Event_Title
                    Case 17
                        Data18.Text = Event_Title
                    Case 18
                        Data19.Text = Event_Title
                    Case 19
                        Data20.Text = Event_Title
                    Case 20
                        Data21.Text = Event_Title
                    Case 21
                        Data22.Text = Event_Title
                    Case 22
                        Data23.Text = Event_Title
                    Case 23
                        Data24.Text = Event_Title
                    Case 24
                        Data25.Text = Event_Title
                    Case 25
                        Data26.Text = Event_Title
                    Case 26
                        Data27.Text = Event_Title
                    Case 27
                        Data28.Text = Event_Title
                    Case 28
                        Data29.Text = Event_Title
                    Case 29
                        Data30.Text = Event_Title
                    Case 30
                        Data31.Text = Event_Title
                    Case 31
                        Data32.Text = Event_Title
                    Case 32
                        Data33.Text = Event_Title
                    Case 33
                        Data34.Text = Event_Title
                    Case 34
                        Data35.Text = Event_Title
                    Case 35
                        Data36.Text = Event_Title
                    Case 36
                        Data37.Text = Event_Title
                    Case 37
                        Data38.Text = Event_Title
                    Case 38
                        Data39.Text = Event_Title
                    Case 39
                        Data40.Text = Event_Title
                    Case 40
                        Data41.Text = Event_Title
                    Case 41
                        Data42.Text = Event_Title
                End Select
            End If
        Next x

        Exit Sub

    End Sub
    ''' <summary>
    ''' Computes the month bounds and filter fragments, then hands them on through the shared Pass
    ''' variables; it only builds strings and values and runs no query itself.
    ''' </summary>
    Public Sub Get_Variables()

        Dim Project_Num As Integer
        Dim Year_num As Integer
        Dim Date_L As Integer
        Dim Date_m As Integer
        Dim Booking_Rec_Start As Date
        Dim Booking_Rec_end As Date
        Dim PC_Booking_Start As String
        Dim PC_Booking_end As String
        Dim Booking_R_Range As String
        Dim All_D As String
        Dim Venue_Extra As String
        Dim Room_Extra As String
        Dim Room_Selected As Integer
        Dim Event_Text As String
        Dim Z As Integer
        Dim Event_Filter_Exact As Integer


        Project_Num = Common_Combobox.ComboItemD(Venue_Project, -1)  'Project number
        Year_num = Chosen_Date_From.Value.Year  'Get Year selected
        Date_m = Chosen_Date_From.Value.Month 'Get Month selected
        'Calculate last day in month
        Date_L = DateTime.DaysInMonth(Year_num, Date_m)

        ' Month/day/year text for the query, so month 2 with 28 days gives "2/01/" plus the year
        ' with 00:00:01 AM and "2/28/" plus the year with 11:59:59 PM.
        PC_Booking_Start = Date_m & "/01/" & Year_num & " 00:00:01 AM"
        PC_Booking_end = Date_m & "/" & Date_L & "/" & Year_num & " 11:59:59 PM"
        ' A booking is included when its start or its Booking1_Date_To falls within the month, or it spans the month.
        Booking_R_Range = " AND (([Booking_Start]>= #" & PC_Booking_Start & "# AND [Booking_Start]<=  #" & PC_Booking_end & "#) OR ([Booking1_Date_To]>= #" & PC_Booking_Start & "# AND [Booking1_Date_To]<=  #" & PC_Booking_end & "#) OR ([Booking_Start]<= #" & PC_Booking_Start & "# AND [Booking1_Date_To]>= #" & PC_Booking_end & "#))"

        ' The same bounds as dates at midnight of the first and last day, passed on as PassD and
        ' PassE.
        Booking_Rec_Start = New DateTime(Year_num, Date_m, 1)
        Booking_Rec_end = New DateTime(Year_num, Date_m, Date_L)

        All_D = MonthName(Chosen_Date_From.Value.Month, False) & " " & Year_num

        ' Date_m is no longer needed as a month and is reused as a first-item flag for building
        ' the room list.
        Date_m = 0
        Venue_Extra = ""
        Room_Selected = 0

        'Set up room filters
        If Venue_Booking_Monthly_Filters_Active = -1 Then
            For Z = 0 To Venue_Month_Filters.Room_list.Items.Count - 1
                If Venue_Month_Filters.Room_list.GetItemChecked(Z) Then

                    Room_Selected = -1
                    If Date_m = 0 Then
                        Date_m = -1
                        ' The first checked room has no OR in front; later ones do, e.g. rooms 4
                        ' and 7 give "Room_ID = 4 OR Room_ID = 7".
                        Venue_Extra = Venue_Extra & "Room_ID = " & CommonClass.ListItemD(Venue_Month_Filters.Room_list, Z)
                    Else
                        Venue_Extra = Venue_Extra & " OR Room_ID = " & CommonClass.ListItemD(Venue_Month_Filters.Room_list, Z)
                    End If
                End If
            Next Z
        End If

        If Room_Selected = -1 Then
            ' The list is wrapped in parentheses after AND so its ORs cannot loosen the other
            ' conditions; with no room checked the fragment stays empty.
            Venue_Extra = " AND (" & Venue_Extra & ")"
        Else
            Venue_Extra = ""
        End If

        Room_Extra = ""
        'set up Administrator filters
        If Venue_Booking_Monthly_Filters_Active = -1 Then
            ' Index 0 is never used as a filter, so only choosing a later entry restricts by
            ' administrator.
            If Venue_Month_Filters.Administrator_List.SelectedIndex > 0 Then
                Room_Extra = " AND [Administrator_ID]= " & Common_Combobox.ComboItemD(Venue_Month_Filters.Administrator_List, -1)
            End If
        End If

        Event_Text = ""
        'set up Event filters
        If Venue_Booking_Monthly_Filters_Active = -1 Then
            If Len(Trim(Venue_Month_Filters.Event_List.Text)) > 0 Then
                ' Event text is trimmed and uppercased; Event_Filter_Exact stays 0 when no event
                ' text is given.
                Event_Text = UCase(Trim(Venue_Month_Filters.Event_List.Text))
                If Venue_Month_Filters.event_F_match.Checked = True Then
                    Event_Filter_Exact = -1
                Else
                    Event_Filter_Exact = 0
                End If
            End If
        End If


        'All bookings in date range and within the date range example from first date to last date of month
        PassA = "SELECT * FROM [Qry_Venue_Load_Records] WHERE [Booking_Type] = 1 AND [Venue_Project_ID] =" & Project_Num & Booking_R_Range & Room_Extra & ";"
        'Filter screen to give room filters
        PassB = Venue_Extra
        ' PassA carries the date range and administrator filter for single bookings (type 1),
        ' while the room filter goes separately in PassB.
        pass4 = Project_Num 'Venue project number
        'Required for month view tab event screen
        pass5 = Event_Filter_Exact 'Returns 0 not exact match, returns -1 for exact match
        ' Event text and exact-match flag travel as PassC and pass5.
        PassC = Event_Text
        PassD = Booking_Rec_Start
        PassE = Booking_Rec_end
        'All Repeats 
        PassF = "SELECT * FROM [Qry_Venue_Load_Records] WHERE ([Booking_Type] = 2 OR [Booking_Type] = 3) AND [Venue_Project_ID] =" & Project_Num & Room_Extra & ";"

        ' Heading text made of the project description followed by the month name and year.
        PassG = Common_Combobox.ComboDesc(Venue_Project, -1) & " " & All_D
        pass6 = -1
        'room filter applied
        pass7 = Room_Selected
        ' Room_Selected is -1 only when at least one room was checked.
        pass1 = 0

        If Venue_Booking_Monthly_Filters_Active = -1 Then
            ' Read from the filter screen only while filters are active; otherwise the reminder
            ' setting is 0.
            Venue_Alert_Reminder = (Venue_Month_Filters.Alert_Reminder.Checked)
        Else
            Venue_Alert_Reminder = 0
        End If

        Exit Sub

    End Sub
    ''' <summary>
    ''' Returns all 42 cells and the per-cell arrays to their empty state; must run before
    ''' Add_Data_To_Cells, which only adds to these arrays.
    ''' </summary>
    Public Sub Reset_Values()

        Dim Z As Integer

        'Now blank the labels and descriptions
        D1.Text = ""
        D2.Text = ""
        D3.Text = ""
        D4.Text = ""
        D5.Text = ""
        D6.Text = ""
        D7.Text = ""
        D8.Text = ""
        D9.Text = ""
        D10.Text = ""
        D11.Text = ""
        D12.Text = ""
        D13.Text = ""
        D14.Text = ""
        D15.Text = ""
        D16.Text = ""
        D17.Text = ""
        D18.Text = ""
        D19.Text = ""
        D20.Text = ""
        D21.Text = ""
        D22.Text = ""
        D23.Text = ""
        D24.Text = ""
        D25.Text = ""
        D26.Text = ""
        D27.Text = ""
        D28.Text = ""
        D29.Text = ""
        D30.Text = ""
        D31.Text = ""
        D32.Text = ""
        D33.Text = ""
        D34.Text = ""
        D35.Text = ""
        D36.Text = ""
        D37.Text = ""
        D38.Text = ""
        D39.Text = ""
        D40.Text = ""
        D41.Text = ""
        D42.Text = ""

        ' Every day label returns to navy.
        D1.ForeColor = Color.Navy
        D2.ForeColor = Color.Navy
        D3.ForeColor = Color.Navy
        D4.ForeColor = Color.Navy
        D5.ForeColor = Color.Navy
        D6.ForeColor = Color.Navy
        D7.ForeColor = Color.Navy
        D8.ForeColor = Color.Navy
        D9.ForeColor = Color.Navy
        D10.ForeColor = Color.Navy
        D11.ForeColor = Color.Navy
        D12.ForeColor = Color.Navy
        D13.ForeColor = Color.Navy
        D14.ForeColor = Color.Navy
        D15.ForeColor = Color.Navy
        D16.ForeColor = Color.Navy
        D17.ForeColor = Color.Navy
        D18.ForeColor = Color.Navy
        D19.ForeColor = Color.Navy
        D20.ForeColor = Color.Navy
        D21.ForeColor = Color.Navy
        D22.ForeColor = Color.Navy
        D23.ForeColor = Color.Navy
        D24.ForeColor = Color.Navy
        D25.ForeColor = Color.Navy
        D26.ForeColor = Color.Navy
        D27.ForeColor = Color.Navy
        D28.ForeColor = Color.Navy
        D29.ForeColor = Color.Navy
        D30.ForeColor = Color.Navy
        D31.ForeColor = Color.Navy
        D32.ForeColor = Color.Navy
        D33.ForeColor = Color.Navy
        D34.ForeColor = Color.Navy
        D35.ForeColor = Color.Navy
        D36.ForeColor = Color.Navy
        D37.ForeColor = Color.Navy
        D38.ForeColor = Color.Navy
        D39.ForeColor = Color.Navy
        D40.ForeColor = Color.Navy
        D41.ForeColor = Color.Navy
        D42.ForeColor = Color.Navy


        ' Clears indices 0 to 42, so counts, row lists and popup text from the previous month
        ' cannot carry over.
        For Z = 0 To 42
            Date_Number(Z) = ""
            Booking_Count(Z) = 0
            Booking_Grid_Position(Z) = ""
            Booking_Popup_Record(Z) = ""
        Next Z

        ' Summary labels are set to a single space rather than left empty.
        Data1.Text = " "
        Data2.Text = " "
        Data3.Text = " "
        Data4.Text = " "
        Data5.Text = " "
        Data6.Text = " "
        Data7.Text = " "
        Data8.Text = " "
        Data9.Text = " "
        Data10.Text = " "
        Data11.Text = " "
        Data12.Text = " "
        Data13.Text = " "
        Data14.Text = " "
        Data15.Text = " "
        Data16.Text = " "
        Data17.Text = " "
        Data18.Text = " "
        Data19.Text = " "
        Data20.Text = " "
        Data21.Text = " "
        Data22.Text = " "
        Data23.Text = " "
        Data24.Text = " "
        Data25.Text = " "
        Data26.Text = " "
        Data27.Text = " "
        Data28.Text = " "
        Data29.Text = " "
        Data30.Text = " "
        Data31.Text = " "
        Data32.Text = " "
        Data33.Text = " "
        Data34.Text = " "
        Data35.Text = " "
        Data36.Text = " "
        Data37.Text = " "
        Data38.Text = " "
        Data39.Text = " "
        Data40.Text = " "
        Data41.Text = " "
        Data42.Text = " "

        ' Every summary label goes back to the arrow cursor.
        Data1.Cursor = Cursors.Arrow
        Data2.Cursor = Cursors.Arrow
        Data3.Cursor = Cursors.Arrow
        Data4.Cursor = Cursors.Arrow
        Data5.Cursor = Cursors.Arrow
        Data6.Cursor = Cursors.Arrow
        Data7.Cursor = Cursors.Arrow
        Data8.Cursor = Cursors.Arrow
        Data9.Cursor = Cursors.Arrow
        Data10.Cursor = Cursors.Arrow
        Data11.Cursor = Cursors.Arrow
        Data12.Cursor = Cursors.Arrow
        Data13.Cursor = Cursors.Arrow
        Data14.Cursor = Cursors.Arrow
        Data15.Cursor = Cursors.Arrow
        Data16.Cursor = Cursors.Arrow
        Data17.Cursor = Cursors.Arrow
        Data18.Cursor = Cursors.Arrow
        Data19.Cursor = Cursors.Arrow
        Data20.Cursor = Cursors.Arrow
        Data21.Cursor = Cursors.Arrow
        Data22.Cursor = Cursors.Arrow
        Data23.Cursor = Cursors.Arrow
        Data24.Cursor = Cursors.Arrow
        Data25.Cursor = Cursors.Arrow
        Data26.Cursor = Cursors.Arrow
        Data27.Cursor = Cursors.Arrow
        Data28.Cursor = Cursors.Arrow
        Data29.Cursor = Cursors.Arrow
        Data30.Cursor = Cursors.Arrow
        Data31.Cursor = Cursors.Arrow
        Data32.Cursor = Cursors.Arrow
        Data33.Cursor = Cursors.Arrow
        Data34.Cursor = Cursors.Arrow
        Data35.Cursor = Cursors.Arrow
        Data36.Cursor = Cursors.Arrow
        Data37.Cursor = Cursors.Arrow
        Data38.Cursor = Cursors.Arrow
        Data39.Cursor = Cursors.Arrow
        Data40.Cursor = Cursors.Arrow
        Data41.Cursor = Cursors.Arrow
        Data42.Cursor = Cursors.Arrow
    End Sub

End Class
