''' <summary>
''' Shows every booking picked on the owner form in one grid, and lets the user pass that set on to
''' the group SMS or email screens. On its first Shown event the form runs Load_Bookings, which
''' reads booking ids from the owner's Shared_List or Conflict_List, chosen by pass1. For each id it
''' queries the booking, joins its rooms, looks up its administrator, and adds one grid row. The two
''' send buttons scan the grid's contact columns, set Sms_Mode or Email_Mode to 9, and open the
''' matching dialog. Me.Owner must be the form type that pass1 selects, or the cast throws inside
''' the Try and goes to err.
''' </summary>
Public Class View_all_Shared_Conflict

    ''' <summary>
    ''' Starts at 0 and is set to -1 on the first Shown event, so Load_Bookings runs automatically
    ''' only once per instance.
    ''' </summary>
    Private loaded As Integer

    Sub New()
        ' Scaling is set up in two steps around InitializeComponent: the auto scale mode is set
        ' before the designer controls are built, and the rescale runs after they exist.
        Call Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()    ' This call is required by the designer.
        Call Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub View_all_Shared_Conflict_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The instance is disposed as it closes, so the owner must create a new
        ' View_all_Shared_Conflict for each showing.
        Me.Dispose()
    End Sub

    Private Sub View_all_Shared_Conflict_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Common_Scaling.Change_To_Arial_10_Font(All_Booking_Grid)    ' Adjust font to user preference.
    End Sub

    Private Sub Btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Public Sub Load_Bookings()                      ' Venue View ALL booking records.

        Dim Booking_Start_Record As String          ' Used to hold booking start date.
        Dim Booking_Repeat As String                ' Used to hold the booking type description.

        Try

            Call CursorBusy()

            ' Any rows from an earlier load are cleared. DoEvents lets the emptied grid repaint
            ' before the slower per-booking loop starts.
            Call All_Booking_Grid.Rows.Clear()                         ' Clear the grid view..
            Call Application.DoEvents()
            ' Row auto-sizing is turned off while rows are added, and set back to AllCells after
            ' the loop, so rows are sized once rather than on every Add.
            All_Booking_Grid.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
            ' Room text and the pattern description can hold Carriage_R line breaks, so columns 4
            ' and 1 must wrap to show every line.
            All_Booking_Grid.Columns.Item(4).DefaultCellStyle.WrapMode = DataGridViewTriState.True         ' Enable the ROOM to display in cell.
            All_Booking_Grid.Columns.Item(1).DefaultCellStyle.WrapMode = DataGridViewTriState.True         ' Enable the REPEAT to display in cell.

            ' These two values are set only for Type 1, 2 or 3. A booking with any other Type
            ' reuses the text left by the previous row.
            Booking_Start_Record = ""
            Booking_Repeat = ""

            ' Rooms for the whole project come back in one query. The loop then picks each
            ' booking's rooms out of Dtset_S_V2.Tables(0) by Booking_ID, instead of querying once
            ' per booking.
            Call OpenSV2("SELECT * FROM [Qry_Venue_Load_Records_Room] WHERE [Venue_Project_id] = " & Venue_Booking_Project_Id & ";")      ' View All Bookings [Temperary Table].
            Call OpenSV4("Tbl_Venue_Administrator_Setup")                          ' Administrators.

            ' Process bookings.

            Dim r As Integer
            Dim max As Integer
            ' pass1 = -1 means the owner is Make_Booking_Shared; any other value means
            ' Make_Booking_Conflict. With an empty list, max is -1, the loop never runs and the
            ' grid stays empty.
            If pass1 = -1 Then
                max = CType(Me.Owner, Make_Booking_Shared).Shared_List.Items.Count - 1                             ' Find out how many bookings to show.
            Else
                max = CType(Me.Owner, Make_Booking_Conflict).Conflict_List.Items.Count - 1
            End If

            For r = 0 To max

                Dim Booking_Id_Lookup As Integer
                If pass1 = -1 Then
                    Booking_Id_Lookup = ListItemD(CType(Me.Owner, Make_Booking_Shared).Shared_List, r)                 ' Find the Booking_id of the (next) booking on this date.
                Else
                    Booking_Id_Lookup = ListItemD(CType(Me.Owner, Make_Booking_Conflict).Conflict_List, r)                 ' Find the Booking_id of the (next) booking on this date.
                End If

                ' One query runs per booking. Every ViewSV call below reads from this result until
                ' the next pass of the loop replaces it.
                Call OpenSV("SELECT * FROM [Qry_Venue_Load_Records] WHERE [Booking_ID] =" & Booking_Id_Lookup & ";")       ' Get all relevent details for this booking_id.
                Dim Type As Integer = ViewSV("Booking_Type")                                ' Read Booking.Type Type from the database.

                Dim Booking_Id As Integer
                Booking_Id = Booking_Id_Lookup

                Dim Room_Txt As String
                Room_Txt = ""
                ' A booking's rooms are joined with Carriage_R. For example, rooms Hall and
                ' Kitchen give "Hall", a line break, then "Kitchen". A booking with no room rows
                ' gets an empty string.
                For Each Drow As DataRow In Dtset_S_V2.Tables(0).Select("Booking_ID= " & Booking_Id)
                    If Len(Room_Txt) > 0 Then
                        Room_Txt = Room_Txt + Carriage_R & Mrow(Drow, "Room_Name")
                    Else
                        Room_Txt = Mrow(Drow, "Room_Name")
                    End If
                Next

                Dim Created_Date As String = Date_Short_Time(ViewSV("Created"))

                Dim Start_Date As Date = ViewSV("Booking_Start")
                ' "hh:mm tt" is a 12-hour format with a designator. For example, 14:05 shows as
                ' "02:05 PM" under an English culture.
                Dim Start_Time As String = Start_Date.ToString("hh:mm tt")            ' Time booking starts on the day.
                Dim Finish_Date As Date = ViewSV("Booking_Finish")
                Dim Finish_Time As String = Finish_Date.ToString("hh:mm tt")         ' Time booking ends on the day.

                ' A Type 1 (fixed) booking shows the long date of its start, such as "Tuesday, 3
                ' March 2015", depending on culture.
                If Type = 1 Then                                                                                         ' Prepare for display in Grid.

                    Booking_Start_Record = Start_Date.ToLongDateString                                      ' FIXED BOOKING DATE.

                End If

                If Type = 2 Then

                    Dim Pattern_1 As Integer = ViewSV("Pattern_1") ' Monthly.
                    Dim Pattern_2 As Integer = ViewSV("Pattern_2")
                    Dim Pattern_3 As Integer = ViewSV("Pattern_3")
                    Dim Pattern_4 As Integer = ViewSV("Pattern_4")
                    Dim Pattern_5 As Integer = ViewSV("Pattern_5")
                    Dim Pattern_Day As Integer = ViewSV("Pattern_Day")

                    Dim The_Repeat As String = ""

                    ' Each Pattern_n flag equal to 1 adds its ordinal. For example, Pattern_1 = 1,
                    ' Pattern_3 = 1 and Pattern_Day = 2 give "1st,3rd," and then "1st,3rd Tuesday
                    ' of every Month" once the trailing comma is cut.
                    If Pattern_1 = 1 Then The_Repeat = The_Repeat & "1st,"       ' Setting visual Repeat of booking display.
                    If Pattern_2 = 1 Then The_Repeat = The_Repeat & "2nd,"
                    If Pattern_3 = 1 Then The_Repeat = The_Repeat & "3rd,"
                    If Pattern_4 = 1 Then The_Repeat = The_Repeat & "4th,"
                    If Pattern_5 = 1 Then The_Repeat = The_Repeat & "5th,"

                    If Len(The_Repeat) > 0 Then The_Repeat = Left1(The_Repeat, Len(The_Repeat) - 1)      ' Remove last comma.

                    Dim Week_Day As String = ""
                    ' Week_Day carries its own leading space. A Pattern_Day outside 0 to 6 leaves
                    ' it empty, which gives text such as "1st of every Month".
                    Select Case Pattern_Day
                        Case 0
                            Week_Day = " Sunday"
                        Case 1
                            Week_Day = " Monday"
                        Case 2
                            Week_Day = " Tuesday"
                        Case 3
                            Week_Day = " Wednesday"
                        Case 4
                            Week_Day = " Thursday"
                        Case 5
                            Week_Day = " Friday"
                        Case 6
                            Week_Day = " Saturday"
                    End Select

                    Booking_Start_Record = The_Repeat & Week_Day & " of every Month"

                End If

                If Type = 3 Then

                    Dim Pattern_Week As Integer = ViewSV("Pattern2_week")           ' Range Multi Days Repeat.
                    Dim Pattern_Week_Day As Integer = ViewSV("Pattern2_day")
                    Dim Pattern_Week_Start As Object = ViewSV("Pattern2_Date_Start")
                    Dim Pattern_Week_Finish As Object = ViewSV("Pattern2_Date_Finish")

                    Dim Week_Of_Month As String = ""
                    ' Pattern_Week 0 shows plain "Week", so the text reads "Every Week on Monday".
                    ' Values 1 to 3 read "Every 2nd Week on ...". Any other value leaves the slot
                    ' empty.
                    Select Case Pattern_Week
                        Case 0
                            Week_Of_Month = "Week"
                        Case 1
                            Week_Of_Month = "2nd Week"
                        Case 2
                            Week_Of_Month = "3rd Week"
                        Case 3
                            Week_Of_Month = "4th Week"
                    End Select

                    Dim Day_Of_Week As String = ""
                    Select Case Pattern_Week_Day
                        Case 0
                            Day_Of_Week = "Sunday"
                        Case 1
                            Day_Of_Week = "Monday"
                        Case 2
                            Day_Of_Week = "Tuesday"
                        Case 3
                            Day_Of_Week = "Wednesday"
                        Case 4
                            Day_Of_Week = "Thursday"
                        Case 5
                            Day_Of_Week = "Friday"
                        Case 6
                            Day_Of_Week = "Saturday"
                    End Select

                    Dim Start As String = Date_Short_Time(Pattern_Week_Start)
                    Dim Finish As String = Date_Short_Time(Pattern_Week_Finish)

                    ' The result is two lines: the week pattern, then the "From ... to ..." date
                    ' range. The wrap set on column 1 is needed to show both.
                    Booking_Start_Record = "Every " & Week_Of_Month & " on " & Day_Of_Week & Carriage_R & "From " & Start & " to " & Finish

                End If

                Dim Contact_Surname As String = ViewSV("Contact_Surname")                                           ' Person's Surname.
                Dim Contact_Given As String = ViewSV("Contact_Given")                                               ' Given name.
                Dim Administrator As String = ""                                                                    ' Administrator responsible.
                Dim Administrator_Id As Integer = ViewSV("Administrator_id")

                ' If no administrator row matches Administrator_id, Administrator stays an empty
                ' string and the column shows blank.
                Dim rowA = LRow4("Administrator_id=" & Administrator_Id)

                If rowA.length > 0 Then Administrator = Vrow(rowA(0)("Administrator_name"))

                Dim Contact_Phone As String = ViewSV("Contact_Phone")                                               ' Contact Phone.
                Dim Contact_Mobile As String = ViewSV("Contact_Mobile")                                             ' Contact Mobile.
                Dim Contact_Email As String = ViewSV("Contact_Email")                                               ' Contact Email.

                ' This is the short type label for column 8. Booking_Start_Record holds the longer
                ' description.
                If Type = 1 Then Booking_Repeat = "Fixed"
                If Type = 2 Then Booking_Repeat = "Pattern 1"
                If Type = 3 Then Booking_Repeat = "Pattern 2"

                Dim Event_Name As String = ViewSV("Event")                                                          ' Get the event name for this booking.

                ' Column order is: 0 created, 1 dates, 2 start time, 3 finish time, 4 rooms, 5
                ' event, 6 full name, 7 administrator, 8 repeat, 9 phone, 10 mobile, 11 email, 12
                ' surname, 13 given name, 14 booking id. The send buttons read columns 10 to 13 by
                ' index, so any reordering must keep them in step.
                Call All_Booking_Grid.Rows.Add(Created_Date, Booking_Start_Record, Start_Time, Finish_Time, Room_Txt, Event_Name, Contact_Given & " " & Contact_Surname, Administrator, Booking_Repeat, Contact_Phone, Contact_Mobile, Contact_Email, Contact_Surname, Contact_Given, Booking_Id)
            Next

            All_Booking_Grid.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells

            Call CursorFree()

        Catch ex As Exception
            err("Venue View ALL Bookings", ex, "")
        End Try

        Exit Sub

    End Sub

    Private Sub View_all_Shared_Conflict_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' This guard keeps a later Shown event from reloading and re-querying a grid that is
        ' already filled.
        If loaded <> -1 Then
            loaded = -1

            Call Load_Bookings()           ' Load all Bookings from the SB_Venue database as they are in the grid view.

        End If

    End Sub

    Private Sub btn_group_sms_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_group_sms.Click

        ' tok starts at 0 and becomes -1 as soon as any row has a mobile number, a surname and a
        ' given name. Len on an empty or Nothing cell gives 0, so such a row counts as missing.
        Dim tok As Integer
        Try
            For i = 0 To All_Booking_Grid.Rows.Count - 1
                If Len(All_Booking_Grid.Item(10, i).Value) > 0 AndAlso Len(All_Booking_Grid.Item(12, i).Value) > 0 AndAlso Len(All_Booking_Grid.Item(13, i).Value) > 0 Then            ' Mobile, Given + Surname
                    tok = -1
                End If
            Next

            ' Sms_Mode is set to 9 before the check, so it keeps that value even when the message
            ' box path exits without opening the dialog.
            Sms_Mode = 9                                                                                    ' A special incoming call to send bookings SMS.

            If tok = 0 Then
                MsgBox("Unable to open the SMS program because you have no bookings loaded that have both a Contact Mobile number and a Contact Given name with a Contact Surname." & Carriage_R_D & "To send SMS's you must have a Contact Mobile number, Contact Surname and Contact Given name added to a booking.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            ' The SMS dialog opens modally with this form as its owner. Control returns here only
            ' after it closes.
            C_Flexible_Sms_Control.ShowDialog(Me)                                                           ' All bookings to SMS screen.

        Catch ex As Exception
            err("Venue Shared Send Sms", ex, "")
        End Try

        Exit Sub

    End Sub


    Private Sub btn_group_email_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_group_email.Click

        ' This works like the SMS check, but column 11 (email) replaces the mobile column. One row
        ' with an email, a surname and a given name is enough to open the dialog.
        Dim tok As Integer
        Try

            For i = 0 To All_Booking_Grid.Rows.Count - 1
                If Len(All_Booking_Grid.Item(11, i).Value) > 0 AndAlso Len(All_Booking_Grid.Item(12, i).Value) > 0 AndAlso Len(All_Booking_Grid.Item(13, i).Value) > 0 Then            ' Email, Given + Surname
                    tok = -1
                End If
            Next

            ' Email_Mode is set to 9 even when no row qualifies and the handler exits at the
            ' message box.
            Email_Mode = 9                                                                                  ' A special incoming call to send bookings email.
            If tok = 0 Then
                MsgBox("Unable to open the email program because you have no bookings loaded that have both a Contact Email address and a Contact Given name with a Contact Surname." & Carriage_R_D & "To send emails you must have an email address, Contact Surname and Contact Given name added to a booking.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            ' The email dialog opens modally with this form as its owner.
            C_Flexible_Email_Control.ShowDialog(Me)                                                         ' All bookings to email screen.

        Catch ex As Exception
            err("Venue Shared Send Email", ex, "")
        End Try

        Exit Sub

    End Sub

End Class
