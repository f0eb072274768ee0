''' <summary>
''' Checks whether a proposed venue booking for the checked rooms clashes with existing bookings, in
''' one of three modes: a plain date range, a weekday pattern chosen through the Bk1 to Bk5 boxes,
''' or a week-of-month pattern between a start and a finish date. The three mode buttons switch
''' which input panels are enabled. Time and period pickers feed a computed finish time. Load copies
''' the venue list and selection from the owner form, and that selection drives the room list. The
''' Book and Share buttons check the inputs and hand them to shared analysis routines and dialogs,
''' which exchange results through globals such as pass1, PassA and Global_listbox.
''' </summary>
Public Class Check_Availability
    ''' <summary>
    ''' loaded stays 0 until the first Shown event, then becomes -1, so events raised while controls
    ''' are filled during Load are treated differently from user edits; Pt_2_Date_change is -1 once
    ''' the user has moved the pattern-2 start date.
    ''' </summary>
    Dim loaded, Pt_2_Date_change As Integer

    Private Sub Date_Book_CheckedChanged(sender As Object, e As EventArgs) Handles Date_Book.CheckedChanged
        If Date_Book.Checked = True Then
            Pattern1_panel.Enabled = False
            Pattern2_panel.Enabled = False
            Booking_Date.Enabled = True
            Booking_Date_to.Enabled = True
            Booking_label.Enabled = True
        End If
    End Sub

    Private Sub Pattern_Book_CheckedChanged(sender As Object, e As EventArgs) Handles Pattern_Book1.CheckedChanged
        If Pattern_Book1.Checked = True Then
            Pattern1_panel.Enabled = True
            Pattern2_panel.Enabled = False
            Booking_Date.Enabled = False
            Booking_Date_to.Enabled = False
            Booking_label.Enabled = False
        End If
    End Sub

    Private Sub Booking_Time_ValueChanged(sender As Object, e As EventArgs) Handles Booking_Time.ValueChanged
        Finished_Time_Work_Out()
    End Sub
    Private Sub Booking_Period_ValueChanged(sender As Object, e As EventArgs) Handles Booking_Period.ValueChanged
        Finished_Time_Work_Out()
    End Sub
    ''' <summary>
    ''' Adds the period to the start time and shows the result in 12-hour form, e.g. 9:00 plus a
    ''' 2:00 period gives "11:00 AM"; only the time is shown, so 23:00 plus 2:00 wraps to "01:00
    ''' AM".
    ''' </summary>
    Sub Finished_Time_Work_Out()
        ' Skipped until Shown sets loaded, because Setup_Time in Load raises ValueChanged before
        ' both pickers hold their values.
        If loaded <> 0 Then

            Dim start_Time As DateTime
            Dim What_is_the_Period As DateTime
            Dim What_is_the_hours As Integer
            Dim What_is_the_minutes As Integer
            start_Time = Booking_Time.Value
            What_is_the_Period = Booking_Period.Value

            ' The period is kept as a DateTime, so its hour and minute text ("02", "00") is
            ' converted implicitly to Integer; a period can therefore not exceed 23:59.
            What_is_the_hours = What_is_the_Period.ToString("HH")
            What_is_the_minutes = What_is_the_Period.ToString("mm")

            start_Time = start_Time.AddHours(What_is_the_hours)
            start_Time = start_Time.AddMinutes(What_is_the_minutes)
            Finished_Time.Text = start_Time.ToString("hh:mm tt")
        End If
    End Sub

    Private Sub Check_Availability_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        MyBase.Dispose()
    End Sub

    Private Sub Check_Availability_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        LoadHelpKey(e, Me.Tag)
    End Sub

    Public Sub New()
        ' This call is required by the designer.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.
    End Sub
    Private Sub Check_Availability_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Both Setup_Time calls fire ValueChanged, which Finished_Time_Work_Out ignores while
        ' loaded is 0.
        Setup_Time(Booking_Time, "9:00")
        Setup_Time(Booking_Period, "2:00")
        ' The days are listed Sunday first so each SelectedIndex equals the DayOfWeek number
        ' (Sunday = 0); the weekday checks and Set_Start_End_Date depend on that order.
        Pattern_Available_Day.Items.Add("Sunday")
        Pattern_Available_Day.Items.Add("Monday")
        Pattern_Available_Day.Items.Add("Tuesday")
        Pattern_Available_Day.Items.Add("Wednesday")
        Pattern_Available_Day.Items.Add("Thursday")
        Pattern_Available_Day.Items.Add("Friday")
        Pattern_Available_Day.Items.Add("Saturday")
        Pattern_Available_Day.SelectedIndex = 0
        Pattern2_Day.Items.Add("Sunday")
        Pattern2_Day.Items.Add("Monday")
        Pattern2_Day.Items.Add("Tuesday")
        Pattern2_Day.Items.Add("Wednesday")
        Pattern2_Day.Items.Add("Thursday")
        Pattern2_Day.Items.Add("Friday")
        Pattern2_Day.Items.Add("Saturday")
        ' Setting the index raises Pattern2_Day_SelectedIndexChanged, which runs
        ' Set_Start_End_Date once before the call at the end of Load.
        Pattern2_Day.SelectedIndex = 0
        Pattern2_Week.Items.Add("Week")
        Pattern2_Week.Items.Add("2nd Week")
        Pattern2_Week.Items.Add("3rd Week")
        Pattern2_Week.Items.Add("4th Week")
        Pattern2_Week.SelectedIndex = 0
        Change_To_Arial_10_Font(Room_list)

        ' pass1 tells which form opened this one, and DirectCast needs Owner to be that exact
        ' type, otherwise it throws.
        If pass1 = 1 Then 'between Main Screen
            'then book Screen
            Load_Venue_Room(Room_list)

            For loop1 = 0 To DirectCast(Owner, A_Venue_Booking).Venue_Project.Items.Count - 1

                ' Copies each owner item's text and its ComboItemD data, so IDs read from
                ' Venue_Project here match the owner's.
                ComboBuild(Venue_Project, DirectCast(Owner, A_Venue_Booking).Venue_Project.Items(loop1).ToString, ComboItemD(DirectCast(Owner, A_Venue_Booking).Venue_Project, loop1))
            Next

            ' Matching the owner's selection raises Venue_Project_SelectedIndexChanged, which
            ' reloads Room_list for that venue.
            Venue_Project.SelectedIndex = DirectCast(Owner, A_Venue_Booking).Venue_Project.SelectedIndex
        Else
            Load_Venue_Room(Room_list)
            For loop1 = 0 To DirectCast(Owner, Venue_Month_Display).Venue_Project.Items.Count - 1

                ComboBuild(Venue_Project, DirectCast(Owner, Venue_Month_Display).Venue_Project.Items(loop1).ToString, ComboItemD(DirectCast(Owner, Venue_Month_Display).Venue_Project, loop1))
            Next

            Venue_Project.SelectedIndex = DirectCast(Owner, Venue_Month_Display).Venue_Project.SelectedIndex
        End If

        Set_Start_End_Date()
    End Sub
    ''' <summary>
    ''' Moves the pattern-2 start date forward to the first day, over at most seven days, whose
    ''' weekday matches Pattern2_Day. Example: from a Wednesday (3) with Friday (5) chosen, two days
    ''' are added.
    ''' </summary>
    Private Sub Set_Start_End_Date()
        ' Any error while setting the pickers is ignored and execution continues with the next
        ' statement.
        On Error Resume Next
        Dim this_month As Integer
        Dim change As Integer
        Dim this_date As DateTime

        ' A start date the user picked is kept as the search base; otherwise the search starts
        ' from today and the finish date is reset later.
        If Pt_2_Date_change = -1 Then

            this_date = Pattern2_Start.Value
        Else
            change = -1
            this_date = Now
        End If
        Dim loop1 = 0
