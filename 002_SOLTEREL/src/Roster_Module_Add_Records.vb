''' <summary>
''' Adds a person to the roster build for the current date, optionally under the current team, and
''' redraws the selected-people and selected-team list boxes from the stored build. build_person
''' runs three Yes/No checks first: availability and duty clashes, status flags, and people who must
''' not be on the same day. It writes to tbl_roster_build only when all three return 0, and each
''' check returns -1 on a No answer or on an error. These routines share result sets that OpenSV,
''' OpenSV2 and OpenSE open and that are read by row index, so each open replaces what an earlier
''' call left behind. Each Roster_Surname variant picks a display surname from a different one of
''' these sets. roster_date_position sets the day-of-week and week-of-month globals that the
''' availability check compares against, and the roster date, duty and team ids come from globals
''' too.
''' </summary>
Module Roster_Module_Add_Records

    ''' <summary>
    ''' Reads row x of the set opened by OpenSV. When Roster_surnames is -1 and the row's
    ''' surname_hidden is 0, a non-empty other_surname wins over surname; in every other case
    ''' surname is returned.
    ''' </summary>
    Public Function Roster_Surname(ByVal x As Integer) As String
        ' this module puts together the names if individuals in the database 14/11/2011
        If Roster_surnames = -1 And ViewSV("surname_hidden", x) = 0 Then
            Roster_Surname = ViewSV("other_surname", x)
            If Len(ViewSV("other_surname", x)) > 0 Then
                Roster_Surname = ViewSV("other_surname", x)
            Else
                Roster_Surname = ViewSV("surname", x)
            End If
        Else
            Roster_Surname = ViewSV("surname", x)
        End If
    End Function
    ''' <summary>
    ''' Same choice as Roster_Surname, but reads row x of the set read through ViewSV4, so it only
    ''' fits rows that set currently holds.
    ''' </summary>
    Public Function Roster_Surname2(ByVal x As Integer) As String
        ' this module puts together the names if individuals in the database 14/11/2011
        If Roster_surnames = -1 And ViewSV4("surname_hidden", x) = 0 Then
            If Len(ViewSV4("other_surname", x)) > 0 Then
                Roster_Surname2 = ViewSV4("other_surname", x)
            Else
                Roster_Surname2 = ViewSV4("surname", x)
            End If
        Else
            Roster_Surname2 = ViewSV4("surname", x)
        End If
    End Function
    ''' <summary>
    ''' Same choice, reading the set opened by OpenSV2; see_if_allowed_to_connect uses it for the
    ''' conflicting person's row 0.
    ''' </summary>
    Public Function Roster_Surname3(ByVal x As Integer) As String
        ' this module puts together the names if individuals in the database 14/11/2011
        If Roster_surnames = -1 And ViewSV2("surname_hidden", x) = 0 Then
            If Len(ViewSV2("other_surname", x)) > 0 Then
                Roster_Surname3 = ViewSV2("other_surname", x)
            Else
                Roster_Surname3 = ViewSV2("surname", x)
            End If
        Else
            Roster_Surname3 = ViewSV2("surname", x)
        End If
    End Function
    ''' <summary>
    ''' Same choice, reading the set read through ViewSV3.
    ''' </summary>
    Public Function Roster_Surname4(ByVal x As Integer) As String
        ' this module puts together the names if individuals in the database 14/11/2011
        If Roster_surnames = -1 And ViewSV3("surname_hidden", x) = 0 Then
            If Len(ViewSV3("other_surname", x)) > 0 Then
                Roster_Surname4 = ViewSV3("other_surname", x)
            Else
                Roster_Surname4 = ViewSV3("surname", x)
            End If
        Else
            Roster_Surname4 = ViewSV3("surname", x)
        End If
    End Function
    ''' <summary>
    ''' Adds person id to the build for roster_date_id, or, with typ 1, records roster_team_id
    ''' against that person. Nothing is written unless all three checks return 0. roster_today_d is
    ''' the roster date as text for the availability checks, and Project supplies the selected
    ''' project item for the cloud message.
    ''' </summary>
    Public Sub build_person(add_type As Integer, id As Integer, typ As Integer, roster_today_d As String, ByRef selected_people As ListBox, ByRef selected_teams As ListBox, Project As ComboBox)
        Try
            ' Runs for a direct person add (add_type 1) or for any team add (typ 1); other
            ' combinations do nothing.
            If add_type = 1 Or typ = 1 Then
                ' VB And does not short-circuit, so all three checks run and can each show their
                ' prompts even after an earlier one returned -1. Each check reopens the shared SV
                ' set, so nothing read before this line survives it.
                If test_if_person_team_exists(id, roster_today_d) = 0 And check_roster_status(id) = 0 And see_if_allowed_to_connect(id) = 0 Then

                    ' At most one build row is expected per person and date; the code below only
                    ' looks at row 0 of this result.
                    OpenSE("SELECT * FROM [tbl_roster_build] WHERE [date_id] = " & roster_date_id & " AND [Roster_people_id]= " & id & ";")

                    ' MaxRowSE of -1 means no row exists yet, so a fresh row is created with the
                    ' person and date. For team adds it is also created with the team in the first
                    ' slot.
                    If MaxRowSE = -1 Then
                        '' new record
                        AddRowSE()
                        RowDataSE("roster_people_id", id)
                        RowDataSE("date_id", roster_date_id)
                        If typ = 1 Then
                            RowDataSE("team_memory1", roster_team_id)
                        End If
                        UpdateRowSE()
                        SaveSE()
                        ' Only plain person adds redraw the list boxes here; team adds leave the
                        ' redraw to the caller.
                        If typ = 0 Then

                            update_build_list2(selected_people, selected_teams)
                        End If
                    Else

                        ' An existing row only changes for team adds; adding a person who is
                        ' already in the build writes nothing, though the cloud message below is
                        ' still sent.
                        If typ = 1 Then

                            Dim loadteam As Integer = 0

                            Dim rtid As Integer = roster_team_id

                            ' loadteam becomes -1 if the team already sits in any of the five
                            ' slots, which stops it being stored twice.
                            If ViewSE("team_memory1", 0) = rtid Then loadteam = -1
                            If ViewSE("team_memory2", 0) = rtid Then loadteam = -1
                            If ViewSE("team_memory3", 0) = rtid Then loadteam = -1
                            If ViewSE("team_memory4", 0) = rtid Then loadteam = -1
                            If ViewSE("team_memory5", 0) = rtid Then loadteam = -1

                            ' The team goes into the first slot holding 0, and loadteam = -1 then
                            ' blocks the later slots. For example, with slots 7,0,3,0,0 and team
                            ' 9, slot 2 becomes 9 and slots 4 and 5 stay 0. With all five slots
                            ' filled by other teams, the team is not recorded.
                            If ViewSE("team_memory1", 0) = 0 And loadteam = 0 Then
                                EditSE("team_memory1", 0, rtid)
                                SaveSE()
                                loadteam = -1
                            End If
                            If ViewSE("team_memory2", 0) = 0 And loadteam = 0 Then
                                EditSE("team_memory2", 0, rtid)
                                SaveSE()
                                loadteam = -1
                            End If
                            If ViewSE("team_memory3", 0) = 0 And loadteam = 0 Then
                                EditSE("team_memory3", 0, rtid)
                                SaveSE()
                                loadteam = -1
                            End If
                            If ViewSE("team_memory4", 0) = 0 And loadteam = 0 Then
                                EditSE("team_memory4", 0, rtid)
                                SaveSE()
                                loadteam = -1
                            End If
                            If ViewSE("team_memory5", 0) = 0 And loadteam = 0 Then
                                EditSE("team_memory5", 0, rtid)
                                SaveSE()
                                loadteam = -1
                            End If
                        End If
                    End If
                    ' Sends the change as fields joined by the ☺ character: the prefix 13, typ,
                    ' person id, team id, the selected project item and the date id. It is sent
                    ' whenever all checks passed, whether or not a row changed.
                    If Cloud_Active = True Then Create_Cloud_Roster_Record_Update("13☺" & typ & "☺" & id & "☺" & roster_team_id & "☺" & ComboItemD(Project, Project.SelectedIndex) & "☺" & roster_date_id)

                End If
            End If
        Catch ex As Exception
            ' Any exception is reported through err and the add is abandoned; rows already saved
            ' before the failure stay saved.
            err("Roster Build Person", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Redraws both list boxes for the current roster_date_id and roster_Duty_Id. Comments come
    ''' first, then one line per person in the build, then the distinct teams that any of those
    ''' people carry in their five team slots.
    ''' </summary>
    Public Sub update_build_list2(ByRef selected_people As System.Windows.Forms.ListBox, ByRef selected_teams As System.Windows.Forms.ListBox)
        Dim search_list As String
        Dim team_number As Integer
        Dim name As String
        Dim team_exists As Integer
        Dim found As Integer
        Try
            Dim team_memory(4) As Integer
            ' team_list starts with indexes 0 to 10 and the scans run to team_number inclusive, so
            ' it grows whenever team_number passes its last index.
            Dim team_list(10) As Integer
            ' Both boxes are cleared up front, so a failure part way leaves them partly filled
            ' rather than showing stale entries.
            selected_people.Items.Clear()
            selected_teams.Items.Clear()
            search_list = ""
            ' Comment rows are listed with id 0 so they can be told apart from people, who are
            ' listed with their roster_people_id.
            OpenSV("SELECT * FROM [tbl_roster_comment] WHERE [date_id]=" & roster_date_id & " AND [duty_id] = " & roster_Duty_Id & ";")
            For x = 0 To MaxRowSV
                ListBuild(selected_people, ViewSV("comment", x), 0)
            Next
            OpenSV("SELECT * FROM [qry_roster_load_build] WHERE [date_id]=" & roster_date_id & " AND [duty_id] = " & roster_Duty_Id & ";")
            team_number = 0
            For x = 0 To MaxRowSV
                ' The display name is the chosen surname, a space and the given name from the same
                ' SV row, with " + Family" appended when add_family is 1.
                name = (Roster_Surname(x) & " " & Given_Name("QRY_1", x, Dtset_S_V))
                If ViewSV("add_family", x) = 1 Then name = name & " + Family"
                ListBuild(selected_people, name, ViewSV("roster_people_id", x))
                team_memory(0) = ViewSV("team_memory1", x)
                team_memory(1) = ViewSV("team_memory2", x)
                team_memory(2) = ViewSV("team_memory3", x)
                team_memory(3) = ViewSV("team_memory4", x)
                team_memory(4) = ViewSV("team_memory5", x)
                ' Collects each positive team id once, in first-seen order; slots holding 0 are
                ' empty and are skipped.
                For list_team_member = 0 To 4
                    If team_memory(list_team_member) > 0 Then
                        team_exists = 0
                        ' The scan includes index team_number, which is still 0 and never equals a
                        ' positive id, so it cannot cause a false match.
                        For team_list_test = 0 To team_number
                            If team_list(team_list_test) = team_memory(list_team_member) Then
                                team_exists = -1
                            End If
                        Next
                        ' A new id goes into the next free index and the count moves on; the
                        ' arrays above start with indexes 0 to 4 and 0 to 10.
                        If team_exists = 0 Then
                            team_list(team_number) = team_memory(list_team_member)
                            team_number = team_number + 1
                            If team_number > UBound(team_list) Then ReDim Preserve team_list(team_number)
                        End If
                    End If
                Next
            Next
            ' Builds an OR filter from the collected ids. For example, teams 4 and 9 give
            ' "[Team_id]=4 OR [Team_id]=9". The trailing unused index holds 0 and is skipped by
            ' the > 0 test. found starts at 0 as an Integer default.
            If team_number > 0 Then
                For x = 0 To team_number
                    If team_list(x) > 0 Then
                        If found = 0 Then
                            search_list = "[Team_id]=" & team_list(x)
                            found = 1
                        Else
                            search_list = search_list & " OR [Team_id]=" & team_list(x)
                        End If
                    End If
                Next
                ' team_number > 0 guarantees at least one positive id, so search_list is never
                ' empty here. Teams are listed in the order the query returns them, not in the
                ' order collected.
                OpenSV("SELECT * FROM [qry_roster_load_team] WHERE " & search_list & ";")
                For x = 0 To MaxRowSV
                    ' display the team names
                    ListBuild(selected_teams, ViewSV("team", x), ViewSV("team_id", x))
                Next
            End If
        Catch ex As Exception
            err("Roster Update Build 2", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Returns -1 when the person must not be added because someone they are marked as not to be
    ''' connected with is already on a duty that day and the user answers No. Otherwise it returns
    ''' 0.
    ''' </summary>
    Public Function see_if_allowed_to_connect(id As Integer) As Integer
        Try
            ' With roster_analysis off the check is skipped and the person is allowed.
            If roster_analysis = True Then
                OpenSV("SELECT * FROM [tbl_roster_not_connected] WHERE [roster_people_id] = " & id & ";")
                Dim date1 As String
                date1 = Common_Dates.DB_Date_Format(roster_date_actual)
                Dim d As String
                ' The date is formatted by DB_Date_Format and wrapped in # as a date literal, so
                ' it must match the database's date literal layout.
                d = " AND [Date1] = #" & date1 & "#"
                Dim person_id As Integer
                For x = 0 To MaxRowSV
                    person_id = ViewSV("not_to_be_connected", x)
                    ' Each partner listed for this person is looked up on the roster date; the
                    ' inner lookup uses the SV2 set so the outer SV rows stay readable through the
                    ' loop.
                    OpenSV2("SELECT * FROM [qry_roster_not_allowed] WHERE [Roster_people_id]=" & person_id & d & ";")
                    If MaxRowSV2 > -1 Then
                        ' The message names the partner from row 0 of SV2. The first partner found
                        ' on that day settles the result, so later partners are never asked about.
                        x = MsgBox(Roster_Name & " association is set so that they are not to be on when " & Given_Name("QRY_1", 0, Dtset_S_V2) & " " & Roster_Surname3(0) & " is on a duty on the same day." & Carriage_R_D & "Do you wish to continue to add this person?", vbQuestion + vbYesNo, pc)
                        If x = vbNo Then
                            see_if_allowed_to_connect = -1
                            Exit Function
                        Else
                            see_if_allowed_to_connect = 0
                            Exit Function
                        End If
                    End If
                Next
            End If
            see_if_allowed_to_connect = 0
        Catch ex As Exception
            err("Roster see_if_allowed_to_connect ", ex, "", 0)
            ' Errors return -1, which blocks the add in build_person.
            see_if_allowed_to_connect = -1
        End Try
    End Function

    ''' <summary>
    ''' Warns about status flags on the person's row 0 in qry_roster_check_status. Each flag raised
    ''' gets its own prompt, and the first No returns -1. Answering Yes moves on to the next flag,
    ''' so one person can produce several prompts.
    ''' </summary>
    Public Function check_roster_status(ByVal id As Integer) As Integer
        Try
            Dim x As Integer
            If roster_analysis = True Then

                OpenSV("SELECT * FROM [qry_roster_check_status] WHERE [Roster_people_id]=" & id & ";")
                ' No matching row means no flags to warn about, and the result is 0.
                If MaxRowSV > -1 Then
                    If ViewSV("Decease", 0) = 1 Then
                        x = MsgBox(Roster_Surname(0) & " " & Given_Name("QRY_1", 0, Dtset_S_V) & " is recorded as being Deceased within Pastoral Care." & Carriage_R_D & "Do you wish to continue to add this person?", vbQuestion + vbYesNo, pc)
                        If x = vbNo Then
                            check_roster_status = -1
                            Exit Function
                        End If
                    End If
                    If ViewSV("contact", 0) = 1 Then
                        x = MsgBox(Roster_Surname(0) & " " & Given_Name("QRY_1", 0, Dtset_S_V) & " is recorded as being a Contact within Pastoral Care." & Carriage_R_D & "Do you wish to continue to add this person?", vbQuestion + vbYesNo, pc)
                        If x = vbNo Then
                            check_roster_status = -1
                            Exit Function
                        End If
                    End If
                    If ViewSV("prospect", 0) = 1 Then
                        x = MsgBox(Roster_Surname(0) & " " & Given_Name("QRY_1", 0, Dtset_S_V) & " is recorded as being a Prospect within Pastoral Care." & Carriage_R_D & "Do you wish to continue to add this person?", vbQuestion + vbYesNo, pc)
                        If x = vbNo Then
                            check_roster_status = -1
                            Exit Function
                        End If
                    End If
                    If ViewSV("Archive", 0) = 1 Then
                        x = MsgBox(Roster_Surname(0) & " " & Given_Name("QRY_1", 0, Dtset_S_V) & " is recorded as having their individual status set to Archive within Pastoral Care." & Carriage_R_D & "Do you wish to continue to add this person?", vbQuestion + vbYesNo, pc)
                        If x = vbNo Then
                            check_roster_status = -1
                            Exit Function
                        End If
                    End If
                    ' Condition 2 is reported as a family Prospect status and 3 as a family
                    ' Archive status; other values give no prompt.
                    If ViewSV("Condition", 0) = 2 Then
                        x = MsgBox(Roster_Surname(0) & " " & Given_Name("QRY_1", 0, Dtset_S_V) & " is recorded as having their family status set to Prospect within Pastoral Care." & Carriage_R_D & "Do you wish to continue to add this person?", vbQuestion + vbYesNo, pc)
                        If x = vbNo Then
                            check_roster_status = -1
                            Exit Function
                        End If
                    End If
                    If ViewSV("Condition", 0) = 3 Then
                        x = MsgBox(Roster_Surname(0) & " " & Given_Name("QRY_1", 0, Dtset_S_V) & " is recorded as having their family status set to Archive within Pastoral Care." & Carriage_R_D & "Do you wish to continue to add this person?", vbQuestion + vbYesNo, pc)
                        If x = vbNo Then
                            check_roster_status = -1
                            Exit Function
                        End If
                    End If
                End If
            End If
            check_roster_status = 0
        Catch ex As Exception
            err("Roster check_roster_status", ex, "", 0)
            check_roster_status = -1
        End Try
    End Function
    ''' <summary>
    ''' Returns -1 if the person's roster row is gone, or if the user answers No to any availability
    ''' warning. It returns 0 when all tests pass or the user accepts each warning. The monthly test
    ''' compares against roster_day_position and roster_month_position, so roster_date_position must
    ''' have been run for the roster date first.
    ''' </summary>
    Public Function test_if_person_team_exists(ByVal id As Integer, ByVal roster_today_d As String) As Integer
        Dim every_month_pos_1 As Integer, every_month_pos_2 As Integer, every_month_pos_3 As Integer, every_month_pos_4 As Integer, every_month_pos_5 As Integer
        Try
            Dim month_position_string As String
            Dim week_day As String
            Dim week_day_number As Integer
            Dim calc_day_number As Integer
            Dim every_week As Integer
            Dim x As Integer
            '  9/11/2011s
            month_position_string = ""
            week_day = ""
            OpenSV("SELECT * FROM [tbl_roster_people] WHERE [roster_people_id]=" & id & ";")
            ' No row means the person was removed while this screen was open; the add is refused
            ' without asking.
            If MaxRowSV = -1 Then
                x = MsgBox("This person has been removed from the Pastoral Care Roster by another user on the system", vbInformation, pc)
                test_if_person_team_exists = -1
                Exit Function
            ElseIf roster_analysis = True Then
                ' test_for_absence reads through SV2, so row 0 of the people record opened above
                ' is still in SV for the tests below.
                If test_for_absence(id, roster_today_d, Roster_Name) = -1 Then
                    test_if_person_team_exists = -1
                    Exit Function
                End If
                ' testing for the every nth month
                If ViewSV("absent_day", 0) = roster_day_position Then
                    If ViewSV("absent_1st", 0) > 0 And roster_month_position = 1 Then every_month_pos_1 = True
                    If ViewSV("absent_2nd", 0) > 0 And roster_month_position = 2 Then every_month_pos_2 = True
                    If ViewSV("absent_3rd", 0) > 0 And roster_month_position = 3 Then every_month_pos_3 = True
                    If ViewSV("absent_4th", 0) > 0 And roster_month_position = 4 Then every_month_pos_4 = True
                    If ViewSV("absent_5th", 0) > 0 And roster_month_position = 5 Then every_month_pos_5 = True

                    ' Only one position can match, because roster_month_position has a single
                    ' value; that position and the weekday name are shown in the warning.
                    If every_month_pos_1 = True Or every_month_pos_2 = True Or every_month_pos_3 = True Or every_month_pos_4 = True Or every_month_pos_5 = True Then
                        week_day_number = ViewSV("absent_day", 0)
                        If week_day_number = 0 Then week_day = "Sunday"
                        If week_day_number = 1 Then week_day = "Monday"
                        If week_day_number = 2 Then week_day = "Tuesday"
                        If week_day_number = 3 Then week_day = "Wednesday"
                        If week_day_number = 4 Then week_day = "Thursday"
                        If week_day_number = 5 Then week_day = "Friday"
                        If week_day_number = 6 Then week_day = "Saturday"
                        If every_month_pos_1 = True Then month_position_string = "1st"
                        If every_month_pos_2 = True Then month_position_string = "2nd"
                        If every_month_pos_3 = True Then month_position_string = "3rd"
                        If every_month_pos_4 = True Then month_position_string = "4th"
                        If every_month_pos_5 = True Then month_position_string = "5th"

                        x = MsgBox(Roster_Name & " not available for the " & month_position_string & " " & week_day & " of each month." & Carriage_R_D & "Do you wish to continue to add this person?", vbQuestion + vbYesNo, pc)
                        If x = vbNo Then
                            test_if_person_team_exists = -1
                            Exit Function
                        End If
                    End If
                End If
                ' test for nth number of week 
                every_week = 0
                ' The repeating-absence pattern applies only when every_start has a value and the
                ' flag for the roster weekday is 1.
                If Len(ViewSV("every_start", 0)) > 0 Then

                    Select Case roster_day_position
                        Case 0 : If ViewSV("every_Sunday", 0) = 1 Then every_week = True
                        Case 1 : If ViewSV("every_monday", 0) = 1 Then every_week = True
                        Case 2 : If ViewSV("every_tuesday", 0) = 1 Then every_week = True
                        Case 3 : If ViewSV("every_wednesday", 0) = 1 Then every_week = True
                        Case 4 : If ViewSV("every_thursday", 0) = 1 Then every_week = True
                        Case 5 : If ViewSV("every_Friday", 0) = 1 Then every_week = True
                        Case 6 : If ViewSV("every_Saturday", 0) = 1 Then every_week = True
                    End Select
                    If every_week = True Then
                        Dim calc_date As Date
                        Dim calc_end As Date
                        Dim calc_next_date As Date
                        Dim calc_check_date As String = roster_today_d
                        calc_date = Common_Dates.Date_Short_Time(ViewSV("every_start", 0))
                        ' Only starts earlier than the roster date are tested. every_week is
                        ' reused as the cycle length in weeks (stored value + 1), and
                        ' calc_day_number is the absence length in days ((every_day + 1) * 7).
                        If DateValue(calc_date) < DateValue(roster_today_d) Then
                            every_week = ViewSV("every_week", 0) + 1
                            calc_day_number = (ViewSV("every_day", 0) + 1) * 7
                            calc_end = DateAdd("d", calc_day_number, calc_date).ToString(Forced_Date_Format)
                            calc_next_date = DateAdd("ww", every_week, calc_date).ToString(Forced_Date_Format)
                            ' Steps the cycle start, end and next start forward a whole cycle at a
                            ' time until the next start passes the roster date. For example, a
                            ' start on day 0 with a 2-week cycle and 7 days away gives end 7 and
                            ' next 14. A roster date on day 16 moves them to 14, 21 and 28, and
                            ' day 16 then falls in the window. Day 10 leaves the end at 7 and
                            ' gives no warning.
                            While DateValue(calc_next_date) <= DateValue(calc_check_date)
                                calc_date = DateAdd("ww", every_week, calc_date).ToString(Forced_Date_Format)
                                calc_end = DateAdd("ww", every_week, calc_end).ToString(Forced_Date_Format)
                                calc_next_date = DateAdd("ww", every_week, calc_next_date).ToString(Forced_Date_Format)
                            End While
                            ' The end day itself counts as away because the comparison is <=.
                            If DateValue(calc_check_date) <= DateValue(calc_end) Then
                                x = MsgBox(Roster_Name & " is not available as they have a pattern set for being away every " & every_week & " weeks for " & calc_day_number & " days." & Carriage_R_D & "Do you wish to continue to add this person?", vbQuestion + vbYesNo, pc)
                                If x = vbNo Then
                                    test_if_person_team_exists = -1
                                    Exit Function
                                End If
                            End If
                        End If
                    End If
                End If

                ' roster_duty_dont is appended as raw SQL after the date test, so it must be empty
                ' or a fragment that fits there.
                If Len(roster_duty_dont) > 0 Then
                    OpenSV("SELECT * FROM [qry_roster_find_not_people_id] WHERE [roster_people_id]=" & id & ";")

                    If MaxRowSV > -1 Then
                        Dim person_id As Integer
                        ' The roster person id is mapped to a person id first, because the duty
                        ' lookup is keyed on person_id.
                        person_id = ViewSV("person_id", 0)
                        Dim date1 As String
                        date1 = Common_Dates.DB_Date_Format(roster_date_actual)
                        OpenSV("SELECT * FROM [qry_roster_find_not] WHERE [person_id]=" & person_id & " AND [date1] = #" & date1 & "# " & roster_duty_dont & ";")
                        x = 0
                        ' With no rows the loop does not run. Otherwise the first duty found is
                        ' shown, and that single answer decides the result.
                        While x <= MaxRowSV

                            x = MsgBox(Roster_Name & " is already doing the '" & Duty_Fix(ViewSV("duty", x)) & "' for the " & ViewSV("roster_project", x) & " roster event on this day." & Carriage_R_D & "Do you wish to continue to add this person?", vbQuestion + vbYesNo, pc)
                            If x = vbNo Then
                                test_if_person_team_exists = -1
                                Exit Function
                            Else
                                test_if_person_team_exists = 0
                                Exit Function
                            End If
                        End While
                    End If

                End If
            End If
            ' Reached when no test refused the person, including when roster_analysis is off.
            test_if_person_team_exists = 0
        Catch ex As Exception
            err("Roster test_if_person_team_exists", ex, "", 0)
            test_if_person_team_exists = -1
        End Try
    End Function
    ''' <summary>
    ''' Checks the person's absence ranges in SV2 against roster_today_d. The first range that
    ''' contains the date prompts, and that answer decides: -1 for No, 0 for Yes. A date inside no
    ''' range returns 0 without asking.
    ''' </summary>
    Public Function test_for_absence(ByVal id As Integer, ByVal roster_today_d As String, ByVal roster_name As String) As Integer
        Try
            Dim absent_to As Date
            Dim absent_from As Date
            Dim calc_date As String
            calc_date = roster_today_d
            OpenSV2("SELECT * FROM [tbl_roster_absence] WHERE [Roster_people_id] = " & id & ";")
            For x = 0 To MaxRowSV2
                absent_from = Common_Dates.Date_Short_Time(ViewSV2("absent_from", x))
                absent_to = Common_Dates.Date_Short_Time(ViewSV2("absent_to", x))
                If Len(absent_from) > 0 And Len(absent_to) > 0 Then
                    ' Both ends are inclusive, and only the date parts are compared, so the first
                    ' and last days of an absence count as away.
                    If DateValue(absent_from) <= DateValue(calc_date) And DateValue(absent_to) >= DateValue(calc_date) Then
                        x = MsgBox(roster_name & " is not available for this duty between " & absent_from.Date & " and " & absent_to.Date & "." & Carriage_R_D & "Do you wish to continue to add this person?", vbQuestion + vbYesNo, pc)
                        If x = vbNo Then
                            test_for_absence = -1
                            Exit Function
                        Else
                            test_for_absence = 0
                            Exit Function
                        End If
                    End If
                End If
            Next
            test_for_absence = 0
        Catch ex As Exception
            ' Errors return -1, which stops test_if_person_team_exists from adding the person.
            err("Roster test_for_absence", ex, "", 0)
            test_for_absence = -1
        End Try
    End Function

    ''' <summary>
    ''' Sets the globals roster_day_position (0 Sunday to 6 Saturday) and roster_month_position
    ''' (which occurrence of that weekday the date is in its month, 1 to 5) from date_in. The
    ''' availability checks in test_if_person_team_exists compare against these.
    ''' </summary>
    Public Sub roster_date_position(ByVal date_in As String)
        Dim week_day_string As String
        Dim this_date_string As String
        Dim day_pos As Integer
        Dim month_week As Integer   ' find the position of the day reference i.e. 2nd monday.
        Try
            Dim week_day As String
            Dim This_Date As Date
            week_day_string = ""
            ' date_in is converted to a Date implicitly, so it must already be a valid date for
            ' the current culture.
            This_Date = date_in ' assume that date has been checked earlier
            ' Roster_Date_Ausy_USA = 1 gives a day-first string, any other value a month-first
            ' one; the loops below cut the day digits out of this layout.
            If Roster_Date_Ausy_USA = 1 Then
                this_date_string = This_Date.ToString("dd/MM/yyyy")  ' Australia dd/mm/yyyy
            Else
                this_date_string = This_Date.ToString("MM/dd/yyyy")
            End If

            ' DayOfWeek names come out in English regardless of culture, so the Select Case always
            ' hits one of its seven cases.
            week_day = This_Date.DayOfWeek.ToString
            ' find the day of the week
            Select Case week_day
                Case "Sunday" : day_pos = 0 : week_day_string = "Sunday"
                Case "Monday" : day_pos = 1 : week_day_string = "Monday"
                Case "Tuesday" : day_pos = 2 : week_day_string = "Tuesday"
                Case "Wednesday" : day_pos = 3 : week_day_string = "Wednesday"
                Case "Thursday" : day_pos = 4 : week_day_string = "Thursday"
                Case "Friday" : day_pos = 5 : week_day_string = "Friday"
                Case "Saturday" : day_pos = 6 : week_day_string = "Saturday"
            End Select
            ' find the week number of the month for that day
            If Roster_Date_Ausy_USA = 1 Then
                ' if Australia then get day/month/year
                For x = 1 To 7
                    ' Tries days 01 to 07 of the same month and year by swapping the day digits.
                    ' The first one with the same weekday is the first occurrence, and it becomes
                    ' the start point for counting.
                    If CDate(Common_Dates.Date_Short_Time("0" & Trim(Str(x)) & Mid(this_date_string, 3, 10))).DayOfWeek.ToString = week_day_string Then
                        week_day_string = "0" & Trim(Str(x)) & Mid(this_date_string, 3, 10)
                        Exit For
                    End If
                Next
            Else
                ' if USA then get month/day/year
                For x = 1 To 7
                    ' Same search for the month-first layout, where the day digits sit after the
                    ' first three characters.
                    If CDate(Common_Dates.Date_Short_Time(Left(this_date_string, 3) & "0" & Trim(Str(x)) & Mid(this_date_string, 6, 10))).DayOfWeek.ToString = week_day_string Then
                        week_day_string = Left(this_date_string, 3) & "0" & Trim(Str(x)) & Mid(this_date_string, 6, 10)
                        Exit For
                    End If
                Next

            End If


            ' Compares the first occurrence, then each date 7 days later, against the roster date
            ' as strings. For example, a Tuesday on the 16th has its first Tuesday on the 2nd,
            ' fails at 02 and 09 and matches at 16, giving 3.
            If week_day_string = this_date_string Then month_week = 1
            ' Later candidates are formatted with Forced_Date_Format, so they only match when that
            ' format produces the same layout as this_date_string.
            week_day_string = DateAdd("d", 7, week_day_string).ToString(Forced_Date_Format)

            If week_day_string = this_date_string Then month_week = 2
            week_day_string = DateAdd("d", 7, week_day_string).ToString(Forced_Date_Format)

            If week_day_string = this_date_string Then month_week = 3
            week_day_string = DateAdd("d", 7, week_day_string).ToString(Forced_Date_Format)

            If week_day_string = this_date_string Then month_week = 4
            week_day_string = DateAdd("d", 7, week_day_string).ToString(Forced_Date_Format)

            If week_day_string = this_date_string Then month_week = 5
            ' copy the values back

            roster_day_position = day_pos
            ' If no candidate string matched, month_week stays at its default 0 and no monthly
            ' absence flag will match.
            roster_month_position = month_week
        Catch ex As Exception
            ' An error is reported through err and leaves both globals as they were before the
            ' call.
            err("Roster roster_date_position", ex, "", 0)
        End Try
    End Sub

End Module
