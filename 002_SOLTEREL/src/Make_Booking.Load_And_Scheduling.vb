' Runs the venue booking form. On load it takes the venue and booking id from shared globals,
' fills default times and the day and week lists, and in edit mode copies the saved booking,
' rooms, administrator, contact details and exclusion dates from the database into the controls.
' The loaded flag is set only when the form is first shown, so finish-time recalculation and
' Book-button enabling stay idle while Load fills the controls. After that, every change to the
' time or period pickers updates the finish time and enables booking. The conflict and share
' buttons run the same checks on rooms, patterns and dates before passing the controls to the
' analysis routine or the shared-booking dialog, and small dialogs hand results back through
' globals such as pass1, pass3 and PassA.
Partial Public Class Make_Booking
    Inherits Form

    Public Sub New()
        ' Reset_V_id starts at -1 and is given a venue id only when Load runs with pass2 = -2.
        Reset_V_id = -1
        ' The two scaling calls wrap InitializeComponent, one before the designer builds the
        ' controls and one after, so keep that order when changing the constructor.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Btn_help_Click(sender As Object, e As EventArgs) Handles Btn_help.Click
        LoadHelpButton(Me.Tag)
    End Sub

    Private Sub Make_Booking_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        LoadHelpKey(e, Me.Tag)
    End Sub

    Public Sub Finished_Time_Work_Out()
        ' Does nothing until Make_Booking_Shown sets loaded to -1, so the ValueChanged events
        ' raised while Load sets the default times are ignored.
        If loaded = 0 Then Exit Sub
        Dim p1 As Date
        p1 = Booking_Time.Value
        Dim p1D As Date
        p1D = Booking_Period.Value
        Dim hour As Integer
        Dim minute As Integer
        ' Booking_Period holds a length as a time of day, so its 24-hour hour and minute are read
        ' as text and converted to integers; e.g. a 9:00 AM start with a 02:30 period gives 11:30
        ' AM.
        hour = p1D.ToString("HH")
        minute = p1D.ToString("mm")
        p1 = p1.AddHours(hour)
        p1 = p1.AddMinutes(minute)
        ' Only the time is shown, so a booking that runs past midnight, such as 11:00 PM plus
        ' 2:00, displays 01:00 AM with no sign of the next day.
        Finished_Time.Text = p1.ToString("hh:mm tt")

    End Sub

    Private Sub Btn_Default_Time_Click(sender As Object, e As EventArgs) Handles Btn_Default_Time.Click
        Make_Booking_Default_Time.ShowDialog()
        ' The default-time dialog signals a chosen value by leaving pass1 at -1 and the time text
        ' in PassA; any other pass1 leaves the picker unchanged.
        If pass1 = -1 Then
            Setup_Time(Booking_Time, PassA)
        End If
    End Sub

    Private Sub Booking_Time_KeyDown(sender As Object, e As KeyEventArgs) Handles Booking_Time.KeyDown
        Move_Return_Esc(e, Me)
    End Sub

    Private Sub Booking_Time_MouseDown(sender As Object, e As MouseEventArgs) Handles Booking_Time.MouseDown

    End Sub

    Private Sub Booking_Time_ValueChanged(sender As Object, e As EventArgs) Handles Booking_Time.ValueChanged
        ' Any change to the start time refreshes the finish label and re-enables the Book,
        ' conflict and share buttons.
        Finished_Time_Work_Out()
        Enable_Booking()
    End Sub

    Private Sub Btn_Default_Period_Click(sender As Object, e As EventArgs) Handles Btn_Default_Period.Click
        ' Uses the same pass1/PassA handshake as the default time button, applied to the period
        ' picker.
        Make_Booking_Default_Period.ShowDialog()
        If pass1 = -1 Then
            Setup_Time(Booking_Period, PassA)
        End If
    End Sub

    Private Sub Booking_Period_KeyDown(sender As Object, e As KeyEventArgs) Handles Booking_Period.KeyDown
        Move_Return_Esc(e, Me)
    End Sub

    Private Sub Booking_Period_ValueChanged(sender As Object, e As EventArgs) Handles Booking_Period.ValueChanged
        Finished_Time_Work_Out()
        Enable_Booking()
    End Sub

    Private Sub Make_Booking_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim Time1 As String
        Dim Err_string As String

        Try
            ' Clears exclusion rows left from an earlier use of the form, so Load_Booking only
            ' adds this booking's dates.
            Exclusion_Dates.Rows.Clear()

            ' pass2 = -2 means keep the venue already held in Venue_Booking_Project_Id and
            ' remember it in Reset_V_id; any other pass2 is taken as the venue id itself.
            If pass2 = -2 Then
                Reset_V_id = Venue_Booking_Project_Id
                Venue_id = Venue_Booking_Project_Id
            Else
                Venue_id = pass2
            End If

            ' Written back so that after either branch the global and Venue_id hold the same
            ' venue.
            Venue_Booking_Project_Id = Venue_id

            ' A new booking starts at 9:00 with a two hour length, so the finish label reads 11:00
            ' AM once the form is shown.
            Time1 = "9:00"
            Setup_Time(Booking_Time, Time1)
            Time1 = "2:00"
            Setup_Time(Booking_Period, Time1)

            ' Days are added Sunday first so each index equals the DayOfWeek value (Sunday = 0 to
            ' Saturday = 6); the weekday checks and date setup further down rely on this.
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
            Pattern2_Day.SelectedIndex = 0

            ' Index 0 to 3 is the week-of-month choice stored as Pattern2_Week and passed to the
            ' analysis.
            Pattern2_Week.Items.Add("Week")
            Pattern2_Week.Items.Add("2nd Week")
            Pattern2_Week.Items.Add("3rd Week")
            Pattern2_Week.Items.Add("4th Week")
            Pattern2_Week.SelectedIndex = 0
            Change_To_Arial_10_Font(Room_list)

            ' pass1 carries the booking id in and is cleared straight away, because the person and
            ' default-time dialogs reuse the same global as a return value.
            Venue_Booking_Existing_Id = pass1
            pass1 = 0
            Load_Groups()
            ' Only a positive id means edit mode; zero or a negative id leaves a new booking with
            ' Delete disabled.
            If Venue_Booking_Existing_Id > 0 Then
                Me.Text = "Edit Booking"
                Btn_Book.Text = "Update" & Carriage_R & "Booking"
                Btn_Book.Enabled = True

                Btn_check_Conflict.Enabled = True
                btn_Share.Enabled = True

                ' Load_Booking matches saved room and administrator ids against items already in
                ' Room_list and Administrator_List, so those lists must hold their items before it
                ' runs.
                Load_Booking()

                Btn_check_Conflict.Enabled = True
                btn_Share.Enabled = True
                Btn_Delete.Enabled = True
            Else
                New_booking_mode = -1
                Btn_Delete.Enabled = False
            End If

            Exclusion_update_change = 0
            pass10 = 0
            pass9 = 0

            ' One-shot request to open on Pass_Current_Date_1; the flag is cleared here so later
            ' loads fall back to the picker defaults.
            If Setup_Venue_Booking_Date = -1 Then
                ' Dont_Set_date is -1 only while these pickers are set, which makes
                ' Set_Start_End_Date exit instead of moving the pattern dates.
                Dont_Set_date = -1
                Setup_Venue_Booking_Date = 0
                Booking_Date.Value = Pass_Current_Date_1
                Booking_Date_to.Value = Pass_Current_Date_1
                Pattern2_Start.Value = Pass_Current_Date_1
                Pattern2_Finish.Value = Pass_Current_Date_1
                Pattern_Available_Day.SelectedIndex = Pass_Current_Date_1.DayOfWeek
                ' Because the day lists follow DayOfWeek order, the weekday number can be used
                ' directly as the index.
                Pattern2_Day.SelectedIndex = Pass_Current_Date_1.DayOfWeek

                Dont_Set_date = 0
            End If

        Catch ex As Exception
            Err_string = ""
            err("Venue Booking Windows load", ex, Err_string, 0)
        End Try


    End Sub

    ''' <summary>
    ''' Moves Pattern2_Start to the first date on or after a base date that falls on the weekday
    ''' chosen in Pattern2_Day, searching at most seven days.
    ''' </summary>
    Private Sub Set_Start_End_Date()

        ' With On Error Resume Next, a statement that fails is skipped and the next one runs, so
        ' this routine never raises an error to its caller.
        On Error Resume Next

        If Dont_Set_date = -1 Then Exit Sub

        Dim week As Integer
        Dim Default_Date As Date
        Dim i As Integer
        Dim Date_Change As Integer

        ' Pt_2_Date_change = -1 searches from the current start date; otherwise it searches from
        ' today and marks Date_Change so the finish date is pulled to the new start.
        If Pt_2_Date_change = -1 Then
            Default_Date = Pattern2_Start.Value
        Else
            Date_Change = -1
            Default_Date = Now
        End If

        ' Example: base date a Wednesday (3) with Friday (5) chosen; i = 0 and 1 miss, i = 2
        ' matches, so the start becomes the base date plus two days.
        For i = 0 To 6
            week = Default_Date.DayOfWeek
            If week = Pattern2_Day.SelectedIndex Then
                Pattern2_Start.Value = Default_Date
                If Pattern2_Start.Value = Pattern2_Finish.Value Then
                    Pattern2_Finish.Value = Default_Date
                End If
                If Date_Change = -1 Then
                    Pattern2_Finish.Value = Pattern2_Start.Value
                    Pt_2_Date_change = 0
                End If

                Exit For
            End If
            Default_Date = Default_Date.AddDays(1)
        Next
    End Sub
    ''' <summary>
    ''' Before the form is shown this does nothing; afterwards it only acts while Btn_Book is
    ''' disabled, switching the Book, conflict and share buttons on together.
    ''' </summary>
    Public Sub Enable_Booking()
        If loaded = 0 Then Exit Sub
        If Btn_Book.Enabled = False Then
            Btn_Book.Enabled = True
            Btn_check_Conflict.Enabled = True
            btn_Share.Enabled = True
            Btn_check_Conflict.Enabled = True
            btn_Share.Enabled = True

        End If
    End Sub

    ''' <summary>
    ''' Fills the form from the booking whose id is Venue_Booking_Existing_Id, then resets the date
    ''' pickers the chosen booking type does not use to now; if the booking row is gone it switches
    ''' the form to a new booking.
    ''' </summary>
    Public Sub Load_Booking()

        Dim Err_string As String

        Dim Type As Integer
        Dim room_id As Integer
        Dim admin_id As Integer


        Try

            OpenSV("SELECT * FROM [Tbl_Venue_Booking] WHERE [Booking_ID] =" & Venue_Booking_Existing_Id & ";")
            ' MaxRowSV is the index of the last row returned, so -1 means the booking no longer
            ' exists.
            If MaxRowSV > -1 Then
                Type = ViewSV("Booking_Type", 0)
                ' Booking_Type 1, 2 and 3 select the single date, weekly pattern and monthly
                ' pattern options, matching the Type values sent by the conflict button.
                Select Case Type
                    Case 1
                        Date_Book.Checked = True
                    Case 2
                        Pattern_Book1.Checked = True
                    Case 3
                        Pattern_Book2.Checked = True
                End Select

                Booking_Date.Value = ViewSV("Booking_Start", 0)
                ' A failure reading or setting the end date is ignored and leaves the picker at
                ' its current value.
                Try
                    Booking_Date_to.Value = ViewSV("Booking1_Date_To", 0)
                Catch ex As Exception

                End Try
                ' A start year of 1990 is replaced by today's date, keeping the stored hour and
                ' minute.
                If Booking_Date.Value.Year = 1990 Then
                    Booking_Date.Value = New DateTime(Now.Year, Now.Month, Now.Day, Booking_Date.Value.Hour, Booking_Date.Value.Minute, 0)
                End If
                ' The time picker takes the full start value before Booking_Date can be reset to
                ' now further down, so the stored time survives that reset.
                Booking_Time.Value = Booking_Date.Value
                Booking_Period.Value = ViewSV("Booking_Finish", 0)

                Dim hour As Integer
                Dim minutes As Integer

                ' Debuct_Time fills hour and minutes from the finish and start pickers, and the
                ' period picker keeps its date but takes that hour and minute as the booking
                ' length.
                Debuct_Time(Booking_Period, Booking_Time, hour, minutes)
                Booking_Period.Value = New DateTime(Booking_Period.Value.Year, Booking_Period.Value.Month, Booking_Period.Value.Day, hour, minutes, 0)
                Bk1.Checked = ViewSV("Pattern_1", 0)
                Bk2.Checked = ViewSV("Pattern_2", 0)
                Bk3.Checked = ViewSV("Pattern_3", 0)
                Bk4.Checked = ViewSV("Pattern_4", 0)
                Bk5.Checked = ViewSV("Pattern_5", 0)

                ' The day and week lists are restored by index, which relies on the order the
                ' items were added in Load.
                Pattern_Available_Day.SelectedIndex = ViewSV("Pattern_Day", 0)
                Pattern2_Week.SelectedIndex = ViewSV("Pattern2_Week", 0)
                Pattern2_Day.SelectedIndex = ViewSV("Pattern2_Day", 0)
                Pattern2_Start.Value = ViewSV("Pattern2_Date_Start", 0)
                Pattern2_Finish.Value = ViewSV("Pattern2_Date_Finish", 0)
                Reminder.Text = ViewSV("Alert_Reminder", 0)
                ' A stored reminder of 0 is shown as an empty box.
                If Reminder.Text = "0" Then Reminder.Text = ""

                OpenSV("SELECT * FROM [Tbl_Venue_Booking_Room] WHERE [Booking_ID] =" & Venue_Booking_Existing_Id & ";")
                ' Each stored room id ticks the first Room_list item with the same id; ids with no
                ' matching item are skipped.
                For i = 0 To MaxRowSV
                    room_id = ViewSV("Room_id", i)
                    For ii = 0 To Room_list.Items.Count - 1
                        If room_id = ListItemD(Room_list, ii) Then
                            Room_list.SetItemChecked(ii, True)
                            Exit For
                        End If
                    Next
                Next

                OpenSV("SELECT * FROM [Tbl_Venue_Booking_Administrator] WHERE [Booking_ID] =" & Venue_Booking_Existing_Id & ";")
                ' Only the first administrator row is used to select an entry in
                ' Administrator_List.
                If MaxRowSV > -1 Then
                    admin_id = ViewSV("administrator_id", 0)
                    For i = 0 To Administrator_List.Items.Count - 1
                        If admin_id = ComboItemD(Administrator_List, i) Then
                            Administrator_List.SelectedIndex = i
                            Exit For
                        End If
                    Next
                End If

                OpenSV("SELECT * FROM [Tbl_Venue_Booking_Details] WHERE [Booking_ID] =" & Venue_Booking_Existing_Id & ";")
                If MaxRowSV > -1 Then
                    Event_List.Text = ViewSV("Event", 0)
                    Created_Date.Value = ViewSV("Created", 0)
                    Contact_Surname.Text = ViewSV("Contact_Surname", 0)
                    Contact_Given.Text = ViewSV("Contact_Given", 0)
                    Contact_Phone.Text = ViewSV("Contact_Phone", 0)
                    Contact_Mobile.Text = ViewSV("Contact_Mobile", 0)
                    Contact_Email.Text = ViewSV("Contact_Email", 0)
                    Contact_Notes.Text = ViewSV("Notes", 0)
                End If

                ' Each exclusion row becomes a grid row of start and finish dates formatted by
                ' Date_Short_Time; the exclusion button then shows its active image when any rows
                ' exist.
                OpenSV("SELECT * FROM [Tbl_Venue_Booking_Exclusion] WHERE [Booking_id] = " & Venue_Booking_Existing_Id & ";")
                For i = 0 To MaxRowSV
                    Exclusion_Dates.Rows.Add(Date_Short_Time(ViewSV("Start_Date", i)), Date_Short_Time(ViewSV("Finish_Date", i)))
                Next

                If Exclusion_Dates.Rows.Count > 0 Then
                    Btn_Booking_Pattern.Image = My.Resources.Exclusion_active
                End If

                Btn_New.Enabled = True

                ' Type 1 uses only the date range, type 2 only the weekday pattern, type 3 only
                ' the pattern 2 dates; the pickers each type does not use are set to now.
                Select Case Type
                    Case 1
                        Pattern2_Start.Value = Now
                        Pattern2_Finish.Value = Now
                    Case 2
                        Pattern2_Start.Value = Now
                        Pattern2_Finish.Value = Now
                        Booking_Date.Value = Now
                        Booking_Date_to.Value = Now
                    Case 3
                        Booking_Date.Value = Now
                        Booking_Date_to.Value = Now
                    Case Else

                End Select


                Exit Sub
            End If


            ' Reached only when the booking row is missing: the form is reset and the user is told
            ' it is now a new booking.
            Reset_Booking()
            MsgBox("This Booking no longer exists and has been removed by someone on the network." & Carriage_R_D & "The program is now going into New Booking mode", MsgBoxStyle.Information, Pc)

            Exit Sub


        Catch ex As Exception
            Err_string = ""
            err("Venue Booking Windows load Booking", ex, Err_string, 0)
        End Try

    End Sub

    Private Sub Make_Booking_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' The first Shown sets loaded, works out the finish time once, and disables Book so that
        ' only a later edit enables it, even in edit mode where Load had enabled it.
        If loaded = 0 Then
            loaded = -1
            Finished_Time_Work_Out()
            Btn_Book.Enabled = False

        End If
    End Sub

    Private Sub Btn_Find_People_Click(sender As Object, e As EventArgs) Handles Btn_Find_People.Click
        Dim Other_surname As String
        Dim Surname_hidden As Integer
        Dim Err_string As String
        Dim Mobile_Phone As String
        Dim Family_mobile As String
        Dim Personal_email As String
        Dim Family_email As String

        Try
            ' pass3 is cleared first; the person dialog sets it to -1 on cancel, and otherwise
            ' pass1 holds the chosen person's id.
            pass3 = 0
            Make_Booking_Add_Person.ShowDialog()
            If pass3 = -1 Then Exit Sub
            OpenSV("SELECT * FROM [Qry_Registry_Connect_People_Details] WHERE [person_ID]=" & Trim(Str(pass1)) & ";")
            If MaxRowSV = -1 Then Exit Sub

            ' If any phone, mobile or email text is already present, the user must confirm before
            ' it is overwritten.
            If Len(Trim(Contact_Phone.Text)) > 0 Or Len(Trim(Contact_Mobile.Text)) > 0 Or Len(Trim(Contact_Email.Text)) > 0 Then
                If MsgBox("Some data already exists that has been entered." & Carriage_R_D & "Continue with importing data from the family file?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc) = MsgBoxResult.No Then Exit Sub
            End If

            ' A failure reading the given name from the first query row is ignored and leaves the
            ' current text.
            Try
                Contact_Given.Text = Dtset_S_V.Tables("QRY_1").Rows(0)("Name")
            Catch ex As Exception

            End Try

            Other_surname = ViewSV("Other_surname", 0)
            Surname_hidden = ViewSV("Surname_hidden", 0)
            ' Other_surname is used only when it is not empty and Surname_hidden is 0; otherwise
            ' the main surname is used.
            If Len(Other_surname) > 0 And Surname_hidden = 0 Then
                Contact_Surname.Text = Other_surname
            Else
                Contact_Surname.Text = ViewSV("Surname", 0)
            End If

            Mobile_Phone = ViewSV("Mobile_phone", 0)
            Family_mobile = ViewSV("family_mobile", 0)
            ' Personal mobile and email win over the family ones; if both are empty the existing
            ' text stays.
            If Len(Mobile_Phone) > 0 Then
                Contact_Mobile.Text = Mobile_Phone
            ElseIf Len(Family_mobile) > 0 Then
                Contact_Mobile.Text = Family_mobile
            End If
            Personal_email = ViewSV("Personal_email", 0)
            Family_email = ViewSV("Family_email", 0)
            If Len(Personal_email) > 0 Then
                Contact_Email.Text = Personal_email
            ElseIf Len(Family_email) > 0 Then
                Contact_Email.Text = Family_email
            End If


            ' The landline is always overwritten, even with an empty value.
            Contact_Phone.Text = ViewSV("phone", 0)

        Catch ex As Exception
            Err_string = ""
            err("Venue Booking adding person Link", ex, Err_string, 0)
        End Try

    End Sub

    Private Sub Btn_Booking_Pattern_Click(sender As Object, e As EventArgs) Handles Btn_Booking_Pattern.Click
        ' The exclusion dialog receives and returns the change flag through pass3; a returned -1
        ' means exclusions changed, so Book is enabled.
        pass3 = Exclusion_update_change
        Make_Booking_Exclusion.ShowDialog(Me)
        Exclusion_update_change = pass3
        If Exclusion_update_change = -1 Then
            Btn_Book.Enabled = True
        End If
        If Exclusion_Dates.Rows.Count > 0 Then
            Btn_Booking_Pattern.Image = My.Resources.Exclusion_active
        Else
            Btn_Booking_Pattern.Image = My.Resources.Exclusion
        End If

    End Sub

    Private Sub Date_Book_CheckedChanged(sender As Object, e As EventArgs) Handles Date_Book.CheckedChanged
        ' CheckedChanged also fires when the option is cleared, so the panels are switched only
        ' for the option that became checked.
        If Date_Book.Checked = True Then
            Enable_Booking()
            Pattern1_panel.Enabled = False
            Pattern2_panel.Enabled = False
            Btn_Booking_Pattern.Enabled = False
            Booking_Date.Enabled = True
            Booking_Date_to.Enabled = True
            Label22.Enabled = True
        End If

    End Sub

    Private Sub Pattern_Book_CheckedChanged(sender As Object, e As EventArgs) Handles Pattern_Book1.CheckedChanged
        If Pattern_Book1.Checked = True Then
            Enable_Booking()
            Pattern1_panel.Enabled = True
            Pattern2_panel.Enabled = False
            Btn_Booking_Pattern.Enabled = True
            Booking_Date.Enabled = False
            Booking_Date_to.Enabled = False
            Label22.Enabled = False
        End If

    End Sub

    Private Sub Btn_check_Conflict_Click(sender As Object, e As EventArgs) Handles Btn_check_Conflict.Click
        Dim Err_string As String
        Dim Type As Integer


        Try
            ' A reversed date range is swapped in the pickers themselves before checking, so the
            ' form keeps the corrected order.
            If Booking_Date_to.Value < Booking_Date.Value Then
                Dim Date_t As Date

                Date_t = Booking_Date_to.Value
                Booking_Date_to.Value = Booking_Date.Value
                Booking_Date.Value = Date_t
            End If

            If Room_list.CheckedItems.Count = 0 Then
                MsgBox("Before checking a booking you need to first choose the Room(s) the booking is made for.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            If Pattern_Book1.Checked Then
                ' A weekly pattern needs at least one of the Bk1 to Bk5 boxes ticked.
                If Bk1.Checked = False And Bk2.Checked = False And Bk3.Checked = False And Bk4.Checked = False And Bk5.Checked = False Then
                    MsgBox("You have chosen to check this booking as a 'Pattern Booking' Please choose the pattern before attempting to check this booking", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If
            End If

            If Pattern_Book2.Checked Then

                ' Example: Monday chosen (index 1) with a start date on a Wednesday (DayOfWeek 3)
                ' shows the message and focuses the start picker.
                If Pattern2_Day.SelectedIndex <> Pattern2_Start.Value.DayOfWeek() Then
                    Dim msg As String
                    msg = "The starting date needs to be the same day of the week that you have chosen for this booking pattern." & Carriage_R_D & "Currently you have chosen the booking pattern to be on a " & Pattern2_Day.Items(Pattern2_Day.SelectedIndex) & " with the starting date chosen being a " & Pattern2_Start.Value.DayOfWeek.ToString
                    MsgBox(msg, MsgBoxStyle.Information, Pc)
                    Pattern2_Start.Focus()
                    Exit Sub
                End If

            End If

            Fix_Pattern2_Date_Order()

            ' If no option is checked Type stays 0, which is passed on unchanged.
            If Date_Book.Checked = True Then Type = 1
            If Pattern_Book1.Checked = True Then Type = 2
            If Pattern_Book2.Checked = True Then Type = 3

            CursorBusy()
            Conflict_Booking_Search_Active = -1
            Conflict_Share_Analysis_Date_Time = -1
            Analysis_of_Booking(Booking_Date, Booking_Date_to, Booking_Time, Booking_Period, Type, Bk1, Bk2, Bk3, Bk4, Bk5, Pattern_Available_Day, Room_list, Exclusion_Dates, Venue_Booking_Existing_Id, Pattern2_Week.SelectedIndex, Pattern2_Day.SelectedIndex, Pattern2_Start.Value, Pattern2_Finish.Value, Venue_id)

            CursorFree()

            ' The analysis leaves conflicting bookings in Global_listbox; any entry opens the
            ' conflict dialog.
            If Global_listbox.Items.Count > 0 Then
                Make_Booking_Conflict.ShowDialog()
            Else
                MsgBox("No Conflicts Exist", MsgBoxStyle.Information, Pc)
            End If


        Catch ex As Exception
            Err_string = ""
            err("Make Booking conflict", ex, Err_string, 0)
        End Try

    End Sub

    Private Sub btn_Share_Click(sender As Object, e As EventArgs) Handles btn_Share.Click
        Dim Err_string As String

        Try

            ' Repeats the date swap and the room and pattern checks of the conflict button before
            ' opening the shared-booking dialog.
            If Booking_Date_to.Value < Booking_Date.Value Then
                Dim Date_t As Date

                Date_t = Booking_Date_to.Value
                Booking_Date_to.Value = Booking_Date.Value
                Booking_Date.Value = Date_t
            End If

            If Room_list.CheckedItems.Count = 0 Then
                MsgBox("Before checking a booking you need to first choose the Room(s) the booking is made for.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            If Pattern_Book1.Checked Then
                If Bk1.Checked = False And Bk2.Checked = False And Bk3.Checked = False And Bk4.Checked = False And Bk5.Checked = False Then
                    MsgBox("You have chosen to check this booking as a 'Pattern Booking' Please choose the pattern before attempting to see what other bookings are sharing the venue", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If
            End If
            If Pattern_Book2.Checked Then

                If Pattern2_Day.SelectedIndex <> Pattern2_Start.Value.DayOfWeek() Then
                    Dim msg As String
                    msg = "The starting date needs to be the same day of the week that you have chosen for this booking pattern." & Carriage_R_D & "Currently you have chosen the booking pattern to be on a " & Pattern2_Day.Items(Pattern2_Day.SelectedIndex) & " with the starting date chosen being a " & Pattern2_Start.Value.DayOfWeek.ToString
                    MsgBox(msg, MsgBoxStyle.Information, Pc)
                    Pattern2_Start.Focus()
                    Exit Sub
                End If

            End If

            Fix_Pattern2_Date_Order()
            ' Shared mode 1 is set just before the dialog opens, with the form passed as owner.
            Venue_Booking_Shared_Mode = 1
            CursorBusy()


            Make_Booking_Shared.ShowDialog(Me)

        Catch ex As Exception
            Err_string = ""
            err("Make Booking share", ex, Err_string, 0)
        End Try

    End Sub

    Private Sub Exclusion_Dates_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Exclusion_Dates.CellContentClick

    End Sub

End Class