Top:
        this_month = this_date.DayOfWeek
        If this_month = Pattern2_Day.SelectedIndex Then


            ' This assignment raises Pattern2_Start_ValueChanged, which after load sets
            ' Pt_2_Date_change to -1 and lifts the finish date up to the start.
            Pattern2_Start.Value = this_date
            If Pattern2_Start.Value = Pattern2_Finish.Value Then
                Pattern2_Finish.Value = this_date
            End If
            ' When the search started from today, the finish date collapses onto the new start,
            ' and the flag just set by the start-date handler is cleared again so the change
            ' counts as automatic.
            If change = -1 Then
                Pattern2_Finish.Value = Pattern2_Start.Value
                Pt_2_Date_change = 0
            End If

            Exit Sub
        End If
        this_date = this_date.AddDays(1)
        loop1 = loop1 + 1
        ' loop1 runs 0 to 6, covering one full week, so a valid index always finds its match.
        If loop1 <= 6 Then
            GoTo Top
        End If
    End Sub
    Private Sub Btn_Default_Time_Click(sender As Object, e As EventArgs) Handles Btn_Default_Time.Click
        Make_Booking_Default_Time.ShowDialog()
        ' The dialog reports a choice through the shared pass1 = -1, with the chosen time as text
        ' in PassA.
        If pass1 = -1 Then
            Setup_Time(Booking_Time, PassA)
        End If
    End Sub

    Private Sub Btn_Default_Period_Click(sender As Object, e As EventArgs) Handles Btn_Default_Period.Click
        Make_Booking_Default_Period.ShowDialog()
        If pass1 = -1 Then
            Setup_Time(Booking_Period, PassA)
        End If
    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub Btn_help_Click(sender As Object, e As EventArgs) Handles Btn_help.Click
        LoadHelpButton(Me.Tag)
    End Sub

    Private Sub Btn_Book_Click(sender As Object, e As EventArgs) Handles Btn_Book.Click
        Try
            ' The end date is assigned first. Setting the start to the later value first would
            ' make Booking_Date_ValueChanged raise the end to match, and the original start would
            ' be lost.
            If Booking_Date_to.Value < Booking_Date.Value Then
                Dim swap = Booking_Date_to.Value
                Booking_Date_to.Value = Booking_Date.Value
                Booking_Date.Value = swap
            End If
            If Room_list.CheckedItems.Count = 0 Then
                MsgBox("Before checking a booking you need to first choose the Room(s) the booking is made for.", MsgBoxStyle.Information, Pc)
            Else
                ' A weekday pattern with no Bk box ticked cannot be analysed, so the check stops
                ' here.
                If Pattern_Book1.Checked = True AndAlso (Not Bk1.Checked And Not Bk2.Checked And Not Bk3.Checked And Not Bk4.Checked And Not Bk5.Checked) Then
                    MsgBox("You have chosen to check this booking as a 'Pattern Booking' Please choose the pattern before attempting to check this booking", MsgBoxStyle.Information, Pc)
                Else
                    If Pattern_Book2.Checked = True Then
                        ' DayOfWeek is compared with the list index, which works because both
                        ' count from Sunday = 0.
                        If Pattern2_Day.SelectedIndex <> Pattern2_Start.Value.DayOfWeek Then
                            MsgBox("The starting date needs to be the same day of the week that you have chosen for this booking pattern." & Carriage_R_D & "Currently you have chosen the booking pattern to be on a " & Pattern2_Day.Items(Pattern2_Day.SelectedIndex) & " with the starting date chosen being a " & Pattern2_Start.Value.DayOfWeek.ToString, MsgBoxStyle.Information, Pc)
                            Pattern2_Start.Focus()
                            Exit Sub
                        End If
                    End If
                    ' 1 is a date range, 2 a weekday pattern and 3 a week-of-month pattern; it
                    ' stays 0 if no mode button is checked.
                    Dim pattern_option As Integer
                    If Date_Book.Checked = True Then
                        pattern_option = 1
                    End If
                    If Pattern_Book1.Checked = True Then
                        pattern_option = 2
                    End If
                    If Pattern_Book2.Checked = True Then
                        pattern_option = 3
                    End If

                    Fix_Pattern2_Date_Order()
                    Dim Venue_ID As Integer
                    Venue_ID = ComboItemD(Venue_Project, -1)
                    ' These shared flags are set before Analysis_of_Booking runs, and its clashes
                    ' come back in Global_listbox.
                    Conflict_Booking_Search_Active = -1
                    Conflict_Share_Analysis_Date_Time = -1
                    Analysis_of_Booking(Booking_Date, Booking_Date_to, Booking_Time, Booking_Period, pattern_option, Bk1, Bk2, Bk3, Bk4, Bk5, Pattern_Available_Day, Room_list, Exclusion_Dates, 0, Pattern2_Week.SelectedIndex, Pattern2_Day.SelectedIndex, Pattern2_Start.Value, Pattern2_Finish.Value, Venue_ID)
                    ' Any entry in Global_listbox is a clash, which is shown in the conflict
                    ' dialog; an empty list means the rooms are free.
                    If Global_listbox.Items.Count > 0 Then
                        Make_Booking_Conflict.ShowDialog()
                    Else
                        MsgBox("This Booking Date and Time are available for the selected Rooms.", MsgBoxStyle.Information, Pc)
                    End If
                End If
            End If
        Catch ex As Exception
            ' Any exception is passed to the shared Err handler instead of escaping the click
            ' handler.
            Err("Venue check availability", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Swaps the pattern-2 dates when the start is after the finish, so the analysis always
    ''' receives them in order.
    ''' </summary>
    Sub Fix_Pattern2_Date_Order()
        If Pattern2_Start.Value > Pattern2_Finish.Value Then
            Dim swop As DateTime = Pattern2_Start.Value
            Dim new_date As DateTime = Pattern2_Finish.Value
            Pattern2_Start.Value = new_date
            Pattern2_Finish.Value = swop
        End If
    End Sub
    Private Sub btn_Share_Click(sender As Object, e As EventArgs) Handles btn_Share.Click
        Try
            If Booking_Date_to.Value < Booking_Date.Value Then
                Dim swap = Booking_Date_to.Value
                Booking_Date_to.Value = Booking_Date.Value
                Booking_Date.Value = swap
            End If
            If Room_list.CheckedItems.Count = 0 Then
                MsgBox("Before checking a booking you need to first choose the Room(s) the booking is made for.", MsgBoxStyle.Information, Pc)
            Else
                If Pattern_Book1.Checked = True AndAlso (Not Bk1.Checked And Not Bk2.Checked And Not Bk3.Checked And Not Bk4.Checked And Not Bk5.Checked) Then
                    MsgBox("You have chosen to check this booking as a 'Pattern Booking' Please choose the pattern before attempting to see what other bookings are sharing the venue", MsgBoxStyle.Information, Pc)
                Else
                    If Pattern_Book2.Checked = True Then
                        If Pattern2_Day.SelectedIndex <> Pattern2_Start.Value.DayOfWeek Then
                            MsgBox("The starting date needs to be the same day of the week that you have chosen for this booking pattern." & Carriage_R_D & "Currently you have chosen the booking pattern to be on a " & Pattern2_Day.Items(Pattern2_Day.SelectedIndex) & " with the starting date chosen being a " & Pattern2_Start.Value.DayOfWeek.ToString, MsgBoxStyle.Information, Pc)
                            Pattern2_Start.Focus()
                            Exit Sub
                        End If
                    End If
                    ' The shared-booking dialog is opened in mode 2 with this form as its owner.
                    Venue_Booking_Shared_Mode = 2
                    Fix_Pattern2_Date_Order()

                    Make_Booking_Shared.ShowDialog(Me)
                End If
            End If
        Catch ex As Exception
            Err("check availability", ex, "", 0)
        End Try
    End Sub

    Private Sub Pattern_Book2_CheckedChanged(sender As Object, e As EventArgs) Handles Pattern_Book2.CheckedChanged
        If Pattern_Book2.Checked = True Then
            Pattern1_panel.Enabled = False
            Pattern2_panel.Enabled = True
            Booking_Date.Enabled = False
            Booking_Date_to.Enabled = False
            Booking_label.Enabled = False
        End If
    End Sub
    Private Sub Venue_Project_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Venue_Project.SelectedIndexChanged
        ' Reloads the room list for the newly selected venue; this also runs when Load copies the
        ' owner's selection.
        Load_Venue_Room_with_ID(Room_list, ComboItemD(Venue_Project, -1))

    End Sub

    Private Sub Booking_Date_ValueChanged(sender As Object, e As EventArgs) Handles Booking_Date.ValueChanged
        ' Keeps the end date at or after the start date whenever the start moves.
        If Booking_Date_to.Value <= Booking_Date.Value Then
            Booking_Date_to.Value = Booking_Date.Value
        End If
    End Sub

    Private Sub Check_Availability_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Runs once. After this, picker changes recompute the finish time and start-date edits
        ' count as the user's.
        If loaded <> -1 Then
            loaded = -1
            Finished_Time_Work_Out()
        End If
    End Sub

    Private Sub Pattern2_Day_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Pattern2_Day.SelectedIndexChanged
        Set_Start_End_Date()
    End Sub

    Private Sub Pattern2_Finish_ValueChanged(sender As Object, e As EventArgs) Handles Pattern2_Finish.ValueChanged
        If Pattern2_Finish.Value < Pattern2_Start.Value Then
            Pattern2_Finish.Value = Pattern2_Start.Value
        End If
    End Sub

    Private Sub Pattern2_Start_ValueChanged(sender As Object, e As EventArgs) Handles Pattern2_Start.ValueChanged
        ' Only edits made after Shown mark the start date as user-chosen; changes made during Load
        ' leave the flag at 0.
        If loaded = -1 Then
            Pt_2_Date_change = -1
        End If
        ' The finish date may never be earlier than the start date.
        If Pattern2_Finish.Value < Pattern2_Start.Value Then
            Pattern2_Finish.Value = Pattern2_Start.Value
        End If
    End Sub

    Private Sub Booking_Date_End_ValueChanged(sender As Object, e As EventArgs) Handles Booking_Date_to.ValueChanged
    End Sub

    Private Sub Select_All_Click(sender As Object, e As EventArgs) Handles Select_All.Click
        ' Checks every room so the availability search covers the whole venue.
        For loop1 = 0 To Room_list.Items.Count - 1
            Room_list.SetItemChecked(loop1, True)
        Next
    End Sub

    Private Sub Unselect_Click(sender As Object, e As EventArgs) Handles Unselect.Click
        For loop1 = 0 To Room_list.Items.Count - 1
            Room_list.SetItemChecked(loop1, False)
        Next
    End Sub
End Class
