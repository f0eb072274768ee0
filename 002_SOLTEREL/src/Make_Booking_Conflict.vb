''' <summary>
''' Shows the venue bookings that conflict, taking their booking IDs from the shared Global_listbox,
''' and displays the details of whichever conflict the user selects. Load fills Conflict_List from
''' Global_listbox, and Shown selects its first entry once. That selection raises
''' SelectedIndexChanged, which runs a series of OpenSV queries and reads each result through the
''' shared ViewSV and MaxRowSV before the next query replaces it. The contact fields it fills are
''' what the SMS and email buttons check before they set their shared mode value and open the
''' matching dialog.
''' </summary>
Public Class Make_Booking_Conflict
    ' Required for the form scaling option to function properly.
    Sub New()
        ' Auto-scaling is set up before the designer controls are created and rescaled after, so
        ' these two calls must stay on either side of InitializeComponent.
        Call Scale_Mode_Auto_Set(Me)

        InitializeComponent()

        Call Scale_Mode_Rescale_Set(Me)
    End Sub

    ' Calls the help index.
    Private Sub btn_Help_Click(sender As Object, e As EventArgs) Handles btn_Help.Click
        Call LoadHelpButton(Tag)
    End Sub

    ' Disposes of the form on closure and releases all resources.
    Private Sub Make_Booking_Conflict_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    ' "Help" key links the user to the help index.
    Private Sub Make_Booking_Conflict_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Call LoadHelpKey(e, Tag)
    End Sub

    Private Sub Make_Booking_Conflict_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim x, y As Integer

        ' Each Global_listbox entry must be text that CInt can convert, since there is no handler
        ' here. Str puts a leading space before positive numbers, so entries "15" and "22" give
        ' "Conflict # 1" passed with 15 and "Conflict # 2" passed with 22.
        For x = 0 To Global_listbox.Items.Count - 1
            y = CInt(Global_listbox.Items(x).ToString)

            Call CommonClass.ListBuild(Conflict_List, "Conflict #" & Str(x + 1), y)
        Next x
    End Sub

    ' Closes the current form.
    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Stays 0 until the first Shown event and is then set to -1, so the automatic first selection
    ''' happens only once even if Shown fires again.
    ''' </summary>
    Dim loaded As Integer

    Private Sub Make_Booking_Conflict_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If loaded = 0 Then
            loaded = -1
            If Conflict_List.Items.Count > 0 Then
                ' Setting SelectedIndex raises SelectedIndexChanged, which loads the first
                ' conflict's details. An empty list leaves every detail field as the designer set
                ' it.
                Conflict_List.SelectedIndex = 0
            End If
        End If
    End Sub

    Private Sub Conflict_List_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Conflict_List.SelectedIndexChanged
        ' x is also the row index for the fixed-date lookup below and is still 0 at that point, so
        ' that value comes from the first booking row.
        Dim bookingid, x, bookingtype As Integer
        Dim strtext As String
        Dim weektext As String
        Dim date1, date2, temp_date As Date
        Dim tempdate1, tempdate2, tempdate3 As String
        Dim patt1, patt2, patt3, patt4, patt5, pattern_day, Pattern_End As Integer
        Dim hrs, mins As Integer
        Try
            If Conflict_List.SelectedIndex > -1 Then
                ' The value from ListItemD for the selected entry is converted to the booking ID
                ' used by every query in this handler.
                bookingid = CInt(CommonClass.ListItemD(Conflict_List, -1))

                OpenSV("SELECT * FROM [Tbl_Venue_Booking] WHERE [Booking_ID] =" & bookingid & ";")
                ' MaxRowSV is -1 when the query returns no rows. In that case nothing on the form
                ' is cleared, so the labels keep the previous conflict's values.
                If MaxRowSV > -1 Then
                    lb_alert_Reminder.Text = ViewSV("Alert_Reminder", 0)

                    ' A stored reminder of 0 is shown as blank rather than as "0".
                    If lb_alert_Reminder.Text = "0" Then
                        lb_alert_Reminder.Text = ""
                    End If

                    strtext = ""
                    bookingtype = ViewSV("Booking_Type", 0)

                    ' Only types 1 to 3 are handled. Any other type leaves Booking_Type showing
                    ' its old text and leaves the schedule part of strtext empty.
                    If bookingtype = 1 Then
                        ' Fixed Date Booking.
                        Booking_Type.Text = "Fixed Date Booking"
                    End If
                    If bookingtype = 2 Then
                        Booking_Type.Text = "Pattern Booking Type 1"
                    End If
                    If bookingtype = 3 Then
                        Booking_Type.Text = "Pattern Booking Type 2"
                    End If

                    date1 = ViewSV("Booking_Start", 0)
                    date2 = ViewSV("Booking_Finish", 0)
                    If bookingtype = 1 Then
                        ' A fixed booking that runs past its start day shows "start to" and the
                        ' end date on two lines. If Booking1_Date_To is not later than the start,
                        ' only the start date is shown.
                        temp_date = ViewSV("Booking1_Date_To", x)

                        If temp_date > date1 Then
                            strtext = FormatDateTime(date1, DateFormat.LongDate) & " to" & Carriage_R & FormatDateTime(temp_date, DateFormat.LongDate)
                        Else
                            strtext = FormatDateTime(date1, DateFormat.LongDate)
                        End If
                    End If
                    If bookingtype = 2 Then
                        patt1 = ViewSV("Pattern_1", 0)
                        patt2 = ViewSV("Pattern_2", 0)
                        patt3 = ViewSV("Pattern_3", 0)
                        patt4 = ViewSV("Pattern_4", 0)
                        patt5 = ViewSV("Pattern_5", 0)
                        pattern_day = ViewSV("Pattern_Day", 0)

                        ' Build the Day String.
                        tempdate1 = ""
                        ' Each week-of-month flag equal to 1 adds its ordinal in order. For
                        ' example, Pattern_1=1, Pattern_3=1 and Pattern_Day=2 build "1st,3rd,"
                        ' then "1st,3rd", which ends as "1st,3rd Tuesday of every Month".
                        If patt1 = 1 Then tempdate1 = tempdate1 & "1st,"
                        If patt2 = 1 Then tempdate1 = tempdate1 & "2nd,"
                        If patt3 = 1 Then tempdate1 = tempdate1 & "3rd,"
                        If patt4 = 1 Then tempdate1 = tempdate1 & "4th,"
                        If patt5 = 1 Then tempdate1 = tempdate1 & "5th,"

                        ' Remove the last comma.
                        If Len(tempdate1) > 0 Then tempdate1 = Left1(tempdate1, Len(tempdate1) - 1)

                        ' Build the weekday string.
                        tempdate2 = ""

                        ' Pattern_Day runs from 0 for Sunday to 6 for Saturday. Any other value
                        ' leaves the weekday part empty.
                        Select Case pattern_day
                            Case 0
                                tempdate2 = " Sunday"
                            Case 1
                                tempdate2 = " Monday"
                            Case 2
                                tempdate2 = " Tuesday"
                            Case 3
                                tempdate2 = " Wednesday"
                            Case 4
                                tempdate2 = " Thursday"
                            Case 5
                                tempdate2 = " Friday"
                            Case 6
                                tempdate2 = " Saturday"
                        End Select

                        strtext = tempdate1 & tempdate2 & " of every Month"
                    End If
                    If bookingtype = 3 Then
                        pattern_day = ViewSV("Pattern2_Day", 0)
                        Pattern_End = ViewSV("Pattern2_Week", 0)
                        tempdate1 = Date_Short_Time(ViewSV("Pattern2_Date_Start", 0))
                        tempdate3 = Date_Short_Time(ViewSV("Pattern2_Date_Finish", 0))

                        ' Build sub strings.
                        weektext = ""
                        tempdate2 = ""

                        ' Pattern2_Week 0 means every week; 1 to 3 mean the 2nd to 4th week. For
                        ' example, week 1 and day 5 give "Every 2nd Week on Friday" followed by a
                        ' "From ... to ..." line built from the two Date_Short_Time strings.
                        Select Case Pattern_End
                            Case 0
                                weektext = "Week"
                            Case 1
                                weektext = "2nd Week"
                            Case 2
                                weektext = "3rd Week"
                            Case 3
                                weektext = "4th Week"
                        End Select

                        Select Case pattern_day
                            Case 0
                                tempdate2 = " Sunday"
                            Case 1
                                tempdate2 = " Monday"
                            Case 2
                                tempdate2 = " Tuesday"
                            Case 3
                                tempdate2 = " Wednesday"
                            Case 4
                                tempdate2 = " Thursday"
                            Case 5
                                tempdate2 = " Friday"
                            Case 6
                                tempdate2 = " Saturday"
                        End Select

                        ' Build the string.
                        strtext = "Every " & weektext & " on" & tempdate2 & Carriage_R & "From " & tempdate1 & " to " & tempdate3
                    End If

                    ' Debuct_Time2 fills hrs and mins with the span between the booking's start
                    ' and finish, and the period line is built from them.
                    Call Debuct_Time2(date2, date1, hrs, mins)

                    ' "hh:mm tt" gives a 12-hour clock with AM/PM, such as 09:30 AM.
                    strtext = strtext & Carriage_R & "Time - " & date1.ToString("hh:mm tt")

                    ' Whole hours print without minutes, so 2 and 0 give "Period - 2 HR".
                    ' Otherwise the minutes are zero-padded, so 2 and 5 give "Period - 2:05 HR".
                    If mins = 0 Then
                        strtext = strtext & Carriage_R & "Period - " & hrs & " HR"
                    Else
                        strtext = strtext & Carriage_R & "Period - " & hrs & ":" & CStr(mins).PadLeft(2, "0"c) & " HR"
                    End If

                    strtext = strtext & Carriage_R & "Finish Time - " & date2.ToString("hh:mm tt")

                    Lb_Booking.Text = strtext
                    Room_list.Items.Clear()
                    OpenSV("SELECT * FROM [Qry_Venue_Booking_Find_Room_Name] WHERE [Booking_ID] =" & bookingid & ";")
                    ' With MaxRowSV at -1 the loop body never runs, so a booking with no rooms
                    ' leaves the list empty.
                    For x = 0 To MaxRowSV
                        Room_list.Items.Add(ViewSV("Room_name", x))
                    Next x

                    lb_Administrator.Text = ""
                    OpenSV("SELECT * FROM [Qry_Venue_booking_Find_Administrator_Name] WHERE [Booking_ID] =" & bookingid & ";")
                    If MaxRowSV > -1 Then
                        lb_Administrator.Text = ViewSV("Administrator_Name", 0)
                    Else
                        lb_Administrator.Text = ""
                    End If

                    ' When no details row exists, every contact field is blanked, which also makes
                    ' the SMS and email buttons refuse to open their dialogs.
                    OpenSV("SELECT * FROM [Tbl_Venue_Booking_Details] WHERE [Booking_ID] =" & bookingid & ";")
                    If MaxRowSV > -1 Then
                        lb_Event.Text = ViewSV("Event", 0)
                        lb_created.Text = FormatDateTime(ViewSV("Created", 0), DateFormat.LongDate)
                        Contact_Surname.Text = ViewSV("Contact_Surname", 0)
                        Contact_Given.Text = ViewSV("Contact_Given", 0)
                        lb_Contact_phone.Text = ViewSV("Contact_Phone", 0)
                        Contact_Mobile.Text = ViewSV("Contact_Mobile", 0)
                        contact_email.Text = ViewSV("Contact_Email", 0)
                        lb_Contact_Notes.Text = ViewSV("Notes", 0)
                    Else
                        lb_Event.Text = ""
                        lb_created.Text = ""
                        Contact_Surname.Text = ""
                        Contact_Given.Text = ""
                        lb_Contact_phone.Text = ""
                        Contact_Mobile.Text = ""
                        contact_email.Text = ""
                        lb_Contact_Notes.Text = ""
                    End If

                    Exclusion_Dates.Items.Clear()
                    ' Exclusion rows are loaded only for pattern bookings (types 2 and 3). Any other type leaves
                    ' the list empty and greys it out together with its caption.
                    If bookingtype = 2 Or bookingtype = 3 Then
                        Exclusion_Dates.Enabled = True
                        Label5.Enabled = True

                        ' Each exclusion row becomes one line, "start To finish", in query order.
                        OpenSV("SELECT * FROM [Tbl_Venue_Booking_Exclusion] WHERE [Booking_id] = " & bookingid & ";")
                        For x = 0 To MaxRowSV
                            Exclusion_Dates.Items.Add(Date_Short_Time(ViewSV("Start_Date", x)) & " To " & Date_Short_Time(ViewSV("Finish_Date", x)))
                        Next x
                    Else
                        Exclusion_Dates.Enabled = False
                        Label5.Enabled = False
                    End If
                End If
            End If
        Catch ex As Exception
            ' Any failure while loading a conflict is passed to err with an empty text and 0.
            ' Fields filled before the failure keep their new values.
            strtext = ""
            Call err("Venue Booking Load Conflict", ex, strtext, 0)
        End Try
    End Sub

    Private Sub Room_list_LostFocus(sender As Object, e As EventArgs) Handles Room_list.LostFocus
        ' Room_list is only for display, so any selection is cleared when it loses focus and again
        ' as soon as it is made.
        Room_list.SelectedIndex = -1
    End Sub

    Private Sub Room_list_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Room_list.SelectedIndexChanged
        Room_list.SelectedIndex = -1
    End Sub

    Private Sub lb_Contact_Notes_TextChanged(sender As Object, e As EventArgs) Handles lb_Contact_Notes.TextChanged
    End Sub

    Private Sub Lb_Booking_Click(sender As Object, e As EventArgs) Handles Lb_Booking.Click
    End Sub

    Private Sub btn_View_all_Click(sender As Object, e As EventArgs) Handles btn_View_all.Click
        ' The shared pass1 is reset before View_all_Shared_Conflict opens modally with this form
        ' as its owner.
        pass1 = 0
        My.Forms.View_all_Shared_Conflict.ShowDialog(Me)
    End Sub

    Private Sub btn_address_sms_Click(sender As Object, e As EventArgs) Handles btn_address_sms.Click
        ' Or evaluates all three checks, and Trim makes text that is only spaces count as empty.
        ' The SMS dialog opens only when surname, given name and mobile are all present, after
        ' Sms_Mode is set to 10 for it to read.
        If Len(Trim(Contact_Surname.Text)) = 0 Or Len(Trim(Contact_Given.Text)) = 0 Or Len(Trim(Contact_Mobile.Text)) = 0 Then
            MsgBox("To send a SMS you need to enter the persons Contact Surname, Contact Name and a Mobile Number", MsgBoxStyle.Information, Pc)
        Else
            Sms_Mode = 10
            My.Forms.C_Flexible_Sms_Control.ShowDialog(Me)
        End If
    End Sub

    Private Sub btn_address_email_Click(sender As Object, e As EventArgs) Handles btn_address_email.Click
        ' This mirrors the SMS check but requires the email address instead of the mobile, and
        ' sets Email_Mode to 10 before the email dialog opens.
        If Len(Trim(Contact_Surname.Text)) = 0 Or Len(Trim(Contact_Given.Text)) = 0 Or Len(Trim(contact_email.Text)) = 0 Then
            MsgBox("To send a email you need to enter the persons Contact Surname, Contact Name and Contact Email address", MsgBoxStyle.Information, Pc)
        Else
            Email_Mode = 10
            My.Forms.C_Flexible_Email_Control.ShowDialog(Me)
        End If
    End Sub
End Class
