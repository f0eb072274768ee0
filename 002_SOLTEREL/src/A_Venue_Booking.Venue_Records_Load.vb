' Lets the venue booking form create, open and reload bookings, and fills the bookings list grid
' for the current venue project. Load_Venue_Records turns the chosen view into -1/0 flags held at
' form or module level (All_Bookings_View, Fixed_Bookings, Display_Pattern1, Display_Pattern2,
' Expired_Fixed_Dates, Expired_Pattern_Dates), then calls either Load_Booking_Calendar or
' Load_All_Bookings. Load_All_Bookings reads those flags, so they must be set before it runs. It
' builds SQL clauses from the filter form, queries the bookings, drops rows in memory by booking
' type, event text and room, turns each remaining row's schedule into display text and adds it to
' All_Booking_Grid. The Email and SMS tools are enabled only while that grid holds rows.
Partial Public Class A_Venue_Booking
    Inherits System.Windows.Forms.Form

    Private Sub Tool_New_Click(sender As Object, e As EventArgs) Handles Tool_New.Click
        ' Creation is blocked only when both security_mode and security_level(75) are -1, the
        ' code's value for true; if either is 0, the booking dialog opens.
        If security_mode = -1 AndAlso security_level(75) = -1 Then
            MsgBox("Unable to create a new booking as your security access level only allows you to view records.", MsgBoxStyle.Information, Pc)
        Else
            pass1 = 0 'Flag for New
            pass2 = -2 'Set flag for venue - Booking
            Make_Booking.ShowDialog(Me)
            ' After the modal dialog closes, the list reloads only when pass10 is -1 and one of
            ' the two grids already holds rows, so an empty view is not loaded just because a
            ' booking was saved.
            If pass10 = -1 And (Booking_Grid.Rows.Count > 0 Or All_Booking_Grid.Rows.Count > 0) Then
                Load_Venue_Records()
            End If
        End If
    End Sub
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles Tool_View.Click
        Open_Booking()
    End Sub
    Private Sub ToolStripButton_Load_Click(sender As Object, e As EventArgs) Handles Tool_load.Click
        Load_Venue_Records()
    End Sub
    Public Sub Load_Venue_Records()
        Dim err_description As String

        Try
            ' The flag is set before loading starts, so it stays -1 even when the load below fails
            ' into the Catch.
            Records_have_been_loaded = -1
            ' Swaps reversed dates before any loader runs, so From is never later than To; From 10
            ' March with To 1 March becomes From 1 March with To 10 March.
            If Booking_Date_From.Value > Booking_Date_to.Value Then
                Dim From_X As Date = Booking_Date_From.Value
                Dim To_X As Date = Booking_Date_to.Value
                Booking_Date_From.Value = To_X
                Booking_Date_to.Value = From_X
            End If
            ' The six flags act as a filter for Load_All_Bookings: index 1 shows all types; 2 and
            ' 5 keep type 1 only; 3 keeps type 2 only; 4 and 6 keep type 3 only. Indexes 5 and 6
            ' also add an expiry clause to the SQL.
            Select Case Booking_To_Load.SelectedIndex
                Case 0 'Calendar
                    Load_Booking_Calendar()
                    ' The calendar view never enables Email and SMS; only Load_All_Bookings turns
                    ' them back on, and only when it finds rows.
                    Tool_Email.Enabled = False
                    Tool_Sms.Enabled = False
                Case 1 'All
                    Display_Pattern1 = -1
                    Display_Pattern2 = 0
                    Expired_Pattern_Dates = 0
                    All_Bookings_View = -1
                    Expired_Fixed_Dates = 0
                    Fixed_Bookings = -1
                    Load_All_Bookings()
                Case 2 'Fixed
                    Display_Pattern1 = -1
                    Display_Pattern2 = 0
                    All_Bookings_View = 0
                    Expired_Pattern_Dates = 0
                    Expired_Fixed_Dates = 0
                    Fixed_Bookings = -1
                    Load_All_Bookings()
                Case 3 'Pattern 1
                    All_Bookings_View = 0
                    Expired_Fixed_Dates = 0
                    Expired_Pattern_Dates = 0
                    Fixed_Bookings = 0
                    Display_Pattern1 = -1
                    Display_Pattern2 = 0
                    Load_All_Bookings()
                Case 4 'Pattern 2
                    All_Bookings_View = 0
                    Expired_Fixed_Dates = 0
                    Fixed_Bookings = 0
                    Expired_Pattern_Dates = 0
                    Display_Pattern1 = 0
                    Display_Pattern2 = -1
                    Load_All_Bookings()
                Case 5 'Fixed Bookings expired
                    Display_Pattern1 = -1
                    Display_Pattern2 = 0
                    Expired_Pattern_Dates = 0
                    All_Bookings_View = 0
                    Fixed_Bookings = -1
                    Expired_Fixed_Dates = -1
                    Load_All_Bookings()
                Case 6 'Pattern 2 Bookings expired
                    All_Bookings_View = 0
                    Expired_Fixed_Dates = 0
                    Expired_Pattern_Dates = -1
                    Fixed_Bookings = 0
                    Display_Pattern1 = 0
                    Display_Pattern2 = -1
                    Load_All_Bookings()
            End Select
            ' Raises the form again, since a load may have shown a message box or followed a
            ' dialog.
            Me.BringToFront()
        Catch ex As Exception
            err_description = ""
            ' Any failure in the swap, the flag setting or either loader is passed to err under
            ' this label instead of escaping the click handler.
            Call err("Venue Load Records", ex, err_description, 0)
        End Try
    End Sub
    Public Sub Load_All_Bookings()
        Dim err_description, Detail, day_finish, Room_Name As String
        Dim room_count, maxcheck As Integer
        Dim pattern_text, Day_Text As String

        Dim From_day, To_day, From_Date3 As Date
        Dim Pattern_1, Pattern_2, Pattern_3, Pattern_4, Pattern_5, Pattern_Day, Alert_Reminder As Integer
        Dim Start_Time3, Finish_Time3 As String
        Dim Finish_Text2 As String
        Dim Pattern2_Week, Pattern2_Day As Integer
        Dim Pattern2_Date_Start, Pattern2_Date_Finish As Date
        Dim Date_Pattern2, Day_Text2, Style_Text2 As String
        Dim Administrator_Id As Integer
        Dim Administrator_Array As Object
        Dim Administrator_Name As String
        Dim Editor_SurName, Editor_Given, Alert_Text As String
        Dim Booking_ID As Integer
        Dim Contact_Phone, Contact_Mobile, Contact_EMail, Filter_Name As String
        Dim Filters_Active, Booking_Type, Filter_Match As Integer
        Dim End_Day, Filter_List3 As String
        Dim Created As String

        Try
            CursorBusy()
            Alert_Text = ""
            ' Both grids are emptied and only the list grid is shown, so rows from a previous
            ' calendar or list load cannot remain.
            Booking_Grid.Rows.Clear()
            All_Booking_Grid.Rows.Clear()
            All_Booking_Grid.Visible = True   '09/05/22
            Booking_Grid.Visible = False      '09/05/22
            ' Lets the form repaint the cleared grid before the queries and row loop hold the UI
            ' thread.
            Application.DoEvents()
            maxcheck = 0
            Filter_List3 = ""
            Filter_Name = ""
            Filters_Active = 0
            ' Builds an OR chain from every checked room, e.g. rooms whose ListItemD values are 3
            ' and 7 give "Room_ID = 3 OR Room_ID = 7". maxcheck only marks that the first term has
            ' been written, so only later terms get the OR.
            If Venue_Booking_Filters_Active = -1 Then 'Add check of Room numbers
                For room_count = 0 To A_Venue_Filters.Room_list.Items.Count - 1
                    If A_Venue_Filters.Room_list.GetItemChecked(room_count) Then
                        Filters_Active = -1
                        If maxcheck = 0 Then
                            maxcheck = -1
                            Filter_Name = Filter_Name & "Room_ID = " & ListItemD(A_Venue_Filters.Room_list, room_count)
                        Else
                            Filter_Name = Filter_Name & " OR Room_ID = " & ListItemD(A_Venue_Filters.Room_list, room_count)
                        End If
                    End If
                Next
            End If
            ' The chain is wrapped as " AND (...)" so it can be appended to a Booking_ID condition
            ' at the room check below. With no room checked the filter stays empty and rooms are
            ' not checked.
            If Filters_Active = -1 Then
                Filter_Name = " AND (" & Filter_Name & ")"
            Else
                Filter_Name = ""
            End If
            ' Row auto-sizing is off while rows are added and restored to AllCells after the loop,
            ' so each added row is not measured separately.
            All_Booking_Grid.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None '02/03/21
            ' Columns 1 and 4 hold the schedule text and the room list, which both use Carriage_R
            ' line breaks and need wrapping to show each line.
            All_Booking_Grid.Columns(4).DefaultCellStyle.WrapMode = DataGridViewTriState.True
            All_Booking_Grid.Columns(1).DefaultCellStyle.WrapMode = DataGridViewTriState.True
            Day_Text = ""
            Dim filter_list1 As String = ""
            If Venue_Booking_Filters_Active = -1 Then
                ' Index 0 of the administrator list means no administrator filter. Any later entry
                ' adds an SQL equality on its ComboItemD value.
                If A_Venue_Filters.Administrator_List.SelectedIndex > 0 Then   '31/03/2022
                    filter_list1 = " AND [Administrator_ID]= " & ComboItemD(A_Venue_Filters.Administrator_List, -1)
                End If
            End If
            Dim Filter_list2 As String = ""
            If Venue_Booking_Filters_Active = -1 Then
                ' The event filter is upper-cased once here. Each row's Event is upper-cased
                ' before comparing, so the match ignores case.
                If Len(Trim(A_Venue_Filters.Event_List.Text)) > 0 Then
                    Filter_list2 = UCase(Trim(A_Venue_Filters.Event_List.Text))
                    If A_Venue_Filters.event_F_match.Checked = True Then
                        Filter_Match = -1
                    Else
                        Filter_Match = 0
                    End If
                End If
            End If
            ' The project's booking-room rows and the administrator table are opened before the
            ' main query; the loop uses them for the room filter, the room names and the
            ' administrator names.
            OpenSV2("SELECT * FROM [Qry_Venue_Load_Records_Room] WHERE [Venue_Project_id] = " & Venue_Booking_Project_Id & ";")  '22/03/2022
            OpenSV4("Tbl_Venue_Administrator_Setup") '31/03/2022
            If load_Ascending.Checked = True Then
                day_finish = " ORDER BY [Created] ASC"
            Else
                day_finish = " ORDER BY [Created] DESC"
            End If
            End_Day = ""
            ' Expired fixed bookings are those whose Booking1_Date_To is earlier than 00:00:01
            ' today. A booking ending at midnight today counts as expired. The date uses invariant
            ' MM/dd/yyyy inside # delimiters so the SQL does not depend on the machine's regional
            ' format.
            If Expired_Fixed_Dates = -1 Then
                Dim From_X As Date = New Date(Now.Year, Now.Month, Now.Day, 0, 0, 1)
                Dim From_D As String = (From_X.ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture))
                End_Day = " AND [Booking_Type] = 1 AND [Booking1_Date_To] < #" & From_D & "#"
            End If
            ' If both expired flags were -1, this assignment would replace the fixed-booking
            ' clause. Load_Venue_Records never sets both.
            If Expired_Pattern_Dates = -1 Then
                Dim From_X As Date = New Date(Now.Year, Now.Month, Now.Day, 0, 0, 1)
                Dim From_D As String = (From_X.ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture))
                End_Day = " AND [Booking_Type] = 3 AND [Pattern2_Date_Finish] < #" & From_D & "#"
            End If
            ' The ORDER BY text goes last because it must follow every WHERE condition; the room
            ' and event filters are applied in memory instead of in this SQL.
            OpenSV("SELECT * FROM [Qry_Venue_Load_Records] WHERE [Venue_Project_ID] =" & Venue_Booking_Project_Id & filter_list1 & End_Day & day_finish & ";") '03/06/23
            For Session_D As Integer = 0 To MaxRowSV                                                '25/02/21
                Booking_Type = ViewSV("Booking_Type", Session_D)  '01/01/20
                Alert_Reminder = ViewSV("Alert_Reminder", Session_D)
                Alert_Text = ""
                ' Alert_Reminder 1 gives "1 day", 3 gives "3 days", and 0 or less leaves the Alert
                ' column empty.
                If Alert_Reminder > 0 Then
                    If Alert_Reminder = 1 Then
                        Alert_Text = Alert_Reminder & " day"
                    Else
                        Alert_Text = Alert_Reminder & " days"
                    End If

                End If
                ' Type filtering applies only outside the All view. With Fixed_Bookings -1, types
                ' 2 and 3 are skipped. Otherwise type 1 is skipped, then Display_Pattern1 skips
                ' type 3 and Display_Pattern2 skips type 2. Case 3 thus keeps only type 2.
                If All_Bookings_View = 0 Then
                    If Fixed_Bookings = -1 Then
                        If Booking_Type = 2 Or Booking_Type = 3 Then   '09/05/22
                            GoTo match_n
                        End If
                    Else
                        If Booking_Type = 1 Then   '09/05/22
                            GoTo match_n
                        End If
                    End If
                    If Display_Pattern1 = -1 And Booking_Type = 3 Then   '09/05/22
                        GoTo match_n
                    End If
                    If Display_Pattern2 = -1 And Booking_Type = 2 Then   '09/05/22
                        GoTo match_n
                    End If
                End If

                Booking_ID = ViewSV("Booking_ID", Session_D)
                Detail = ViewSV("Event", Session_D)
                ' With Filter_Match -1 the event must equal the filter text. Otherwise it only has
                ' to contain it, so "CHOIR" matches "Church Choir Practice" only in the contains
                ' mode.
                If Len(Filter_list2) > 0 Then
                    If Filter_Match = -1 Then
                        If UCase(Detail) <> Filter_list2 Then '19/03/2021
                            GoTo match_n
                        End If
                    Else
                        If InStr(UCase(Detail), Filter_list2) = 0 Then '19/03/2021
                            GoTo match_n
                        End If
                    End If
                End If
                Room_Name = ""
                If Filters_Active = -1 Then
                    ' Uses a condition such as "Booking_ID= 12 AND (Room_ID = 3 OR Room_ID = 7)".
                    ' A booking with none of the checked rooms is skipped.
                    If LRow2(("Booking_ID= " & Booking_ID) & Filter_Name).length = 0 Then
                        GoTo match_n
                    End If
                End If

                ' Every room row of the booking is joined with Carriage_R, one room per line; a
                ' booking with no room rows gets an empty room cell.
                For Each Dtrow2 As DataRow In Dtset_S_V2.Tables(0).Select("Booking_ID= " & Booking_ID)
                    If Len(Room_Name) > 0 Then
                        Room_Name = Room_Name & Carriage_R & Mrow(Dtrow2, "Room_Name")
                    Else
                        Room_Name = Mrow(Dtrow2, "Room_Name")
                    End If
                Next
                Created = Date_Short_Time(ViewSV("Created", Session_D))

                ' Start and finish times are shown in 12-hour form, e.g. 14:30 becomes "02:30 PM".
                From_day = ViewSV("Booking_Start", Session_D)  '24/10/2022
                Start_Time3 = From_day.ToString("hh:mm tt")    '24/10/2022
                To_day = ViewSV("Booking_Finish", Session_D)    '24/10/2022
                Finish_Time3 = To_day.ToString("hh:mm tt")      '24/10/2022

                If Booking_Type = 1 Then
                    From_Date3 = ViewSV("Booking1_Date_To", Session_D)
                    ' A fixed booking shows a start-to-end range over two lines only when
                    ' Booking1_Date_To is later than the start value; otherwise just the start
                    ' date is shown.
                    If From_Date3 > From_day Then
                        Day_Text = From_day.ToLongDateString() + " to" + Carriage_R + From_Date3.ToLongDateString()
                    Else
                        Day_Text = From_day.ToLongDateString()
                    End If
                End If
                ' Each Pattern_n equal to 1 adds its ordinal, and the trailing comma is trimmed.
                ' Pattern_1 and Pattern_3 set with Pattern_Day 2 give "1st,3rd Tuesday of every
                ' Month". Pattern_Day runs 0 = Sunday to 6 = Saturday; any other value leaves the
                ' day name blank.
                If Booking_Type = 2 Then
                    Pattern_1 = ViewSV("Pattern_1", Session_D)
                    Pattern_2 = ViewSV("Pattern_2", Session_D)
                    Pattern_3 = ViewSV("Pattern_3", Session_D)
                    Pattern_4 = ViewSV("Pattern_4", Session_D)
                    Pattern_5 = ViewSV("Pattern_5", Session_D)
                    Pattern_Day = ViewSV("Pattern_Day", Session_D)
                    pattern_text = ""
                    If Pattern_1 = 1 Then
                        pattern_text = pattern_text & "1st,"
                    End If
                    If Pattern_2 = 1 Then
                        pattern_text = pattern_text & "2nd,"
                    End If
                    If Pattern_3 = 1 Then
                        pattern_text = pattern_text & "3rd,"
                    End If
                    If Pattern_4 = 1 Then
                        pattern_text = pattern_text & "4th,"
                    End If
                    If Pattern_5 = 1 Then
                        pattern_text = pattern_text & "5th,"
                    End If
                    If Len(pattern_text) > 0 Then
                        pattern_text = Left1(pattern_text, Len(pattern_text) - 1)
                    End If
                    Day_Text = ""
                    Select Case Pattern_Day
                        Case 0
                            Day_Text = " Sunday"
                        Case 1
                            Day_Text = " Monday"
                        Case 2
                            Day_Text = " Tuesday"
                        Case 3
                            Day_Text = " Wednesday"
                        Case 4
                            Day_Text = " Thursday"
                        Case 5
                            Day_Text = " Friday"
                        Case 6
                            Day_Text = " Saturday"
                    End Select

                    Day_Text = pattern_text & Day_Text & " of every Month"
                End If
                If Booking_Type = 3 Then  '16/03/2022
                    Pattern2_Week = ViewSV("Pattern2_week", Session_D)
                    Pattern2_Day = ViewSV("Pattern2_day", Session_D)
                    Pattern2_Date_Start = ViewSV("Pattern2_Date_Start", Session_D)
                    Pattern2_Date_Finish = ViewSV("Pattern2_Date_Finish", Session_D)
                    Date_Pattern2 = ""
                    ' Week value 0 gives "Week", so the text reads "Every Week on Monday", while 1
                    ' reads "Every 2nd Week on Monday". Values above 3 leave this part blank.
                    Select Case Pattern2_Week
                        Case 0
                            Date_Pattern2 = "Week"
                        Case 1
                            Date_Pattern2 = "2nd Week"
                        Case 2
                            Date_Pattern2 = "3rd Week"
                        Case 3
                            Date_Pattern2 = "4th Week"
                    End Select
                    Day_Text2 = ""
                    Select Case Pattern2_Day
                        Case 0
                            Day_Text2 = "Sunday"
                        Case 1
                            Day_Text2 = "Monday"
                        Case 2
                            Day_Text2 = "Tuesday"
                        Case 3
                            Day_Text2 = "Wednesday"
                        Case 4
                            Day_Text2 = "Thursday"
                        Case 5
                            Day_Text2 = "Friday"
                        Case 6
                            Day_Text2 = "Saturday"
                    End Select
                    Style_Text2 = Date_Short_Time(Pattern2_Date_Start)
                    Finish_Text2 = Date_Short_Time(Pattern2_Date_Finish)
                    ' The second line gives the pattern's start and finish dates as formatted by
                    ' Date_Short_Time.
                    Day_Text = "Every " & Date_Pattern2 & " on " & Day_Text2 & Carriage_R & "From " & Style_Text2 & " to " & Finish_Text2

                End If
                Editor_SurName = ViewSV("Contact_Surname", Session_D)
                Editor_Given = ViewSV("Contact_Given", Session_D)
                Administrator_Name = "" '31/03/2022
                Administrator_Id = ViewSV("Administrator_id", Session_D)
                ' The administrator name comes from the table opened before the main query; if no
                ' row has this id, the column stays blank.
                Administrator_Array = LRow4(("Administrator_id=") & Administrator_Id)
                If Administrator_Array.length > 0 Then
                    Administrator_Name = (Vrow(Administrator_Array(0)("Administrator_name")))
                End If

                Contact_Phone = ViewSV("Contact_Phone", Session_D)
                Contact_Mobile = ViewSV("Contact_Mobile", Session_D)
                Contact_EMail = ViewSV("Contact_Email", Session_D)
                ' Type labels map 1 to Fixed, 2 to Pattern 1 and 3 to Pattern 2, the same names
                ' used by the view list in Load_Venue_Records.
                If Booking_Type = 1 Then
                    Filter_List3 = "Fixed"
                End If
                If Booking_Type = 2 Then
                    Filter_List3 = "Pattern 1"
                End If
                If Booking_Type = 3 Then  '16/03/2022
                    Filter_List3 = "Pattern 2"

                End If

                ' The values must match the grid's column order; surname, given name and
                ' Booking_ID are repeated after the visible details, and column 15 is always added
                ' empty.
                All_Booking_Grid.Rows.Add(Created, Day_Text, Start_Time3, Finish_Time3, Room_Name, Detail,
                         Editor_Given & " " & Editor_SurName, Administrator_Name, Filter_List3,
                         Contact_Phone, Contact_Mobile, Contact_EMail, Editor_SurName,
                         Editor_Given, Booking_ID, "", Alert_Text)

' Every skip in the row filters jumps here, so a rejected row adds nothing and the loop moves to
' the next row.
match_n:
90:
            Next
            All_Booking_Grid.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells '02/03/21
            ' With no rows the grid display is switched off and Email and SMS are disabled. The
            ' "No Bookings Found" message is shown only when loading_from_Delete is 0.
            If All_Booking_Grid.Rows.Count = 0 Then
                Turn_Venue_Grid_On_Off(0)  '09/05/22
                Tool_Email.Enabled = False
                Tool_Sms.Enabled = False
                If loading_from_Delete = 0 Then
                    MsgBox("No Bookings Found", MsgBoxStyle.Information, Pc)
                End If
            Else
                Turn_Venue_Grid_On_Off(-1)  '09/05/22
                ' Selecting the first row gives the list a current booking as soon as it loads.
                All_Booking_Grid.Rows(0).Selected = True
                Tool_Email.Enabled = True
                Tool_Sms.Enabled = True
            End If
            CursorFree()
        Catch ex As Exception
            err_description = ""
            Call err("Venue Load ALL Bookings", ex, err_description, 0)
        End Try
    End Sub

End Class
