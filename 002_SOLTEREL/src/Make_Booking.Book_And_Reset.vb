' Saves a venue booking from this form and returns the form to a blank state. btn_Book_Click runs
' a chain of checks: access level, evaluation mode, pattern dates and weekday, rooms, event,
' administrator and contact details. It then runs Analysis_of_Booking and asks twice for
' confirmation if conflicts are found, before calling Save_Booking and switching the form into
' edit mode. Reset_Booking clears every input and disables the action buttons, setting
' New_booking_mode to -1 so the next save is reported as new. Shared flags use -1 for true and 0
' for false.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Drawing.Imaging
Imports MailBee.Mime
Imports MailBee.SmtpMail
Imports MailBee.Global
Imports System.Data.SqlClient
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Data.OleDb

Partial Public Class Make_Booking
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every check exits early with a message. Most of them set failed_saved to -1, and the room,
    ''' event, administrator and conflict refusals also set Copy_fail to -1, so the aborted save is
    ''' recorded in shared state.
    ''' </summary>
    Private Sub btn_Book_Click(sender As Object, e As EventArgs) Handles Btn_Book.Click

        Dim temp_string As String
        Try

            ' The access check applies only while security_mode is on; entry 75 of security_level
            ' being -1 marks the user as view-only for bookings.
            If security_mode = -1 Then
                If security_level(75) = -1 Then
                    MsgBox("Unable to Save new Bookings as your security access level only allows you to view records.",
                           MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If
            End If

            ' Evaluation mode blocks saving outright and, unlike the checks below, sets neither
            ' failure flag.
            If evaluation = -1 Then
                MsgBox("Unable to save this Booking while this program is in 'Evaluation' mode." &
                    " Purchasing the full program will allow you to use all options within " & Pc,
                       MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            Fix_Pattern2_Date_Order()

            ' Holds the start time in 24-hour form, e.g. 9:00 pm becomes "21:00".
            temp_string = Booking_Time.Value.ToString("HH:mm")


            If Pattern_Book2.Checked = True Then
                ' The start date is taken without its time of day and 720 days are added as the
                ' two-year limit. Because Pattern2_Finish.Value keeps its time, a finish exactly
                ' 720 days later but after midnight still triggers the warning.
                Dim Date_2_Days = New DateTime(Pattern2_Start.Value.Year, Pattern2_Start.Value.Month, Pattern2_Start.Value.Day)
                Date_2_Days = Date_2_Days.AddDays(720)

                If Date_2_Days < Pattern2_Finish.Value Then    ' Creating a booking pattern of over 2 years for the analysis to work properly it needs to be less than 2 years
                    ' This is only a warning: Yes carries on, and only No stops the save.
                    If MsgBox("You have chosen a date range greater than two years for a Pattern 2 Booking." &
                        " For the efficiency of doing analysis within the Venue Booking program it is recommended to enter a date range" &
                        " that no greater than two years." & Carriage_R_D &
                        "You can continue with this booking if you wish." & Carriage_R_D &
                        "Do you wish to continue with this booking?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc) = MsgBoxResult.No Then
                        failed_saved = -1
                        Exit Sub
                    End If
                End If
            End If

            If Pattern_Book2.Checked = True Then   ' only when using the pattern booking for every
                ' SelectedIndex is compared with the DayOfWeek number, which runs from Sunday = 0
                ' to Saturday = 6, so Pattern2_Day's items must start at Sunday. For example,
                ' index 1 with a start date on a Tuesday (2) is refused.
                If Not Pattern2_Day.SelectedIndex = Pattern2_Start.Value.DayOfWeek Then
                    MsgBox("The starting date needs to be the same day of the week that you have chosen for this booking pattern." & Carriage_R_D &
                           "Currently you have chosen the booking pattern to be on a " & Pattern2_Day.Items.Item(Pattern2_Day.SelectedIndex) &
                           " with the starting date chosen being a " & Pattern2_Start.Value.DayOfWeek.ToString,
                        MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Pc)
                    failed_saved = -1
                    Pattern2_Start.Focus()
                    Exit Sub
                End If
            End If

            If Pattern_Book1.Checked = True Then       ' Checks that a pattern is selected if option is set for pattern booking
                ' A Pattern 1 booking needs at least one of the five Bk options ticked.
                If (Bk1.Checked = False And Bk2.Checked = False And Bk3.Checked = False And Bk4.Checked = False And Bk5.Checked = False) Then
                    Bk1.Focus()
                    MsgBox("You have chosen to save this booking as a 'Pattern Booking' " &
                         "Please choose the pattern before attempting to save this booking",
                           MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Pc)
                    failed_saved = -1
                    Exit Sub
                End If
            End If

            ' Rooms count only when ticked; a highlighted but unticked room does not satisfy this
            ' check.
            If Room_list.CheckedItems.Count = 0 Then
                Room_list.Focus()
                MsgBox("Before Saving a booking you need to first choose the Room(s) the booking is made for.",
                           MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Pc)
                failed_saved = -1
                Copy_fail = -1
                Exit Sub
            End If

            ' Trim makes an event made only of spaces count as empty.
            If Len(Trim(Event_List.Text)) = 0 Then
                Event_List.Focus()
                MsgBox("Before Saving a booking you need to enter the Event of the booking first.",
                           MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Pc)
                failed_saved = -1
                Copy_fail = -1
                Exit Sub
            End If


            If Administrator_List.SelectedIndex = -1 Then
                Administrator_List.Focus()
                MsgBox("Please choose the person administering the booking before making it",
                           MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Pc)
                failed_saved = -1
                Copy_fail = -1
                Exit Sub
            End If

            ' Like the mobile check below, this warns rather than blocks: an email without both
            ' names can still be saved if the user answers Yes.
            If Len(Trim(Contact_Email.Text)) > 0 And (Len(Trim(Contact_Surname.Text)) = 0 Or Len(Trim(Contact_Given.Text)) = 0) Then
                If MsgBox("You have entered a email address without both a given name and surname entered." & Carriage_R_D &
                          "To send emails from the Venue Booking program you need to enter a surname and given name with the email address." & Carriage_R_D &
                          "Do you wish to continue saving this booking?",
                          MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc) = MsgBoxResult.No Then

                    failed_saved = -1
                    Contact_Surname.Focus()
                    Exit Sub
                End If
            End If

            If Len(Trim(Contact_Mobile.Text)) > 0 And (Len(Trim(Contact_Surname.Text)) = 0 Or Len(Trim(Contact_Given.Text)) = 0) Then
                If MsgBox("You have entered a mobile number without both a given name and surname entered." & Carriage_R_D &
                          "To send SMS's from the Venue Booking program you need to enter a surname and given name with the mobile number." & Carriage_R_D &
                          "Do you wish to continue saving this booking?",
                          MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc) = MsgBoxResult.No Then

                    failed_saved = -1
                    Contact_Surname.Focus()
                    Exit Sub
                End If
            End If


            ' 1 = single date, 2 = Pattern 1, 3 = Pattern 2. If several options were checked the
            ' later test wins, and the value stays 0 if none is.
            Dim Single_Booking As Integer

            If Date_Book.Checked = True Then
                Single_Booking = 1
            End If

            If Pattern_Book1.Checked = True Then
                Single_Booking = 2
            End If

            If Pattern_Book2.Checked = True Then
                Single_Booking = 3
            End If

            ' Both flags are set to -1 just before the analysis runs; afterwards Global_listbox's
            ' item count is reported to the user as the number of conflicts.
            Conflict_Booking_Search_Active = -1
            Conflict_Share_Analysis_Date_Time = -1

            ' The controls themselves are passed in, together with the existing booking id, the
            ' Pattern 2 week and day indexes and its start and finish dates.
            Analysis_of_Booking(Booking_Date, Booking_Date_to, Booking_Time, Booking_Period, Single_Booking, Bk1, Bk2, Bk3, Bk4, Bk5, Pattern_Available_Day, Room_list, Exclusion_Dates, Venue_Booking_Existing_Id,
                                Pattern2_Week.SelectedIndex, Pattern2_Day.SelectedIndex, Pattern2_Start.Value, Pattern2_Finish.Value, -1)

            ' A conflicting booking needs two separate Yes answers; No at either prompt sets both
            ' failure flags and stops before anything is saved.
            If Global_listbox.Items.Count > 0 Then
                If MsgBox("Currently " & Global_listbox.Items.Count & " conflicts exists with your new booking." & Carriage_R_D &
                    "To View all the conflicts please press the 'Check Conflict' button." & Carriage_R_D &
                          "Do you wish to continue to save this booking even though it conflicts with another booking?",
                          MsgBoxStyle.YesNo + MsgBoxStyle.Critical, Pc) = MsgBoxResult.No Then
                    Copy_fail = -1
                    failed_saved = -1
                    Exit Sub
                End If
                If MsgBox("Are you sure you want to confirm a booking when a venue booking conflict exists?",
                          MsgBoxStyle.YesNo + MsgBoxStyle.Critical, Pc) = MsgBoxResult.No Then
                    failed_saved = -1
                    Copy_fail = -1
                    Exit Sub
                End If
            End If

            '-------------------------------------------------------------------------
            '   Update or insert the info into the Database
            '-----------------------------
            Save_Booking()
            ' Both flags are set to -1 right after Save_Booking returns.
            pass10 = -1
            pass9 = -1
            ' The success message and button changes are skipped when
            ' save_book_from_Close_Finction is not 0.
            If save_book_from_Close_Finction = 0 Then
                ' A first save turns the form into an edit form: the caption and button change to
                ' Update, and Delete, New, Check Conflict and Share become available. Btn_Book is
                ' disabled after both a new save and an update.
                If New_booking_mode = -1 Then
                    Me.Text = "Edit Booking"
                    Btn_Book.Text = "Update" & Carriage_R &
                                              "Booking"
                    Btn_Book.Enabled = False
                    Btn_check_Conflict.Enabled = True
                    btn_Share.Enabled = True
                    Btn_check_Conflict.Enabled = True
                    btn_Share.Enabled = True
                    Btn_Delete.Enabled = True
                    New_booking_mode = 0
                    Btn_New.Enabled = True
                    MsgBox("Success! New Booking Completed",
                           MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Pc)
                Else
                    Btn_New.Enabled = True
                    Btn_Book.Enabled = False
                    MsgBox("Success! Booking Updated.",
                            MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Pc)
                End If
            End If
        Catch ex As Exception
            ' The error report receives an empty string rather than the booking time.
            temp_string = ""
            err("Venue Make Booking", ex, temp_string, 0)
        End Try


    End Sub

    ''' <summary>
    ''' Returns every input to its default and disables the action buttons; after this,
    ''' btn_Book_Click treats the next save as a new booking.
    ''' </summary>
    Sub Reset_Booking()
        Dim temp_string As String

        Try

            Exclusion_Dates.Rows.Clear()
            Btn_Booking_Pattern.Image = My.Resources.Exclusion

            ' The start time defaults to 9:00 and the period to 2:00, both set through Setup_Time
            ' from text.
            temp_string = "9:00"
            Setup_Time(Booking_Time, temp_string)
            temp_string = "2:00"
            Setup_Time(Booking_Period, temp_string)
            Booking_Date.Value = Now    ' puts today's date into the calendar as its default date)
            Pattern2_Start.Value = Now    ' puts today's date into the calendar as its default date)
            Pattern2_Finish.Value = Now    ' puts today's date into the calendar as its default date)

            Date_Book.Checked = True
            Bk1.Checked = False
            Bk2.Checked = False
            Bk3.Checked = False
            Bk4.Checked = False
            Bk5.Checked = False
            ' Index 0 is the first item in each list; for Pattern2_Day that is the weekday
            ' numbered 0 in the check made on booking.
            Pattern_Available_Day.SelectedIndex = 0
            Pattern2_Week.SelectedIndex = 0
            Pattern2_Day.SelectedIndex = 0
            Pattern2_Start.Value = Now    ' puts today's date into the calendar as its default date)

            ' Every room is unticked one by one, and the highlight is cleared afterwards so no
            ' room stays selected either.
            For i As Integer = 0 To Room_list.Items.Count - 1
                Room_list.SetItemChecked(i, False)
            Next

            Room_list.SelectedIndex = -1

            Event_List.Text = ""
            Administrator_List.SelectedIndex = -1
            Created_Date.Value = Now
            Contact_Surname.Text = ""
            Contact_Given.Text = ""
            Contact_Phone.Text = ""
            Contact_Mobile.Text = ""
            Contact_Email.Text = ""
            Contact_Notes.Text = ""

            ' All action buttons start disabled, including Book, so a blank form cannot be saved
            ' straight away.
            Btn_Booking_Pattern.Enabled = False
            Btn_Book.Enabled = False
            Btn_check_Conflict.Enabled = False
            btn_Share.Enabled = False

            Btn_Book.Text = "&Book"
            Me.Text = "Make New Booking"
            New_booking_mode = -1 ' so Book reports the next save as a new booking
            ' change and Pt_2_Date_change are reset to 0 so no edits are considered pending on the
            ' blank form.
            change = 0

            Btn_Book.Enabled = False
            Btn_Delete.Enabled = False
            Btn_New.Enabled = False
            btn_address_email.Enabled = False
            btn_address_sms.Enabled = False

            ' Cleared last, after all the date controls above have been given their default
            ' values.
            Pt_2_Date_change = 0

        Catch ex As Exception
            temp_string = ""
            err("Venue Make Booking Reset Booking", ex, temp_string, 0)
        End Try

    End Sub

    ''' <summary>
    ''' On closing, Setup_Venue_Booking_Date is cleared and the project id is restored from
    ''' Reset_V_id when it holds 0 or more; -1 leaves Venue_Booking_Project_Id as it is.
    ''' </summary>
    Private Sub Make_Booking_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        Setup_Venue_Booking_Date = 0
        If Reset_V_id > -1 Then
            Venue_Booking_Project_Id = Reset_V_id
        End If

        ' The form is disposed as it closes, so it cannot be shown again.
        Me.Dispose()

    End Sub


End Class
