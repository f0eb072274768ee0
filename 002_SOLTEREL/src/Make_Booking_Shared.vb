''' <summary>
''' Shows the venue bookings that share time or day with a booking being made or checked, so the
''' user can see who else is using the venue. The owning form must be a Make_Booking when
''' Venue_Booking_Shared_Mode is 1 and a Check_Availability otherwise. Find_Shared_Bookings reads
''' that owner's date, time and pattern controls and passes them to Analysis_of_Booking, then reads
''' the matching booking ids back from Global_listbox into Shared_List. Selecting an entry in
''' Shared_List runs several queries and fills the detail labels, room list and exclusion list for
''' that one booking. The loaded flag keeps the search-scope check boxes from re-running the search
''' until the form has been shown.
''' </summary>
Public Class Make_Booking_Shared
    ''' <summary>
    ''' Starts at 0 and becomes -1 on the first Shown event; the check box handlers only re-run the
    ''' search once it is -1, so control changes made during construction and Load do not start a
    ''' second search.
    ''' </summary>
    Dim loaded As Integer
    ''' <summary>
    ''' Set to True, which is stored as -1 in an Integer, when a search finds no shared bookings;
    ''' Load tests it for -1 to close the form.
    ''' </summary>
    Dim No_bookings_found As Integer

    ''' <summary>
    ''' Scale_Mode_Auto_Set runs before the designer creates the controls and Scale_Mode_Rescale_Set
    ''' runs after, so the order of these three calls matters.
    ''' </summary>
    Public Sub New()

        ' Scale the users objects at runtime
        Scale_Mode_Auto_Set(Me)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Scale the users objects at runtime
        Scale_Mode_Rescale_Set(Me)
    End Sub
    Private Sub btn_Help_Click(sender As Object, e As EventArgs) Handles btn_Help.Click
        Help_Setup.LoadHelpButton(Me.Tag)
    End Sub
    Private Sub Make_Booking_Conflict_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Dispose is posted to the message queue rather than called here, so it runs only after
        ' the closing sequence has finished.
        BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' once the dialog ends: Mono fails a dialog disposed in Load or Shown
    End Sub
    Private Sub Make_Booking_Conflict_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Help_Setup.LoadHelpKey(e, Me.Tag)
    End Sub
    Private Sub Make_Booking_Conflict_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim i As Integer ' loop counter

        For i = 0 To Global_listbox.Items.Count - 1
            ' Entries are labelled with Str, which puts a leading space before a positive number,
            ' so they read as "Conflict 1" and so on; Find_Shared_Bookings then clears this list
            ' and rebuilds it.
            ListBuild(Shared_List, "Conflict" & Str(i + 1), CInt(Global_listbox.Items(i).ToString))
        Next i
        ' The flag is only -1 after this call when the search found nothing, so the form closes
        ' without ever showing an empty list.
        Find_Shared_Bookings()

        ' if no bookings exist no need for this screen to proceed 
        ' So close if no shared bookings exist
        If No_bookings_found = -1 Then
            Close()
        End If
    End Sub
    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Close()
    End Sub
    Private Sub Make_Booking_Conflict_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Runs the cursor release and the flag change once only, on the first Shown event.
        If loaded = 0 Then
            loaded = -1
            CursorFree()
        End If
    End Sub


    ''' <summary>
    ''' Blanks every detail control and empties and disables Shared_List, so no detail from an
    ''' earlier selection is left on screen before a new search fills the list again.
    ''' </summary>
    Public Sub Reset_Window()
        Room_list.Items.Clear()
        lb_Event.Text = ""
        lb_Administrator.Text = ""
        lb_created.Text = ""
        Contact_Surname.Text = ""
        Contact_Given.Text = ""
        lb_Contact_phone.Text = ""
        Contact_Mobile.Text = ""
        contact_email.Text = ""
        Lb_Booking.Text = ""
        Booking_Type.Text = ""
        lb_Contact_Notes.Text = ""
        Exclusion_Dates.Items.Clear()
        Shared_List.Items.Clear()
        Shared_List.Enabled = False
    End Sub
    ''' <summary>
    ''' Runs the shared-booking search from the owner's current settings and rebuilds Shared_List
    ''' from the ids that Analysis_of_Booking leaves in Global_listbox. Selecting the first entry
    ''' fires Conflict_List_SelectedIndexChanged, which loads that booking's details.
    ''' </summary>
    Sub Find_Shared_Bookings()
        Dim Pattern As Integer
        Dim qq As Integer
        Dim Count As Integer
        Dim idx As Integer
        Try
            CursorBusy()
            If Venue_Booking_Shared_Mode = 1 Then
                ' The existing booking id is passed on to Analysis_of_Booking together with the
                ' owner's settings.
                idx = CType(Owner, Make_Booking).Venue_Booking_Existing_Id
                If CType(Owner, Make_Booking).Date_Book.Checked Then Pattern = 1
                If CType(Owner, Make_Booking).Pattern_Book1.Checked Then Pattern = 2
                ' The checks run in order and a later one overwrites an earlier one, so if several
                ' boxes were checked the last one wins: 1 is a fixed date, 2 is pattern 1 and 3 is
                ' pattern 2.
                If CType(Owner, Make_Booking).Pattern_Book2.Checked Then Pattern = 3
                Conflict_Booking_Search_Active = False
                If Bookings_SameDay.Checked = True Then
                    ' 0 asks for bookings on the same day and -1 for bookings at the same time;
                    ' the choice comes from the Bookings_SameDay check box.
                    Conflict_Share_Analysis_Date_Time = 0
                Else
                    Conflict_Share_Analysis_Date_Time = -1
                End If

                ' Within Venue booking Analysis_of_Booking decides if this is mobile or not, and does the code
                Analysis_of_Booking(CType(Owner, Make_Booking).Booking_Date, CType(Owner, Make_Booking).Booking_Date_to, CType(Owner, Make_Booking).Booking_Time, CType(Owner, Make_Booking).Booking_Period, Pattern, CType(Owner, Make_Booking).Bk1, CType(Owner, Make_Booking).Bk2, CType(Owner, Make_Booking).Bk3, CType(Owner, Make_Booking).Bk4, CType(Owner, Make_Booking).Bk5, CType(Owner, Make_Booking).Pattern_Available_Day, CType(Owner, Make_Booking).Room_list, CType(Owner, Make_Booking).Exclusion_Dates, idx, CType(Owner, Make_Booking).Pattern2_Week.SelectedIndex, CType(Owner, Make_Booking).Pattern2_Day.SelectedIndex, CType(Owner, Make_Booking).Pattern2_Start.Value, CType(Owner, Make_Booking).Pattern2_Finish.Value, -1)
            Else
                ' retrieve the project id temp
                Venue_Booking_Project_Id = ComboItemD(CType(Owner, Check_Availability).Venue_Project, -1)
                ' These lines repeat the Make_Booking branch but read the same controls from a
                ' Check_Availability owner instead.
                If CType(Owner, Check_Availability).Date_Book.Checked Then Pattern = 1
                If CType(Owner, Check_Availability).Pattern_Book1.Checked Then Pattern = 2
                If CType(Owner, Check_Availability).Pattern_Book2.Checked Then Pattern = 3
                Conflict_Booking_Search_Active = False
                Conflict_Share_Analysis_Date_Time = True
                If Bookings_SameDay.Checked = True Then
                    Conflict_Share_Analysis_Date_Time = 0
                Else
                    Conflict_Share_Analysis_Date_Time = -1
                End If

                ' Within Venue booking Analysis_of_Booking decides if this is mobile or not, and does the code
                Analysis_of_Booking(CType(Owner, Check_Availability).Booking_Date, CType(Owner, Check_Availability).Booking_Date_to, CType(Owner, Check_Availability).Booking_Time, CType(Owner, Check_Availability).Booking_Period, Pattern, CType(Owner, Check_Availability).Bk1, CType(Owner, Check_Availability).Bk2, CType(Owner, Check_Availability).Bk3, CType(Owner, Check_Availability).Bk4, CType(Owner, Check_Availability).Bk5, CType(Owner, Check_Availability).Pattern_Available_Day, CType(Owner, Check_Availability).Room_list, CType(Owner, Check_Availability).Exclusion_Dates, idx, CType(Owner, Check_Availability).Pattern2_Week.SelectedIndex, CType(Owner, Check_Availability).Pattern2_Day.SelectedIndex, CType(Owner, Check_Availability).Pattern2_Start.Value, CType(Owner, Check_Availability).Pattern2_Finish.Value, -1)
            End If

            ' Clears the previous results only after the analysis has run, because the rebuilt
            ' list is taken from Global_listbox.
            Reset_Window()

            Count = 0
            For qq = 0 To Global_listbox.Items.Count - 1
                Count = Count + 1
                ' Each entry is numbered from 1 in list order and carries the booking id as its
                ' value; for example, ids 40 and 17 become "Shared Booking #1" with value 40 and
                ' "#2" with value 17.
                ListBuild(Shared_List, "Shared Booking #" & Count, CInt(Global_listbox.Items(qq).ToString))
            Next qq
            Shared_List.Enabled = True
            CursorFree()
            If Bookings_SameDay.Checked = True Then
                If Shared_List.Items.Count > 0 Then
                    ' Setting the index raises SelectedIndexChanged, which loads the first
                    ' booking's details.
                    Shared_List.SelectedIndex = 0
                Else
                    No_bookings_found = True
                    MsgBox("No Shared Bookings Exist.", MsgBoxStyle.Information, Pc)
                    Shared_List.Enabled = False
                    ' In same-day mode an empty result closes the form here as well as through the
                    ' flag test in Load.
                    Close()
                End If
            Else
                If Shared_List.Items.Count > 0 Then
                    Shared_List.SelectedIndex = 0
                Else
                    No_bookings_found = True
                    ' In same-time mode an empty result leaves the form open with the list
                    ' disabled, unless Load then closes it through the flag.
                    MsgBox("No Shared Bookings Exist for the Booking Time." & Carriage_R_D & "This means this Venue does not have any bookings for the same time you are making the Booking.", MsgBoxStyle.Information, Pc)
                    Shared_List.Enabled = False
                End If
            End If
        Catch ex As Exception
            Dim method As String = ""
            err("Venue Booking Shared", ex, method, 0) 'VENUE BOOKINGs
        End Try
    End Sub
    Private Sub Conflict_List_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Shared_List.SelectedIndexChanged

        Try
            Dim YY As Integer
            Dim zz As Integer
            Dim Dates As String
            Dim Booking_Type_temp As Integer
            Dim Booking_Start As Date
            Dim Booking_Finish As Date
            Dim Pattern_1 As Integer
            Dim Pattern_2 As Integer
            Dim Pattern_3 As Integer
            Dim Pattern_4 As Integer
            Dim Pattern_5 As Integer
            Dim Pattern_Day As Integer
            Dim loc As Integer
            Dim New_End As Date
            Dim pass1 As String
            Dim Pattern2_Day As Integer
            Dim Pattern2_Week As Integer
            Dim Pattern2_Start As String
            Dim Pattern2_Finish As String
            Dim Pattern2_Type As String
            Dim Pattern2_Week_Temp As String
            Dim Hours, Mins As Integer
            Dim Idx As Integer

            If Shared_List.SelectedIndex > -1 Then
                ' Takes the booking id that ListBuild stored with the selected entry; every query
                ' below is filtered on this id.
                Idx = CInt(ListItemD(Shared_List, -1))
                OpenSV("SELECT * FROM [Tbl_Venue_Booking] WHERE [Booking_ID] =" & Idx & ";")
                ' MaxRowSV is the index of the last row returned, so -1 means the booking was not
                ' found and every control is left as it was.
                If MaxRowSV > -1 Then
                    lb_alert_Reminder.Text = ViewSV("Alert_Reminder", 0)
                    ' A stored value of "0" is shown as blank instead.
                    If lb_alert_Reminder.Text = "0" Then
                        lb_alert_Reminder.Text = ""
                    End If

                    Dates = ""
                    Booking_Type_temp = ViewSV("Booking_Type", 0)
                    If Booking_Type_temp = 1 Then Booking_Type.Text = "Fixed Date Booking"
                    If Booking_Type_temp = 2 Then Booking_Type.Text = "Pattern 1 Booking"
                    If Booking_Type_temp = 3 Then Booking_Type.Text = "Pattern 2 Booking"

                    Booking_Start = CDate(ViewSV("Booking_Start", 0))
                    Booking_Finish = CDate(ViewSV("Booking_Finish", 0))
                    Pattern_1 = CInt(ViewSV("Pattern_1", 0))
                    Pattern_2 = CInt(ViewSV("Pattern_2", 0))
                    Pattern_3 = CInt(ViewSV("Pattern_3", 0))
                    Pattern_4 = CInt(ViewSV("Pattern_4", 0))
                    Pattern_5 = CInt(ViewSV("Pattern_5", 0))
                    Pattern_Day = CInt(ViewSV("Pattern_Day", 0))
                    If Booking_Type_temp = 1 Then
                        New_End = CDate(ViewSV("Booking1_Date_To", loc))
                        ' A date range is shown only when the end date is later than the start; a
                        ' single-day booking shows just its start date.
                        If New_End > Booking_Start Then
                            Dates = FormatDateTime(Booking_Start, DateFormat.LongDate) & " to" & Carriage_R & FormatDateTime(New_End, DateFormat.LongDate)
                        Else
                            Dates = FormatDateTime(Booking_Start, DateFormat.LongDate)
                        End If
                    End If
                    If Booking_Type_temp = 2 Then
                        pass1 = ""
                        ' Each week flag equal to 1 adds its ordinal and a comma, and the trailing
                        ' comma is then removed. For example, flags 1,0,1,0,0 with Pattern_Day 1
                        ' give "1st,3rd Monday of every Month".
                        If Pattern_1 = 1 Then pass1 = pass1 & "1st" & ","
                        If Pattern_2 = 1 Then pass1 = pass1 & "2nd" & ","
                        If Pattern_3 = 1 Then pass1 = pass1 & "3rd" & ","
                        If Pattern_4 = 1 Then pass1 = pass1 & "4th" & ","
                        If Pattern_5 = 1 Then pass1 = pass1 & "5th" & ","
                        If Len(pass1) > 0 Then pass1 = Left1(pass1, Len(pass1) - 1)

                        Dim Pattern_Day_Temp As String = ""
                        ' Day numbers run from 0 for Sunday to 6 for Saturday; any other value
                        ' leaves the day text blank.
                        Select Case Pattern_Day
                            Case 0
                                Pattern_Day_Temp = " Sunday"
                            Case 1
                                Pattern_Day_Temp = " Monday"
                            Case 2
                                Pattern_Day_Temp = " Tuesday"
                            Case 3
                                Pattern_Day_Temp = " Wednesday"
                            Case 4
                                Pattern_Day_Temp = " Thursday"
                            Case 5
                                Pattern_Day_Temp = " Friday"
                            Case 6
                                Pattern_Day_Temp = " Saturday"
                        End Select
                        Dates = pass1 & Pattern_Day_Temp & " of every Month"

                    End If
                    If Booking_Type_temp = 3 Then
                        '1st / 3rd / 4th Monday of every Month
                        Pattern2_Day = CInt(ViewSV("Pattern2_Day", 0))
                        Pattern2_Week = CInt(ViewSV("Pattern2_Week", 0))
                        Pattern2_Start = Date_Short_Time(ViewSV("Pattern2_Date_Start", 0))
                        Pattern2_Finish = Date_Short_Time(ViewSV("Pattern2_Date_Finish", 0))

                        Pattern2_Week_Temp = ""
                        Pattern2_Type = ""
                        ' For example, week 1 with day 2 gives "Every 2nd Week on Tuesday",
                        ' followed by the pattern's start and finish dates on the next line.
                        Select Case Pattern2_Week
                            Case 0
                                Pattern2_Week_Temp = "Week"
                            Case 1
                                Pattern2_Week_Temp = "2nd Week"
                            Case 2
                                Pattern2_Week_Temp = "3rd Week"
                            Case 3
                                Pattern2_Week_Temp = "4th Week"
                        End Select

                        Select Case Pattern2_Day
                            Case 0
                                Pattern2_Type = " Sunday"
                            Case 1
                                Pattern2_Type = " Monday"
                            Case 2
                                Pattern2_Type = " Tuesday"
                            Case 3
                                Pattern2_Type = " Wednesday"
                            Case 4
                                Pattern2_Type = " Thursday"
                            Case 5
                                Pattern2_Type = " Friday"
                            Case 6
                                Pattern2_Type = " Saturday"
                        End Select
                        Dates = "Every " & Pattern2_Week_Temp & " on" & Pattern2_Type & Carriage_R & "From " & Pattern2_Start & " to " & Pattern2_Finish
                    End If
                    ' Splits the length of the booking into Hours and Mins. For example, 9:00 AM
                    ' to 11:30 AM gives "Period - 2:30 HR", 9:00 AM to 11:00 AM gives "2 HR", and
                    ' a 5-minute remainder is padded to "05".
                    Debuct_Time2(Booking_Finish, Booking_Start, Hours, Mins)
                    ' The "hh:mm tt" format shows a 12-hour clock with AM or PM.
                    Dates = Dates & Carriage_R & "Time - " & Booking_Start.ToString("hh:mm tt")
                    If Mins = 0 Then
                        Dates = Dates & Carriage_R & "Period - " & CStr(Hours) & " HR"
                    Else
                        Dates = Dates & Carriage_R & "Period - " & CStr(Hours) & ":" & CStr(Mins).PadLeft(2, "0"c) & " HR"
                    End If
                    Dates = Dates & Carriage_R & "Finish Time - " & Booking_Finish.ToString("hh:mm tt")

                    Lb_Booking.Text = Dates
                    Room_list.Items.Clear()
                    OpenSV("SELECT * FROM [Qry_Venue_Booking_Find_Room_Name] WHERE [Booking_ID] =" & Idx & ";")
                    ' Loops from row 0 to MaxRowSV, so an empty result (-1) adds no rooms.
                    For zz = 0 To MaxRowSV Step 1
                        Room_list.Items.Add(ViewSV("Room_name", zz))
                    Next zz
                    lb_Administrator.Text = ""
                    OpenSV("SELECT * FROM [Qry_Venue_booking_Find_Administrator_Name] WHERE [Booking_ID] =" & Idx & ";")
                    If MaxRowSV > -1 Then
                        lb_Administrator.Text = ViewSV("Administrator_Name", 0)
                    Else
                        lb_Administrator.Text = ""
                    End If
                    ' When the booking has no details row, every contact field is blanked so no
                    ' text from the previous selection remains.
                    OpenSV("SELECT * FROM [Tbl_Venue_Booking_Details] WHERE [Booking_ID] =" & Idx & ";")
                    If MaxRowSV > -1 Then
                        lb_Event.Text = ViewSV("Event", 0)
                        lb_created.Text = FormatDateTime(CDate(ViewSV("Created", 0)), DateFormat.LongDate)
                        Contact_Surname.Text = CStr(ViewSV("Contact_Surname", 0))
                        Contact_Given.Text = CStr(ViewSV("Contact_Given", 0))
                        lb_Contact_phone.Text = CStr(ViewSV("Contact_Phone", 0))
                        Contact_Mobile.Text = CStr(ViewSV("Contact_Mobile", 0))
                        contact_email.Text = CStr(ViewSV("Contact_Email", 0))
                        lb_Contact_Notes.Text = CStr(ViewSV("Notes", 0))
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
                    ' Exclusion dates are listed only for pattern bookings (types 2 and 3). Any
                    ' other type leaves the list empty and disabled.
                    If Booking_Type_temp = 2 Or Booking_Type_temp = 3 Then
                        Exclusion_Dates.Enabled = True
                        Label5.Enabled = True
                        OpenSV("SELECT * FROM [Tbl_Venue_Booking_Exclusion] WHERE [Booking_id] = " & Idx & ";")
                        ' Each exclusion row becomes a single "start To finish" entry.
                        For YY = 0 To MaxRowSV Step 1
                            Exclusion_Dates.Items.Add(Date_Short_Time(ViewSV("Start_Date", YY)) & " To " & Date_Short_Time(ViewSV("Finish_Date", YY)))
                        Next YY
                    Else
                        Exclusion_Dates.Enabled = False
                        Label5.Enabled = False
                    End If
                End If
            End If
        Catch ex As Exception
            Dim method As String = ""
            err("Venue Booking Load Conflict", ex, method, 0) 'VENUE BOOKINGs
        End Try
    End Sub

    Private Sub Room_list_LostFocus(sender As Object, e As EventArgs) Handles Room_list.LostFocus
        ' Clearing the selection here and on every selection change keeps the room list for
        ' display only.
        Room_list.SelectedIndex = -1
    End Sub

    Private Sub Room_list_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Room_list.SelectedIndexChanged
        Room_list.SelectedIndex = -1
    End Sub

    Private Sub lb_Contact_Notes_TextChanged(sender As Object, e As EventArgs) Handles lb_Contact_Notes.TextChanged

    End Sub

    Private Sub Lb_Booking_Click(sender As Object, e As EventArgs) Handles Lb_Booking.Click

    End Sub

    Private Sub Bookings_SameDay_CheckedChanged(sender As Object, e As EventArgs) Handles Bookings_SameDay.CheckedChanged
        If loaded = -1 Then
            If Bookings_SameDay.Checked = True Then
                Find_Shared_Bookings()
            End If
        End If
    End Sub

    Private Sub Bookings_SameTime_CheckedChanged(sender As Object, e As EventArgs) Handles Bookings_SameTime.CheckedChanged
        If loaded = -1 Then
            If Bookings_SameTime.Checked = True Then
                Find_Shared_Bookings()
            End If
        End If
    End Sub
    Private Sub btn_View_all_Click(sender As Object, e As EventArgs) Handles btn_View_all.Click
        ' The global pass1 is set before the dialog opens; this routine sets it to -1 each time
        ' and does nothing else with it.
        pass1 = -1
        View_all_Shared_Conflict.ShowDialog(Me)
    End Sub

    Private Sub btn_address_sms_Click(sender As Object, e As EventArgs) Handles btn_address_sms.Click
        ' Surname, given name and mobile must each contain more than spaces before the SMS dialog
        ' can open.
        If Len(Trim(Contact_Surname.Text)) = 0 Or Len(Trim(Contact_Given.Text)) = 0 Or Len(Trim(Contact_Mobile.Text)) = 0 Then
            MsgBox("To send a SMS you need to enter the persons Contact Surname, Contact Name and a Mobile Number", MsgBoxStyle.Information, Pc)
        Else
            ' The mode value is set before the dialog is shown modally with this form as its
            ' owner.
            Sms_Mode = 11
            C_Flexible_Sms_Control.ShowDialog(Me)
        End If
    End Sub

    Private Sub btn_address_email_Click(sender As Object, e As EventArgs) Handles btn_address_email.Click
        ' This uses the same check as the SMS button but requires an email address instead of a
        ' mobile number.
        If Len(Trim(Contact_Surname.Text)) = 0 Or Len(Trim(Contact_Given.Text)) = 0 Or Len(Trim(contact_email.Text)) = 0 Then
            MsgBox("To send a email you need to enter the persons Contact Surname, Contact Name and Contact Email address", (MsgBoxStyle.Information), Pc)
        Else
            Email_Mode = 11
            C_Flexible_Email_Control.ShowDialog(Me)
        End If
    End Sub
End Class
