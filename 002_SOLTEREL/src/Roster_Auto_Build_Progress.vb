' Runs an automatic roster build as soon as the form is shown, then hands the results to a report
' viewer. Build_Roster_Start clears earlier build rows for every checked duty. Build_Roster then
' walks each checked duty over its dates, decides from the duty's frequency settings whether a
' date needs filling, and calls find_people or find_teams until the duty's target is met or
' candidates run out. The pickers share state through form fields (duty_id, date_id,
' roster_person, current_amount and the stop flags) and through list boxes used as working lists;
' available_people and total_times_added are parallel lists and must always change together. In
' cloud mode each database change is also appended as a line to an update file that Shown opens
' and closes around the build.
Imports TXTextControl

Public Class Roster_Auto_Build_Progress
    ''' <summary>
    ''' Append-mode writer for cloud update lines, opened in Shown only when Cloud_Active is -1 and
    ''' closed there after the build.
    ''' </summary>
    Dim AutoBuild_Cloud_Writer As IO.StreamWriter
    ''' <summary>
    ''' Project id of the current duty, read in Build_Roster only in cloud mode and written into the
    ''' cloud records for each placement.
    ''' </summary>
    Dim Active_Project_ID As Integer
    ''' <summary>
    ''' Set to -1 by the Cancel button; Build_Roster checks it once per built date, right after
    ''' DoEvents lets the click run.
    ''' </summary>
    Dim cancel_report As Integer
    ''' <summary>
    ''' Start of the history window, from PassC. When not empty it also replaces date_start as the
    ''' first date loaded by fill_date_list, and both history loaders do nothing unless it and
    ''' date_look2 are set.
    ''' </summary>
    Dim date_look As String
    ''' <summary>
    ''' End of the history window, from PassD, read by load_people_history and load_team_history.
    ''' </summary>
    Dim date_look2 As String
    ''' <summary>
    ''' Next expected date for a duty with pattern_pos 1; Build_Roster moves it forward in steps of
    ''' duty_frequency weeks and keeps the moved value for later dates of the same duty.
    ''' </summary>
    Dim duty_frequency_start As DateTime
    ''' <summary>
    ''' The duty's pattern_pos: 0 builds on every date, 1 every duty_frequency weeks from
    ''' duty_frequency_start, 2 on chosen week-of-month positions; it only matters while the
    ''' duty_frequency option is checked.
    ''' </summary>
    Dim duty_pos As Integer
    ''' <summary>
    ''' Week-of-month flags from the duty record; a value of 1 in duty_one to duty_five enables
    ''' month positions 1 to 5 for pattern_pos 2.
    ''' </summary>
    Dim duty_one As Integer
    Dim duty_two As Integer
    Dim duty_three As Integer
    Dim duty_four As Integer
    Dim duty_five As Integer
    ''' <summary>
    ''' For pattern_pos 2 the date's roster_day_position must equal duty_day - 1.
    ''' </summary>
    Dim duty_day As Integer
    Dim date_id As Integer
    ''' <summary>
    ''' Week interval for pattern_pos 1, the stored Frequency plus one, so a stored 0 gives every
    ''' week and 1 every second week.
    ''' </summary>
    Dim duty_frequency As Integer
    ''' <summary>
    ''' SQL fragment of the form AND ([Duty_id]=a OR [Duty_id]=b) naming the duties linked by the do
    ''' rule, or empty when the rule is off or has no rows.
    ''' </summary>
    Dim roster_duty_do As String
    ''' <summary>
    ''' associate_top is the number of queued associates and associate_pos the next one to take;
    ''' while associate_pos is below associate_top, find_people takes queued associates before any
    ''' list entry.
    ''' </summary>
    Dim associate_top As Integer
    Dim associate_pos As Integer
    Dim associate_where As Integer
    ''' <summary>
    ''' -1 when the ass_not option is checked, since a checked Boolean converts to -1; this turns on
    ''' check_not_allowed.
    ''' </summary>
    Dim never_ass As Integer
    ''' <summary>
    ''' Distinct teams counted on the current date and duty by find_how_many_teams; the team loop
    ''' stops once this reaches max_team.
    ''' </summary>
    Dim total_teams_found As Integer
    ''' <summary>
    ''' Set by build_team to -1 when the person already had a build row for the date.
    ''' add_team_to_build calls build_team once per member, so the value reflects only the last
    ''' member handled.
    ''' </summary>
    Dim already_added_team As Integer
    ''' <summary>
    ''' -1 when add_team_to_build created at least one new build row; only then does the team count
    ''' toward current_amount.
    ''' </summary>
    Dim new_person_added As Integer
    ''' <summary>
    ''' Teams wanted per date, capped at 5 in find_duty_mamimum_amount to match the five team_memory
    ''' columns.
    ''' </summary>
    Dim max_team As Integer
    Dim team_found As Integer
    Dim roster_team_number As Integer
    Dim roster_Team As Integer
    ''' <summary>
    ''' Stop flags for the per-date loops: blank_tries -1 means the picker could do nothing (empty
    ''' pool or an error), no_more_people -1 means a full pass found nobody eligible. Both are reset
    ''' for each built date.
    ''' </summary>
    Dim blank_tries As Integer
    Dim no_more_people As Integer
    Dim roster_person_number As Integer
    ''' <summary>
    ''' Holds the same value as date_id; this is the value written into new build rows.
    ''' </summary>
    Dim date_number As Integer
    Dim duty_id As Integer
    Dim max_duty As Integer
    Dim current_amount As Integer
    ''' <summary>
    ''' 0 means the working lists must be reloaded on the next find_people or find_teams call.
    ''' Build_Roster resets it for each duty, so the lists load once per duty and are then updated
    ''' in place.
    ''' </summary>
    Dim load_details_in As Integer
    Dim roster_person As Integer
    ''' <summary>
    ''' Index of the current date in date_list; check_priority and check_team_priority look back
    ''' over date_list entries up to this index.
    ''' </summary>
    Dim date_position As Integer
    ''' <summary>
    ''' Queue of associate person ids filled by associate_where_you_can; it is resized for each
    ''' built date, which also empties it.
    ''' </summary>
    Dim associate As Integer()
    Dim date_start As Date
    Dim date_finish As Date
    ''' <summary>
    ''' Build range in database form; both go through Fix_actual_Dates before clean_out puts them
    ''' between # delimiters.
    ''' </summary>
    Dim DB_Start_Date As String
    Dim DB_Finish_Date As String
    ''' <summary>
    ''' Scratch list of team ids that share a name, sized to 101 slots in load_priority_rules_team.
    ''' </summary>
    Dim team_store As Integer()
    Dim Stream_File As String

    ''' <summary>
    ''' The scaling helpers bracket InitializeComponent, so the designer controls are created
    ''' between the automatic setting and the rescale setting.
    ''' </summary>
    Sub New()
        Common_Scaling.Scale_Mode_Auto_Set(Me)

        ' This call is required by the designer.
        InitializeComponent()

        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Roster_Auto_Build_Progress_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub
    ''' <summary>
    ''' The build runs synchronously on the UI thread inside this handler, so Refresh and DoEvents
    ''' first let the form paint. After the build the writer is closed and the form closes itself;
    ''' any error while opening or closing the cloud file is ignored.
    ''' </summary>
    Private Sub Roster_Auto_Build_Progress_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Me.Refresh()
        System.Windows.Forms.Application.DoEvents()

        Dim Stream_File As String = ""

        ' If opening fails, AutoBuild_Cloud_Writer stays unset and each later write goes through
        ' the error path of Create_Cloud_AutoBuild_Roster_Duty_Update.
        If Cloud_Active = -1 Then
            Try
                Stream_File = Cloud_Roster.Cloud_File_Roster_Update()
                AutoBuild_Cloud_Writer = New IO.StreamWriter(Stream_File, True)
            Catch ex As Exception

            End Try
        End If

        Build_Roster_Start()

        If Cloud_Active = -1 Then
            Try
                AutoBuild_Cloud_Writer.Close()
                AutoBuild_Cloud_Writer.Dispose()
                ' An update file that received no lines is deleted, so no empty update is left
                ' behind.
                If My.Computer.FileSystem.GetFileInfo(Stream_File).Length = 0 Then
                    System.IO.File.Delete(Stream_File)
                End If
            Catch ex As Exception
            End Try
        End If
        Me.Close()
        Exit Sub
    End Sub

    ''' <summary>
    ''' Writes one cloud record per call: a numeric code followed by fields joined with the ☺
    ''' separator. add_person_to_build sends code 13, clean_out code 18 and add_team_to_build code
    ''' 19. A failed write shows Cloud_Error_Message and the build carries on.
    ''' </summary>
    Public Sub Create_Cloud_AutoBuild_Roster_Duty_Update(Data_To_Save As String)
        Try
            AutoBuild_Cloud_Writer.WriteLine(Data_To_Save)
        Catch ex As Exception
            Cloud_Error_Message()
        End Try
    End Sub

    ''' <summary>
    ''' Main build loop over the checked duties in the owner's Order list. For each duty it loads
    ''' the settings and rule fragments and fills date_list. Then, for each date past the look-back
    ''' entries, it decides through roster_mode whether to build, calls the individual or team
    ''' picker until the target is met, and records any shortfall in the not_filled lists. The owner
    ''' must be a Roster_Auto_Build form. An exception is logged through err and ends the whole
    ''' build.
    ''' </summary>
    Public Sub Build_Roster()
        Try
            For msg = 0 To CType(Owner, Roster_Auto_Build).Order.Items.Count - 1
                If CType(Owner, Roster_Auto_Build).Order.GetItemChecked(msg) = True Then
                    Dim Duty_frequency_day As String = ""
                    ' do builder here
                    duty_id = CommonClass.ListItemD(CType(Owner, Roster_Auto_Build).Order, msg)

                    ' Active_Project_ID is only needed for cloud records, so the lookup is skipped
                    ' otherwise; with no duty row it falls back to 0.
                    If Cloud_Active = -1 Then
                        OpenSV("SELECT * FROM [Tbl_Roster_Duty] WHERE [duty_id] = " & duty_id & ";")
                        If MaxRowSV > -1 Then
                            Active_Project_ID = ViewSV("Roster_Project_id", 0)
                        Else
                            Active_Project_ID = 0
                        End If
                    End If

                    ' These must run before fill_date_list and the date loop: they set max_duty,
                    ' max_team and the frequency fields, plus the dont-do and do SQL fragments
                    ' that the eligibility checks read.
                    find_duty_mamimum_amount()

                    find_roster_build_dont_do()
                    find_roster_build_do()
                    ' no need to load all date just required date

                    fill_date_list()

                    If Len(duty_frequency_start) > 0 Then
                        Duty_frequency_day = duty_frequency_start.DayOfWeek
                    End If

                    If date_list.Items.Count > 0 Then
                        Progress_Label.Text = "Now Building Roster for... " & Carriage_R & CommonClass.ListDesc(CType(Owner, Roster_Auto_Build).Order, msg)
                        Progress_Label.Refresh()
                        ' The first roster_look_back entries of date_list are never built, but
                        ' they stay in the list so the priority windows can look back over them.
                        ' Example: 10 dates and a look-back of 2 give a progress maximum of 8, and
                        ' the dates at indexes 2 to 9 are built.
                        If date_list.Items.Count - 1 + 1 - roster_look_back > 0 Then
                            Progress.Maximum = date_list.Items.Count - 1 + 1 - roster_look_back
                        End If
                        Dim count1 As Integer = 0
                        load_details_in = 0
                        Dim roster_mode As Integer = 0
                        For datelistcount = 0 To date_list.Items.Count - 1
                            associate_top = 0
                            associate_pos = 0
                            ' Each date starts with an empty associate queue, so associates queued
                            ' on one date never carry into the next.
                            ReDim associate(1000)
                            If datelistcount > roster_look_back - 1 Then

                                count1 = count1 + 1

                                If count1 <= Progress.Maximum Then
                                    Progress.Value = count1
                                End If
                                ' DoEvents lets the progress bar paint and a Cancel click run. A
                                ' cancel exits at once, without recording shortfalls for the
                                ' remaining dates.
                                System.Windows.Forms.Application.DoEvents()

                                If cancel_report = -1 Then
                                    Exit Sub
                                End If
                                date_id = CommonClass.ListItemD(date_list, datelistcount)
                                date_number = date_id
                                roster_today = CommonClass.ListDesc(date_list, datelistcount)
                                date_position = datelistcount
                                ' Called before the pattern tests below, which read
                                ' roster_month_position and roster_day_position for this date;
                                ' test_if_person_team_exists_for_build reads them too.
                                roster_date_position(roster_today)

                                ' roster_mode -1 means this date is filled. With the
                                ' duty_frequency option unchecked, every date is filled. When it
                                ' is checked, pattern_pos 0 keeps -1, and the two pattern blocks
                                ' below decide for pattern_pos 1 and 2.
                                roster_mode = 0
                                If duty_pos = 0 Then ' Do every time

                                    roster_mode = -1
                                End If
                                ' 0=every 1=defined 2=patten

                                If Roster_Auto_Build_Options.duty_frequency.Checked = 0 Then ' Do every time
                                    roster_mode = -1
                                End If
                                If Roster_Auto_Build_Options.duty_frequency.Checked = True Then

                                    ' Builds only on dates that share the weekday of
                                    ' duty_frequency_start and fall a whole number of intervals
                                    ' after it. Example with duty_frequency 2 and start S: date S
                                    ' builds and moves the start to S+14. Date S+21 steps the
                                    ' start to S+28, finds no match and does not build. Date S+28
                                    ' then equals the start, builds, and moves the start to S+42.
                                    If duty_pos = 1 Then 'defined
                                        If Duty_frequency_day = roster_today.DayOfWeek Then
                                            If DateValue(roster_today) >= DateValue(duty_frequency_start) Then
                                                If DateValue(roster_today) = DateValue(duty_frequency_start) Then
                                                    duty_frequency_start = DateAdd("d", duty_frequency * 7, duty_frequency_start).ToString(Forced_Date_Format)
                                                    roster_mode = -1
                                                Else
                                                    Dim duty_freq_found As Integer = 0
                                                    Do While DateValue(duty_frequency_start) <= DateValue(roster_today)
                                                        duty_frequency_start = DateAdd("d", duty_frequency * 7, duty_frequency_start).ToString(Forced_Date_Format)
                                                        If DateValue(duty_frequency_start) = DateValue(roster_today) Then
                                                            duty_freq_found = -1
                                                            Exit Do
                                                        End If
                                                    Loop
                                                    If duty_freq_found = -1 Then
                                                        roster_mode = -1
                                                    Else
                                                        roster_mode = 0
                                                    End If
                                                End If
                                            Else
                                                roster_mode = 0
                                            End If
                                        Else
                                            roster_mode = 0

                                        End If
                                    End If
                                    ' Builds when the date's month position is one of the enabled
                                    ' positions and its day position equals duty_day - 1. Example:
                                    ' duty_two = 1 and duty_day = 1 build on dates with
                                    ' roster_month_position 2 and roster_day_position 0. Several
                                    ' position flags can be enabled at once.
                                    If duty_pos = 2 Then 'defined patten
                                        If duty_one = 1 Then
                                            If roster_month_position = 1 And roster_day_position = duty_day - 1 Then
                                                roster_mode = -1
                                            End If
                                        End If
                                        If duty_two = 1 Then
                                            If roster_month_position = 2 And roster_day_position = duty_day - 1 Then
                                                roster_mode = -1
                                            End If
                                        End If

                                        If duty_three = 1 Then
                                            If roster_month_position = 3 And roster_day_position = duty_day - 1 Then
                                                roster_mode = -1
                                            End If
                                        End If
                                        If duty_four = 1 Then
                                            If roster_month_position = 4 And roster_day_position = duty_day - 1 Then
                                                roster_mode = -1
                                            End If
                                        End If
                                        If duty_five = 1 Then
                                            If roster_month_position = 5 And roster_day_position = duty_day - 1 Then
                                                roster_mode = -1
                                            End If
                                        End If
                                    End If
                                End If
                                If roster_mode = -1 Then ' do it 
                                    blank_tries = 0
                                    no_more_people = 0

                                    If CType(Owner, Roster_Auto_Build).build_Teams.Checked = False Then

                                        ' Starts from the people already placed on this date for
                                        ' this duty, so a partly filled date is only topped up.
                                        find_duty_current_amount()

                                        ' Each find_people call adds at most one person. The loop
                                        ' stops when the picker reports nothing left or a failure,
                                        ' or when current_amount reaches max_duty.
                                        Do While no_more_people <> -1 ' if there is still find
                                            If blank_tries = -1 Then
                                                Exit Do
                                            End If
                                            If current_amount > max_duty - 1 Then
                                                Exit Do
                                            End If

                                            find_people()
                                        Loop

                                        ' The three not_filled lists are parallel, with one entry
                                        ' per unfilled date and duty. Example: max_duty 3 with one
                                        ' person placed records the amount as Str(2), which Str
                                        ' returns with a leading space.
                                        If current_amount < max_duty Then

                                            Dim Short_DB_Date As String
                                            Short_DB_Date = Date_Short_Time(roster_today)
                                            not_filled_date.Items.Add(Short_DB_Date)
                                            not_filled_duty.Items.Add(CommonClass.ListDesc(CType(Owner, Roster_Auto_Build).Order, msg))
                                            not_filled_amount.Items.Add(Str(max_duty - current_amount))

                                        End If
                                    Else ' build teams

                                        ' current_amount here becomes the number of distinct teams
                                        ' already on the date, counted over all five team_memory
                                        ' columns.
                                        find_team_current_amount() ' so it does not add the team more then once

                                        Do While no_more_people <> -1 ' there are still record that put
                                            If blank_tries = -1 Then
                                                Exit Do
                                            End If
                                            ' Recounted from the database before every pick, so
                                            ' the stop test sees the teams written by the previous
                                            ' find_teams call.
                                            find_how_many_teams()

                                            If total_teams_found >= max_team Then
                                                Exit Do
                                            End If

                                            find_teams() ' on teams
                                        Loop

                                        ' Counted once more after the loop so the shortfall
                                        ' reflects the final state; the amount recorded is
                                        ' max_team minus the teams found.
                                        find_how_many_teams()
                                        If total_teams_found < max_team Then
                                            Dim Short_DB_Date As String
                                            Short_DB_Date = Date_Short_Time(roster_today)
                                            not_filled_date.Items.Add(Short_DB_Date)
                                            not_filled_duty.Items.Add(CommonClass.ListDesc(CType(Owner, Roster_Auto_Build).Order, msg))
                                            not_filled_amount.Items.Add(Str(max_team - total_teams_found))

                                        End If
                                    End If
                                End If

                            End If
                        Next

                    End If
                End If

            Next msg
            ' pass3 is set again in Create_Report, which runs after this method returns and before
            ' the report opens.
            If CType(Owner, Roster_Auto_Build).build_individual.Checked = True Then


                pass3 = -1

            Else
                pass3 = 0

            End If

        Catch ex As Exception
            ' An error in any duty stops the remaining duties; Build_Roster_Start then still
            ' disables Cancel and creates the report.
            Dim data_load As String = ""
            err("Roster Auto Build", ex, data_load, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Picks at most one team per call, trying three sources in order: teams in roster_do_find,
    ''' then priority teams whose recent-dates window is clear, then the general pool in its
    ''' resorted order. A team qualifies only when it has members and every member passes
    ''' check_person, test_if_person_team_exists_for_build and check_not_allowed. Members are read
    ''' through the SV4 result set because those checks reopen the SV, SV2 and SV3 sets. If nothing
    ''' qualifies it sets no_more_people, or blank_tries when the pool is empty.
    ''' </summary>
    Public Sub find_teams()
        ' First call for a duty rebuilds the pool, priority and history lists. load_priority_team
        ' must follow load_teams_in because it moves teams out of the pool. The history runs last,
        ' so only teams left in the pool are scored.
        If load_details_in = 0 Then
            available_people.Items.Clear()
            total_times_added.Items.Clear()
            roster_do_do.Items.Clear()
            memory_find.Items.Clear()
            priority.Items.Clear()
            p_amount.Items.Clear()
            load_details_in = -1
            load_teams_in()
            load_priority_team()
            load_team_history()
        End If

        ' Runs on every call because roster_do_find depends on roster_today, which changes with
        ' each date.
        load_priority_rules_team()

        Dim c As Integer
        Dim total_available As Integer
        Dim ac As Integer
        'field team
        team_found = 0

        If roster_do_find.Items.Count > 0 Then
            For c = 0 To roster_do_find.Items.Count - 1
                roster_Team = CommonClass.ListItemD(roster_do_find, c)
                roster_team_number = roster_Team
                OpenSV4("SELECT * FROM [qry_roster_load_people_team] WHERE [team_id] = " & roster_Team & ";")
                ' Stays 0 for a team with no members, so an empty team is never placed.
                Dim show_team As Integer = 0
                For h = 0 To MaxRowSV4
                    show_team = -1
                    roster_person = ViewSV4("roster_people_id", h)
                    roster_person_number = roster_person
                    Dim p_id As Integer = ViewSV4("roster_people_id", h)
                    If check_person() = -1 Then
                        show_team = 0
                        Exit For
                    End If
                    If test_if_person_team_exists_for_build(p_id) = -1 Then
                        show_team = 0
                        Exit For
                    End If
                    If check_not_allowed(p_id) = -1 Then
                        show_team = 0
                        Exit For

                    End If

                Next h

                ' AndAlso keeps check_max_team_amount from running for teams that failed, because
                ' that call also increments the team's counter. The team goes into memory_find so
                ' the later stages skip it once.
                If show_team = -1 AndAlso check_max_team_amount(roster_team_number) = 0 Then
                    add_team_to_build()
                    CommonClass.ListBuild(memory_find, "a", roster_team_number)
                    team_found = -1
                    Exit Sub
                End If

            Next c
        End If
        ' Priority teams are tried in list order, and check_team_priority(c) uses the same index
        ' into p_amount, so priority and p_amount must stay parallel.
        If priority.Items.Count > 0 Then

            For c = 0 To priority.Items.Count - 1
                roster_Team = CommonClass.ListItemD(priority, c)
                roster_team_number = roster_Team
                OpenSV4("SELECT * FROM [qry_roster_load_people_team] WHERE [team_id] = " & roster_Team & ";")
                Dim show_team As Integer = 0

                For h = 0 To MaxRowSV4

                    show_team = -1

                    roster_person = ViewSV4("roster_people_id", h)

                    roster_person_number = roster_person


                    If check_team_priority(c) = -1 Then
                        show_team = 0
                        Exit For
                    End If

                    Dim p_id As Integer = ViewSV4("roster_people_id", h)
                    If check_person() = -1 Then
                        show_team = 0
                        Exit For
                    End If

                    If test_if_person_team_exists_for_build(p_id) = -1 Then
                        show_team = 0
                        Exit For
                    End If

                    If check_not_allowed(p_id) = -1 Then
                        show_team = 0
                        Exit For
                    End If

                Next h

                If show_team = -1 AndAlso check_memory_find(roster_team_number) = 0 AndAlso check_max_team_amount(roster_team_number) = 0 Then
                    add_team_to_build()
                    team_found = -1
                    Exit Sub
                End If

            Next c
        End If

        ' field people

        If available_people.Items.Count > 0 Then
            ' The pool is written to the sort table with each team's times-added count and
            ' reloaded in the order of qry_Roster_sort_list; the scan then starts at its first
            ' entry.
            resort_available_people()
            c = 0
            total_available = available_people.Items.Count
            ac = 0
        Else
            GoTo no_people_left
        End If

' Round-robin scan: c wraps to 0 at the end of the pool and ac counts attempts, so at most
' total_available + 1 teams are tried. If memory_find still holds entries, the memory is cleared
' and the scan restarts, so teams skipped only because they were remembered get another try.
' Otherwise no_more_people ends the caller's loop.
doagainA:
        If c > available_people.Items.Count - 1 Then
            c = 0
        End If
        roster_Team = CommonClass.ListItemD(available_people, c)
        roster_team_number = roster_Team
        OpenSV4("SELECT * FROM [qry_roster_load_people_team] WHERE [team_id] = " & roster_Team & ";")
        Dim Show_People As Integer = 0

        For h = 0 To MaxRowSV4
            Show_People = -1

            roster_person = ViewSV4("roster_people_id", h)

            roster_person_number = roster_person

            Dim p_id As Integer = ViewSV4("roster_people_id", h)
            If check_person() = -1 Then
                Show_People = 0

                Exit For
            End If

            If test_if_person_team_exists_for_build(p_id) = -1 Then
                Show_People = 0
                Exit For
            End If

            If check_not_allowed(p_id) = -1 Then
                ' not allowed
                Show_People = 0
                Exit For
            End If

        Next h

        If Show_People = -1 AndAlso check_memory_find(roster_team_number) = 0 AndAlso check_max_team_amount(roster_team_number) = 0 Then

            add_team_to_build()
            c = c + 1

            ' Returns only when the last member handled already had a build row or some member got
            ' a new row; otherwise the scan carries on to the next team.
            If already_added_team = -1 Or new_person_added = -1 Then
                team_found = -1

                Exit Sub
            End If
        End If


        ac = ac + 1
        c = c + 1
        If ac <= total_available Then
            GoTo doagainA
        End If
        If memory_find.Items.Count > 0 Then
            memory_find.Items.Clear()
            c = 0
            ac = 0
            GoTo doagainA

        End If
        no_more_people = -1
        Exit Sub

' Reached with an empty pool; blank_tries -1 tells Build_Roster to stop filling this date unless
' memory entries force another scan.
no_people_left:
        ' no people left
        If memory_find.Items.Count > 0 Then
            memory_find.Items.Clear()

            c = 0
            ac = 0

            GoTo doagainA

        End If
        blank_tries = -1
    End Sub

    ''' <summary>
    ''' Returns -1 when this person already has a row on this duty with the team in a team slot
    ''' within the last count1 dates of date_list, the current date included. count1 is the team's
    ''' priority frequency from p_amount. A frequency of -1 or the first date (position 0) never
    ''' blocks, and a window that would start before index 0 is shortened to start there. Example:
    ''' frequency 3 at position 5 checks indexes 3, 4 and 5; at position 1 it checks 0 and 1.
    ''' </summary>
    Public Function check_team_priority(x As Integer) As Integer
        Dim f As Integer
        Dim srd1 As String = ""
        Dim count1 As Integer = Val(CommonClass.ListDesc(p_amount, x))

        If count1 = -1 Then
            f = 0
            Return 0
        End If
        If date_position = 0 Then
            f = 0
            Return 0
        End If

        If date_position < count1 Then
            Do While date_position - (count1 - 1) <> 0

                count1 = count1 - 1
            Loop

        End If

        Dim X3 As Integer = date_position - (count1 - 1)
        Dim founda As Integer = 0
        For X2 = X3 To date_position
            If founda = 0 Then
                founda = -1
                srd1 = "[date_id]=" & CommonClass.ListItemD(date_list, X2)
            Else
                srd1 = srd1 & " OR [date_id]=" & CommonClass.ListItemD(date_list, X2)
            End If
        Next

        srd1 = " AND (" & srd1 & ")"

        ' The team counts only when its id appears in one of the five team_memory columns of the
        ' row.
        Dim srd As String = " AND (Team_memory1=" & roster_Team & " OR Team_memory2=" & roster_Team & " OR Team_memory3=" & roster_Team & " OR Team_memory4=" & roster_Team & " OR Team_memory5=" & roster_Team & ")"
        OpenSV("SELECT * FROM [qry_roster_build_clear] WHERE [Duty_id]=" & duty_id & " and [Roster_people_id]=" & roster_person & " " & srd1 & srd & ";")
        If MaxRowSV > -1 Then
            f = -1
        Else
            f = 0
        End If
        Return f

    End Function

    ''' <summary>
    ''' Adds every member of roster_Team to the current date. For each member, build_team writes the
    ''' row or team slot through the SE2 set, which keeps the SE member list readable, and
    ''' check_decease_etc reports any status flags. current_amount grows only when a member got a
    ''' new row, and the team's times-added entry in the pool is bumped so the next resort sees it.
    ''' </summary>
    Public Sub add_team_to_build()

        DB_Family_Edit_Single.OpenSE("SELECT * FROM [qry_roster_load_people_team] WHERE [team_id] = " & roster_Team & ";") ' seek everyone in the team

        new_person_added = 0
        For p = 0 To MaxRowSE
            build_team(DB_Family_Edit_Single.ViewSE("roster_people_id", p))

            roster_person = DB_Family_Edit_Single.ViewSE("roster_people_id", p)
            roster_person_number = roster_person
            check_decease_etc()

        Next p
        If Cloud_Active = -1 Then
            ' Code 19 record carrying the team, project and date ids.
            Create_Cloud_AutoBuild_Roster_Duty_Update("19☺" & roster_Team & "☺" & Active_Project_ID & "☺" & date_id)

        End If

        If new_person_added = -1 Then
            current_amount = current_amount + 1
        End If
        ' Priority teams were removed from available_people, so for them this loop finds nothing
        ' and no count changes.
        For X1 = 0 To available_people.Items.Count - 1
            If CommonClass.ListItemD(available_people, X1) = roster_team_number Then

                Dim h = CommonClass.ListItemD(total_times_added, X1) + 1
                Update_Item_Data(total_times_added, X1, h)
                Exit For
            End If
        Next X1
    End Sub

    ''' <summary>
    ''' Records team roster_team_number against one person on the current date. A person without a
    ''' row gets a new row with the team in team_memory1. A person with a row keeps it unchanged if
    ''' any slot already holds the team; otherwise the first empty slot (0) receives it. Example:
    ''' slots 7,0,0,0,0 and team 9 give 7,9,0,0,0. When all five slots hold other teams, nothing is
    ''' changed.
    ''' </summary>
    Public Sub build_team(id As Integer)

        already_added_team = 0
        DB_Family_Edit_Single2.OpenSE2("SELECT * FROM [tbl_roster_build] WHERE [date_id] = " & date_id & " AND [Roster_people_id]= " & id & ";")

        Dim update_record As Integer

        If MaxRowSE2 = -1 Then

            DB_Family_Edit_Single2.AddRowSE2()
            DB_Family_Edit_Single2.RowDataSE2("roster_people_id", id)
            DB_Family_Edit_Single2.RowDataSE2("date_id", date_number)
            DB_Family_Edit_Single2.RowDataSE2("team_memory1", roster_team_number)
            DB_Family_Edit_Single2.UpdateRowSE2()
            new_person_added = -1

        Else
            update_record = 0
            Dim team_number As Integer = roster_team_number

            If DB_Family_Edit_Single2.ViewSE2("team_memory1", 0) = team_number Then
                update_record = -1
            End If

            If DB_Family_Edit_Single2.ViewSE2("team_memory2", 0) = team_number Then
                update_record = -1
            End If

            If DB_Family_Edit_Single2.ViewSE2("team_memory3", 0) = team_number Then
                update_record = -1
            End If

            If DB_Family_Edit_Single2.ViewSE2("team_memory4", 0) = team_number Then
                update_record = -1
            End If

            If DB_Family_Edit_Single2.ViewSE2("team_memory5", 0) = team_number Then
                update_record = -1
            End If

            If DB_Family_Edit_Single2.ViewSE2("team_memory1", 0) = 0 And update_record = 0 Then
                DB_Family_Edit_Single2.EditSE2("team_memory1", 0, team_number)
                update_record = -1

            End If
            If DB_Family_Edit_Single2.ViewSE2("team_memory2", 0) = 0 And update_record = 0 Then
                DB_Family_Edit_Single2.EditSE2("team_memory2", 0, team_number)
                update_record = -1
            End If
            If DB_Family_Edit_Single2.ViewSE2("team_memory3", 0) = 0 And update_record = 0 Then
                DB_Family_Edit_Single2.EditSE2("team_memory3", 0, team_number)
                update_record = -1
            End If
            If DB_Family_Edit_Single2.ViewSE2("team_memory4", 0) = 0 And update_record = 0 Then
                DB_Family_Edit_Single2.EditSE2("team_memory4", 0, team_number)
                update_record = -1
            End If
            If DB_Family_Edit_Single2.ViewSE2("team_memory5", 0) = 0 And update_record = 0 Then
                DB_Family_Edit_Single2.EditSE2("team_memory5", 0, team_number)
                update_record = -1
            End If

        End If
        DB_Family_Edit_Single2.SaveSE2()
        ' already_added_team becomes -1 only for an existing row, whether the team was already
        ' there or has just been put in a slot; a new row leaves it 0.
        If update_record = -1 Then
            already_added_team = -1
        End If
    End Sub
    ''' <summary>
    ''' Keeps a per-team counter in tbl_roster_max_table and returns -1 once the stored count has
    ''' reached the team's team_max; a team_max of 0, or no team row, never limits. The first call
    ''' only creates the counter at 1. Example with team_max 2: the first call creates 1 and returns
    ''' 0; the second sees 1, returns 0 and stores 2; the third sees 2, returns -1 and stores 3.
    ''' Nothing happens unless enable_team_max_in is checked.
    ''' </summary>
    Public Function check_max_team_amount(id As Integer) As Integer
        Dim max_amount As Integer = 0
        If Roster_Auto_Build_Options.enable_team_max_in.Checked = True Then
            ' Team counters share tbl_roster_max_table and its Id column with the people counters
            ' of check_max_amount; clean_out empties the table before a build.
            DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_roster_max_table] WHERE [Id] =" & id & ";")
            If MaxRowSE = -1 Then
                DB_Family_Edit_Single.AddRowSE()
                DB_Family_Edit_Single.RowDataSE("Id", id)
                DB_Family_Edit_Single.RowDataSE("amount", 1)
                DB_Family_Edit_Single.UpdateRowSE()
            Else
                DB_Family_Edit_Single2.OpenSE2("SELECT * FROM [tbl_roster_team] WHERE [team_id] =" & id & ";")
                If MaxRowSE2 > -1 Then
                    If DB_Family_Edit_Single2.ViewSE2("team_max", 0) > 0 Then
                        If DB_Family_Edit_Single.ViewSE("amount", 0) >= DB_Family_Edit_Single2.ViewSE2("team_max", 0) Then
                            max_amount = -1
                        End If
                    End If
                End If
                Dim amount As Integer = DB_Family_Edit_Single.ViewSE("amount", 0)
                DB_Family_Edit_Single.EditSE("amount", 0, amount + 1)

            End If
            DB_Family_Edit_Single.SaveSE()
        End If
        Return max_amount

    End Function

    ''' <summary>
    ''' Rebuilds roster_do_find for the current date. A team from roster_do_do qualifies when any
    ''' team with the same name, compared in upper case, is placed on one of the do-linked duties on
    ''' roster_today. Does nothing when the do rule produced no fragment.
    ''' </summary>
    Public Sub load_priority_rules_team()
        roster_do_find.Items.Clear()

        If Len(roster_duty_do) > 0 Then

            ReDim team_store(100)
            Dim team_count As Integer = 0
            For n = 0 To roster_do_do.Items.Count - 1
                team_count = 0
                Dim person_id As Integer = CommonClass.ListItemD(roster_do_do, n)
                OpenSV("SELECT * FROM [tbl_roster_team] WHERE [team_id] =" & person_id & ";")

                Dim team As String = ""
                If MaxRowSV > -1 Then

                    team = UCase(ViewSV("team", 0))
                End If
                ' Right1 drops the leading AND and its space from roster_duty_do, leaving a bare
                ' condition. Example: AND ([Duty_id]=4) becomes ([Duty_id]=4).
                OpenSV("SELECT * FROM [tbl_roster_team] WHERE " & Right1(roster_duty_do, Len(roster_duty_do) - 4) & ";")
                For z = 0 To MaxRowSV
                    If team = UCase(ViewSV("team", z)) Then
                        team_store(team_count) = ViewSV("team_id", z)
                        team_count = team_count + 1
                    End If
                Next z

                ' Builds an OR over all five team_memory columns for each matching team id; Left1
                ' then trims the final OR and its spaces.
                If team_count > 0 Then
                    Dim srd1 As String = ""
                    For a1 = 0 To team_count - 1
                        srd1 = srd1 & "team_memory1=" & team_store(a1) & " OR "
                        srd1 = srd1 & "team_memory2=" & team_store(a1) & " OR "
                        srd1 = srd1 & "team_memory3=" & team_store(a1) & " OR "
                        srd1 = srd1 & "team_memory4=" & team_store(a1) & " OR "
                        srd1 = srd1 & "team_memory5=" & team_store(a1) & " OR "

                    Next
                    srd1 = " AND (" & Left1(srd1, Len(srd1) - 4) & ")"


                    Dim x3 As String = DB_Date_Format(roster_today)

                    OpenSV("SELECT * FROM [qry_roster_build_team_availability] WHERE [date1] = #" & x3 & "# " & roster_duty_do & " " & srd1 & ";")
                    If MaxRowSV > -1 Then
                        CommonClass.ListBuild(roster_do_find, CommonClass.ListDesc(roster_do_do, n), CommonClass.ListItemD(roster_do_do, n))

                    End If

                End If

            Next n

        End If
    End Sub
    ''' <summary>
    ''' Scores each team in the pool by how often its id appears in the five team_memory columns of
    ''' history rows for this duty between date_look and date_look2, and stores the score in the
    ''' parallel total_times_added entry. Any error jumps to the end and leaves the scores as they
    ''' are.
    ''' </summary>
    Public Sub load_team_history()

        On Error GoTo nextsub

        If Len(date_look2) = 0 Then
            GoTo nextsub
        End If

        If Len(date_look) = 0 Then
            GoTo nextsub
        End If
        If available_people.Items.Count = 0 Then
            GoTo nextsub
        End If

        Dim id As Integer ' first loadhistory

        For x = 0 To available_people.Items.Count - 1

            id = CommonClass.ListItemD(available_people, x)
            Dim DB_Date_Start1 = date_look
            Dim DB_Date_Finish1 = date_look2

            Fix_actual_Dates(DB_Date_Start1, DB_Date_Finish1)
            Dim srd1 As String = " AND ([date1] >=#" & DB_Date_Start1 & "# AND [date1] <= #" & DB_Date_Finish1 & "#) "
            OpenSV("SELECT * FROM [qry_roster_auto_build_history_team] WHERE [duty_id] = " & duty_id & " " & srd1 & " AND [team_id] =" & id & ";")
            Dim count As Integer = 0
            For z = 0 To MaxRowSV
                If DB_Family_View_Single.ViewSV("team_memory1", z) = id Then
                    count = count + 1
                End If

                If DB_Family_View_Single.ViewSV("team_memory2", z) = id Then
                    count = count + 1
                End If

                If DB_Family_View_Single.ViewSV("team_memory3", z) = id Then
                    count = count + 1
                End If
                If DB_Family_View_Single.ViewSV("team_memory4", z) = id Then
                    count = count + 1
                End If
                If DB_Family_View_Single.ViewSV("team_memory5", z) = id Then
                    count = count + 1
                End If
            Next

            If count > 0 Then
                Update_Item_Data(total_times_added, x, count)
            End If
        Next
        ' Zero scores are then replaced. With people_priority checked they become the lowest
        ' non-zero score minus one, or 999 when no team has history. Otherwise they become the
        ' average of the non-zero scores rounded by Integer assignment, or 0 when there are none.
        ' Example: scores 4, 5 and 0 turn the 0 into 3 with people_priority, and into 9 / 2 = 4.5,
        ' stored as 4, without it.
        Dim Lowest_count As Integer = 1000
        Dim zero_found As Integer = 0
        Dim Total_History As Integer = 0
        Dim history_count As Integer = 0
        Dim new_count As Integer

        For y = 0 To available_people.Items.Count - 1
            If CommonClass.ListItemD(total_times_added, y) = 0 Then zero_found = -1
            Total_History = Total_History + CommonClass.ListItemD(total_times_added, y)
            If CommonClass.ListItemD(total_times_added, y) > 0 Then history_count = history_count + 1
            If CommonClass.ListItemD(total_times_added, y) > 0 Then
                If CommonClass.ListItemD(total_times_added, y) < Lowest_count Then
                    Lowest_count = CommonClass.ListItemD(total_times_added, y)
                End If
            End If
        Next y

        If zero_found = -1 Then
            If Roster_Auto_Build_Options.people_priority.Checked = True Then
                ' take lowest count and take one from it.
                For y = 0 To available_people.Items.Count - 1

                    If CommonClass.ListItemD(total_times_added, y) = 0 Then

                        Update_Item_Data(total_times_added, y, Lowest_count - 1)
                    End If
                Next y
                GoTo nextsub
            End If
            If history_count > 0 Then
                new_count = Total_History / history_count
            Else
                new_count = 0
            End If

            For y = 0 To available_people.Items.Count - 1

                If CommonClass.ListItemD(total_times_added, y) = 0 Then

                    Update_Item_Data(total_times_added, y, new_count)
                End If
            Next y

        End If
nextsub:
    End Sub

    ''' <summary>
    ''' Loads the team pool for the duty with the query chosen by the Find1 to Find4 options; when
    ''' several are checked, the last one in this order wins. Teams whose tbl_roster_team row has
    ''' team_max 1000 are left out, and teams without a row are kept. available_people and
    ''' roster_do_do get the same entries, and total_times_added gets a parallel entry whose text is
    ''' the load position and whose data starts at 0.
    ''' </summary>
    Public Sub load_teams_in()
        Dim SQL_Command As String = ""
        If Roster_Auto_Build_Options.Find1.Checked = True Then
            SQL_Command = "SELECT * FROM [qry_roster_load_team] WHERE [duty_id] = " & duty_id & ";"
        End If
        If Roster_Auto_Build_Options.Find2.Checked = True Then
            SQL_Command = "SELECT * FROM [qry_roster_load_team_A_Z] WHERE [duty_id] = " & duty_id & ";"
        End If
        If Roster_Auto_Build_Options.Find3.Checked = True Then
            SQL_Command = "SELECT * FROM [qry_roster_load_team_Z_A] WHERE [duty_id] = " & duty_id & ";"
        End If
        If Roster_Auto_Build_Options.Find4.Checked = True Then
            SQL_Command = "SELECT * FROM [qry_roster_load_team_random] WHERE [duty_id] = " & duty_id & ";"
        End If

        OpenSV(SQL_Command)

        OpenSV2("SELECT * FROM [tbl_roster_team] ;")
        Dim count1 As Integer = 0

        For x = 0 To MaxRowSV

            Dim person_name As String = ViewSV("team", x)
            Dim person_id As Integer = ViewSV("team_id", x)
            Dim inner_row = LRow2("team_id=" & person_id)
            If inner_row.length > 0 Then
                If DB_Common.Vrow(inner_row(0)("team_max")) <> 1000 Then
                    CommonClass.ListBuild(available_people, person_name, person_id)
                    CommonClass.ListBuild(roster_do_do, person_name, person_id)
                    CommonClass.ListBuild(total_times_added, count1, 0)
                    count1 = count1 + 1
                End If
            Else
                CommonClass.ListBuild(available_people, person_name, person_id)
                CommonClass.ListBuild(roster_do_do, person_name, person_id)
                CommonClass.ListBuild(total_times_added, count1, 0)
                count1 = count1 + 1
            End If

        Next
    End Sub

    ''' <summary>
    ''' When team priority is on, moves each priority team out of the pool into the priority list
    ''' and adds its team_priority_frequency to p_amount at the same index. The matching
    ''' total_times_added entry is removed too, so the pool lists stay aligned.
    ''' </summary>
    Public Sub load_priority_team()
        If Roster_Auto_Build_Options.enable_team_prority.Checked = True Then
            OpenSV("SELECT * FROM [qry_roster_load_team_priority] WHERE [duty_id] = " & duty_id & ";")
            For x = 0 To MaxRowSV
                CommonClass.ListBuild(priority, ViewSV("team", x), ViewSV("team_id", x))
                p_amount.Items.Add(ViewSV("team_priority_frequency", x))

                ' now remove from list of other

                For x1 = 0 To available_people.Items.Count - 1
                    If CommonClass.ListItemD(available_people, x1) = ViewSV("team_id", x) Then
                        available_people.Items.RemoveAt(x1)
                        total_times_added.Items.RemoveAt(x1)
                        Exit For
                    End If

                Next
            Next
        End If

    End Sub

    ''' <summary>
    ''' Counts the distinct non-zero team ids over the five team_memory columns of this date's rows
    ''' for the duty and stores the count in current_amount. Example: one row holding 3 and another
    ''' holding 3 and 5 give 2.
    ''' </summary>
    Public Sub find_team_current_amount()

        Dim x As Integer
        Dim post(4) As Integer
        Dim count(10) As Integer
        x = 0
        OpenSV("SELECT * FROM [qry_roster_build_clear] WHERE [Date_id]=" & date_id & " AND [Duty_id]=" & duty_id & ";")

        For datelookup1 = 0 To MaxRowSV
            post(0) = ViewSV("team_memory1", datelookup1)
            post(1) = ViewSV("team_memory2", datelookup1)
            post(2) = ViewSV("team_memory3", datelookup1)
            post(3) = ViewSV("team_memory4", datelookup1)
            post(4) = ViewSV("team_memory5", datelookup1)
            For t = 0 To 4
                If post(t) > 0 Then
                    Dim found As Integer = 0
                    For sub1 = 0 To x
                        If count(sub1) = post(t) Then
                            found = -1
                        End If
                    Next sub1
                    If found = 0 Then
                        count(x) = post(t)
                        x = x + 1
                    End If
                End If
            Next

        Next datelookup1
        current_amount = x

    End Sub

    ''' <summary>
    ''' Gathers the distinct team ids on this date and duty the same way, then counts how many of
    ''' them have rows in qry_roster_load_team. total_teams_found stays 0 when the date has no
    ''' teams.
    ''' </summary>
    Public Sub find_how_many_teams()
        total_teams_found = 0
        Dim srd As String = ""
        Dim post(4) As Integer
        Dim count(10) As Integer
        OpenSV("SELECT * FROM [qry_roster_load_build] WHERE [date_id]=" & date_number & " AND [duty_id] = " & duty_id & ";")
        Dim x As Integer = 0
        For datelookup1 = 0 To MaxRowSV
            post(0) = ViewSV("team_memory1", datelookup1)
            post(1) = ViewSV("team_memory2", datelookup1)
            post(2) = ViewSV("team_memory3", datelookup1)
            post(3) = ViewSV("team_memory4", datelookup1)
            post(4) = ViewSV("team_memory5", datelookup1)
            For t = 0 To 4
                If post(t) > 0 Then
                    Dim found As Integer = 0
                    For sub1 = 0 To x
                        If count(sub1) = post(t) Then
                            found = -1
                        End If
                    Next sub1
                    If found = 0 Then
                        count(x) = post(t)
                        x = x + 1
                    End If
                End If
            Next
        Next datelookup1
        If x > 0 Then
            Dim found As Integer = 0
            For y = 0 To x
                If count(y) > 0 Then
                    If found = 0 Then
                        srd = "[Team_id]=" & count(y)
                        found = 1
                    Else
                        srd = srd & " OR [Team_id]=" & count(y)

                    End If
                End If
            Next
            OpenSV("SELECT * FROM [qry_roster_load_team] WHERE " & srd & ";")
            total_teams_found = MaxRowSV + 1

        End If

    End Sub

    ''' <summary>
    ''' Entry point called from Shown. It copies the range and history bounds from PassA to PassD,
    ''' reads the options, clears the previous build for every checked duty, runs Build_Roster with
    ''' Cancel enabled, and finally opens the report. All clearing finishes before any duty is
    ''' built, so one duty's new rows are never removed by another duty's clear.
    ''' </summary>
    Public Sub Build_Roster_Start()
        Try
            date_start = PassA
            date_finish = PassB
            date_look = PassC
            date_look2 = PassD

            ' The report range is put in order separately, while DB_Start_Date and DB_Finish_Date
            ' are prepared for SQL by Fix_actual_Dates.
            roster_Report_build_date_start = PassA
            roster_Report_build_date_finish = PassB
            Correct_Date_Order(roster_Report_build_date_start, roster_Report_build_date_finish)

            DB_Start_Date = PassA
            DB_Finish_Date = PassB

            Fix_actual_Dates(DB_Start_Date, DB_Finish_Date)


            ' roster_analysis, never_ass and associate_where are later compared with -1, which is
            ' the Integer value of a checked box.
            roster_analysis = Roster_Auto_Build_Options.auto_analsysis.Checked

            never_ass = Roster_Auto_Build_Options.ass_not.Checked

            associate_where = Roster_Auto_Build_Options.ass_pos.Checked
            pass2 = 0
            team_found = 0
            no_more_people = 0
            blank_tries = 0
            new_person_added = 0
            already_added_team = 0

            Dim expected_clears = 0


            For msg = 0 To CType(Owner, Roster_Auto_Build).Order.Items.Count - 1

                If CType(Owner, Roster_Auto_Build).Order.GetItemChecked(msg) = True Then
                    expected_clears = expected_clears + 1
                End If
            Next msg

            For msg = 0 To CType(Owner, Roster_Auto_Build).Order.Items.Count - 1
                If CType(Owner, Roster_Auto_Build).Order.GetItemChecked(msg) = True Then
                    duty_id = CommonClass.ListItemD(CType(Owner, Roster_Auto_Build).Order, msg)
                    ' clean_out works on the current duty_id, so that field is set first.
                    clean_out()
                End If
            Next msg

            ' Cancel is enabled only while Build_Roster runs.
            btn_Cancel.Enabled = True
            Build_Roster()
            btn_Cancel.Enabled = False
            Create_Report()

        Catch ex As Exception
            Dim data_load As String = ""

            err("Roster Auto Build Start ", ex, data_load, 0)
        End Try

    End Sub

    ''' <summary>
    ''' Shows the finished progress for about a second, pumping messages so the label repaints. It
    ''' then prepares the report globals: OR filters for the checked projects and duties, copies of
    ''' the shortfall and status lists, and the pass3 mode. Finally it opens the viewer modally and
    ''' disposes it when the viewer closes.
    ''' </summary>
    Public Sub Create_Report()

        Progress.Value = Progress.Maximum
        Progress_Label.Text = "Now Creating Build Report"
        Progress.Refresh()
        Dim timer1 As System.Diagnostics.Stopwatch = System.Diagnostics.Stopwatch.StartNew()
        Do While timer1.ElapsedMilliseconds < 1000
            Application.DoEvents()
            System.Threading.Thread.Sleep(10)
        Loop


        roster_build_project = ""
        roster_build_duty = ""

        Dim cursor_pos_proj As Integer = 0
        ' Example: projects 2 and 5 checked give [Roster_project_id]=2 OR [Roster_project_id]=5;
        ' with none checked the filter stays empty.
        For Count = 0 To CType(Owner, Roster_Auto_Build).Project_output.Items.Count - 1
            If CType(Owner, Roster_Auto_Build).Project_output.GetItemChecked(Count) = True Then
                If cursor_pos_proj = 0 Then
                    cursor_pos_proj = 1
                    roster_build_project = "[Roster_project_id]=" & CommonClass.ListItemD(CType(Owner, Roster_Auto_Build).Project_output, Count)

                Else
                    roster_build_project = roster_build_project & " OR [Roster_project_id]=" & CommonClass.ListItemD(CType(Owner, Roster_Auto_Build).Project_output, Count)

                End If
            End If
        Next Count

        Dim cursor_pos_duty As Integer = 0
        For Count = 0 To CType(Owner, Roster_Auto_Build).Order.Items.Count - 1
            If CType(Owner, Roster_Auto_Build).Order.GetItemChecked(Count) = True Then
                If cursor_pos_duty = 0 Then
                    cursor_pos_duty = 1
                    roster_build_duty = "[Duty_id]=" & CommonClass.ListItemD(CType(Owner, Roster_Auto_Build).Order, Count)

                Else
                    roster_build_duty = roster_build_duty & " OR [Duty_id]=" & CommonClass.ListItemD(CType(Owner, Roster_Auto_Build).Order, Count)

                End If
            End If
        Next Count

        Roster_Not_Filled_Date.Items.Clear()
        For Count = 0 To not_filled_date.Items.Count - 1
            Roster_Not_Filled_Date.Items.Add(not_filled_date.Items(Count).ToString)
        Next Count

        Roster_Not_Filled_Duty.Items.Clear()
        For Count = 0 To not_filled_duty.Items.Count - 1
            Roster_Not_Filled_Duty.Items.Add(not_filled_duty.Items(Count).ToString)
        Next Count

        Roster_Not_Filled_Amount.Items.Clear()
        For Count = 0 To not_filled_amount.Items.Count - 1
            Roster_Not_Filled_Amount.Items.Add(not_filled_amount.Items(Count).ToString)
        Next Count

        Roster_Not_In_Church.Items.Clear()
        For Count = 0 To not_in_church.Items.Count - 1
            Roster_Not_In_Church.Items.Add(not_in_church.Items(Count).ToString)
        Next Count

        ' This replaces the pass3 value Build_Roster set from build_individual.
        If Roster_Auto_Build.build_Teams.Checked = True Then


            pass3 = 0

        Else
            pass3 = -1

        End If

        Selected_report_To_run = 1100
        Report_Preview_button_show = 0
        Basic_Report_Viewer = -1
        CursorBusy()

        Report_Mode_Operation = 8

        Dim Report_Show_Viewer_Window As New Report_Viewer
        Report_Show_Viewer_Window.ShowDialog()
        Report_Show_Viewer_Window.Dispose()
    End Sub
    ''' <summary>
    ''' Prepares one duty for rebuilding. With either max option on, every counter in
    ''' tbl_roster_max_table is deleted, so the counts restart. With clean_spots_first checked, each
    ''' person and date found for this duty within the build range loses all its tbl_roster_build
    ''' rows for that date. In cloud mode the clear is sent as one code 18 record carrying the duty
    ''' and the date filter.
    ''' </summary>
    Public Sub clean_out()

        Progress_Label.Text = "Now Clearing Previous Roster Records"
        Progress_Label.Refresh()
        If Roster_Auto_Build_Options.enable_max_in.Checked = True Or Roster_Auto_Build_Options.enable_team_max_in.Checked = True Then
            DB_Family_Edit_Single.OpenSE("tbl_roster_max_table")
            DB_Family_Edit_Single.DeleteAllRowsSE()
            DB_Family_Edit_Single.SaveSE()
        End If


        If CType(Owner, Roster_Auto_Build).clean_spots_first.Checked = True Then


            ' The range filter uses the database dates prepared in Build_Roster_Start.
            Dim srd1 As String = " AND ([date1] >=#" & DB_Start_Date & "# AND [date1] <= #" & DB_Finish_Date & "#) "

            OpenSV("SELECT * FROM [qry_roster_build_clear] WHERE [Duty_id]=" & duty_id & srd1 & ";")

            If MaxRowSV = -1 Then

                Progress.Maximum = 1
            Else

                Progress.Maximum = MaxRowSV

            End If

            Dim xpso As Integer = 0
            For x = 0 To MaxRowSV
                xpso = xpso + 1
                If xpso < Progress.Maximum Then
                    Progress.Value = xpso
                    Progress.Refresh()
                End If
                Dim roster_person1 As Integer = ViewSV("roster_people_id", x)
                Dim date_id1 As Integer = ViewSV("date_id", x)

                DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_roster_build] WHERE [roster_people_id]=" & roster_person1 & " AND [Date_id]=" & date_id1 & ";")
                DB_Family_Edit_Single.DeleteAllRowsSE()
                DB_Family_Edit_Single.SaveSE()

            Next x


            If Cloud_Active = -1 Then
                Create_Cloud_AutoBuild_Roster_Duty_Update("18☺" & duty_id & "☺" & srd1)

            End If

        End If
    End Sub
    ''' <summary>
    ''' Loads the duty's targets and frequency settings; with no duty row, the values from the duty
    ''' processed before stay in place.
    ''' </summary>
    Public Sub find_duty_mamimum_amount()

        OpenSV("SELECT * FROM [tbl_roster_duty] WHERE [duty_id]=" & duty_id & ";")
        If MaxRowSV > -1 Then
            max_duty = ViewSV("max_people", 0)
            max_team = ViewSV("max_team", 0)
            duty_frequency = ViewSV("Frequency", 0) + 1
            duty_pos = ViewSV("pattern_pos", 0)
            duty_one = ViewSV("one", 0)
            duty_two = ViewSV("two", 0)
            duty_three = ViewSV("three", 0)
            duty_four = ViewSV("four", 0)
            duty_five = ViewSV("five", 0)
            duty_day = ViewSV("p_day", 0)
            duty_frequency_start = ViewSV("frequency_start", 0)
            If max_team > 5 Then max_team = 5
        End If

    End Sub
    ''' <summary>
    ''' Builds roster_duty_dont from the duty_dont_do column of this duty's rows, for example AND
    ''' ([Duty_id]=4 OR [Duty_id]=7). It is empty when the rule is off or has no rows, and
    ''' test_if_person_team_exists_for_build skips its dont-do test in that case.
    ''' </summary>
    Public Sub find_roster_build_dont_do()
        roster_duty_dont = ""
        If Roster_Auto_Build_Options.rule_dont.Checked = True Then
            Dim cursor_pos As Integer = 0
            OpenSV("SELECT * FROM [tbl_roster_duty_dont_do] WHERE [duty_id]=" & duty_id & ";")
            For x1 = 0 To MaxRowSV
                If cursor_pos = 0 Then
                    cursor_pos = 1
                    roster_duty_dont = "[Duty_id]=" & DB_Family_View_Single.ViewSV("duty_dont_do", x1)
                Else
                    roster_duty_dont = roster_duty_dont & " OR [Duty_id]=" & DB_Family_View_Single.ViewSV("duty_dont_do", x1)
                End If

            Next x1
            If Len(roster_duty_dont) > 0 Then
                roster_duty_dont = "AND (" & roster_duty_dont & ")"
            End If

        End If

    End Sub
    ''' <summary>
    ''' Matches rows whose duty_do column names this duty and collects their duty_id values, so the
    ''' fragment lists the duties that point at this one.
    ''' </summary>
    Public Sub find_roster_build_do()
        roster_duty_do = ""
        If Roster_Auto_Build_Options.rule_do.Checked = True Then ' do
            Dim cursor_pos As Integer = 0
            OpenSV("SELECT * FROM [tbl_roster_duty_do] WHERE [duty_do]=" & duty_id & ";")

            For x1 = 0 To MaxRowSV
                If cursor_pos = 0 Then
                    cursor_pos = 1
                    roster_duty_do = "[Duty_id]=" & ViewSV("duty_id", x1)
                Else
                    roster_duty_do = roster_duty_do & " OR [Duty_id]=" & ViewSV("duty_id", x1)
                End If
            Next x1


            If Len(roster_duty_do) > 0 Then
                roster_duty_do = "AND (" & roster_duty_do & ")"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills date_list with this duty's dates from date_look, or from date_start when no history
    ''' start was given, up to date_finish. Each entry's text is the short date and its data the
    ''' date_id.
    ''' </summary>
    Public Sub fill_date_list()

        date_list.Items.Clear()

        Dim date1 As String
        If Len(date_look) > 0 Then
            date1 = date_look
        Else
            date1 = date_start
        End If
        Dim date2 As String = date_finish
        Fix_actual_Dates(date1, date2)
        Dim srd1 As String = " AND ([date1] >=#" & date1 & "# AND [date1] <= #" & date2 & "#) "

        OpenSV("SELECT * FROM [qry_roster_build_find_date_id] WHERE [duty_id]=" & duty_id & srd1 & ";")

        For X = 0 To MaxRowSV
            CommonClass.ListBuild(date_list, Date_Short_Time(ViewSV("date1", X)), ViewSV("date_id", X))
        Next

    End Sub

    ''' <summary>
    ''' Places at most one person per call, trying people in roster_do_find, then priority people
    ''' whose recent-dates window is clear, then the general pool round robin. Before any list entry
    ''' is used, a queued associate of the last person placed is taken instead; found = -1 marks it
    ''' so its own associates are not queued. A candidate is placed only when every check returns 0;
    ''' the checks return -1, which If treats as True. Any runtime error sets blank_tries and ends
    ''' the date.
    ''' </summary>
    Public Sub find_people()
        On Error GoTo my_exit

        ' First call for a duty loads the pool, moves priority people out of it, then scores the
        ' remaining pool from history; each step reads what the one before built.
        If load_details_in = 0 Then
            available_people.Items.Clear()
            total_times_added.Items.Clear()
            roster_do_do.Items.Clear()
            priority.Items.Clear()
            p_amount.Items.Clear()
            memory_find.Items.Clear()
            load_details_in = -1
            load_people_in()
            load_priority_people()
            load_people_history() ' total times added
        End If

        ' Both run on every call because they depend on roster_today; load_in_assoicaition appends
        ' to the list that load_priority_rules has just rebuilt.
        load_priority_rules()
        load_in_assoicaition()

        Dim found As Integer = 0 ' this finds associate   search for priority and false

        Dim do_associate As Integer
        Dim c As Integer

        If roster_do_find.Items.Count > 0 Then
            found = 0
            For c = 0 To roster_do_find.Items.Count - 1
                ' Taking a queued associate advances associate_pos even when the associate then
                ' fails a check, so that associate is dropped for this date.
                If associate_pos < associate_top Then

                    roster_person = associate(associate_pos)
                    roster_person_number = associate(associate_pos)
                    do_associate = associate(associate_pos)
                    associate_pos = associate_pos + 1
                    found = -1
                Else
                    associate_pos = 0
                    associate_top = 0

                    roster_person = CommonClass.ListItemD(roster_do_find, c)
                    roster_person_number = CommonClass.ListItemD(roster_do_find, c)
                    do_associate = roster_person

                End If

                If check_person() Then GoTo next_in_do_find
                If test_if_person_team_exists_for_build(do_associate) Then GoTo next_in_do_find
                If check_not_allowed(do_associate) Then GoTo next_in_do_find
                ' check_max_amount comes last because it increments the person's counter whenever
                ' it runs.
                If check_max_amount(do_associate) Then GoTo next_in_do_find

                add_person_to_build()

                ' Remembered so the priority and pool stages skip this person once;
                ' check_memory_find removes the entry when it matches.
                CommonClass.ListBuild(memory_find, "a", do_associate)
                If found = 0 Then associate_where_you_can(do_associate)

                Exit Sub
next_in_do_find:
            Next c
        End If


        If priority.Items.Count > 0 Then
            found = 0
            For c = 0 To priority.Items.Count - 1
                If associate_pos < associate_top Then

                    roster_person = associate(associate_pos)
                    roster_person_number = associate(associate_pos)
                    do_associate = associate(associate_pos)
                    associate_pos = associate_pos + 1
                    found = -1
                Else
                    associate_pos = 0
                    associate_top = 0

                    roster_person = CommonClass.ListItemD(priority, c)
                    roster_person_number = roster_person
                    do_associate = roster_person

                End If
                If check_person() Then GoTo next_in_priority
                If check_priority(c) Then GoTo next_in_priority
                If test_if_person_team_exists_for_build(do_associate) Then GoTo next_in_priority
                If check_not_allowed(do_associate) Then GoTo next_in_priority
                If check_memory_find(do_associate) Then GoTo next_in_priority
                If check_max_amount(do_associate) Then GoTo next_in_priority

                add_person_to_build()

                If found = 0 Then associate_where_you_can(do_associate)
                Exit Sub

next_in_priority:
            Next c
        End If

        Dim total_available As Integer
        Dim ac As Integer


        If available_people.Items.Count > 0 Then
            resort_available_people()
            c = 0
            total_available = available_people.Items.Count
            ac = 0
        Else
            GoTo exitsub

        End If
' Round-robin pool scan with the same limits as in find_teams: at most total_available + 1
' attempts, then one restart after clearing memory_find, then no_more_people.
doagain:

        If c > available_people.Items.Count - 1 Then
            c = 0
        End If

        found = 0 ' this finds associate new person

        If associate_pos < associate_top Then
            roster_person = associate(associate_pos)
            roster_person_number = associate(associate_pos)
            do_associate = associate(associate_pos)
            associate_pos = associate_pos + 1
            found = -1
        Else
            associate_pos = 0
            associate_top = 0
            roster_person = CommonClass.ListItemD(available_people, c)
            roster_person_number = roster_person
            do_associate = roster_person
        End If

        If check_person() Then GoTo exit_available
        If test_if_person_team_exists_for_build(do_associate) Then GoTo exit_available ' making sure they are a part of the teams
        If check_not_allowed(do_associate) Then GoTo exit_available
        If check_memory_find(do_associate) Then GoTo exit_available
        If check_max_amount(do_associate) Then GoTo exit_available

        add_person_to_build()
        If found = 0 Then
            associate_where_you_can(do_associate)
            c = c + 1
        End If
        Exit Sub

exit_available:

        ac = ac + 1
        c = c + 1

        If ac <= total_available Then
            GoTo doagain
        End If

        If memory_find.Items.Count > 0 Then
            memory_find.Items.Clear()
            c = 0
            ac = 0
            GoTo doagain

        End If
        no_more_people = -1
        Exit Sub

' Empty pool: blank_tries -1 stops the date unless memory entries force another scan.
exitsub:

        If memory_find.Items.Count > 0 Then
            memory_find.Items.Clear()
            c = 0
            ac = 0
            GoTo doagain

        End If
        blank_tries = -1
        Exit Sub

my_exit:
        blank_tries = -1
    End Sub
    ''' <summary>
    ''' Loads the people pool for the duty with the query chosen by Find1 to Find4. People whose
    ''' tbl_roster_people row for this duty has people_max 1000 are left out, and people without a
    ''' row are kept. Entries go to available_people and roster_do_do, with a parallel
    ''' total_times_added entry holding the load position as text and 0 as data.
    ''' </summary>
    Public Sub load_people_in()

        Dim SQL_Command As String = ""
        If Roster_Auto_Build_Options.Find1.Checked = True Then
            SQL_Command = "SELECT * FROM [qry_roster_load_people] WHERE [duty_id] = " & duty_id & ";"
        End If
        If Roster_Auto_Build_Options.Find2.Checked = True Then
            SQL_Command = "SELECT * FROM [qry_roster_load_people_A_Z] WHERE [duty_id] = " & duty_id & ";"
        End If
        If Roster_Auto_Build_Options.Find3.Checked = True Then
            SQL_Command = "SELECT * FROM [qry_roster_load_people_Z_A] WHERE [duty_id] = " & duty_id & ";"
        End If
        If Roster_Auto_Build_Options.Find4.Checked = True Then
            SQL_Command = "SELECT * FROM [qry_roster_load_people_random] WHERE [duty_id] = " & duty_id & ";"
        End If

        OpenSV(SQL_Command)

        OpenSV2("SELECT * FROM [tbl_roster_people] WHERE [duty_id] = " & duty_id & ";")
        Dim count1 As Integer = 0

        For x = 0 To MaxRowSV
            Dim person_id As Integer = ViewSV("roster_people_id", x)

            Dim inner_row = LRow2("roster_people_id=" & person_id)
            If inner_row.length > 0 Then
                ' no need for max = 1000
                If DB_Common.Vrow(inner_row(0)("people_max")) <> 1000 Then
                    Dim person_name As String = Roster_Module_Add_Records.Roster_Surname(x) & " " & DB_Common.Given_Name("QRY_1", x, Dtset_S_V)

                    CommonClass.ListBuild(available_people, person_name, person_id)
                    CommonClass.ListBuild(roster_do_do, person_name, person_id)
                    CommonClass.ListBuild(total_times_added, count1, 0)
                    count1 = count1 + 1
                End If
            Else
                Dim person_name As String = Roster_Module_Add_Records.Roster_Surname(x) & " " & DB_Common.Given_Name("QRY_1", x, Dtset_S_V)

                CommonClass.ListBuild(available_people, person_name, person_id)
                CommonClass.ListBuild(roster_do_do, person_name, person_id)
                CommonClass.ListBuild(total_times_added, count1, 0)
                count1 = count1 + 1
            End If

        Next x

    End Sub
    ''' <summary>
    ''' Moves priority people out of the pool into the priority list, with their
    ''' people_priority_frequency in p_amount at the same index. Only people already in the pool
    ''' qualify; priority rows for anyone else are skipped.
    ''' </summary>
    Public Sub load_priority_people()
        If Roster_Auto_Build_Options.enable_prority.Checked = True Then
            OpenSV("SELECT * FROM [qry_roster_build_priotity] WHERE [duty_id] = " & duty_id & ";")

            For x = 0 To MaxRowSV
                Dim remove_duplicate As Integer = 0
                For x4 = 0 To available_people.Items.Count - 1
                    If CommonClass.ListItemD(available_people, x4) = DB_Family_View_Single.ViewSV("roster_people_id", x) Then
                        remove_duplicate = -1

                        Exit For
                    End If
                Next

                If remove_duplicate = 0 Then GoTo next_in_merge

                Dim person_name As String = Roster_Module_Add_Records.Roster_Surname(x) & " " & DB_Common.Given_Name("QRY_1", x, Dtset_S_V)

                Dim person_id As Integer = ViewSV("roster_people_id", x)
                CommonClass.ListBuild(priority, person_name, person_id)
                p_amount.Items.Add(ViewSV("people_priority_frequency", x))

                For x1 = 0 To available_people.Items.Count - 1
                    If CommonClass.ListItemD(available_people, x1) = ViewSV("roster_people_id", x) Then
                        available_people.Items.RemoveAt(x1)
                        total_times_added.Items.RemoveAt(x1)
                        Exit For
                    End If

                Next

next_in_merge:

            Next
        End If

    End Sub
    ''' <summary>
    ''' Scores each person in the pool by the number of history rows for this duty between date_look
    ''' and date_look2, then replaces zero scores exactly as load_team_history does. Example: counts
    ''' 2, 6 and 0 turn the 0 into 1 with people_priority checked and into 4 without it. Any error
    ''' leaves the scores as they are.
    ''' </summary>
    Public Sub load_people_history()

        On Error GoTo nextsub

        If Len(date_look2) = 0 Then
            GoTo nextsub
        End If

        If Len(date_look) = 0 Then
            GoTo nextsub
        End If
        If available_people.Items.Count = 0 Then
            GoTo nextsub
        End If

        Dim id As Integer ' first loadhistory

        For x = 0 To available_people.Items.Count - 1

            id = CommonClass.ListItemD(available_people, x)
            Dim DB_Date_Start1 = date_look
            Dim DB_Date_Finish1 = date_look2

            Fix_actual_Dates(DB_Date_Start1, DB_Date_Finish1)
            Dim srd1 As String = " AND ([date1] >=#" & DB_Date_Start1 & "# AND [date1] <= #" & DB_Date_Finish1 & "#) "
            OpenSV("SELECT * FROM [qry_roster_auto_build_history] WHERE [duty_id] = " & duty_id & " " & srd1 & " AND [Roster_people_id] =" & id & ";")
            Dim count As Integer = MaxRowSV + 1
            If count > 0 Then
                Update_Item_Data(total_times_added, x, count)
            End If
        Next


        Dim Lowest_count As Integer = 1000
        Dim zero_found As Integer = 0
        Dim Total_History As Integer = 0
        Dim history_count As Integer = 0
        Dim new_count As Integer

        For y = 0 To available_people.Items.Count - 1

            If CommonClass.ListItemD(total_times_added, y) = 0 Then zero_found = -1
            Total_History = Total_History + CommonClass.ListItemD(total_times_added, y)
            If CommonClass.ListItemD(total_times_added, y) > 0 Then history_count = history_count + 1
            If CommonClass.ListItemD(total_times_added, y) > 0 Then
                If CommonClass.ListItemD(total_times_added, y) < Lowest_count Then
                    Lowest_count = CommonClass.ListItemD(total_times_added, y)
                End If
            End If
        Next y

        If zero_found = -1 Then
            If Roster_Auto_Build_Options.people_priority.Checked = True Then
                ' take lowest count and take one from it.
                For y = 0 To available_people.Items.Count - 1

                    If CommonClass.ListItemD(total_times_added, y) = 0 Then

                        Update_Item_Data(total_times_added, y, Lowest_count - 1)
                    End If
                Next y
                GoTo nextsub
            End If
            If history_count > 0 Then
                new_count = Total_History / history_count
            Else
                new_count = 0
            End If

            For y = 0 To available_people.Items.Count - 1

                If CommonClass.ListItemD(total_times_added, y) = 0 Then

                    Update_Item_Data(total_times_added, y, new_count)
                End If
            Next y

        End If

nextsub:

    End Sub


    ''' <summary>
    ''' Rebuilds roster_do_find for the current date with people from roster_do_do whose person_id
    ''' has a qry_roster_find_not row on roster_today for one of the do-linked duties. The first
    ''' query maps the roster_people_id to the person_id that qry_roster_find_not is filtered by.
    ''' </summary>
    Public Sub load_priority_rules()
        roster_do_find.Items.Clear()

        If Len(roster_duty_do) > 0 Then

            For n = 0 To roster_do_do.Items.Count - 1
                Dim person_roster_id As Integer = CommonClass.ListItemD(roster_do_do, n)

                OpenSV("SELECT * FROM [qry_roster_find_not_people_id] WHERE [roster_people_id]=" & person_roster_id & ";")


                If MaxRowSV > -1 Then
                    Dim person_id As Integer = DB_Family_View_Single.ViewSV("person_id", 0)
                    Dim x3 As String = DB_Date_Format(roster_today)


                    OpenSV("SELECT * FROM [qry_roster_find_not] WHERE [person_id]=" & person_id & " AND [date1] = #" & x3 & "# " & roster_duty_do & ";")
                    If MaxRowSV > -1 Then

                        CommonClass.ListBuild(roster_do_find, CommonClass.ListDesc(roster_do_do, n), CommonClass.ListItemD(roster_do_do, n))

                    End If

                End If

            Next n

        End If
    End Sub

    ''' <summary>
    ''' Adds to roster_do_find each pool person who is the to_be_connected side of an associate row
    ''' on another duty, where the associated person has a qry_roster_not_allowed row on
    ''' roster_today; one such match is enough.
    ''' </summary>
    Public Sub load_in_assoicaition()

        Dim x3 As String = DB_Date_Format(roster_today)

        Dim srd As String = " AND [Date1] = #" & x3 & "#"

        For x1 = 0 To roster_do_do.Items.Count - 1

            Dim id = CommonClass.ListItemD(roster_do_do, x1)
            OpenSV("SELECT * FROM [qry_roster_auto_build_associate] WHERE [to_be_connected] = " & id & " AND [Duty_id] <>" & duty_id & ";")
            ' how many records pull out
            '  go and find person

            For x2 = 0 To MaxRowSV

                Dim id2 As Integer = ViewSV("roster_people_id", x2)
                OpenSV2("SELECT * FROM [qry_roster_not_allowed] WHERE [Roster_people_id]=" & id2 & srd & ";")

                If MaxRowSV2 > -1 Then
                    CommonClass.ListBuild(roster_do_find, CommonClass.ListDesc(roster_do_do, x1), id)
                    Exit For
                End If


            Next x2


        Next x1

    End Sub

    ''' <summary>
    ''' Returns -1 when roster_person already has a row on this date for this duty. In team mode the
    ''' row must also hold roster_Team in one of its team slots, so a person already on the date
    ''' with a different team passes.
    ''' </summary>
    Public Function check_person() As Integer
        Dim srd1 As String
        If CType(Owner, Roster_Auto_Build).build_Teams.Checked Then
            srd1 = " AND (Team_memory1=" & roster_Team & " OR Team_memory2=" & roster_Team & " OR Team_memory3=" & roster_Team & " OR Team_memory4=" & roster_Team & " OR Team_memory5=" & roster_Team & ")"
        Else
            srd1 = ""
        End If



        OpenSV("SELECT * FROM [qry_roster_build_clear] WHERE [Date_id]=" & date_id & " AND [Duty_id]=" & duty_id & " and [Roster_people_id]=" & roster_person & srd1 & ";")

        If MaxRowSV > -1 Then
            Return -1
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Returns -1 when the person may not be placed on roster_today. A person with no
    ''' tbl_roster_people row is always rejected. With auto analysis on, the person is also rejected
    ''' when an absence range covers the date, when the absent day and week-of-month flags match,
    ''' when a repeating absence block covers it, or when they hold a dont-do duty that date. The
    ''' first lookup uses roster_person and the later ones use id; every caller passes the same
    ''' person.
    ''' </summary>
    Public Function test_if_person_team_exists_for_build(id As Integer) As Integer
        Dim team_do As Integer
        OpenSV("SELECT * FROM [tbl_roster_people] WHERE [roster_people_id]=" & roster_person & ";")
        If MaxRowSV = -1 Then
            Return -1
        End If


        If roster_analysis = -1 Then
            ' absent people
            If test_for_absence_auto(id) = -1 Then
                Return -1
            End If
            ' absent day in month eg 1st Sunday in month
            If DB_Family_View_Single.ViewSV("absent_day", 0) = roster_day_position Then

                Dim absent_1 As Integer
                Dim absent_2 As Integer
                Dim absent_3 As Integer
                Dim absent_4 As Integer
                Dim absent_5 As Integer

                If DB_Family_View_Single.ViewSV("absent_1st", 0) > 0 Then
                    If roster_month_position = 1 Then
                        absent_1 = -1
                    End If
                End If
                If DB_Family_View_Single.ViewSV("absent_2nd", 0) > 0 Then
                    If roster_month_position = 2 Then
                        absent_2 = -1
                    End If
                End If
                If DB_Family_View_Single.ViewSV("absent_3rd", 0) > 0 Then
                    If roster_month_position = 3 Then
                        absent_3 = -1
                    End If
                End If
                If DB_Family_View_Single.ViewSV("absent_4th", 0) > 0 Then
                    If roster_month_position = 4 Then
                        absent_4 = -1
                    End If
                End If
                If DB_Family_View_Single.ViewSV("absent_5th", 0) > 0 Then
                    If roster_month_position = 5 Then
                        absent_5 = -1
                    End If
                End If
                ' Example: absent_day 0 with absent_1st set rejects the person on dates whose
                ' roster_day_position is 0 and roster_month_position is 1.
                If absent_1 = -1 Or absent_2 = -1 Or absent_3 = -1 Or absent_4 = -1 Or absent_5 = -1 Then
                    team_do = DB_Family_View_Single.ViewSV("absent_day", 0)
                    Return -1
                End If
            End If
            ' they do every repeat week days
            Dim found As Integer = 0
            ' Repeating absence: starting at every_start, the person is away for (every_day + 1)
            ' weeks, repeating every (every_week + 1) weeks, but only on weekdays whose every_
            ' flag is 1. The loop moves the block forward one cycle at a time until the next block
            ' would start on or after today, then rejects today if it lies inside the current
            ' block. Example: every_week 3 and every_day 0 give a 4-week cycle with a 7-day block;
            ' from start S, date S+30 falls in block S+28 to S+35 and is rejected, while S+20 lies
            ' after S+7 and is not.
            If Len(DB_Family_View_Single.ViewSV("every_start", 0)) > 0 Then


                Select Case roster_day_position
                    Case 0

                        If DB_Family_View_Single.ViewSV("every_Sunday", 0) = 1 Then
                            found = -1
                        End If

                    Case 1
                        If DB_Family_View_Single.ViewSV("every_monday", 0) = 1 Then found = -1
                    Case 2
                        If DB_Family_View_Single.ViewSV("every_tuesday", 0) = 1 Then found = -1
                    Case 3
                        If DB_Family_View_Single.ViewSV("every_wednesday", 0) = 1 Then found = -1
                    Case 4
                        If DB_Family_View_Single.ViewSV("every_thursday", 0) = 1 Then found = -1
                    Case 5
                        If DB_Family_View_Single.ViewSV("every_Friday", 0) = 1 Then found = -1
                    Case 6
                        If DB_Family_View_Single.ViewSV("every_Saturday", 0) = 1 Then found = -1
                End Select

                If found = -1 Then


                    Dim actual_start_date As Date = Date_Short_Time(DB_Family_View_Single.ViewSV("every_start", 0))
                    If DateValue(actual_start_date) < DateValue(roster_today) Then
                        Dim Cycle As Integer = DB_Family_View_Single.ViewSV("every_week", 0) + 1

                        Dim days As Integer = (DB_Family_View_Single.ViewSV("every_day", 0) + 1) * 7

                        Dim week_end As Date = DateAdd("d", days, actual_start_date).ToString(Forced_Date_Format)
                        Dim new_start_date As Date = DateAdd("ww", Cycle, actual_start_date).ToString(Forced_Date_Format)

                        Do While DateValue(new_start_date) < DateValue(roster_today)
                            actual_start_date = DateAdd("ww", Cycle, actual_start_date).ToString(Forced_Date_Format)
                            week_end = DateAdd("ww", Cycle, week_end).ToString(Forced_Date_Format)
                            new_start_date = DateAdd("ww", Cycle, new_start_date).ToString(Forced_Date_Format)

                        Loop

                        If DateValue(roster_today) <= DateValue(week_end) Then
                            Return -1

                        End If
                    End If
                End If
            End If
            'dont does other
            If Len(roster_duty_dont) > 0 Then
                ' The roster id is mapped to a person_id first because qry_roster_find_not is
                ' filtered by person_id.
                OpenSV("SELECT * FROM [qry_roster_find_not_people_id] WHERE [roster_people_id]=" & id & ";")


                If MaxRowSV > -1 Then
                    Dim person_id As Integer = DB_Family_View_Single.ViewSV("person_id", 0)
                    Dim x3 As String = DB_Date_Format(roster_today)


                    OpenSV("SELECT * FROM [qry_roster_find_not] WHERE [person_id]=" & person_id & " AND [date1] = #" & x3 & "# " & roster_duty_dont & ";")
                    If MaxRowSV > -1 Then
                        Return -1
                    End If

                End If
            End If

        End If

        Return 0

    End Function
    ''' <summary>
    ''' Returns -1 when any absence row of the person has from and to dates that include
    ''' roster_today, both ends inclusive. It reads through SV2 so the caller's SV row stays intact.
    ''' </summary>
    Public Function test_for_absence_auto(id As Integer) As Integer
        OpenSV2("SELECT * FROM [tbl_roster_absence] WHERE [Roster_people_id] = " & id & ";")
        For x = 0 To MaxRowSV2
            Dim Absent_From1 As Date = DB_Family_View_Single2.ViewSV2("absent_from", x)
            Dim absent_to1 As Date = DB_Family_View_Single2.ViewSV2("absent_to", x)
            ' if my date is >= ABS f  roster_today <=  abs t roster_today

            If Len(Absent_From1) > 0 And Len(absent_to1) > 0 Then

                If DateValue(Absent_From1) <= DateValue(roster_today) And DateValue(absent_to1) >= DateValue(roster_today) Then
                    Return -1
                End If
            End If

        Next
        Return 0

    End Function

    ''' <summary>
    ''' With never_ass on, returns -1 when anyone listed against id in tbl_roster_not_connected is
    ''' already placed on roster_today on any duty. The loop reads SV2 while people_already_added
    ''' queries through SV3, so the loop's rows are not overwritten.
    ''' </summary>
    Public Function check_not_allowed(id As Integer) As Integer
        If never_ass = -1 Then

            OpenSV2("SELECT * FROM [tbl_roster_not_connected] WHERE [roster_people_id] = " & id & ";")
            For not1 = 0 To MaxRowSV2
                Dim not_connected As Integer = DB_Family_View_Single2.ViewSV2("not_to_be_connected", not1)
                If people_already_added(not_connected) = -1 Then
                    Return -1

                End If 'no ass

            Next not1


        End If
        Return 0
    End Function

    ''' <summary>
    ''' Looks at every duty's rows for the date, not only the current duty.
    ''' </summary>
    Public Function people_already_added(id2 As Integer) As Integer

        Dim DB_Date_Said As String
        DB_Date_Said = DB_Date_Format(roster_today)
        Dim srd As String = " AND [Date1] = #" & DB_Date_Said & "#"
        OpenSV3("SELECT * FROM [qry_roster_build_clear] where [Roster_people_id]=" & id2 & srd & ";")
        For row = 0 To MaxRowSV3
            ' checking to see there is no alredy somone left and date
            If id2 = DB_Family_View_Single3.ViewSV3("roster_people_id", row) Then

                Return -1
            End If
        Next row
        Return 0
    End Function

    ''' <summary>
    ''' Same counter scheme as check_max_team_amount, keyed by the person id and limited by
    ''' people_max from tbl_roster_people, and active only while enable_max_in is checked. Example
    ''' with people_max 1: the first call creates the counter and allows; the second sees 1 and
    ''' blocks.
    ''' </summary>
    Public Function check_max_amount(id As Integer) As Integer

        Dim max_amount As Integer = 0
        If Roster_Auto_Build_Options.enable_max_in.Checked = True Then
            DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_roster_max_table] WHERE [Id] =" & id & ";")
            If MaxRowSE = -1 Then
                DB_Family_Edit_Single.AddRowSE()
                DB_Family_Edit_Single.RowDataSE("id", id)
                DB_Family_Edit_Single.RowDataSE("amount", 1)
                DB_Family_Edit_Single.UpdateRowSE()
            Else
                DB_Family_Edit_Single2.OpenSE2("SELECT * FROM [tbl_roster_people] WHERE [roster_people_id] =" & id & ";")
                If MaxRowSE2 > -1 Then
                    If DB_Family_Edit_Single2.ViewSE2("people_max", 0) > 0 Then
                        If DB_Family_Edit_Single.ViewSE("amount", 0) >= DB_Family_Edit_Single2.ViewSE2("people_max", 0) Then
                            max_amount = -1
                        End If
                    End If
                End If
                Dim amount As Integer = DB_Family_Edit_Single.ViewSE("amount", 0)
                DB_Family_Edit_Single.EditSE("amount", 0, amount + 1)

            End If
            DB_Family_Edit_Single.SaveSE()
        End If
        Return max_amount
    End Function

    ''' <summary>
    ''' Status flags are reported before the row is written. A row is added only when none exists
    ''' for this date and person, but current_amount and the person's pool count rise in both cases,
    ''' and in cloud mode the code 13 record is written either way.
    ''' </summary>
    Public Sub add_person_to_build()
        check_decease_etc()

        DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_roster_build] WHERE [Date_id]=" & date_id & " AND [Roster_people_id]=" & roster_person & ";")

        If MaxRowSE = -1 Then
            DB_Family_Edit_Single.AddRowSE()
            DB_Family_Edit_Single.RowDataSE("date_id", date_number)
            DB_Family_Edit_Single.RowDataSE("roster_people_id", roster_person_number)
            DB_Family_Edit_Single.UpdateRowSE()
            DB_Family_Edit_Single.SaveSE()
        End If
        current_amount = current_amount + 1
        If Cloud_Active = -1 Then
            Create_Cloud_AutoBuild_Roster_Duty_Update("13☺0☺" & roster_person_number & "☺0☺" & Active_Project_ID & "☺" & date_id)
        End If


        For X1 = 0 To available_people.Items.Count - 1
            If CommonClass.ListItemD(available_people, X1) = roster_person_number Then

                Dim h = CommonClass.ListItemD(total_times_added, X1) + 1
                Update_Item_Data(total_times_added, X1, h)
                Exit For
            End If
        Next X1


    End Sub
    ''' <summary>
    ''' Adds one not_in_church entry for each set flag (deceased, contact, individual prospect or
    ''' archive, family Condition 2 or 3), each tagged with roster_person_number.
    ''' check_if_not_already_done skips people who already have an entry, so they are not looked up
    ''' again.
    ''' </summary>
    Public Sub check_decease_etc()

        If check_if_not_already_done() = 0 Then
            OpenSV("SELECT * FROM [qry_roster_check_status] WHERE [Roster_people_id]=" & roster_person & ";")

            If MaxRowSV > -1 Then

                If DB_Family_View_Single.ViewSV("Decease", 0) = 1 Then

                    Dim showthis As String = Roster_Module_Add_Records.Roster_Surname(0) & " " & DB_Common.Given_Name("QRY_1", 0, Dtset_S_V) & " is Deceased"

                    CommonClass.ListBuild(not_in_church, showthis, roster_person_number)

                End If
                If DB_Family_View_Single.ViewSV("contact", 0) = 1 Then

                    Dim showthis As String = Roster_Module_Add_Records.Roster_Surname(0) & " " & DB_Common.Given_Name("QRY_1", 0, Dtset_S_V) & " is a Contact"
                    CommonClass.ListBuild(not_in_church, showthis, roster_person_number)

                End If
                If DB_Family_View_Single.ViewSV("Prospect", 0) = 1 Then
                    Dim show1 As String = Roster_Module_Add_Records.Roster_Surname(0) & " " & DB_Common.Given_Name("QRY_1", 0, Dtset_S_V) & " Individual status is set for Prospect"
                    CommonClass.ListBuild(not_in_church, show1, roster_person_number)

                End If
                If DB_Family_View_Single.ViewSV("Archive", 0) = 1 Then
                    ' archive
                    Dim show1 As String = Roster_Module_Add_Records.Roster_Surname(0) & " " & DB_Common.Given_Name("QRY_1", 0, Dtset_S_V) & " Individual status is set for Archive"
                    CommonClass.ListBuild(not_in_church, show1, roster_person_number)

                End If
                If DB_Family_View_Single.ViewSV("Condition", 0) = 2 Then
                    Dim show1 As String = Roster_Module_Add_Records.Roster_Surname(0) & " " & DB_Common.Given_Name("QRY_1", 0, Dtset_S_V) & " Family status is set for Prospect"
                    CommonClass.ListBuild(not_in_church, show1, roster_person_number)
                End If
                If DB_Family_View_Single.ViewSV("Condition", 0) = 3 Then
                    Dim show1 As String = Roster_Module_Add_Records.Roster_Surname(0) & " " & DB_Common.Given_Name("QRY_1", 0, Dtset_S_V) & " Family status is set for Archive"
                    CommonClass.ListBuild(not_in_church, show1, roster_person_number)

                End If

            End If

        End If

    End Sub
    Public Function check_if_not_already_done() As Integer

        For X1 = 0 To not_in_church.Items.Count - 1
            If CommonClass.ListItemD(not_in_church, X1) = roster_person_number Then
                Return -1
            End If
        Next X1

        Return 0

    End Function
    ''' <summary>
    ''' When associate_where is -1, replaces the associate queue with the people linked to id on
    ''' this duty and sets associate_top to their count, so the next picks take them in query order.
    ''' With no rows the queue stays empty.
    ''' </summary>
    Public Sub associate_where_you_can(id As Integer)
        If associate_where = -1 Then
            ReDim associate(1000)
            associate_top = 0
            associate_pos = 0
            Dim associate_count As Integer = 0
            Dim associate_found As Integer = 0
            OpenSV("SELECT * FROM [qry_roster_auto_build_associate] WHERE [to_be_connected] = " & id & " AND [Duty_id]=" & duty_id & ";")
            If MaxRowSV > -1 Then
                ReDim associate(MaxRowSV)
            End If
            For associate_row As Integer = 0 To MaxRowSV


                associate(associate_count) = ViewSV("roster_people_id", associate_row)

                associate_count = associate_count + 1
                associate_found = -1
            Next
            If associate_found = -1 Then
                associate_top = associate_count

            End If

        End If

    End Sub

    ''' <summary>
    ''' Same look-back window as check_team_priority without the team condition: returns -1 when
    ''' roster_person already has a row for this duty on any of the last count1 dates, the current
    ''' one included. Example: frequency 2 at position 4 checks indexes 3 and 4.
    ''' </summary>
    Public Function check_priority(x As Integer) As Integer
        Dim srd1 As String = ""
        Dim count1 As Integer = Val(CommonClass.ListDesc(p_amount, x))

        If count1 = -1 Then
            Return 0
        End If
        If date_position = 0 Then
            Return 0
        End If

        If date_position < count1 Then
            Do While date_position - (count1 - 1) <> 0

                count1 = count1 - 1
            Loop

        End If

        Dim X3 As Integer = date_position - (count1 - 1)
        Dim founda As Integer = 0
        For X2 = X3 To date_position
            If founda = 0 Then
                founda = -1
                srd1 = "[date_id]=" & CommonClass.ListItemD(date_list, X2)
            Else
                srd1 = srd1 & " OR [date_id]=" & CommonClass.ListItemD(date_list, X2)
            End If
        Next

        srd1 = " AND (" & srd1 & ")"

        OpenSV("SELECT * FROM [qry_roster_build_clear] WHERE [Duty_id]=" & duty_id & " and [Roster_people_id]=" & roster_person & " " & srd1 & ";")
        If MaxRowSV > -1 Then
            Return -1
        Else
            Return 0
        End If


    End Function

    ''' <summary>
    ''' Returns -1 and forgets the entry when id is remembered, so a remembered candidate is skipped
    ''' only once.
    ''' </summary>
    Public Function check_memory_find(id As Integer) As Integer
        For r = 0 To memory_find.Items.Count - 1

            If id = CommonClass.ListItemD(memory_find, r) Then
                memory_find.Items.RemoveAt(r)
                Return -1
            End If
        Next r
        Return 0

    End Function
    ''' <summary>
    ''' Reorders the pool through the database. The pool and its parallel counts are written to
    ''' tbl_Roster_sort_list, which is emptied first, then read back through qry_Roster_sort_list,
    ''' rebuilding available_people and total_times_added together in the query's order. A pool with
    ''' fewer than two entries is left as it is.
    ''' </summary>
    Public Sub resort_available_people()
        Dim count As Integer
        If available_people.Items.Count >= 2 Then
            DB_Family_Edit_Single.OpenSE("tbl_Roster_sort_list")
            DB_Family_Edit_Single.DeleteAllRowsSE()
            count = 0
            For x = 0 To available_people.Items.Count - 1
                DB_Family_Edit_Single.AddRowSE()
                DB_Family_Edit_Single.RowDataSE("ItemData", CommonClass.ListItemD(available_people, x))
                DB_Family_Edit_Single.RowDataSE("List", CommonClass.ListDesc(available_people, x))
                DB_Family_Edit_Single.RowDataSE("Count1", CommonClass.ListItemD(total_times_added, x))
                ' primary_sort_order takes the load position stored as the text of the
                ' total_times_added entry, and Count1 takes the times-added count.
                DB_Family_Edit_Single.RowDataSE("primary_sort_order", Val(CommonClass.ListDesc(total_times_added, x)))

                DB_Family_Edit_Single.UpdateRowSE()
                count = count + 1
            Next
            DB_Family_Edit_Single.SaveSE()

            OpenSV("qry_Roster_sort_list")
            available_people.Items.Clear()
            total_times_added.Items.Clear()
            For z = 0 To MaxRowSV
                CommonClass.ListBuild(available_people, ViewSV("list", z), ViewSV("itemdata", z))

                CommonClass.ListBuild(total_times_added, ViewSV("primary_sort_order", z), ViewSV("Count1", z))

            Next z

        End If
    End Sub

    ''' <summary>
    ''' Only a Yes answer cancels; the flag takes effect when Build_Roster reaches its next date.
    ''' </summary>
    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        Dim mny = MsgBox("Please that you wish to cancel the Roster Build", vbQuestion + vbYesNo, Pc)
        Select Case mny
            Case vbYes
                cancel_report = -1
                btn_Cancel.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' Replaces the data of the entry at pos while keeping its text and position, which keeps
    ''' total_times_added aligned with available_people. Example: entries A, B, C with pos 1 and
    ''' new_data 5 become A, C, then A, C, B5, then A, B5, C, B5, and end as A, B5, C. The selection
    ''' is cleared at the end.
    ''' </summary>
    Sub Update_Item_Data(list_box As ListBox, pos As Integer, new_data As Integer)

        Dim text_1 As String = list_box.Items.Item(pos).ToString
        list_box.Items.RemoveAt(pos)
        list_box.Items.Add(New Common_ListItem.ItemData(text_1, new_data))
        list_box.SelectedIndex = list_box.Items.Count - 1
        list_box.Items.Insert(pos, list_box.SelectedItem)
        ' The copy added last is removed (Mono's selection does not move down with the insert).
        list_box.Items.RemoveAt(list_box.Items.Count - 1)
        list_box.SelectedIndex = pos
        list_box.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Counts this date's rows for the duty, so people placed earlier count toward max_duty.
    ''' </summary>
    Public Sub find_duty_current_amount()

        OpenSV("SELECT * FROM [qry_roster_build_clear] WHERE [Date_id]=" & date_id & " AND [Duty_id]=" & duty_id & ";")
        current_amount = MaxRowSV + 1

    End Sub

    Private Sub Progress_Label_Click(sender As Object, e As EventArgs) Handles Progress_Label.Click

    End Sub
    Private Sub Roster_Auto_Build_Progress_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' once the dialog ends: Mono fails a dialog disposed in Load or Shown
    End Sub
End Class
