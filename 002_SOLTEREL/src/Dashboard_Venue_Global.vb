''' <summary>
''' Lists one venue project's bookings in a single grid, choosing the booking kind by the shared
''' value pass1. load_Records turns fixed bookings, monthly patterns and week-interval patterns into
''' the same fifteen-value rows. Construction brackets InitializeComponent with the scaling helpers,
''' Load styles the grid, and the first Shown event fills it. The group SMS and email buttons, and
''' View_Edit, then read columns 10 to 14 of those rows by index. View_Edit opens Make_Booking for
''' the selected booking id and reloads when the dialog reports a change through pass10.
''' load_Records casts Owner to Dashboard to read its date pickers; if that cast fails, the Catch
''' block reports the error and the grid is not filled.
''' </summary>
Public Class Dashboard_Venue_Global
    ''' <summary>
    ''' Starts at 0 and becomes -1 on the first Shown event, so that event loads records only once;
    ''' later reloads come only from View_Edit.
    ''' </summary>
    Dim loaded As Integer
    Sub New()
        ' The two scaling calls bracket InitializeComponent: one runs before the designer controls
        ' exist and the other runs after them, so keep them in this order.
        Call Common_Scaling.Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Call Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub
    Private Sub Dashboard_Venue_Booking_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Disposing here frees the form as soon as it closes, so a closed instance cannot be shown
        ' again.
        Me.Dispose()
    End Sub
    Private Sub Dashboard_Venue_Booking_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call Common_Scaling.Change_To_Arial_10_Font(All_Booking_Grid)
        ' PassA is a shared value set elsewhere; here it only becomes the heading text.
        Analysis_Name.Text = PassA
        ' Only columns 0 to 11 are tinted. Columns 12 to 14 receive surname, given name and
        ' booking id in load_Records and keep the default style. The grid must have at least 12
        ' columns or this indexing throws.
        For icolumn = 0 To 11
            All_Booking_Grid.Columns(icolumn).DefaultCellStyle.BackColor = Color.LightCyan
        Next
        ' WinForms ignores a header back colour while visual styles are enabled for headers, so
        ' this must be False for the Aquamarine below to show.
        All_Booking_Grid.EnableHeadersVisualStyles = False
        All_Booking_Grid.ColumnHeadersDefaultCellStyle.BackColor = Color.Aquamarine
    End Sub
    Private Sub btn_button_Click(sender As Object, e As EventArgs) Handles btn_button.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Rebuilds the grid from the database according to pass1. Values 1 and 2 list fixed bookings
    ''' (Booking_Type 1), and 2 keeps only those starting before today. Value 3 lists monthly
    ''' patterns (type 2). Values 4 and 5 list week-interval patterns (type 3), and 5 keeps only
    ''' those whose pattern finish is before today. Any other pass1 leaves the grid empty.
    ''' </summary>
    Sub load_Records()
        Dim V_Bo_Start_Finish As String
        Dim AdminDate As String
        Dim TypeL As String
        Dim Room As String
        Dim BType As String
        Dim Bk As Integer
        Dim A01Dt As Object
        Dim A01 As String
        Dim Adm As Integer
        Dim BookRname As String
        Dim Phone As String
        Dim Mobile As String
        Dim Email As String
        Dim textY As String
        Try
            Call CursorBusy()
            ' The grid is cleared before DoEvents so the emptied grid repaints while the busy
            ' cursor shows.
            All_Booking_Grid.Rows.Clear()
            Application.DoEvents()
            ' Column 4 holds room names joined by Carriage_R, and column 1 holds the date or
            ' pattern text, which includes a line break for week-interval patterns. Wrapping plus
            ' AllCells row sizing at the end lets these show on several lines.
            All_Booking_Grid.Columns(4).DefaultCellStyle.WrapMode = DataGridViewTriState.True
            All_Booking_Grid.Columns(1).DefaultCellStyle.WrapMode = DataGridViewTriState.True

            Dim V_ReadingFinish As String = ""
            Dim V_ReadingStart As String = ""
            Dim V_EventName As String = ""
            Dim V_ContactSurname As String = ""
            Dim V_ContactGiven As String = ""
            Dim V_ContactName As String = ""
            Dim V_Phone As String = ""
            Dim V_Mobile As String = ""
            Dim V_Email As String = ""
            ' Only the year, month and day are taken from the owner's pickers, so any time part on
            ' the picker is dropped.
            Dim V_Bo_Start As Date = New Date(CType(Owner, Dashboard).Booking_Date_From.Value.Year, CType(Owner, Dashboard).Booking_Date_From.Value.Month, CType(Owner, Dashboard).Booking_Date_From.Value.Day)
            Dim V_Bo_Finish As Date = New Date(CType(Owner, Dashboard).Booking_Date_to.Value.Year, CType(Owner, Dashboard).Booking_Date_to.Value.Month, CType(Owner, Dashboard).Booking_Date_to.Value.Day)
            Dim filter_finish As String = ""
            ' All three queries share this sort, so rows appear oldest-created first.
            Dim ORsort As String = " ORDER BY [Created] ASC"

            ' Room rows for the whole project are fetched once into Dtset_S_V2. Each booking's
            ' rooms are then picked in memory with Select instead of a query per booking.
            Call OpenSV2("SELECT * FROM [Qry_Venue_Load_Records_Room] WHERE [Venue_Project_id] = " & Venue_Booking_Project_Id & ";")

            ' Opens the administrator setup table that LRow4 filters below to turn
            ' Administrator_id into a name.
            Call OpenSV4("Tbl_Venue_Administrator_Setup")
            If pass1 = 2 Then
                ' The cutoff is today at 00:00:01, so only bookings starting before today pass.
                ' Invariant culture keeps the month first in the # date literal whatever the
                ' machine's regional settings are.
                filter_finish = " AND [Booking_Start] < # " & New Date(Now.Year, Now.Month, Now.Day, 0, 0, 1).ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "#"
            End If
            If pass1 = 1 Or pass1 = 2 Then
                Call OpenSV("SELECT * FROM [Qry_Venue_Load_Records] WHERE [Booking_Type] = 1 AND [Venue_Project_ID] =" & Venue_Booking_Project_Id & filter_finish & ORsort & ";")
                For X = 0 To MaxRowSV
                    Bk = ViewSV("Booking_ID", X)
                    TypeL = ViewSV("Event", X)
                    Room = ""
                    ' Each matching room name is appended after a Carriage_R. For example, rooms A
                    ' and B for one booking give "A", Carriage_R, "B"; a booking with no room rows
                    ' gets an empty Room.
                    For Each row In Dtset_S_V2.Tables(0).Select("Booking_ID= " & Bk)
                        If Len(Room) > 0 Then
                            Room = Room & Carriage_R & Mrow(row, "Room_Name")
                        Else
                            Room = Mrow(row, "Room_Name")
                        End If
                    Next
                    Dim V_Bo_Date As Date = ViewSV("Booking_Start", X)
                    Dim V_Bo_Date5 As String = V_Bo_Date.ToString("yyyyMMddHHmm")
                    Dim V_Bo_Finish_Time As Date = ViewSV("Booking_Finish", X)
                    ' Despite its name, this holds only the finish time in 12-hour form; for
                    ' example, a finish at 14:30 gives "02:30 PM".
                    V_Bo_Start_Finish = V_Bo_Finish_Time.ToString("hh:mm tt")
                    V_ContactSurname = ViewSV("Contact_Surname", X)
                    V_ContactGiven = ViewSV("Contact_Given", X)
                    V_ContactName = ""
                    Adm = ViewSV("Administrator_id", X)
                    ' When no administrator row matches, the array is empty and the Admin column
                    ' stays blank rather than failing.
                    A01Dt = LRow4("Administrator_id=" & Adm)
                    If A01Dt.length > 0 Then
                        V_ContactName = Vrow(A01Dt(0)("Administrator_name"))
                    End If
                    AdminDate = Date_Short_Time(ViewSV("Created", X))
                    Dim booking_Start As Date = ViewSV("Booking_Start", X)
                    BType = "Fixed"
                    Phone = ViewSV("Contact_Phone", X)
                    Mobile = ViewSV("Contact_Mobile", X)
                    Email = ViewSV("Contact_Email", X)
                    ' Fixed bookings show a long date string, which follows the current culture's
                    ' format.
                    textY = booking_Start.ToLongDateString
                    ' Value order maps to column index. The grid's group SMS and email checks read
                    ' 10, 11, 12 and 13, and View_Edit reads the booking id from 14, so changing
                    ' this order breaks those handlers.
                    Call All_Booking_Grid.Rows.Add(AdminDate, textY, V_Bo_Date.ToString("hh:mm tt"), V_Bo_Start_Finish, Room, TypeL, V_ContactGiven & " " & V_ContactSurname, V_ContactName, BType, Phone, Mobile, Email, V_ContactSurname, V_ContactGiven, Bk)
                Next
            End If

            ' Monthly patterns get no date filter, so past and future ones are both listed.
            If pass1 = 3 Then
                Call OpenSV("SELECT * FROM [Qry_Venue_Load_Records] WHERE [Booking_Type] = 2 AND [Venue_Project_ID] =" & Venue_Booking_Project_Id & ORsort & ";")
                For X = 0 To MaxRowSV
                    Dim BookingType As Integer = ViewSV("Booking_Type", X)
                    Bk = ViewSV("Booking_ID", X)
                    TypeL = ViewSV("Event", X)
                    Room = ""
                    For Each row In Dtset_S_V2.Tables(0).Select("Booking_ID= " & Bk)
                        If Len(Room) > 0 Then
                            Room = Room & Carriage_R & Mrow(row, "Room_Name")
                        Else
                            Room = Mrow(row, "Room_Name")
                        End If
                        Dim B_room As Integer = Mrow(row, "Room_ID")
                        If pass1 = 1 Then
                            If pass2 = Mrow(row, "Room_ID") Then
                            End If
                        End If
                    Next
                    Dim V_Bo_Date As Date = ViewSV("Booking_Start", X)
                    Dim V_Bo_Date5 As String = V_Bo_Date.ToString("HHmm")
                    Dim V_Bo_Finish_Time As Date = ViewSV("Booking_Finish", X)
                    V_Bo_Start_Finish = V_Bo_Finish_Time.ToString("hh:mm tt")
                    Dim pattern1 As Integer = ViewSV("Pattern_1", X)
                    Dim pattern2 As Integer = ViewSV("Pattern_2", X)
                    Dim pattern3 As Integer = ViewSV("Pattern_3", X)
                    Dim pattern4 As Integer = ViewSV("Pattern_4", X)
                    Dim pattern5 As Integer = ViewSV("Pattern_5", X)
                    Dim pattern6 As Integer = ViewSV("Pattern_Day", X)
                    Dim WeekGet As String = ""
                    ' Each flag set to 1 adds an ordinal and a comma. For example, flags 1 and 3
                    ' give "1st,3rd,", which the next step trims to "1st,3rd".
                    If pattern1 = 1 Then WeekGet = WeekGet & "1st,"
                    If pattern2 = 1 Then WeekGet = WeekGet & "2nd,"
                    If pattern3 = 1 Then WeekGet = WeekGet & "3rd,"
                    If pattern4 = 1 Then WeekGet = WeekGet & "4th,"
                    If pattern5 = 1 Then WeekGet = WeekGet & "5th,"
                    If Len(WeekGet) > 0 Then
                        ' Removes the last character, which is always the comma added by the final
                        ' matching flag; with no flags set the string stays empty.
                        WeekGet = Left1(WeekGet, Len(WeekGet) - 1)
                    End If
                    Dim daynameGet As String = ""
                    ' Pattern_Day runs from 0 for Sunday to 6 for Saturday. The leading space
                    ' separates the day from the ordinal list, giving for example "1st,3rd Monday
                    ' of every Month". Values outside 0 to 6 leave the day blank.
                    Select Case pattern6
                        Case 0
                            daynameGet = " Sunday"
                        Case 1
                            daynameGet = " Monday"
                        Case 2
                            daynameGet = " Tuesday"
                        Case 3
                            daynameGet = " Wednesday"
                        Case 4
                            daynameGet = " Thursday"
                        Case 5
                            daynameGet = " Friday"
                        Case 6
                            daynameGet = " Saturday"
                    End Select
                    textY = WeekGet & daynameGet & " of every Month"
                    Dim V_Bo_Date1 As Date = ViewSV("Booking_Start", X)
                    Dim V_Bo_Date4 As String = V_Bo_Date1.ToString("yyyyMMddHHmm")
                    Dim V_Bo_Finish1 As Date = ViewSV("Booking_Finish", X)
                    V_Bo_Start_Finish = V_Bo_Finish1.ToString("hh:mm tt")
                    V_ContactSurname = ViewSV("Contact_Surname", X)
                    V_ContactGiven = ViewSV("Contact_Given", X)
                    V_ContactName = ""
                    Adm = ViewSV("Administrator_id", X)
                    A01Dt = LRow4("Administrator_id=" & Adm)
                    If A01Dt.length > 0 Then
                        V_ContactName = Vrow(A01Dt(0)("Administrator_name"))
                    End If

                    AdminDate = Date_Short_Time(ViewSV("Created", X))
                    Dim booking_Start As Date = ViewSV("Booking_Start", X)
                    BType = "Pattern 1"
                    Phone = ViewSV("Contact_Phone", X)
                    Mobile = ViewSV("Contact_Mobile", X)
                    Email = ViewSV("Contact_Email", X)
                    ' Column 2 shows V_Bo_Date, the booking's start time, while column 3 shows the
                    ' finish time computed above.
                    Call All_Booking_Grid.Rows.Add(AdminDate, textY, V_Bo_Date.ToString("hh:mm tt"), V_Bo_Start_Finish, Room, TypeL, V_ContactGiven & " " & V_ContactSurname, V_ContactName, BType, Phone, Mobile, Email, V_ContactSurname, V_ContactGiven, Bk)

                Next
            End If

            ' Week-interval patterns. pass1 5 keeps only those whose Pattern2_Date_Finish is
            ' before today, using the same 00:00:01 cutoff as the fixed-booking filter. pass1 4
            ' clears the filter and lists them all.
            If pass1 = 4 Or pass1 = 5 Then
                If pass1 = 5 Then
                    filter_finish = " AND [Pattern2_Date_Finish] < # " & New Date(Now.Year, Now.Month, Now.Day, 0, 0, 1).ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "#"
                Else
                    filter_finish = ""
                End If
                Call OpenSV("SELECT * FROM [Qry_Venue_Load_Records] WHERE [Booking_Type] = 3 AND [Venue_Project_ID] =" & Venue_Booking_Project_Id & filter_finish & ORsort & ";")
                For X = 0 To MaxRowSV
                    Dim Type1 As Integer = ViewSV("Booking_Type", X)
                    Bk = ViewSV("Booking_ID", X)
                    TypeL = ViewSV("Event", X)
                    Room = ""
                    For Each row In Dtset_S_V2.Tables(0).Select("Booking_ID= " & Bk)
                        If Len(Room) > 0 Then
                            Room = Room & Carriage_R & Mrow(row, "Room_Name")
                        Else
                            Room = Mrow(row, "Room_Name")
                        End If
                        Dim B_room As Integer = Mrow(row, "Room_ID")
                        If pass1 = 1 Then
                            If pass2 = Mrow(row, "Room_ID") Then
                            End If
                        End If
                    Next
                    Dim V_Bo_Date As Date = ViewSV("Booking_Start", X)
                    Dim V_Bo_Date5 As String = V_Bo_Date.ToString("HHmm")
                    Dim V_Bo_Finish_Time As Date = ViewSV("Booking_Finish", X)
                    V_Bo_Start_Finish = V_Bo_Finish_Time.ToString("hh:mm tt")
                    Dim pattern1 As Integer = ViewSV("Pattern2_week", X)
                    Dim pattern2 As Integer = ViewSV("Pattern2_day", X)
                    Dim pattern3 = ViewSV("Pattern2_Date_Start", X)
                    Dim pattern4 = ViewSV("Pattern2_Date_Finish", X)
                    Dim WeekGet As String = ""
                    ' Pattern2_week 0 reads as "Every Week" once combined below, and 1 to 3 read
                    ' as every 2nd, 3rd or 4th week. Other values leave the text blank.
                    Select Case pattern1
                        Case 0
                            WeekGet = "Week"
                        Case 1
                            WeekGet = "2nd Week"
                        Case 2
                            WeekGet = "3rd Week"
                        Case 3
                            WeekGet = "4th Week"
                    End Select
                    Dim daynameGet As String = ""
                    Select Case pattern2
                        Case 0
                            daynameGet = "Sunday"
                        Case 1
                            daynameGet = "Monday"
                        Case 2
                            daynameGet = "Tuesday"
                        Case 3
                            daynameGet = "Wednesday"
                        Case 4
                            daynameGet = "Thursday"
                        Case 5
                            daynameGet = "Friday"
                        Case 6
                            daynameGet = "Saturday"
                    End Select
                    Dim Start1 As String = Common_Dates.Date_Short_Time(pattern3)
                    Dim Finish1 As String = Common_Dates.Date_Short_Time(pattern4)
                    ' Produces two lines, for example "Every 2nd Week on Tuesday", a break, then
                    ' "From <start> to <finish>" formatted by Date_Short_Time.
                    textY = "Every " & WeekGet & " on " & daynameGet & Carriage_R & "From " & Start1 & " to " & Finish1
                    Dim V_Bo_Date1 As Date = ViewSV("Booking_Start", X)
                    Dim V_Bo_Date4 As String = V_Bo_Date1.ToString("yyyyMMddHHmm")
                    Dim V_Bo_Finish1 As Date = ViewSV("Booking_Finish", X)
                    V_Bo_Start_Finish = V_Bo_Finish1.ToString("hh:mm tt")
                    V_ContactSurname = ViewSV("Contact_Surname", X)
                    V_ContactGiven = ViewSV("Contact_Given", X)
                    V_ContactName = ""
                    Adm = ViewSV("Administrator_id", X)
                    A01Dt = LRow4("Administrator_id=" & Adm)
                    If A01Dt.length > 0 Then
                        V_ContactName = Vrow(A01Dt(0)("Administrator_name"))
                    End If
                    AdminDate = Date_Short_Time(ViewSV("Created", X))
                    Dim booking_Start As Date = ViewSV("Booking_Start", X)
                    BType = "Pattern 2"
                    Phone = ViewSV("Contact_Phone", X)
                    Mobile = ViewSV("Contact_Mobile", X)
                    Email = ViewSV("Contact_Email", X)
                    Call All_Booking_Grid.Rows.Add(AdminDate, textY, V_Bo_Date.ToString("hh:mm tt"), V_Bo_Start_Finish, Room, TypeL, V_ContactGiven & " " & V_ContactSurname, V_ContactName, BType, Phone, Mobile, Email, V_ContactSurname, V_ContactGiven, Bk)
                Next
            End If
            ' Rows grow to fit the wrapped multi-line room and pattern text.
            All_Booking_Grid.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
            All_Booking_Grid.Focus()
            Call CursorFree()
        Catch ex As Exception
            textY = ""
            ' textY is cleared and passed to err together with a title naming this screen; the
            ' error ends the load part-way.
            Call err("Dashboard Venue Global specific Records", ex, textY, 0)
        End Try
    End Sub
    Private Sub Dashboard_Venue_Booking_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' loaded guards against refilling the grid if Shown fires again.
        If loaded = 0 Then
            loaded = -1
            Call load_Records()
        End If
    End Sub
    Private Sub Booking_Grid_CellContentClick(sender As Object, e As DataGridViewCellEventArgs)
    End Sub
    Private Sub btn_group_sms_Click(sender As Object, e As EventArgs) Handles btn_group_sms.Click
        Dim go As Integer
        ' go becomes -1 if at least one row has a mobile (column 10), a surname (12) and a given
        ' name (13). Len treats an empty cell value as length 0, so blank cells count as missing.
        For X = 0 To All_Booking_Grid.Rows.Count - 1
            If Len(All_Booking_Grid(10, X).Value) > 0 AndAlso Len(All_Booking_Grid(12, X).Value) > 0 AndAlso Len(All_Booking_Grid(13, X).Value) > 0 Then
                go = -1
            End If
        Next
        ' Sms_Mode is set to 8 whether or not the dialog opens.
        Sms_Mode = 8
        If go = 0 Then
            MsgBox("Unable to open the SMS program because you have no bookings loaded that have both a Contact Mobile number and a Contact Given name with a Contact Surname." & Carriage_R_D & "To send SMS's you must have a Contact Mobile number, Contact Surname and Contact Given name added to a booking.", vbOKOnly + vbInformation, Pc)
        Else
            ' Opened modally with this form as owner, so this handler waits until the SMS dialog
            ' closes.
            C_Flexible_Sms_Control.ShowDialog(Me)
        End If
    End Sub
    Private Sub btn_group_email_Click(sender As Object, e As EventArgs) Handles btn_group_email.Click
        Dim go As Integer
        For X = 0 To All_Booking_Grid.Rows.Count - 1
            ' Same test as the SMS button, but column 11, the email address, replaces the mobile
            ' number.
            If Len(All_Booking_Grid(11, X).Value) > 0 AndAlso Len(All_Booking_Grid(12, X).Value) > 0 AndAlso Len(All_Booking_Grid(13, X).Value) > 0 Then
                go = -1
            End If
        Next
        Email_Mode = 8
        If go = 0 Then
            MsgBox("Unable to open the email program because you have no bookings loaded that have both a Contact Email address and a Contact Given name with a Contact Surname." & Carriage_R_D & "To send emails you must have an email address, Contact Surname and Contact Given name added to a booking.", vbOKOnly + vbInformation, Pc)
        Else
            C_Flexible_Email_Control.ShowDialog(Me)
        End If
    End Sub
    Private Sub All_Booking_Grid_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles All_Booking_Grid.CellContentClick
    End Sub
    Private Sub All_Booking_Grid_DoubleClick(sender As Object, e As EventArgs) Handles All_Booking_Grid.DoubleClick
        ' Double-clicking goes through the View_Edit button, so both paths share one set of
        ' checks.
        View_Edit.PerformClick()
    End Sub
    Private Sub View_Edit_Click(sender As Object, e As EventArgs) Handles View_Edit.Click
        ' An empty grid does nothing and shows no message.
        If All_Booking_Grid.Rows.Count > 0 Then
            If All_Booking_Grid.CurrentRow.Index > -1 Then
                ' pass1 and pass2 hold this dashboard's filter, and Make_Booking overwrites them.
                ' They are put back once the dialog closes because load_Records reads pass1 to choose
                ' which bookings to list.
                Dim sourcepass1 = pass1
                Dim sourcepass2 = pass2
                ' Make_Booking receives the booking id from column 14 in pass1 and the project id
                ' in pass2.
                pass1 = All_Booking_Grid.Rows(All_Booking_Grid.CurrentRow.Index).Cells(14).Value
                ' pass10 is cleared first, so only a -1 written during the dialog causes the
                ' reload below.
                pass10 = 0
                pass2 = Venue_Booking_Project_Id
                Make_Booking.ShowDialog(Me)
                pass1 = sourcepass1
                pass2 = sourcepass2
                ' pass9 is set to -1 before reloading, and the reload uses the pass1 filter
                ' already restored above.
                If pass10 = -1 Then
                    pass9 = -1
                    Call load_Records()
                End If
            Else
                ' Shown only when rows exist but no row is current.
                MsgBox("Please Select which booking that you wish to open first", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Pc)
            End If
        End If
    End Sub
End Class
