''' <summary>
''' A pre-run form for venue reports that gathers filters and leaves them in shared Pass variables
''' before closing. On load, it shows the date panel and the day-of-week option according to
''' Selected_report_To_run. It also fills the venue project combo and restores the last saved
''' project. Choosing a project refills the administrator, event and room lists and checks every
''' room. Process turns the choices into SQL fragments held in PassA, PassB and PassF, and sets
''' Pass1 to 0, while Cancel sets Pass1 to -1. Find People runs a person dialog and copies that
''' person's names into the contact boxes.
''' </summary>
Public Class All_Venue_Pre_Flight
    ''' <summary>
    ''' Set on load to -1 when Pass5 arrived as -1, which hides the reminder checkbox. Process then
    ''' writes -1 to Venue_Alert_Reminder instead of reading the hidden checkbox.
    ''' </summary>
    Dim Alert_Hidden As Integer

    Public Sub New()
        ' Common_Scaling is called once before and once after InitializeComponent, so
        ' InitializeComponent must stay between the two calls.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub btn_Help_Click(sender As Object, e As EventArgs) Handles btn_Help.Click
        ' The form's Tag is the key handed to the help loader, both here and on KeyDown.
        Help_Setup.LoadHelpButton(Me.Tag)
    End Sub

    Private Sub Venue_Pre_Flight_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Every key press on the form is forwarded together with the Tag, and Help_Setup decides
        ' what to do with it.
        Help_Setup.LoadHelpKey(e, Me.Tag)
    End Sub

    Private Sub Venue_Pre_Flight_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Show the date filter only for the report that uses it.
        If Selected_report_To_run = 1307 Then
            Date_panel.Visible = True
        Else
            Date_panel.Visible = False
        End If

        ' These three reports are the ones whose sort in Process can switch to pattern day and
        ' start time.
        If Selected_report_To_run = 1308 Or Selected_report_To_run = 1310 Or Selected_report_To_run = 1311 Then
            Day_of_Week.Visible = True
        Else
            Day_of_Week.Visible = False
        End If

        ' Pass5 is read here as input, before Process overwrites it with the event full-match
        ' flag.
        If Pass5 = -1 Then
            Alert_Hidden = -1
            Alert_Reminder.Visible = False
        Else
            Alert_Hidden = 0
            Alert_Reminder.Visible = True
        End If

        Change_To_Arial_10_Font(Room_list)

        'setting up the venue combobox
        Call OpenSV("Qry_Venue_Load_Project")
        ' MaxRowSV is the last row index, so a result with no rows (-1) makes the loop run zero
        ' times.
        For loopc = 0 To MaxRowSV
            ComboBuild(Venue_Project, ViewSV("Venue_project_Name", loopc), ViewSV("Venue_project_id", loopc))
        Next loopc

        If Venue_Project.Items.Count > 0 Then
            ' Slot 1 is the same slot that SelectedIndexChanged saves to. A restore is only
            ' attempted when there is at least one project.
            Project_Listbox_Postion.Retrieve_Project_Position(1, Venue_Project)
        End If

    End Sub

    Private Sub btn_Process_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Process.Click
        Dim X As Integer
        Dim Xyz As Integer
        Dim ViewedProject As Integer
        Dim RoomX As String
        Dim Admin_List As String
        Dim Event_String As String
        Dim FullMatch As Integer
        Dim BookingTypeCreate As String
        Dim check_This As DateTime
        Dim Date_To_Text As String
        Dim Sort_load As String
        Dim Day_selected As Integer
        Dim Visit_Sort_User As String

        ' At least one room must be checked; otherwise nothing is passed and the form stays open.
        If Room_list.CheckedItems.Count = 0 Then
            MsgBox("Before Running a Report you need to first choose the Room(s) you wish to load.", vbInformation, Pc)
        Else

            ViewedProject = ComboItemD(Venue_Project, -1)

            'Create the RoomX for the List Box or States for the Rooms
            Xyz = 0
            RoomX = ""
            Day_selected = 0
            ' Builds an OR chain of the checked room ids and sets Day_selected to -1 if any room
            ' is left unchecked. For example, if rooms 4, 7 and 9 are listed and 7 is unchecked,
            ' the result is "Room_ID = 4 OR Room_ID = 9" with Day_selected -1.
            For X = 0 To Room_list.Items.Count - 1
                If Room_list.GetItemChecked(X) = True Then
                    If Xyz = 0 Then
                        Xyz = -1
                        RoomX = RoomX + "Room_ID = " & ListItemD(Room_list, X)
                    Else
                        RoomX = RoomX + " OR Room_ID = " & ListItemD(Room_list, X)
                    End If
                Else
                    Day_selected = -1
                End If
            Next X

            ' When every room is checked, no room filter is produced at all; a partial selection
            ' is wrapped as " AND (...)" so it can be appended to a WHERE clause.
            If Day_selected = -1 Then
                RoomX = " AND (" + RoomX + ")"
            Else
                RoomX = ""
            End If

            ' Index 0 is "All Administrators", and its selection handler resets it to -1, so only
            ' a real administrator adds a filter.
            If Administrator_List.SelectedIndex > 0 Then
                Admin_List = " AND [Administrator_ID]= " & ComboItemD(Administrator_List, -1)
            Else
                Admin_List = ""
            End If

            ' The event text is trimmed and upper-cased. FullMatch is only assigned when text is
            ' present, so otherwise it keeps its default of 0.
            If Len(Trim(Event_List.Text)) > 0 Then
                Event_String = UCase(Trim(Event_List.Text))
                If event_F_match.Checked = True Then
                    FullMatch = -1
                Else
                    FullMatch = 0
                End If
            Else
                Event_String = ""
            End If

            BookingTypeCreate = ""
            ' The cutoff is 00:00:01 today, written month-first with the invariant culture inside
            ' # delimiters as a date literal. Report 1309 keeps type 1 bookings that ended before
            ' today.
            If Selected_report_To_run = 1309 Then
                'Populate the first date
                check_This = New DateTime(Now.Year, Now.Month, Now.Day, 0, 0, 1)
                Date_To_Text = check_This.ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
                BookingTypeCreate = " AND [Booking_Type] = 1 AND [Booking1_Date_To] < #" & Date_To_Text & "#"
            End If

            ' Report 1311 applies the same cutoff to type 3 bookings, using Pattern2_Date_Finish
            ' instead.
            If Selected_report_To_run = 1311 Then
                'Populate the first date
                check_This = New DateTime(Now.Year, Now.Month, Now.Day, 0, 0, 1)
                Date_To_Text = check_This.ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
                BookingTypeCreate = " AND [Booking_Type] = 3 AND [Pattern2_Date_Finish] < #" & Date_To_Text & "#"
            End If

            If Selected_report_To_run = 1308 Or Selected_report_To_run = 1310 Or Selected_report_To_run = 1311 Then
                If Day_of_Week.Checked = False Then
                    If load_Ascending.Checked = True Then
                        Sort_load = " ORDER BY [Created] ASC"
                    Else
                        Sort_load = " ORDER BY [Created] DESC"
                    End If
                Else
                    If load_Ascending.Checked = True Then
                        ' Times are sorted as four-digit text, so 09:30 becomes "0930" and sorts
                        ' before "1400". In the descending branch, only Pattern_Day is reversed
                        ' and times within a day stay ascending.
                        Sort_load = " ORDER BY [Pattern_Day],Format([Booking_Start],""HHmm"")"
                    Else
                        Sort_load = " ORDER BY [Pattern_Day] DESC,Format([Booking_Start],""HHmm"")"
                    End If
                End If
            ElseIf Selected_report_To_run = 1307 Then
                If load_Ascending.Checked = True Then
                    Sort_load = " ORDER BY [Booking_Start] ASC"
                Else
                    Sort_load = " ORDER BY [Booking_Start] DESC"
                End If
            Else
                If load_Ascending.Checked = True Then
                    Sort_load = " ORDER BY [Created] ASC"
                Else
                    Sort_load = " ORDER BY [Created] DESC"
                End If
            End If

            ' Only report 1307 uses the date window. The bounds are stored in shared variables and
            ' passed through Fix_actual_Dates before being used.
            If Selected_report_To_run = 1307 Then
                If Date_Filter.Checked = True Then
                    Visit_Report_lower_Date = Date_From.Value
                    Visit_Report_Upper_Date = Date_To.Value
                    Call Fix_actual_Dates(Visit_Report_lower_Date, Visit_Report_Upper_Date)
                    ' The lower bound starts at 00:00:00 and the upper bound ends at 23:59:59, so
                    ' both end days are included in full.
                    Visit_Sort_User = " AND (Booking_Start >=#" & Visit_Report_lower_Date & " 00:00:00# AND Booking_Start <= #" & Visit_Report_Upper_Date & " 23:59:59 #) "
                Else
                    Visit_Sort_User = ""
                End If
            Else
                Visit_Sort_User = ""
            End If

            ' These reports read Qry_Venue_Load_Records2. The others read Qry_Venue_Load_Records
            ' without the date window, which is empty for them anyway. For example, project 12,
            ' administrator 3 and report 1309 give "... WHERE [Venue_Project_ID] =12 AND
            ' [Administrator_ID]= 3 AND [Booking_Type] = 1 AND [Booking1_Date_To] < #...# ORDER BY
            ' [Created] ASC;".
            If Selected_report_To_run = 1306 Or Selected_report_To_run = 1307 Or Selected_report_To_run = 1308 Or Selected_report_To_run = 1309 Or Selected_report_To_run = 1310 Or Selected_report_To_run = 1311 Or Selected_report_To_run = 1315 Or Selected_report_To_run = 1316 Then
                PassA = "SELECT * FROM [Qry_Venue_Load_Records2] WHERE [Venue_Project_ID] =" & ViewedProject & Admin_List & BookingTypeCreate & Visit_Sort_User & Sort_load & ";"
            Else
                PassA = "SELECT * FROM [Qry_Venue_Load_Records] WHERE [Venue_Project_ID] =" & ViewedProject & Admin_List & BookingTypeCreate & Sort_load & ";"
            End If
            ' The room filter is not part of PassA; it travels separately in PassB.
            PassB = RoomX
            Pass4 = ViewedProject
            Pass5 = FullMatch
            PassC = Event_String
            Passj = UCase(Trim(Contact_Surname.Text))
            PassK = UCase(Trim(Contact_Given.Text))
            PassF = "SELECT * FROM [Qry_Venue_Load_Records_Room] WHERE [Venue_Project_id] = " & ViewedProject & ";"
            PassG = ComboDesc(Venue_Project, -1)
            ' Despite its name, this is the partial-room flag from the room loop: -1 when any room
            ' is unchecked.
            Pass7 = Day_selected
            ' A value of 0 marks a confirmed run, in contrast with the -1 set by Cancel.
            Pass1 = 0
            If Alert_Hidden = 0 Then
                Venue_Alert_Reminder = Alert_Reminder.Checked
            Else
                Venue_Alert_Reminder = -1
            End If

            Me.Close()
        End If

    End Sub

    Private Sub btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click
        Pass1 = -1
        Me.Close()
    End Sub

    Private Sub Label2_Click(sender As Object, e As EventArgs) Handles Label2.Click

    End Sub

    Private Sub Venue_Project_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Venue_Project.SelectedIndexChanged
        Dim X As Integer
        Dim Day_setup As Integer
        ' A selection of -1 only disables Process and leaves the dependent lists as they were.
        If Venue_Project.SelectedIndex > -1 Then
            'Create the Venue_List ID
            Day_setup = ComboItemD(Venue_Project, -1)

            'Administrator List
            Administrator_List.Items.Clear()
            ' The "All Administrators" entry is added first, so real administrators start at index
            ' 1, which the Process test relies on.
            Administrator_List.Items.Add("All Administrators")
            Call OpenSV("SELECT * FROM [Qry_Venue_Load_Administrator] WHERE [Venue_Project_Id]=" & Day_setup & ";")
            For Loopc = 0 To MaxRowSV
                ComboBuild(Administrator_List, ViewSV("Administrator_Name", Loopc), ViewSV("Administrator_Id", Loopc))
            Next Loopc

            Event_List.Items.Clear()
            'setting up the event combobox
            Call OpenSV("SELECT * FROM [Qry_Venue_Load_Event] WHERE [Venue_Project_Id]=" & Day_setup & ";")
            For Loopc = 0 To MaxRowSV
                ComboBuild(Event_List, ViewSV("Event_Name", Loopc), ViewSV("Event_Id", Loopc))
            Next Loopc

            'Room_List
            Room_list.Items.Clear()
            Call OpenSV("SELECT * FROM [qry_Venue_Load_Room] WHERE [Venue_Project_Id]=" & Day_setup & ";")
            For X = 0 To MaxRowSV
                ListBuild(Room_list, ViewSV("Room_Name", X), ViewSV("Room_Id", X))
            Next X

            'Selecting all Rooms.
            For X = 0 To Room_list.Items.Count - 1
                ' Every room starts checked, so RoomX stays empty unless the user unchecks one.
                Room_list.SetItemChecked(X, True)
            Next X

            'Save the last combobox choice
            Project_Listbox_Postion.Save_Project_Position(1, Venue_Project)
        Else
            ' Process is disabled whenever no project is selected.
            btn_Process.Enabled = False
        End If

    End Sub

    Private Sub event_P_Match_CheckedChanged(sender As Object, e As EventArgs) Handles event_P_Match.CheckedChanged

    End Sub

    Private Sub Alert_Reminder_CheckedChanged(sender As Object, e As EventArgs) Handles Alert_Reminder.CheckedChanged

    End Sub

    Private Sub Date_Filter_CheckedChanged(sender As Object, e As EventArgs) Handles Date_Filter.CheckedChanged
        ' The pickers are enabled only while the filter is checked, which matches Process reading
        ' them only in that case.
        If Date_Filter.Checked = True Then
            Date_From.Enabled = True
            Date_To.Enabled = True
            Label6.Enabled = True
        Else
            Date_From.Enabled = False
            Date_To.Enabled = False
            Label6.Enabled = False
        End If
    End Sub

    Private Sub Administrator_List_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Administrator_List.SelectedIndexChanged
        ' Choosing "All Administrators" clears the selection to -1. Setting SelectedIndex raises
        ' this handler again with -1, which does nothing.
        If Administrator_List.SelectedIndex = 0 Then
            Administrator_List.SelectedIndex = -1
        End If
    End Sub

    Private Sub Label6_Click(sender As Object, e As EventArgs) Handles Label6.Click

    End Sub

    Private Sub Date_To_ValueChanged(sender As Object, e As EventArgs) Handles Date_To.ValueChanged

    End Sub

    Private Sub Date_From_ValueChanged(sender As Object, e As EventArgs) Handles Date_From.ValueChanged

    End Sub

    Private Sub Btn_Find_People_Click(sender As Object, e As EventArgs) Handles Btn_Find_People.Click
        Dim Surname_Result As String
        Dim Hidden_Result As Integer
        ' Pass3 is reset before the dialog, and a value of -1 afterwards means no person was
        ' chosen. Pass1 is then read as the person id, the same variable that Process and Cancel
        ' later set to 0 or -1.
        Pass3 = 0
        Make_Booking_Add_Person.ShowDialog()
        If Pass3 = -1 Then
            Exit Sub
        End If

        'Registry_Connect_People
        Call OpenSV("SELECT * FROM [Qry_Registry_Connect_People_Details] WHERE [person_ID]=" & Trim(Str(Pass1)) & ";")
        ' When no row is found, both contact boxes are left unchanged.
        If MaxRowSV = -1 Then
            Exit Sub
        End If

        'Provide the contact's Given and Full name in the booking.
        Try
            ' If the Name column cannot be read, the given name box is cleared.
            Contact_Given.Text = Dtset_S_V.Tables("QRY_1").Rows(0).Item("Name")
        Catch ex As Exception
            Contact_Given.Text = ""
        End Try

        'Retrieve the Surnames for checking the other_Surname field and the Surname Hidden level.
        '===================================================================================

        Surname_Result = ViewSV("Other_surname", 0)
        ' Both values come from row 0, the only row read.
        Hidden_Result = ViewSV("Surname_hidden", 0)

        'If the registry surname has been hidden then load the other_surname instead of the surname.
        '==========================================================================================

        If Len(Surname_Result) > 0 And Hidden_Result = 0 Then
            ' Other_surname is used only when it is non-empty and Surname_hidden is 0; an empty
            ' value or any nonzero hidden flag falls back to Surname.
            Contact_Surname.Text = Surname_Result
        Else
            Contact_Surname.Text = ViewSV("Surname", 0)
        End If
    End Sub

End Class
