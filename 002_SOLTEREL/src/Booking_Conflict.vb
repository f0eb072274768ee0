''' <summary>
''' Lists every booking of the chosen venue project that clashes with other bookings, with one grid
''' row per clashing booking. The project list is copied from the owner form, which must be an
''' A_Venue_Booking because Load casts Me.Owner to it. Find_Conflict_Totals loads each booking
''' record into this form's date, pattern, room and exclusion controls, hands them to
''' Venue_Booking_Module.Analysis_of_Booking, and reads the result from
''' Startup_Shutdown.Global_listbox. The search runs once on the first Shown, again whenever the
''' project changes after that, and after an edit dialog sets pass9 to -1. Each grid row keeps the
''' booking ID in cell 6 and a comma-joined conflict list in cell 7, which the edit and conflict
''' buttons read back.
''' </summary>
Public Class Booking_Conflict
    ''' <summary>
    ''' Stays 0 until the first Shown event and is then -1. While it is 0, a project change only
    ''' reloads rooms and does not start a search.
    ''' </summary>
    Dim loaded As Integer

    Public Sub New()
        ' The two scaling calls bracket InitializeComponent: auto mode is set before the designer
        ' controls are built, and rescaling is applied after.
        Call Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Call Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub Btn_help_Click(sender As Object, e As EventArgs) Handles Btn_help.Click
        ' The form's Tag is passed through unchanged to choose the help shown.
        Call Help_Setup.LoadHelpButton(Me.Tag)
    End Sub

    Private Sub Booking_Conflict_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub Booking_Conflict_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Every key press goes to the help routine with the same Tag, and that routine decides
        ' whether the key opens help.
        Call Help_Setup.LoadHelpKey(e, Me.Tag)
    End Sub

    Private Sub Booking_Conflict_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim message5 As String
        Try
            ' The day order Sunday=0 to Saturday=6 must match the stored Pattern_Day values, which
            ' are assigned straight to SelectedIndex. It must also match the day Select Case in
            ' Find_Conflict_Totals.
            Pattern_Available_Day.Items.Add("Sunday")
            Pattern_Available_Day.Items.Add("Monday")
            Pattern_Available_Day.Items.Add("Tuesday")
            Pattern_Available_Day.Items.Add("Wednesday")
            Pattern_Available_Day.Items.Add("Thursday")
            Pattern_Available_Day.Items.Add("Friday")
            Pattern_Available_Day.Items.Add("Saturday")
            Pattern_Available_Day.SelectedIndex = 0

            ' The same Sunday=0 order is used here because stored Pattern2_Day values are also
            ' assigned straight to SelectedIndex.
            Pattern2_Day.Items.Add("Sunday")
            Pattern2_Day.Items.Add("Monday")
            Pattern2_Day.Items.Add("Tuesday")
            Pattern2_Day.Items.Add("Wednesday")
            Pattern2_Day.Items.Add("Thursday")
            Pattern2_Day.Items.Add("Friday")
            Pattern2_Day.Items.Add("Saturday")
            Pattern2_Day.SelectedIndex = 0

            ' Week indexes 0 to 3 must line up with the stored Pattern2_Week values and with the
            ' week Select Case that turns them back into text.
            Pattern2_Week.Items.Add("Week")
            Pattern2_Week.Items.Add("2nd Week")
            Pattern2_Week.Items.Add("3rd Week")
            Pattern2_Week.Items.Add("4th Week")
            Pattern2_Week.SelectedIndex = 0


            ' Conflict_Grid's font is changed before any rows are added, so every row uses it.
            Call Common_Scaling.Change_To_Arial_10_Font(Conflict_Grid)


            ' Each owner item is copied with the ID that ComboItemD returns for index x. This
            ' keeps the project IDs here the same as on the owner form.
            For x As Integer = 0 To CType(Me.Owner, A_Venue_Booking).Venue_Project.Items.Count - 1
                Call Common_Combobox.ComboBuild(Venue_Project, CType(Me.Owner, A_Venue_Booking).Venue_Project.Items(x).ToString, Common_Combobox.ComboItemD(CType(Me.Owner, A_Venue_Booking).Venue_Project, x))
            Next


            ' Setting the selection raises SelectedIndexChanged, which loads the room checklist.
            ' Because loaded is still 0, no search starts yet.
            Venue_Project.SelectedIndex = CType(Me.Owner, A_Venue_Booking).Venue_Project.SelectedIndex
        Catch ex As System.Exception
            message5 = ""
            Call Error_Control.err("Venue Booking Conflict load", ex, message5, 0)
        End Try
    End Sub

    Private Sub Booking_Conflict_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' loaded is set to -1 before the search, so only the first Shown searches. From then on,
        ' project changes trigger searches too.
        If Me.loaded = 0 Then
            Me.loaded = -1
            '----------------------------------------
            'Wait Cursor On
            '----------------------------------------
            Call CommonSub.CursorBusy()
            ' DoEvents lets the busy cursor and the form paint before the long search blocks the
            ' UI thread.
            Application.DoEvents()


            Call Find_Conflict_Totals()


            Call CommonSub.CursorFree()
        End If
    End Sub
    ''' <summary>
    ''' For each booking record k, the method resets the working controls and refills them from
    ''' record k and its filtered room and exclusion rows. It then runs the analysis and adds a grid
    ''' row only when Global_listbox holds items afterwards. The controls act as scratch state
    ''' shared with Venue_Booking_Module, so they are overwritten for every booking.
    ''' </summary>
    Public Sub Find_Conflict_Totals()
        Dim rowno As Integer
        Dim qty As String
        Dim BookingID As Integer
        Dim TimetblID As Integer
        Dim Booking_Hour As Integer
        Dim Booking_Minute As Integer
        Dim BookingRoom_id As Integer
        Dim searchC As Integer
        Dim RV As String
        Dim v As String
        Dim addon As String
        Dim pattern2week As Integer
        Dim pattern2day As Integer
        Dim From_A As String
        Dim From_B As String
        Dim message5 As String
        Dim ft As String
        Dim pattern2wk As String
        Dim pattern2wd As String
        Dim pattern2StartDate As String
        Dim pattern2FinishDate As String
        Dim Total_Bookings As Integer
        Dim ev As String
        Dim Room_list1 As String
        Dim Booking_Room1 As Integer
        Dim conflicts As String
        Dim i As Integer
        Try

            Call CommonSub.CursorBusy()

            Conflict_Grid.Rows.Clear()
            ' Row auto-sizing is switched off while rows are added and set back to AllCells after
            ' the loop, so rows are measured once rather than on every Add.
            Conflict_Grid.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None '--- very very important 

            ' Column 4 (rooms) and column 1 (pattern text) can contain Carriage_R breaks, so they
            ' wrap.
            Conflict_Grid.Columns(4).DefaultCellStyle.WrapMode = DataGridViewTriState.True
            Conflict_Grid.Columns(1).DefaultCellStyle.WrapMode = DataGridViewTriState.True

            ' The selected project's ID is used in all three queries below.
            searchC = Common_Combobox.ComboItemD(Venue_Project, -1)

            RV = ""

            ' Bookings are read in creation order, so grid rows appear oldest first.
            qty = " ORDER BY [Created] ASC"

            ' Bookings, booking rooms and exclusions are each read once for the project. Rooms and
            ' exclusions are then filtered in memory by Booking_ID through Dtset_S_E2 and
            ' Dtset_S_E3.
            Call DB_Family_Edit_Single.OpenSE("SELECT * FROM [Qry_Venue_Load_Records] WHERE [Venue_Project_ID] =" & searchC & qty & ";")
            Call DB_Family_Edit_Single2.OpenSE2("SELECT * FROM [Tbl_Venue_Booking_Room] WHERE [Venue_Project_ID] =" & searchC & ";")
            Call DB_Family_Edit_Single3.OpenSE3("SELECT * FROM [Tbl_Venue_Booking_Exclusion] WHERE [Venue_Project_ID] =" & searchC & ";")


            ' MaxRowSE is used as an inclusive upper bound on the booking rows read through
            ' ViewSE.
            For k As Integer = 0 To Startup_Shutdown.MaxRowSE
                ' The room ticks, week checks and exclusion grid are cleared so that one booking's
                ' values do not reach the next booking's analysis.
                For i = 0 To Room_list.Items.Count - 1
                    Room_list.SetItemChecked(i, False)
                Next
                Bk1.Checked = False
                Bk2.Checked = False
                Bk3.Checked = False
                Bk4.Checked = False
                Bk5.Checked = False
                Exclusion_Dates.Rows.Clear()

                BookingID = DB_Family_Edit_Single.ViewSE("Booking_ID", k)
                TimetblID = DB_Family_Edit_Single.ViewSE("Booking_Type", k)
                Booking_Date.Value = DB_Family_Edit_Single.ViewSE("Booking_Start", k)
                ' Booking_Time starts with the same value as the start date, and Booking_Period
                ' first holds the finish.
                Booking_Time.Value = Booking_Date.Value
                Booking_Period.Value = DB_Family_Edit_Single.ViewSE("Booking_Finish", k)

                ' If this read fails, Booking_Date_to keeps this booking's start date.
                Booking_Date_to.Value = Booking_Date.Value
                ' The read is wrapped on its own so that a failed value does not end the whole
                ' search.
                Try
                    Booking_Date_to.Value = DB_Family_Edit_Single.ViewSE("Booking1_Date_To", k)
                Catch ex As Exception
                    'do nothing as value must be blank for some reason
                End Try


                'put the size back on the period so that the pattern can work out the days correctly like for overnight bookings
                Call Venue_Booking_Module.Debuct_Time(Booking_Period, Booking_Time, Booking_Hour, Booking_Minute)
                ' Debuct_Time returns Booking_Hour and Booking_Minute through its arguments. They
                ' replace the finish's time of day with seconds set to 0, while the finish's
                ' calendar date is kept.
                Booking_Period.Value = New Date(Booking_Period.Value.Year, Booking_Period.Value.Month, Booking_Period.Value.Day, Booking_Hour, Booking_Minute, 0)

                ' Type 2 bookings store which of the 1st to 5th weeks apply and a weekday index.
                If TimetblID = 2 Then
                    Bk1.Checked = DB_Family_Edit_Single.ViewSE("Pattern_1", k)
                    Bk2.Checked = DB_Family_Edit_Single.ViewSE("Pattern_2", k)
                    Bk3.Checked = DB_Family_Edit_Single.ViewSE("Pattern_3", k)
                    Bk4.Checked = DB_Family_Edit_Single.ViewSE("Pattern_4", k)
                    Bk5.Checked = DB_Family_Edit_Single.ViewSE("Pattern_5", k)
                    Pattern_Available_Day.SelectedIndex = DB_Family_Edit_Single.ViewSE("Pattern_Day", k)
                End If

                ' Type 3 bookings store a week index, a weekday index and a start and finish date
                ' for the pattern.
                If TimetblID = 3 Then
                    Pattern2_Week.SelectedIndex = DB_Family_Edit_Single.ViewSE("Pattern2_Week", k)
                    Pattern2_Day.SelectedIndex = DB_Family_Edit_Single.ViewSE("Pattern2_Day", k)
                    Pattern2_Start.Value = DB_Family_Edit_Single.ViewSE("Pattern2_Date_Start", k)
                    Pattern2_Finish.Value = DB_Family_Edit_Single.ViewSE("Pattern2_Date_Finish", k)
                End If

                'Loop round all the rooms on the checklist in search of the room and mark it against the checklist
                For Each dr2 As DataRow In Startup_Shutdown.Dtset_S_E2.Tables(0).Select("Booking_ID =" & BookingID)

                    ' Each room row ticks at most one checklist item, because Exit For stops at
                    ' the first item whose ID matches.
                    BookingRoom_id = DataRow_Retrieve_Data.Mrow(dr2, "Room_id")

                    'search along the checklist for the corresponding room that is booked
                    For i = 0 To Room_list.Items.Count - 1
                        If BookingRoom_id = CommonClass.ListItemD(Room_list, i) Then
                            'put a tick next to the room
                            Room_list.SetItemChecked(i, True)
                            Exit For

                        End If
                    Next
                Next


                'Loop round the exclusion dates
                For Each dr3 As DataRow In Startup_Shutdown.Dtset_S_E3.Tables(0).Select("Booking_ID =" & BookingID)
                    'inset the exclusion dates
                    Exclusion_Dates.Rows.Add(Common_Dates.Date_Short_Time(DataRow_Retrieve_Data.Mrow(dr3, "Start_Date")), Common_Dates.Date_Short_Time(DataRow_Retrieve_Data.Mrow(dr3, "Finish_Date")))
                Next
                ' The booking ID is passed to the analysis here. Later the same variable is reused
                ' as a checklist index.
                Booking_Room1 = BookingID

                ' Total_Bookings here carries the booking type, not a count. It is taken from
                ' whichever type box is checked, and later checks win. For example, TimetblID 3
                ' checks Pattern_Book2, so Total_Bookings is 3.
                If TimetblID = 1 Then
                    Date_Book.Checked = True
                End If
                If TimetblID = 2 Then
                    Pattern_Book1.Checked = True
                End If
                If TimetblID = 3 Then
                    Pattern_Book2.Checked = True
                End If
                If Date_Book.Checked = True Then
                    Total_Bookings = 1
                End If
                If Pattern_Book1.Checked = True Then
                    Total_Bookings = 2
                End If
                If Pattern_Book2.Checked = True Then
                    Total_Bookings = 3
                End If


                'this variable must be set on to search the other checkboxes
                Startup_Shutdown.Conflict_Booking_Search_Active = -1 'otherwise the variable is just empty
                ' Both flags are set to -1 again before every analysis call.
                Startup_Shutdown.Conflict_Share_Analysis_Date_Time = -1

                ' Whatever Global_listbox holds after this call is treated as this booking's
                ' conflicts.
                Call Venue_Booking_Module.Analysis_of_Booking(Booking_Date, Booking_Date_to, Booking_Time, Booking_Period, Total_Bookings, Bk1, Bk2, Bk3, Bk4, Bk5, Pattern_Available_Day, Room_list, Exclusion_Dates, Booking_Room1, Pattern2_Week.SelectedIndex, Pattern2_Day.SelectedIndex, Pattern2_Start.Value, Pattern2_Finish.Value, searchC)

                If Startup_Shutdown.Global_listbox.Items.Count > 0 Then

                    ' The start is shown in 12-hour form, such as "02:30 PM". The finish text
                    ' comes from Finished_Time_Work_Out using the start and the rebuilt period.
                    From_A = Booking_Date.Value.ToString("hh:mm tt")
                    From_B = Venue_Booking_Module.Finished_Time_Work_Out(Booking_Date.Value, Booking_Period.Value)

                    If TimetblID = 1 Then
                        RV = Booking_Date.Value.ToLongDateString
                    End If
                    If TimetblID = 2 Then
                        ' The text is built from the week checks and the day. For example, with
                        ' Bk1 and Bk3 checked and day index 2, v becomes "1st,3rd," then
                        ' "1st,3rd", and RV becomes "1st,3rd Tuesday of every Month".
                        v = ""
                        If Bk1.Checked = True Then
                            v = v & "1st,"
                        End If
                        If Bk2.Checked = True Then
                            v = v & "2nd,"
                        End If
                        If Bk3.Checked = True Then
                            v = v & "3rd,"
                        End If
                        If Bk4.Checked = True Then
                            v = v & "4th,"
                        End If
                        If Bk5.Checked = True Then
                            v = v & "5th,"
                        End If
                        ' When no week box is checked, v stays empty and the trim is skipped,
                        ' giving text such as " Sunday of every Month".
                        If Len(v) > 0 Then
                            v = CommonFunction.Left1(v, Len(v) - 1)
                        End If
                        addon = ""
                        Select Case Pattern_Available_Day.SelectedIndex
                            Case 0
                                addon = " Sunday"
                            Case 1
                                addon = " Monday"
                            Case 2
                                addon = " Tuesday"
                            Case 3
                                addon = " Wednesday"
                            Case 4
                                addon = " Thursday"
                            Case 5
                                addon = " Friday"
                            Case 6
                                addon = " Saturday"
                        End Select
                        RV = v & addon & " of every Month"
                    End If
                    If TimetblID = 3 Then
                        pattern2week = Pattern2_Week.SelectedIndex
                        pattern2day = Pattern2_Day.SelectedIndex

                        ft = ""
                        ' An index outside 0 to 3 leaves ft empty.
                        Select Case pattern2week
                            Case 0
                                ft = "Week"
                            Case 1
                                ft = "2nd Week"
                            Case 2
                                ft = "3rd Week"
                            Case 3
                                ft = "4th Week"
                        End Select

                        addon = ""
                        Select Case pattern2day
                            Case 0
                                addon = "Sunday"
                            Case 1
                                addon = "Monday"
                            Case 2
                                addon = "Tuesday"
                            Case 3
                                addon = "Wednesday"
                            Case 4
                                addon = "Thursday"
                            Case 5
                                addon = "Friday"
                            Case 6
                                addon = "Saturday"
                        End Select

                        pattern2wk = ft
                        pattern2wd = addon

                        pattern2StartDate = Common_Dates.Date_Short_Time(Pattern2_Start.Value)
                        pattern2FinishDate = Common_Dates.Date_Short_Time(Pattern2_Finish.Value)
                        ' For example, week index 1 and day index 5 give "Every 2nd Week on
                        ' Friday", then a line break, then "From <start> to <finish>".
                        RV = "Every " & pattern2wk & " on " & pattern2wd & Startup_Shutdown.Carriage_R & "From " & pattern2StartDate & " to " & pattern2FinishDate
                    End If

                    'Put the data in the datagrid
                    '-----------------------------------------------------------------
                    Total_Bookings = Startup_Shutdown.Global_listbox.Items.Count
                    ' From here Total_Bookings holds the number of conflicts shown in column 0,
                    ' and the event text goes in column 5.
                    ev = DB_Family_Edit_Single.ViewSE("Event", k)
                    Room_list1 = ""
                    ' The names of the ticked rooms are joined with Carriage_R, with no break
                    ' before the first name.
                    For Each pnt As Object In Room_list.CheckedItems
                        Booking_Room1 = Room_list.Items.IndexOf(pnt)
                        If Len(Room_list1) > 0 Then
                            Room_list1 = Room_list1 & Startup_Shutdown.Carriage_R & Room_list.Items(Booking_Room1).ToString
                        Else
                            Room_list1 = Room_list.Items(Booking_Room1).ToString
                        End If
                    Next

                    ' Each conflict item is followed by a comma, so the text ends with a comma.
                    ' Btn_Conflict drops the resulting empty pieces.
                    conflicts = ""
                    For t As Integer = 0 To Startup_Shutdown.Global_listbox.Items.Count - 1
                        conflicts = conflicts & Startup_Shutdown.Global_listbox.Items(t).ToString & ","
                    Next

                    'Put this in the interim

                    Conflict_Grid.Rows.Add(Total_Bookings, RV, From_A, From_B, Room_list1, ev, BookingID, conflicts)

                End If
            Next

            ' Restoring AllCells sizes the wrapped room and pattern cells once, after all rows
            ' exist.
            Conflict_Grid.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells

            ' rowno is not assigned in this method, so it stays 0 and the message appears whenever
            ' no row was added.
            If Conflict_Grid.Rows.Count = 0 Then
                Call Turn_conflict_Grid_On_Off(0)
                If rowno = 0 Then MsgBox("No Conflicts Found", MsgBoxStyle.Information, Startup_Shutdown.Pc)
            Else
                Call Turn_conflict_Grid_On_Off(-1)
            End If

            Call CommonSub.CursorFree()

        Catch ex As System.Exception
            'rows, columns and insert record errors
            message5 = ""
            Call Error_Control.err("Venue Conflicts", ex, message5, 0)

        End Try

    End Sub
    ''' <summary>
    ''' A fnt of 0 clears the grid, disables it and greys it out. Any other value enables the grid
    ''' and copies its header and background colours from Dummy_Background. On Error Resume Next
    ''' means a failing step is skipped and the rest still run.
    ''' </summary>
    Public Sub Turn_conflict_Grid_On_Off(ByVal fnt As Integer)
        On Error Resume Next
        If fnt = 0 Then
            Conflict_Grid.Enabled = False
            Conflict_Grid.Rows.Clear()


            Conflict_Grid.EnableHeadersVisualStyles = False
            Conflict_Grid.ColumnHeadersDefaultCellStyle.BackColor = Color.LightGray
            Conflict_Grid.ColumnHeadersDefaultCellStyle.ForeColor = Color.Gray

            Conflict_Grid.BackgroundColor = Color.LightGray


        Else
            Conflict_Grid.Enabled = True

            ' Header visual styles are turned off while the copied colours are applied, then
            ' turned back on at the end.
            Conflict_Grid.EnableHeadersVisualStyles = False
            Conflict_Grid.ColumnHeadersDefaultCellStyle.ForeColor = Dummy_Background.ColumnHeadersDefaultCellStyle.ForeColor
            Conflict_Grid.ColumnHeadersDefaultCellStyle.BackColor = Dummy_Background.ColumnHeadersDefaultCellStyle.BackColor
            Conflict_Grid.BackgroundColor = Dummy_Background.BackgroundColor

            Conflict_Grid.EnableHeadersVisualStyles = True
        End If
    End Sub

    Private Sub Venue_Project_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Venue_Project.SelectedIndexChanged
        Dim b As Integer

        'to keep the checked list
        b = Common_Combobox.ComboItemD(Venue_Project, -1)
        ' The room checklist is reloaded for the new project before any search, because the search
        ' ticks rooms by matching their IDs in Room_list.
        Call Venue_Booking_Module.Load_Venue_Room_with_ID(Room_list, b)

        If loaded = -1 Then
            Call Find_Conflict_Totals()
        End If

    End Sub

    Private Sub Btn_Edit_Click(sender As Object, e As EventArgs) Handles Btn_Edit.Click

        ' When security mode is on and security_level(75) is True, the user is told they can only
        ' view and editing stops.
        If security_mode = True Then
            'as not granted do not let them procceed
            If security_level(75) = True Then
                MsgBox("Unable to create/edit a new booking as your security access level only allows you to view records.", MsgBoxStyle.Information, Startup_Shutdown.Pc)
                Exit Sub
            End If
        End If

        If Conflict_Grid.Rows.Count > 0 Then

            If Conflict_Grid.CurrentRow.Index > -1 Then

                ' pass1 carries the booking ID from cell 6 and pass2 carries the project ID into
                ' Make_Booking. The grid is searched again only if pass9 is -1 when the modal
                ' dialog returns.
                Startup_Shutdown.pass9 = 0 'this will be the triger to detect that it has been edited and saved.
                Startup_Shutdown.pass1 = Conflict_Grid.Rows(Conflict_Grid.CurrentRow.Index).Cells(6).Value
                Startup_Shutdown.pass2 = Common_Combobox.ComboItemD(Venue_Project, -1)
                Make_Booking.ShowDialog(Me)

                If Startup_Shutdown.pass9 = -1 Then
                    Call Find_Conflict_Totals()
                End If
            Else
                MsgBox("Please Select which booking that you wish to Edit first", MsgBoxStyle.Information, Startup_Shutdown.Pc)
            End If
        End If
    End Sub

    Private Sub Btn_Conflict_Click(sender As Object, e As EventArgs) Handles Btn_Conflict.Click

        Dim conflicts As String()

        If Conflict_Grid.Rows.Count > 0 Then
            If Conflict_Grid.CurrentRow.Index > -1 Then

                ' The shared Global_listbox is cleared and refilled from cell 7 for
                ' Make_Booking_Conflict to use. For example, "A,B," splits into three pieces, and
                ' only A and B are added.
                Global_listbox.Items.Clear()
                conflicts = CStr(Conflict_Grid.Rows(Conflict_Grid.CurrentRow.Index).Cells(7).Value).Split(","c)

                For pointer As Integer = 0 To UBound(conflicts)
                    If Len(conflicts(pointer)) > 0 Then
                        Global_listbox.Items.Add(conflicts(pointer))
                    End If
                Next

                If Global_listbox.Items.Count > 0 Then
                    Make_Booking_Conflict.ShowDialog()
                Else
                    MsgBox("No Conflicts Exist", MsgBoxStyle.Information, Startup_Shutdown.Pc)
                End If
            End If
        Else
            ' This message appears only when the grid has no rows.
            MsgBox("Please Select the Booking that you wish to view its conflicts", MsgBoxStyle.Information, Startup_Shutdown.Pc)
        End If

    End Sub

    Private Sub Date_Book_CheckedChanged(sender As Object, e As EventArgs) Handles Date_Book.CheckedChanged

    End Sub

    Private Sub Conflict_Grid_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Conflict_Grid.CellContentClick

    End Sub

    Private Sub Conflict_Grid_DoubleClick(sender As Object, e As EventArgs) Handles Conflict_Grid.DoubleClick

        ' R_Edit decides what a double-click does: it edits the current booking when checked and
        ' shows its conflicts otherwise.
        If R_Edit.Checked = True Then
            Btn_Edit.PerformClick()
        Else
            Btn_Conflict.PerformClick()
        End If
    End Sub

    Private Sub Booking_Conflict_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
    End Sub
End Class
